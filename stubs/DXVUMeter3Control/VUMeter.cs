// Stand-in for the dxVU3 VU meter ActiveX control, a sound device not to be had here: a plain
// control written for this project from what its callers use; not the vendor's code. It hears
// silence. Its properties hold what is set; its methods make the state changes they name, each
// raising StateChanged, and its events go to the sinks advised on its one connection point.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Windows.Forms;
using DXVUMeter3;

namespace DXVUMeter3Control
{
    [Guid("A6A11587-895E-493F-87A8-7409DFD29E65")]
    public class VUMeter : Control, _dxVU3, IConnectionPointContainer, IConnectionPoint
    {
        private readonly Dictionary<int, __dxVU3> sinks = new Dictionary<int, __dxVU3>();
        private int lastCookie;
        private StateConstants resume;
        private DateTime recordingStart;
        private double savedSeconds;

        public double PlayBackPos { get; private set; }
        public double PlayBackDuration { get; private set; }
        public uint BackgroundColor { get; private set; } = 0x202020;
        public short NumVUs { get; private set; } = 2;
        public string Version { get { return "stand-in"; } }
        public OrientationConstants Orientation { get; private set; }
        public QualityConstants Quality { get; private set; } = QualityConstants.qc22M16;
        public StyleConstants Style { get; private set; }
        public StateConstants State { get; private set; }
        public string FileName { get; set; } = "";
        public bool EnableRendering { get; private set; } = true;
        public string Background { get; private set; } = "";
        public uint RedOFF { get; private set; } = 0x000040;
        public uint RedON { get; private set; } = 0x0000FF;
        public uint GreenOFF { get; private set; } = 0x004000;
        public uint GreenON { get; private set; } = 0x00FF00;
        public uint YellowOFF { get; private set; } = 0x004040;
        public uint YellowON { get; private set; } = 0x00FFFF;
        public int SoundDriversCount { get { return 1; } }
        public int SoundDriver { get; set; }
        public float Calibration { get; set; }
        public bool DrawGrid { get; set; }

        public void set_PlayBackPos(ref double p0) { PlayBackPos = p0; }
        public void set_BackgroundColor(ref uint p0) { BackgroundColor = p0; Invalidate(); }
        public void set_NumVUs(ref short p0) { NumVUs = p0; Invalidate(); }
        public void set_Orientation(ref OrientationConstants p0) { Orientation = p0; Invalidate(); }
        public void set_Quality(ref QualityConstants p0) { Quality = p0; }
        public void set_Style(ref StyleConstants p0) { Style = p0; }
        public void set_EnableRendering(ref bool p0) { EnableRendering = p0; }
        public void set_Background(ref string p0) { Background = p0; }
        public void set_RedOFF(ref uint p0) { RedOFF = p0; Invalidate(); }
        public void set_RedON(ref uint p0) { RedON = p0; }
        public void set_GreenOFF(ref uint p0) { GreenOFF = p0; Invalidate(); }
        public void set_GreenON(ref uint p0) { GreenON = p0; }
        public void set_YellowOFF(ref uint p0) { YellowOFF = p0; Invalidate(); }
        public void set_YellowON(ref uint p0) { YellowON = p0; }
        public string get_SoundDriverName(int idx) { return "Silence"; }
        public SoundDriverTypeConstants get_SoundDriverType(int idx) { return SoundDriverTypeConstants.sdtcInput; }
        public string get_SoundDriverDescription(int idx) { return "An input that hears silence"; }

        /// <summary>
        /// Simple: the saved seconds; full: hours, minutes, seconds and milliseconds.
        /// </summary>
        public Array get_SavedTime(ref ReturnTimeFormatConstants TimeFormat)
        {
            TimeSpan t = TimeSpan.FromSeconds(savedSeconds);
            return TimeFormat == ReturnTimeFormatConstants.rtfcFull ? new int[] { t.Hours, t.Minutes, t.Seconds, t.Milliseconds } : new int[] { (int)t.TotalSeconds };
        }

        public void ResetEngine() { Invalidate(); }

        public void StartVU()
        {
            Set(StateConstants.scRunning);
            Array values = new int[NumVUs, 1];
            int fromPos = 0, toPos = 0;
            foreach (__dxVU3 sink in Sinks()) sink.PeakValues(ref values, ref fromPos, ref toPos);
        }

        public void StopVU() { Set(StateConstants.scIdle); }

        /// <summary>
        /// Refuses, through Error, to overwrite FileName unless told to.
        /// </summary>
        public void StartRecording(ref int Seconds, ref bool Overwrite)
        {
            if (File.Exists(FileName) && !Overwrite)
            {
                int number = 58;
                string message = "File already exists";
                foreach (__dxVU3 sink in Sinks()) sink.Error(ref number, ref message);
                return;
            }
            resume = State;
            recordingStart = DateTime.Now;
            Set(StateConstants.scSaving);
        }

