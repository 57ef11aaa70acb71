/*
 * Receives the __dxVU3 events (mouse, click, peak values, state changes, errors and saved byte
 * counts) and hands each one to the delegate in its matching field. A method whose field is still
 * null returns without doing anything. All arguments go by ref, so a handler's changes to them
 * return to the caller, for example a rewritten Message passed to Error.
 */
using System;
using System.Runtime.InteropServices;

namespace DXVUMeter3
{
    /// <summary>
    /// With no class interface, COM clients reach this object only through the __dxVU3 interface it
    /// implements.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class __dxVU3_SinkHelper : DXVUMeter3.__dxVU3
    {
        /// <summary>
        /// Starts at 0, and this class neither reads nor sets it.
        /// </summary>
        public int m_dwCookie = 0;

        /// <summary>
        /// Internal, so only code in this assembly can create the helper.
        /// </summary>
        internal __dxVU3_SinkHelper()
        {
        }

        public DXVUMeter3.__dxVU3_MouseUpEventHandler m_MouseUpDelegate = null;

        public void MouseUp(ref short Button, ref short Shift, ref float x, ref float y)
        {
            if (m_MouseUpDelegate != null) m_MouseUpDelegate(ref Button, ref Shift, ref x, ref y);
        }

        public DXVUMeter3.__dxVU3_MouseMoveEventHandler m_MouseMoveDelegate = null;

        public void MouseMove(ref short Button, ref short Shift, ref float x, ref float y)
        {
            if (m_MouseMoveDelegate != null) m_MouseMoveDelegate(ref Button, ref Shift, ref x, ref y);
        }

        public DXVUMeter3.__dxVU3_MouseDownEventHandler m_MouseDownDelegate = null;

        public void MouseDown(ref short Button, ref short Shift, ref float x, ref float y)
        {
            if (m_MouseDownDelegate != null) m_MouseDownDelegate(ref Button, ref Shift, ref x, ref y);
        }

        public DXVUMeter3.__dxVU3_DblClickEventHandler m_DblClickDelegate = null;

        public void DblClick()
        {
            if (m_DblClickDelegate != null) m_DblClickDelegate();
        }

        public DXVUMeter3.__dxVU3_ClickEventHandler m_ClickDelegate = null;

        public void Click()
        {
            if (m_ClickDelegate != null) m_ClickDelegate();
        }

        public DXVUMeter3.__dxVU3_PeakValuesEventHandler m_PeakValuesDelegate = null;

        /// <summary>
        /// Values arrives as an untyped System.Array, and FromPos and ToPos are forwarded
        /// unchanged; nothing here checks them against the array's bounds.
        /// </summary>
        public void PeakValues(ref System.Array Values, ref int FromPos, ref int ToPos)
        {
            if (m_PeakValuesDelegate != null) m_PeakValuesDelegate(ref Values, ref FromPos, ref ToPos);
        }

        public DXVUMeter3.__dxVU3_StateChangedEventHandler m_StateChangedDelegate = null;

        public void StateChanged(ref DXVUMeter3.StateConstants NewState)
        {
            if (m_StateChangedDelegate != null) m_StateChangedDelegate(ref NewState);
        }

        public DXVUMeter3.__dxVU3_ErrorEventHandler m_ErrorDelegate = null;

        public void Error(ref int Number, ref string Message)
        {
            if (m_ErrorDelegate != null) m_ErrorDelegate(ref Number, ref Message);
        }

        public DXVUMeter3.__dxVU3_SavedBytesEventHandler m_SavedBytesDelegate = null;

        public void SavedBytes(ref double Bytes)
        {
            if (m_SavedBytesDelegate != null) m_SavedBytesDelegate(ref Bytes);
        }
    }
}
