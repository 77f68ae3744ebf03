// Stand-in for Microsoft SQL Server, which cannot be had here: the T-SQL data types, how their values are kept in
// SQLite (integers, reals, text, blobs; dates as text 'yyyy-MM-dd[ HH:mm:ss.fff]') and the conversions T-SQL makes.
using System;
using System.Globalization;
using System.Text;

namespace SqlServerStandIn
{
    enum TK { Int, BigInt, SmallInt, TinyInt, Bit, Decimal, Money, SmallMoney, Float, Real, DateTime, SmallDateTime, Date, Time, DateTime2, NVarChar, VarChar, NChar, Char, NText, Text, VarBinary, Binary, Image, Guid }

    sealed class SqlType
    {
        public TK K;
        public int Len = 0;          // characters or bytes; -1 = max
        public int Prec = 18, Scale = 0;
        public bool Identity;

        public SqlType(TK k, int len = 0, int prec = 18, int scale = 0) { K = k; Len = len; Prec = prec; Scale = scale; }

        public static readonly SqlType Int = new SqlType(TK.Int), BigInt = new SqlType(TK.BigInt), Bit = new SqlType(TK.Bit),
            Float = new SqlType(TK.Float), DateTime = new SqlType(TK.DateTime), NVarChar = new SqlType(TK.NVarChar, 4000),
            NVarMax = new SqlType(TK.NVarChar, -1), VarBinMax = new SqlType(TK.VarBinary, -1), Guid = new SqlType(TK.Guid);

        public bool IsString { get { return K >= TK.NVarChar && K <= TK.Text; } }
        public bool IsUnicode { get { return K == TK.NVarChar || K == TK.NChar || K == TK.NText; } }
        public bool IsBinary { get { return K >= TK.VarBinary && K <= TK.Image; } }
        public bool IsDate { get { return K >= TK.DateTime && K <= TK.DateTime2 && K != TK.Time; } }
        public bool IsInteger { get { return K <= TK.Bit; } }
        public bool IsNumeric { get { return K <= TK.Real; } }
        public bool IsExact { get { return K <= TK.SmallMoney; } }

        // Numeric precedence: the wider type wins in arithmetic.
        public int Rank { get { switch (K) { case TK.Float: return 9; case TK.Real: return 8; case TK.Decimal: return 7; case TK.Money: return 6; case TK.SmallMoney: return 5; case TK.BigInt: return 4; case TK.Int: return 3; case TK.SmallInt: return 2; case TK.TinyInt: return 1; default: return 0; } } }

        public static SqlType Parse(string name, string a, string b)
        {
            string n = name.ToLowerInvariant();
            int len = a == null ? 0 : a.Equals("max", StringComparison.OrdinalIgnoreCase) ? -1 : int.Parse(a, CultureInfo.InvariantCulture);
            switch (n)
            {
                case "int": case "integer": return new SqlType(TK.Int);
                case "bigint": return new SqlType(TK.BigInt);
                case "smallint": return new SqlType(TK.SmallInt);
                case "tinyint": return new SqlType(TK.TinyInt);
                case "bit": return new SqlType(TK.Bit);
                case "decimal": case "numeric": case "dec":
                    return new SqlType(TK.Decimal, 0, a == null ? 18 : len, b == null ? 0 : int.Parse(b, CultureInfo.InvariantCulture));
                case "money": return new SqlType(TK.Money, 0, 19, 4);
                case "smallmoney": return new SqlType(TK.SmallMoney, 0, 10, 4);
                case "float": return a != null && len <= 24 ? new SqlType(TK.Real) : new SqlType(TK.Float);
                case "real": return new SqlType(TK.Real);
                case "datetime": return new SqlType(TK.DateTime);
                case "smalldatetime": return new SqlType(TK.SmallDateTime);
                case "date": return new SqlType(TK.Date);
                case "time": return new SqlType(TK.Time, 0, 16, a == null ? 7 : len);
                // datetimeoffset becomes datetime2 here, so the time zone offset that SQL Server
                // keeps with each value is lost.
                case "datetime2": case "datetimeoffset": return new SqlType(TK.DateTime2, 0, 27, a == null ? 7 : len);
                case "nvarchar": case "sysname": return new SqlType(TK.NVarChar, n == "sysname" ? 128 : a == null ? 1 : len);
                case "varchar": return new SqlType(TK.VarChar, a == null ? 1 : len);
                case "nchar": return new SqlType(TK.NChar, a == null ? 1 : len);
                case "char": return new SqlType(TK.Char, a == null ? 1 : len);
                case "ntext": case "xml": return new SqlType(TK.NText, -1);
                case "text": return new SqlType(TK.Text, -1);
                case "varbinary": return new SqlType(TK.VarBinary, a == null ? 1 : len);
                case "binary": case "timestamp": case "rowversion": return new SqlType(TK.Binary, a == null ? 8 : len);
                case "image": return new SqlType(TK.Image, -1);
                case "uniqueidentifier": return new SqlType(TK.Guid);
                // sql_variant becomes nvarchar(4000) here, whereas SQL Server keeps each
                // sql_variant value's own base type.
                case "sql_variant": return new SqlType(TK.NVarChar, 4000);
            }
            throw new TsqlError(2715, "Column, parameter, or variable: cannot find data type " + name + ".");
        }

