// Stand-in for DataDynamics ActiveReports 3 (ActiveReport3, sections, Label/TextBox, SqlDBDataSource) and DDCssLib,
// which cannot be had here. Written from the callers in 021 (AR_Report, AR_DataSource, CZ_frmARMaster, the
// RM_rptRetailBill_* layouts): Run reads the data source's rows and lays the sections out plainly on pages
// (report header once, the detail once per row, the report footer once), raising each section's Format event first;
// bound TextBoxes show their field through OutputFormat, and summary TextBoxes the running sum of their field.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Data.SqlClient;
using System.Drawing;
using System.Globalization;
using System.Xml;
using DataDynamics.ActiveReports.Document;

namespace DDCssLib
{
    /// <summary>A named style (CSS declarations), optionally based on another rule.</summary>
    public class StyleSheetRule
    {
        public StyleSheetRule(string css, string name) : this(css, name, null) { }

        public StyleSheetRule(string css, string name, string parent)
        {
            Css = css;
            Name = name;
            Parent = parent;
        }

        public string Css { get; }
        public string Name { get; }
        public string Parent { get; }
    }
}

namespace DataDynamics.ActiveReports
{
    public enum BorderLineStyle { None, Solid }
    public enum SummaryType { None, GrandTotal }
    public enum SummaryRunning { None, All }

    public class Border
    {
        public Color BottomColor { get; set; } = Color.Black;
        public BorderLineStyle BottomStyle { get; set; }
        public Color LeftColor { get; set; } = Color.Black;
        public BorderLineStyle LeftStyle { get; set; }
        public Color RightColor { get; set; } = Color.Black;
        public BorderLineStyle RightStyle { get; set; }
        public Color TopColor { get; set; } = Color.Black;
        public BorderLineStyle TopStyle { get; set; }
    }

    /// <summary>A control of a section; positions and sizes are in inches.</summary>
    public abstract class ARControl : ISupportInitialize
    {
        public string Name { get; set; }
        public float Left { get; set; }
        public float Top { get; set; }
        public float Width { get; set; }
        public float Height { get; set; }
        public string Style { get; set; } = "";
        public Border Border { get; } = new Border();

        public void BeginInit() { }
        public void EndInit() { }

        internal abstract string Render(DataRow row);
    }

    public class Label : ARControl
    {
        public string Text { get; set; } = "";
        public string HyperLink { get; set; }

        internal override string Render(DataRow row) { return Text; }
    }

    public class TextBox : ARControl
    {
        internal decimal Sum;

        public string Text { get; set; } = "";
        public string DataField { get; set; } = "";
        public string OutputFormat { get; set; }
        public SummaryType SummaryType { get; set; }
        /// <summary>
        /// SummaryRunning is kept but not read here. A summary TextBox always shows the sum of the
        /// rows read so far, so one in the report header shows zero and one in the detail shows a
        /// running total. ActiveReports honours this setting.
        /// </summary>
        public SummaryRunning SummaryRunning { get; set; }

        internal override string Render(DataRow row)
        {
            object value;
            if (SummaryType != SummaryType.None && !string.IsNullOrEmpty(DataField)) value = Sum;
            else if (string.IsNullOrEmpty(DataField) || row == null || !row.Table.Columns.Contains(DataField)) return Text;
            else value = row[DataField];
            var formattable = value as IFormattable;
            Text = formattable != null && !string.IsNullOrEmpty(OutputFormat) ? formattable.ToString(OutputFormat, CultureInfo.CurrentCulture) : Convert.ToString(value);
            return Text;
        }
    }

    public abstract class Section
    {
        public string Name { get; set; }
        public float Height { get; set; }
        public float ColumnSpacing { get; set; }
        public List<ARControl> Controls { get; } = new List<ARControl>();

        public event EventHandler Format;

        internal void OnFormat() { Format?.Invoke(this, EventArgs.Empty); }
    }

    public class ReportHeader : Section { }
    public class Detail : Section { }
    public class ReportFooter : Section { }

    public class Margins
    {
        public float Top { get; set; } = 1f;
        public float Bottom { get; set; } = 1f;
        public float Left { get; set; } = 1f;
        public float Right { get; set; } = 1f;
    }

    public class PageSettings
    {
        public enum PrinterCollate { Default, False, True, Collate = True }

        public PrinterCollate Collate { get; set; }
        public Margins Margins { get; } = new Margins();
        public PageOrientation Orientation { get; set; } = PageOrientation.Portrait;
        public float PaperHeight { get; set; } = 11f;
        public float PaperWidth { get; set; } = 8.5f;
    }

