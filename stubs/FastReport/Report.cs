// Stand-in for the FastReport .NET report engine (WinForms edition), which cannot be had here.
// Written from its callers (011 AP_Menu.vb PrintFR, LangFR.vb): a Report loads a .frx layout (XML) for its objects,
// data sources and parameters, takes DataTables and parameter values, and Prepare makes a plain prepared report:
// the layout's texts with [Parameter] values filled in, the parameters, and every registered table in full.
// A PreviewControl shows that; PDFExport writes it to a PDF file. No bands are laid out as the real engine would.
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using System.Xml;
using FastReport.Data;
using FastReport.Export;
using FastReport.Format;
using FastReport.Preview;

namespace FastReport
{
    public enum AutoShrinkMode { None, FontSize, FontWidth }

    public class Border
    {
        public Color Color { get; set; } = Color.Black;
    }

    /// <summary>A named object of the report layout, holding its child objects.</summary>
    public class Base : System.ComponentModel.Component
    {
        internal readonly List<Base> Children = new List<Base>();
        internal string ElementName;
        // Set for objects inside a band bound to a data source: their text repeats per row.
        internal bool InDataBand;

        public string Name { get; set; } = "";
        public virtual string BaseName { get { return ElementName ?? GetType().Name; } }
        public float Left { get; set; }
        public float Top { get; set; }
        public float Width { get; set; }
        public float Height { get; set; }
        public bool Visible { get; set; } = true;

        /// <summary>Every object below this one, depth first.</summary>
        public List<Base> AllObjects
        {
            get
            {
                var all = new List<Base>();
                Collect(this, all);
                return all;
            }
        }

        private static void Collect(Base parent, List<Base> all)
        {
            foreach (Base child in parent.Children)
            {
                all.Add(child);
                Collect(child, all);
            }
        }
    }

    /// <summary>A layout object the callers do not name (lines, shapes, bands, pages ...).</summary>
    public class ReportComponentBase : Base
    {
        public Border Border { get; } = new Border();
    }

    public class ReportTitleBand : ReportComponentBase
    {
        public override string BaseName { get { return "ReportTitle"; } }
    }

    public class TextObject : ReportComponentBase
    {
        internal bool IsCell;

        public override string BaseName { get { return IsCell ? "Cell" : "Text"; } }
        public string Text { get; set; } = "";
        public Font Font { get; set; } = new Font("Arial", 10f);
        public Color TextColor { get; set; } = Color.Black;
        public FormatBase Format { get; set; } = new FormatBase();
        public string HideValue { get; set; } = "";
        public AutoShrinkMode AutoShrink { get; set; }
    }

    public class PictureObject : ReportComponentBase
    {
        public override string BaseName { get { return "Picture"; } }
        public Image Image { get; set; }
        public PictureBoxSizeMode SizeMode { get; set; }
    }

    public class Dictionary
    {
        public List<DataConnectionBase> Connections { get; } = new List<DataConnectionBase>();
        internal readonly List<DataSourceBase> DataSources = new List<DataSourceBase>();

        public DataSourceBase FindByAlias(string alias)
        {
            return DataSources.Find(d => string.Equals(d.Alias, alias, StringComparison.OrdinalIgnoreCase));
        }
    }

    /// <summary>What Prepare produced: the lines a preview or an export shows.</summary>
    internal class PreparedReport
    {
        public string Title = "";
        public readonly List<string> Texts = new List<string>();
        public readonly List<KeyValuePair<string, object>> Parameters = new List<KeyValuePair<string, object>>();
        public readonly List<KeyValuePair<string, DataTable>> Tables = new List<KeyValuePair<string, DataTable>>();
    }

    public class Report : Base
    {
        private readonly List<KeyValuePair<string, object>> _parameters = new List<KeyValuePair<string, object>>();
        internal PreparedReport Prepared;

        public Report() { Name = "Report"; }

        public override string BaseName { get { return "Report"; } }
        public Dictionary Dictionary { get; private set; } = new Dictionary();
        public bool IsRunning { get; private set; }
        public PreviewControl Preview { get; set; }

        public void SetName(string name) { Name = name; }

