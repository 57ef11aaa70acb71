// A stand-in written for this project for the Infragistics Windows Forms control suite: a small
// working replacement of only the members this program calls. It is not the vendor's code.
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinStatusBar
{
    public class UIElementMargins
    {
        internal readonly int Left, Top, Right, Bottom;

        public UIElementMargins(int left, int top, int right, int bottom)
        {
            Left = left;
            Top = top;
            Right = right;
            Bottom = bottom;
        }
    }

    /// <summary>A one-line status bar that docks to the bottom of its form and shows its Text.</summary>
    public class UltraStatusBar : Control
    {
        private UIElementMargins padding = new UIElementMargins(0, 0, 0, 0);

        public UltraStatusBar()
        {
            SetStyle(ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint
                | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw, true);
            // A status bar never takes the focus, so the form's keys reach the form.
            SetStyle(ControlStyles.Selectable, false);
            Dock = DockStyle.Bottom;
        }

        public new UIElementMargins Padding
        {
            get => padding;
            set
            {
                padding = value;
                base.Padding = new System.Windows.Forms.Padding(value.Left, value.Top, value.Right, value.Bottom);
            }
        }

        protected override void OnTextChanged(System.EventArgs e)
        {
            base.OnTextChanged(e);
            Invalidate();
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            e.Graphics.DrawLine(SystemPens.ControlDark, 0, 0, Width, 0);
            Rectangle bounds = Rectangle.FromLTRB(base.Padding.Left + 4, base.Padding.Top + 1,
                Width - base.Padding.Right - 4, Height - base.Padding.Bottom);
            TextRenderer.DrawText(e.Graphics, Text, Font, bounds, ForeColor,
                TextFormatFlags.Left | TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis | TextFormatFlags.NoPrefix);
        }
    }
}
