// Stand-in for the DevComponents DotNetBar library (which cannot be had here): the plain controls,
// each a subclass of the nearest Windows Forms control with the members the product's files call.
// Looks (styles, colours, symbols) are only kept; the behaviour the screens rely on is real: the
// lookup button of TextBoxX, the drop-down of ButtonX, the collapsing panel and splitter, the
// self-closing Balloon and the tooltips.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevComponents.DotNetBar.Controls
{
    /// <summary>
    /// Each control stores its styling properties without reading them, and its working parts come
    /// from stock Windows Forms pieces. TextBoxX adds an inner docked Button, rebuilt whenever
    /// ButtonCustom changes. ButtonX keeps a ContextMenuStrip that IItemHost.ItemsChanged refills
    /// from SubItems. ExpandablePanel has a title Label whose click resizes the panel to the title
    /// height and back. Balloon uses a Timer started in OnShown, and SuperTooltip uses ToolTip
    /// components.
    /// </summary>
    public class TextBoxX : TextBox
    {
        Button customButton;

        public TextBoxX() { ButtonCustom.Changed += delegate { UpdateCustomButton(); }; }

        public ElementStyle Border { get; } = new ElementStyle();
        /// <summary>
        /// Stored only: focus does not change the box's colour, whereas DotNetBar's TextBoxX paints
        /// a highlight colour while the box has focus when this is set.
        /// </summary>
        public bool FocusHighlightEnabled { get; set; }
        public bool PreventEnterBeep { get; set; }
        public bool AutoSelectAll { get; set; }
        public InputButtonSettings ButtonCustom { get; } = new InputButtonSettings();

        /// <summary>Raised by the button shown inside the box while ButtonCustom.Visible is set.</summary>
        public event EventHandler ButtonCustomClick;

        void UpdateCustomButton()
        {
            if (customButton == null)
            {
                if (!ButtonCustom.Visible) return;
                customButton = new Button { Dock = DockStyle.Right, Width = 18, Text = "...", TabStop = false, Cursor = Cursors.Default, FlatStyle = FlatStyle.Flat };
                customButton.FlatAppearance.BorderSize = 0;
                customButton.Click += delegate { ButtonCustomClick?.Invoke(this, EventArgs.Empty); };
                Controls.Add(customButton);
            }
            customButton.Visible = ButtonCustom.Visible;
            customButton.Image = ButtonCustom.Image;
            customButton.Text = ButtonCustom.Image == null ? "..." : "";
        }

        protected override void OnEnter(EventArgs e)
        {
            base.OnEnter(e);
            if (AutoSelectAll) SelectAll();
        }
    }

    /// <summary>A masked text box; its built-in buttons are kept as settings only.</summary>
    public class MaskedTextBoxAdv : MaskedTextBox
    {
        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public Color FocusHighlightColor { get; set; }
        public bool FocusHighlightEnabled { get; set; }
        public eDotNetBarStyle Style { get; set; }
        public InputButtonSettings ButtonCustom { get; } = new InputButtonSettings();
        public InputButtonSettings ButtonCustom2 { get; } = new InputButtonSettings();
        public InputButtonSettings ButtonClear { get; } = new InputButtonSettings();
        public InputButtonSettings ButtonDropDown { get; } = new InputButtonSettings();
    }

    public class DataGridViewX : DataGridView { }

    public class GroupPanel : Panel
    {
        public ElementStyle Style { get; } = new ElementStyle();
    }

    public class ProgressBarX : ProgressBar
    {
        eProgressItemType progressType;
        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        /// <summary>
        /// Stored only: no text is drawn on the bar, unlike DotNetBar's ProgressBarX, which shows
        /// its Text over the progress when this is set.
        /// </summary>
        public bool TextVisible { get; set; }
        public new eDotNetBarStyle Style { get; set; }
        public eProgressItemType ProgressType
        {
            get { return progressType; }
            set { progressType = value; base.Style = value == eProgressItemType.Marquee ? ProgressBarStyle.Marquee : ProgressBarStyle.Blocks; }
        }
    }

    public class CircularProgress : ProgressBar
    {
        public CircularProgress() { SetStyle(ControlStyles.SupportsTransparentBackColor, true); }
        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public Color ProgressColor { get; set; }
        public bool FocusCuesEnabled { get; set; }
        public new eDotNetBarStyle Style { get; set; }
    }

    public class Line : Control
    {
        public int Thickness { get; set; } = 1;
        public bool VerticalLine { get; set; }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            using (var pen = new Pen(ForeColor, Thickness))
                if (VerticalLine) e.Graphics.DrawLine(pen, Width / 2, 0, Width / 2, Height);
                else e.Graphics.DrawLine(pen, 0, Height / 2, Width, Height / 2);
        }
    }

    public class ReflectionImage : PictureBox
    {
        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
    }

    public class DataNodeEventArgs : EventArgs
    {
        public DataNodeEventArgs(AdvTree.Node node) { Node = node; }
        public AdvTree.Node Node { get; }
    }
}

