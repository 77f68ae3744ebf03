// Stand-in for the DevComponents DotNetBar parts that only the start page and single screens use
// (Metro tiles, SuperGrid, Schedule, the TreeGX diagram tree), and for the DotNetBar copy that old
// FastReport builds carry under FastReport.DevComponents. None of them can be had here. They are kept
// thin: tiles are clickable items on a flowing strip, the SuperGrid is a bound DataGridView, the
// calendar lists its appointments, and TreeGX is a TreeView.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevComponents.DotNetBar;

namespace DevComponents.DotNetBar.Metro
{
    public class MetroTileFrame : Component
    {
        public string Symbol { get; set; } = "";
        public float SymbolSize { get; set; }
        public Color SymbolColor { get; set; }
        public eMetroTileColor TileColor { get; set; }
        public ElementStyle TileStyle { get; } = new ElementStyle();
        public string TitleText { get; set; } = "";
        public Font TitleTextFont { get; set; }
        public Color TitleTextColor { get; set; }
        public ContentAlignment ImageTextAlignment { get; set; }
        public ContentAlignment TitleTextAlignment { get; set; }
        public Point ImageIndent { get; set; }
    }

    /// <summary>A tile: a large clickable button showing its title and text.</summary>
    public class MetroTileItem : BaseItem
    {
        public Collection<MetroTileFrame> Frames { get; } = new Collection<MetroTileFrame>();
        public int AutoRotateFramesInterval { get; set; }
        public eMetroTileColor TileColor { get; set; }
        public Size TileSize { get; set; } = new Size(150, 75);
        public ElementStyle TileStyle { get; } = new ElementStyle();
        public string TitleText { get; set; } = "";
        public Font TitleTextFont { get; set; }
        public Color TitleTextColor { get; set; }
        public ContentAlignment TitleTextAlignment { get; set; }
        public ContentAlignment ImageTextAlignment { get; set; }
        public Point ImageIndent { get; set; }
        public eNotificationMarkPosition NotificationMarkPosition { get; set; }
        public Point NotificationMarkOffset { get; set; }
        public int NotificationMarkSize { get; set; }

        internal override void SyncView()
        {
            base.SyncView();
            view.AutoSize = false;
            view.Size = TileSize;
            // The tile is always painted steel blue with white text whatever TileColor and
            // TileStyle hold, and TitleTextFont, the alignments and the notification mark are not
            // applied; in DotNetBar the tile's colour follows TileColor.
            view.BackColor = Color.SteelBlue;
            view.ForeColor = Color.White;
            // Only the first frame's title is used when TitleText is empty, and
            // AutoRotateFramesInterval is kept but never acted on, so frames do not rotate as they
            // do in DotNetBar.
            string title = TitleText.Length > 0 ? TitleText : Frames.Count > 0 ? Frames[0].TitleText : "";
            view.Text = title.Length > 0 && Text.Length > 0 ? title + Environment.NewLine + Text : title + Text;
        }
    }

    public class MetroTilePanel : ToolStrip, IItemHost
    {
        public MetroTilePanel()
        {
            GripStyle = ToolStripGripStyle.Hidden;
            LayoutStyle = ToolStripLayoutStyle.Flow;
            Items = new SubItemsCollection(null, this);
        }

        public new SubItemsCollection Items { get; }
        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public bool ContainerControlProcessDialogKey { get; set; }
        public bool DragDropSupport { get; set; }
        /// <summary>
        /// ItemSpacing, MultiLine and DragDropSupport are stored but change nothing here; the
        /// ToolStrip's own flow layout places the tiles.
        /// </summary>
        public int ItemSpacing { get; set; }
        public bool MultiLine { get; set; }
        public eDotNetBarStyle Style { get; set; }

        Control IItemHost.HostControl => this;
        void IItemHost.ItemsChanged() { ItemStrip.Fill(base.Items, Items, false); }
        void IItemHost.ItemClicked(BaseItem item) { }
    }
}