        // The declared type as written into SQLite: "nvarchar(50)", "nvarchar max", "decimal(28,4)", "int identity".
        public string Decl()
        {
            string n = K.ToString().ToLowerInvariant();
            if (K == TK.Guid) n = "uniqueidentifier";
            string s;
            if (K == TK.Decimal) s = "decimal(" + Prec + "," + Scale + ")";
            else if (K == TK.Time || K == TK.DateTime2) s = n + "(" + Scale + ")";
            else if (K == TK.NText || K == TK.Text || K == TK.Image) s = n;
            else if (IsString || IsBinary) s = Len < 0 ? n + " max" : n + "(" + Len + ")";
            else s = n;
            return Identity ? s + " identity" : s;
        }

        public static SqlType FromDecl(string decl)
        {
            if (string.IsNullOrEmpty(decl)) return null;
            string d = decl.Trim();
            bool ident = false;
            int k = d.IndexOf(" identity", StringComparison.OrdinalIgnoreCase);
            if (k > 0) { ident = true; d = d.Substring(0, k); }
            string a = null, b = null;
            if (d.EndsWith(" max", StringComparison.OrdinalIgnoreCase)) { a = "max"; d = d.Substring(0, d.Length - 4); }
            int p = d.IndexOf('(');
            if (p > 0)
            {
                string[] args = d.Substring(p + 1).TrimEnd(')', ' ').Split(',');
                a = args[0].Trim(); if (args.Length > 1) b = args[1].Trim();
                d = d.Substring(0, p);
            }
            try { var t = Parse(d.Trim(), a, b); t.Identity = ident; return t; }
            catch (TsqlError) { return null; }
        }

        public override string ToString() { return Decl(); }
    }

    sealed class TsqlError : Exception
    {
        public int Number, Severity = 16, State = 1, Line;
        public string Proc = "";
        public bool Aborts = true;   // false for RAISERROR, which lets the batch go on
        public TsqlError(int number, string msg) : base(msg) { Number = number; }
    }

    static class Val
    {
        static readonly CultureInfo Inv = CultureInfo.InvariantCulture;
        static readonly DateTime Base1900 = new DateTime(1900, 1, 1);

        public static string Dt(DateTime d)
        {
            return d.TimeOfDay == TimeSpan.Zero ? d.ToString("yyyy-MM-dd", Inv) : d.ToString("yyyy-MM-dd HH:mm:ss.fff", Inv);
        }

        static readonly string[] DateFormats = {
            "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss.fff", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm", "yyyy-MM-dd'T'HH:mm:ss",
            "yyyy-MM-dd'T'HH:mm:ss.fff", "yyyy-MM-dd HH:mm:ss.fffffff", "yyyy-MM-dd'T'HH:mm:ss.fffffff", "yyyy-MM-dd HH:mm:ss.ff",
            "yyyy-MM-dd HH:mm:ss.f", "yyyyMMdd", "yyyyMMdd HH:mm:ss", "yyyyMMdd HH:mm:ss.fff", "yyyy/MM/dd", "yyyy/MM/dd HH:mm:ss" };

        public static bool TryDate(string s, int style, out DateTime d)
        {
            s = s.Trim();
            if (DateTime.TryParseExact(s, DateFormats, Inv, DateTimeStyles.AllowWhiteSpaces, out d)) return true;
            if (style == 103 || style == 3 || style == 104 || style == 105)
            {
                string[] f = { "dd/MM/yyyy", "d/M/yyyy", "dd/MM/yyyy HH:mm:ss", "dd.MM.yyyy", "dd-MM-yyyy", "dd/MM/yy" };
                if (DateTime.TryParseExact(s, f, Inv, DateTimeStyles.AllowWhiteSpaces, out d)) return true;
            }
            return DateTime.TryParse(s, Inv, DateTimeStyles.AllowWhiteSpaces, out d);
        }