    public class ActiveReport3 : Component, ISupportInitialize
    {
        private string _license;

        public ActiveReport3()
        {
            Name = GetType().Name;
        }

        public string Name { get; set; }
        public object DataSource { get; set; }
        public bool MasterReport { get; set; }
        public float PrintWidth { get; set; } = 6.5f;
        public string ScriptLanguage { get; set; }
        public object UserData { get; set; }
        public PageSettings PageSettings { get; } = new PageSettings();
        public List<Section> Sections { get; } = new List<Section>();
        public List<DDCssLib.StyleSheetRule> StyleSheet { get; } = new List<DDCssLib.StyleSheetRule>();
        public global::DataDynamics.ActiveReports.Document.Document Document { get; } = new global::DataDynamics.ActiveReports.Document.Document("");

        public event EventHandler ReportStart;

        public void BeginInit() { }
        public void EndInit() { }

        /// <summary>Keeps the component key; the stand-in has no licensing of its own.</summary>
        public void SetLicense(string license) { _license = license; }

        /// <summary>
        /// Reads a saved layout (XML): each element whose Name attribute names a section or control of this report
        /// sets that object's properties from its other attributes of the same names.
        /// </summary>
        public void LoadLayout(string fileName)
        {
            var doc = new XmlDocument();
            doc.Load(fileName);
            foreach (XmlElement el in doc.SelectNodes("//*[@Name]"))
            {
                object target = Sections.Find(s => s.Name == el.GetAttribute("Name"));
                if (target == null)
                    foreach (Section s in Sections)
                        target = target ?? s.Controls.Find(c => c.Name == el.GetAttribute("Name"));
                // A section or control that the file names but the report lacks is skipped, and
                // nothing is created. ActiveReports builds the report's sections and controls from
                // the layout file itself.
                if (target == null) continue;
                foreach (XmlAttribute a in el.Attributes)
                {
                    PropertyDescriptor p = TypeDescriptor.GetProperties(target)[a.Name];
                    if (p != null && !p.IsReadOnly && a.Name != "Name")
                        p.SetValue(target, p.Converter.ConvertFromString(null, CultureInfo.InvariantCulture, a.Value));
                }
            }
        }

        /// <summary>Builds the document's pages from the data source's rows.</summary>
        public void Run(bool syncDocument)
        {
            // syncDocument is not read. Only ReportStart and the sections' Format events are
            // raised here, where ActiveReports also raises events such as ReportEnd, PageStart and
            // FetchData.
            ReportStart?.Invoke(this, EventArgs.Empty);
            DataTable table = Data();
            var layout = new PageLayout(this);
            foreach (Section s in Sections)
                foreach (TextBox t in s.Controls.FindAll(c => c is TextBox)) t.Sum = 0;

            DataRow first = table != null && table.Rows.Count > 0 ? table.Rows[0] : null;
            DataRow last = table != null && table.Rows.Count > 0 ? table.Rows[table.Rows.Count - 1] : null;
            foreach (Section s in Sections)
            {
                if (s is Detail)
                {
                    if (table == null) continue;
                    foreach (DataRow row in table.Rows)
                    {
                        AddToSums(row);
                        layout.Add(s, row);
                    }
                }
                else
                {
                    layout.Add(s, s is ReportFooter ? last : first);
                }
            }
            Document.Pages.Clear();
            Document.Pages.AddRange(layout.Pages);
            Document.PaperWidth = layout.PaperWidth;
            Document.PaperHeight = layout.PaperHeight;
        }

        private void AddToSums(DataRow row)
        {
            foreach (Section s in Sections)
                foreach (ARControl c in s.Controls)
                {
                    var t = c as TextBox;
                    if (t == null || t.SummaryType == SummaryType.None || !row.Table.Columns.Contains(t.DataField)) continue;
                    object v = row[t.DataField];
                    if (v != DBNull.Value) t.Sum += Convert.ToDecimal(v, CultureInfo.CurrentCulture);
                }
        }

        private DataTable Data()
        {
            var sql = DataSource as DataSources.SqlDBDataSource;
            if (sql != null) return sql.Fill();
            var view = DataSource as DataView;
            if (view != null) return view.ToTable();
            // Any other source, a DataSet included, gives no rows here, so only the non-detail
            // sections are laid out; ActiveReports also binds other kinds of source.
            return DataSource as DataTable;
        }