namespace DevComponents.DotNetBar.SuperGrid.Style
{
    /// <summary>A cell look; written through to the grid cell style it stands for, if any.</summary>
    public class CellVisualStyle
    {
        internal DataGridViewCellStyle Target;
        Font font;
        Color textColor;
        public Font Font { get { return font; } set { font = value; if (Target != null) Target.Font = value; } }
        public Color TextColor { get { return textColor; } set { textColor = value; if (Target != null) Target.ForeColor = value; } }
        public Alignment ImageAlignment { get; set; }
        public Tbool AllowWrap { get; set; }
    }

    public class CellVisualStyles
    {
        public CellVisualStyle Default { get; } = new CellVisualStyle();
    }

    public class FilterColorTable
    {
        public Color SysFunction { get; set; }
    }
}

namespace DevComponents.DotNetBar.SuperGrid
{
    using DevComponents.DotNetBar.SuperGrid.Style;

    public class GridTextBoxXEditControl { }
    public class GridDateTimeInputEditControl { }
    public class GridCheckBoxXEditControl { }

    public class GridColumn
    {
        public string Name { get; set; } = "";
        public string DataPropertyName { get; set; } = "";
        public string HeaderText { get; set; } = "";
        public bool ReadOnly { get; set; }
        public bool Visible { get; set; } = true;
        public int Width { get; set; } = 100;
        public bool AllowEdit { get; set; } = true;
        public Type EditorType { get; set; }
        public Type RenderType { get; set; }
        public CellVisualStyles CellStyles { get; } = new CellVisualStyles();
    }

    public class GridColumnCollection : Collection<GridColumn>
    {
        public GridColumn this[string name]
        {
            get { foreach (var c in this) if (c.Name == name) return c; return null; }
        }
    }

    public class GridCell
    {
        readonly DataGridViewCell cell;
        internal GridCell(DataGridViewCell cell)
        {
            this.cell = cell;
            CellStyles.Default.Target = cell.Style;
        }
        public object Value { get { return cell.Value; } set { cell.Value = value; } }
        public CellVisualStyles CellStyles { get; } = new CellVisualStyles();
    }

    public class GridRow
    {
        readonly DataGridViewRow row;
        internal GridRow(DataGridViewRow row) { this.row = row; }
        public GridCellCollection Cells => new GridCellCollection(row);
    }

    public class GridCellCollection : IEnumerable<GridCell>
    {
        readonly DataGridViewRow row;
        internal GridCellCollection(DataGridViewRow row) { this.row = row; }
        public GridCell this[string name] => new GridCell(row.Cells[name]);
        public IEnumerator<GridCell> GetEnumerator() { foreach (DataGridViewCell c in row.Cells) yield return new GridCell(c); }
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }

    public class GridRowCollection
    {
        readonly DataGridView grid;
        internal GridRowCollection(DataGridView grid) { this.grid = grid; }
        public void Clear() { if (grid.DataSource == null) grid.Rows.Clear(); }
    }

    public class GridColumnHeader { public int RowHeight { get; set; } }
    public class GridGroupByRow { public GroupBoxLayout GroupBoxLayout { get; set; } }
    public class GridTitle { public RowHeaderVisibility RowHeaderVisibility { get; set; } }

    public class DefaultVisualStyles
    {
        public CellVisualStyles CellStyles { get; } = new CellVisualStyles();
    }

    /// <summary>The grid's rows and columns; DataSource binds the DataGridView with the columns given.</summary>
    public class GridPanel
    {
        readonly DataGridView grid;
        object dataSource;

        internal GridPanel(DataGridView grid)
        {
            this.grid = grid;
            Rows = new GridRowCollection(grid);
            DefaultVisualStyles.CellStyles.Default.Target = grid.DefaultCellStyle;
        }

        public GridColumnCollection Columns { get; } = new GridColumnCollection();
        public GridRowCollection Rows { get; }
        public DefaultVisualStyles DefaultVisualStyles { get; } = new DefaultVisualStyles();
        public GridColumnHeader ColumnHeader { get; } = new GridColumnHeader();
        public GridGroupByRow GroupByRow { get; } = new GridGroupByRow();
        public GridTitle Title { get; } = new GridTitle();
        public bool AutoGenerateColumns { get; set; } = true;
        public bool AutoExpandSetGroup { get; set; }
        public bool MultiSelect { get { return grid.MultiSelect; } set { grid.MultiSelect = value; } }
        public bool ReadOnly { get { return grid.ReadOnly; } set { grid.ReadOnly = value; } }
        public bool ShowRowGridIndex { get; set; }
        public bool ShowTreeButtons { get; set; }
        public bool ShowTreeLines { get; set; }
        public ExpandButtonType ExpandButtonType { get; set; }

