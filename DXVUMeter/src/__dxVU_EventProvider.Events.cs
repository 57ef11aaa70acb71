namespace DXVUMeter {

    internal sealed partial class __dxVU_EventProvider
    {
        /// <summary>
        /// The __dxVU_Event events, each kept by the add_ and remove_ methods of the other half.
        /// </summary>
        event __dxVU_MouseUpEventHandler __dxVU_Event.MouseUp { add { add_MouseUp(value); } remove { remove_MouseUp(value); } }
        event __dxVU_MouseMoveEventHandler __dxVU_Event.MouseMove { add { add_MouseMove(value); } remove { remove_MouseMove(value); } }
        event __dxVU_MouseDownEventHandler __dxVU_Event.MouseDown { add { add_MouseDown(value); } remove { remove_MouseDown(value); } }
        event __dxVU_DblClickEventHandler __dxVU_Event.DblClick { add { add_DblClick(value); } remove { remove_DblClick(value); } }
        event __dxVU_ClickEventHandler __dxVU_Event.Click { add { add_Click(value); } remove { remove_Click(value); } }
        event __dxVU_PeakValuesEventHandler __dxVU_Event.PeakValues { add { add_PeakValues(value); } remove { remove_PeakValues(value); } }
        event __dxVU_StateChangedEventHandler __dxVU_Event.StateChanged { add { add_StateChanged(value); } remove { remove_StateChanged(value); } }
        event __dxVU_ErrorEventHandler __dxVU_Event.Error { add { add_Error(value); } remove { remove_Error(value); } }
        event __dxVU_SavedBytesEventHandler __dxVU_Event.SavedBytes { add { add_SavedBytes(value); } remove { remove_SavedBytes(value); } }

        ~__dxVU_EventProvider()
        {
            Disconnect();
        }

        /// <summary>
        /// What Dispose and the finalizer do: unadvise every sink still connected and release the
        /// connection point. Errors are dropped, as a finalizer must not throw.
        /// </summary>
        private void Disconnect()
        {
            lock (this) {
                try {
                    if (null == m_ConnectionPoint)
                        return;
                    foreach (__dxVU_SinkHelper sinkHelper in m_aEventSinkHelpers)
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                }
                catch (System.Exception) {
                }
            }
        }
    }
}
