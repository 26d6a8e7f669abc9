/*
 * Applies translated captions from a language file to WinForms and DotNetBar user interfaces,
 * writes templates of the current captions back into that file, and serves translated and
 * XOR-scrambled text strings. The LanguageFile setter creates a cSettings object that holds the
 * file, and every read and write goes through it; many calls use null-conditional access and do
 * nothing while it is unset. The Translate overloads walk a form's controls, menus, tool strips,
 * ribbons and DotNetBar items recursively, using the root's name as the section and each element's
 * Name as the key, while the MakeTemplate overloads walk a similar tree and save captions instead.
 * When ClickEdit is on, double-clicking a translated control prompts for new text and stores it
 * under its topmost ancestor's name. GetText reads a string, unescapes it and writes the escaped
 * literal form back with WriteString, so each lookup also writes to the file.
 */
using System;
using System.IO;
using System.Reflection;
using System.Text;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using DevComponents.DotNetBar;
using Force.Crc32;
using Microsoft.VisualBasic;
using Settings;
using ButtonItem = DevComponents.DotNetBar.ButtonItem;
using ComboBox = System.Windows.Forms.ComboBox;
using ContextMenu = System.Windows.Forms.ContextMenu;
using ContextMenuStrip = System.Windows.Forms.ContextMenuStrip;
using Control = System.Windows.Forms.Control;
using ExpandablePanel = DevComponents.DotNetBar.ExpandablePanel;
using Form = System.Windows.Forms.Form;
using MenuItem = System.Windows.Forms.MenuItem;
using MessageBox = System.Windows.Forms.MessageBox;
using RibbonBar = DevComponents.DotNetBar.RibbonBar;
using RibbonPanel = DevComponents.DotNetBar.RibbonPanel;
using TabControl = System.Windows.Forms.TabControl;
using TabControlPanel = DevComponents.DotNetBar.TabControlPanel;
using TabPage = System.Windows.Forms.TabPage;
using ToolStrip = System.Windows.Forms.ToolStrip;
using ToolStripDropDownItem = System.Windows.Forms.ToolStripDropDownItem;
using ToolStripItem = System.Windows.Forms.ToolStripItem;
using ToolStripMenuItem = System.Windows.Forms.ToolStripMenuItem;
using UserControl = System.Windows.Forms.UserControl;

namespace GARDENOR.cLanguage
{
    public class CLanguage
    {
        /// <summary>
        /// Backing store for the loaded language file. It is null until LanguageFile is assigned
        /// and is replaced by a fresh instance on every assignment; members that use it without ?.
        /// require it to be set first.
        /// </summary>
        private cSettings _setting;
        private Encoding _encoding = Encoding.Default;
        /// <summary>
        /// Kept separately so that a Unicode value set before any file is loaded is still applied
        /// when LanguageFile later creates the cSettings.
        /// </summary>
        private bool _unicode;
        /// <summary>
        /// When true, Translate attaches CLanguage_Click to the double-click event of the controls
        /// it visits, so their text can be edited in place. Assigning LanguageFile overwrites this
        /// with the file's Language/ClickEdit value, so set it afterwards to override that value.
        /// </summary>
        public bool ClickEdit;
        public bool AddIfMissing;

        public string Language
        {
            get => _setting?.Path;
        }

        public bool Unicode
        {
            // Also forwarded to the current cSettings when one exists, so the flag can be set
            // before or after LanguageFile.
            set
            {
                _unicode = value;
                if (_setting != null) _setting.Unicode = _unicode;
            }
            get => _unicode;
        }

        /// <summary>
        /// True when a cSettings exists and reports a non-empty Path.
        /// </summary>
        public bool Loaded => !String.IsNullOrEmpty(_setting?.Path);

        /// <summary>
        /// Assigning creates a new cSettings for the path, copies the current Unicode flag onto it
        /// and reloads ClickEdit from the file, with false as the default. Reading returns an empty
        /// string when nothing is loaded, whereas Language and GetLanguageFile return null.
        /// </summary>
        public string LanguageFile
        {
            set
            {
                _setting = new cSettings(value);
                _setting.Unicode = _unicode;
                ClickEdit = _setting.ReadBool("Language", "ClickEdit", false);
            }
            get => _setting?.Path ?? "";
        }

        public string GetLanguageFile()
        {
            return _setting?.Path;
        }

        public string[,] GetTexts()
        {
            return GetTexts("Texts");
        }

        /// <summary>
        /// Returns null when no file is loaded.
        /// </summary>
        public string[,] GetTexts(string sSection)
        {
            return _setting?.ReadSection(sSection);
        }

