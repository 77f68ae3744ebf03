// Stand-in for the DevComponents DotNetBar library (which cannot be had here): the tab control. Its
// strip (a ToolStrip on top) shows the tabs and any other items put into Tabs (buttons, labels);
// each SuperTabItem is linked both ways to the SuperTabControlPanel it shows, and selecting a tab,
// by SelectedTabIndex or by a click, shows that panel alone and raises SelectedTabChanged; a hidden tab gives
// up the selection.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevComponents.DotNetBar
{
    public class SuperTabStripSelectedTabChangedEventArgs : EventArgs { }

    /// <summary>The padding of the tab items; a class, so that designers can set its parts.</summary>
    public class ItemPaddingInfo
    {
        public int Left { get; set; }
    }

    public class SuperTabControl : Control, ISupportInitialize, IItemHost
    {
        readonly ToolStrip strip = new ToolStrip { Dock = DockStyle.Top, GripStyle = ToolStripGripStyle.Hidden, CanOverflow = true };
        int selectedIndex = -1;
        SuperTabItem selected;
        bool initializing;
        eTabStripAlignment tabAlignment;

        public SuperTabControl()
        {
            Tabs = new SubItemsCollection(null, this);
            Controls.Add(strip);
        }

        public SubItemsCollection Tabs { get; }
        public SuperTabControlBox ControlBox { get; } = new SuperTabControlBox();
        public ItemPaddingInfo ItemPadding { get; } = new ItemPaddingInfo();
        public bool ReorderTabsEnabled { get; set; }
        public Font SelectedTabFont { get; set; }
        public Font TabFont { get; set; }
        public eSuperTabStyle TabStyle { get; set; }
        public bool AutoCloseTabs { get; set; }
        public bool CloseButtonOnTabsAlwaysDisplayed { get; set; }
        public Rendering.SuperTabColorTable TabStripColor { get; set; }
        public eTabStripAlignment TabAlignment
        {
            get { return tabAlignment; }
            set { tabAlignment = value; strip.Dock = value == eTabStripAlignment.Bottom ? DockStyle.Bottom : DockStyle.Top; }
        }

        public event EventHandler<SuperTabStripSelectedTabChangedEventArgs> SelectedTabChanged;

        public int SelectedTabIndex
        {
            get { return selectedIndex; }
            set { selectedIndex = value; ApplySelection(); }
        }

        Control IItemHost.HostControl => this;

        void IItemHost.ItemsChanged()
        {
            ItemStrip.Fill(strip.Items, Tabs, false);
            ApplySelection();
        }

        void IItemHost.ItemClicked(BaseItem item)
        {
            if (item is SuperTabItem) SelectedTabIndex = Tabs.IndexOf(item);
        }

        /// <summary>Shows the panel of the tab at SelectedTabIndex (the first tab if that is not a tab) and hides the others.</summary>
        void ApplySelection()
        {
            SuperTabItem tab = selectedIndex >= 0 && selectedIndex < Tabs.Count ? Tabs[selectedIndex] as SuperTabItem : null;
            if (tab == null)
                foreach (var i in Tabs)
                    if (i is SuperTabItem t) { tab = t; break; }
            if (tab == null) return;
            if (selectedIndex < 0) selectedIndex = Tabs.IndexOf(tab);
            foreach (var i in Tabs)
                if (i is SuperTabItem t && t != tab)
                {
                    t.ShowSelected(false);
                    if (t.AttachedControl != null && t.AttachedControl != tab.AttachedControl) t.AttachedControl.Visible = false;
                }
            tab.ShowSelected(true);
            if (tab.AttachedControl != null)
            {
                tab.AttachedControl.Visible = true;
                tab.AttachedControl.BringToFront();
                strip.SendToBack();
            }
            var old = selected;
            selected = tab;
            if (old != tab && old != null && !initializing)
                SelectedTabChanged?.Invoke(this, new SuperTabStripSelectedTabChangedEventArgs());
        }

        /// <summary>
        /// A hidden tab can no longer be selected: hiding the selected one selects the next visible tab (else the one
        /// before it), and a tab shown while no visible tab is selected becomes the selected one.
        /// </summary>
        internal void TabVisibleChanged(SuperTabItem tab)
        {
            if (initializing) return;
            if (tab.Visible && (selected == null || !selected.Visible)) SelectedTabIndex = Tabs.IndexOf(tab);
            if (tab.Visible || tab != selected) return;
            int at = Tabs.IndexOf(tab);
            for (int i = at + 1; i < Tabs.Count; i++)
                if (Tabs[i] is SuperTabItem t && t.Visible) { SelectedTabIndex = i; return; }
            for (int i = at - 1; i >= 0; i--)
                if (Tabs[i] is SuperTabItem t && t.Visible) { SelectedTabIndex = i; return; }
        }

        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            // The strip is docked first (last in the z-order), so the Fill-docked panels take the rest.
            if (e.Control != strip) strip.SendToBack();
        }

        public void BeginInit() { initializing = true; }
        public void EndInit() { initializing = false; ApplySelection(); }
    }

    public class SuperTabItem : BaseItem
    {
        Control attached;
        public SuperTabItem() { VisibleChanged += delegate { (Host as SuperTabControl)?.TabVisibleChanged(this); }; }

        /// <summary>The panel this tab shows; the panel's TabItem points back here.</summary>
        public Control AttachedControl
        {
            get { return attached; }
            set
            {
                attached = value;
                if (value is SuperTabControlPanel p && p.TabItem != this) p.TabItem = this;
            }
        }
        public eItemAlignment TextAlignment { get; set; }

        internal void ShowSelected(bool on) { if (view is ToolStripButton b) b.Checked = on; }
    }

    public class SuperTabControlPanel : Panel
    {
        SuperTabItem tabItem;
        public SuperTabItem TabItem
        {
            get { return tabItem; }
            set
            {
                tabItem = value;
                if (value != null && value.AttachedControl != this) value.AttachedControl = this;
            }
        }
        public Color CanvasColor { get; set; }
    }

    /// <summary>The strip's menu and close boxes; kept, not shown.</summary>
    public class SuperTabControlBox : BaseItem
    {
        public BaseItem MenuBox { get; } = new BaseItem();
        public BaseItem CloseBox { get; } = new BaseItem();
        internal override ToolStripItem CreateView(bool inMenu) => null;
    }
}

namespace DevComponents.DotNetBar.Rendering
{
    public class SuperTabLinearGradientColorTable
    {
        public bool AdaptiveGradient { get; set; }
    }

    public class SuperTabColorTable
    {
        public SuperTabLinearGradientColorTable Background { get; set; }
    }
}
