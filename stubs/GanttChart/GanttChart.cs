// Stand-in for Braincase.GanttChart (the project's modified fork of the Gantt chart control), which cannot be had here.
// Written from the callers (ScheduleTask.vb, PM_frmSchedulePMF/PMM, SI_frmMasterPlanMachine): a ProjectManager holds
// tasks as day offsets from its Start, and the Chart draws them plainly: a row per task, a bar from its start for its
// duration in its ColorTask brush, the completed part darker, group tasks as a dark bar over their members' span.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;

namespace Braincase.GanttChart
{
    public enum TimeScale { Day }

    public enum TimeScaleDisplay { Day, DayOfMonth }

    public class Task
    {
        public string Name { get; set; }
        public string Text { get; set; }
        public string TransID { get; set; }
        public string MRowID { get; set; }
        public string RowID { get; set; }
        public Brush ColorTask { get; set; }
        public DateTime Date1 { get; set; }
        public DateTime Date2 { get; set; }

        internal long Start;
        internal long Duration;
        internal float Complete;
        internal Task Parent;
        internal readonly List<Task> Members = new List<Task>();

        public override string ToString() { return Text ?? Name; }
    }

    public class ProjectManager
    {
        private readonly List<Task> _tasks = new List<Task>();

        public DateTime Start { get; set; } = DateTime.Today;
        // Today as a day count from Start; -1 when the caller leaves it unset.
        public long Now { get; set; } = -1;
        public TimeScale TimeScale { get; set; }

        internal IList<Task> Tasks { get { return _tasks; } }

        public void Add(Task task)
        {
            if (!_tasks.Contains(task)) _tasks.Add(task);
        }

        public void SetStart(Task task, long start) { task.Start = start; }

        public void SetDuration(Task task, long duration) { task.Duration = Math.Max(0, duration); }

        public void SetComplete(Task task, float complete) { task.Complete = Math.Max(0f, Math.Min(1f, complete)); }

        public void Group(Task group, Task member)
        {
            if (group == null || member == null || group == member) return;
            if (member.Parent != null) member.Parent.Members.Remove(member);
            member.Parent = group;
            group.Members.Add(member);
        }

        // A group spans its own days and all its members' days.
        internal void Span(Task task, out long start, out long end)
        {
            start = task.Start;
            end = task.Start + task.Duration;
            foreach (Task m in task.Members)
            {
                long s, e;
                Span(m, out s, out e);
                start = Math.Min(start, s);
                end = Math.Max(end, e);
            }
        }

        // Tasks in display order: each group followed by its members, with their depth.
        internal List<KeyValuePair<Task, int>> Rows()
        {
            var rows = new List<KeyValuePair<Task, int>>();
            foreach (Task t in _tasks)
                if (t.Parent == null || !_tasks.Contains(t.Parent)) AddRows(rows, t, 0);
            return rows;
        }

        private static void AddRows(List<KeyValuePair<Task, int>> rows, Task task, int depth)
        {
            rows.Add(new KeyValuePair<Task, int>(task, depth));
            foreach (Task m in task.Members) AddRows(rows, m, depth + 1);
        }
    }

    public class Chart : UserControl
    {
        private const int RowHeight = 22;
        private const int HeaderHeight = 40;
        private const int LabelWidth = 220;
        private ProjectManager _project;
        private List<KeyValuePair<Task, int>> _rows = new List<KeyValuePair<Task, int>>();
        private long _firstDay;
        private long _lastDay;

        public Chart()
        {
            DoubleBuffered = true;
            AutoScroll = true;
            BackColor = Color.White;
        }

        /// <summary>
        /// This value is stored but never read, so the user cannot drag bars in this stub; the
        /// Braincase chart lets the user drag tasks when it is true.
        /// </summary>
        public bool AllowTaskDragDrop { get; set; }
        public bool ShowRelations { get; set; }
        public string FullDateStringFormat { get; set; }
        public TimeScaleDisplay TimeScaleDisplay { get; set; }

        private int DayWidth { get { return TimeScaleDisplay == TimeScaleDisplay.Day ? 44 : 24; } }

        public void Init(ProjectManager project)
        {
            _project = project;
            _rows = project == null ? new List<KeyValuePair<Task, int>>() : project.Rows();
            _firstDay = 0;
            _lastDay = 31;
            foreach (var row in _rows)
            {
                long s, e;
                project.Span(row.Key, out s, out e);
                _firstDay = Math.Min(_firstDay, s);
                _lastDay = Math.Max(_lastDay, e + 1);
            }
            AutoScrollMinSize = new Size(LabelWidth + (int)(_lastDay - _firstDay) * DayWidth,
                                         HeaderHeight + _rows.Count * RowHeight);
            Invalidate();
        }

        public void ScrollTo(DateTime date)
        {
            if (_project == null) return;
            long day = (long)(date.Date - _project.Start.Date).TotalDays;
            int x = (int)(day - _firstDay) * DayWidth;
            AutoScrollPosition = new Point(Math.Max(0, x), -AutoScrollPosition.Y);
            Invalidate();
        }

        private int DayX(long day) { return LabelWidth + AutoScrollPosition.X + (int)(day - _firstDay) * DayWidth; }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            Graphics g = e.Graphics;
            if (_project == null) return;
            int dy = AutoScrollPosition.Y;
            int days = (int)(_lastDay - _firstDay);