        /// <summary>
        /// Walks a tool strip item collection and recurses into drop-downs. Exact ToolStripMenuItem
        /// instances take the first branch, other drop-down items such as ToolStripDropDownButton
        /// or ToolStripSplitButton take the second, and items that cannot drop down, such as plain
        /// buttons and separators, are skipped. Each item is keyed by its own Name in the section
        /// named after root, and its current Text is passed along.
        /// </summary>
        public bool Translate(ToolStripItemCollection obj, Control root)
        {
            foreach (var item in obj)
                if (item.GetType() == typeof(ToolStripMenuItem))
                {
                    var menuItem = (ToolStripMenuItem) item;
                    _setting?.LoadCaptionEx(menuItem.Name, menuItem, root.Name, menuItem.Text);
                    if (menuItem.HasDropDownItems) Translate(menuItem.DropDownItems, root);
                }
                else if (item is ToolStripDropDownItem)
                {
                    var menuItem = (ToolStripDropDownItem) item;
                    _setting?.LoadCaptionEx(menuItem.Name, menuItem, root.Name, menuItem.Text);
                    if (menuItem.HasDropDownItems) Translate(menuItem.DropDownItems, root);
                }

            return true;
        }

        /// <summary>
        /// Translates a form in three steps: its own caption under its own name, then every
        /// ContextMenuStrip held in a private instance field, found by reflection because such
        /// menus are not in the Controls tree, and finally the control tree through
        /// Translate(Control, Control).
        /// </summary>
        public bool Translate(Form obj)
        {
            _setting?.LoadCaptionEx(obj.Name, obj, obj.Name, obj.Text);
            var fields = obj.GetType().GetFields(BindingFlags.NonPublic | BindingFlags.Instance);
            foreach (var field in fields)
            {
                var sTypeName = field.FieldType.Name;
                // The test compares the type's simple name, so only fields declared exactly as
                // ContextMenuStrip match; a field of a derived type is ignored.
                if (sTypeName == "ContextMenuStrip")
                {
                    var contextMenuStrip = (ContextMenuStrip) field.GetValue(obj);
                    Translate(contextMenuStrip.Items, obj);
                }
            }

            return Translate(obj, obj);
        }

        /// <summary>
        /// Handles legacy ContextMenu and MenuItem.MenuItemCollection objects, matched by exact
        /// type; any other object is left untouched and the method still returns true. Menu items
        /// are keyed by Name, and the Name rather than the Text is passed as the last argument.
        /// </summary>
        public bool Translate(object obj, Control root)
        {
            if (obj.GetType() == typeof(ContextMenu))
            {
                var menu = (ContextMenu) obj;
                // menu.MenuItems has the static type MenuItemCollection, so this call resolves
                // back to this object overload and lands in the collection branch below.
                Translate(menu.MenuItems, root);
                _setting?.LoadCaptionEx(menu.Name, obj, root.Name, menu.Name);
            }

            if (obj.GetType() == typeof(MenuItem.MenuItemCollection))
                foreach (MenuItem mi in (MenuItem.MenuItemCollection) obj)
                {
                    _setting?.LoadCaptionEx(mi.Name, mi, root.Name, mi.Name);
                }

            return true;
        }


        /// <summary>
        /// Translates the items before the menu itself; the exact type check leaves subclasses of
        /// ContextMenu untouched.
        /// </summary>
        public bool Translate(ContextMenu obj, Control root)
        {
            if (obj.GetType() == typeof(ContextMenu))
            {
                Translate(obj.MenuItems, root);
                _setting?.LoadCaptionEx(obj.Name, obj, root.Name, obj.Name);
            }

            return true;
        }

        /// <summary>
        /// Only exact ToolStripMenuItem entries are translated here. Their drop-downs go through
        /// the collection overload, which also covers the other drop-down item kinds.
        /// </summary>
        public bool Translate(ContextMenuStrip obj, Control root)
        {
            foreach (ToolStripItem m in obj.Items)
                if (m.GetType() == typeof(ToolStripMenuItem))
                {
                    var mi = (ToolStripMenuItem) m;
                    _setting?.LoadCaptionEx(m.Name, m, root.Name, m.Text);
                    Translate(mi.DropDownItems, root);
                }

            return true;
        }

        /// <summary>
        /// Handles an exact MenuItem only, and passes its Name where other overloads pass Text.
        /// </summary>
        public bool Translate(MenuItem obj, Control root)
        {
            if (obj.GetType() == typeof(MenuItem))
            {
                _setting?.LoadCaptionEx(obj.Name, obj, root.Name, obj.Name);
            }

            return true;
        }

        /// <summary>
        /// Uses the control as its own root, so its name becomes the section for everything beneath
        /// it.
        /// </summary>
        public bool Translate(Control obj)
        {
            return Translate(obj, obj);
        }

        /// <summary>
        /// Only ButtonItem sub-items are translated, and they are keyed under the container's own
        /// name rather than a form name.
        /// </summary>
        public bool Translate(ItemContainer obj)
        {
            foreach (var mi in obj.SubItems) if (mi is ButtonItem) Translate((ButtonItem) mi, obj);

            return true;
        }

        public bool Translate(ButtonItem control, ItemContainer root)
        {
            _setting?.LoadCaptionEx(control.Name, control, root.Name, control.Text);
            return true;
        }

