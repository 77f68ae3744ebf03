// Stand-in for the DevComponents DotNetBar library (which cannot be had here): the items that stand on
// bars, tab strips and drop-down menus. Every item derives from BaseItem, a Component. A host (Bar,
// SuperTabControl, NavigationBar, MetroTilePanel) shows each item through a Windows Forms ToolStripItem
// (its "view") that the item makes and keeps in step with its own properties; sub items become the
// view's drop-down items. Clicks on a view reach the item's OnClick, and key shortcuts of the items and
// buttons on the focused form are handled by one message filter.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Text.RegularExpressions;
using System.Windows.Forms;

namespace DevComponents.DotNetBar
{
    /// <summary>A control that shows items on a ToolStrip.</summary>
    internal interface IItemHost
    {
        Control HostControl { get; }
        void ItemsChanged();
        void ItemClicked(BaseItem item);
    }

    public class BaseItem : Component
    {
        string text = "", tooltip = "";
        bool enabled = true, visible = true, beginGroup;
        Image image;
        eItemAlignment itemAlignment;
        SubItemsCollection subItems;
        ShortcutsCollection shortcuts;
        internal ToolStripItem view;
        bool viewInMenu;
        internal BaseItem ParentItem;
        internal IItemHost Host;

        public string Name { get; set; } = "";
        public object Tag { get; set; }
        /// <summary>
        /// GlobalItem is only kept in this stub and nothing reads it, so a change to one item is
        /// not passed to other items of the same name as DotNetBar does for global items.
        /// </summary>
        public bool GlobalItem { get; set; }
        /// <summary>
        /// Style, Cursor and the Symbol settings are only kept in this stub and no view uses them,
        /// while DotNetBar draws an item in its style and can show its symbol.
        /// </summary>
        public eDotNetBarStyle Style { get; set; }
        public Cursor Cursor { get; set; }
        public string Symbol { get; set; } = "";
        public float SymbolSize { get; set; }
        public Color SymbolColor { get; set; }

        public virtual string Text
        {
            get { return text; }
            set
            {
                value = value ?? "";
                if (text == value) return;
                text = value;
                if (view != null) view.Text = ShownText;
                TextChanged?.Invoke(this, EventArgs.Empty);
            }
        }
        public event EventHandler TextChanged;

        /// <summary>The text as the view shows it: DotNetBar draws a text's markup (&lt;u&gt;B&lt;/u&gt;. ...) as styling, so its tags are left out.</summary>
        internal virtual string ShownText => Regex.Replace(text, "</?[A-Za-z][^<>]*>", "");

        public bool Enabled
        {
            get { return enabled; }
            set { enabled = value; if (view != null) view.Enabled = value; }
        }

        public bool Visible
        {
            get { return visible; }
            set
            {
                if (visible == value) return;
                visible = value;
                // Mono lays its strip out again only for an item it shows already, so a shown item asks for it.
                if (view != null) { view.Available = value; view.Owner?.PerformLayout(); }
                VisibleChanged?.Invoke(this, EventArgs.Empty);
            }
        }
        public event EventHandler VisibleChanged;

        public Image Image { get { return image; } set { image = value; if (view != null) view.Image = value; } }
        public string Tooltip { get { return tooltip; } set { tooltip = value ?? ""; if (view != null) view.ToolTipText = tooltip; } }
        public bool BeginGroup { get { return beginGroup; } set { beginGroup = value; Changed(); } }
        public eItemAlignment ItemAlignment { get { return itemAlignment; } set { itemAlignment = value; if (view != null) SyncView(); } }

        public SubItemsCollection SubItems => subItems ?? (subItems = new SubItemsCollection(this, null));
        internal bool HasSubItems => subItems != null && subItems.Count > 0;
        public ShortcutsCollection Shortcuts { get { ShortcutFilter.Install(); return shortcuts ?? (shortcuts = new ShortcutsCollection()); } }
        internal bool HasShortcut(Keys keys) => shortcuts != null && shortcuts.Contains((eShortcut)keys);

