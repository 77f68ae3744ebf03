// Stand-in for Microsoft Excel's COM automation object ("Excel.Application"), which cannot be had here: there is no
// COM, and CreateObject finds this class by its ProgId among the assemblies beside the caller.
// Written from the late-bound callers in 031 (JS_Export2Excel, JS_Import, JS_ExcelTabular, IELib.JS_fOpenExcel with
// 022 VatListExporter317/320, Funs.JS_fOfficeVersion, Data.JS_sExcelPivot). Workbooks are real files kept through
// the NPOI package: Workbooks.Add makes an .xlsx workbook, Workbooks.Open reads .xls or .xlsx, SaveAs writes the
// workbook in its own format. "Showing" Excel (Visible = True) saves the workbook to the temp folder and prints
// where. A pivot cache keeps its settings and a pivot table its name; neither fetches data.
using System;
using System.Collections.Generic;
using System.IO;
using System.Runtime.InteropServices;
using NPOI.HSSF.UserModel;
using NPOI.SS.UserModel;
using NPOI.SS.Util;
using NPOI.XSSF.UserModel;

namespace Cyvotor.Com.Excel
{
    [ProgId("Excel.Application")]
    public class ExcelApplication
    {
        private bool _visible;

        public ExcelApplication() { Workbooks = new Workbooks(this); }

        public ExcelApplication Application { get { return this; } }
        /// <summary>
        /// A fixed version string; Excel reports the version that is installed.
        /// </summary>
        public string Version { get { return "16.0"; } }
        public int WindowState { get; set; }
        public Workbooks Workbooks { get; }
        public Workbook ActiveWorkbook { get { return Workbooks.Active; } }
        public Worksheet ActiveSheet { get { return ActiveWorkbook?.ActiveSheet; } }
        public Sheets Sheets { get { return ActiveWorkbook.Sheets; } }
        public Range Cells { get { return ActiveSheet.Cells; } }
        public object Selection { get; internal set; }
        public Range ActiveCell { get; internal set; }

        public bool Visible
        {
            get { return _visible; }
            set
            {
                _visible = value;
                if (!value) return;
                foreach (Workbook wb in Workbooks.List)
                {
                    string path = Path.Combine(Path.GetTempPath(), wb.Name);
                    wb.Write(path);
                    Console.WriteLine("Excel stand-in: workbook " + wb.Name + " saved to " + path);
                }
            }
        }

        public Range Range(object cell1, object cell2 = null) { return ActiveSheet.Range(cell1, cell2); }
        public Range Rows(object index) { return ActiveSheet.Rows(index); }
        public Range Columns(object index) { return ActiveSheet.Columns(index); }

        /// <summary>
        /// Quit forgets the workbooks unsaved and without asking, and the object stays usable;
        /// Excel closes and may ask about changes.
        /// </summary>
        public void Quit() { Workbooks.List.Clear(); }
    }

    public class Workbooks
    {
        private int _count;   // each Excel numbers its new workbooks from Book1
        private readonly ExcelApplication _app;
        internal readonly List<Workbook> List = new List<Workbook>();

        internal Workbooks(ExcelApplication app) { _app = app; }

        internal Workbook Active { get { return List.Count == 0 ? null : List[List.Count - 1]; } }
        public int Count { get { return List.Count; } }

        public Workbook Add()
        {
            var book = new XSSFWorkbook();
            book.CreateSheet("Sheet1");
            // The name carries an .xlsx extension and FullName stays null, where Excel calls an
            // unsaved book Book1 and gives that as its FullName too.
            return Use(new Workbook(_app, book, "Book" + (++_count) + ".xlsx", null));
        }

        public Workbook Open(string Filename)
        {
            IWorkbook book;
            using (var stream = new MemoryStream(File.ReadAllBytes(Filename)))
                book = WorkbookFactory.Create(stream);
            return Use(new Workbook(_app, book, Path.GetFileName(Filename), Path.GetFullPath(Filename)));
        }

        private Workbook Use(Workbook wb)
        {
            List.Add(wb);
            // The first sheet becomes active, also for an opened file; Excel activates the sheet
            // the file was saved with.
            wb.ActiveSheet = wb.Sheets[1];
            return wb;
        }
    }

