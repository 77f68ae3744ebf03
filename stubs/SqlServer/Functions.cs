// Stand-in for Microsoft SQL Server, which cannot be had here: the T-SQL built-in functions SQLite lacks, added to
// SQLite as functions named tsql_*, and the bridge that lets SQLite call user-defined T-SQL scalar functions.
using System;
using System.Globalization;
using System.Linq;
using System.Text;
using Mono.Data.Sqlite;

namespace SqlServerStandIn
{
    abstract class Fn : SqliteFunction
    {
        protected static readonly CultureInfo Inv = CultureInfo.InvariantCulture;

        public override object Invoke(object[] args)
        {
            try
            {
                object v = Call(args.Select(x => x is DBNull ? null : x).ToArray());
                if (v is int) return (long)(int)v;
                if (v is bool) return (bool)v ? 1L : 0L;
                return v ?? DBNull.Value;
            }
            catch (Exception e)
            {
                var s = Session.Current;
                if (s != null && s.Pending == null) s.Pending = e as TsqlError ?? new TsqlError(245, e.Message);
                return DBNull.Value;
            }
        }

        protected abstract object Call(object[] a);

        protected static long L(object v) { object n = Val.Num(v, true); return n is double ? (long)Math.Truncate((double)n) : (long)n; }
        protected static DateTime D(object v) { return Val.ToDate(v); }

        protected static string Part(object p)
        {
            switch (((string)p).ToLowerInvariant())
            {
                case "yy": case "yyyy": return "year";
                case "qq": case "q": return "quarter";
                case "mm": case "m": return "month";
                case "dy": case "y": return "dayofyear";
                case "dd": case "d": return "day";
                case "wk": case "ww": return "week";
                case "dw": case "w": return "weekday";
                case "hh": return "hour";
                case "mi": case "n": return "minute";
                case "ss": case "s": return "second";
                case "ms": return "millisecond";
                // Unlisted datepart names pass through lowercased, so names SQL Server accepts but
                // this stub lacks, such as microsecond, nanosecond or iso_week, fail here with
                // error 155.
                default: return ((string)p).ToLowerInvariant();
            }
        }

        protected static int DatePart(string part, DateTime d)
        {
            switch (part)
            {
                case "year": return d.Year;
                case "quarter": return (d.Month - 1) / 3 + 1;
                case "month": return d.Month;
                case "dayofyear": return d.DayOfYear;
                case "day": return d.Day;
                // Week and weekday are computed as if DATEFIRST were always 7, with Sunday as the
                // first day of the week; SQL Server follows the session's SET DATEFIRST.
                case "week": return (d.DayOfYear + (int)new DateTime(d.Year, 1, 1).DayOfWeek - 1) / 7 + 1;
                case "weekday": return (int)d.DayOfWeek + 1;
                case "hour": return d.Hour;
                case "minute": return d.Minute;
                case "second": return d.Second;
                case "millisecond": return d.Millisecond;
            }
            throw new TsqlError(155, "'" + part + "' is not a recognized datepart option.");
        }
    }

    [SqliteFunction(Name = "tsql_add", Arguments = 2, FuncType = FunctionType.Scalar)]
    sealed class FAdd : Fn
    {
        protected override object Call(object[] a)
        {
            if (a[0] == null || a[1] == null) return null;
            if (a[0] is string && a[1] is string) return (string)a[0] + (string)a[1];
            if (a[0] is string && Val.LooksLikeDate((string)a[0])) return Val.Dt(D(a[0]).AddDays(Convert.ToDouble(Val.Num(a[1], false), Inv)));
            object x = Val.Num(a[0], false), y = Val.Num(a[1], false);
            // When the long sum overflows, the stub silently returns the double sum; SQL Server
            // raises an arithmetic overflow error instead.
            if (x is long && y is long) { try { return checked((long)x + (long)y); } catch (OverflowException) { } }
            return Convert.ToDouble(x, Inv) + Convert.ToDouble(y, Inv);
        }
    }

    [SqliteFunction(Name = "tsql_getdate", Arguments = 0, FuncType = FunctionType.Scalar)]
    sealed class FGetDate : Fn { protected override object Call(object[] a) { return Val.Dt(DateTime.Now); } }

    [SqliteFunction(Name = "tsql_getutcdate", Arguments = 0, FuncType = FunctionType.Scalar)]
    sealed class FGetUtcDate : Fn { protected override object Call(object[] a) { return Val.Dt(DateTime.UtcNow); } }

