// A stand-in written for this project for the Infragistics Windows Forms control suite: a small
// working replacement of only the members this program calls. It is not the vendor's code.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinDock
{
    public enum DockedLocation
    {
        DockedLeft,
        DockedRight,
        DockedBottom,
        Floating
    }

    public enum AnimationSpeed
    {
        Faster
    }

    public class DockGroupSettings
    {
        public Infragistics.Win.UltraWinTabs.TabStyle TabStyle { get; set; }
    }

    public class DockPaneSettings
    {
        public DefaultableBoolean AllowClose { get; set; }
        public DefaultableBoolean AllowMaximize { get; set; }
        public DefaultableBoolean AllowMinimize { get; set; }
        public Appearance TabAppearance { get; set; }
    }

    public abstract class DockablePaneBase
    {
    }

    public class DockablePanesCollection
    {
        internal readonly List<DockablePaneBase> List = new List<DockablePaneBase>();

        public void AddRange(DockablePaneBase[] panes) => List.AddRange(panes);
    }

    public class DockAreasCollection
    {
        internal readonly List<DockAreaPane> List = new List<DockAreaPane>();

        public void AddRange(DockAreaPane[] areas) => List.AddRange(areas);
    }

    /// <summary>Every control pane of the dock areas, in the order the areas and their panes were added.</summary>
    public class ControlPanesCollection
    {
        private readonly UltraDockManager manager;

        internal ControlPanesCollection(UltraDockManager manager)
        {
            this.manager = manager;
        }

        public DockableControlPane this[int index] => manager.ControlPaneList()[index];
    }

    /// <summary>A side of the host form and the panes docked there; more than one pane share it as tabs.</summary>
    public class DockAreaPane : DockablePaneBase
    {
        internal readonly DockedLocation Location;

        public DockAreaPane(DockedLocation location, Guid id)
        {
            Location = location;
        }

        public Guid DockedBefore { get; set; }
        public Point FloatingLocation { get; set; }
        public Size Size { get; set; }
        public int SelectedTabIndex { get; set; }
        public DockablePanesCollection Panes { get; } = new DockablePanesCollection();
    }

    /// <summary>A pane that shows one control under a caption.</summary>
    public class DockableControlPane : DockablePaneBase
    {
        internal WindowDockingArea Area;
        internal TabPage Page;

        /// <summary>
        /// The ids and indexes are dropped in this stub, which links a pane to its area only
        /// through the order of DockAreas and its Control's parent chain; Infragistics uses them to
        /// tie each pane to its docked and floating parents.
        /// </summary>
        public DockableControlPane(Guid id, Guid floatingParentId, int floatingIndex, Guid dockedParentId, int dockedIndex)
        {
        }

        public Control Control { get; set; }
        public Size FlyoutSize { get; set; }
        public Size MinimumSize { get; set; }
        public Rectangle OriginalControlBounds { get; set; }
        public bool Pinned { get; set; } = true;
        public Size Size { get; set; }
        public string Text { get; set; }
        public string TextTab { get; set; }
        public DockPaneSettings Settings { get; } = new DockPaneSettings();

        /// <summary>Brings the pane forward: selects its tab and shows its area if that is collapsed.</summary>
        public void Activate()
        {
            if (Page?.Parent is TabControl tabs)
                tabs.SelectedTab = Page;
            if (Area != null)
                Area.ShowArea(true);
        }
    }

    /// <summary>
    /// Arranges the panes on the host form in EndInit. Each docked DockAreaPane fills a
    /// WindowDockingArea on its side (tabs when it has more than one pane), with a splitter bar to
    /// resize it. An unpinned pane's area starts collapsed; its tab in the UnpinnedTabArea on that
    /// side shows or hides it.
    /// </summary>
    public class UltraDockManager : Component, ISupportInitialize
    {
        internal readonly List<WindowDockingArea> WindowAreas = new List<WindowDockingArea>();
        internal readonly List<UnpinnedTabArea> TabAreas = new List<UnpinnedTabArea>();
        internal readonly List<AutoHideControl> AutoHideControls = new List<AutoHideControl>();

        public UltraDockManager(IContainer container)
        {
            container?.Add(this);
            ControlPanes = new ControlPanesCollection(this);
        }

        /// <summary>
        /// AnimationSpeed and AutoHideDelay are only stored here: an unpinned pane opens or closes
        /// only when its tab in UnpinnedTabArea is clicked, unlike Infragistics, which slides it
        /// out as a flyout when the mouse hovers over its tab.
        /// </summary>
        public AnimationSpeed AnimationSpeed { get; set; }
        public int AutoHideDelay { get; set; }
        public Control HostControl { get; set; }
        public ImageList ImageList { get; set; }
        public Color ImageTransparentColor { get; set; }
        /// <summary>
        /// ShowCloseButton, like AllowClose, AllowMaximize and AllowMinimize of DockPaneSettings,
        /// is only stored here: the caption of DockableWindow has no buttons, unlike Infragistics,
        /// which draws close and pin buttons on a pane's caption.
        /// </summary>
        public bool ShowCloseButton { get; set; }
        public Appearance SplitterBarAppearance { get; set; }
        public int SplitterBarWidth { get; set; } = 4;
        public DockGroupSettings DefaultGroupSettings { get; } = new DockGroupSettings();
        public DockAreasCollection DockAreas { get; } = new DockAreasCollection();
        public ControlPanesCollection ControlPanes { get; }

        public void BeginInit()
        {
        }

        public void EndInit()
        {
            if (HostControl == null)
                return;
            var used = new List<WindowDockingArea>();
            foreach (DockAreaPane areaPane in DockAreas.List)
            {
                List<DockableControlPane> panes = areaPane.Panes.List.OfType<DockableControlPane>().Where(p => p.Control != null).ToList();
                // Floating areas are skipped, so their panes are never shown in this stub;
                // Infragistics shows a floating DockAreaPane in a window of its own.
                if (areaPane.Location == DockedLocation.Floating || panes.Count == 0)
                    continue;
                DockStyle side = areaPane.Location == DockedLocation.DockedLeft ? DockStyle.Left
                    : areaPane.Location == DockedLocation.DockedRight ? DockStyle.Right
                    : DockStyle.Bottom;
                WindowDockingArea area = FindArea(panes, side, used);
                if (area == null)
                    continue;
                used.Add(area);
                Arrange(area, areaPane, panes);
            }
            foreach (AutoHideControl autoHide in AutoHideControls)
                autoHide.Visible = false;
            foreach (UnpinnedTabArea tabArea in TabAreas)
            {
                tabArea.Panes = ControlPaneList().Where(p => !p.Pinned && p.Area != null && p.Area.Dock == tabArea.Dock).ToList();
                tabArea.Invalidate();
            }
        }

        internal List<DockableControlPane> ControlPaneList() =>
            DockAreas.List.SelectMany(area => area.Panes.List.OfType<DockableControlPane>()).ToList();

        /// <summary>The docking area that already holds one of the panes, else a free one on that side of the host.</summary>
        private WindowDockingArea FindArea(List<DockableControlPane> panes, DockStyle side, List<WindowDockingArea> used)
        {
            foreach (DockableControlPane pane in panes)
            {
                for (Control parent = pane.Control.Parent; parent != null; parent = parent.Parent)
                {
                    if (parent is WindowDockingArea area && area.Parent == HostControl && !used.Contains(area))
                        return area;
                }
            }
            return WindowAreas.Find(area => area.Parent == HostControl && area.Dock == side && !used.Contains(area));
        }

        private void Arrange(WindowDockingArea area, DockAreaPane areaPane, List<DockableControlPane> panes)
        {
            foreach (Control old in area.Controls.Cast<Control>().ToList())
                area.Controls.Remove(old);
            if (panes.Count == 1)
            {
                area.Controls.Add(WindowFor(panes[0]));
            }
            else
            {
                var tabs = new PaneTabs { Dock = DockStyle.Fill, ImageList = new ImageList { ColorDepth = ColorDepth.Depth32Bit } };
                foreach (DockableControlPane pane in panes)
                {
                    var page = new TabPage(pane.TextTab ?? pane.Text);
                    System.Drawing.Image image = pane.Settings.TabAppearance?.GetImage(ImageList);
                    if (image != null)
                    {
                        tabs.ImageList.Images.Add(image);
                        page.ImageIndex = tabs.ImageList.Images.Count - 1;
                    }
                    page.Controls.Add(WindowFor(pane));
                    tabs.TabPages.Add(page);
                    pane.Page = page;
                }
                tabs.SelectedIndex = Math.Min(Math.Max(areaPane.SelectedTabIndex, 0), panes.Count - 1);
                area.Controls.Add(tabs);
            }
            bool sideways = area.Dock == DockStyle.Left || area.Dock == DockStyle.Right;
            int thickness = panes.Max(p => sideways ? p.Size.Width : p.Size.Height);
            if (thickness > 0)
            {
                if (sideways)
                    area.Width = thickness;
                else
                    area.Height = thickness;
            }
            // The splitter docks on the same side just inside the area, so dragging it resizes the area.
            area.Splitter = new Splitter { Dock = area.Dock, BackColor = SplitterBarAppearance?.BackColor ?? Color.Empty };
            if (sideways)
                area.Splitter.Width = SplitterBarWidth;
            else
                area.Splitter.Height = SplitterBarWidth;
            Control host = area.Parent;
            host.Controls.Add(area.Splitter);
            host.Controls.SetChildIndex(area.Splitter, host.Controls.GetChildIndex(area));
            foreach (DockableControlPane pane in panes)
                pane.Area = area;
            if (panes.All(p => !p.Pinned))
                area.ShowArea(false);
        }

        private static DockableWindow WindowFor(DockableControlPane pane)
        {
            DockableWindow window = pane.Control.Parent as DockableWindow ?? new DockableWindow();
            window.Pane = pane;
            window.Dock = DockStyle.Fill;
            pane.Control.Dock = DockStyle.Fill;
            if (pane.Control.Parent != window)
                window.Controls.Add(pane.Control);
            return window;
        }
    }

    /// <summary>The tabs of the panes that share a docking area; like the other parts of the dock manager it never takes the focus.</summary>
    internal class PaneTabs : TabControl
    {
        public PaneTabs()
        {
            SetStyle(ControlStyles.Selectable, false);
        }
    }

    /// <summary>A side strip of the host form that holds docked panes.</summary>
    public class WindowDockingArea : Control
    {
        internal Splitter Splitter;
        private UltraDockManager owner;

        public WindowDockingArea()
        {
            SetStyle(ControlStyles.Selectable, false);
        }

        public UltraDockManager Owner
        {
            get => owner;
            set
            {
                owner = value;
                value?.WindowAreas.Add(this);
            }
        }

        internal void ShowArea(bool shown)
        {
            Visible = shown;
            if (Splitter != null)
                Splitter.Visible = shown;
        }
    }

    /// <summary>Shows one pane's control under a caption bar with the pane's Text.</summary>
    public class DockableWindow : Control
    {
        internal const int CaptionHeight = 19;
        internal DockableControlPane Pane;

        public DockableWindow()
        {
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer | ControlStyles.AllPaintingInWmPaint, true);
            SetStyle(ControlStyles.Selectable, false);
        }

        public UltraDockManager Owner { get; set; }

        /// <summary>Docked children fill the space below the caption.</summary>
        public override Rectangle DisplayRectangle => new Rectangle(0, CaptionHeight, Width, Math.Max(Height - CaptionHeight, 0));

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var caption = new Rectangle(0, 0, Width, CaptionHeight);
            e.Graphics.FillRectangle(SystemBrushes.InactiveCaption, caption);
            caption.Inflate(-4, 0);
            TextRenderer.DrawText(e.Graphics, Pane?.Text, Font, caption, SystemColors.InactiveCaptionText,
                TextFormatFlags.Left | TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis);
        }
    }

    /// <summary>A side strip with a tab for each unpinned pane on that side; clicking a tab shows or hides the pane.</summary>
    public class UnpinnedTabArea : Control
    {
        internal List<DockableControlPane> Panes = new List<DockableControlPane>();
        private UltraDockManager owner;

        public UnpinnedTabArea()
        {
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer | ControlStyles.AllPaintingInWmPaint, true);
            SetStyle(ControlStyles.Selectable, false);
        }

        public UltraDockManager Owner
        {
            get => owner;
            set
            {
                owner = value;
                value?.TabAreas.Add(this);
            }
        }

        private bool Sideways => Dock == DockStyle.Left || Dock == DockStyle.Right;

        private List<(Rectangle Bounds, DockableControlPane Pane)> Tabs()
        {
            var tabs = new List<(Rectangle, DockableControlPane)>();
            int start = 0;
            foreach (DockableControlPane pane in Panes)
            {
                int length = TextRenderer.MeasureText(pane.TextTab ?? pane.Text, Font).Width + 28;
                tabs.Add((Sideways ? new Rectangle(0, start, Width - 1, length) : new Rectangle(start, 0, length, Height - 1), pane));
                start += length + 2;
            }
            return tabs;
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            Graphics g = e.Graphics;
            foreach (var tab in Tabs())
            {
                Rectangle r = tab.Bounds;
                g.FillRectangle(tab.Pane.Area != null && tab.Pane.Area.Visible ? SystemBrushes.ControlLightLight : SystemBrushes.ControlLight, r);
                g.DrawRectangle(SystemPens.ControlDark, r);
                System.Drawing.Image image = tab.Pane.Settings.TabAppearance?.GetImage(Owner?.ImageList);
                if (image != null)
                    g.DrawImage(image, Sideways ? new Rectangle(r.X + (r.Width - 16) / 2, r.Y + 4, 16, 16) : new Rectangle(r.X + 4, r.Y + (r.Height - 16) / 2, 16, 16));
                var state = g.Save();
                if (Sideways)
                {
                    g.TranslateTransform(r.Right - 3, r.Y + 24);
                    g.RotateTransform(90);
                }
                else
                {
                    g.TranslateTransform(r.X + 24, r.Y + 3);
                }
                using (var brush = new SolidBrush(ForeColor))
                    g.DrawString(tab.Pane.TextTab ?? tab.Pane.Text, Font, brush, 0, 0);
                g.Restore(state);
            }
        }

        protected override void OnMouseClick(MouseEventArgs e)
        {
            base.OnMouseClick(e);
            foreach (var tab in Tabs())
            {
                if (tab.Bounds.Contains(e.Location) && tab.Pane.Area != null)
                {
                    tab.Pane.Area.ShowArea(!tab.Pane.Area.Visible);
                    Invalidate();
                }
            }
        }
    }

    /// <summary>The designer's holder of unpinned pane windows; the panes are moved to their docking areas and it is hidden.</summary>
    public class AutoHideControl : Control
    {
        private UltraDockManager owner;

        public AutoHideControl()
        {
            SetStyle(ControlStyles.Selectable, false);
        }

        public UltraDockManager Owner
        {
            get => owner;
            set
            {
                owner = value;
                value?.AutoHideControls.Add(this);
            }
        }
    }
}