        /// <summary>
        /// Writes FileName as a WAV file, in Quality, of the silence heard since StartRecording.
        /// </summary>
        public void StopRecording()
        {
            Set(StateConstants.scStopSaving);
            int bit = (int)Math.Round(Math.Log((int)Quality, 2));
            FileHeader h = new FileHeader();
            h.dwRiff = 0x46464952;
            h.dwWave = 0x45564157;
            h.dwFormat = 0x20746d66;
            h.dwFormatLength = 16;
            h.wFormatTag = 1;
            h.nChannels = (short)(1 + (bit & 1));
            h.wBitsPerSample = (short)(8 << ((bit >> 1) & 1));
            h.nSamplesPerSec = 11025 << (bit >> 2);
            h.nBlockAlign = (short)(h.nChannels * h.wBitsPerSample / 8);
            h.nAvgBytesPerSec = h.nSamplesPerSec * h.nBlockAlign;
            h.dwData = 0x61746164;
            h.dwDataLength = (int)((DateTime.Now - recordingStart).TotalSeconds * h.nSamplesPerSec) * h.nBlockAlign;
            h.dwFileSize = 36 + h.dwDataLength;
            byte[] bytes = new byte[Marshal.SizeOf(typeof(FileHeader)) + h.dwDataLength];
            GCHandle pin = GCHandle.Alloc(bytes, GCHandleType.Pinned);
            Marshal.StructureToPtr(h, pin.AddrOfPinnedObject(), false);
            pin.Free();
            for (int i = 44; h.wBitsPerSample == 8 && i < bytes.Length; i++) bytes[i] = 0x80;
            File.WriteAllBytes(FileName, bytes);
            savedSeconds = (double)h.dwDataLength / h.nAvgBytesPerSec;
            double saved = h.dwDataLength;
            foreach (__dxVU3 sink in Sinks()) sink.SavedBytes(ref saved);
            Set(resume);
        }

        public void StartPlaying(bool PlayLooped)
        {
            FileHeader h = ReadHeader();
            PlayBackDuration = (double)h.dwDataLength / h.nAvgBytesPerSec;
            PlayBackPos = 0;
            resume = State;
            Set(StateConstants.scPlaying);
        }

        public void StopPlaying()
        {
            Set(StateConstants.scStopPlaying);
            Set(resume);
        }

        /// <summary>
        /// Pauses playing, or plays on.
        /// </summary>
        public void PlayBackPause()
        {
            Set(State == StateConstants.scPlaying ? resume : StateConstants.scPlaying);
        }

        /// <summary>
        /// Sets Quality to that of the WAV file FileName.
        /// </summary>
        public void GetFileQuality()
        {
            FileHeader h = ReadHeader();
            Quality = (QualityConstants)(1 << (h.nSamplesPerSec / 22050 * 4 + (h.nChannels - 1) + h.wBitsPerSample / 16 * 2));
        }

        private FileHeader ReadHeader()
        {
            GCHandle pin = GCHandle.Alloc(File.ReadAllBytes(FileName), GCHandleType.Pinned);
            try
            {
                return (FileHeader)Marshal.PtrToStructure(pin.AddrOfPinnedObject(), typeof(FileHeader));
            }
            finally
            {
                pin.Free();
            }
        }

        private void Set(StateConstants newState)
        {
            State = newState;
            foreach (__dxVU3 sink in Sinks()) sink.StateChanged(ref newState);
        }

        private List<__dxVU3> Sinks()
        {
            return new List<__dxVU3>(sinks.Values);
        }

        /// <summary>
        /// NumVUs bars of unlit segments, as silence leaves them: green, then yellow, then red.
        /// </summary>
        protected override void OnPaint(PaintEventArgs e)
        {
            e.Graphics.Clear(ColorTranslator.FromOle((int)BackgroundColor));
            bool vertical = Orientation == OrientationConstants.ocVertical;
            int length = vertical ? ClientSize.Height : ClientSize.Width, across = vertical ? ClientSize.Width : ClientSize.Height;
            for (int bar = 0; bar < NumVUs; bar++)
            {
                for (int segment = 0; segment < 20; segment++)
                {
                    uint color = segment < 12 ? GreenOFF : segment < 17 ? YellowOFF : RedOFF;
                    int at = segment * length / 20, size = length / 20 - 2, from = bar * across / NumVUs + 4, width = across / NumVUs - 8;
                    Rectangle r = vertical ? new Rectangle(from, length - at - size - 1, width, size) : new Rectangle(at + 1, from, size, width);
                    using (Brush brush = new SolidBrush(ColorTranslator.FromOle((int)color))) e.Graphics.FillRectangle(brush, r);
                }
            }
            for (int line = 1; DrawGrid && line < 10; line++)
            {
                int at = line * length / 10;
                e.Graphics.DrawLine(Pens.Gray, vertical ? 0 : at, vertical ? at : 0, vertical ? across : at, vertical ? at : across);
            }
        }

        /// <summary>
        /// A riid other than that of __dxVU3 gives a null ppCP with no error in this stub, unlike a
        /// COM connection point container, whose FindConnectionPoint fails with
        /// CONNECT_E_NOCONNECTION.
        /// </summary>
        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP) { ppCP = riid == typeof(__dxVU3).GUID ? this : null; }
        /// <summary>
        /// Throws NotSupportedException in this stub, unlike a COM connection point container,
        /// which hands back an enumerator of its connection points.
        /// </summary>
        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) { throw new NotSupportedException(); }
        public void GetConnectionInterface(out Guid pIID) { pIID = typeof(__dxVU3).GUID; }
        public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) { ppCPC = this; }
        /// <summary>
        /// A sink that lacks __dxVU3 makes the cast throw InvalidCastException after the cookie has
        /// already been handed out, unlike COM's Advise, which fails with CONNECT_E_CANNOTCONNECT.
        /// </summary>
        public void Advise(object pUnkSink, out int pdwCookie) { pdwCookie = ++lastCookie; sinks.Add(pdwCookie, (__dxVU3)pUnkSink); }
        /// <summary>
        /// An unknown cookie is ignored in this stub, unlike COM's Unadvise, which fails with
        /// CONNECT_E_NOCONNECTION.
        /// </summary>
        public void Unadvise(int dwCookie) { sinks.Remove(dwCookie); }
        /// <summary>
        /// Throws NotSupportedException in this stub, unlike a COM connection point, which hands
        /// back an enumerator of its advised sinks.
        /// </summary>
        public void EnumConnections(out IEnumConnections ppEnum) { throw new NotSupportedException(); }
    }
}
