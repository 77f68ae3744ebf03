// Stand-in for the ActiveReports 3 document model (DataDynamics.ActiveReports.Document), which cannot be had here.
// A Document holds the pages Run laid out (texts in boxes, in inches) and prints them through
// System.Drawing.Printing on the printer its Printer names.
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Printing;
using System.Windows.Forms;

namespace DataDynamics.ActiveReports.Document
{
    public enum PageOrientation { Portrait, Landscape }

    public class Printer
    {
        public string PrinterName { get; set; } = "";
        public PaperKind PaperKind { get; set; } = PaperKind.A4;
    }

    public class PageItem
    {
        internal RectangleF Bounds;
        internal string Text;
        internal Font Font;
        internal Color Color;
        internal StringAlignment Align;
        internal Border Border;
    }

    public class Page
    {
        internal readonly List<PageItem> Items = new List<PageItem>();

        /// <summary>Draws the page's items with its top left corner at origin (inches), perInch world units to the inch.</summary>
        internal void Draw(Graphics g, PointF origin, float perInch, float fontScale)
        {
            using (var format = new StringFormat(StringFormatFlags.NoWrap | StringFormatFlags.NoClip) { LineAlignment = StringAlignment.Center })
                foreach (PageItem item in Items)
                {
                    var r = new RectangleF((origin.X + item.Bounds.X) * perInch, (origin.Y + item.Bounds.Y) * perInch,
                                           item.Bounds.Width * perInch, item.Bounds.Height * perInch);
                    format.Alignment = item.Align;
                    using (var brush = new SolidBrush(item.Color))
                    using (var font = new Font(item.Font.FontFamily, item.Font.SizeInPoints * fontScale, item.Font.Style, GraphicsUnit.Point))
                        g.DrawString(item.Text ?? "", font, brush, r, format);
                    Line(g, item.Border.TopStyle, item.Border.TopColor, r.Left, r.Top, r.Right, r.Top);
                    Line(g, item.Border.BottomStyle, item.Border.BottomColor, r.Left, r.Bottom, r.Right, r.Bottom);
                    Line(g, item.Border.LeftStyle, item.Border.LeftColor, r.Left, r.Top, r.Left, r.Bottom);
                    Line(g, item.Border.RightStyle, item.Border.RightColor, r.Right, r.Top, r.Right, r.Bottom);
                }
        }

        private static void Line(Graphics g, BorderLineStyle style, Color color, float x1, float y1, float x2, float y2)
        {
            if (style == BorderLineStyle.None) return;
            using (var pen = new Pen(color, 0f))
                g.DrawLine(pen, x1, y1, x2, y2);
        }
    }

    public class Document
    {
        internal float PaperWidth = 8.5f, PaperHeight = 11f;

        public Document(string name)
        {
            Name = name;
        }

        public string Name { get; set; }
        public Printer Printer { get; } = new Printer();
        public List<Page> Pages { get; } = new List<Page>();

        /// <summary>
        /// usePrintingThread is not read, and printing always runs on the calling thread, where
        /// ActiveReports can print on a thread of its own.
        /// </summary>
        public void Print(bool showPrintDialog, bool showPrintProgressDialog, bool usePrintingThread)
        {
            using (var pd = new PrintDocument { DocumentName = Name })
            {
                if (!string.IsNullOrEmpty(Printer.PrinterName)) pd.PrinterSettings.PrinterName = Printer.PrinterName;
                foreach (PaperSize size in pd.PrinterSettings.PaperSizes)
                    if (size.Kind == Printer.PaperKind) pd.DefaultPageSettings.PaperSize = size;
                pd.DefaultPageSettings.Margins = new System.Drawing.Printing.Margins(0, 0, 0, 0);
                if (!showPrintProgressDialog) pd.PrintController = new StandardPrintController();
                if (showPrintDialog)
                    using (var dialog = new PrintDialog { Document = pd })
                        if (dialog.ShowDialog() != DialogResult.OK) return;
                int next = 0;
                pd.PrintPage += (s, e) =>
                {
                    if (next < Pages.Count)
                    {
                        e.Graphics.PageUnit = GraphicsUnit.Display;
                        Pages[next++].Draw(e.Graphics, PointF.Empty, 100f, 1f);
                    }
                    e.HasMorePages = next < Pages.Count;
                };
                pd.Print();
            }
        }
    }
}
