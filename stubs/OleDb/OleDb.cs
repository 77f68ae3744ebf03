// Stand-in for the OLE DB providers Microsoft.ACE.OLEDB.12.0 and Microsoft.Jet.OLEDB.4.0 that 031 IELib reads Excel
// workbooks through (JS_fExcelSheets, JS_sDataImportFromExcel, behind JS_frmImport): they cannot be had here, and Mono's
// System.Data.OleDb is not implemented. These classes carry the names IELib uses (OleDbConnection, OleDbCommand,
// OleDbDataAdapter, OleDbSchemaGuid) in the global namespace, which Visual Basic searches before a file's Imports, so
// IELib's lines reach them unchanged. Workbooks (.xls, .xlsx) are read with the NPOI package as the Excel provider reads
// them by default: the sheets are the tables "Name$", the first row holds the column names, and a column whose filled
// cells are all numbers is Double, all dates DateTime, all TRUE/FALSE Boolean, otherwise String; empty cells are DBNull
// and empty rows are left out. Access databases cannot be opened.
using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using NPOI.SS.UserModel;

public sealed class OleDbSchemaGuid
{
    public static readonly Guid Tables = new Guid("c8b52229-5cf3-11ce-ade5-00aa0044773d");
}

public class OleDbConnection : IDisposable
{
    private IWorkbook _book;

    public OleDbConnection(string connectionString) { ConnectionString = connectionString; }

    public string ConnectionString { get; }
    public ConnectionState State { get { return _book == null ? ConnectionState.Closed : ConnectionState.Open; } }

    public void Open()
    {
        var m = Regex.Match(ConnectionString, @"Data Source\s*=\s*([^;]+)", RegexOptions.IgnoreCase);
        string path = m.Success ? m.Groups[1].Value.Trim() : "";
        string ext = Path.GetExtension(path).ToLowerInvariant();
        if (ext == ".mdb" || ext == ".accdb" || ext == ".accde") throw new NotSupportedException("Access databases cannot be opened here: " + path);
        using (var stream = new MemoryStream(File.ReadAllBytes(path))) _book = WorkbookFactory.Create(stream);
    }

    public void Close() { _book = null; }
    public void Dispose() { Close(); }

    /// <summary>The workbook's sheets as the provider lists its tables.</summary>
    public DataTable GetOleDbSchemaTable(Guid schema, object[] restrictions)
    {
        var t = new DataTable("Tables");
        foreach (var c in new[] { "TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "TABLE_TYPE" }) t.Columns.Add(c, typeof(string));
        for (int i = 0; i < Book.NumberOfSheets; i++) t.Rows.Add(null, null, Book.GetSheetName(i) + "$", "TABLE");
        return t;
    }

    internal IWorkbook Book { get { if (_book == null) throw new InvalidOperationException("The connection is not open."); return _book; } }
}

public class OleDbCommand
{
    public OleDbConnection Connection { get; set; }
    public int CommandTimeout { get; set; }
    public CommandType CommandType { get; set; }
    public string CommandText { get; set; }
}

public class OleDbDataAdapter
{
    private readonly OleDbCommand _command;

    public OleDbDataAdapter(OleDbCommand selectCommand) { _command = selectCommand; }

    /// <summary>Runs SELECT * FROM [Sheet$]: the sheet's rows under its first row's names.</summary>
    public int Fill(DataTable table)
    {
        var m = Regex.Match(_command.CommandText ?? "", @"^\s*SELECT\s+\*\s+FROM\s+\[((?:[^\]]|\]\])+)\]\s*$", RegexOptions.IgnoreCase);
        if (!m.Success) throw new NotSupportedException("Only SELECT * FROM [Sheet$] is read here: " + _command.CommandText);
        string name = m.Groups[1].Value.Replace("]]", "]").TrimEnd('$');
        ISheet sheet = _command.Connection.Book.GetSheet(name);
        if (sheet == null) throw new InvalidOperationException("The workbook has no sheet " + name + ".");
        var header = sheet.GetRow(sheet.FirstRowNum);
        if (header == null) return 0;
        var names = new List<string>();
        for (int c = 0; c < header.LastCellNum; c++)
        {
            string n = header.GetCell(c) == null ? "" : header.GetCell(c).ToString().Trim();
            names.Add(n == "" ? "F" + (c + 1) : n);
        }
        var rows = new List<object[]>();
        for (int r = sheet.FirstRowNum + 1; r <= sheet.LastRowNum; r++)
        {
            var row = sheet.GetRow(r);
            var values = names.Select((n, c) => Value(row == null ? null : row.GetCell(c))).ToArray();
            if (values.Any(v => v != null)) rows.Add(values);
        }
        for (int c = 0; c < names.Count; c++)
        {
            var filled = rows.Select(v => v[c]).Where(v => v != null).ToList();
            Type type = filled.Count > 0 && filled.All(v => v is double) ? typeof(double)
                : filled.Count > 0 && filled.All(v => v is DateTime) ? typeof(DateTime)
                : filled.Count > 0 && filled.All(v => v is bool) ? typeof(bool) : typeof(string);
            table.Columns.Add(names[c], type);
            if (type == typeof(string)) foreach (var v in rows) if (v[c] != null && !(v[c] is string)) v[c] = Text(v[c]);
        }
        foreach (var v in rows) table.Rows.Add(v.Select(x => x ?? (object)DBNull.Value).ToArray());
        return rows.Count;
    }

    private static object Value(ICell cell)
    {
        if (cell == null) return null;
        var type = cell.CellType == CellType.Formula ? cell.CachedFormulaResultType : cell.CellType;
        switch (type)
        {
            case CellType.Numeric:
                if (DateUtil.IsCellDateFormatted(cell)) return cell.DateCellValue;
                return cell.NumericCellValue;
            case CellType.Boolean: return cell.BooleanCellValue;
            case CellType.String:
                string s = cell.StringCellValue;
                return string.IsNullOrEmpty(s) ? null : s;
            default: return null;
        }
    }

    private static string Text(object v)
    {
        if (v is DateTime) return ((DateTime)v).ToString("yyyy-MM-dd HH:mm:ss");
        if (v is double) return ((double)v).ToString(System.Globalization.CultureInfo.InvariantCulture);
        return Convert.ToString(v);
    }
}