    public class Workbook
    {
        private readonly Dictionary<string, ICellStyle> _styles = new Dictionary<string, ICellStyle>();
        private readonly Dictionary<string, IFont> _fonts = new Dictionary<string, IFont>();
        internal readonly ExcelApplication App;
        internal readonly IWorkbook Book;

        internal Workbook(ExcelApplication app, IWorkbook book, string name, string fullName)
        {
            App = app;
            Book = book;
            Name = name;
            FullName = fullName;
            Sheets = new Sheets(this);
            PivotCaches = new PivotCaches();
        }

        public string Name { get; private set; }
        public string FullName { get; private set; }
        public Sheets Sheets { get; }
        public Worksheet ActiveSheet { get; internal set; }
        public PivotCaches PivotCaches { get; }

        /// <summary>Writes the workbook in its own format (.xls or .xlsx); a name without extension gets that format's.</summary>
        public void SaveAs(object Filename, object FileFormat = null)
        {
            string path = Convert.ToString(Filename);
            // FileFormat is not read, so the book keeps its own format even under another
            // extension, where Excel converts it to the format asked for.
            if (Path.GetExtension(path) == "") path += Book is HSSFWorkbook ? ".xls" : ".xlsx";
            Write(path);
            Name = Path.GetFileName(path);
            FullName = Path.GetFullPath(path);
        }

        internal void Write(string path)
        {
            using (var stream = new MemoryStream())
            {
                Book.Write(stream, true);
                File.WriteAllBytes(path, stream.ToArray());
            }
        }

        /// <summary>A copy of a cell style with one change, shared by all cells that make the same change.</summary>
        internal ICellStyle Derive(ICellStyle style, string key, Action<ICellStyle> change)
        {
            style = style ?? Book.GetCellStyleAt(0);
            ICellStyle derived;
            if (!_styles.TryGetValue(style.Index + "|" + key, out derived))
            {
                derived = Book.CreateCellStyle();
                derived.CloneStyleFrom(style);
                change(derived);
                _styles[style.Index + "|" + key] = derived;
            }
            return derived;
        }

        internal IFont DeriveFont(IFont font, string key, Action<IFont> change)
        {
            IFont derived;
            if (!_fonts.TryGetValue(font.Index + "|" + key, out derived))
            {
                derived = Book.CreateFont();
                derived.FontName = font.FontName;
                derived.FontHeight = font.FontHeight;
                derived.IsBold = font.IsBold;
                derived.IsItalic = font.IsItalic;
                derived.IsStrikeout = font.IsStrikeout;
                derived.TypeOffset = font.TypeOffset;
                derived.Underline = font.Underline;
                derived.Color = font.Color;
                var xf = font as XSSFFont;
                if (xf != null && xf.GetXSSFColor() != null) ((XSSFFont)derived).SetColor(xf.GetXSSFColor());
                change(derived);
                _fonts[font.Index + "|" + key] = derived;
            }
            return derived;
        }

        /// <summary>An Excel colour number (blue, green, red bytes from high to low) as this format stores it.</summary>
        internal void Colour(int bgr, Action<short> indexed, Action<XSSFColor> rgb)
        {
            var bytes = new[] { (byte)(bgr & 0xFF), (byte)((bgr >> 8) & 0xFF), (byte)((bgr >> 16) & 0xFF) };
            var hssf = Book as HSSFWorkbook;
            if (hssf != null) indexed(hssf.GetCustomPalette().FindSimilarColor(bytes[0], bytes[1], bytes[2]).Indexed);
            else rgb(new XSSFColor(bytes));
        }
    }

    public class Sheets
    {
        private readonly Workbook _wb;
        private readonly Dictionary<ISheet, Worksheet> _wrappers = new Dictionary<ISheet, Worksheet>();

        internal Sheets(Workbook wb) { _wb = wb; }

        public int Count { get { return _wb.Book.NumberOfSheets; } }

        public Worksheet this[object index]
        {
            get
            {
                ISheet sheet = index is string ? _wb.Book.GetSheet((string)index) : _wb.Book.GetSheetAt(Convert.ToInt32(index) - 1);
                Worksheet ws;
                if (!_wrappers.TryGetValue(sheet, out ws)) _wrappers[sheet] = ws = new Worksheet(_wb, sheet);
                return ws;
            }
        }