        public event EventHandler Click;
        /// <summary>Raises Click; a click on the item's view calls it.</summary>
        protected virtual void OnClick() { Click?.Invoke(this, EventArgs.Empty); }
        internal void RaiseClick()
        {
            if (!enabled) return;
            OnClick();
            RootHost?.ItemClicked(this);
        }

        internal IItemHost RootHost => Host ?? ParentItem?.RootHost;
        internal Control HostControl => RootHost?.HostControl;

        /// <summary>Rebuilds whatever shows this item, after a change of its kind or grouping.</summary>
        internal void Changed()
        {
            if (ParentItem != null) ParentItem.SubItemsChanged();
            else Host?.ItemsChanged();
        }

        internal virtual void SubItemsChanged()
        {
            if (view is ToolStripDropDownItem dd && ViewFits(viewInMenu)) ItemStrip.Fill(dd.DropDownItems, SubItems, true);
            else Changed();
        }

        /// <summary>The view for a strip (inMenu false) or a drop-down menu (inMenu true); null when the item is not shown.</summary>
        internal ToolStripItem GetView(bool inMenu)
        {
            if (view == null || !ViewFits(inMenu))
            {
                view = CreateView(inMenu);
                viewInMenu = inMenu;
                if (view == null) return null;
                if (view is ToolStripSplitButton split) split.ButtonClick += delegate { RaiseClick(); };
                else view.Click += delegate { RaiseClick(); };
            }
            SyncView();
            return view;
        }

        internal virtual bool ViewFits(bool inMenu) => viewInMenu == inMenu;
        internal virtual ToolStripItem CreateView(bool inMenu) => inMenu ? (ToolStripItem)new ToolStripMenuItem() : new ToolStripButton();

        internal virtual void SyncView()
        {
            view.Name = Name;
            view.Text = ShownText;
            view.Enabled = enabled;
            view.Available = visible;
            view.Image = image;
            view.ToolTipText = tooltip;
            view.Alignment = itemAlignment == eItemAlignment.Far ? ToolStripItemAlignment.Right : ToolStripItemAlignment.Left;
            if (view is ToolStripDropDownItem dd) ItemStrip.Fill(dd.DropDownItems, SubItems, true);
        }
    }

    /// <summary>The items of a host or of a parent item.</summary>
    public class SubItemsCollection : Collection<BaseItem>
    {
        readonly BaseItem ownerItem;
        readonly IItemHost ownerHost;
        internal SubItemsCollection(BaseItem ownerItem, IItemHost ownerHost) { this.ownerItem = ownerItem; this.ownerHost = ownerHost; }

        public BaseItem this[string name]
        {
            get { foreach (var i in this) if (i.Name == name) return i; return null; }
        }

        public void Add(BaseItem item, int index) { Insert(index, item); }

        public void AddRange(BaseItem[] items)
        {
            foreach (var i in items) base.InsertItem(Count, Adopt(i));
            Changed();
        }

        BaseItem Adopt(BaseItem item)
        {
            item.ParentItem = ownerItem;
            item.Host = ownerHost;
            return item;
        }

        void Changed()
        {
            if (ownerItem != null) ownerItem.SubItemsChanged();
            else ownerHost?.ItemsChanged();
        }

        protected override void InsertItem(int index, BaseItem item) { base.InsertItem(index, Adopt(item)); Changed(); }
        protected override void SetItem(int index, BaseItem item) { base.SetItem(index, Adopt(item)); Changed(); }
        protected override void RemoveItem(int index) { this[index].ParentItem = null; this[index].Host = null; base.RemoveItem(index); Changed(); }
        protected override void ClearItems() { base.ClearItems(); Changed(); }
    }

    /// <summary>Puts the views of items onto a ToolStrip or a drop-down.</summary>
    internal static class ItemStrip
    {
        public static void Fill(ToolStripItemCollection target, IEnumerable<BaseItem> items, bool inMenu)
        {
            var views = new List<ToolStripItem>();
            Collect(views, items, inMenu);
            target.Clear();
            target.AddRange(views.ToArray());
        }