    [SqliteFunction(Name = "tsql_newid", Arguments = 0, FuncType = FunctionType.Scalar)]
    sealed class FNewId : Fn { protected override object Call(object[] a) { return Guid.NewGuid().ToString().ToUpperInvariant(); } }

    [SqliteFunction(Name = "tsql_dateadd", Arguments = 3, FuncType = FunctionType.Scalar)]
    sealed class FDateAdd : Fn
    {
        protected override object Call(object[] a)
        {
            if (a[1] == null || a[2] == null) return null;
            long n = L(a[1]); var d = D(a[2]);
            switch (Part(a[0]))
            {
                case "year": d = d.AddYears((int)n); break;
                case "quarter": d = d.AddMonths((int)n * 3); break;
                case "month": d = d.AddMonths((int)n); break;
                case "dayofyear": case "day": case "weekday": d = d.AddDays(n); break;
                case "week": d = d.AddDays(7 * n); break;
                case "hour": d = d.AddHours(n); break;
                case "minute": d = d.AddMinutes(n); break;
                case "second": d = d.AddSeconds(n); break;
                case "millisecond": d = d.AddMilliseconds(n); break;
                default: throw new TsqlError(155, "'" + a[0] + "' is not a recognized dateadd option.");
            }
            return Val.Dt(d);
        }
    }

    [SqliteFunction(Name = "tsql_datediff", Arguments = 3, FuncType = FunctionType.Scalar)]
    sealed class FDateDiff : Fn
    {
        static readonly DateTime Sunday = new DateTime(1900, 1, 7);
        protected override object Call(object[] a)
        {
            if (a[1] == null || a[2] == null) return null;
            DateTime x = D(a[1]), y = D(a[2]);
            switch (Part(a[0]))
            {
                // Counts come back as 64-bit values and never overflow; SQL Server's DATEDIFF
                // returns int and raises an overflow error when the count exceeds that range.
                case "year": return (long)(y.Year - x.Year);
                case "quarter": return (long)((y.Year * 4 + (y.Month - 1) / 3) - (x.Year * 4 + (x.Month - 1) / 3));
                case "month": return (long)((y.Year * 12 + y.Month) - (x.Year * 12 + x.Month));
                case "dayofyear": case "day": case "weekday": return (long)(y.Date - x.Date).TotalDays;
                case "week": return (long)(Math.Floor((y.Date - Sunday).TotalDays / 7) - Math.Floor((x.Date - Sunday).TotalDays / 7));
                case "hour": return (long)Math.Floor((Trunc(y, TimeSpan.TicksPerHour) - Trunc(x, TimeSpan.TicksPerHour)).TotalHours);
                case "minute": return (long)Math.Round((Trunc(y, TimeSpan.TicksPerMinute) - Trunc(x, TimeSpan.TicksPerMinute)).TotalMinutes);
                case "second": return (long)Math.Round((Trunc(y, TimeSpan.TicksPerSecond) - Trunc(x, TimeSpan.TicksPerSecond)).TotalSeconds);
                case "millisecond": return (long)Math.Round((y - x).TotalMilliseconds);
            }
            throw new TsqlError(155, "'" + a[0] + "' is not a recognized datediff option.");
        }
        static DateTime Trunc(DateTime d, long ticks) { return new DateTime(d.Ticks - d.Ticks % ticks); }
    }

    [SqliteFunction(Name = "tsql_datepart", Arguments = 2, FuncType = FunctionType.Scalar)]
    sealed class FDatePart : Fn
    {
        protected override object Call(object[] a) { return a[1] == null ? null : (object)(long)DatePart(Part(a[0]), D(a[1])); }
    }

    [SqliteFunction(Name = "tsql_datename", Arguments = 2, FuncType = FunctionType.Scalar)]
    sealed class FDateName : Fn
    {
        protected override object Call(object[] a)
        {
            if (a[1] == null) return null;
            var d = D(a[1]); string p = Part(a[0]);
            // Month and weekday names are always the invariant-culture English names; SQL Server
            // uses the session language set by SET LANGUAGE.
            if (p == "month") return d.ToString("MMMM", Inv);
            if (p == "weekday") return d.ToString("dddd", Inv);
            return DatePart(p, d).ToString(Inv);
        }
    }

    [SqliteFunction(Name = "tsql_eomonth", Arguments = 2, FuncType = FunctionType.Scalar)]
    sealed class FEoMonth : Fn
    {
        protected override object Call(object[] a)
        {
            if (a[0] == null) return null;
            var d = D(a[0]).AddMonths((int)L(a[1] ?? 0L));
            return Val.Dt(new DateTime(d.Year, d.Month, DateTime.DaysInMonth(d.Year, d.Month)));
        }
    }

