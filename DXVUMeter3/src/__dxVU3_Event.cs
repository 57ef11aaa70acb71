namespace DXVUMeter3 {
    using System;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The control's events for managed subscribers; adding a handler connects a sink to the
    /// source interface __dxVU3 through __dxVU3_EventProvider.
    /// </summary>
    [ComEventInterfaceAttribute(typeof(__dxVU3), typeof(__dxVU3_EventProvider))]
    [ComVisibleAttribute(false)]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FHidden)]
    public interface __dxVU3_Event {
        event __dxVU3_MouseUpEventHandler MouseUp;
        event __dxVU3_MouseMoveEventHandler MouseMove;
        event __dxVU3_MouseDownEventHandler MouseDown;
        event __dxVU3_DblClickEventHandler DblClick;
        event __dxVU3_ClickEventHandler Click;
        event __dxVU3_PeakValuesEventHandler PeakValues;
        event __dxVU3_StateChangedEventHandler StateChanged;
        event __dxVU3_ErrorEventHandler Error;
        event __dxVU3_SavedBytesEventHandler SavedBytes;
    }
}