        /// <summary>
        /// Main recursive walk. The control itself is captioned first, with the caption source
        /// chosen by exact type: TitleText for ExpandablePanel, the tab item's text for
        /// TabControlPanel and SuperTabControlPanel, and Text otherwise. Each child is then
        /// captioned, descended into when it has children, and given extra handling when it is one
        /// of the container types below. All keys go into root's section, so two elements with the
        /// same Name under one root share one entry.
        /// </summary>
        public bool Translate(Control obj, Control root)
        {
            if (obj.GetType() == typeof(ExpandablePanel))
            {
                _setting?.LoadCaptionEx(obj.Name, obj, root.Name, ((ExpandablePanel) obj).TitleText);
                // Removing the handler before adding it keeps at most one handler per control,
                // even when Translate runs repeatedly; removing a handler that is not attached
                // does nothing.
                if (ClickEdit) { obj.DoubleClick -= CLanguage_Click; obj.DoubleClick += CLanguage_Click; }
            }
            else if (obj.GetType() == typeof(TabControlPanel))
            {
                _setting?.LoadCaptionEx(obj.Name, obj, root.Name, ((TabControlPanel) obj).TabItem.Text);
            }
            else if (obj.GetType() == typeof(SuperTabControlPanel))
            {
                _setting?.LoadCaptionEx(obj.Name, obj, root.Name, ((SuperTabControlPanel) obj).TabItem.Text);
            }
            else
            {
                _setting?.LoadCaptionEx(obj.Name, obj, root.Name, obj.Text);
                if (ClickEdit) { obj.DoubleClick -= CLanguage_Click; obj.DoubleClick += CLanguage_Click; }
            }


            // Children are handled one level at a time; grandchildren are reached through the
            // recursive call below, which keeps the same root.
            foreach (Control o in obj.Controls)
            {
                if (_setting != null)
                {
                    if (o.GetType() == typeof(ExpandablePanel))
                    {
                        _setting.LoadCaptionEx(o.Name, o, root.Name, ((ExpandablePanel) o).TitleText);
                    }
                    else if (o.GetType() == typeof(TabControlPanel))
                    {
                        _setting.LoadCaptionEx(o.Name, o, root.Name, ((TabControlPanel) o).TabItem.Text);
                    }
                    else if (o.GetType() == typeof(SuperTabControlPanel))
                    {
                        _setting.LoadCaptionEx(o.Name, o, root.Name, ((SuperTabControlPanel) o).TabItem.Text);
                    }
                    else
                    {
                        _setting.LoadCaptionEx(o.Name, o, root.Name, o.Text);
                        if (ClickEdit) { o.DoubleClick -= CLanguage_Click; o.DoubleClick += CLanguage_Click; }
                    }
                }

                // A child with children is passed to this method again, which captions it a second
                // time at its top before walking its own children.
                if (o.HasChildren && o != obj)
                {
                    Translate(o, root);
                    if (ClickEdit) { o.DoubleClick -= CLanguage_Click; o.DoubleClick += CLanguage_Click; }
                }

                if (o.GetType() == typeof(TabControlPanel))
                    Translate((object) ((TabControlPanel) o).TabItem, root);
                // SuperTabItem is a BaseItem, so this call resolves to Translate(BaseItem,
                // Control).
                if (o.GetType() == typeof(SuperTabControlPanel))
                    Translate(((SuperTabControlPanel) o).TabItem, root);
                // Because the type test is exact, MenuStrip and other ToolStrip subclasses skip
                // this branch; MenuStrip has its own branch below. Tooltips are read under the key
                // Name plus ".tooltip", with the current tooltip passed as the default.
                if (o.GetType() == typeof(ToolStrip))
                    foreach (ToolStripItem control in ((ToolStrip) o).Items)
                        if (_setting != null)
                        {
                            _setting.LoadCaptionEx(control.Name, control, root.Name, control.Text);
                            control.ToolTipText = _setting.ReadString(root.Name, control.Name + ".tooltip",
                                control.ToolTipText);
                        }

                if (o.GetType() == typeof(MenuStrip))
                    foreach (ToolStripItem menuItem in ((MenuStrip) o).Items)
                    {
                        var mi = menuItem as ToolStripMenuItem;
                        _setting?.LoadCaptionEx(menuItem.Name, menuItem, root.Name, menuItem.Text);
                        if (mi != null) Translate(mi.DropDownItems, root);
                    }

                // Each ribbon bar item is captioned here and then passed to Translate(BaseItem,
                // Control), which captions it again before descending into its sub-items.
                if (o.GetType() == typeof(RibbonBar))
                {
                    _setting?.LoadCaptionEx(o.Name, o, root.Name, o.Text);
                    foreach (BaseItem control in ((RibbonBar) o).Items)
                    {
                        if (_setting != null)
                            _setting.LoadCaptionEx(control.Name, control, root.Name, control.Text);
                        Translate(control, root);
                    }
                }

                if (o.GetType() == typeof(Bar))
                {
                    // An empty string is passed as the text for the bar itself.
                    _setting?.LoadCaptionEx(o.Name, o, root.Name, "");
                    foreach (BaseItem control in ((Bar) o).Items)
                    {
                        if (_setting != null)
                            _setting.LoadCaptionEx(control.Name, control, root.Name, control.Text);
                        Translate(control, root);
                    }
                }

                // Besides the items, the ribbon's built-in SystemText strings are read from the
                // root section. Their keys are the ribbon name, a dot and the property name, for
                // example ribbonControl1.QatDialogOkButton, and each read uses the current value
                // as its default.
                if (o.GetType() == typeof(RibbonControl) && _setting != null)
                {
                    _setting.LoadCaptionEx(o.Name, o, root.Name, "");
                    foreach (BaseItem control in ((RibbonControl) o).Items)
                    {
                        if (_setting != null)
                            _setting.LoadCaptionEx(control.Name, control, root.Name, control.Text);
                        Translate(control, root);
                    }

                    ((RibbonControl) o).SystemText.MaximizeRibbonText =
                        _setting.ReadString(root.Name, o.Name + ".MaximizeRibbonText",
                            ((RibbonControl) o).SystemText.MaximizeRibbonText);
                    ((RibbonControl) o).SystemText.MinimizeRibbonText =
                        _setting.ReadString(root.Name, o.Name + ".MinimizeRibbonText",
                            ((RibbonControl) o).SystemText.MinimizeRibbonText);
                    ((RibbonControl) o).SystemText.QatAddItemText = _setting.ReadString(root.Name,
                        o.Name + ".QatAddItemText", ((RibbonControl) o).SystemText.QatAddItemText);
                    ((RibbonControl) o).SystemText.QatCustomizeMenuLabel =
                        _setting.ReadString(root.Name, o.Name + ".QatCustomizeMenuLabel",
                            ((RibbonControl) o).SystemText.QatCustomizeMenuLabel);
                    ((RibbonControl) o).SystemText.QatCustomizeText = _setting.ReadString(root.Name,
                        o.Name + ".QatCustomizeText", ((RibbonControl) o).SystemText.QatCustomizeText);
                    ((RibbonControl) o).SystemText.QatDialogAddButton = _setting.ReadString(root.Name,
                        o.Name + ".QatDialogAddButton", ((RibbonControl) o).SystemText.QatDialogAddButton);
                    ((RibbonControl) o).SystemText.QatDialogCancelButton = _setting.ReadString(root.Name,
                        o.Name + ".QatDialogCancelButton", ((RibbonControl) o).SystemText.QatDialogCancelButton);
                    ((RibbonControl) o).SystemText.QatDialogCaption = _setting.ReadString(root.Name,
                        o.Name + ".QatDialogCaption", ((RibbonControl) o).SystemText.QatDialogCaption);
                    ((RibbonControl) o).SystemText.QatDialogCategoriesLabel = _setting.ReadString(root.Name,
                        o.Name + ".QatDialogCategoriesLabel", ((RibbonControl) o).SystemText.QatDialogCategoriesLabel);
                    ((RibbonControl) o).SystemText.QatDialogOkButton = _setting.ReadString(root.Name,
                        o.Name + ".QatDialogOkButton", ((RibbonControl) o).SystemText.QatDialogOkButton);
                    ((RibbonControl) o).SystemText.QatDialogPlacementCheckbox = _setting.ReadString(root.Name,
                        o.Name + ".QatDialogPlacementCheckbox",
                        ((RibbonControl) o).SystemText.QatDialogPlacementCheckbox);
                    ((RibbonControl) o).SystemText.QatDialogRemoveButton = _setting.ReadString(root.Name,
                        o.Name + ".QatDialogRemoveButton", ((RibbonControl) o).SystemText.QatDialogRemoveButton);
                    ((RibbonControl) o).SystemText.QatPlaceAboveRibbonText = _setting.ReadString(root.Name,
                        o.Name + ".QatPlaceAboveRibbonText",
                        ((RibbonControl) o).SystemText.QatPlaceAboveRibbonText);
                    ((RibbonControl) o).SystemText.QatPlaceBelowRibbonText = _setting.ReadString(root.Name,
                        o.Name + ".QatPlaceBelowRibbonText",
                        ((RibbonControl) o).SystemText.QatPlaceBelowRibbonText);
                    ((RibbonControl) o).SystemText.QatRemoveItemText = _setting.ReadString(root.Name,
                        o.Name + ".QatRemoveItemText", ((RibbonControl) o).SystemText.QatRemoveItemText);
                }

                // Panels of a DotNetBar TabControl take their caption from the tab item, while
                // other child controls use Text. Each child is then walked recursively.
                if (o.GetType() == typeof(DevComponents.DotNetBar.TabControl))
                    foreach (Control control in ((DevComponents.DotNetBar.TabControl) o).Controls)
                    {
                        if (control.GetType() == typeof(TabControlPanel))
                            _setting?.LoadCaptionEx(control.Name, control, root.Name,
                                ((TabControlPanel) control).TabItem.Text);
                        else if (_setting != null)
                            _setting.LoadCaptionEx(control.Name, control, root.Name, control.Text);
                        Translate(control, root);
                    }
            }

            return true;
        }

