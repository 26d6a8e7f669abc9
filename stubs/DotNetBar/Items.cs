// Stand-in for DevComponents DotNetBar (a commercial Windows Forms UI library that no registry serves).
// Only the types and members that the program's files use. The ribbon items below are shown through
// Windows Forms ToolStrip items, so they really show, click, check and edit; style, colour-scheme,
// corner and licence-key properties only keep their value.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevComponents.DotNetBar
{
    public class SubItemsCollection : List<BaseItem>
    {
        private readonly object _owner;
        public SubItemsCollection(object owner) { _owner = owner; }
        public new void Add(BaseItem item) { base.Add(item); item.Parent = _owner as BaseItem; Changed(); }
        public void AddRange(BaseItem[] items) { foreach (var i in items) { base.Add(i); i.Parent = _owner as BaseItem; } Changed(); }
        public new void Remove(BaseItem item) { base.Remove(item); Changed(); }
        public new void Clear() { base.Clear(); Changed(); }
        public BaseItem this[string name] => Find(i => i.Name == name);
        public bool Contains(string name) => this[name] != null;
        private void Changed()
        {
            if (_owner is BaseItem b) b.Refresh();
            else if (_owner is IItemHost h) h.RebuildItems();
        }
    }

    public interface IItemHost { void RebuildItems(); }

    /// <summary>An item of a ribbon, bar or menu: shown through a ToolStripItem that the host builds.</summary>
    public class BaseItem : Component
    {
        private string _text = "", _name = "";
        private bool _visible = true, _enabled = true;
        internal ToolStripItem Mirror;
        public BaseItem() { SubItems = new SubItemsCollection(this); }
        public BaseItem(string name) : this() { _name = name; }
        public BaseItem(string name, string text) : this(name) { _text = text; }
        public SubItemsCollection SubItems { get; }
        public BaseItem Parent { get; internal set; }
        public string Name { get => _name; set => _name = value; }
        public virtual string Text { get => _text; set { _text = value; if (Mirror != null && !(Mirror is ToolStripControlHost)) Mirror.Text = value; } }
        public bool Visible { get => _visible; set { _visible = value; if (Mirror != null) Mirror.Visible = value; else if (IsContainer) Refresh(); } }
        public bool Enabled { get => _enabled; set { _enabled = value; if (Mirror != null) Mirror.Enabled = value; } }
        public string Tooltip { get; set; }
        public Cursor Cursor { get; set; }
        public object Tag { get; set; }
        public bool ShowSubItems { get; set; } = true;
        public eDotNetBarStyle Style { get; set; }
        public virtual bool IsContainer => false;
        public event EventHandler Click;
        public event EventHandler DoubleClick;
        public event MouseEventHandler MouseDown;
        public event MouseEventHandler MouseUp;
        public event EventHandler ExpandChange;
        public event EventHandler TextChanged;
        public void RaiseClick() => OnClick(EventArgs.Empty);
        protected virtual void OnClick(EventArgs e) => Click?.Invoke(this, e);
        internal void OnMirrorMouse(MouseEventArgs e, bool down) { if (down) MouseDown?.Invoke(this, e); else MouseUp?.Invoke(this, e); }
        internal void OnMirrorDoubleClick() => DoubleClick?.Invoke(this, EventArgs.Empty);
        internal void OnTextChanged() => TextChanged?.Invoke(this, EventArgs.Empty);
        internal void OnExpandChange() => ExpandChange?.Invoke(this, EventArgs.Empty);
        /// <summary>Builds the rebuilt view of the host that shows this item.</summary>
        public void Refresh() { ItemStrip.RebuildOwner(this); }
        internal virtual ToolStripItem CreateMirror()
        {
            if (SubItems.Count > 0)
            {
                var dd = new ToolStripDropDownButton(Text);
                foreach (var s in SubItems) dd.DropDownItems.Add(s.CreateMenuMirror());
                return dd;
            }
            return new ToolStripButton(Text);
        }
        internal virtual ToolStripItem CreateMenuMirror()
        {
            var m = new ToolStripMenuItem(Text);
            foreach (var s in SubItems) m.DropDownItems.Add(s.CreateMenuMirror());
            Attach(m);
            return m;
        }
        internal virtual void Attach(ToolStripItem m)
        {
            Mirror = m;
            m.Name = Name;
            m.Visible = Visible;
            m.Enabled = Enabled;
            m.ToolTipText = Tooltip;
            m.Click += (s, e) => { if (!(m is ToolStripDropDownItem d && d.DropDownItems.Count > 0 && !(m is ToolStripMenuItem))) OnClick(EventArgs.Empty); };
            m.MouseDown += (s, e) => OnMirrorMouse(e, true);
            m.MouseUp += (s, e) => OnMirrorMouse(e, false);
            m.DoubleClick += (s, e) => OnMirrorDoubleClick();
        }
    }

    public class PopupItem : BaseItem
    {
        public event EventHandler PopupOpen;
        public event EventHandler PopupClose;
        internal void OnPopupOpen() => PopupOpen?.Invoke(this, EventArgs.Empty);
        internal void OnPopupClose() => PopupClose?.Invoke(this, EventArgs.Empty);
    }

    public class ButtonItem : PopupItem
    {
        private bool _checked;
        private Image _image;
        public ButtonItem() { }
        public ButtonItem(string name) : base() { Name = name; }
        public ButtonItem(string name, string text) : this(name) { Text = text; }
        public Image Image { get => _image; set { _image = value; if (Mirror != null && !(Mirror is ToolStripMenuItem)) Mirror.Image = value; } }
        public eImagePosition ImagePosition { get; set; }
        public eButtonStyle ButtonStyle { get; set; }
        public int SubItemsExpandWidth { get; set; }
        public int ImagePaddingHorizontal { get; set; }
        public Size ImageFixedSize { get; set; }
        public int ImagePaddingVertical { get; set; }
        public eHotTrackingStyle HotTrackingStyle { get; set; }
        public bool AutoExpandOnClick { get; set; }
        public bool CanCustomize { get; set; } = true;
        public bool BeginGroup { get; set; }
        public void RecalcSize() => Refresh();
        public bool Checked
        {
            get => _checked;
            set { _checked = value; if (Mirror is ToolStripButton b) b.Checked = value; else if (Mirror is ToolStripMenuItem m) m.Checked = value; CheckedChanged?.Invoke(this, EventArgs.Empty); }
        }
        public event EventHandler CheckedChanged;
        internal override ToolStripItem CreateMirror()
        {
            ToolStripItem m;
            if (SubItems.Count > 0)
            {
                // As DotNetBar's button with sub-items (AutoExpandOnClick off): its body clicks, its arrow opens them.
                var dd = new SplitButton(Text);
                foreach (var s in SubItems) dd.DropDownItems.Add(s.CreateMenuMirror());
                dd.ButtonClick += (s, e) => OnClick(EventArgs.Empty);
                dd.DropDownOpening += (s, e) => OnPopupOpen();
                dd.DropDownClosed += (s, e) => OnPopupClose();
                m = dd;
            }
            else m = new ToolStripButton(Text) { Checked = Checked };
            m.Image = Image;
            m.DisplayStyle = Image == null || ButtonStyle == eButtonStyle.TextOnlyAlways ? ToolStripItemDisplayStyle.Text
                : ButtonStyle == eButtonStyle.Default && !string.IsNullOrEmpty(Text) && ImagePosition == eImagePosition.Left ? ToolStripItemDisplayStyle.Image : ToolStripItemDisplayStyle.ImageAndText;
            if (ImagePosition == eImagePosition.Top) m.TextImageRelation = TextImageRelation.ImageAboveText;
            return m;
        }
        internal override ToolStripItem CreateMenuMirror()
        {
            var mi = (ToolStripMenuItem)base.CreateMenuMirror();
            mi.Checked = Checked;
            mi.Image = Image;
            return mi;
        }
    }

    /// <summary>
    /// Mono's split button places its arrow at the top of the strip (Y 0) but gets the mouse in strip
    /// coordinates; the mouse is handed on counted from the item's top, so the arrow opens on any row.
    /// </summary>
    internal class SplitButton : ToolStripSplitButton
    {
        public SplitButton(string text) : base(text) { }
        protected override void OnMouseDown(MouseEventArgs e) => base.OnMouseDown(new MouseEventArgs(e.Button, e.Clicks, e.X, e.Y - Bounds.Y, e.Delta));
        protected override void OnMouseUp(MouseEventArgs e) => base.OnMouseUp(new MouseEventArgs(e.Button, e.Clicks, e.X, e.Y - Bounds.Y, e.Delta));
    }

    public class Office2007StartButton : ButtonItem { }
    public class ApplicationButton : ButtonItem { }

    public class ButtonItemCollection : List<ButtonItem> { }

    public class ItemContainer : ImageItem
    {
        public ItemContainer() { BackgroundStyle = new ElementStyle(); }
        public override bool IsContainer => true;
        public eOrientation LayoutOrientation { get; set; }
        public eHorizontalItemsAlignment HorizontalItemAlignment { get; set; }
        public eVerticalItemsAlignment VerticalItemAlignment { get; set; }
        public int ItemSpacing { get; set; }
        public ElementStyle BackgroundStyle { get; set; }
        public bool MultiLine { get; set; }
        public Size MinimumSize { get; set; }
        public ElementStyle TitleStyle { get; set; } = new ElementStyle();
    }

    public class ImageItem : PopupItem { }

    public class LabelItem : BaseItem
    {
        public LabelItem() { }
        public LabelItem(string name, string text) { Name = name; Text = text; }
        public Image Image { get; set; }
        internal override ToolStripItem CreateMirror() => new ToolStripLabel(Text);
    }

    /// <summary>An item that shows a real Windows Forms control.</summary>
    public abstract class ControlItem<T> : BaseItem where T : Control, new()
    {
        protected readonly T Inner = new T();
        internal override ToolStripItem CreateMirror() => new ToolStripControlHost(Inner);
        public override string Text { get => Inner.Text; set => Inner.Text = value; }
    }

    public class CheckBoxItem : ControlItem<CheckBox>
    {
        public CheckBoxItem() { Inner.AutoSize = true; Inner.CheckedChanged += (s, e) => { CheckedChanged?.Invoke(this, new CheckBoxChangeEventArgs()); }; Inner.Click += (s, e) => OnClick(e); }
        public bool Checked { get => Inner.Checked; set => Inner.Checked = value; }
        public CheckState CheckState { get => Inner.CheckState; set => Inner.CheckState = value; }
        public event CheckBoxChangeEventHandler CheckedChanged;
        public event CheckBoxChangeEventHandler CheckedChanging;
    }

    public class CheckBoxChangeEventArgs : EventArgs { }
    public delegate void CheckBoxChangeEventHandler(object sender, CheckBoxChangeEventArgs e);

    public class ComboBoxItem : ControlItem<System.Windows.Forms.ComboBox>
    {
        public ComboBoxItem()
        {
            // The library's default style: a list to pick from, whose text is only ever one of its items.
            Inner.DropDownStyle = ComboBoxStyle.DropDownList;
            Inner.SelectedIndexChanged += (s, e) => SelectedIndexChanged?.Invoke(this, e);
            Inner.TextChanged += (s, e) => OnTextChanged();
            Inner.KeyDown += (s, e) => KeyDown?.Invoke(this, e);
        }
        public ComboBox.ObjectCollection Items => Inner.Items;
        public int SelectedIndex { get => Inner.SelectedIndex; set => Inner.SelectedIndex = value; }
        public object SelectedItem { get => Inner.SelectedItem; set => Inner.SelectedItem = value; }
        public ComboBoxStyle DropDownStyle { get => Inner.DropDownStyle; set => Inner.DropDownStyle = value; }
        public int DropDownHeight { get => Inner.DropDownHeight; set => Inner.DropDownHeight = value; }
        public int ComboWidth { get => Inner.Width; set => Inner.Width = value; }
        public bool Stretch { get; set; }
        public bool FormattingEnabled { get; set; }
        public Font Font { get => Inner.Font; set => Inner.Font = value; }
        public event EventHandler SelectedIndexChanged;
        public event KeyEventHandler KeyDown;
    }

    public class TextBoxItem : ControlItem<System.Windows.Forms.TextBox>
    {
        public TextBoxItem()
        {
            Inner.KeyDown += (s, e) => KeyDown?.Invoke(this, e);
            Inner.KeyUp += (s, e) => KeyUp?.Invoke(this, e);
            Inner.KeyPress += (s, e) => KeyPress?.Invoke(this, e);
            Inner.TextChanged += (s, e) => { OnTextChanged(); InputTextChanged?.Invoke(this); };
        }
        internal override ToolStripItem CreateMirror() => new ToolStripControlHost(Inner) { AutoSize = false, Size = Inner.Size };
        public System.Windows.Forms.TextBox TextBox => Inner;
        public Color WatermarkColor { get; set; }
        public event KeyEventHandler KeyDown;
        public event KeyEventHandler KeyUp;
        public event KeyPressEventHandler KeyPress;
        public event TextBoxItemChangeEventHandler InputTextChanged;
        public void Focus() => Inner.Focus();
    }
    public delegate void TextBoxItemChangeEventHandler(object sender);

    public class QatCustomizeItem : BaseItem
    {
        internal override ToolStripItem CreateMirror() => new ToolStripLabel { Visible = false };
    }

    public class RibbonTabItem : ButtonItem
    {
        public RibbonPanel Panel { get; set; }
    }
    public class RibbonTabItemGroup : Component { }

    public class SuperTooltipInfo
    {
        public SuperTooltipInfo() { }
        public string HeaderText { get; set; }
        public string BodyText { get; set; }
    }

    public class SuperTooltip : Component
    {
        private readonly Dictionary<object, SuperTooltipInfo> _infos = new Dictionary<object, SuperTooltipInfo>();
        public SuperTooltip() { }
        public SuperTooltip(IContainer c) { c?.Add(this); }
        public SuperTooltipInfo GetSuperTooltip(object item) => _infos.TryGetValue(item, out var i) ? i : null;
        public void SetSuperTooltip(object item, SuperTooltipInfo info)
        {
            _infos[item] = info;
            if (item is BaseItem b) b.Tooltip = info?.BodyText;
        }
    }
}