        public Worksheet Add()
        {
            int n = Count + 1;
            while (_wb.Book.GetSheet("Sheet" + n) != null) n++;
            // The new sheet goes last; Excel inserts it before the active sheet.
            _wb.Book.CreateSheet("Sheet" + n);
            Worksheet ws = this[Count];
            _wb.ActiveSheet = ws;
            return ws;
        }
    }

    public class Worksheet
    {
        private readonly Dictionary<string, PivotTable> _pivots = new Dictionary<string, PivotTable>(StringComparer.OrdinalIgnoreCase);
        internal readonly Workbook Wb;
        internal readonly ISheet Sheet;
        internal readonly int MaxRow, MaxCol;

        internal Worksheet(Workbook wb, ISheet sheet)
        {
            Wb = wb;
            Sheet = sheet;
            MaxRow = wb.Book.SpreadsheetVersion.MaxRows;
            MaxCol = wb.Book.SpreadsheetVersion.MaxColumns;
        }

        public string Name
        {
            get { return Sheet.SheetName; }
            set { Wb.Book.SetSheetName(Wb.Book.GetSheetIndex(Sheet), Convert.ToString(value)); }
        }

        public Range Cells { get { return new Range(this, 1, 1, MaxRow, MaxCol); } }

        public void Select()
        {
            Wb.ActiveSheet = this;
            Wb.Book.SetActiveSheet(Wb.Book.GetSheetIndex(Sheet));
        }

        public Range Rows(object index)
        {
            int first, last;
            Span(index, out first, out last);
            return new Range(this, first, 1, last, MaxCol);
        }

        public Range Columns(object index)
        {
            int first, last;
            Span(index, out first, out last);
            return new Range(this, 1, first, MaxRow, last);
        }

        // 3, "3", "3:5", "C" or "C:E"
        private static void Span(object index, out int first, out int last)
        {
            string[] parts = Convert.ToString(index).Split(':');
            first = Number(parts[0]);
            last = Number(parts[parts.Length - 1]);
        }

        private static int Number(string s)
        {
            int n;
            return int.TryParse(s, out n) ? n : CellReference.ConvertColStringToIndex(s) + 1;
        }

        public Range Range(object cell1, object cell2 = null)
        {
            Range a = cell1 as Range ?? Parse(Convert.ToString(cell1));
            if (cell2 == null) return a;
            Range b = cell2 as Range ?? Parse(Convert.ToString(cell2));
            return new Range(this, Math.Min(a.R1, b.R1), Math.Min(a.C1, b.C1), Math.Max(a.R2, b.R2), Math.Max(a.C2, b.C2));
        }

        private Range Parse(string address)
        {
            string[] parts = address.Replace("$", "").Split(':');
            var a = new CellReference(parts[0]);
            var b = new CellReference(parts[parts.Length - 1]);
            return new Range(this, a.Row + 1, a.Col + 1, b.Row + 1, b.Col + 1);
        }

        /// <summary>
        /// Tables are found only by name: a number such as 1 is looked up as the name "1" and
        /// throws, where Excel also takes a position.
        /// </summary>
        public PivotTable PivotTables(object index) { return _pivots[Convert.ToString(index)]; }

        internal void AddPivot(PivotTable table) { _pivots[table.Name] = table; }
    }

    public class Range
    {
        private readonly Worksheet _ws;
        internal readonly int R1, C1, R2, C2;

        internal Range(Worksheet ws, int r1, int c1, int r2, int c2)
        {
            _ws = ws;
            R1 = r1;
            C1 = c1;
            R2 = r2;
            C2 = c2;
        }

        private bool AllRows { get { return R1 == 1 && R2 == _ws.MaxRow; } }
        private bool AllColumns { get { return C1 == 1 && C2 == _ws.MaxCol; } }
        private IWorkbook Book { get { return _ws.Wb.Book; } }

        /// <summary>The cell at (row, column) counted from this range's top left; setting it writes the value.</summary>
        public object this[object row, object column]
        {
            get { return Cell(Convert.ToInt32(row), Convert.ToInt32(column)); }
            set { Write(R1 + Convert.ToInt32(row) - 1, C1 + Convert.ToInt32(column) - 1, value); }
        }

