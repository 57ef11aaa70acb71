/*
 * Forwards events from the dxVU3 control, received through the __dxVU3 interface, to the AxdxVU3
 * wrapper given at construction, calling one of the wrapper's Raise methods per callback. For
 * callbacks with ref parameters, the values are packed into an event object, the event is raised,
 * and the object's fields are copied back into the ref parameters. Any change a handler makes to
 * those fields is returned to the caller. Click and DblClick carry no data and pass a new empty
 * EventArgs.
 */
namespace AxDXVUMeter3
{
    /// <summary>
    /// Handles events fired by dxVU3 control and call AxHost class event raise methods
    /// appropriately. 
    /// </summary>
    public class AxdxVU3EventMulticaster : DXVUMeter3.__dxVU3
    {
        /// <summary>
        /// Target of every Raise call; it is assigned only in the constructor and is not checked
        /// for null.
        /// </summary>
        private AxdxVU3 parent;

        public AxdxVU3EventMulticaster(AxdxVU3 parent) 
        {
            this.parent = parent;
        }

        #region DXVUMeter3.__dxVU3 Members

        public virtual void MouseUp(ref short button, ref short shift, ref float x, ref float y)
        {
            __dxVU3_MouseUpEvent e = new __dxVU3_MouseUpEvent(button, shift, x, y);
            parent.RaiseOnMouseUpEvent(parent, e);

            // Copy-back after raising: if a handler edits e.button or the coordinates, the caller
            // sees the edited values. MouseMove and MouseDown follow the same round trip.
            button = e.button;
            shift = e.shift;
            x = e.x;
            y = e.y;
        }

        public virtual void MouseMove(ref short button, ref short shift, ref float x, ref float y)
        {
            __dxVU3_MouseMoveEvent e = new __dxVU3_MouseMoveEvent(button, shift, x, y);
            parent.RaiseOnMouseMoveEvent(parent, e);

            button = e.button;
            shift = e.shift;
            x = e.x;
            y = e.y;
        }

        public virtual void MouseDown(ref short button, ref short shift, ref float x, ref float y)
        {
            __dxVU3_MouseDownEvent e = new __dxVU3_MouseDownEvent(button, shift, x, y);
            parent.RaiseOnMouseDownEvent(parent, e);

            button = e.button;
            shift = e.shift;
            x = e.x;
            y = e.y;
        }

        public virtual void DblClick()
        {
            parent.RaiseOnDblClick(parent, new System.EventArgs());
        }

        public virtual void Click()
        {
            parent.RaiseOnClickEvent(parent, new System.EventArgs());
        }

        public virtual void PeakValues(ref System.Array values, ref int fromPos, ref int toPos)
        {
            __dxVU3_PeakValuesEvent e = new __dxVU3_PeakValuesEvent(values, fromPos, toPos);
            parent.RaiseOnPeakValues(parent, e);

            // A handler may replace the array itself, not just its contents, as well as the
            // fromPos and toPos bounds.
            values = e.values;
            fromPos = e.fromPos;
            toPos = e.toPos;
        }

        public virtual void StateChanged(ref DXVUMeter3.StateConstants newState)
        {
            __dxVU3_StateChangedEvent e = new __dxVU3_StateChangedEvent(newState);
            parent.RaiseOnStateChanged(parent, e);

            newState = e.newState;
        }

        public virtual void Error(ref int number, ref string message)
        {
            __dxVU3_ErrorEvent e = new __dxVU3_ErrorEvent(number, message);
            parent.RaiseOnError(parent, e);

            number = e.number;
            message = e.message;
        }

        public virtual void SavedBytes(ref double bytes)
        {
            __dxVU3_SavedBytesEvent e = new __dxVU3_SavedBytesEvent(bytes);
            parent.RaiseOnSavedBytes(parent, e);

            // A changed byte count set by a handler is returned through the ref parameter.
            bytes = e.bytes;
        }

        #endregion


    }
}
