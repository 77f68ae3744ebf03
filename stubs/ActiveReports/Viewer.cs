// Stand-in for the ActiveReports 3 viewer control (DataDynamics.ActiveReports.Viewer, .Toolbar), which cannot be had
// here. It shows a Document's pages plainly (one page, all pages in a column, or a grid of pages) under a toolbar of
// its own: 1 contents, 2 print, 10/11/12/13 first/previous/next/last page, 19/20 zoom out/in. Every click raises
// ToolClick; the built-in tools then do their job.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;
using ARDocument = DataDynamics.ActiveReports.Document.Document;
using ARPage = DataDynamics.ActiveReports.Document.Page;
using ARToolbar = DataDynamics.ActiveReports.Toolbar.Toolbar;

namespace DataDynamics.ActiveReports.Toolbar
{
    public enum ColorTheme { Default, Office2007Blue }

    public class Tool
    {
        internal readonly ToolStripButton Button;

        internal Tool(int id, string caption)
        {
            Id = id;
            Button = new ToolStripButton(caption);
        }

        public int Id { get; }
        public string Caption { get { return Button.Text; } set { Button.Text = value; } }
        public bool Enabled { get { return Button.Enabled; } set { Button.Enabled = value; } }
        public bool Visible { get { return Button.Visible; } set { Button.Visible = value; } }
    }

    public class ToolsCollection : List<Tool>
    {
        public Tool ToolById(int id) { return Find(t => t.Id == id); }
    }

    public class Toolbar
    {
        internal readonly ToolStrip Strip = new ToolStrip();

        public ToolsCollection Tools { get; } = new ToolsCollection();
        public Font Font { get { return Strip.Font; } set { Strip.Font = value; } }
    }

    public class ToolClickEventArgs : EventArgs
    {
        public ToolClickEventArgs(Tool tool) { Tool = tool; }
        public Tool Tool { get; }
    }

    public delegate void ToolClickEventHandler(object sender, ToolClickEventArgs e);
}

namespace DataDynamics.ActiveReports.Viewer
{
    using DataDynamics.ActiveReports.Toolbar;

    public enum ViewType { Normal, Continuous, MultiplePage }

    public class TableOfContents
    {
        internal readonly ListBox List = new ListBox { Dock = DockStyle.Left, Width = 200, Visible = false, IntegralHeight = false };

        public string Text { get; set; }
        public int Width { get { return List.Width; } set { List.Width = value; } }
    }

    /// <summary>Which pages show, and how.</summary>
    public class ReportViewer
    {
        private readonly Viewer _owner;
        private int _currentPage, _cols = 1, _rows = 1;
        private ViewType _viewType;

        internal ReportViewer(Viewer owner) { _owner = owner; }

        public int CurrentPage { get { return _currentPage; } set { _currentPage = value; _owner.Relayout(); } }
        public int MultiplePageCols { get { return _cols; } set { _cols = Math.Max(1, value); _owner.Relayout(); } }
        public int MultiplePageRows { get { return _rows; } set { _rows = Math.Max(1, value); _owner.Relayout(); } }
        public ViewType ViewType { get { return _viewType; } set { _viewType = value; _owner.Relayout(); } }
    }

    public class Viewer : UserControl
    {
        private const float Gap = 0.2f;
        private readonly Panel _scroll = new Panel { Dock = DockStyle.Fill, AutoScroll = true, BackColor = Color.DarkGray };
        private readonly PageCanvas _canvas;
        private ARDocument _document;
        private float _zoom = 1f;

        public Viewer()
        {
            _canvas = new PageCanvas(this);
            ReportViewer = new ReportViewer(this);
            Toolbar = new ARToolbar();
            // Only these eight tools exist, so ToolById gives null for any other id. The
            // ActiveReports toolbar carries more tools, such as find and copy.
            foreach (var t in new[] { new Tool(1, "Contents"), new Tool(2, "Print"), new Tool(10, "|<"), new Tool(11, "<"),
                                      new Tool(12, ">"), new Tool(13, ">|"), new Tool(19, "Zoom -"), new Tool(20, "Zoom +") })
            {
                Toolbar.Tools.Add(t);
                Toolbar.Strip.Items.Add(t.Button);
                t.Button.Click += (s, e) => Click(t);
            }
            TableOfContents.List.SelectedIndexChanged += (s, e) =>
            {
                if (TableOfContents.List.SelectedIndex >= 0) ReportViewer.CurrentPage = TableOfContents.List.SelectedIndex + 1;
            };
            _scroll.Controls.Add(_canvas);
            Controls.Add(_scroll);
            Controls.Add(TableOfContents.List);
            Controls.Add(Toolbar.Strip);
        }

