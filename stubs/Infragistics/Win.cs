// A stand-in written for this project for the Infragistics Windows Forms control suite: a small
// working replacement of only the members this program calls. It is not the vendor's code.
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win
{
    public enum DefaultableBoolean
    {
        Default,
        True,
        False
    }

    public enum TextPlacement
    {
        RightOfImage
    }

    public enum GradientStyle
    {
        Horizontal
    }

    /// <summary>Look of a tool, tab, item or button. Image is an Image or an Integer index into the owner's ImageList.</summary>
    public class Appearance
    {
        public object Image { get; set; }
        public Color BackColor { get; set; }
        public Color BackColor2 { get; set; }
        public GradientStyle BackGradientStyle { get; set; }

        internal System.Drawing.Image GetImage(ImageList imageList)
        {
            if (Image is System.Drawing.Image image)
                return image;
            if (Image is int index && imageList != null && index >= 0 && index < imageList.Images.Count)
                return imageList.Images[index];
            return null;
        }
    }

    /// <summary>Holds the Appearance of a tool or an explorer-bar item; reading it never gives Nothing.</summary>
    public class AppearanceHolder
    {
        private Appearance appearance;

        public Appearance Appearance
        {
            get => appearance ?? (appearance = new Appearance());
            set => appearance = value;
        }
    }
}
