// A stand-in written for this project for the Infragistics Windows Forms control suite: a small
// working replacement of only the members this program calls. It is not the vendor's code.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinToolbars
{
    public enum ToolbarStyle
    {
        OfficeXP
    }

    public enum StateButtonMenuDisplayStyle
    {
        DisplayCheckmark
    }

    public enum DockedPosition
    {
        Left,
        Right,
        Top,
        Bottom
    }

    /// <summary>TextOnlyAlways is 1 so that an unset toolbar (0) shows images as well.</summary>
    public enum ToolDisplayStyle
    {
        TextOnlyAlways = 1
    }

    public class ToolClickEventArgs : EventArgs
    {
        internal ToolClickEventArgs(ToolBase tool)
        {
            Tool = tool;
        }

        public ToolBase Tool { get; }
    }

    /// <summary>
    /// Properties of a tool that every instance of its key shows. The manager's root tool holds the
    /// values; a change to them redraws every instance.
    /// </summary>
    public class ToolSharedProps
    {
        private readonly ToolBase tool;
        private string caption;
        private bool enabled = true;
        private bool visible = true;
        private Shortcut shortcut;

        internal ToolSharedProps(ToolBase tool)
        {
            this.tool = tool;
        }

        public AppearanceHolder AppearancesSmall { get; } = new AppearanceHolder();
        public string Category { get; set; }
        public string ToolTipText { get; set; }

        public string Caption
        {
            get => caption;
            set { caption = value; tool.Changed(); }
        }

        public bool Enabled
        {
            get => enabled;
            set { enabled = value; tool.Changed(); }
        }

        public bool Visible
        {
            get => visible;
            set { visible = value; tool.Changed(); }
        }

        public Shortcut Shortcut
        {
            get => shortcut;
            set { shortcut = value; tool.Changed(); }
        }
    }

    /// <summary>Properties of one instance of a tool on a toolbar or in a popup menu.</summary>
    public class ToolInstanceProps
    {
        public string Caption { get; set; }
        public DefaultableBoolean Visible { get; set; }
        public bool IsFirstInGroup { get; set; }
    }

    public abstract class ToolBase
    {
        internal UltraToolbarsManager Manager;

        protected ToolBase(string key)
        {
            Key = key;
            SharedProps = new ToolSharedProps(this);
        }

        public string Key { get; }
        public ToolSharedProps SharedProps { get; }
        public ToolInstanceProps InstanceProps { get; } = new ToolInstanceProps();

        internal void Changed() => Manager?.RefreshTools();
    }

    public class ButtonTool : ToolBase
    {
        public ButtonTool(string key) : base(key)
        {
        }
    }

    public class PopupMenuTool : ToolBase
    {
        public PopupMenuTool(string key) : base(key)
        {
        }

        public ToolsCollection Tools { get; } = new ToolsCollection();
    }

    public class StateButtonTool : ToolBase
    {
        private bool isChecked;

        public StateButtonTool(string key, string optionSetKey) : base(key)
        {
        }

        public StateButtonMenuDisplayStyle MenuDisplayStyle { get; set; }

        public bool Checked
        {
            get => isChecked;
            set { isChecked = value; Changed(); }
        }
    }

    /// <summary>The tools of a toolbar or popup menu: instances that take their shared properties from the root tool of the same key.</summary>
    public class ToolsCollection
    {
        internal readonly List<ToolBase> List = new List<ToolBase>();
        internal UltraToolbarsManager Manager;

        public void AddRange(ToolBase[] tools)
        {
            foreach (ToolBase tool in tools)
            {
                if (Manager != null)
                    tool.Manager = Manager;
                List.Add(tool);
            }
        }
    }

    /// <summary>The manager's root tools, one per key.</summary>
    public class RootToolsCollection : ToolsCollection
    {
        internal RootToolsCollection(UltraToolbarsManager manager)
        {
            Manager = manager;
        }

        public ToolBase this[string key] => List.Find(tool => tool.Key == key);
    }

    public class UltraToolbarsCollection
    {
        internal readonly List<UltraToolbar> List = new List<UltraToolbar>();

        public void AddRange(UltraToolbar[] toolbars) => List.AddRange(toolbars);
    }

    public class ManagerToolbarSettings
    {
        public DefaultableBoolean FillEntireRow { get; set; }
    }

    public class UltraToolbarSettings
    {
        public TextPlacement CaptionPlacement { get; set; }
        public DefaultableBoolean FillEntireRow { get; set; }
        public ToolDisplayStyle ToolDisplayStyle { get; set; }
    }

    /// <summary>A toolbar, or with IsMainMenuBar the form's menu bar. Every toolbar docks at the top, ordered by DockedRow.</summary>
    public class UltraToolbar
    {
        public UltraToolbar(string key)
        {
        }

        public int DockedColumn { get; set; }
        public int DockedRow { get; set; }
        public bool IsMainMenuBar { get; set; }
        public string Text { get; set; }
        public UltraToolbarSettings Settings { get; } = new UltraToolbarSettings();
        public ToolsCollection Tools { get; } = new ToolsCollection();
    }

    /// <summary>One shown tool instance: the strip item that draws it and the separator before it, if any.</summary>
    internal class ToolBinding
    {
        internal ToolStripItem Item;
        internal ToolStripSeparator Separator;
        internal ToolBase Tool;
    }

    /// <summary>
    /// Holds the toolbars and the root tools of a form. Each UltraToolbarsDockArea that names it
    /// shows the toolbars as a MenuStrip (the main menu bar) and ToolStrips, built in EndInit.
    /// </summary>
    public class UltraToolbarsManager : Component, ISupportInitialize
    {
        private readonly List<UltraToolbarsDockArea> dockAreas = new List<UltraToolbarsDockArea>();
        private bool initializing;

        public UltraToolbarsManager(IContainer container)
        {
            container?.Add(this);
            Tools = new RootToolsCollection(this);
        }

        public event EventHandler<ToolClickEventArgs> ToolClick;

        public bool AlwaysShowFullMenus { get; set; }
        public int DesignerFlags { get; set; }
        public Control DockWithinContainer { get; set; }
        public ImageList ImageListLarge { get; set; }
        public ImageList ImageListSmall { get; set; }
        public Size ImageSizeLarge { get; set; }
        public int ShowFullMenusDelay { get; set; }
        public bool ShowShortcutsInToolTips { get; set; }
        public ToolbarStyle Style { get; set; }
        public ManagerToolbarSettings ToolbarSettings { get; } = new ManagerToolbarSettings();
        public UltraToolbarsCollection Toolbars { get; } = new UltraToolbarsCollection();
        public RootToolsCollection Tools { get; }

        public void BeginInit()
        {
            initializing = true;
        }

        public void EndInit()
        {
            initializing = false;
            foreach (UltraToolbarsDockArea area in dockAreas)
                Build(area);
        }

        internal void Attach(UltraToolbarsDockArea area)
        {
            if (!dockAreas.Contains(area))
                dockAreas.Add(area);
            if (!initializing)
                Build(area);
        }

        /// <summary>Shows every toolbar in the top dock area, row 0 uppermost; the other areas stay empty.</summary>
        private void Build(UltraToolbarsDockArea area)
        {
            foreach (Control old in area.Controls.Cast<Control>().ToList())
                old.Dispose();
            area.Bindings.Clear();
            int extent = 0;
            if (area.DockedPosition == DockedPosition.Top)
            {
                // A control added later docks first, so the highest row goes in first.
                foreach (UltraToolbar toolbar in Toolbars.List.OrderByDescending(t => t.DockedRow).ThenByDescending(t => t.DockedColumn))
                {
                    ToolStrip strip = toolbar.IsMainMenuBar ? new MenuStrip() : new ToolStrip();
                    strip.Dock = DockStyle.Top;
                    AddItems(strip.Items, toolbar.Tools.List, toolbar.IsMainMenuBar,
                        toolbar.Settings.ToolDisplayStyle == ToolDisplayStyle.TextOnlyAlways, area.Bindings);
                    area.Controls.Add(strip);
                    extent += strip.Height;
                    if (strip is MenuStrip menuStrip && DockWithinContainer is Form form)
                        form.MainMenuStrip = menuStrip;
                }
            }
            if (area.DockedPosition == DockedPosition.Top || area.DockedPosition == DockedPosition.Bottom)
                area.Height = extent;
            else
                area.Width = extent;
            RefreshTools();
        }

        private void AddItems(ToolStripItemCollection target, List<ToolBase> tools, bool inMenu, bool textOnly, List<ToolBinding> bindings)
        {
            foreach (ToolBase tool in tools)
            {
                var binding = new ToolBinding { Tool = tool };
                if (tool.InstanceProps.IsFirstInGroup && target.Count > 0)
                {
                    binding.Separator = new ToolStripSeparator();
                    target.Add(binding.Separator);
                }
                ToolBase root = Tools[tool.Key] ?? tool;
                if (root is PopupMenuTool popup)
                {
                    ToolStripDropDownItem dropDown = inMenu ? (ToolStripDropDownItem)new ToolStripMenuItem() : new ToolStripDropDownButton();
                    AddItems(dropDown.DropDownItems, popup.Tools.List, true, false, bindings);
                    binding.Item = dropDown;
                }
                else
                {
                    // Mono takes a shortcut only if it is set before the item is added to a strip.
                    binding.Item = inMenu
                        ? new ToolStripMenuItem { ShortcutKeys = (Keys)root.SharedProps.Shortcut }
                        : (ToolStripItem)new ToolStripButton();
                    binding.Item.Click += (sender, e) => OnToolClick(root);
                }
                binding.Item.Image = root.SharedProps.AppearancesSmall.Appearance.GetImage(ImageListSmall);
                string caption = tool.InstanceProps.Caption ?? root.SharedProps.Caption;
                if (textOnly && !string.IsNullOrEmpty(caption))
                    binding.Item.DisplayStyle = ToolStripItemDisplayStyle.Text;
                target.Add(binding.Item);
                bindings.Add(binding);
            }
        }

        /// <summary>Shows the current shared properties and check state on every tool instance.</summary>
        internal void RefreshTools()
        {
            foreach (ToolBinding binding in dockAreas.SelectMany(area => area.Bindings))
            {
                ToolBase root = Tools[binding.Tool.Key] ?? binding.Tool;
                ToolSharedProps shared = root.SharedProps;
                bool visible = shared.Visible && binding.Tool.InstanceProps.Visible != DefaultableBoolean.False;
                bool isChecked = root is StateButtonTool state && state.Checked;
                binding.Item.Text = binding.Tool.InstanceProps.Caption ?? shared.Caption;
                binding.Item.ToolTipText = shared.ToolTipText;
                binding.Item.Enabled = shared.Enabled;
                binding.Item.Available = visible;
                if (binding.Separator != null)
                    binding.Separator.Available = visible;
                if (binding.Item is ToolStripMenuItem menuItem)
                    menuItem.Checked = isChecked;
                else if (binding.Item is ToolStripButton button)
                    button.Checked = isChecked;
            }
        }

        /// <summary>A state button changes its check, then ToolClick is raised with the root tool of the key.</summary>
        private void OnToolClick(ToolBase root)
        {
            if (root is StateButtonTool state)
                state.Checked = !state.Checked;
            ToolClick?.Invoke(this, new ToolClickEventArgs(root));
        }
    }

    /// <summary>A strip along one side of the form that shows the toolbars docked there.</summary>
    public class UltraToolbarsDockArea : Control
    {
        internal readonly List<ToolBinding> Bindings = new List<ToolBinding>();
        private DockedPosition dockedPosition;
        private UltraToolbarsManager toolbarsManager;

        public UltraToolbarsDockArea()
        {
            SetStyle(ControlStyles.Selectable, false);
        }

        public DockedPosition DockedPosition
        {
            get => dockedPosition;
            set
            {
                dockedPosition = value;
                Dock = value == DockedPosition.Left ? DockStyle.Left
                    : value == DockedPosition.Right ? DockStyle.Right
                    : value == DockedPosition.Top ? DockStyle.Top
                    : DockStyle.Bottom;
            }
        }

        public UltraToolbarsManager ToolbarsManager
        {
            get => toolbarsManager;
            set
            {
                toolbarsManager = value;
                value?.Attach(this);
            }
        }
    }
}
