// Stand-in for the docking library the forms are built on (Cyvotor.Dock: DockPanel, DockContent, DockAreas).
// The real library cannot be had here; a DockContent shows as an MDI child of the form that holds the DockPanel.
using System;
using System.Windows.Forms;

namespace Cyvotor.Dock
{
    [Flags]
    public enum DockAreas { Float = 1, DockLeft = 2, DockRight = 4, DockTop = 8, DockBottom = 16, Document = 32 }

    public class DockPanel : Panel
    {
        public DockContent ActiveAutoHideContent { get; set; }

        // The documents are MDI children of the form: filling an MDI form, the panel would hide them.
        protected override void OnDockChanged(EventArgs e)
        {
            base.OnDockChanged(e);
            var form = Parent as Form;
            if (form != null && form.IsMdiContainer && Dock == DockStyle.Fill) Visible = false;
        }
    }

    public class DockContent : Form
    {
        private string _tabText;
        public bool CloseButton { get; set; } = true;
        public DockAreas DockAreas { get; set; } = DockAreas.Document;
        public DockPanel DockPanel { get; set; }
        /// <summary>Without a window manager Mono names no active form: a dialog is the active one while it holds the focus.</summary>
        public bool IsActivated
        {
            get { return MdiParent != null ? MdiParent.ActiveMdiChild == this : ActiveForm == this || ContainsFocus; }
        }

        public string TabText
        {
            get { return _tabText ?? Text; }
            set { _tabText = value; }
        }

    }
}
