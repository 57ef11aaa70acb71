// Event arguments of the plain stand-in for the Common Controls-2 Animation ActiveX control,
// written for this project because no COM/ActiveX hosting exists here; not the vendor's code.
// x and y are in the control's client pixels.
using System;

namespace AxMSComCtl2
{
    public class DAnimationEvents_MouseDownEvent : EventArgs
    {
        public readonly int x;
        public readonly int y;

        public DAnimationEvents_MouseDownEvent(int x, int y)
        {
            this.x = x;
            this.y = y;
        }
    }

    public class DAnimationEvents_MouseMoveEvent : EventArgs
    {
        public readonly int x;
        public readonly int y;

        public DAnimationEvents_MouseMoveEvent(int x, int y)
        {
            this.x = x;
            this.y = y;
        }
    }

    public class DAnimationEvents_MouseUpEvent : EventArgs
    {
        public readonly int x;
        public readonly int y;

        public DAnimationEvents_MouseUpEvent(int x, int y)
        {
            this.x = x;
            this.y = y;
        }
    }
}