        /// <summary>
        /// Double-click handler for in-place editing. It climbs Parent links to the topmost
        /// ancestor and uses that ancestor's name as the section, which matches the section
        /// Translate used when the root was a form; a control with no parent uses its own name. A
        /// non-empty answer replaces the control's Text and is written under the control's name.
        /// </summary>
        private void CLanguage_Click(object sender, EventArgs e)
        {
            var obj = (Control) sender;
            var root = obj.Parent;
            var sName = obj.Name;
            var sNameRoot = "";
            if (root == null)
            {
                sNameRoot = obj.Name;
            }
            else
            {
                // Example: for a button inside panel1 on Form1, the loop sets the section to
                // panel1, then to Form1, and stops because Form1's parent is null.
                while (root != null)
                {
                    sNameRoot = root.Name;
                    root = root.Parent;
                }
            }

            if (!string.IsNullOrEmpty(sNameRoot))
                if (obj != null)
                {
                    // Interaction.InputBox returns an empty string when the user cancels, so
                    // cancelling and clearing the field both leave the text unchanged.
                    var text = Interaction.InputBox("Enter new text for " + obj.Name + ":", obj.Name, obj.Text);
                    if (!String.IsNullOrEmpty(text))
                    {
                        obj.Text = text;
                        // The new text is written as entered; it is not passed through ToLiteral
                        // the way GetText writes values.
                        _setting.WriteString(sNameRoot, sName, text);
                    }
                }
        }

