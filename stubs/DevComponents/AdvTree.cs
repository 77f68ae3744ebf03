// Stand-in for the DevComponents AdvTree control (part of DotNetBar, which cannot be had here): a
// Windows Forms TreeView whose nodes are AdvTree Nodes with cells, a string tag and styles, with
// NodeClick/NodeDoubleClick events and a simple data-bound mode (DataSource grouped by
// GroupingMembers, cells from DisplayMembers, SelectedValue from ValueMember).
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevComponents.DotNetBar;
using DevComponents.DotNetBar.Controls;

namespace DevComponents.AdvTree
{
    public class TreeNodeMouseEventArgs : EventArgs
    {
        public TreeNodeMouseEventArgs(Node node) { Node = node; }
        public Node Node { get; }
    }

    public delegate void TreeNodeMouseEventHandler(object sender, TreeNodeMouseEventArgs e);
    public delegate void DataNodeEventHandler(object sender, DataNodeEventArgs e);

    public class NodeConnector : Component
    {
        public Color LineColor { get; set; }
    }

    public class ElementStyleCollection : Collection<ElementStyle>
    {
        public ElementStyle this[string name]
        {
            get { foreach (var s in this) if (s.Name == name) return s; return null; }
        }
    }

    public class ColumnWidth
    {
        public int Absolute { get; set; }
        public bool AutoSize { get; set; }
    }

    public class ColumnHeader
    {
        public string Name { get; set; } = "";
        public string Text { get; set; } = "";
        public ColumnWidth Width { get; } = new ColumnWidth();
        public eCellEditorType EditorType { get; set; }
        public bool Visible { get; set; } = true;
    }

    public class ColumnHeaderCollection : Collection<ColumnHeader> { }

    public class AdvTree : TreeView, ISupportInitialize
    {
        object dataSource;

        public AdvTree()
        {
            Nodes = new NodeCollection(base.Nodes, this);
            ShowNodeToolTips = true;
            HideSelection = false;
        }

        public new NodeCollection Nodes { get; }
        public new Node SelectedNode { get { return base.SelectedNode as Node; } set { base.SelectedNode = value; } }
        public ElementStyleCollection Styles { get; } = new ElementStyleCollection();
        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public ElementStyle NodeStyle { get; set; }
        public NodeConnector NodesConnector { get; set; }
        public ColumnHeaderCollection Columns { get; } = new ColumnHeaderCollection();
        /// <summary>
        /// This setting and the ones after it up to DragDropEnabled are stored but never read, so
        /// the tree keeps the TreeView's single selection and plain tree layout, unlike the real
        /// control.
        /// </summary>
        public eExpandButtonType ExpandButtonType { get; set; }
        public eView View { get; set; }
        public Size TileSize { get; set; }
        public bool MultiSelect { get; set; }
        public bool AllowExternalDrop { get; set; }
        public bool DragDropEnabled { get; set; }
        public string GroupingMembers { get; set; } = "";
        public string DisplayMembers { get; set; } = "";
        public string ValueMember { get; set; } = "";

        public event TreeNodeMouseEventHandler NodeClick;
        public event TreeNodeMouseEventHandler NodeDoubleClick;
        public event DataNodeEventHandler DataNodeCreated;
        public event DataNodeEventHandler GroupNodeCreated;

        /// <summary>The ValueMember value of the selected data node.</summary>
        public object SelectedValue => SelectedNode?.DataKey;

        public Node FindNodeByName(string name)
        {
            var found = Nodes.Find(name, true);
            return found.Length > 0 ? found[0] : null;
        }

        /// <summary>Fills the tree from the list: one group node per GroupingMembers value, one node per item.</summary>
        public object DataSource
        {
            get { return dataSource; }
            set
            {
                dataSource = value;
                BeginUpdate();
                Nodes.Clear();
                if (value != null)
                {
                    var list = ListBindingHelper.GetList(value) as IList;
                    var groups = new Dictionary<string, Node>();
                    var display = DisplayMembers.Split(new[] { ',' }, StringSplitOptions.RemoveEmptyEntries);
                    var grouping = GroupingMembers.Split(new[] { ',' }, StringSplitOptions.RemoveEmptyEntries);
                    foreach (var item in list ?? new object[0])
                    {
                        var target = Nodes;
                        if (grouping.Length > 0)
                        {
                            // Only the first GroupingMembers entry groups the items, one level
                            // deep, whereas the real control nests a group level for each listed
                            // member.
                            string key = Field(item, grouping[0]);
                            if (!groups.TryGetValue(key, out var group))
                            {
                                group = new Node(key);
                                groups.Add(key, group);
                                Nodes.Add(group);
                                GroupNodeCreated?.Invoke(this, new DataNodeEventArgs(group));
                            }
                            target = group.Nodes;
                        }
                        var node = new Node(display.Length > 0 ? Field(item, display[0]) : Convert.ToString(item));
                        for (int i = 1; i < display.Length; i++) node.Cells.Add(new Cell(Field(item, display[i])));
                        if (ValueMember.Length > 0) node.DataKey = TypeDescriptor.GetProperties(item)[ValueMember]?.GetValue(item);
                        target.Add(node);
                        DataNodeCreated?.Invoke(this, new DataNodeEventArgs(node));
                    }
                }
                ExpandAll();
                EndUpdate();
            }
        }

        static string Field(object item, string member) =>
            Convert.ToString(TypeDescriptor.GetProperties(item)[member.Trim()]?.GetValue(item));