        /// <summary>The declarations of a style, over the "Normal" rule (and its parents).</summary>
        internal Dictionary<string, string> StyleOf(string css)
        {
            var values = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
            DDCssLib.StyleSheetRule rule = StyleSheet.Find(r => r.Name == "Normal");
            var chain = new List<string>();
            while (rule != null && chain.Count < 10)
            {
                chain.Insert(0, rule.Css);
                string parent = rule.Parent;
                rule = parent == null ? null : StyleSheet.Find(r => r.Name == parent);
            }
            chain.Add(css);
            foreach (string part in chain)
                foreach (string decl in (part ?? "").Split(';'))
                {
                    int colon = decl.IndexOf(':');
                    if (colon > 0) values[decl.Substring(0, colon).Trim()] = decl.Substring(colon + 1).Trim();
                }
            return values;
        }
    }

    /// <summary>Places section instances down the pages, starting a page when one does not fit.</summary>
    internal class PageLayout
    {
        private readonly ActiveReport3 _report;
        private readonly float _left, _top, _bottom;
        private Page _page;
        private float _y;

        public readonly List<Page> Pages = new List<Page>();
        public readonly float PaperWidth, PaperHeight;

        public PageLayout(ActiveReport3 report)
        {
            _report = report;
            PageSettings ps = report.PageSettings;
            bool landscape = ps.Orientation == PageOrientation.Landscape;
            PaperWidth = landscape ? ps.PaperHeight : ps.PaperWidth;
            PaperHeight = landscape ? ps.PaperWidth : ps.PaperHeight;
            _left = ps.Margins.Left;
            _top = ps.Margins.Top;
            _bottom = PaperHeight - ps.Margins.Bottom;
            NewPage();
        }

        private void NewPage()
        {
            _page = new Page();
            Pages.Add(_page);
            _y = _top;
        }

        public void Add(Section section, DataRow row)
        {
            section.OnFormat();
            if (_y + section.Height > _bottom && _y > _top) NewPage();
            foreach (ARControl c in section.Controls)
            {
                Dictionary<string, string> style = _report.StyleOf(c.Style);
                _page.Items.Add(new PageItem
                {
                    Bounds = new RectangleF(_left + c.Left, _y + c.Top, c.Width, c.Height),
                    Text = c.Render(row),
                    Font = FontOf(style),
                    Color = style.ContainsKey("color") ? ColorTranslator.FromHtml(style["color"]) : Color.Black,
                    Align = !style.ContainsKey("text-align") ? StringAlignment.Near
                        : style["text-align"] == "right" ? StringAlignment.Far
                        : style["text-align"] == "center" ? StringAlignment.Center : StringAlignment.Near,
                    Border = c.Border
                });
            }
            _y += section.Height;
        }

        /// <summary>
        /// Only font-family, font-size in points, bold weight, italic, underline, color and
        /// text-align are honoured here. Other declarations, such as background-color, have no
        /// effect, unlike in ActiveReports.
        /// </summary>
        private static Font FontOf(Dictionary<string, string> style)
        {
            float size = 10f;
            string s;
            if (style.TryGetValue("font-size", out s)) float.TryParse(s.Replace("pt", ""), NumberStyles.Float, CultureInfo.InvariantCulture, out size);
            FontStyle fs = FontStyle.Regular;
            if (style.TryGetValue("font-weight", out s) && s == "bold") fs |= FontStyle.Bold;
            if (style.TryGetValue("font-style", out s) && s == "italic") fs |= FontStyle.Italic;
            if (style.TryGetValue("text-decoration", out s) && s == "underline") fs |= FontStyle.Underline;
            string family = style.TryGetValue("font-family", out s) ? s : "Arial";
            return new Font(family, size > 0 ? size : 10f, fs, GraphicsUnit.Point);
        }
    }
}

namespace DataDynamics.ActiveReports.DataSources
{
    /// <summary>Rows of a SQL Server query (System.Data.SqlClient).</summary>
    public class SqlDBDataSource
    {
        public string ConnectionString { get; set; }
        public string SQL { get; set; }
        public int CommandTimeout { get; set; } = 30;

        internal DataTable Fill()
        {
            var table = new DataTable();
            using (var cn = new SqlConnection(ConnectionString))
            using (var cmd = new SqlCommand(SQL, cn) { CommandTimeout = CommandTimeout })
            using (var da = new SqlDataAdapter(cmd))
                da.Fill(table);
            return table;
        }
    }
}
