// A stand-in written for this project for the Infragistics Windows Forms control suite: a small
// working replacement of only the members this program calls. It is not the vendor's code.
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win.Misc
{
    /// <summary>A push button: System.Windows.Forms.Button plus an Appearance image.</summary>
    public class UltraButton : System.Windows.Forms.Button
    {
        private Appearance appearance;
        private Color imageTransparentColor = Color.Empty;

        public Appearance Appearance
        {
            get => appearance;
            set { appearance = value; UpdateImage(); }
        }

        public Color ImageTransparentColor
        {
            get => imageTransparentColor;
            set { imageTransparentColor = value; UpdateImage(); }
        }

        private void UpdateImage()
        {
            System.Drawing.Image image = appearance?.GetImage(null);
            if (image is Bitmap bitmap && !imageTransparentColor.IsEmpty)
            {
                bitmap = new Bitmap(bitmap);
                bitmap.MakeTransparent(imageTransparentColor);
                image = bitmap;
            }
            Image = image;
            TextImageRelation = TextImageRelation.ImageBeforeText;
        }
    }
}