        /// <summary>
        /// Captions a DotNetBar item and recurses into its sub-items. An ItemContainer sub-item is
        /// captioned with empty text, and each of its own sub-items is captioned here and then
        /// again inside the recursive call. All other sub-items go straight to the recursive call.
        /// </summary>
        public bool Translate(BaseItem obj, Control root)
        {
            _setting?.LoadCaptionEx(obj.Name, obj, root.Name, obj.Text);
            foreach (BaseItem o in obj.SubItems)
                if (o.GetType() == typeof(ItemContainer))
                {
                    var ic = (ItemContainer) o;
                    _setting?.LoadCaptionEx(ic.Name, ic, root.Name, "");
                    foreach (BaseItem icc in ic.SubItems)
                    {
                        if (_setting != null)
                            _setting.LoadCaptionEx(icc.Name, icc, root.Name, icc.Text);
                        Translate(icc, root);
                    }
                }
                else
                {
                    Translate(o, root);
                }

            return true;
        }

        /// <summary>
        /// Template counterpart of the tool strip Translate: it saves each item's caption through
        /// SaveCaption and recurses into drop-downs. Only exact ToolStripMenuItem entries also get
        /// their tooltip written under Name plus ".tooltip".
        /// </summary>
        public bool MakeTemplate(ToolStripItemCollection obj, Control root)
        {
            foreach (var item in obj)
                if (item.GetType() == typeof(ToolStripMenuItem))
                {
                    var menuItem = (ToolStripMenuItem) item;
                    if (_setting != null)
                    {
                        _setting.SaveCaption(menuItem.Name, menuItem, root.Name);
                        _setting.WriteString(root.Name, menuItem.Name + ".tooltip", menuItem.ToolTipText);
                    }
                    if (menuItem.HasDropDownItems) MakeTemplate(menuItem.DropDownItems, root);
                }
                else if (item is ToolStripDropDownItem)
                {
                    var menuItem = (ToolStripDropDownItem) item;
                    _setting?.SaveCaption(menuItem.Name, menuItem, root.Name);
                    if (menuItem.HasDropDownItems) MakeTemplate(menuItem.DropDownItems, root);
                }

            return true;
        }

        /// <summary>
        /// The form's own caption is saved under its own name before the control tree is walked.
        /// Unlike Translate(Form), this does not visit ContextMenuStrip fields.
        /// </summary>
        public bool MakeTemplate(Form obj)
        {
            _setting?.SaveCaption(obj.Name, obj, obj.Name);
            return MakeTemplate(obj, obj);
        }

        public bool MakeTemplate(Control obj)
        {
            return MakeTemplate(obj, obj);
        }

        /// <summary>
        /// Follows only ItemContainer sub-items, saving each of their items and recursing into it;
        /// sub-items of other kinds are not visited by this overload. The container line uses
        /// _setting without a null check, so a language file must be loaded.
        /// </summary>
        public bool MakeTemplate(BaseItem obj, Control root)
        {
            foreach (BaseItem o in obj.SubItems)
                if (o.GetType() == typeof(ItemContainer))
                {
                    var ic = (ItemContainer) o;
                    _setting.SaveCaption(ic.Name, ic, root.Name);
                    foreach (BaseItem bi in ic.SubItems)
                    {
                        if (_setting != null) _setting.SaveCaption(bi.Name, bi, root.Name);
                        MakeTemplate(bi, root);
                    }
                }

            return true;
        }

        /// <summary>
        /// Each ButtonItem is saved under root's section, and MakeTemplate(ButtonItem,
        /// ItemContainer) then saves it again under the container's name, so every button appears
        /// in both sections.
        /// </summary>
        public bool MakeTemplate(ItemContainer obj, Control root)
        {
            foreach (var b in obj.SubItems)
                if (b is ButtonItem)
                {
                    _setting.SaveCaption(((ButtonItem) b).Name, b, root.Name);
                    MakeTemplate((ButtonItem) b, obj);
                }

            return true;
        }

        public bool MakeTemplate(ButtonItem control, ItemContainer root)
        {
            _setting.SaveCaption(control.Name, control, root.Name);
            return true;
        }