namespace DevComponents.DotNetBar
{
    /// <summary>A button; with sub items it opens them as a menu (on any click when AutoExpandOnClick, else on its arrow).</summary>
    public class ButtonX : Button, IItemHost
    {
        static readonly ToolTip tips = new ToolTip();
        readonly ContextMenuStrip menu = new ContextMenuStrip();
        ShortcutsCollection shortcuts;
        string tooltip = "";
        bool isChecked;
        int lastMouseX;

        public ButtonX() { SubItems = new SubItemsCollection(null, this); }

        public eDotNetBarStyle Style { get; set; }
        public eButtonColor ColorTable { get; set; }
        public string Symbol { get; set; } = "";
        public float SymbolSize { get; set; }
        public Color SymbolColor { get; set; }
        public eImagePosition ImagePosition { get; set; }
        public eButtonTextAlignment TextAlignment { get; set; }
        public bool AutoExpandOnClick { get; set; }
        public SubItemsCollection SubItems { get; }
        public ShortcutsCollection Shortcuts { get { ShortcutFilter.Install(); return shortcuts ?? (shortcuts = new ShortcutsCollection()); } }
        internal bool HasShortcut(Keys keys) => shortcuts != null && shortcuts.Contains((eShortcut)keys);

        public bool Checked { get { return isChecked; } set { isChecked = value; Invalidate(); } }
        public string Tooltip { get { return tooltip; } set { tooltip = value ?? ""; tips.SetToolTip(this, tooltip); } }

        Control IItemHost.HostControl => this;
        void IItemHost.ItemsChanged() { ItemStrip.Fill(menu.Items, SubItems, true); Invalidate(); }
        void IItemHost.ItemClicked(BaseItem item) { }

        protected override void OnMouseUp(MouseEventArgs e) { lastMouseX = e.X; base.OnMouseUp(e); }

        protected override void OnClick(EventArgs e)
        {
            if (SubItems.Count > 0 && (AutoExpandOnClick || lastMouseX >= Width - 14))
            {
                lastMouseX = 0;
                menu.Show(this, 0, Height);
                return;
            }
            base.OnClick(e);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (isChecked)
                using (var pen = new Pen(SystemColors.Highlight, 2)) e.Graphics.DrawRectangle(pen, 2, 2, Width - 5, Height - 5);
            if (SubItems.Count > 0)
            {
                int x = Width - 10, y = Height / 2 - 1;
                e.Graphics.FillPolygon(SystemBrushes.ControlText, new[] { new Point(x - 3, y), new Point(x + 4, y), new Point(x, y + 4) });
            }
        }
    }

    /// <summary>A panel with a title bar; a click on the title collapses or expands it.</summary>
    public class ExpandablePanel : Panel
    {
        readonly Label title = new Label { Dock = DockStyle.Top, Height = 26, TextAlign = ContentAlignment.MiddleLeft };
        bool expanded = true;
        Size expandedSize;

        public ExpandablePanel()
        {
            Controls.Add(title);
            title.Click += delegate { if (ExpandOnTitleClick) Expanded = !Expanded; };
        }

        public ItemStyle Style { get; } = new ItemStyle();
        public ItemStyle TitleStyle { get; } = new ItemStyle();
        public string TitleText { get { return title.Text; } set { title.Text = value; } }
        public int TitleHeight { get { return title.Height; } set { title.Height = value; } }
        public Color CanvasColor { get; set; }
        public eCollapseDirection CollapseDirection { get; set; }
        public eDotNetBarStyle ColorSchemeStyle { get; set; }
        public bool HideControlsWhenCollapsed { get; set; }
        public Color DisabledBackColor { get; set; }
        public bool ExpandOnTitleClick { get; set; }

