namespace DXVUMeter3 {
    using System;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The inner class's events for managed subscribers; adding a handler connects a sink to the
    /// source interface __CMain through __CMain_EventProvider.
    /// </summary>
    [ComEventInterfaceAttribute(typeof(__CMain), typeof(__CMain_EventProvider))]
    [ComVisibleAttribute(false)]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FHidden)]
    public interface __CMain_Event {
        event __CMain_eDisplayBarsEventHandler eDisplayBars;
        event __CMain_ePeakValuesEventHandler ePeakValues;
        event __CMain_eRaiseErrHandlerEventHandler eRaiseErrHandler;
        event __CMain_eStopRecordingEventHandler eStopRecording;
        event __CMain_eStopPlayingEventHandler eStopPlaying;
        event __CMain_eSavedBytesEventHandler eSavedBytes;
    }
}