        /// <summary>Orders the rows by the column's values (groups stay together).</summary>
        public void SetGroup(GridColumn column) { GroupColumn = column; }
        internal GridColumn GroupColumn;

        public object DataSource
        {
            get { return dataSource; }
            set
            {
                dataSource = value;
                grid.DataSource = null;
                grid.Columns.Clear();
                grid.AutoGenerateColumns = AutoGenerateColumns;
                if (!AutoGenerateColumns)
                    foreach (var c in Columns)
                    {
                        DataGridViewColumn col = c.EditorType == typeof(GridCheckBoxXEditControl)
                            ? new DataGridViewCheckBoxColumn() : (DataGridViewColumn)new DataGridViewTextBoxColumn();
                        col.Name = c.Name;
                        col.DataPropertyName = c.DataPropertyName.Length > 0 ? c.DataPropertyName : c.Name;
                        col.HeaderText = c.HeaderText;
                        col.ReadOnly = c.ReadOnly || !c.AllowEdit;
                        col.Visible = c.Visible;
                        col.Width = c.Width;
                        if (c.CellStyles.Default.Font != null) col.DefaultCellStyle.Font = c.CellStyles.Default.Font;
                        if (c.CellStyles.Default.AllowWrap == Tbool.True) col.DefaultCellStyle.WrapMode = DataGridViewTriState.True;
                        grid.Columns.Add(col);
                    }
                grid.DataSource = value;
                if (GroupColumn != null && grid.Columns.Contains(GroupColumn.Name) && value != null)
                    grid.Sort(grid.Columns[GroupColumn.Name], ListSortDirection.Ascending);
            }
        }
    }

    /// <summary>
    /// These click arguments carry nothing, unlike SuperGrid's, which name the clicked cell;
    /// handlers here must read ActiveCell or ActiveRow instead.
    /// </summary>
    public class GridCellClickEventArgs : EventArgs { }
    public class GridCellDoubleClickEventArgs : EventArgs { }

    public class SuperGridControl : Control
    {
        readonly DataGridView grid = new DataGridView
        {
            Dock = DockStyle.Fill, AllowUserToAddRows = false, AllowUserToDeleteRows = false, RowHeadersVisible = false,
            SelectionMode = DataGridViewSelectionMode.FullRowSelect, BackgroundColor = SystemColors.Window
        };

        public SuperGridControl()
        {
            PrimaryGrid = new GridPanel(grid);
            Controls.Add(grid);
            grid.CellClick += (s, e) => { if (e.RowIndex >= 0 && e.ColumnIndex >= 0) CellClick?.Invoke(this, new GridCellClickEventArgs()); };
            grid.CellDoubleClick += (s, e) => { if (e.RowIndex >= 0 && e.ColumnIndex >= 0) CellDoubleClick?.Invoke(this, new GridCellDoubleClickEventArgs()); };
            grid.Click += (s, e) => OnClick(e);
        }

        public GridPanel PrimaryGrid { get; }
        public ExpandButtonType ExpandButtonType { get; set; }
        public FilterColorTable FilterExprColors { get; } = new FilterColorTable();
        public GridCell ActiveCell => grid.CurrentCell == null ? null : new GridCell(grid.CurrentCell);
        public GridRow ActiveRow => grid.CurrentRow == null ? null : new GridRow(grid.CurrentRow);

        public event EventHandler<GridCellClickEventArgs> CellClick;
        public event EventHandler<GridCellDoubleClickEventArgs> CellDoubleClick;
    }
}