        static void Collect(List<ToolStripItem> views, IEnumerable<BaseItem> items, bool inMenu)
        {
            foreach (var item in items)
            {
                if (item is ItemContainer)
                {
                    Collect(views, item.SubItems, inMenu);
                    continue;
                }
                var v = item.GetView(inMenu);
                if (v == null) continue;
                if (item.BeginGroup && views.Count > 0) views.Add(new ToolStripSeparator());
                views.Add(v);
            }
        }
    }

    public class ButtonItem : BaseItem
    {
        bool isChecked;
        public eButtonStyle ButtonStyle { get; set; }
        bool autoExpandOnClick;
        /// <summary>With sub items: a click opens them; else only the arrow of a split button does, and a click is a Click.</summary>
        public bool AutoExpandOnClick { get { return autoExpandOnClick; } set { autoExpandOnClick = value; if (view != null) Changed(); } }
        /// <summary>
        /// AutoCollapseOnClick, ShowSubItems, ImagePaddingVertical, ColorTable and Shape are only
        /// kept in this stub and the view ignores them. So sub items are still put on the drop-down
        /// when ShowSubItems is false, unlike DotNetBar, which then does not show them.
        /// </summary>
        public bool AutoCollapseOnClick { get; set; } = true;
        public bool AutoCheckOnClick { get; set; }
        public bool ShowSubItems { get; set; } = true;
        public bool FontBold { get; set; }
        public int ImagePaddingVertical { get; set; }
        public eImagePosition ImagePosition { get; set; }
        public eButtonColor ColorTable { get; set; }
        public EllipticalShapeDescriptor Shape { get; set; }
        public Color ForeColor { get; set; }

        public bool Checked
        {
            get { return isChecked; }
            set
            {
                isChecked = value;
                if (view is ToolStripButton b) b.Checked = value;
                else if (view is ToolStripMenuItem m) m.Checked = value;
            }
        }

        public event EventHandler ExpandChange;

        protected override void OnClick()
        {
            if (AutoCheckOnClick) Checked = !Checked;
            base.OnClick();
        }

        internal override bool ViewFits(bool inMenu) =>
            base.ViewFits(inMenu) && (inMenu || view.GetType() == StripViewType());

        Type StripViewType() =>
            !HasSubItems ? typeof(ToolStripButton) : autoExpandOnClick ? typeof(ToolStripDropDownButton) : typeof(ToolStripSplitButton);

        internal override ToolStripItem CreateView(bool inMenu)
        {
            ToolStripItem v;
            if (inMenu) v = new ToolStripMenuItem();
            else v = (ToolStripItem)Activator.CreateInstance(StripViewType());
            if (v is ToolStripDropDownItem dd)
            {
                dd.DropDownOpened += delegate { ExpandChange?.Invoke(this, EventArgs.Empty); };
                dd.DropDownClosed += delegate { ExpandChange?.Invoke(this, EventArgs.Empty); };
            }
            return v;
        }

        internal override void SyncView()
        {
            base.SyncView();
            view.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText;
            if (ImagePosition == eImagePosition.Right) view.TextImageRelation = TextImageRelation.TextBeforeImage;
            if (!ForeColor.IsEmpty) view.ForeColor = ForeColor;
            if (FontBold) view.Font = new Font(view.Font, FontStyle.Bold);
            Checked = isChecked;
        }
    }

    /// <summary>A text on a strip; its Text can be data-bound like a control's.</summary>
    public class LabelItem : BaseItem, IBindableComponent
    {
        ControlBindingsCollection bindings;
        BindingContext bindingContext, boundContext;
        Control boundHost;
        int width, height;

        public Color ForeColor { get; set; }
        public Color BackColor { get; set; }
        public Font Font { get; set; }
        /// <summary>
        /// Stretch, TextAlignment and WordWrap are only kept in this stub, so the ToolStripLabel
        /// view neither stretches, aligns nor wraps its text by them as DotNetBar's label does.
        /// </summary>
        public bool Stretch { get; set; }
        public StringAlignment TextAlignment { get; set; }
        public bool WordWrap { get; set; }
        public int Width { get { return width; } set { width = value; if (view != null) SyncView(); } }
        public int Height { get { return height; } set { height = value; if (view != null) SyncView(); } }
        public bool InvokeRequired => HostControl != null && HostControl.InvokeRequired;