        /// <summary>
        /// Stores each menu item's raw Text with WriteString rather than SaveCaption, then recurses
        /// into its drop-downs through the collection overload.
        /// </summary>
        public bool MakeTemplate(ContextMenuStrip obj, Control root)
        {
            foreach (ToolStripItem m in obj.Items)
                if (m.GetType() == typeof(ToolStripMenuItem))
                {
                    var mi = (ToolStripMenuItem) m;
                    _setting?.WriteString(root.Name, m.Name, m.Text);
                    MakeTemplate(mi.DropDownItems, root);
                }

            return true;
        }

        /// <summary>
        /// Skips controls whose full type name is GARDENOR.ColorSelect. The recursive walk calls
        /// MakeTemplate with a Control-typed argument, so this check applies only when the caller's
        /// argument is statically a UserControl.
        /// </summary>
        public bool MakeTemplate(UserControl obj, Control root)
        {
            if (obj.GetType().FullName == "GARDENOR.ColorSelect") return true;
            return MakeTemplate((Control) obj, root);
        }

        /// <summary>
        /// Saves every child of obj under root's section, recurses into children that have
        /// children, and adds type-specific handling for ribbons, ribbon bars, menu and tool
        /// strips, and both kinds of tab control. Because the type tests in the else-if chain are
        /// exact, a MenuStrip is handled only by its own branch and not by the ToolStrip branch.
        /// </summary>
        public bool MakeTemplate(Control obj, Control root)
        {
            foreach (Control o in obj.Controls)
            {
                if (_setting != null) _setting.SaveCaption(o.Name, o, root.Name);

                if (o.HasChildren && o != obj) MakeTemplate(o, root);

                if (o.GetType() == typeof(ItemContainer)) _setting.SaveCaption(o.Name, o, root.Name);
                // Each ribbon item is saved and then passed to MakeTemplate(BaseItem, Control),
                // which follows only ItemContainer sub-items.
                if (o.GetType() == typeof(RibbonControl))
                {
                    _setting.SaveCaption(o.Name, o, root.Name);
                    foreach (BaseItem be in ((RibbonControl) o).Items)
                    {
                        if (_setting != null) _setting.SaveCaption(be.Name, be, root.Name);

                        MakeTemplate(be, root);
                    }
                }

                if (o.GetType() == typeof(ExpandablePanel)) _setting.SaveCaption(o.Name, o, root.Name);
                if (o.GetType() == typeof(RibbonTabItem)) _setting.SaveCaption(o.Name, o, root.Name);
                if (o.GetType() == typeof(RibbonBar))
                {
                    _setting.SaveCaption(o.Name, o, root.Name);
                    foreach (BaseItem control in ((RibbonBar) o).Items)
                    {
                        if (_setting != null) _setting.SaveCaption(control.Name, control, root.Name);
                        MakeTemplate(control, root);
                    }
                }
                else if (o.GetType() == typeof(MenuStrip))
                {
                    foreach (ToolStripItem m in ((MenuStrip) o).Items)
                    {
                        var mi = m as ToolStripMenuItem;
                        if (_setting != null)
                        {
                            _setting.SaveCaption(m.Name, m, root.Name);
                            _setting.WriteString(root.Name, m.Name + ".tooltip", m.ToolTipText);
                        }

                        if (mi != null) MakeTemplate(mi.DropDownItems, root);
                    }
                }
                else if (o.GetType() == typeof(ToolStrip))
                {
                    foreach (ToolStripItem m in ((ToolStrip) o).Items)
                        if (_setting != null)
                        {
                            _setting.SaveCaption(m.Name, m, root.Name);
                            _setting.WriteString(root.Name, m.Name + ".tooltip", m.ToolTipText);
                        }
                }
                else if (o.GetType() == typeof(TabControl))
                {
                    foreach (TabPage tc in ((TabControl) o).TabPages)
                        if (_setting != null)
                            _setting.SaveCaption(tc.Name, tc, root.Name);
                }
                else if (o.GetType() == typeof(DevComponents.DotNetBar.TabControl))
                {
                    foreach (Control tc in ((DevComponents.DotNetBar.TabControl) o).Controls)
                        if (_setting != null)
                            _setting.SaveCaption(tc.Name, tc, root.Name);
                }
            }

            return true;
        }

        /// <summary>
        /// Reversible byte-wise XOR encoding. Each UTF-8 byte of the text is XORed with the value
        /// Crc8.ComputeChecksum returns for rand, truncated to a byte, and the result is
        /// Base64-encoded. Example: with a value of 0x2A, byte 0x41 becomes 0x6B, and Unscramble
        /// XORs 0x6B with the same 0x2A to get 0x41 back. A null input yields an empty string.
        /// </summary>
        public static string Scramble(string sTxt, string rand)
        {
            if (sTxt == null) return "";
            var buffer = Encoding.UTF8.GetBytes(sTxt);
            var value = Crc8.ComputeChecksum(rand);
            for (var i = 0; i < buffer.Length; i++)
                buffer[i] = (byte) (buffer[i] ^ value);
            return Convert.ToBase64String(buffer);
        }