        private Range Cell(int row, int column)
        {
            return new Range(_ws, R1 + row - 1, C1 + column - 1, R1 + row - 1, C1 + column - 1);
        }

        public Range EntireColumn { get { return new Range(_ws, 1, C1, _ws.MaxRow, C2); } }
        public Font Font { get { return new Font(this); } }
        public Interior Interior { get { return new Interior(this); } }

        public void Select()
        {
            _ws.Select();
            _ws.Wb.App.Selection = this;
            _ws.Wb.App.ActiveCell = Cell(1, 1);
        }

        /// <summary>
        /// Text is stored as text, so a formula such as "=R1C1+1" is neither evaluated nor kept as
        /// a formula, unlike in Excel.
        /// </summary>
        public object FormulaR1C1 { set { Write(R1, C1, value); } }

        public double ColumnWidth
        {
            set
            {
                for (int c = C1; c <= C2 && c <= C1 + 255; c++) _ws.Sheet.SetColumnWidth(c - 1, (int)(Math.Min(255, value) * 256));
            }
        }

        public bool Hidden
        {
            set
            {
                if (AllRows) for (int c = C1; c <= C2; c++) _ws.Sheet.SetColumnHidden(c - 1, value);
                else for (int r = R1; r <= R2; r++) Row(r).ZeroHeight = value;
            }
        }

        public object NumberFormat
        {
            set
            {
                short format = Book.CreateDataFormat().GetFormat(Convert.ToString(value));
                Restyle("format" + format, s => s.DataFormat = format);
            }
        }

        public object HorizontalAlignment
        {
            set
            {
                int v = Convert.ToInt32(value);
                // Constants other than center, right, left and justify, such as fill or
                // distributed, become General here.
                var a = v == -4108 ? NPOI.SS.UserModel.HorizontalAlignment.Center : v == -4152 ? NPOI.SS.UserModel.HorizontalAlignment.Right
                      : v == -4131 ? NPOI.SS.UserModel.HorizontalAlignment.Left : v == -4130 ? NPOI.SS.UserModel.HorizontalAlignment.Justify
                      : NPOI.SS.UserModel.HorizontalAlignment.General;
                Restyle("halign" + a, s => s.Alignment = a);
            }
        }

        public object VerticalAlignment
        {
            set
            {
                int v = Convert.ToInt32(value);
                // Any constant other than center, top and justify, distributed included, becomes
                // Bottom here.
                var a = v == -4108 ? NPOI.SS.UserModel.VerticalAlignment.Center : v == -4160 ? NPOI.SS.UserModel.VerticalAlignment.Top
                      : v == -4130 ? NPOI.SS.UserModel.VerticalAlignment.Justify : NPOI.SS.UserModel.VerticalAlignment.Bottom;
                Restyle("valign" + a, s => s.VerticalAlignment = a);
            }
        }

        public bool WrapText { set { Restyle("wrap" + value, s => s.WrapText = value); } }
        public bool ShrinkToFit { set { Restyle("shrink" + value, s => s.ShrinkToFit = value); } }
        public object IndentLevel { set { short v = Convert.ToInt16(value); Restyle("indent" + v, s => s.Indention = v); } }

        public object Orientation
        {
            set
            {
                int v = Convert.ToInt32(value);
                // Excel's constants for upward, downward and vertical text lie outside -90 to 90,
                // so here they give no rotation.
                short rotation = (short)(v >= -90 && v <= 90 ? v : 0);
                Restyle("rotate" + rotation, s => s.Rotation = rotation);
            }
        }

        public bool AddIndent { get; set; }
        public object ReadingOrder { get; set; }

        public bool MergeCells
        {
            set
            {
                for (int i = _ws.Sheet.NumMergedRegions - 1; i >= 0; i--)
                {
                    CellRangeAddress m = _ws.Sheet.GetMergedRegion(i);
                    // Only merged areas wholly inside the range are removed; Excel unmerges every
                    // merged area the range touches.
                    if (m.FirstRow + 1 >= R1 && m.LastRow + 1 <= R2 && m.FirstColumn + 1 >= C1 && m.LastColumn + 1 <= C2) _ws.Sheet.RemoveMergedRegion(i);
                }
                if (value) _ws.Sheet.AddMergedRegion(new CellRangeAddress(R1 - 1, R2 - 1, C1 - 1, C2 - 1));
            }
        }