    [SqliteFunction(Name = "tsql_todate", Arguments = 3, FuncType = FunctionType.Scalar)]
    sealed class FToDate : Fn
    {
        protected override object Call(object[] a)
        {
            if (a[0] == null) return null;
            if (a[0] is string && ((string)a[0]).Trim().Length == 0) a[0] = "1900-01-01";
            var d = Val.ToDate(a[0], (int)L(a[1] ?? 0L));
            switch ((string)a[2])
            {
                case "date": return Val.Dt(d.Date);
                case "time": return d.ToString("HH:mm:ss.fff", Inv);
                default: return Val.Dt(d);
            }
        }
    }

    [SqliteFunction(Name = "tsql_tostr", Arguments = 3, FuncType = FunctionType.Scalar)]
    sealed class FToStr : Fn
    {
        protected override object Call(object[] a)
        {
            if (a[0] == null) return null;
            int len = (int)L(a[1] ?? -1L), style = (int)L(a[2] ?? 0L);
            string s;
            DateTime d;
            if (style != 0 && a[0] is string && Val.LooksLikeDate((string)a[0]) && Val.TryDate((string)a[0], 0, out d)) s = Style(d, style);
            else s = Val.Str(a[0]);
            return len > 0 && s.Length > len ? s.Substring(0, len) : s;
        }

        static string Style(DateTime d, int style)
        {
            string f;
            switch (style)
            {
                case 1: f = "MM/dd/yy"; break; case 101: f = "MM/dd/yyyy"; break;
                case 2: f = "yy.MM.dd"; break; case 102: f = "yyyy.MM.dd"; break;
                case 3: f = "dd/MM/yy"; break; case 103: f = "dd/MM/yyyy"; break;
                case 4: f = "dd.MM.yy"; break; case 104: f = "dd.MM.yyyy"; break;
                case 5: f = "dd-MM-yy"; break; case 105: f = "dd-MM-yyyy"; break;
                case 6: f = "dd MMM yy"; break; case 106: f = "dd MMM yyyy"; break;
                case 8: case 108: f = "HH:mm:ss"; break;
                case 10: f = "MM-dd-yy"; break; case 110: f = "MM-dd-yyyy"; break;
                case 11: f = "yy/MM/dd"; break; case 111: f = "yyyy/MM/dd"; break;
                case 12: f = "yyMMdd"; break; case 112: f = "yyyyMMdd"; break;
                case 20: case 120: f = "yyyy-MM-dd HH:mm:ss"; break;
                case 21: case 121: f = "yyyy-MM-dd HH:mm:ss.fff"; break;
                case 23: f = "yyyy-MM-dd"; break;
                case 126: f = "yyyy-MM-dd'T'HH:mm:ss.fff"; break;
                // Style numbers missing from this list get the style 0/100 format, including some
                // that SQL Server supports. SQL Server raises an error for a style number it does
                // not know.
                default: f = "MMM d yyyy h:mmtt"; break;
            }
            return d.ToString(f, Inv);
        }
    }

    [SqliteFunction(Name = "tsql_tobit", Arguments = 1, FuncType = FunctionType.Scalar)]
    sealed class FToBit : Fn { protected override object Call(object[] a) { return a[0] == null ? null : Val.Store(a[0], SqlType.Bit); } }

    [SqliteFunction(Name = "tsql_round", Arguments = 3, FuncType = FunctionType.Scalar)]
    sealed class FRound : Fn
    {
        protected override object Call(object[] a)
        {
            if (a[0] == null || a[1] == null) return null;
            object x = Val.Num(a[0], false); int n = (int)L(a[1]); bool trunc = a[2] != null && L(a[2]) != 0;
            if (x is long && n >= 0) return x;
            double v = Convert.ToDouble(x, Inv), f = Math.Pow(10, n);
            double r = trunc ? Math.Truncate(v * f) / f : n >= 0 && n <= 15 ? Math.Round(v, n, MidpointRounding.AwayFromZero) : Math.Round(v * f, MidpointRounding.AwayFromZero) / f;
            return x is long ? (object)(long)r : r;
        }
    }

    [SqliteFunction(Name = "tsql_upper", Arguments = 1, FuncType = FunctionType.Scalar)]
    sealed class FUpper : Fn { protected override object Call(object[] a) { return a[0] == null ? null : Val.Str(a[0]).ToUpperInvariant(); } }

