// A stand-in written for this project for the Infragistics Windows Forms control suite: a small
// working replacement of only the members this program calls. It is not the vendor's code.
namespace Infragistics.Win.UltraWinTabs
{
    public enum TabStyle
    {
        VisualStudio
    }
}