        /// <summary>Filters the block that starts at this range's top left cell: its header row's filled cells, down to the last row.</summary>
        public void AutoFilter()
        {
            IRow header = _ws.Sheet.GetRow(R1 - 1);
            int last = C1;
            while (header != null && header.GetCell(last) != null && header.GetCell(last).CellType != CellType.Blank) last++;
            // A second call keeps the filter here, where Excel's AutoFilter without arguments
            // turns an existing filter off.
            _ws.Sheet.SetAutoFilter(new CellRangeAddress(R1 - 1, Math.Max(R1 - 1, _ws.Sheet.LastRowNum), C1 - 1, last - 1));
        }

        /// <summary>Inserts whole rows in place of this range's rows, shifting the rows below down; the new rows take the format of the row above.</summary>
        public void Insert(object Shift = null)
        {
            // Shift is not read, and whole rows are always inserted; Excel shifts only the range's
            // own cells when it is not whole rows.
            ISheet sheet = _ws.Sheet;
            int count = R2 - R1 + 1;
            if (R1 - 1 <= sheet.LastRowNum) sheet.ShiftRows(R1 - 1, sheet.LastRowNum, count, true, false);
            IRow above = sheet.GetRow(R1 - 2);
            for (int r = R1; r <= R2; r++)
            {
                IRow row = Row(r);
                if (above == null) continue;
                row.Height = above.Height;
                foreach (ICell cell in above.Cells) row.CreateCell(cell.ColumnIndex).CellStyle = cell.CellStyle;
            }
        }

        internal void Write(int r, int c, object value)
        {
            ICell cell = CellAt(r, c);
            if (value == null || value is DBNull) cell.SetCellType(CellType.Blank);
            else if (value is string || value is char) cell.SetCellValue(Convert.ToString(value));
            else if (value is bool) cell.SetCellValue((bool)value);
            else if (value is DateTime)
            {
                cell.SetCellValue((DateTime)value);
                if (cell.CellStyle.DataFormat == 0) cell.CellStyle = _ws.Wb.Derive(cell.CellStyle, "format14", s => s.DataFormat = 14);
            }
            else if (value is IConvertible && Type.GetTypeCode(value.GetType()) >= TypeCode.SByte && Type.GetTypeCode(value.GetType()) <= TypeCode.Decimal)
                cell.SetCellValue(Convert.ToDouble(value));
            else cell.SetCellValue(Convert.ToString(value));
        }

        private IRow Row(int r)
        {
            return _ws.Sheet.GetRow(r - 1) ?? _ws.Sheet.CreateRow(r - 1);
        }

        private ICell CellAt(int r, int c)
        {
            IRow row = Row(r);
            ICell cell = row.GetCell(c - 1);
            if (cell != null) return cell;
            cell = row.CreateCell(c - 1);
            ICellStyle style = row.RowStyle ?? _ws.Sheet.GetColumnStyle(c - 1);
            if (style != null) cell.CellStyle = style;
            return cell;
        }

        /// <summary>Applies a style change to the range: the default style for the whole sheet, the column or row style for whole columns or rows, and each cell.</summary>
        internal void Restyle(string key, Action<ICellStyle> change)
        {
            Workbook wb = _ws.Wb;
            ISheet sheet = _ws.Sheet;
            if (AllRows && AllColumns)
            {
                // A whole-sheet change alters only the default style, so cells that already carry
                // another style keep it, where Excel changes every cell.
                change(Book.GetCellStyleAt(0));
                return;
            }
            if (AllRows)
            {
                for (int c = C1; c <= C2; c++)
                {
                    sheet.SetDefaultColumnStyle(c - 1, wb.Derive(sheet.GetColumnStyle(c - 1), key, change));
                    for (int r = sheet.FirstRowNum; r <= sheet.LastRowNum; r++)
                    {
                        ICell cell = sheet.GetRow(r)?.GetCell(c - 1);
                        if (cell != null) cell.CellStyle = wb.Derive(cell.CellStyle, key, change);
                    }
                }
                return;
            }
            for (int r = R1; r <= R2; r++)
            {
                IRow row = Row(r);
                if (AllColumns)
                {
                    row.RowStyle = wb.Derive(row.RowStyle, key, change);
                    foreach (ICell cell in row.Cells) cell.CellStyle = wb.Derive(cell.CellStyle, key, change);
                }
                else
                    for (int c = C1; c <= C2; c++)
                    {
                        ICell cell = CellAt(r, c);
                        cell.CellStyle = wb.Derive(cell.CellStyle, key, change);
                    }
            }
        }

