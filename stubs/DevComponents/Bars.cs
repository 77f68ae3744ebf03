// Stand-in for the DevComponents DotNetBar library (which cannot be had here): the bars that hold
// items. Bar and NavigationBar are ToolStrips whose Items are the DotNetBar items; they show the
// items' views and NavigationBar raises ItemClick with the clicked item as sender.
using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace DevComponents.DotNetBar
{
    public class Bar : ToolStrip, ISupportInitialize, IItemHost
    {
        public Bar()
        {
            GripStyle = ToolStripGripStyle.Hidden;
            Items = new SubItemsCollection(null, this);
        }

        public new SubItemsCollection Items { get; }
        public eDotNetBarStyle Style { get; set; }
        public bool AntiAlias { get; set; }
        public int ItemSpacing { get; set; }
        public eBarType BarType { get; set; }
        public eDockSide DockSide { get; set; }
        public int DockTabStripHeight { get; set; }
        public bool RoundCorners { get; set; }
        public eOrientation DockOrientation { get; set; }
        public ImageList Images { get { return ImageList; } set { ImageList = value; } }
        public bool AlwaysDisplayKeyAccelerators { get; set; }
        public bool CanMove { get; set; }
        public bool CanReorderTabs { get; set; }
        public bool CanUndock { get; set; }
        public bool SaveLayoutChanges { get; set; }

        /// <summary>A mnemonic (Alt and the underlined letter) clicks its item, as on a DotNetBar bar. The strip's own
        /// way also left Mono's strip every key of the program, until a click elsewhere and past the form's disposal.</summary>
        protected override bool ProcessMnemonic(char charCode)
        {
            foreach (ToolStripItem view in base.Items)
                if (view.Enabled && view.Visible && IsMnemonic(charCode, view.Text)) { view.PerformClick(); return true; }
            return false;
        }

        Control IItemHost.HostControl => this;
        void IItemHost.ItemsChanged() { ItemStrip.Fill(base.Items, Items, false); }
        void IItemHost.ItemClicked(BaseItem item) { }
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class NavigationBar : ToolStrip, ISupportInitialize, IItemHost
    {
        public NavigationBar()
        {
            GripStyle = ToolStripGripStyle.Hidden;
            Items = new SubItemsCollection(null, this);
        }

        public new SubItemsCollection Items { get; }
        public ItemStyle BackgroundStyle { get; } = new ItemStyle();
        public bool ConfigureAddRemoveVisible { get; set; }
        public bool ConfigureItemVisible { get; set; }
        public int ItemPaddingBottom { get; set; }
        public int ItemPaddingTop { get; set; }
        public bool SplitterVisible { get; set; }
        public eDotNetBarStyle Style { get; set; }
        public event EventHandler ItemClick;

        Control IItemHost.HostControl => this;
        void IItemHost.ItemsChanged() { ItemStrip.Fill(base.Items, Items, false); }
        void IItemHost.ItemClicked(BaseItem item) { ItemClick?.Invoke(item, EventArgs.Empty); }
        public void BeginInit() { }
        public void EndInit() { }
    }
}