        protected override void OnNodeMouseClick(TreeNodeMouseClickEventArgs e)
        {
            base.OnNodeMouseClick(e);
            if (e.Node is Node n) NodeClick?.Invoke(this, new TreeNodeMouseEventArgs(n));
        }

        protected override void OnNodeMouseDoubleClick(TreeNodeMouseClickEventArgs e)
        {
            base.OnNodeMouseDoubleClick(e);
            if (e.Node is Node n) NodeDoubleClick?.Invoke(this, new TreeNodeMouseEventArgs(n));
        }

        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>The nodes of a tree or of a node, over the TreeView's own collection.</summary>
    public class NodeCollection : IEnumerable<Node>
    {
        readonly TreeNodeCollection inner;
        readonly object owner;
        internal NodeCollection(TreeNodeCollection inner, object owner) { this.inner = inner; this.owner = owner; }

        public int Add(Node node) { int i = inner.Add(node); Attached(node); return i; }
        public void AddRange(Node[] nodes) { foreach (var n in nodes) Add(n); }
        public void Clear() { inner.Clear(); }

        /// <summary>The nodes named key, in this collection or (searchAllChildren) below it.</summary>
        public Node[] Find(string key, bool searchAllChildren) =>
            Array.ConvertAll(inner.Find(key, searchAllChildren), n => (Node)n);

        public IEnumerator<Node> GetEnumerator() { foreach (TreeNode n in inner) yield return (Node)n; }
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();

        void Attached(Node node)
        {
            var tree = owner as TreeView ?? (owner as Node)?.TreeView;
            if (tree != null && !tree.CheckBoxes && node.AnyCheckBox()) tree.CheckBoxes = true;
            // A node that is hidden when added is removed again at once, so it is no longer in the
            // collection when Add returns.
            if (!node.Visible) node.Remove();
        }
    }

    public class Node : TreeNode
    {
        ElementStyle style;
        bool checkBoxVisible, visible = true;
        object contextMenu;

        public Node() { Nodes = new NodeCollection(base.Nodes, this); Cells = new CellCollection(this); }
        internal Node(string text) : this() { Text = text; }

        public new NodeCollection Nodes { get; }
        public new Node Parent => base.Parent as Node;
        public CellCollection Cells { get; }
        public string TagString { get; set; } = "";
        public Image Image { get; set; }
        public string Tooltip { get { return ToolTipText; } set { ToolTipText = value; } }
        public eNodeExpandVisibility ExpandVisibility { get; set; }
        public bool HasChildNodes => base.Nodes.Count > 0;
        internal object DataKey;

        /// <summary>The text of the first cell; the node shows all its cells' texts.</summary>
        public new string Text { get { return Cells[0].Text; } set { Cells[0].Text = value; } }

        internal void ShowCells()
        {
            if (Cells == null) return;
            var parts = new List<string>();
            foreach (var c in Cells) if (!string.IsNullOrEmpty(c.Text) || parts.Count == 0) parts.Add(c.Text);
            base.Text = string.Join("  |  ", parts);
        }

        public ElementStyle Style
        {
            get { return style; }
            set
            {
                style = value;
                // Only the style's font and text color reach the node here; its other settings are
                // not applied.
                NodeFont = value?.Font;
                ForeColor = value == null ? Color.Empty : value.TextColor;
            }
        }

        public bool CheckBoxVisible
        {
            get { return checkBoxVisible; }
            // One node's checkbox turns on CheckBoxes for the whole TreeView, so every node then
            // shows one, unlike the real control, where only nodes with CheckBoxVisible set do.
            set { checkBoxVisible = value; if (value && TreeView != null) TreeView.CheckBoxes = true; }
        }

        /// <summary>A hidden node leaves the tree's display.</summary>
        public bool Visible
        {
            get { return visible; }
            // Hiding removes the node from its parent, and setting Visible back to true does not
            // put it back, unlike the real control, which keeps hidden nodes in their collection.
            set { visible = value; if (!value && (Parent != null || TreeView != null)) Remove(); }
        }

        /// <summary>A ContextMenuStrip or a ContextMenu.</summary>
        public new object ContextMenu
        {
            get { return contextMenu; }
            set
            {
                contextMenu = value;
                if (value is ContextMenuStrip s) ContextMenuStrip = s;
                else base.ContextMenu = value as ContextMenu;
            }
        }

        internal bool AnyCheckBox()
        {
            if (checkBoxVisible) return true;
            foreach (var n in Nodes) if (n.AnyCheckBox()) return true;
            return false;
        }
    }

    public class Cell
    {
        string text = "";
        internal Node Owner;
        public Cell(string text) { this.text = text ?? ""; }
        public string Text { get { return text; } set { text = value ?? ""; Owner?.ShowCells(); } }
        public ElementStyle StyleNormal { get; set; }
    }

    /// <summary>The cells of a node; the first is the node's own text.</summary>
    public class CellCollection : Collection<Cell>
    {
        readonly Node owner;
        internal CellCollection(Node owner) { this.owner = owner; Add(new Cell("")); }
        protected override void InsertItem(int index, Cell item) { item.Owner = owner; base.InsertItem(index, item); owner.ShowCells(); }
        protected override void SetItem(int index, Cell item) { item.Owner = owner; base.SetItem(index, item); owner.ShowCells(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); owner.ShowCells(); }
    }
}
