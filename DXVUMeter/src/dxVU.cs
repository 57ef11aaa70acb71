namespace DXVUMeter
{
    /// <summary>
    /// The control's events for managed subscribers. Adding a handler connects a sink to the
    /// source interface __dxVU through __dxVU_EventProvider.
    /// </summary>
    [System.Runtime.InteropServices.ComEventInterface(typeof(__dxVU), typeof(__dxVU_EventProvider))]
    [System.Runtime.InteropServices.ComVisible(false)]
    [System.Runtime.InteropServices.TypeLibType(16)]
    public interface __dxVU_Event
    {
        event __dxVU_MouseUpEventHandler MouseUp;
        event __dxVU_MouseMoveEventHandler MouseMove;
        event __dxVU_MouseDownEventHandler MouseDown;
        event __dxVU_DblClickEventHandler DblClick;
        event __dxVU_ClickEventHandler Click;
        event __dxVU_PeakValuesEventHandler PeakValues;
        event __dxVU_StateChangedEventHandler StateChanged;
        event __dxVU_ErrorEventHandler Error;
        event __dxVU_SavedBytesEventHandler SavedBytes;
    }

    /// <summary>
    /// The coclass interface: it carries the default interface's GUID, and new on it makes a
    /// dxVUClass.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.GuidAttribute("A1177E04-EA25-4FA7-8A13-6465683F0E42")]
    [System.Runtime.InteropServices.CoClass(typeof(dxVUClass))]
    public interface dxVU : _dxVU, __dxVU_Event
    {
    }
}