namespace DevComponents.Schedule.Model
{
    public class Appointment
    {
        public const string CategoryRed = "Red", CategoryOrange = "Orange", CategoryBlue = "Blue",
            CategoryPurple = "Purple", CategoryYellow = "Yellow", CategoryGreen = "Green";
        public string Subject { get; set; } = "";
        public string Tooltip { get; set; } = "";
        public string CategoryColor { get; set; } = "";
        public object Tag { get; set; }
        public DateTime StartTime { get; set; }
        public DateTime EndTime { get; set; }
        public bool Locked { get; set; }
    }

    public class AppointmentCollection : Collection<Appointment>
    {
        internal event EventHandler Changed;
        protected override void InsertItem(int index, Appointment item) { base.InsertItem(index, item); Changed?.Invoke(this, EventArgs.Empty); }
        protected override void ClearItems() { base.ClearItems(); Changed?.Invoke(this, EventArgs.Empty); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); Changed?.Invoke(this, EventArgs.Empty); }
    }

    public class CalendarModel
    {
        public AppointmentCollection Appointments { get; } = new AppointmentCollection();
    }
}

namespace DevComponents.DotNetBar.Schedule
{
    using DevComponents.Schedule.Model;

    public class TimeIndicator
    {
        public Color BorderColor { get; set; }
        public object Tag { get; set; }
    }

    public class AppointmentView : Control
    {
        public AppointmentView(Appointment appointment) { Appointment = appointment; }
        public Appointment Appointment { get; }
    }

    /// <summary>Lists the model's appointments of the shown week, one line each.</summary>
    public class CalendarView : UserControl
    {
        CalendarModel model;

        public CalendarView()
        {
            var today = DateTime.Today;
            WeekViewStartDate = today.AddDays(-(int)today.DayOfWeek);
            WeekViewEndDate = WeekViewStartDate.AddDays(6);
            CalendarModel = new CalendarModel();
            BackColor = SystemColors.Window;
        }

        public CalendarModel CalendarModel
        {
            get { return model; }
            set { model = value; if (value != null) value.Appointments.Changed += delegate { Invalidate(); }; Invalidate(); }
        }
        public TimeIndicator TimeIndicator { get; } = new TimeIndicator();
        public DateTime WeekViewStartDate { get; set; }
        public DateTime WeekViewEndDate { get; set; }
        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public bool ContainerControlProcessDialogKey { get; set; }
        public bool Is24HourFormat { get; set; }
        public int MultiUserTabHeight { get; set; }
        public eCalendarView SelectedView { get; set; }
        public bool ShowOnlyWorkDayHours { get; set; }
        public int TimeSlotDuration { get; set; }
        public event EventHandler ItemClick;

        /// <summary>A click on an appointment's line raises ItemClick with that appointment's view as sender.</summary>
        protected override void OnMouseClick(MouseEventArgs e)
        {
            base.OnMouseClick(e);
            int line = (e.Y - 2) / (Font.Height + 2);
            if (model == null || line < 0 || line >= model.Appointments.Count) return;
            // The sender is a new AppointmentView made for the click and never added to any
            // control, not a view that is shown on the calendar as in DotNetBar.
            ItemClick?.Invoke(new AppointmentView(model.Appointments[line]), EventArgs.Empty);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (model == null) return;
            int y = 2, h = Font.Height + 2;
            // Every appointment in the model is listed, whatever WeekViewStartDate,
            // WeekViewEndDate, SelectedView or TimeSlotDuration hold, one text line each with no
            // scrolling; DotNetBar's CalendarView lays appointments out by day and time.
            foreach (var a in model.Appointments)
            {
                e.Graphics.DrawString(a.StartTime.ToString("g") + "  " + a.Subject, Font, SystemBrushes.ControlText, 4, y);
                y += h;
            }
        }
    }

    public class DateNavigator : Panel
    {
        public CalendarView CalendarView { get; set; }
        public Color CanvasColor { get; set; }
        public eDotNetBarStyle ColorSchemeStyle { get; set; }
        public Color DisabledBackColor { get; set; }
        public ItemStyle Style { get; } = new ItemStyle();
    }
}

