// Stand-in for the chart control of System.Windows.Forms.DataVisualization, whose Mono build is a skeleton (BeginInit,
// EndInit, DataBind ... throw NotImplementedException). The members the files use; a chart draws the table it is bound
// to (DataSource) as a pie or as columns, one value per row: XValueMember names the label column, YValueMembers the
// value column of each series.
using System.Collections;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Reflection;

// The version of the framework assembly, so that the build takes this one for the reference.
[assembly: AssemblyVersion("4.0.0.0")]

namespace System.Windows.Forms.DataVisualization.Charting
{
    /// <summary>
    /// Only four of the real enum's chart types are declared here.
    /// </summary>
    public enum SeriesChartType { Column, Bar, Line, Pie }
    public enum Docking { Top, Right, Bottom, Left }
    public enum LegendStyle { Column, Row, Table }

    [Flags]
    public enum LabelAutoFitStyles
    {
        None = 0, IncreaseFont = 1, DecreaseFont = 2, StaggeredLabels = 4, LabelsAngleStep30 = 8,
        LabelsAngleStep45 = 16, LabelsAngleStep90 = 32, WordWrap = 64
    }

    public class Grid { public bool Enabled { get; set; } = true; }
    public class LabelStyle { public int Angle { get; set; } }

    public class Axis
    {
        public double Crossing { get; set; }
        public bool IsLabelAutoFit { get; set; } = true;
        public int LabelAutoFitMaxFontSize { get; set; } = 10;
        public LabelAutoFitStyles LabelAutoFitStyle { get; set; }
        public LabelStyle LabelStyle { get; } = new LabelStyle();
        public Grid MajorGrid { get; } = new Grid();
    }

    public class ChartArea
    {
        public string Name { get; set; } = "";
        public Color BackColor { get; set; }
        public Axis AxisX { get; } = new Axis();
        public Axis AxisY { get; } = new Axis();
    }

    public class Legend
    {
        public string Name { get; set; } = "";
        public int AutoFitMinFontSize { get; set; }
        public Docking Docking { get; set; } = Docking.Right;
        public Font Font { get; set; }
        public bool IsTextAutoFit { get; set; }
        public int ItemColumnSpacing { get; set; }
        public LegendStyle LegendStyle { get; set; }
        public float MaximumAutoSize { get; set; }
        public int TextWrapThreshold { get; set; }
        public Font TitleFont { get; set; }
    }

    public class Series
    {
        public string Name { get; set; } = "";
        public string ChartArea { get; set; } = "";
        public SeriesChartType ChartType { get; set; }
        public Color Color { get; set; }
        public Font Font { get; set; }
        public bool IsValueShownAsLabel { get; set; }
        public string Legend { get; set; } = "";
        public string LegendText { get; set; } = "";
        public string XValueMember { get; set; } = "";
        public string YValueMembers { get; set; } = "";
        public string ToolTip { get; set; } = "";
    }

    public class ChartAreaCollection : Collection<ChartArea> { }
    public class LegendCollection : Collection<Legend> { }
    public class SeriesCollection : Collection<Series> { }

    public class Chart : Control, ISupportInitialize
    {
        static readonly Color[] Palette = { Color.SteelBlue, Color.Orange, Color.SeaGreen, Color.IndianRed, Color.MediumPurple, Color.Goldenrod, Color.CadetBlue, Color.Gray };
        object dataSource;

        public Chart()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.UserPaint, true);
            BackColor = SystemColors.Window;
        }

        /// <summary>
        /// These are plain collections with no string indexer and no Add(string), unlike the real
        /// chart's named-element collections, so series, areas and legends can be reached only by
        /// index here.
        /// </summary>
        public ChartAreaCollection ChartAreas { get; } = new ChartAreaCollection();
        public LegendCollection Legends { get; } = new LegendCollection();
        public SeriesCollection Series { get; } = new SeriesCollection();
        public object DataSource { get { return dataSource; } set { dataSource = value; Invalidate(); } }

        public void BeginInit() { }
        public void EndInit() { }

        static string Field(object row, string member) =>
            member.Length == 0 ? "" : Convert.ToString(TypeDescriptor.GetProperties(row)[member.Trim()]?.GetValue(row));

        static double Number(object row, string member)
        {
            double d;
            return double.TryParse(Field(row, member), out d) ? d : 0;
        }

        /// <summary>
        /// Only a pie type on the first series is drawn as a pie, with that series alone and its
        /// labels in a row along the bottom. Every other type, Bar and Line included, is drawn as
        /// vertical columns. Chart areas, legends, value labels, tooltips and axis settings are
        /// ignored, unlike the real control, which draws each series in its own type.
        /// </summary>
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var rows = dataSource == null ? null : ListBindingHelper.GetList(dataSource) as IList;
            if (rows == null || rows.Count == 0 || Series.Count == 0) return;
            var g = e.Graphics;
            var font = Font;
            var area = new Rectangle(10, 10, Math.Max(1, Width - 20), Math.Max(1, Height - 40 - font.Height * 2));
            if (Series[0].ChartType == SeriesChartType.Pie)
            {
                var s = Series[0];
                double total = 0;
                foreach (var r in rows) total += Math.Max(0, Number(r, s.YValueMembers));
                int d = Math.Min(area.Width, area.Height);
                var pie = new Rectangle(area.X + (area.Width - d) / 2, area.Y, d, d);
                float start = 0;
                int i = 0, lx = 10;
                foreach (var r in rows)
                {
                    double v = Math.Max(0, Number(r, s.YValueMembers));
                    float sweep = total > 0 ? (float)(v / total * 360) : 0;
                    using (var b = new SolidBrush(Palette[i % Palette.Length]))
                    {
                        if (sweep > 0) g.FillPie(b, pie, start, sweep);
                        g.FillRectangle(b, lx, Height - font.Height - 6, 10, 10);
                    }
                    string text = Field(r, s.XValueMember) + " (" + v + ")";
                    g.DrawString(text, font, SystemBrushes.ControlText, lx + 12, Height - font.Height - 8);
                    lx += 20 + (int)g.MeasureString(text, font).Width;
                    start += sweep;
                    i++;
                }
                return;
            }
            double max = 0;
            foreach (var s in Series) foreach (var r in rows) max = Math.Max(max, Number(r, s.YValueMembers));
            if (max <= 0) max = 1;
            int groupWidth = area.Width / rows.Count, barWidth = Math.Max(1, (groupWidth - 6) / Series.Count);
            g.DrawLine(SystemPens.ControlText, area.Left, area.Bottom, area.Right, area.Bottom);
            for (int r = 0; r < rows.Count; r++)
            {
                for (int k = 0; k < Series.Count; k++)
                {
                    var s = Series[k];
                    int h = (int)(Number(rows[r], s.YValueMembers) / max * area.Height);
                    var c = s.Color.IsEmpty ? Palette[k % Palette.Length] : s.Color;
                    using (var b = new SolidBrush(c)) g.FillRectangle(b, area.Left + r * groupWidth + 3 + k * barWidth, area.Bottom - h, barWidth, h);
                }
                g.DrawString(Field(rows[r], Series[0].XValueMember), font, SystemBrushes.ControlText, area.Left + r * groupWidth + 3, area.Bottom + 2);
            }
        }
    }
}