        public event EventHandler DoubleClick;

        public ControlBindingsCollection DataBindings
        {
            get
            {
                if (bindings == null)
                {
                    bindings = new ControlBindingsCollection(this);
                    bindings.CollectionChanged += delegate { boundContext = null; UpdateBindings(); };
                }
                return bindings;
            }
        }

        /// <summary>Its own context once set, else the one of the control that shows it (the form's).</summary>
        public BindingContext BindingContext
        {
            get { return bindingContext ?? HostControl?.BindingContext; }
            set { bindingContext = value; UpdateBindings(); }
        }

        void UpdateBindings()
        {
            var host = HostControl;
            if (host != boundHost)
            {
                if (boundHost != null) boundHost.BindingContextChanged -= HostBindingContextChanged;
                boundHost = host;
                if (host != null) host.BindingContextChanged += HostBindingContextChanged;
            }
            var ctx = BindingContext;
            if (bindings == null || ctx == null || ctx == boundContext) return;
            boundContext = ctx;
            foreach (Binding b in bindings) BindingContext.UpdateBinding(ctx, b);
        }

        void HostBindingContextChanged(object sender, EventArgs e) { UpdateBindings(); }

        internal override ToolStripItem CreateView(bool inMenu)
        {
            var v = new ToolStripLabel { DoubleClickEnabled = true };
            v.DoubleClick += delegate { DoubleClick?.Invoke(this, EventArgs.Empty); };
            return v;
        }

        internal override void SyncView()
        {
            base.SyncView();
            if (!ForeColor.IsEmpty) view.ForeColor = ForeColor;
            if (!BackColor.IsEmpty) view.BackColor = BackColor;
            if (Font != null) view.Font = Font;
            if (width > 0)
            {
                view.AutoSize = false;
                view.Width = width;
                if (height > 0) view.Height = height;
            }
            UpdateBindings();
        }
    }

    public class TextBoxItem : BaseItem
    {
        int textBoxWidth = 100;
        HorizontalAlignment textAlign;

        public int TextBoxWidth { get { return textBoxWidth; } set { textBoxWidth = value; if (view != null) view.Width = value; } }
        /// <summary>
        /// WatermarkColor is only kept in this stub, and no watermark is drawn in the box.
        /// </summary>
        public Color WatermarkColor { get; set; }
        public HorizontalAlignment TextAlign { get { return textAlign; } set { textAlign = value; if (view is ToolStripTextBox t) t.TextBox.TextAlign = value; } }
        public event EventHandler LostFocus;
        /// <summary>What is typed is shown as it is.</summary>
        internal override string ShownText => Text;

        internal override ToolStripItem CreateView(bool inMenu)
        {
            var t = new ToolStripTextBox();
            t.TextChanged += delegate { base.Text = t.Text; };
            t.LostFocus += delegate { LostFocus?.Invoke(this, EventArgs.Empty); };
            return t;
        }

        internal override void SyncView()
        {
            base.SyncView();
            view.Width = textBoxWidth;
            ((ToolStripTextBox)view).TextBox.TextAlign = textAlign;
        }
    }

    public class SliderItem : BaseItem
    {
        int value, minimum, maximum = 100;
        public int Minimum { get { return minimum; } set { minimum = value; if (view != null) SyncView(); } }
        public int Maximum { get { return maximum; } set { maximum = value; if (view != null) SyncView(); } }
        /// <summary>
        /// LabelWidth and AutoCollapseOnClick are only kept in this stub, and nothing reads them.
        /// </summary>
        public int LabelWidth { get; set; }
        public bool AutoCollapseOnClick { get; set; }
        public int Value
        {
            get { return value; }
            set
            {
                value = Math.Max(minimum, Math.Min(maximum, value));
                if (this.value == value) return;
                this.value = value;
                if (view != null) ((TrackBar)((ToolStripControlHost)view).Control).Value = value;
                ValueChanged?.Invoke(this, EventArgs.Empty);
            }
        }
        public event EventHandler ValueChanged;