namespace DevComponents.Tree
{
    public class ElementStyle : Component
    {
        public string Name { get; set; } = "";
        public Font Font { get; set; }
        public Color TextColor { get; set; }
        public Color BackColor { get; set; }
        public Color BackColor2 { get; set; }
        public int BackColorGradientAngle { get; set; }
        public eStyleBorderType BorderBottom { get; set; }
        public int BorderBottomWidth { get; set; }
        public eStyleBorderType BorderLeft { get; set; }
        public int BorderLeftWidth { get; set; }
        public eStyleBorderType BorderRight { get; set; }
        public int BorderRightWidth { get; set; }
        public eStyleBorderType BorderTop { get; set; }
        public int BorderTopWidth { get; set; }
        public eColorSchemePart BorderColorSchemePart { get; set; }
        public int CornerDiameter { get; set; }
        public eCornerType CornerType { get; set; }
        public int PaddingBottom { get; set; }
        public int PaddingLeft { get; set; }
        public int PaddingRight { get; set; }
        public int PaddingTop { get; set; }
    }

    public class NodeConnector : Component
    {
        public int LineWidth { get; set; }
    }

    public class Node : TreeNode
    {
        ElementStyle style;
        object contextMenu;
        /// <summary>
        /// Image and TagString are only stored: the TreeView node shows no picture, unlike a
        /// DotNetBar tree node, which draws its Image.
        /// </summary>
        public Image Image { get; set; }
        public string TagString { get; set; } = "";

        /// <summary>Its font and text colour are given to the node.</summary>
        public ElementStyle Style
        {
            get { return style; }
            set { style = value; NodeFont = value?.Font; ForeColor = value == null ? Color.Empty : value.TextColor; }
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
        public bool Expanded { get { return IsExpanded; } set { if (value) Expand(); else Collapse(); } }
        public void CollapseAll() { Collapse(false); }
    }

    /// <summary>The diagram tree, shown as a TreeView; Zoom scales its font.</summary>
    public class TreeGX : TreeView, ISupportInitialize
    {
        Font baseFont;
        double zoom = 1;

        public Collection<ElementStyle> Styles { get; } = new Collection<ElementStyle>();
        public eColorSchemeStyle ColorSchemeStyle { get; set; }
        public int CommandBackColorGradientAngle { get; set; }
        public eColorSchemePart CommandMouseOverBackColor2SchemePart { get; set; }
        public int CommandMouseOverBackColorGradientAngle { get; set; }
        public bool DragDropEnabled { get; set; }
        public eColorSchemePart ExpandLineColorSchemePart { get; set; }
        /// <summary>
        /// LayoutType, MapLayoutFlow and the connectors are kept but not applied; the nodes show as
        /// a plain indented TreeView rather than as a diagram.
        /// </summary>
        public eNodeLayout LayoutType { get; set; }
        public eMapFlow MapLayoutFlow { get; set; }
        public NodeConnector NodesConnector { get; set; }
        public NodeConnector RootConnector { get; set; }
        public ElementStyle NodeStyle { get; set; }
        public bool SuspendPaint { get; set; }
        public new Node SelectedNode { get { return base.SelectedNode as Node; } set { base.SelectedNode = value; } }

        public double Zoom
        {
            get { return zoom; }
            set
            {
                zoom = value;
                baseFont = baseFont ?? Font;
                Font = new Font(baseFont.FontFamily, (float)Math.Max(1, baseFont.Size * value), baseFont.Style);
            }
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}

namespace FastReport.DevComponents.DotNetBar
{
    public enum eCornerType { Square, Rounded }
    public enum eButtonColor { Office2007WithBackground }

    public class ButtonX : Button
    {
        public eButtonColor ColorTable { get; set; }
    }
}

namespace FastReport.DevComponents.DotNetBar.Controls
{
    public class FrElementStyle
    {
        public string Class { get; set; } = "";
        public eCornerType CornerType { get; set; }
    }

    public class TextBoxX : TextBox
    {
        public FrElementStyle Border { get; } = new FrElementStyle();
        public bool FocusHighlightEnabled { get; set; }
    }

    public class CheckBoxX : CheckBox
    {
        public FrElementStyle BackgroundStyle { get; } = new FrElementStyle();
        /// <summary>"Y" when checked, "N" when not.</summary>
        public object CheckValue { get { return Checked ? "Y" : "N"; } set { Checked = "Y".Equals(value) || true.Equals(value); } }
    }
}