        /// <summary>
        /// Private here, so only a title click can collapse or expand the panel; DotNetBar's
        /// ExpandablePanel exposes Expanded publicly and lets code set it.
        /// </summary>
        bool Expanded
        {
            get { return expanded; }
            set
            {
                if (expanded == value) return;
                expanded = value;
                if (!value) expandedSize = Size;
                bool across = CollapseDirection != eCollapseDirection.TopToBottom;
                if (across) Width = value ? expandedSize.Width : TitleHeight;
                else Height = value ? expandedSize.Height : TitleHeight;
                if (HideControlsWhenCollapsed)
                    foreach (Control c in Controls) if (c != title) c.Visible = value;
            }
        }

        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            if (e.Control != title) title.SendToBack();
        }
    }

    /// <summary>A splitter whose click or double click shows or hides its ExpandableControl.</summary>
    public class ExpandableSplitter : Splitter
    {
        public Control ExpandableControl { get; set; }
        public bool ExpandActionClick { get; set; } = true;
        public bool ExpandActionDoubleClick { get; set; }
        public eSplitterStyle Style { get; set; }
        public Color BackColor2 { get; set; }
        public eColorSchemePart BackColor2SchemePart { get; set; }
        public eColorSchemePart BackColorSchemePart { get; set; }
        public Color ExpandFillColor { get; set; }
        public eColorSchemePart ExpandFillColorSchemePart { get; set; }
        public Color ExpandLineColor { get; set; }
        public eColorSchemePart ExpandLineColorSchemePart { get; set; }
        public Color GripDarkColor { get; set; }
        public eColorSchemePart GripDarkColorSchemePart { get; set; }
        public Color GripLightColor { get; set; }
        public eColorSchemePart GripLightColorSchemePart { get; set; }
        public Color HotBackColor { get; set; }
        public Color HotBackColor2 { get; set; }
        public eColorSchemePart HotBackColor2SchemePart { get; set; }
        public eColorSchemePart HotBackColorSchemePart { get; set; }
        public Color HotExpandFillColor { get; set; }
        public eColorSchemePart HotExpandFillColorSchemePart { get; set; }
        public Color HotExpandLineColor { get; set; }
        public eColorSchemePart HotExpandLineColorSchemePart { get; set; }
        public Color HotGripDarkColor { get; set; }
        public eColorSchemePart HotGripDarkColorSchemePart { get; set; }
        public Color HotGripLightColor { get; set; }
        public eColorSchemePart HotGripLightColorSchemePart { get; set; }

        protected override void OnClick(EventArgs e) { base.OnClick(e); if (ExpandActionClick) Toggle(); }
        protected override void OnDoubleClick(EventArgs e) { base.OnDoubleClick(e); if (ExpandActionDoubleClick) Toggle(); }
        void Toggle() { if (ExpandableControl != null) ExpandableControl.Visible = !ExpandableControl.Visible; }
    }

    /// <summary>A borderless alert window that closes itself AutoCloseTimeOut seconds after it shows.</summary>
    public class Balloon : Form
    {
        readonly Timer closeTimer = new Timer();
        bool activate = true;

        public Balloon()
        {
            FormBorderStyle = FormBorderStyle.None;
            ShowInTaskbar = false;
            TopMost = true;
            StartPosition = FormStartPosition.Manual;
            closeTimer.Tick += delegate { closeTimer.Stop(); Close(); };
        }

        public bool AutoClose { get; set; }
        public int AutoCloseTimeOut { get; set; }
        /// <summary>
        /// Stored only: the window simply appears and closes, whereas DotNetBar's Balloon animates
        /// its appearance according to this setting.
        /// </summary>
        public eAlertAnimation AlertAnimation { get; set; }
        public int AlertAnimationDuration { get; set; }
        public Color BackColor2 { get; set; }
        public Color BorderColor { get; set; }
        public Font CaptionFont { get; set; }
        public eBallonStyle Style { get; set; }

        public void Show(bool focus) { activate = focus; Show(); }
        protected override bool ShowWithoutActivation => !activate;

        protected override void OnShown(EventArgs e)
        {
            base.OnShown(e);
            if (AutoClose && AutoCloseTimeOut > 0)
            {
                closeTimer.Interval = AutoCloseTimeOut * 1000;
                closeTimer.Start();
            }
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) closeTimer.Dispose();
            base.Dispose(disposing);
        }
    }

    /// <summary>Tooltips for controls and items, shown as plain ToolTips (header, body and footer on separate lines).</summary>
    public class SuperTooltip : Component
    {
        readonly ToolTip tip = new ToolTip();
        public SuperTooltipInfo DefaultTooltipSettings { get; set; }

        public void SetSuperTooltip(object target, SuperTooltipInfo info)
        {
            string text = info?.PlainText() ?? "";
            if (target is Control c) tip.SetToolTip(c, text);
            else if (target is BaseItem i) i.Tooltip = text;
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) tip.Dispose();
            base.Dispose(disposing);
        }
    }

    public class LabelX : Label
    {
        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public StringAlignment TextLineAlignment { get; set; }
        public bool WordWrap { get; set; }
    }
}

namespace DevComponents.DotNetBar.Validator
{
    public class Highlighter : Component { }
}