        /// <summary>
        /// Inverse of Scramble when given the same rand. Any exception, such as invalid Base64 or a
        /// null input, becomes an empty string, so callers cannot tell a failure apart from an
        /// empty value.
        /// </summary>
        public static string Unscramble(string sTxt, string rand)
        {
            try
            {
                var buffer = Convert.FromBase64String(sTxt);
                var value = Crc8.ComputeChecksum(rand);
                for (var i = 0; i < buffer.Length; i++)
                    buffer[i] = (byte) (buffer[i] ^ value);
                sTxt = Encoding.UTF8.GetString(buffer);
                return sTxt;
            }
            catch (Exception)
            {
                return "";
            }
        }

        public bool SetScrambledText(string sSection, string sIdentifier, string sValue, string Rand)
        {
            return SetText(sSection, sIdentifier, Scramble(sValue, Rand));
        }

        /// <summary>
        /// An empty result from the first read means the key is missing, empty or not decodable,
        /// and sDefault is returned as is. Otherwise the key is read again and decoded. Both reads
        /// go through GetText, which writes the stored value back.
        /// </summary>
        public string GetScrambledText(string sSection, string sIdentifier, string sDefault, string Rand)
        {
            if (Unscramble(GetText(sSection, sIdentifier, ""), Rand) == "")
            {
                return sDefault;
            }
            return Unscramble(GetText(sSection, sIdentifier, sDefault), Rand);
        }


        public bool SetText(string sIdentifier, string sValue)
        {
            return SetText("Texts", sIdentifier, sValue);
        }

        /// <summary>
        /// Writes nothing when no file is loaded, yet still returns true.
        /// </summary>
        public bool SetText(string sSection, string sIdentifier, string sValue)
        {
            _setting?.WriteString(sSection, sIdentifier, sValue);
            return true;
        }

        /// <summary>
        /// Turns a string into a double-quoted C-style literal. Quotes, backslashes and common
        /// control characters get backslash escapes; printable ASCII from 0x20 to 0x7E and the
        /// letters Å, Ä, Ö, å, ä, ö are kept as they are; every other character becomes a
        /// backslash-u escape with four lowercase hex digits, so é (0xE9) becomes u00e9 after the
        /// backslash. The input must not be null.
        /// </summary>
        private static string ToLiteral(string input)
        {
            // Capacity is the input length plus the two quotes; any escape makes the builder grow
            // beyond it.
            var literal = new StringBuilder(input.Length + 2);
            literal.Append("\"");
            foreach (var c in input)
            {
                switch (c)
                {
                    case '\"':
                        literal.Append("\\\"");
                        break;
                    case '\\':
                        literal.Append(@"\\");
                        break;
                    case '\0':
                        literal.Append(@"\0");
                        break;
                    case '\a':
                        literal.Append(@"\a");
                        break;
                    case '\b':
                        literal.Append(@"\b");
                        break;
                    case '\f':
                        literal.Append(@"\f");
                        break;
                    case '\n':
                        literal.Append(@"\n");
                        break;
                    case '\r':
                        literal.Append(@"\r");
                        break;
                    case '\t':
                        literal.Append(@"\t");
                        break;
                    case '\v':
                        literal.Append(@"\v");
                        break;
                    case '\'':
                        literal.Append(@"\'");
                        break;
                    case 'Å':
                    case 'Ä':
                    case 'Ö':
                    case 'å':
                    case 'ä':
                    case 'ö':
                        literal.Append(c);
                        break;
                    default:
                        if (c >= 0x20 && c <= 0x7e)
                            literal.Append(c);
                        else
                            literal.Append(@"\u" + ((int) c).ToString("x4"));
                        break;
                }
            }

            literal.Append("\"");
            return literal.ToString();
        }

        /// <summary>
        /// On .NET Framework, Encoding.Default is the system ANSI code page, so an identifier with
        /// non-ASCII characters can hash to different keys on machines with different code pages.
        /// </summary>
        private uint GetCrc32(string data)
        {
            return Crc32Algorithm.Compute(Encoding.Default.GetBytes(data));
        }

        private string CompactString(string s)
        {
            return GetCrc32(s).ToString();
        }

        /// <summary>
        /// Looks up free text by a numeric key. The key in the Texts section is the identifier's
        /// CRC-32 in decimal, up to ten digits, and the identifier itself is the default. When the
        /// key is absent, the sentence itself comes back unescaped.
        /// </summary>
        public string GetText(string sIdentifier)
        {
            var crcKey = CompactString(sIdentifier);
            return GetText("Texts", crcKey, sIdentifier);
        }

        public string GetText(string sIdentifier, string sDefault)
        {
            return GetText("Texts", sIdentifier, sDefault);
        }

        /// <summary>
        /// Reads a value, unescapes it with Regex.Unescape, writes it back in ToLiteral form and
        /// returns the unescaped text. Example: a stored Line1 backslash-n Line2 is returned with a
        /// real newline, and is written back with the backslash-n escape restored and double quotes
        /// around it. Without a file, the default is only unescaped. Regex.Unescape throws on an
        /// invalid escape such as a lone trailing backslash.
        /// </summary>
        public string GetText(string sSection, string sIdentifier, string sDefault)
        {
            if (_setting == null) return Regex.Unescape(sDefault);
            var sKeyValue = _setting.ReadString(sSection, sIdentifier, sDefault);
            _setting.WriteString(sSection, sIdentifier, ToLiteral(Regex.Unescape(sKeyValue)));
            return Regex.Unescape(sKeyValue);
        }