    [SqliteFunction(Name = "tsql_lower", Arguments = 1, FuncType = FunctionType.Scalar)]
    sealed class FLower : Fn { protected override object Call(object[] a) { return a[0] == null ? null : Val.Str(a[0]).ToLowerInvariant(); } }

    [SqliteFunction(Name = "tsql_right", Arguments = 2, FuncType = FunctionType.Scalar)]
    sealed class FRight : Fn
    {
        protected override object Call(object[] a)
        {
            if (a[0] == null || a[1] == null) return null;
            string s = Val.Str(a[0]); long n = L(a[1]);
            // A negative length gives an empty string in this stub; SQL Server raises an invalid
            // length parameter error for RIGHT.
            return n <= 0 ? "" : n >= s.Length ? s : s.Substring(s.Length - (int)n);
        }
    }

    [SqliteFunction(Name = "tsql_charindex", Arguments = -1, FuncType = FunctionType.Scalar)]
    sealed class FCharIndex : Fn
    {
        protected override object Call(object[] a)
        {
            if (a[0] == null || a[1] == null) return null;
            string sub = Val.Str(a[0]), s = Val.Str(a[1]);
            int start = a.Length > 2 && a[2] != null ? Math.Max(1, (int)L(a[2])) : 1;
            if (start > s.Length) return 0L;
            // The search is always case-insensitive by ordinal comparison; in SQL Server, case
            // sensitivity depends on the collation in effect.
            return (long)(s.IndexOf(sub, start - 1, StringComparison.OrdinalIgnoreCase) + 1);
        }
    }

    [SqliteFunction(Name = "tsql_replicate", Arguments = 2, FuncType = FunctionType.Scalar)]
    sealed class FReplicate : Fn
    {
        protected override object Call(object[] a)
        {
            if (a[0] == null || a[1] == null) return null;
            long n = L(a[1]);
            if (n < 0) return null;
            var sb = new StringBuilder(); string s = Val.Str(a[0]);
            for (long k = 0; k < n; k++) sb.Append(s);
            return sb.ToString();
        }
    }

    [SqliteFunction(Name = "tsql_str", Arguments = 3, FuncType = FunctionType.Scalar)]
    sealed class FStr : Fn
    {
        protected override object Call(object[] a)
        {
            if (a[0] == null) return null;
            int len = (int)L(a[1] ?? 10L), dec = (int)Math.Min(16, L(a[2] ?? 0L));
            string s = Math.Round(Convert.ToDouble(Val.Num(a[0], false), Inv), dec, MidpointRounding.AwayFromZero).ToString("F" + dec, Inv);
            return s.Length > len ? new string('*', len) : s.PadLeft(len);
        }
    }

    [SqliteFunction(Name = "tsql_reverse", Arguments = 1, FuncType = FunctionType.Scalar)]
    sealed class FReverse : Fn { protected override object Call(object[] a) { return a[0] == null ? null : new string(Val.Str(a[0]).Reverse().ToArray()); } }

    [SqliteFunction(Name = "tsql_isnumeric", Arguments = 1, FuncType = FunctionType.Scalar)]
    sealed class FIsNumeric : Fn
    {
        protected override object Call(object[] a)
        {
            if (a[0] == null) return 0L;
            if (!(a[0] is string)) return a[0] is byte[] ? 0L : 1L;
            double d;
            return double.TryParse((string)a[0], NumberStyles.Any, Inv, out d) ? 1L : 0L;
        }
    }

    [SqliteFunction(Name = "tsql_isdate", Arguments = 1, FuncType = FunctionType.Scalar)]
    sealed class FIsDate : Fn
    {
        protected override object Call(object[] a) { DateTime d; return a[0] is string && Val.TryDate((string)a[0], 0, out d) ? 1L : 0L; }
    }

    [SqliteFunction(Name = "tsql_dbname", Arguments = 1, FuncType = FunctionType.Scalar)]
    sealed class FDbName : Fn
    {
        protected override object Call(object[] a) { return a[0] == null ? null : Session.Current.Srv.DatabaseName((int)L(a[0])); }
    }

    [SqliteFunction(Name = "tsql_udf", Arguments = -1, FuncType = FunctionType.Scalar)]
    sealed class FUdf : Fn
    {
        protected override object Call(object[] a) { return Session.Current.CallScalar((string)a[0], a.Skip(1).ToArray()); }
    }
}