        /// <summary>Reads a .frx layout: the Dictionary's connections, data sources and parameters, and the pages' objects.</summary>
        public void Load(string fileName)
        {
            var doc = new XmlDocument();
            doc.Load(fileName);
            Children.Clear();
            Dictionary = new Dictionary();
            _parameters.Clear();
            Prepared = null;
            // The ScriptText element is dropped, so no script in the layout ever runs; FastReport
            // compiles that script and runs its event handlers while the report is prepared.
            foreach (XmlNode node in doc.DocumentElement.ChildNodes)
            {
                var el = node as XmlElement;
                if (el == null) continue;
                if (el.Name == "Dictionary") LoadDictionary(el);
                else if (el.Name != "ScriptText") Children.Add(LoadObject(el, false));
            }
        }

        private void LoadDictionary(XmlElement dict)
        {
            // Every descendant element is read flat, so a nested parameter is listed under its own
            // Name rather than FastReport's dotted Parent.Child name. A parameter's default
            // Expression is not evaluated either, so each one starts as null until
            // SetParameterValue gives it a value.
            foreach (XmlElement el in dict.SelectNodes(".//*"))
            {
                if (el.Name.EndsWith("Connection"))
                    Dictionary.Connections.Add(new DataConnectionBase { Name = el.GetAttribute("Name"), ConnectionString = el.GetAttribute("ConnectionString") });
                else if (el.Name.EndsWith("DataSource"))
                {
                    string name = el.GetAttribute("Name");
                    string alias = el.GetAttribute("Alias");
                    Dictionary.DataSources.Add(new DataSourceBase { Name = name, Alias = alias == "" ? name : alias });
                }
                else if (el.Name == "Parameter")
                    SetParameterValue(el.GetAttribute("Name"), null);
            }
        }

        private static Base LoadObject(XmlElement el, bool inDataBand)
        {
            Base obj;
            switch (el.Name)
            {
                case "TextObject":
                case "TableCell":
                    var text = new TextObject { IsCell = el.Name == "TableCell", Text = el.GetAttribute("Text"), HideValue = el.GetAttribute("HideValue") };
                    if (el.HasAttribute("Font")) text.Font = ParseFont(el.GetAttribute("Font"), text.Font);
                    if (el.HasAttribute("Format")) text.Format.Name = el.GetAttribute("Format");
                    if (el.HasAttribute("Format.UseLocale")) text.Format.UseLocale = el.GetAttribute("Format.UseLocale") != "false";
                    if (el.HasAttribute("Format.DecimalDigits")) text.Format.DecimalDigits = int.Parse(el.GetAttribute("Format.DecimalDigits"), CultureInfo.InvariantCulture);
                    if (el.HasAttribute("Format.DecimalSeparator")) text.Format.DecimalSeparator = el.GetAttribute("Format.DecimalSeparator");
                    if (el.HasAttribute("Format.GroupSeparator")) text.Format.GroupSeparator = el.GetAttribute("Format.GroupSeparator");
                    obj = text;
                    break;
                case "PictureObject":
                    obj = new PictureObject();
                    break;
                case "ReportTitleBand":
                    obj = new ReportTitleBand();
                    break;
                default:
                    obj = new ReportComponentBase { ElementName = el.Name.EndsWith("Object") ? el.Name.Substring(0, el.Name.Length - 6) : el.Name };
                    break;
            }
            obj.Name = el.GetAttribute("Name");
            obj.Left = ParseFloat(el, "Left");
            obj.Top = ParseFloat(el, "Top");
            obj.Width = ParseFloat(el, "Width");
            obj.Height = ParseFloat(el, "Height");
            obj.Visible = el.GetAttribute("Visible") != "false";
            obj.InDataBand = inDataBand;
            bool childInData = inDataBand || el.HasAttribute("DataSource");
            foreach (XmlNode child in el.ChildNodes)
                if (child is XmlElement) obj.Children.Add(LoadObject((XmlElement)child, childInData));
            return obj;
        }

        private static float ParseFloat(XmlElement el, string attr)
        {
            float v;
            return float.TryParse(el.GetAttribute(attr), NumberStyles.Float, CultureInfo.InvariantCulture, out v) ? v : 0f;
        }

        // "Arial, 12pt, style=Bold, Italic"
        private static Font ParseFont(string spec, Font fallback)
        {
            string[] parts = spec.Split(',');
            float size = fallback.Size;
            FontStyle style = FontStyle.Regular;
            for (int i = 1; i < parts.Length; i++)
            {
                string p = parts[i].Trim();
                if (p.EndsWith("pt")) float.TryParse(p.Substring(0, p.Length - 2), NumberStyles.Float, CultureInfo.InvariantCulture, out size);
                if (p.Contains("Bold")) style |= FontStyle.Bold;
                if (p.Contains("Italic")) style |= FontStyle.Italic;
                if (p.Contains("Underline")) style |= FontStyle.Underline;
            }
            return new Font(parts[0].Trim(), size > 0 ? size : fallback.Size, style);
        }