        public static bool LooksLikeDate(string s)
        {
            if (s.Length < 10 || s.Length > 27 || s[4] != '-' || s[7] != '-') return false;
            DateTime d; return DateTime.TryParseExact(s, DateFormats, Inv, DateTimeStyles.None, out d);
        }

        public static DateTime ToDate(object v, int style = 0)
        {
            if (v is DateTime) return (DateTime)v;
            if (v is string) { DateTime d; if (TryDate((string)v, style, out d)) return d; throw Conv(v, "datetime"); }
            if (v is long || v is int || v is double || v is decimal) return Base1900.AddDays(Convert.ToDouble(v, Inv));
            throw Conv(v, "datetime");
        }

        public static TsqlError Conv(object v, string to)
        {
            return new TsqlError(245, "Conversion failed when converting the value '" + Str(v) + "' to data type " + to + ".");
        }

        // Number from a stored value: long, double or decimal as they stand, text parsed as T-SQL would.
        public static object Num(object v, bool exact)
        {
            if (v is long || v is double) return v;
            if (v is int || v is short || v is byte) return Convert.ToInt64(v);
            if (v is bool) return (bool)v ? 1L : 0L;
            // A decimal with a fraction turns into a double here, so digits beyond double
            // precision are lost; SQL Server keeps exact decimals up to 38 digits.
            if (v is decimal) { decimal m = (decimal)v; return m == decimal.Truncate(m) && Math.Abs(m) < long.MaxValue ? (object)(long)m : (double)m; }
            if (v is float) return (double)(float)v;
            if (v is string)
            {
                string s = ((string)v).Trim();
                if (s.Length == 0) return 0L;
                long l; double d;
                if (long.TryParse(s, NumberStyles.AllowLeadingSign, Inv, out l)) return l;
                if (double.TryParse(s, NumberStyles.Float, Inv, out d)) return d;
                if (s.Equals("true", StringComparison.OrdinalIgnoreCase)) return 1L;
                if (s.Equals("false", StringComparison.OrdinalIgnoreCase)) return 0L;
            }
            if (v is DateTime) return ((DateTime)v - Base1900).TotalDays;
            throw Conv(v, exact ? "numeric" : "float");
        }

        public static string Str(object v)
        {
            if (v == null || v is DBNull) return null;
            if (v is string) return (string)v;
            // Floats print with up to 15 decimals here, while SQL Server's default float-to-string
            // conversion keeps at most 6 significant digits: CAST(1.23456789e0 AS varchar) gives
            // 1.23457 there.
            if (v is double) return ((double)v).ToString("0.###############", Inv);
            if (v is decimal) return ((decimal)v).ToString(Inv);
            if (v is DateTime) return Dt((DateTime)v);
            if (v is bool) return (bool)v ? "1" : "0";
            if (v is Guid) return ((Guid)v).ToString().ToUpperInvariant();
            if (v is byte[]) return Encoding.Unicode.GetString((byte[])v);
            return Convert.ToString(v, Inv);
        }