        internal void ChangeFont(string key, Action<IFont> change)
        {
            Workbook wb = _ws.Wb;
            Restyle("font" + key, s => s.SetFont(wb.DeriveFont(s.GetFont(Book), key, change)));
        }

        internal Workbook Workbook { get { return _ws.Wb; } }
        internal Worksheet Worksheet { get { return _ws; } }
    }

    public class Font
    {
        private readonly Range _range;

        internal Font(Range range) { _range = range; }

        public object Name { set { string v = Convert.ToString(value); _range.ChangeFont("name" + v, f => f.FontName = v); } }
        public object Size { set { double v = Convert.ToDouble(value); _range.ChangeFont("size" + v, f => f.FontHeightInPoints = v); } }
        public bool Bold { set { _range.ChangeFont("bold" + value, f => f.IsBold = value); } }
        public bool Strikethrough { set { _range.ChangeFont("strike" + value, f => f.IsStrikeout = value); } }
        /// <summary>
        /// Setting Superscript or Subscript to False changes nothing here, where Excel clears the
        /// offset.
        /// </summary>
        public bool Superscript { set { if (value) _range.ChangeFont("super", f => f.TypeOffset = FontSuperScript.Super); } }
        public bool Subscript { set { if (value) _range.ChangeFont("sub", f => f.TypeOffset = FontSuperScript.Sub); } }
        public bool OutlineFont { get; set; }
        public bool Shadow { get; set; }

        public object Underline
        {
            set
            {
                int v = Convert.ToInt32(value);
                FontUnderlineType u = v == 2 ? FontUnderlineType.Single : v == -4119 ? FontUnderlineType.Double : FontUnderlineType.None;
                _range.ChangeFont("underline" + u, f => f.Underline = u);
            }
        }

        public object Color
        {
            set
            {
                int bgr = Convert.ToInt32(value);
                _range.ChangeFont("color" + bgr, f => _range.Workbook.Colour(bgr, i => f.Color = i, c => ((XSSFFont)f).SetColor(c)));
            }
        }
    }

    public class Interior
    {
        private readonly Range _range;

        internal Interior(Range range) { _range = range; }

        public object Pattern
        {
            set
            {
                // Every pattern but none becomes solid, so Excel's hatched and grey patterns are
                // not kept.
                FillPattern p = Convert.ToInt32(value) == -4142 ? FillPattern.NoFill : FillPattern.SolidForeground;
                _range.Restyle("pattern" + p, s => s.FillPattern = p);
            }
        }

        public object PatternColorIndex { get; set; }

        public object Color
        {
            set
            {
                int bgr = Convert.ToInt32(value);
                _range.Restyle("fill" + bgr, s =>
                {
                    s.FillPattern = FillPattern.SolidForeground;
                    _range.Workbook.Colour(bgr, i => s.FillForegroundColor = i, c => ((XSSFCellStyle)s).SetFillForegroundColor(c));
                });
            }
        }
    }

    public class PivotCaches
    {
        public PivotCache Add(object SourceType, object SourceData = null) { return new PivotCache(); }
    }

    public class PivotCache
    {
        public object Connection { get; set; }
        public object CommandType { get; set; }
        public object CommandText { get; set; }
        public object SourceConnectionFile { get; set; }
        public bool SavePassword { get; set; }

        public PivotTable CreatePivotTable(object TableDestination, object TableName)
        {
            // Excel lays the table out at TableDestination; here that range only names the sheet
            // that keeps the table.
            var table = new PivotTable { Name = Convert.ToString(TableName), Cache = this };
            ((Range)TableDestination).Worksheet.AddPivot(table);
            return table;
        }
    }

    public class PivotTable
    {
        internal PivotCache Cache;
        public string Name { get; internal set; }
        public bool RefreshOnFileOpen { get; set; }
        public bool SmallGrid { get; set; }
        public object TableStyle { get; private set; }

        public void Format(object format) { TableStyle = format; }
    }
}
