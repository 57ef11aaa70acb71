/*
 * Receives the __CMain event calls and hands each one to the delegate stored in its matching
 * field. A method whose field is still null returns without doing anything, so handlers can be
 * attached one at a time. Every argument is passed by ref, so anything a handler writes to it
 * flows back to the caller.
 */
using System;
using System.Runtime.InteropServices;

namespace DXVUMeter3
{
    /// <summary>
    /// ClassInterfaceType.None exposes no class interface to COM, so callers reach this object only
    /// through the interfaces it implements.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class __CMain_SinkHelper : DXVUMeter3.__CMain
    {
        /// <summary>
        /// Starts at 0, and this class never reads or changes it.
        /// </summary>
        public int m_dwCookie = 0;

        /// <summary>
        /// Internal, so only code in this assembly can create the helper.
        /// </summary>
        internal __CMain_SinkHelper()
        {
        }

        public DXVUMeter3.__CMain_eDisplayBarsEventHandler m_eDisplayBarsDelegate = null;

        public void eDisplayBars(ref int l, ref int r)
        {
            if (m_eDisplayBarsDelegate != null) m_eDisplayBarsDelegate(ref l, ref r);
        }

        public DXVUMeter3.__CMain_ePeakValuesEventHandler m_ePeakValuesDelegate = null;

        public void ePeakValues(ref System.Array Values, ref int FromPos, ref int ToPos)
        {
            if (m_ePeakValuesDelegate != null) m_ePeakValuesDelegate(ref Values, ref FromPos, ref ToPos);
        }

        public DXVUMeter3.__CMain_eRaiseErrHandlerEventHandler m_eRaiseErrHandlerDelegate = null;

        public void eRaiseErrHandler(ref int Number, ref string Message)
        {
            if (m_eRaiseErrHandlerDelegate != null) m_eRaiseErrHandlerDelegate(ref Number, ref Message);
        }

        public DXVUMeter3.__CMain_eStopRecordingEventHandler m_eStopRecordingDelegate = null;

        public void eStopRecording()
        {
            if (m_eStopRecordingDelegate != null) m_eStopRecordingDelegate();
        }

        public DXVUMeter3.__CMain_eStopPlayingEventHandler m_eStopPlayingDelegate = null;

        public void eStopPlaying()
        {
            if (m_eStopPlayingDelegate != null) m_eStopPlayingDelegate();
        }

        public DXVUMeter3.__CMain_eSavedBytesEventHandler m_eSavedBytesDelegate = null;

        public void eSavedBytes(ref double FileSize)
        {
            if (m_eSavedBytesDelegate != null) m_eSavedBytesDelegate(ref FileSize);
        }
    }
}