        // Converts any value to what SQLite keeps for a column, variable or parameter of type t.
        public static object Store(object v, SqlType t)
        {
            if (v == null || v is DBNull) return null;
            if (t == null) return Plain(v);
            switch (t.K)
            {
                // Values outside the range of int, smallint or tinyint are kept as they are here,
                // where SQL Server raises an arithmetic overflow error.
                case TK.Int: case TK.BigInt: case TK.SmallInt: case TK.TinyInt:
                    { object n = Num(v, true); return n is double ? (long)Math.Truncate((double)n) : n; }
                case TK.Bit:
                    { object n = Num(v, true); return (n is double ? (double)n != 0 : (long)n != 0) ? 1L : 0L; }
                case TK.Decimal: case TK.Money: case TK.SmallMoney:
                    {
                        object n = Num(v, true);
                        // Math.Round rounds half to even here, while SQL Server rounds half away
                        // from zero when converting to decimal or money: 2.5 at scale 0 gives 2
                        // here and 3 in SQL Server.
                        if (n is double) { double r = Math.Round((double)n, Math.Min(t.Scale, 15)); return r == Math.Truncate(r) && Math.Abs(r) < 9e18 ? (object)(long)r : r; }
                        return n;
                    }
                case TK.Float: case TK.Real: return Convert.ToDouble(Num(v, false), Inv);
                // Every date-time type keeps milliseconds here, whereas SQL Server rounds datetime
                // to steps of about 3 ms and smalldatetime to the minute, and datetime2 keeps up
                // to seven fractional digits.
                case TK.DateTime: case TK.SmallDateTime: case TK.DateTime2: return Dt(ToDate(v));
                case TK.Date: return Dt(ToDate(v).Date);
                // time keeps three fractional digits whatever its declared scale, where SQL Server
                // keeps up to seven.
                case TK.Time: return ToDate(v).ToString("HH:mm:ss.fff", Inv);
                case TK.Guid:
                    {
                        if (v is Guid) return ((Guid)v).ToString().ToUpperInvariant();
                        if (v is byte[] && ((byte[])v).Length == 16) return new Guid((byte[])v).ToString().ToUpperInvariant();
                        Guid g; if (System.Guid.TryParse(Str(v), out g)) return Str(v).Trim();
                        throw new TsqlError(8169, "Conversion failed when converting from a character string to uniqueidentifier.");
                    }
                case TK.VarBinary: case TK.Binary: case TK.Image:
                    if (v is byte[]) return v;
                    if (v is string) return Encoding.Unicode.GetBytes((string)v);
                    if (v is long) { var b = BitConverter.GetBytes((long)v); Array.Reverse(b); return b; }
                    throw Conv(v, "varbinary");
                default:
                    {
                        string s = Str(v);
                        // Too-long text is cut silently here, as SQL Server does on CAST and
                        // variable assignment, but an insert into a column fails there with a
                        // truncation error when ANSI_WARNINGS is on.
                        if (t.Len > 0 && s.Length > t.Len) s = s.Substring(0, t.Len);
                        return s;
                    }
            }
        }

        // A .NET value as SQLite keeps it, without a declared type.
        public static object Plain(object v)
        {
            if (v == null || v is DBNull) return null;
            if (v is long || v is double || v is string || v is byte[]) return v;
            if (v is int || v is short || v is byte || v is sbyte || v is ushort || v is uint) return Convert.ToInt64(v);
            if (v is bool) return (bool)v ? 1L : 0L;
            if (v is float) return (double)(float)v;
            if (v is decimal) return Num(v, true);
            if (v is DateTime) return Dt((DateTime)v);
            if (v is Guid) return ((Guid)v).ToString().ToUpperInvariant();
            return Str(v);
        }

        // The type of a stored value when nothing declares one.
        public static SqlType TypeOfValue(object v)
        {
            if (v is long) return (long)v > int.MaxValue || (long)v < int.MinValue ? SqlType.BigInt : SqlType.Int;
            if (v is double) return SqlType.Float;
            if (v is byte[]) return SqlType.VarBinMax;
            if (v is string) return ((string)v).Length > 4000 ? SqlType.NVarMax : SqlType.NVarChar;
            return null;
        }

        // The .NET value the client receives for a stored value of type t.
        public static object Clr(object v, SqlType t)
        {
            if (v == null || v is DBNull) return null;
            switch (t.K)
            {
                case TK.Int: return (int)Convert.ToInt64(Store(v, t));
                case TK.BigInt: return Convert.ToInt64(Store(v, t));
                case TK.SmallInt: return (short)Convert.ToInt64(Store(v, t));
                case TK.TinyInt: return (byte)Convert.ToInt64(Store(v, t));
                case TK.Bit: return Convert.ToInt64(Store(v, t)) != 0;
                case TK.Decimal: case TK.Money: case TK.SmallMoney:
                    {
                        object n = Num(v, true);
                        decimal m = n is long ? (decimal)(long)n : (decimal)(double)n;
                        return Math.Round(m, Math.Min(t.Scale, 28), MidpointRounding.AwayFromZero);
                    }
                case TK.Float: case TK.Real: return Convert.ToDouble(Num(v, false), Inv);
                case TK.DateTime: case TK.SmallDateTime: case TK.DateTime2: return ToDate(v);
                case TK.Date: return ToDate(v).Date;
                case TK.Time: return ToDate(v is string && ((string)v).Length <= 16 ? "1900-01-01 " + v : v).TimeOfDay;
                case TK.Guid:
                    {
                        if (v is byte[] && ((byte[])v).Length == 16) return new Guid((byte[])v);
                        Guid g; if (System.Guid.TryParse(Str(v), out g)) return g;
                        throw new TsqlError(8169, "Conversion failed when converting from a character string to uniqueidentifier.");
                    }
                case TK.VarBinary: case TK.Binary: case TK.Image: return Store(v, t);
                default: return Str(v);
            }
        }
    }
}