            using (var gridPen = new Pen(Color.Gainsboro))
            using (var weekend = new SolidBrush(Color.FromArgb(245, 245, 245)))
            using (var defaultBar = new SolidBrush(Color.SteelBlue))
            using (var doneBrush = new SolidBrush(Color.FromArgb(90, 0, 0, 0)))
            using (var groupBrush = new SolidBrush(Color.DimGray))
            {
                // day columns
                for (int i = 0; i < days; i++)
                {
                    DateTime d = _project.Start.AddDays(_firstDay + i);
                    int x = DayX(_firstDay + i);
                    if (d.DayOfWeek == DayOfWeek.Sunday) g.FillRectangle(weekend, x, HeaderHeight, DayWidth, Height);
                    g.DrawLine(gridPen, x, HeaderHeight, x, Height);
                }

                // bars
                for (int r = 0; r < _rows.Count; r++)
                {
                    Task t = _rows[r].Key;
                    int y = HeaderHeight + dy + r * RowHeight;
                    if (y + RowHeight < HeaderHeight || y > Height) continue;
                    g.DrawLine(gridPen, LabelWidth, y + RowHeight - 1, Width, y + RowHeight - 1);
                    if (t.Members.Count > 0)
                    {
                        long s, en;
                        _project.Span(t, out s, out en);
                        int gx = DayX(s);
                        int gw = Math.Max(3, (int)(en - s) * DayWidth);
                        g.FillRectangle(groupBrush, gx, y + 6, gw, 7);
                        g.FillPolygon(groupBrush, new[] { new Point(gx, y + 13), new Point(gx + 6, y + 13), new Point(gx, y + 18) });
                        g.FillPolygon(groupBrush, new[] { new Point(gx + gw, y + 13), new Point(gx + gw - 6, y + 13), new Point(gx + gw, y + 18) });
                    }
                    else
                    {
                        int bx = DayX(t.Start);
                        int bw = Math.Max(3, (int)t.Duration * DayWidth);
                        var bar = new Rectangle(bx, y + 4, bw, RowHeight - 8);
                        g.FillRectangle(t.ColorTask ?? defaultBar, bar);
                        if (t.Complete > 0) g.FillRectangle(doneBrush, bx, y + RowHeight / 2 - 2, (int)(bw * t.Complete), 4);
                        g.DrawRectangle(Pens.DimGray, bar);
                    }
                    // In this stub, ShowRelations draws a connector from the group's start down to
                    // each member's bar. Braincase draws relation lines for the dependencies made
                    // with ProjectManager.Relate, which this ProjectManager does not have.
                    if (ShowRelations && t.Parent != null)
                    {
                        int pr = _rows.FindIndex(k => k.Key == t.Parent);
                        if (pr >= 0)
                        {
                            int px = DayX(t.Parent.Start) - 4;
                            g.DrawLines(Pens.Gray, new[] { new Point(px, HeaderHeight + dy + pr * RowHeight + RowHeight / 2),
                                new Point(px, y + RowHeight / 2), new Point(DayX(t.Start), y + RowHeight / 2) });
                        }
                    }
                }

                // today
                if (_project.Now >= 0)
                {
                    int nx = DayX(_project.Now);
                    g.DrawLine(Pens.Red, nx, HeaderHeight, nx, Height);
                }

                // header (fixed vertically)
                g.FillRectangle(SystemBrushes.Control, 0, 0, Width, HeaderHeight);
                for (int i = 0; i < days; i++)
                {
                    DateTime d = _project.Start.AddDays(_firstDay + i);
                    int x = DayX(_firstDay + i);
                    if (x + DayWidth < LabelWidth || x > Width) continue;
                    if (i == 0 || d.Day == 1)
                        g.DrawString(d.ToString(string.IsNullOrEmpty(FullDateStringFormat) ? "MMMM yyyy" : FullDateStringFormat), Font, Brushes.Black, Math.Max(x, LabelWidth) + 2, 3);
                    string label = TimeScaleDisplay == TimeScaleDisplay.Day ? d.ToString("dd/MM") : d.Day.ToString();
                    g.DrawLine(Pens.Gray, x, HeaderHeight / 2, x, HeaderHeight);
                    g.DrawString(label, Font, Brushes.Black, x + 2, HeaderHeight / 2 + 3);
                }
                g.DrawLine(Pens.Gray, 0, HeaderHeight - 1, Width, HeaderHeight - 1);

                // task names (fixed horizontally)
                g.FillRectangle(SystemBrushes.Window, 0, HeaderHeight, LabelWidth, Height);
                for (int r = 0; r < _rows.Count; r++)
                {
                    int y = HeaderHeight + dy + r * RowHeight;
                    if (y + RowHeight < HeaderHeight || y > Height) continue;
                    Task t = _rows[r].Key;
                    var rect = new RectangleF(4 + _rows[r].Value * 14, y + 4, LabelWidth - 8 - _rows[r].Value * 14, RowHeight - 4);
                    using (var f = t.Members.Count > 0 ? new Font(Font, FontStyle.Bold) : new Font(Font, FontStyle.Regular))
                        g.DrawString(t.Text ?? t.Name ?? "", f, Brushes.Black, rect);
                }
                g.DrawLine(Pens.Gray, LabelWidth - 1, 0, LabelWidth - 1, Height);
                g.FillRectangle(SystemBrushes.Control, 0, 0, LabelWidth - 1, HeaderHeight - 1);
            }
        }

        protected override void OnScroll(ScrollEventArgs se)
        {
            base.OnScroll(se);
            Invalidate();
        }
    }
}
