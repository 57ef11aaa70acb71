// A plain stand-in for the Common Controls-2 Animation ActiveX control (AxMSComCtl2.AxAnimation),
// written for this project because no COM/ActiveX hosting exists here. It is not the vendor's
// code: it holds only the members ValroTix calls, reads the frame count from the AVI header and
// shows the clip's file name and current frame as text instead of drawing video.
using System;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Text;
using System.Windows.Forms;

namespace AxMSComCtl2
{
    public class AxAnimation : Control, ISupportInitialize
    {
        private readonly Timer timer = new Timer();
        private string fileName;
        private int frameCount;
        private int currentFrame;
        private int startFrame;
        private int endFrame;
        private int repeatsLeft;

        public AxAnimation()
        {
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer, true);
            timer.Tick += OnTimerTick;
        }

        public event EventHandler<DAnimationEvents_MouseDownEvent> MouseDownEvent;
        public event EventHandler<DAnimationEvents_MouseMoveEvent> MouseMoveEvent;
        public event EventHandler<DAnimationEvents_MouseUpEvent> MouseUpEvent;
        public event EventHandler DblClick;

        public ContainerControl ContainingControl { get; set; }

        /// <summary>An ActiveX control hosted in AxHost starts at 75 by 23.</summary>
        protected override Size DefaultSize => new Size(75, 23);

        public AxHost.State OcxState { get; set; }

        /// <summary>
        /// Loads the AVI clip and shows its first frame. A missing file throws
        /// FileNotFoundException; a file that is not an AVI throws InvalidDataException.
        /// </summary>
        public void Open(string fileName)
        {
            if (!File.Exists(fileName) && Path.DirectorySeparatorChar != '\\')
            {
                fileName = fileName.Replace('\\', '/');
            }

            // RIFF 'AVI ' { LIST 'hdrl' { 'avih' MainAVIHeader ... } ... }: MainAVIHeader starts at
            // byte 32 with dwMicroSecPerFrame; dwTotalFrames is its fifth field, at byte 48.
            var header = new byte[52];
            int length;
            using (var stream = File.OpenRead(fileName))
            {
                length = stream.Read(header, 0, header.Length);
            }

            if (length < header.Length || FourCC(header, 0) != "RIFF" || FourCC(header, 8) != "AVI "
                || FourCC(header, 12) != "LIST" || FourCC(header, 20) != "hdrl" || FourCC(header, 24) != "avih")
            {
                throw new InvalidDataException("Not an AVI file: " + fileName);
            }

            timer.Stop();
            timer.Interval = Math.Max(1, BitConverter.ToInt32(header, 32) / 1000);
            frameCount = BitConverter.ToInt32(header, 48);
            this.fileName = fileName;
            currentFrame = 0;
            Invalidate();
        }

        /// <summary>
        /// Steps from startFrame to endFrame repeatCount times (a count below 1 repeats without
        /// end) and rests on endFrame, where -1 is the last frame. Play(1, n, n) parks the clip on
        /// frame n.
        /// </summary>
        public void Play(int repeatCount, int startFrame, int endFrame)
        {
            if (endFrame == -1)
            {
                endFrame = frameCount - 1;
            }

            if (startFrame < 0 || startFrame >= frameCount)
            {
                throw new ArgumentOutOfRangeException(nameof(startFrame));
            }

            if (endFrame < startFrame || endFrame >= frameCount)
            {
                throw new ArgumentOutOfRangeException(nameof(endFrame));
            }

            this.startFrame = startFrame;
            this.endFrame = endFrame;
            repeatsLeft = repeatCount;
            currentFrame = startFrame;
            Invalidate();
            timer.Start();
        }

        void ISupportInitialize.BeginInit()
        {
        }

        void ISupportInitialize.EndInit()
        {
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            string text = fileName == null
                ? "(no clip)"
                : Path.GetFileName(fileName) + Environment.NewLine + "Frame " + currentFrame + " of " + frameCount;
            TextRenderer.DrawText(e.Graphics, text, Font, ClientRectangle, ForeColor,
                TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.WordBreak);
            ControlPaint.DrawBorder(e.Graphics, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid);
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            MouseDownEvent?.Invoke(this, new DAnimationEvents_MouseDownEvent(e.X, e.Y));
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            MouseMoveEvent?.Invoke(this, new DAnimationEvents_MouseMoveEvent(e.X, e.Y));
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            MouseUpEvent?.Invoke(this, new DAnimationEvents_MouseUpEvent(e.X, e.Y));
        }

        protected override void OnDoubleClick(EventArgs e)
        {
            base.OnDoubleClick(e);
            DblClick?.Invoke(this, EventArgs.Empty);
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                timer.Dispose();
            }

            base.Dispose(disposing);
        }

        private void OnTimerTick(object sender, EventArgs e)
        {
            if (currentFrame < endFrame)
            {
                currentFrame++;
            }
            else if (--repeatsLeft == 0)
            {
                timer.Stop();
            }
            else
            {
                currentFrame = startFrame;
            }

            Invalidate();
        }

        private static string FourCC(byte[] bytes, int offset)
        {
            return Encoding.ASCII.GetString(bytes, offset, 4);
        }
    }
}
