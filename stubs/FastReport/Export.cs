// Stand-in for FastReport's exports (FastReport.Export, FastReport.Export.Pdf.PDFExport), which cannot be had here.
// PDFExport writes the prepared report as a real PDF through the PDFsharp package: the title, texts and parameters,
// then each data source as a table (columns that do not fit the page width go on in a further block).
// Fonts come from a TrueType file on this machine (DejaVu Sans on Debian), so Vietnamese text prints as written.
using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Linq;
using FastReport.Preview;
using PdfSharp.Drawing;
using PdfSharp.Fonts;
using PdfSharp.Pdf;

namespace FastReport.Export
{
    public abstract class ExportBase : Base
    {
        internal abstract void Write(PreparedReport report, Stream stream);
    }
}

namespace FastReport.Export.Pdf
{
    /// <summary>
    /// Unlike FastReport's PDFExport, which draws each prepared page as the layout places it and
    /// offers export options of its own, this one has no options: it prints the texts and
    /// parameters as lines, then every registered table in full as a plain grid.
    /// </summary>
    public class PDFExport : ExportBase
    {
        private const double Margin = 36, TableFontSize = 8, MaxColumn = 160;
        private PdfDocument _doc;
        private XGraphics _g;
        private double _y, _bottom, _width;

        static PDFExport()
        {
            if (GlobalFontSettings.FontResolver == null) GlobalFontSettings.FontResolver = new FileFontResolver();
        }

        internal override void Write(PreparedReport report, Stream stream)
        {
            _doc = new PdfDocument();
            _doc.Info.Title = report.Title;
            NewPage();
            var title = new XFont("Arial", 14, XFontStyleEx.Bold);
            var plain = new XFont("Arial", 9);
            List<string> lines = PreviewControl.ReportLines(report);
            Line(lines[0], title);
            foreach (string line in lines.Skip(1))
                foreach (string part in line.Split('\n')) Line(part.TrimEnd('\r'), plain);
            foreach (KeyValuePair<string, DataTable> table in report.Tables) Table(table.Key, table.Value);
            _g.Dispose();
            _doc.Save(stream, false);
        }

        private void NewPage()
        {
            if (_g != null) _g.Dispose();
            PdfPage page = _doc.AddPage();
            page.Width = XUnit.FromPoint(595);
            page.Height = XUnit.FromPoint(842);
            _g = XGraphics.FromPdfPage(page);
            _y = Margin;
            _bottom = page.Height.Point - Margin;
            _width = page.Width.Point - 2 * Margin;
        }

        private void Line(string text, XFont font)
        {
            double h = font.GetHeight() + 2;
            if (_y + h > _bottom) NewPage();
            _g.DrawString(Fit(text, font, _width), font, XBrushes.Black, new XRect(Margin, _y, _width, h), XStringFormats.TopLeft);
            _y += h;
        }

        private void Table(string alias, DataTable table)
        {
            var head = new XFont("Arial", TableFontSize, XFontStyleEx.Bold);
            var cell = new XFont("Arial", TableFontSize);
            double h = cell.GetHeight() + 3;
            _y += h;
            Line(alias + " (" + table.Rows.Count + ")", new XFont("Arial", 10, XFontStyleEx.Bold));

            int n = table.Columns.Count;
            var widths = new double[n];
            for (int c = 0; c < n; c++)
            {
                double w = _g.MeasureString(table.Columns[c].ColumnName, head).Width;
                foreach (DataRow row in table.Rows) w = Math.Max(w, _g.MeasureString(Cell(row[c]), cell).Width);
                widths[c] = Math.Min(MaxColumn, w + 6);
            }

            // columns in blocks that fit the page width
            for (int first = 0; first < n;)
            {
                int last = first;
                double total = widths[first];
                while (last + 1 < n && total + widths[last + 1] <= _width) total += widths[++last];
                RowLine(table, first, last, widths, head, h, null);
                foreach (DataRow row in table.Rows)
                {
                    if (_y + h > _bottom)
                    {
                        NewPage();
                        RowLine(table, first, last, widths, head, h, null);
                    }
                    RowLine(table, first, last, widths, cell, h, row);
                }
                _y += h;
                first = last + 1;
            }
        }

        // A header line (row null) or a data row, for columns first..last.
        private void RowLine(DataTable table, int first, int last, double[] widths, XFont font, double h, DataRow row)
        {
            if (_y + h > _bottom) NewPage();
            double x = Margin;
            for (int c = first; c <= last; c++)
            {
                var rect = new XRect(x, _y, widths[c], h);
                _g.DrawRectangle(XPens.Gray, rect);
                bool number = row != null && IsNumber(table.Columns[c].DataType);
                string text = row == null ? table.Columns[c].ColumnName : Cell(row[c]);
                var inner = new XRect(x + 2, _y + 1, widths[c] - 4, h - 1);
                _g.DrawString(Fit(text, font, inner.Width), font, XBrushes.Black, inner, number ? XStringFormats.TopRight : XStringFormats.TopLeft);
                x += widths[c];
            }
            _y += h;
        }

        private static bool IsNumber(Type t)
        {
            return t == typeof(decimal) || t == typeof(double) || t == typeof(float) || t == typeof(int) || t == typeof(long) || t == typeof(short) || t == typeof(byte);
        }

        private static string Cell(object value)
        {
            if (value is DateTime)
            {
                var d = (DateTime)value;
                return d.TimeOfDay == TimeSpan.Zero ? d.ToShortDateString() : d.ToString();
            }
            return Convert.ToString(value);
        }

        private string Fit(string text, XFont font, double width)
        {
            if (_g.MeasureString(text, font).Width <= width) return text;
            while (text.Length > 1 && _g.MeasureString(text + "…", font).Width > width) text = text.Substring(0, text.Length - 1);
            return text + "…";
        }

        /// <summary>Gives PDFsharp a regular and a bold TrueType face found among this machine's fonts.</summary>
        private class FileFontResolver : IFontResolver
        {
            private readonly string _regular, _bold;

            public FileFontResolver()
            {
                var files = new List<string>();
                foreach (string dir in new[] { Environment.GetFolderPath(Environment.SpecialFolder.Fonts), "/usr/share/fonts", "/usr/local/share/fonts" })
                    if (dir != "" && Directory.Exists(dir)) files.AddRange(Directory.GetFiles(dir, "*.ttf", SearchOption.AllDirectories));
                Func<string, string> find = name => files.FirstOrDefault(f => string.Equals(Path.GetFileName(f), name, StringComparison.OrdinalIgnoreCase));
                _regular = find("DejaVuSans.ttf") ?? find("arial.ttf") ?? files.FirstOrDefault();
                _bold = find("DejaVuSans-Bold.ttf") ?? find("arialbd.ttf");
                if (_regular == null) throw new FileNotFoundException("PDF export: no TrueType font (*.ttf) found on this machine.");
            }

            public FontResolverInfo ResolveTypeface(string familyName, bool bold, bool italic)
            {
                return bold && _bold != null ? new FontResolverInfo("bold") : new FontResolverInfo("regular", bold, italic);
            }

            public byte[] GetFont(string faceName)
            {
                return File.ReadAllBytes(faceName == "bold" ? _bold : _regular);
            }
        }
    }
}
