// A stand-in written for this project for the Infragistics Windows Forms control suite: a small
// working replacement of only the members this program calls. It is not the vendor's code.
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinExplorerBar
{
    /// <summary>
    /// Draws a vertical list of groups, each a header that a left click expands or collapses and,
    /// when expanded, a white body that holds its items as rows of image and text. AddRange sets
    /// each group's owner bar, and from then on adding items or changing Expanded repaints that
    /// bar; a change made before a group is added shows only when AddRange or EndInit repaints.
    /// Arrange works out the layout again on every paint, hit test and click, and keeps none of it.
    /// Each header is 24 pixels tall, an expanded group adds 4 pixels above and below its items,
    /// and 6 pixels separate the groups from each other and from the edges. Each item row is the
    /// taller of the large image height (16 with no image list) and the font height, plus 8; with
    /// 32-pixel images and a 13-pixel font, a row is 40 pixels.
    /// </summary>
    public enum UltraExplorerBarViewStyle
    {
        XPExplorerBar
    }

    public enum UltraExplorerBarStyle
    {
        ExplorerBar
    }

    public enum GroupStyle
    {
        LargeImages
    }

    public class ExplorerBarGroupSettings
    {
        public DefaultableBoolean AllowDrag { get; set; }
        public GroupStyle Style { get; set; }
    }

    public class ExplorerBarItemSettings
    {
        public AppearanceHolder AppearancesLarge { get; } = new AppearanceHolder();
    }

    public class ExplorerBarGroupsCollection
    {
        internal readonly List<UltraExplorerBarGroup> List = new List<UltraExplorerBarGroup>();
        private readonly UltraExplorerBar owner;

        internal ExplorerBarGroupsCollection(UltraExplorerBar owner)
        {
            this.owner = owner;
        }

        public UltraExplorerBarGroup this[int index] => List[index];

        public void AddRange(UltraExplorerBarGroup[] groups)
        {
            foreach (UltraExplorerBarGroup group in groups)
            {
                group.Owner = owner;
                List.Add(group);
            }
            owner.Invalidate();
        }
    }

    public class ExplorerBarItemsCollection
    {
        internal readonly List<UltraExplorerBarItem> List = new List<UltraExplorerBarItem>();
        private readonly UltraExplorerBarGroup group;

        internal ExplorerBarItemsCollection(UltraExplorerBarGroup group)
        {
            this.group = group;
        }

        public UltraExplorerBarItem Add(UltraExplorerBarItem item)
        {
            List.Add(item);
            group.Owner?.Invalidate();
            return item;
        }
    }

    public class UltraExplorerBarItem
    {
        public string Text { get; set; }
        public ExplorerBarItemSettings Settings { get; } = new ExplorerBarItemSettings();
    }

    public class UltraExplorerBarGroup
    {
        private bool expanded = true;

        internal UltraExplorerBar Owner;

        public UltraExplorerBarGroup()
        {
            Items = new ExplorerBarItemsCollection(this);
        }

        public string Text { get; set; }
        public ExplorerBarItemsCollection Items { get; }

        public bool Expanded
        {
            get => expanded;
            set { expanded = value; Owner?.Invalidate(); }
        }
    }

    /// <summary>
    /// A vertical list of groups, each a header that expands or collapses and a list of items
    /// drawn with their large image and text.
    /// </summary>
    public class UltraExplorerBar : Control, ISupportInitialize
    {
        private const int Gap = 6;
        private const int HeaderHeight = 24;
        private DefaultableBoolean acceptsFocus;

        public UltraExplorerBar()
        {
            SetStyle(ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint
                | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw, true);
            BackColor = Color.FromArgb(214, 223, 247);
            Groups = new ExplorerBarGroupsCollection(this);
        }

        public ExplorerBarGroupsCollection Groups { get; }
        public ExplorerBarGroupSettings GroupSettings { get; } = new ExplorerBarGroupSettings();
        public ImageList ImageListLarge { get; set; }
        public Color ImageTransparentColor { get; set; }
        public UltraExplorerBarStyle Style { get; set; }
        public UltraExplorerBarViewStyle ViewStyle { get; set; }

        /// <summary>False keeps the bar from taking the focus.</summary>
        public DefaultableBoolean AcceptsFocus
        {
            get => acceptsFocus;
            set
            {
                acceptsFocus = value;
                SetStyle(ControlStyles.Selectable, value != DefaultableBoolean.False);
            }
        }

        public void BeginInit()
        {
        }

        public void EndInit()
        {
            Invalidate();
        }

        /// <summary>The item under a point in client coordinates, or null.</summary>
        public UltraExplorerBarItem ItemFromPoint(Point pt)
        {
            foreach (var entry in Arrange())
            {
                if (entry.Item != null && entry.Bounds.Contains(pt))
                    return entry.Item;
            }
            return null;
        }

        private int ItemHeight => System.Math.Max(ImageListLarge?.ImageSize.Height ?? 16, Font.Height) + 8;

        /// <summary>The bounds of every group header (Item null) and every shown item, top to bottom.</summary>
        private List<(Rectangle Bounds, UltraExplorerBarGroup Group, UltraExplorerBarItem Item)> Arrange()
        {
            var entries = new List<(Rectangle, UltraExplorerBarGroup, UltraExplorerBarItem)>();
            int width = ClientSize.Width - 2 * Gap;
            int y = Gap;
            foreach (UltraExplorerBarGroup group in Groups.List)
            {
                entries.Add((new Rectangle(Gap, y, width, HeaderHeight), group, null));
                y += HeaderHeight;
                if (group.Expanded)
                {
                    y += 4;
                    foreach (UltraExplorerBarItem item in group.Items.List)
                    {
                        entries.Add((new Rectangle(Gap, y, width, ItemHeight), group, item));
                        y += ItemHeight;
                    }
                    y += 4;
                }
                y += Gap;
            }
            return entries;
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            Graphics g = e.Graphics;
            using (var headerFont = new Font(Font, FontStyle.Bold))
            {
                foreach (var entry in Arrange())
                {
                    Rectangle r = entry.Bounds;
                    if (entry.Item == null)
                    {
                        using (var brush = new System.Drawing.Drawing2D.LinearGradientBrush(r, Color.White, Color.FromArgb(198, 211, 247),
                            System.Drawing.Drawing2D.LinearGradientMode.Horizontal))
                            g.FillRectangle(brush, r);
                        TextRenderer.DrawText(g, entry.Group.Text, headerFont, new Rectangle(r.X + 6, r.Y, r.Width - 30, r.Height),
                            Color.FromArgb(33, 93, 198), TextFormatFlags.Left | TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis);
                        TextRenderer.DrawText(g, entry.Group.Expanded ? "\u25B2" : "\u25BC", Font, new Rectangle(r.Right - 22, r.Y, 18, r.Height),
                            Color.FromArgb(33, 93, 198), TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
                        if (entry.Group.Expanded)
                            g.FillRectangle(Brushes.White, r.X, r.Bottom, r.Width, GroupBodyHeight(entry.Group));
                    }
                    else
                    {
                        int x = r.X + 6;
                        System.Drawing.Image image = entry.Item.Settings.AppearancesLarge.Appearance.GetImage(ImageListLarge);
                        if (image != null)
                        {
                            g.DrawImage(image, x, r.Y + (r.Height - image.Height) / 2, image.Width, image.Height);
                            x += image.Width + 6;
                        }
                        TextRenderer.DrawText(g, entry.Item.Text, Font, new Rectangle(x, r.Y, r.Right - x, r.Height),
                            Color.FromArgb(33, 93, 198), TextFormatFlags.Left | TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis);
                    }
                }
            }
        }

        private int GroupBodyHeight(UltraExplorerBarGroup group) => 8 + group.Items.List.Count * ItemHeight;

        /// <summary>Raises MouseDown, then a left click on a group header expands or collapses the group.</summary>
        protected override void OnMouseDown(MouseEventArgs e)
        {
            if (GetStyle(ControlStyles.Selectable))
                Focus();
            base.OnMouseDown(e);
            if (e.Button != MouseButtons.Left)
                return;
            foreach (var entry in Arrange())
            {
                if (entry.Item == null && entry.Bounds.Contains(e.Location))
                {
                    entry.Group.Expanded = !entry.Group.Expanded;
                    break;
                }
            }
        }
    }
}