        public Base FindObject(string name)
        {
            return AllObjects.Find(o => o.Name == name);
        }

        public void SetParameterValue(string complexName, object value)
        {
            int i = _parameters.FindIndex(p => p.Key == complexName);
            if (i >= 0) _parameters[i] = new KeyValuePair<string, object>(complexName, value);
            else _parameters.Add(new KeyValuePair<string, object>(complexName, value));
        }

        /// <summary>Binds a table to the data source of that alias, adding the source when the layout has none.</summary>
        public void RegisterData(DataTable data, string name)
        {
            DataSourceBase ds = Dictionary.FindByAlias(name);
            if (ds == null)
            {
                ds = new DataSourceBase { Name = name, Alias = name };
                Dictionary.DataSources.Add(ds);
            }
            ds.Table = data;
        }

        public bool Prepare()
        {
            IsRunning = true;
            try
            {
                var prepared = new PreparedReport { Title = Name };
                foreach (Base o in AllObjects)
                {
                    var text = o as TextObject;
                    // Texts inside data bands are left out here. FastReport prints them once for
                    // each data row, but in this stub the rows appear only in the tables added
                    // below.
                    if (text == null || !text.Visible || text.InDataBand || string.IsNullOrEmpty(text.Text)) continue;
                    // Fill gives parameter values as Convert.ToString renders them in the current
                    // culture. The Format and HideValue read by LoadObject are not applied;
                    // FastReport formats each value by the object's Format and hides a value equal
                    // to HideValue.
                    prepared.Texts.Add(Fill(text.Text));
                }
                prepared.Parameters.AddRange(_parameters);
                foreach (DataSourceBase ds in Dictionary.DataSources)
                    if (ds.Table != null) prepared.Tables.Add(new KeyValuePair<string, DataTable>(ds.Alias, ds.Table));
                Prepared = prepared;
                return true;
            }
            finally
            {
                IsRunning = false;
            }
        }

        // [Name] of a parameter becomes its value; other expressions stay as written.
        private string Fill(string text)
        {
            return Regex.Replace(text, @"\[([^\[\]]+)\]", m =>
            {
                int i = _parameters.FindIndex(p => p.Key == m.Groups[1].Value);
                return i < 0 ? m.Value : Convert.ToString(_parameters[i].Value);
            });
        }

        /// <summary>Shows the prepared report in Preview, or in a window of its own when no Preview is set.</summary>
        public void ShowPrepared()
        {
            PreparedReport prepared = Prepared ?? new PreparedReport { Title = Name };
            if (Preview != null)
            {
                Preview.ShowReport(prepared);
                return;
            }
            using (var form = new Form { Text = Name, Width = 900, Height = 650, StartPosition = FormStartPosition.CenterScreen })
            {
                var preview = new PreviewControl { Dock = DockStyle.Fill };
                form.Controls.Add(preview);
                preview.ShowReport(prepared);
                form.ShowDialog();
            }
        }

        public void Export(ExportBase export, string fileName)
        {
            using (var stream = File.Create(fileName))
                export.Write(Prepared ?? new PreparedReport { Title = Name }, stream);
        }
    }
}

namespace FastReport.Data
{
    public class DataConnectionBase
    {
        public string Name { get; set; }
        public string ConnectionString { get; set; }
    }

    public class DataSourceBase
    {
        public string Name { get; set; }
        public string Alias { get; set; }
        internal DataTable Table;
    }
}

namespace FastReport.Format
{
    /// <summary>A text object's display format; Name is "Number" for numbers (the callers set its separators and digits).</summary>
    public class FormatBase
    {
        /// <summary>
        /// In FastReport, FormatBase is abstract and each format is its own subclass, such as
        /// GeneralFormat or NumberFormat. Here a single class holds a Name together with the number
        /// settings.
        /// </summary>
        public string Name { get; set; } = "General";
        public bool UseLocale { get; set; } = true;
        public string DecimalSeparator { get; set; } = ".";
        public string GroupSeparator { get; set; } = ",";
        public int DecimalDigits { get; set; } = 2;
    }
}