        /// <summary>
        /// Static lookup in a two-column array such as the one GetTexts returns. Column 0 is
        /// compared case-insensitively to the identifier, and the first match's column 1 is
        /// returned unescaped; a null array or no match gives sDefault.
        /// </summary>
        public static string GetText(string sidentifier, string sDefault, string[,] aStringList)
        {
            if (aStringList == null)
                return sDefault;
            for (var i = 0; i < aStringList.GetLength(0); i++)
            {
                if (aStringList[i, 0].ToLower() == sidentifier.ToLower())
                    return Regex.Unescape(aStringList[i, 1]);
            }

            return sDefault;
        }

        /// <summary>
        /// GetSections and GetSection use _setting without a null check, so they require a loaded
        /// file.
        /// </summary>
        public string[] GetSections()
        {
            return _setting.ReadSections();
        }

        public string[,] GetSection(string sSection)
        {
            return _setting.ReadSection(sSection);
        }

        public static void LoadLanguages(ComboBox combo)
        {
            LoadLanguages(combo, "", "*.lng");
        }

        public static void LoadLanguages(ComboBox combo, string sSelected)
        {
            LoadLanguages(combo, sSelected, "*.lng");
        }

        /// <summary>
        /// Fills the combo box with the base names of the files in the application's startup folder
        /// that match sFilter, and selects the entry whose name equals sSelected, ignoring case.
        /// sSelected must not be null, and if nothing matches, the selection stays cleared after
        /// Items.Clear.
        /// </summary>
        public static void LoadLanguages(ComboBox combo, string sSelected, string sFilter)
        {
            combo.Items.Clear();
            var Languages = Directory.GetFiles(Application.StartupPath + @"\", sFilter);
            foreach (var resource in Languages)
            {
                combo.Items.Add(Path.GetFileNameWithoutExtension(resource));
                if (Path.GetFileNameWithoutExtension(resource).ToLower() == sSelected.ToLower())
                    combo.SelectedItem = combo.Items[combo.Items.Count - 1];
            }
        }

        /// <summary>
        /// Only direct children whose exact type is RibbonPanel are visited.
        /// </summary>
        public void TranslateTooltips(RibbonControl rc, SuperTooltip superTooltip1)
        {
            foreach (var o in rc.Controls)
                if (o.GetType() == typeof(RibbonPanel))
                    TranslateTooltips((RibbonPanel) o, superTooltip1);
        }

        /// <summary>
        /// The foreach casts every control in the panel to RibbonBar, so the panel must contain
        /// only ribbon bars.
        /// </summary>
        public void TranslateTooltips(RibbonPanel rp, SuperTooltip superTooltip1)
        {
            foreach (RibbonBar rb in rp.Controls)
                TranslateTooltips(rb, superTooltip1);
        }

        public void TranslateTooltips(DevComponents.DotNetBar.Bar bar, SuperTooltip superTooltip1)
        {
            foreach (BaseItem control in bar.Items)
                TranslateTooltips(control, superTooltip1);
            foreach (var o in bar.Controls)
                if (o.GetType() == typeof(BaseItem))
                    TranslateTooltips((BaseItem) o, superTooltip1);
        }

        /// <summary>
        /// Only ItemContainer items are followed. o has the static type BaseItem, so the call goes
        /// to the BaseItem overload, which recurses into the container's sub-items.
        /// </summary>
        public void TranslateTooltips(RibbonBar rb, SuperTooltip superTooltip1)
        {
            foreach (BaseItem o in rb.Items)
                if (o.GetType() == typeof(ItemContainer))
                    TranslateTooltips(o, superTooltip1);
        }

        public void TranslateTooltips(ItemContainer ic, SuperTooltip superTooltip1)
        {
            foreach (BaseItem control in ic.SubItems)
                TranslateTooltips(control, superTooltip1);
        }

        /// <summary>
        /// Works depth-first: a container's sub-items are handled before the item itself. For an
        /// item that has a SuperTooltip, the body and header are looked up in the ToolTips section
        /// under Name plus ".Tooltip" and ".TooltipHeader", reassigned to the tooltip, and written
        /// back in literal form.
        /// </summary>
        public void TranslateTooltips(BaseItem control, SuperTooltip superTooltip1)
        {
            if (control.IsContainer)
                foreach (BaseItem button in control.SubItems)
                    TranslateTooltips(button, superTooltip1);
            var si = superTooltip1.GetSuperTooltip(control);
            if (si != null)
            {
                si.BodyText = GetText("ToolTips", control.Name + ".Tooltip", si.BodyText);
                si.HeaderText = GetText("ToolTips", control.Name + ".TooltipHeader", si.HeaderText);
                superTooltip1.SetSuperTooltip(control, si);
                SetText("ToolTips", control.Name + ".Tooltip", ToLiteral(si.BodyText));
                SetText("ToolTips", control.Name + ".TooltipHeader", ToLiteral(si.HeaderText));
            }
        }
    }
}
