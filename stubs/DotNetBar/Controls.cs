// Stand-in for DevComponents DotNetBar: forms, ribbon, bars, panels and tab controls, built on Windows
// Forms so that the screens show and work. Style properties only keep their value.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace DevComponents.DotNetBar
{
    public class Office2007Form : Form { }

    public class Office2007RibbonForm : Form { }

    /// <summary>Shows a list of items as ToolStrip items and rebuilds them when the list changes.</summary>
    public class ItemStrip : ToolStrip, IItemHost
    {
        private static readonly List<WeakReference<ItemStrip>> Strips = new List<WeakReference<ItemStrip>>();
        public ItemStrip(SubItemsCollection items)
        {
            Source = items;
            GripStyle = ToolStripGripStyle.Hidden;
            LayoutStyle = ToolStripLayoutStyle.Flow;
            Dock = DockStyle.Fill;
            lock (Strips) Strips.Add(new WeakReference<ItemStrip>(this));
        }
        public SubItemsCollection Source { get; set; }
        public void RebuildItems()
        {
            Items.Clear();
            foreach (var item in Source) Add(item);
        }
        private void Add(BaseItem item)
        {
            if (item is ItemContainer)
            {
                if (item.Visible) foreach (var s in item.SubItems) Add(s);
                return;
            }
            var m = item.CreateMirror();
            item.Attach(m);
            Items.Add(m);
        }
        private bool Shows(BaseItem item) => Source.Any(i => i == item || (i.IsContainer && Contains(i, item)));
        private static bool Contains(BaseItem c, BaseItem item) => c.SubItems.Any(i => i == item || Contains(i, item));
        internal static void RebuildOwner(BaseItem item)
        {
            lock (Strips)
                foreach (var w in Strips)
                    if (w.TryGetTarget(out var s) && s.Shows(item)) s.RebuildItems();
        }
    }

    /// <summary>A control that shows a list of items.</summary>
    public class ItemControl : Control, IItemHost
    {
        protected readonly ItemStrip Strip;
        public ItemControl()
        {
            Items = new SubItemsCollection(this);
            Strip = new ItemStrip(Items);
            Controls.Add(Strip);
            BackgroundStyle = new ElementStyle();
        }
        public SubItemsCollection Items { get; }
        public virtual void RebuildItems() => Strip.RebuildItems();
        public ElementStyle BackgroundStyle { get; set; }
        public eDotNetBarStyle Style { get; set; }
        public string LicenseKey { get; set; }
        public bool AutoOverflowEnabled { get; set; }
        public bool ContainerControlProcessDialogKey { get; set; }
        public bool DragDropSupport { get; set; }
        public void RecalcLayout() => RebuildItems();
    }

    public class Bar : ItemControl { }

    public class RibbonBar : ItemControl
    {
        private readonly Label _title = new Label { Dock = DockStyle.Bottom, TextAlign = ContentAlignment.MiddleCenter, Height = 16 };
        public RibbonBar() { Controls.Add(_title); Strip.LayoutStyle = ToolStripLayoutStyle.Flow; TitleStyle = new ElementStyle(); Dock = DockStyle.Left; Width = 200; }
        public override string Text { get => base.Text; set { base.Text = value; _title.Text = value; } }
        public ElementStyle TitleStyle { get; set; }
        public bool TitleVisible { get => _title.Visible; set => _title.Visible = value; }
        public ElementStyle TitleStyleMouseOver { get; set; } = new ElementStyle();
        public ElementStyle BackgroundMouseOverStyle { get; set; } = new ElementStyle();
        public eHorizontalItemsAlignment HorizontalItemAlignment { get; set; }
        public eVerticalItemsAlignment VerticalItemAlignment { get; set; }
        public int ItemSpacing { get; set; }
        public Size LayoutOrientation { get; set; }
    }

    public class RibbonPanel : Panel
    {
        public ElementStyle Style { get; set; } = new ElementStyle();
        public ElementStyle StyleMouseOver { get; set; } = new ElementStyle();
        public ElementStyle StyleMouseDown { get; set; } = new ElementStyle();
        public eDotNetBarStyle ColorSchemeStyle { get; set; }
    }

    public class SystemTextStrings
    {
        public string MaximizeRibbonText { get; set; } = "&Maximize the Ribbon";
        public string MinimizeRibbonText { get; set; } = "Mi&nimize the Ribbon";
        public string QatAddItemText { get; set; } = "&Add to Quick Access Toolbar";
        public string QatCustomizeMenuLabel { get; set; } = "<b>Customize Quick Access Toolbar</b>";
        public string QatCustomizeText { get; set; } = "&Customize Quick Access Toolbar...";
        public string QatDialogAddButton { get; set; } = "&Add >>";
        public string QatDialogCancelButton { get; set; } = "Cancel";
        public string QatDialogCaption { get; set; } = "Customize Quick Access Toolbar";
        public string QatDialogCategoriesLabel { get; set; } = "&Choose commands from:";
        public string QatDialogOkButton { get; set; } = "OK";
        public string QatDialogPlacementCheckbox { get; set; } = "&Place Quick Access Toolbar below the Ribbon";
        public string QatDialogRemoveButton { get; set; } = "&Remove";
        public string QatPlaceAboveRibbonText { get; set; } = "&Place Quick Access Toolbar above the Ribbon";
        public string QatPlaceBelowRibbonText { get; set; } = "&Place Quick Access Toolbar below the Ribbon";
        public string QatRemoveItemText { get; set; } = "&Remove from Quick Access Toolbar";
    }

    /// <summary>The ribbon: a strip of tabs (and other items) above the panel of the selected tab.</summary>
    public class RibbonControl : ItemControl
    {
        public RibbonControl()
        {
            Strip.Dock = DockStyle.Top;
            Strip.LayoutStyle = ToolStripLayoutStyle.HorizontalStackWithOverflow;
            QuickToolbarItems = new SubItemsCollection(this);
            Dock = DockStyle.Top;
        }
        public SubItemsCollection QuickToolbarItems { get; }
        public SystemTextStrings SystemText { get; } = new SystemTextStrings();
        public bool CaptionVisible { get; set; }
        public Font KeyTipsFont { get; set; }
        public int TabGroupHeight { get; set; }
        public Color CanvasColor { get; set; }
        public override void RebuildItems()
        {
            base.RebuildItems();
            foreach (var tab in Items.OfType<RibbonTabItem>())
            {
                var t = tab;
                t.Click -= OnTabClick;
                t.Click += OnTabClick;
                if (t.Checked) Select(t);
            }
        }
        private void OnTabClick(object sender, EventArgs e) => Select((RibbonTabItem)sender);
        private void Select(RibbonTabItem tab)
        {
            foreach (var t in Items.OfType<RibbonTabItem>())
            {
                if (t != tab && t.Checked) t.Checked = false;
                if (t.Panel != null) t.Panel.Visible = t == tab;
            }
            if (!tab.Checked) tab.Checked = true;
            tab.Panel?.BringToFront();
        }
    }

    public class PanelEx : Panel
    {
        public Color DisabledBackColor { get; set; }
        public ElementStyle Style { get; set; } = new ElementStyle();
        public ElementStyle StyleMouseOver { get; set; } = new ElementStyle();
        public ElementStyle StyleMouseDown { get; set; } = new ElementStyle();
        public eDotNetBarStyle ColorSchemeStyle { get; set; }
        public Color CanvasColor { get; set; }
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, ForeColor, TextFormatFlags.VerticalCenter | TextFormatFlags.HorizontalCenter);
        }
        public override string Text { get => base.Text; set { base.Text = value; Invalidate(); } }
    }

    /// <summary>A panel with a title bar.</summary>
    public class ExpandablePanel : Panel
    {
        private readonly Label _title = new Label { Dock = DockStyle.Top, Height = 22, TextAlign = ContentAlignment.MiddleLeft, BackColor = SystemColors.ActiveCaption, ForeColor = SystemColors.ActiveCaptionText };
        public ExpandablePanel() { Controls.Add(_title); }
        public string TitleText { get => _title.Text; set => _title.Text = value; }
        public ElementStyle Style { get; set; } = new ElementStyle();
        public ElementStyle TitleStyle { get; set; } = new ElementStyle();
        public ElementStyle TitleStyleMouseOver { get; set; } = new ElementStyle();
        public eDotNetBarStyle ColorSchemeStyle { get; set; }
        public Color CanvasColor { get; set; }
        public bool HideControlsWhenCollapsed { get; set; }
        public Color DisabledBackColor { get; set; }
    }

    public class ButtonX : Button
    {
        public eButtonColor ColorTable { get; set; }
        public eDotNetBarStyle Style { get; set; }
    }

    public class LabelX : Label
    {
        public ElementStyle BackgroundStyle { get; set; } = new ElementStyle();
    }

    public class StyleManager : Component
    {
        public StyleManager() { }
        public StyleManager(IContainer c) { c?.Add(this); }
        public eStyle ManagerStyle { get; set; }
        public Metro.ColorTables.MetroColorGeneratorParameters MetroColorParameters { get; set; }
    }

    /// <summary>A tab of a TabControl; its AttachedControl is the TabControlPanel shown when it is selected.</summary>
    public class TabItem : BaseItem
    {
        public TabItem() { }
        public TabItem(IContainer c) { c?.Add(this); }
        public Control AttachedControl { get; set; }
    }

    public class TabStripTabChangedEventArgs : EventArgs
    {
        public TabStripTabChangedEventArgs(BaseItem oldTab, BaseItem newTab) { NewTab = newTab; }
        public BaseItem NewTab { get; }
    }
    public delegate void TabStripTabChangedEventHandler(object sender, TabStripTabChangedEventArgs e);

    /// <summary>A tab strip above the panel of the selected tab.</summary>
    public class TabControl : Control, IItemHost, ISupportInitialize
    {
        private readonly ItemStrip _strip;
        private int _selected = -1;
        public TabControl()
        {
            SetStyle(ControlStyles.SupportsTransparentBackColor, true);
            Tabs = new SubItemsCollection(this);
            _strip = new ItemStrip(Tabs) { Dock = DockStyle.Top, LayoutStyle = ToolStripLayoutStyle.HorizontalStackWithOverflow };
            Controls.Add(_strip);
        }
        public SubItemsCollection Tabs { get; }
        public void RebuildItems()
        {
            _strip.RebuildItems();
            foreach (var t in Tabs) { t.Click -= OnTabClick; t.Click += OnTabClick; }
            if (_selected < 0 && Tabs.Count > 0) SelectedTabIndex = 0; else ShowSelected();
        }
        private void OnTabClick(object sender, EventArgs e) => SelectedTab = (BaseItem)sender;
        public int SelectedTabIndex
        {
            get => _selected;
            set
            {
                var old = SelectedTab;
                _selected = value;
                ShowSelected();
                if (old != SelectedTab) SelectedTabChanged?.Invoke(this, new TabStripTabChangedEventArgs(old, SelectedTab));
            }
        }
        public BaseItem SelectedTab
        {
            get => _selected >= 0 && _selected < Tabs.Count ? Tabs[_selected] : null;
            set => SelectedTabIndex = Tabs.IndexOf(value);
        }
        private void ShowSelected()
        {
            for (int i = 0; i < Tabs.Count; i++)
            {
                var c = Attached(Tabs[i]);
                if (c != null) { c.Visible = i == _selected; if (i == _selected) c.BringToFront(); }
                if (Tabs[i].Mirror is ToolStripButton b) b.Checked = i == _selected;
            }
        }
        protected virtual Control Attached(BaseItem tab) => (tab as TabItem)?.AttachedControl;
        public event TabStripTabChangedEventHandler SelectedTabChanged;
        public eTabStripAlignment TabAlignment { get; set; }
        public bool CanReorderTabs { get; set; }
        public Font SelectedTabFont { get; set; }
        public eTabLayoutType TabLayoutType { get; set; }
        public bool ThemeAware { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class TabControlPanel : Panel
    {
        public TabItem TabItem { get; set; }
        public ElementStyle Style { get; set; } = new ElementStyle();
        public ElementStyle StyleMouseOver { get; set; } = new ElementStyle();
        public ElementStyle StyleMouseDown { get; set; } = new ElementStyle();
        public bool ThemeAware { get; set; }
    }

    public class SuperTabItem : TabItem { public bool GlobalItem { get; set; } }

    public class SuperTabControlBox
    {
        public SubItemsCollection SubItems { get; } = new SubItemsCollection(null);
        public BaseItem MenuBox { get; } = new BaseItem { Visible = false };
        public BaseItem CloseBox { get; } = new BaseItem { Visible = false };
        public string Name { get; set; }
    }

    public class SuperTabControl : TabControl
    {
        public SuperTabControlBox ControlBox { get; } = new SuperTabControlBox();
        public Font TabFont { get; set; }
        public bool ReorderTabsEnabled { get; set; }
        public Size FixedTabSize { get; set; }
        protected override Control Attached(BaseItem tab) => (tab as SuperTabItem)?.AttachedControl;
    }

    public class SuperTabControlPanel : Panel
    {
        public SuperTabItem TabItem { get; set; }
    }

    public class ElementStyle
    {
        public eCornerType CornerType { get; set; }
        public string Class { get; set; }
        public int GradientAngle { get; set; }
        public eBorderType Border { get; set; }
        public eBorderSide BorderSide { get; set; }
        public StringAlignment Alignment { get; set; }
        public ColorEx BackColor1 { get; } = new ColorEx();
        public ColorEx BackColor2 { get; } = new ColorEx();
        public ColorEx ForeColor { get; } = new ColorEx();
        public ColorEx BorderColor { get; } = new ColorEx();
    }

    public class ColorEx
    {
        public eColorSchemePart ColorSchemePart { get; set; }
        public Color Color { get; set; }
    }

    public enum eCornerType { Inherit, Square, Rounded, Diagonal }
    public enum eDotNetBarStyle { OfficeXP, Office2003, VS2005, Office2007, Office2010, Windows7, StyleManagerControlled, Metro, OfficeMobile2014, Office2016 }
    public enum eColorSchemePart { None, PanelBackground, PanelBackground2, PanelText, PanelBorder, ItemText, BarDockedBorder, BarBackground }
    public enum eImagePosition { Left, Right, Top, Bottom }
    public enum eButtonStyle { Default, TextOnlyAlways, ImageAndText }
    public enum eBorderType { None, SingleLine, RaisedInner }
    public enum eHorizontalItemsAlignment { Left, Center, Right }
    public enum eVerticalItemsAlignment { Top, Middle, Bottom }
    public enum eOrientation { Horizontal, Vertical }
    public enum eButtonColor { Orange, BlueWithBackground, OrangeWithBackground }
    public enum eTabStripAlignment { Top, Bottom, Left, Right }
    public enum eTabLayoutType { FitContainer, FixedWithNavigationBox }
    public enum eStyle { Office2007Blue, Windows7Blue, Office2010Black, Office2013, Office2016 }
    [Flags] public enum eBorderSide { None = 0, Left = 1, Right = 2, Top = 4, Bottom = 8, All = 15 }
    public enum eHotTrackingStyle { Default, Image }
}

namespace DevComponents.DotNetBar.Metro.ColorTables
{
    public struct MetroColorGeneratorParameters
    {
        public MetroColorGeneratorParameters(Color canvas, Color baseColor) { CanvasColor = canvas; BaseColor = baseColor; }
        public Color CanvasColor { get; }
        public Color BaseColor { get; }
    }
}

namespace DevComponents.DotNetBar.Controls
{
    public class CheckBoxX : CheckBox
    {
        public DevComponents.DotNetBar.ElementStyle BackgroundStyle { get; set; } = new DevComponents.DotNetBar.ElementStyle();
    }

    public class ListViewEx : ListView
    {
        public DevComponents.DotNetBar.ElementStyle Border { get; set; } = new DevComponents.DotNetBar.ElementStyle();
        public Color DisabledBackColor { get; set; }
    }
}