        internal override ToolStripItem CreateView(bool inMenu)
        {
            var bar = new TrackBar { AutoSize = false, Height = 22, Width = 120, TickStyle = TickStyle.None };
            bar.ValueChanged += delegate { Value = bar.Value; };
            return new ToolStripControlHost(bar);
        }

        internal override void SyncView()
        {
            base.SyncView();
            var bar = (TrackBar)((ToolStripControlHost)view).Control;
            value = Math.Max(minimum, Math.Min(maximum, value));
            bar.Minimum = minimum;
            bar.Maximum = maximum;
            bar.Value = value;
        }
    }

    public class CircularProgressItem : BaseItem
    {
        int value, maximum = 100;
        public int Value { get { return value; } set { this.value = value; if (view != null) SyncView(); } }
        public int Maximum { get { return maximum; } set { maximum = value; if (view != null) SyncView(); } }
        /// <summary>
        /// ProgressColor, Diameter and TextVisible are only kept in this stub. The view is a plain
        /// ToolStripProgressBar rather than DotNetBar's drawn circle, so the color, size and text
        /// of the progress are not shown.
        /// </summary>
        public Color ProgressColor { get; set; }
        public int Diameter { get; set; }
        public bool TextVisible { get; set; }

        internal override ToolStripItem CreateView(bool inMenu) => new ToolStripProgressBar();

        internal override void SyncView()
        {
            base.SyncView();
            var p = (ToolStripProgressBar)view;
            p.Maximum = maximum;
            p.Value = Math.Max(p.Minimum, Math.Min(maximum, value));
        }
    }

    /// <summary>A group of items; hosts show its sub items in its place.</summary>
    public class ItemContainer : BaseItem
    {
        /// <summary>
        /// BackgroundStyle, TitleStyle, ItemSpacing and MultiLine are only kept in this stub and
        /// change no layout, while DotNetBar lays the container's items out by them as one group.
        /// </summary>
        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public ElementStyle TitleStyle { get; } = new ElementStyle();
        public int ItemSpacing { get; set; }
        public bool MultiLine { get; set; }
        internal override void SubItemsChanged() { Changed(); }
    }

    /// <summary>Runs the Click of the enabled, visible item or button whose shortcut is pressed on the form that has the
    /// focus (its active MDI child first, then its MDI parent).</summary>
    internal sealed class ShortcutFilter : IMessageFilter
    {
        static bool installed;
        internal static void Install()
        {
            if (installed) return;
            installed = true;
            Application.AddMessageFilter(new ShortcutFilter());
        }

        public bool PreFilterMessage(ref Message m)
        {
            if (m.Msg != 0x100 && m.Msg != 0x104) return false; // WM_KEYDOWN, WM_SYSKEYDOWN
            var keys = (Keys)(int)(long)m.WParam | Control.ModifierKeys;
            var form = Control.FromChildHandle(m.HWnd)?.FindForm() ?? Form.ActiveForm;
            if (form == null) return false;
            if (form.ActiveMdiChild != null && Find(form.ActiveMdiChild, keys)) return true;
            return Find(form, keys) || (form.MdiParent != null && Find(form.MdiParent, keys));
        }

        static bool Find(Control parent, Keys keys)
        {
            foreach (Control c in parent.Controls)
            {
                if (!c.Visible || !c.Enabled || c is MdiClient) continue;
                if (c is ButtonX b && b.HasShortcut(keys)) { b.PerformClick(); return true; }
                if (c is IItemHost host && FindItem(HostItems(host), keys)) return true;
                if (Find(c, keys)) return true;
            }
            return false;
        }

        static IEnumerable<BaseItem> HostItems(IItemHost host)
        {
            if (host is Bar bar) return bar.Items;
            if (host is SuperTabControl tabs) return tabs.Tabs;
            if (host is NavigationBar nav) return nav.Items;
            return new BaseItem[0];
        }

        static bool FindItem(IEnumerable<BaseItem> items, Keys keys)
        {
            foreach (var i in items)
            {
                if (!i.Visible || !i.Enabled) continue;
                if (i.HasShortcut(keys)) { i.RaiseClick(); return true; }
                if (i.HasSubItems && FindItem(i.SubItems, keys)) return true;
            }
            return false;
        }
    }
}