        /// <summary>
        /// ColorTheme is kept but does not change the toolbar's look here, unlike ActiveReports.
        /// </summary>
        public ColorTheme ColorTheme { get; set; }
        public int TabTitleLength { get; set; }
        public ReportViewer ReportViewer { get; }
        public TableOfContents TableOfContents { get; } = new TableOfContents();
        public ARToolbar Toolbar { get; }

        public ARDocument Document
        {
            get { return _document; }
            set
            {
                _document = value;
                TableOfContents.List.Items.Clear();
                if (value != null)
                    for (int i = 1; i <= value.Pages.Count; i++) TableOfContents.List.Items.Add("Page " + i);
                ReportViewer.CurrentPage = value != null && value.Pages.Count > 0 ? 1 : 0;
            }
        }

        public event ToolClickEventHandler ToolClick;

        private int PageCount { get { return _document == null ? 0 : _document.Pages.Count; } }

        private void Click(Tool tool)
        {
            ToolClick?.Invoke(this, new ToolClickEventArgs(tool));
            int page = ReportViewer.CurrentPage;
            switch (tool.Id)
            {
                case 1: TableOfContents.List.Visible = !TableOfContents.List.Visible; break;
                case 2: if (_document != null) _document.Print(true, true, false); break;
                case 10: if (PageCount > 0) ReportViewer.CurrentPage = 1; break;
                case 11: if (page > 1) ReportViewer.CurrentPage = page - 1; break;
                case 12: if (page < PageCount) ReportViewer.CurrentPage = page + 1; break;
                case 13: if (PageCount > 0) ReportViewer.CurrentPage = PageCount; break;
                case 19: _zoom = Math.Max(0.25f, _zoom / 1.25f); Relayout(); break;
                case 20: _zoom = Math.Min(4f, _zoom * 1.25f); Relayout(); break;
            }
        }

        /// <summary>The pages on view, with their top left corners in inches.</summary>
        internal List<KeyValuePair<ARPage, PointF>> Visible()
        {
            var list = new List<KeyValuePair<ARPage, PointF>>();
            if (PageCount == 0) return list;
            float w = _document.PaperWidth + Gap, h = _document.PaperHeight + Gap;
            int current = Math.Max(1, Math.Min(PageCount, ReportViewer.CurrentPage));
            switch (ReportViewer.ViewType)
            {
                case ViewType.Continuous:
                    for (int i = 0; i < PageCount; i++) list.Add(new KeyValuePair<ARPage, PointF>(_document.Pages[i], new PointF(Gap, Gap + i * h)));
                    break;
                case ViewType.MultiplePage:
                    int n = ReportViewer.MultiplePageCols * ReportViewer.MultiplePageRows;
                    for (int i = 0; i < n && current - 1 + i < PageCount; i++)
                        list.Add(new KeyValuePair<ARPage, PointF>(_document.Pages[current - 1 + i],
                            new PointF(Gap + (i % ReportViewer.MultiplePageCols) * w, Gap + (i / ReportViewer.MultiplePageCols) * h)));
                    break;
                default:
                    list.Add(new KeyValuePair<ARPage, PointF>(_document.Pages[current - 1], new PointF(Gap, Gap)));
                    break;
            }
            return list;
        }

        internal float Zoom { get { return _zoom; } }

        internal void Relayout()
        {
            float right = 0, bottom = 0;
            if (_document != null)
                foreach (var p in Visible())
                {
                    right = Math.Max(right, p.Value.X + _document.PaperWidth + Gap);
                    bottom = Math.Max(bottom, p.Value.Y + _document.PaperHeight + Gap);
                }
            using (Graphics g = CreateGraphics())
                _canvas.Size = new Size((int)(right * g.DpiX * _zoom), (int)(bottom * g.DpiY * _zoom));
            _scroll.AutoScrollPosition = Point.Empty;
            _canvas.Invalidate();
        }

        private class PageCanvas : Control
        {
            private readonly Viewer _viewer;

            public PageCanvas(Viewer viewer)
            {
                _viewer = viewer;
                DoubleBuffered = true;
                BackColor = Color.DarkGray;
            }

            protected override void OnPaint(PaintEventArgs e)
            {
                base.OnPaint(e);
                if (_viewer._document == null) return;
                float perInch = e.Graphics.DpiX * _viewer.Zoom;
                foreach (var p in _viewer.Visible())
                {
                    e.Graphics.FillRectangle(Brushes.White, p.Value.X * perInch, p.Value.Y * perInch,
                                             _viewer._document.PaperWidth * perInch, _viewer._document.PaperHeight * perInch);
                    p.Key.Draw(e.Graphics, p.Value, perInch, _viewer.Zoom);
                }
            }
        }
    }
}
