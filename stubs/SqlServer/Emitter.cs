// Stand-in for Microsoft SQL Server, which cannot be had here: writes parsed T-SQL as SQLite SQL for one statement,
// binding the batch's variables as parameters and working out the T-SQL type of each result column.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Text;

namespace SqlServerStandIn
{
    sealed class SrcInfo
    {
        public string Alias, Table;
        public Dictionary<string, SqlType> Cols;
    }

    // One column of a query's select list: its name for the client and its T-SQL type where the expression tells it.
    sealed class ItemInfo { public string Name; public SqlType Type; public bool Star; public Ex E; }

    sealed class Emitter
    {
        readonly Session S;
        readonly Frame F;
        public readonly Dictionary<string, object> Params;
        readonly Dictionary<string, string> varParam = new Dictionary<string, string>();
        public Dictionary<string, string> Subst;
        readonly List<List<SrcInfo>> scopes = new List<List<SrcInfo>>();
        readonly List<Dictionary<string, List<ItemInfo>>> ctes = new List<Dictionary<string, List<ItemInfo>>>();
        readonly Dictionary<Ex, SqlType> subTypes = new Dictionary<Ex, SqlType>();
        public bool NoParams;   // DEFAULT clauses and views: no variables may appear
        public Dictionary<string, SqlType> StarTypes;   // types of the columns that an outer * takes from derived tables and functions

        public Emitter(Session s, Frame f, Dictionary<string, object> shared = null) { S = s; F = f; Params = shared ?? new Dictionary<string, object>(); }

        public static string Q(string name) { return "`" + name.Replace("`", "``") + "`"; }
        static string Lit(string s) { return "'" + s.Replace("'", "''") + "'"; }
        static bool Eq(string a, string b) { return string.Equals(a, b, StringComparison.OrdinalIgnoreCase); }

        public string Value(object v)
        {
            if (v == null) return "NULL";
            if (v is long) return ((long)v).ToString(CultureInfo.InvariantCulture);
            if (v is double) return ((double)v).ToString("R", CultureInfo.InvariantCulture);
            if (v is string) return Lit((string)v);
            string p = "@p" + Params.Count;
            Params[p] = v;
            return p;
        }

        // ---- names
        public string TableSql(string[] parts, out string alias)
        {
            string name = parts.Last();
            alias = null;
            if (name.StartsWith("@"))
            {
                Var v;
                if (F == null || !F.Vars.TryGetValue(name.ToLowerInvariant(), out v) || v.Table == null)
                    throw new TsqlError(1087, "Must declare the table variable \"" + name + "\".");
                alias = name; return v.Table;
            }
            string schema = parts.Length > 1 ? parts[parts.Length - 2] : "";
            string key = Session.SysKey(schema, name);
            if (key != null) { alias = name; return S.SysTable(key); }
            string db = parts.Length > 2 ? parts[parts.Length - 3] : "";
            // tempdb's tables are kept in the connection's own database, where SELECT ... INTO [tempdb]..[t] writes them.
            if (db != "" && !Eq(db, S.Db.Name) && !Eq(db, "tempdb")) { alias = name; return S.OtherDbTable(db, name); }
            return name;
        }

        List<ItemInfo> CteCols(string name)
        {
            for (int k = ctes.Count - 1; k >= 0; k--) { List<ItemInfo> c; if (ctes[k].TryGetValue(name, out c)) return c; }
            return null;
        }

        public void Push(List<SrcInfo> scope) { scopes.Add(scope); }

        // Writes a WITH list; its names stay visible until the caller's statement is written.
        public string With(List<Cte> with)
        {
            var sb = new StringBuilder();
            var d = new Dictionary<string, List<ItemInfo>>(StringComparer.OrdinalIgnoreCase);
            ctes.Add(d);
            sb.Append("WITH RECURSIVE ");
            for (int k = 0; k < with.Count; k++)
            {
                var c = with[k];
                var ci = new List<ItemInfo>();
                d[c.Name] = ci;   // visible to itself for recursive queries
                if (k > 0) sb.Append(", ");
                sb.Append(Q(c.Name));
                if (c.Cols != null) sb.Append(" (").Append(string.Join(", ", c.Cols.Select(Q))).Append(")");
                var inner = new List<ItemInfo>();
                sb.Append(" AS (").Append(Query(c.Q, inner)).Append(")");
                for (int j = 0; j < inner.Count; j++)
                    ci.Add(new ItemInfo { Name = c.Cols != null && j < c.Cols.Count ? c.Cols[j] : inner[j].Name, Type = inner[j].Type, Star = inner[j].Star });
            }
            return sb.Append(' ').ToString();
        }

        // ---- queries
        public string Query(Query q, List<ItemInfo> items, List<SqlType> wrap = null)
        {
            var sb = new StringBuilder();
            bool pushed = false;
            if (q.With != null) { sb.Append(With(q.With)); pushed = true; }
            bool single = q.Rest.Count == 0;
            sb.Append(Core(q.First, items, wrap, single ? q.Order : null, q.First.Top));
            foreach (var r in q.Rest)
            {
                sb.Append(' ').Append(r.Key).Append(' ');
                sb.Append(Core(r.Value, null, wrap, null, null));
            }
            if (!single)
            {
                if (q.Order.Count > 0) sb.Append(" ORDER BY ").Append(string.Join(", ", q.Order.Select(o => Emit(o.E) + (o.Desc ? " DESC" : ""))));
                // Only the first query's TOP is written here, and it becomes a LIMIT on the whole
                // combined result; a TOP on a later query of the UNION is dropped. SQL Server
                // limits each query by its own TOP, so SELECT TOP 1 ... UNION ALL SELECT TOP 1 ...
                // gives two rows there and one here.
                if (q.First.Top != null && !q.First.TopPercent) sb.Append(" LIMIT ").Append(Emit(q.First.Top));
            }
            if (pushed) ctes.RemoveAt(ctes.Count - 1);
            return sb.ToString();
        }

        string Core(Select s, List<ItemInfo> items, List<SqlType> wrap, List<OrderItem> order, Ex top)
        {
            if (s.Into != null && items == null) throw new TsqlError(1038, "SELECT INTO is allowed only in the first query of a statement.");
            var scope = new List<SrcInfo>();
            scopes.Add(scope);
            try
            {
                var sb = new StringBuilder("SELECT ");
                string from = s.From.Count > 0 ? " FROM " + string.Join(", ", s.From.Select(x => Source(x, scope))) : "";
                if (scopes.Count == 1 && s.Items.Any(x => x.E is EStar))
                {
                    StarTypes = StarTypes ?? new Dictionary<string, SqlType>(StringComparer.OrdinalIgnoreCase);
                    foreach (var si in scope.Where(x => x.Cols != null))
                        foreach (var kv in si.Cols) if (kv.Value != null && !StarTypes.ContainsKey(kv.Key)) StarTypes[kv.Key] = kv.Value;
                }
                if (s.Distinct) sb.Append("DISTINCT ");
                bool stars = s.Items.Any(x => x.E is EStar);
                for (int k = 0; k < s.Items.Count; k++)
                {
                    var it = s.Items[k];
                    if (k > 0) sb.Append(", ");
                    var st = it.E as EStar;
                    if (st != null)
                    {
                        sb.Append(st.Qual == null ? "*" : Q(st.Qual.Last()) + ".*");
                        if (items != null) items.Add(new ItemInfo { Star = true, E = it.E });
                        continue;
                    }
                    string e = Emit(it.E);
                    SqlType ty = TypeOf(it.E);
                    if (wrap != null && !stars && k < wrap.Count) e = Conv(e, ty, wrap[k]);
                    string name = it.Alias ?? (it.E is ECol ? ((ECol)it.E).Parts.Last() : "");
                    sb.Append(e).Append(" AS ").Append(Q(name.Length > 0 && it.AssignVar == null ? name : "__c" + k));
                    if (items != null) items.Add(new ItemInfo { Name = name, Type = ty, E = it.E });
                }
                sb.Append(from);
                if (s.Where != null) sb.Append(" WHERE ").Append(Emit(s.Where));
                if (s.Group.Count > 0) sb.Append(" GROUP BY ").Append(string.Join(", ", s.Group.Select(Emit)));
                if (s.Having != null) sb.Append(" HAVING ").Append(Emit(s.Having));
                if (order != null && order.Count > 0) sb.Append(" ORDER BY ").Append(string.Join(", ", order.Select(o => Emit(o.E) + (o.Desc ? " DESC" : ""))));
                // TOP ... PERCENT adds no LIMIT here, so every row is returned; SQL Server returns
                // only that percentage of the rows.
                if (top != null && !s.TopPercent) sb.Append(" LIMIT ").Append(Emit(top));
                return sb.ToString();
            }
            finally { scopes.RemoveAt(scopes.Count - 1); }
        }

        public string Source(Src src, List<SrcInfo> scope)
        {
            var j = src as SJoin;
            if (j != null)
            {
                string l = Source(j.L, scope);
                string r = Source(j.R, scope);
                if (j.R is SJoin) r = "(" + r + ")";
                string kw = j.Type == "CROSS" ? " CROSS JOIN " : j.Type == "FULL" ? " FULL OUTER JOIN " : " " + j.Type + " JOIN ";
                return l + kw + r + (j.On != null ? " ON " + Emit(j.On) : "");
            }
            var t = src as STable;
            if (t != null)
            {
                string last = t.Name.Last();
                var cte = CteCols(last);
                if (cte != null && t.Name.Length == 1)
                {
                    scope.Add(new SrcInfo { Alias = t.Alias ?? last, Table = null, Cols = ColsOf(cte) });
                    return Q(last) + (t.Alias != null ? " AS " + Q(t.Alias) : "");
                }
                string alias;
                string sql = TableSql(t.Name, out alias);
                alias = t.Alias ?? alias;
                scope.Add(new SrcInfo { Alias = alias ?? last, Table = sql });
                return Q(sql) + (alias != null ? " AS " + Q(alias) : "");
            }
            var d = src as SDerived;
            if (d != null)
            {
                var items = new List<ItemInfo>();
                string inner = Query(d.Q, items);
                if (d.Cols != null)
                {
                    if (items.Any(x => x.Star)) throw new TsqlError(8158, "A derived table with a column list must not select *.");
                    var names = items.Select((x, k) => Q(x.Name.Length > 0 ? x.Name : "__c" + k)).ToList();
                    inner = "SELECT " + string.Join(", ", d.Cols.Select((c, k) => "`__d`." + names[k] + " AS " + Q(c))) + " FROM (" + inner + ") AS `__d`";
                    for (int k = 0; k < items.Count && k < d.Cols.Count; k++) items[k].Name = d.Cols[k];
                }
                scope.Add(new SrcInfo { Alias = d.Alias, Cols = ColsOf(items) });
                return "(" + inner + ") AS " + Q(d.Alias);
            }
            var f = (SFunc)src;
            var obj = S.Object(f.Name.Last());
            if (obj == null || (obj.Type != "IF" && obj.Type != "TF")) throw new TsqlError(208, "Invalid object name '" + string.Join(".", f.Name) + "'.");
            var def = (SCreateFunc)obj.Def;
            if (def.Params.Count != f.Args.Count) throw new TsqlError(216, "Parameters supplied for object '" + obj.Name + "' do not match.");
            string al = f.Alias ?? obj.Name;
            if (obj.Type == "TF")
            {
                var args = f.Args.Select(a => S.Eval(a, F)).ToList();
                string tmp = S.RunTableFunction(obj, args, F);
                scope.Add(new SrcInfo { Alias = al, Table = tmp });
                return Q(tmp) + " AS " + Q(al);
            }
            var sub = new Emitter(S, null, Params) { Subst = new Dictionary<string, string>() };
            for (int k = 0; k < def.Params.Count; k++) sub.Subst[def.Params[k].Name] = "(" + Emit(f.Args[k]) + ")";
            var fitems = new List<ItemInfo>();
            string body = sub.Query(def.Inline, fitems);
            scope.Add(new SrcInfo { Alias = al, Cols = ColsOf(fitems) });
            return "(" + body + ") AS " + Q(al);
        }

        static Dictionary<string, SqlType> ColsOf(List<ItemInfo> items)
        {
            var d = new Dictionary<string, SqlType>(StringComparer.OrdinalIgnoreCase);
            foreach (var x in items) if (!x.Star && x.Name != null && !d.ContainsKey(x.Name)) d[x.Name] = x.Type;
            return d;
        }

        // ---- types
        SqlType ColType(ECol c)
        {
            string col = c.Parts.Last();
            string qual = c.Parts.Length >= 2 ? c.Parts[c.Parts.Length - 2] : null;
            for (int k = scopes.Count - 1; k >= 0; k--)
                foreach (var s in scopes[k])
                {
                    if (qual != null && !Eq(s.Alias, qual) && !Eq(s.Table, qual)) continue;
                    if (s.Cols == null)
                    {
                        s.Cols = new Dictionary<string, SqlType>(StringComparer.OrdinalIgnoreCase);
                        if (s.Table != null) foreach (var ci in S.TableCols(s.Table)) s.Cols[ci.Name] = ci.Type;
                    }
                    SqlType t;
                    if (s.Cols.TryGetValue(col, out t)) return t;
                }
            return null;
        }

        public SqlType TypeOf(Ex e)
        {
            var lit = e as ELit;
            if (lit != null)
            {
                // An integer literal outside the int range is typed bigint here; SQL Server types
                // such a literal as decimal with scale 0 and as many digits of precision as the
                // literal has.
                if (lit.V is long) return (long)lit.V > int.MaxValue || (long)lit.V < int.MinValue ? SqlType.BigInt : SqlType.Int;
                // A decimal literal gets a precision of at least 18 here, so 1.50 is typed
                // decimal(18,2); SQL Server types a literal by its own digits, so 1.50 is
                // decimal(3,2) there.
                if (lit.V is decimal) { var m = (decimal)lit.V; int sc = (decimal.GetBits(m)[3] >> 16) & 0xFF; return new SqlType(TK.Decimal, 0, Math.Max(18, sc + 1), sc); }
                if (lit.V is double) return SqlType.Float;
                if (lit.V is string) return new SqlType(lit.Unicode ? TK.NVarChar : TK.VarChar, Math.Max(1, ((string)lit.V).Length));
                if (lit.V is byte[]) return new SqlType(TK.VarBinary, Math.Max(1, ((byte[])lit.V).Length));
                return null;
            }
            var v = e as EVar;
            if (v != null)
            {
                if (Subst != null && Subst.ContainsKey(v.Name)) return null;
                switch (v.Name)
                {
                    case "@@servername": case "@@version": case "@@language": return SqlType.NVarChar;
                    case "@@identity": return new SqlType(TK.Decimal, 0, 38, 0);
                    case "@@fetch_status": case "@@rowcount": case "@@trancount": case "@@error": case "@@spid": case "@@nestlevel": case "@@datefirst": return SqlType.Int;
                }
                Var x;
                return F != null && F.Vars.TryGetValue(v.Name, out x) ? x.Type : null;
            }
            if (e is ECol) return ColType((ECol)e);
            var c = e as ECast; if (c != null) return c.To;
            var u = e as EUn; if (u != null) return u.Op == "NOT" ? null : TypeOf(u.A);
            var b = e as EBin;
            if (b != null)
            {
                if (b.Op == "&" || b.Op == "|" || b.Op == "^") return TypeOf(b.A) ?? SqlType.Int;
                if (b.Op != "+" && b.Op != "-" && b.Op != "*" && b.Op != "/" && b.Op != "%") return null;
                var ta = TypeOf(b.A); var tb = TypeOf(b.B);
                if (b.Op == "+" && ta != null && tb != null && ta.IsString && tb.IsString)
                    return new SqlType(ta.IsUnicode || tb.IsUnicode ? TK.NVarChar : TK.VarChar, ta.Len < 0 || tb.Len < 0 || ta.Len + tb.Len > 4000 ? -1 : ta.Len + tb.Len);
                if (ta != null && ta.IsDate) return ta;
                if (ta == null || tb == null)
                {
                    var known = ta ?? tb;
                    return known == null ? null : known.IsNumeric || (b.Op == "+" && known.IsString) ? known : null;
                }
                if (ta.IsString) return tb.IsNumeric ? tb : null;
                if (tb.IsString) return ta.IsNumeric ? ta : null;
                var w = ta.Rank >= tb.Rank ? ta : tb;
                if (w.K == TK.Bit || w.K == TK.TinyInt || w.K == TK.SmallInt) return SqlType.Int;
                if (w.K == TK.Decimal && (b.Op == "*" || b.Op == "/"))
                {
                    int sa = ta.K == TK.Decimal ? ta.Scale : 0, sb = tb.K == TK.Decimal ? tb.Scale : 0;
                    return new SqlType(TK.Decimal, 0, 38, Math.Min(38, b.Op == "*" ? sa + sb : Math.Max(6, sa)));
                }
                return w;
            }
            var cs = e as ECase;
            if (cs != null)
            {
                // Strings in every branch whose type is known: the longest of them, or any length where a branch's is not known
                // (a function's column), as SQL Server types such a CASE ('' or a column).
                var ts = cs.Whens.Select(w => TypeOf(w[1])).Concat(cs.Else != null ? new[] { TypeOf(cs.Else) } : new SqlType[0]).ToList();
                var known = ts.Where(t => t != null).ToList();
                if (ts.Count > 1 && known.Count > 0 && known.All(t => t.IsString))
                    return new SqlType(known.Any(t => t.IsUnicode) || known.Count < ts.Count ? TK.NVarChar : TK.VarChar,
                        known.Count < ts.Count || known.Any(t => t.Len < 0) ? -1 : known.Max(t => t.Len));
                foreach (var w in cs.Whens) { var t = TypeOf(w[1]); if (t != null) return t; }
                return cs.Else != null ? TypeOf(cs.Else) : null;
            }
            var sub = e as ESub;
            if (sub != null) { SqlType t; return subTypes.TryGetValue(e, out t) ? t : null; }
            var f = e as EFunc;
            if (f != null) return FuncType(f);
            return null;
        }

        SqlType FuncType(EFunc f)
        {
            if (f.Schema != null || S.IsUserFunction(f.Name))
            {
                var o = S.Object(f.Name);
                return o != null && o.Def is SCreateFunc ? ((SCreateFunc)o.Def).Returns : null;
            }
            SqlType a0 = f.Args.Count > 0 && !(f.Args[0] is EStar) && !(f.Args[0] is EDatePart) ? TypeOf(f.Args[0]) : null;
            switch (f.Name)
            {
                case "ISNULL": return a0 ?? (f.Args.Count > 1 ? TypeOf(f.Args[1]) : null);
                // COALESCE takes the type of its first argument whose type is known, so
                // COALESCE(an int, a decimal) is typed int here; SQL Server gives it the argument
                // type of highest precedence, decimal in that case.
                case "COALESCE": foreach (var a in f.Args) { var t = TypeOf(a); if (t != null) return t; } return null;
                case "FLOOR": case "CEILING": return a0 != null && a0.K == TK.Decimal ? new SqlType(TK.Decimal, 0, a0.Prec, 0) : a0;
                case "NULLIF": case "MIN": case "MAX": case "ABS": case "ROUND": case "SIGN": case "POWER": case "FIRST_VALUE": case "LAST_VALUE": case "LAG": case "LEAD": return a0;
                case "IIF": return TypeOf(f.Args[1]) ?? TypeOf(f.Args[2]);
                case "SUM": case "AVG":
                    if (a0 == null) return null;
                    // AVG of a decimal(p,s) keeps scale s here; SQL Server returns decimal(38,
                    // max(s,6)) for AVG, so AVG over a decimal(10,2) column is decimal(38,6)
                    // there.
                    if (a0.K == TK.Decimal) return new SqlType(TK.Decimal, 0, 38, a0.Scale);
                    if (a0.K == TK.Bit || a0.K == TK.TinyInt || a0.K == TK.SmallInt) return SqlType.Int;
                    return a0;
                case "COUNT": case "LEN": case "CHARINDEX": case "PATINDEX": case "DATEDIFF": case "DATEPART": case "YEAR": case "MONTH": case "DAY":
                case "DATALENGTH": case "ISNUMERIC": case "ISDATE": case "ASCII": case "UNICODE": case "OBJECT_ID": case "COL_LENGTH": case "DB_ID":
                case "ERROR_NUMBER": case "ERROR_SEVERITY": case "ERROR_STATE": case "ERROR_LINE": case "@@SPID": return SqlType.Int;
                case "COUNT_BIG": case "ROW_NUMBER": case "RANK": case "DENSE_RANK": case "NTILE": case "DATEDIFF_BIG": return SqlType.BigInt;
                // SYSDATETIME and SYSUTCDATETIME are typed datetime here; SQL Server returns
                // datetime2(7) for both.
                case "GETDATE": case "SYSDATETIME": case "GETUTCDATE": case "SYSUTCDATETIME": return SqlType.DateTime;
                case "DATEADD": { var t = TypeOf(f.Args[2]); return t != null && t.IsDate ? t : SqlType.DateTime; }
                case "EOMONTH": case "DATEFROMPARTS": return new SqlType(TK.Date);
                case "NEWID": return SqlType.Guid;
                case "SCOPE_IDENTITY": case "IDENT_CURRENT": return new SqlType(TK.Decimal, 0, 38, 0);
                case "UPPER": case "LOWER": case "LTRIM": case "RTRIM": case "TRIM": case "REPLACE": case "SUBSTRING": case "LEFT": case "RIGHT": case "STUFF": case "REVERSE": case "REPLICATE":
                    return a0 != null && a0.IsString ? new SqlType(a0.IsUnicode ? TK.NVarChar : TK.VarChar, f.Name == "REPLICATE" || f.Name == "STUFF" || f.Name == "REPLACE" ? -1 : a0.Len) : SqlType.NVarChar;
                case "SPACE": case "STR": case "CONCAT": case "DATENAME": case "CHAR": case "NCHAR": case "DB_NAME": case "HOST_NAME": case "SUSER_SNAME": case "SUSER_NAME":
                case "USER_NAME": case "APP_NAME": case "OBJECT_NAME": case "ERROR_MESSAGE": case "ERROR_PROCEDURE": case "SERVERPROPERTY": case "FORMAT": return SqlType.NVarChar;
                case "SQRT": case "EXP": case "LOG": case "LOG10": case "PI": case "RAND": case "SIN": case "COS": case "TAN": case "ASIN": case "ACOS": case "ATAN": case "ATN2": case "SQUARE": return SqlType.Float;
            }
            return null;
        }

        // Wraps a value going into a column of type 'to' so that dates and bits are kept the one way this server keeps them.
        public string Conv(string sql, SqlType from, SqlType to)
        {
            if (to == null) return sql;
            if (to.IsDate && !(from != null && from.IsDate)) return "tsql_todate(" + sql + ", 0, '" + (to.K == TK.Date ? "date" : "datetime") + "')";
            if (to.K == TK.Bit && !(from != null && from.K == TK.Bit)) return "tsql_tobit(" + sql + ")";
            return sql;
        }

        // ---- expressions
        public string Emit(Ex e)
        {
            var lit = e as ELit;
            if (lit != null)
            {
                if (lit.V == null) return "NULL";
                if (lit.V is long) return ((long)lit.V).ToString(CultureInfo.InvariantCulture);
                if (lit.V is decimal) return ((decimal)lit.V).ToString(CultureInfo.InvariantCulture);
                if (lit.V is double) { string d = ((double)lit.V).ToString("R", CultureInfo.InvariantCulture); return d.Contains(".") || d.Contains("E") ? d : d + ".0"; }
                if (lit.V is string)
                {
                    string s = (string)lit.V;
                    DateTime dt;
                    if (Val.LooksLikeDate(s) && Val.TryDate(s, 0, out dt)) s = Val.Dt(dt);
                    return Lit(s);
                }
                var b = (byte[])lit.V;
                return "X'" + BitConverter.ToString(b).Replace("-", "") + "'";
            }
            var v = e as EVar;
            if (v != null) return VarRef(v.Name);
            var c = e as ECol;
            if (c != null)
            {
                if (c.Parts.Length == 1) return Q(c.Parts[0]);
                string qual = c.Parts[c.Parts.Length - 2];
                return Q(qual) + "." + Q(c.Parts.Last());
            }
            var st = e as EStar;
            if (st != null) return st.Qual == null ? "*" : Q(st.Qual.Last()) + ".*";
            var u = e as EUn;
            if (u != null) return u.Op == "NOT" ? "(NOT " + Emit(u.A) + ")" : "(" + u.Op + Emit(u.A) + ")";
            var bin = e as EBin;
            if (bin != null) return Binary(bin);
            var cs = e as ECase;
            if (cs != null)
            {
                var sb = new StringBuilder("CASE");
                if (cs.Operand != null) sb.Append(' ').Append(Emit(cs.Operand));
                foreach (var w in cs.Whens) sb.Append(" WHEN ").Append(Emit(w[0])).Append(" THEN ").Append(Emit(w[1]));
                if (cs.Else != null) sb.Append(" ELSE ").Append(Emit(cs.Else));
                return sb.Append(" END").ToString();
            }
            var bt = e as EBetween;
            if (bt != null) return "(" + Emit(bt.A) + (bt.Not ? " NOT" : "") + " BETWEEN " + Emit(bt.Lo) + " AND " + Emit(bt.Hi) + ")";
            var ein = e as EIn;
            if (ein != null)
                return "(" + Emit(ein.A) + (ein.Not ? " NOT" : "") + " IN (" + (ein.Sub != null ? Query(ein.Sub, null) : string.Join(", ", ein.List.Select(Emit))) + "))";
            var lk = e as ELike;
            if (lk != null) return "(" + Emit(lk.A) + (lk.Not ? " NOT" : "") + " LIKE " + Emit(lk.Pat) + (lk.Esc != null ? " ESCAPE " + Emit(lk.Esc) : "") + ")";
            var isn = e as EIsNull;
            if (isn != null) return "(" + Emit(isn.A) + (isn.Not ? " IS NOT NULL)" : " IS NULL)");
            var ex = e as EExists;
            if (ex != null) return "(EXISTS (" + Query(ex.Q, null) + "))";
            var sub = e as ESub;
            if (sub != null)
            {
                var items = new List<ItemInfo>();
                string q = Query(sub.Q, items);
                if (items.Count > 0) subTypes[e] = items[0].Type;
                return "(" + q + ")";
            }
            var cast = e as ECast;
            if (cast != null) return Cast(cast);
            var dp = e as EDatePart;
            if (dp != null) return Lit(dp.Part);
            return Func((EFunc)e);
        }

        string VarRef(string name)
        {
            string s;
            if (Subst != null && Subst.TryGetValue(name, out s)) return s;
            if (name.StartsWith("@@")) return Value(S.Global(name, F));
            if (NoParams) throw new TsqlError(137, "Must declare the scalar variable \"" + name + "\".");
            if (varParam.TryGetValue(name, out s)) return s;
            Var v;
            if (F == null || !F.Vars.TryGetValue(name, out v) || v.Table != null)
                throw new TsqlError(137, "Must declare the scalar variable \"" + name + "\".");
            s = "@v" + varParam.Count;
            varParam[name] = s;
            Params[s] = v.Value;
            return s;
        }

        string Binary(EBin b)
        {
            string op = b.Op;
            if (op == "AND" || op == "OR")
            {
                // Long chains (a AND b AND c ...) are walked without recursion.
                var parts = new List<Ex>();
                Ex x = b;
                while (x is EBin && ((EBin)x).Op == op) { parts.Add(((EBin)x).B); x = ((EBin)x).A; }
                parts.Add(x);
                parts.Reverse();
                return "(" + string.Join(" " + op + " ", parts.Select(Emit)) + ")";
            }
            if (op == "!=") op = "<>"; else if (op == "!<") op = ">="; else if (op == "!>") op = "<=";
            string a = Emit(b.A), c = Emit(b.B);
            if (op == "^") return "((" + a + " | " + c + ") - (" + a + " & " + c + "))";
            if (op == "+")
            {
                var ta = TypeOf(b.A); var tb = TypeOf(b.B);
                bool sa = ta != null && ta.IsString, sb = tb != null && tb.IsString;
                if (sa && sb) return "(" + a + " || " + c + ")";
                if ((ta != null && ta.IsDate) || (tb != null && tb.IsDate)) return "tsql_add(" + a + ", " + c + ")";
                if ((ta != null && !sa) || (tb != null && !sb)) return "(" + a + " + " + c + ")";
                return "tsql_add(" + a + ", " + c + ")";
            }
            if (op == "-")
            {
                var ta = TypeOf(b.A);
                if (ta != null && ta.IsDate) return "tsql_add(" + a + ", -(" + c + "))";
            }
            // An integer division by zero gives NULL in SQLite, with no error; SQL Server raises
            // error 8134 for it.
            if (op == "/")
            {
                // SQLite keeps whole decimals as integers and would divide them as such; T-SQL's decimal quotient keeps its fraction.
                var ta = TypeOf(b.A); var tb = TypeOf(b.B);
                if ((ta != null && !ta.IsInteger && ta.IsNumeric) || (tb != null && !tb.IsInteger && tb.IsNumeric)) return "(CAST(" + a + " AS REAL) / " + c + ")";
            }
            return "(" + a + " " + op + " " + c + ")";
        }

        string Cast(ECast c)
        {
            string a = Emit(c.A);
            string style = c.Style != null ? Emit(c.Style) : "0";
            var t = c.To;
            if (t.K == TK.Bit) return "tsql_tobit(" + a + ")";
            // No range is checked for tinyint, smallint or int. SQLite's CAST also turns text that
            // is not a number into 0, so CAST('abc' AS INTEGER) is 0 here, where SQL Server raises
            // a conversion error.
            if (t.IsInteger) return "CAST(" + a + " AS INTEGER)";
            // Only the scale of the target type is used here, and the value is held as a REAL. SQL
            // Server keeps exact decimals and raises an overflow error when a value has more
            // digits than the declared precision allows.
            if (t.K == TK.Decimal || t.K == TK.Money || t.K == TK.SmallMoney) return "tsql_round(CAST(" + a + " AS REAL), " + t.Scale + ", 0)";
            if (t.K == TK.Float || t.K == TK.Real) return "CAST(" + a + " AS REAL)";
            if (t.IsDate) return "tsql_todate(" + a + ", " + style + ", '" + (t.K == TK.Date ? "date" : "datetime") + "')";
            if (t.K == TK.Time) return "tsql_todate(" + a + ", " + style + ", 'time')";
            if (t.IsString)
            {
                var from = TypeOf(c.A);
                if (from != null && (from.K == TK.Decimal || from.K == TK.Money || from.K == TK.SmallMoney) && c.Style == null)
                    a = "(CASE WHEN " + a + " IS NULL THEN NULL ELSE printf('%." + from.Scale + "f', " + a + ") END)";
                return "tsql_tostr(" + a + ", " + t.Len + ", " + style + ")";
            }
            if (t.IsBinary) return "CAST(" + a + " AS BLOB)";
            return "CAST(" + a + " AS TEXT)";
        }

        string Args(EFunc f, int from = 0) { return string.Join(", ", f.Args.Skip(from).Select(Emit)); }

        string Func(EFunc f)
        {
            if (f.Schema != null || S.IsUserFunction(f.Name)) return UserFunc(f);
            string n = f.Name;
            string over = "";
            if (f.Over != null)
            {
                var parts = new List<string>();
                if (f.Over.Part.Count > 0) parts.Add("PARTITION BY " + string.Join(", ", f.Over.Part.Select(Emit)));
                if (f.Over.Order.Count > 0) parts.Add("ORDER BY " + string.Join(", ", f.Over.Order.Select(o => Emit(o.E) + (o.Desc ? " DESC" : ""))));
                over = " OVER (" + string.Join(" ", parts) + ")";
            }
            int na = f.Args.Count;
            switch (n)
            {
                case "COUNT": case "COUNT_BIG":
                    return "COUNT(" + (f.Distinct ? "DISTINCT " : "") + (na == 1 && f.Args[0] is EStar ? "*" : Args(f)) + ")" + over;
                case "SUM": case "AVG": case "MIN": case "MAX":
                    // SQLite's AVG always returns a floating-point value, so AVG over an int
                    // column keeps its fraction here (AVG of 1 and 2 gives 1.5), whereas SQL
                    // Server's AVG of int returns an int (1).
                    return n + "(" + (f.Distinct ? "DISTINCT " : "") + Args(f) + ")" + over;
                case "ROW_NUMBER": case "RANK": case "DENSE_RANK": case "NTILE": case "LAG": case "LEAD": case "FIRST_VALUE": case "LAST_VALUE":
                    return n + "(" + Args(f) + ")" + over;
                case "ISNULL": return "IFNULL(" + Args(f) + ")";
                case "STRING_AGG": return "GROUP_CONCAT(" + Args(f) + ")";
                // COALESCE with one argument is written as that argument alone here; SQL Server
                // rejects COALESCE with fewer than two arguments.
                case "COALESCE": return na == 1 ? Emit(f.Args[0]) : "COALESCE(" + Args(f) + ")";
                case "NULLIF": return "NULLIF(" + Args(f) + ")";
                case "IIF": return "(CASE WHEN " + Emit(f.Args[0]) + " THEN " + Emit(f.Args[1]) + " ELSE " + Emit(f.Args[2]) + " END)";
                case "LEN": return "LENGTH(RTRIM(" + Emit(f.Args[0]) + "))";
                // This counts the UTF-8 bytes of the value's text form, so DATALENGTH(N'abc') is 3
                // and DATALENGTH of the int 5 is 1; SQL Server counts the stored bytes, giving 6
                // and 4.
                case "DATALENGTH": return "LENGTH(CAST(" + Emit(f.Args[0]) + " AS BLOB))";
                case "SUBSTRING": return "SUBSTR(" + Args(f) + ")";
                case "LEFT": return "SUBSTR(" + Emit(f.Args[0]) + ", 1, " + Emit(f.Args[1]) + ")";
                case "RIGHT": return "tsql_right(" + Args(f) + ")";
                case "CHARINDEX": return "tsql_charindex(" + Args(f) + ")";
                case "UPPER": return "tsql_upper(" + Args(f) + ")";
                case "LOWER": return "tsql_lower(" + Args(f) + ")";
                case "LTRIM": case "RTRIM": case "TRIM": case "REPLACE": case "ABS": case "SIGN": case "SQRT": case "EXP": case "PI": case "SIN": case "COS":
                case "TAN": case "ASIN": case "ACOS": case "ATAN": case "LOG10": case "FLOOR":
                    return n + "(" + Args(f) + ")";
                case "CEILING": return "CEIL(" + Args(f) + ")";
                case "POWER": return "POW(" + Args(f) + ")";
                case "LOG": return na == 1 ? "LN(" + Args(f) + ")" : "LOG(" + Emit(f.Args[1]) + ", " + Emit(f.Args[0]) + ")";
                case "ATN2": return "ATAN2(" + Args(f) + ")";
                case "SQUARE": return "(" + Emit(f.Args[0]) + " * " + Emit(f.Args[0]) + ")";
                // The seed of RAND(seed) is not used, so the same seed gives a different value on
                // each call; SQL Server's seeded RAND returns a repeatable value.
                case "RAND": return "((RANDOM() & 1073741823) / 1073741824.0)";
                case "ROUND": return "tsql_round(" + Emit(f.Args[0]) + ", " + Emit(f.Args[1]) + ", " + (na > 2 ? Emit(f.Args[2]) : "0") + ")";
                case "REPLICATE": return "tsql_replicate(" + Args(f) + ")";
                case "SPACE": return "tsql_replicate(' ', " + Args(f) + ")";
                case "STR": return "tsql_str(" + Emit(f.Args[0]) + ", " + (na > 1 ? Emit(f.Args[1]) : "10") + ", " + (na > 2 ? Emit(f.Args[2]) : "0") + ")";
                case "STUFF":
                    {
                        string s = Emit(f.Args[0]), st = Emit(f.Args[1]), ln = Emit(f.Args[2]), ins = Emit(f.Args[3]);
                        // SQL Server's STUFF returns NULL when the start is 0 or past the end of
                        // the string, or the length is negative. These pieces are joined without
                        // that check, so STUFF('abc', 5, 1, 'x') gives 'abcx' here and NULL there.
                        return "(SUBSTR(" + s + ", 1, " + st + " - 1) || IFNULL(" + ins + ", '') || SUBSTR(" + s + ", " + st + " + " + ln + "))";
                    }
                case "REVERSE": return "tsql_reverse(" + Args(f) + ")";
                case "CONCAT": return "(" + string.Join(" || ", f.Args.Select(a => "IFNULL(" + Emit(a) + ", '')")) + ")";
                case "CHAR": case "NCHAR": return "CHAR(" + Args(f) + ")";
                case "ASCII": case "UNICODE": return "UNICODE(" + Args(f) + ")";
                case "GETDATE": case "SYSDATETIME": return "tsql_getdate()";
                case "GETUTCDATE": case "SYSUTCDATETIME": return "tsql_getutcdate()";
                case "NEWID": return "tsql_newid()";
                case "DATEADD": return "tsql_dateadd(" + Args(f) + ")";
                case "DATEDIFF": case "DATEDIFF_BIG": return "tsql_datediff(" + Args(f) + ")";
                case "DATEPART": return "tsql_datepart(" + Args(f) + ")";
                case "DATENAME": return "tsql_datename(" + Args(f) + ")";
                case "YEAR": case "MONTH": case "DAY": return "tsql_datepart('" + n.ToLowerInvariant() + "', " + Args(f) + ")";
                case "EOMONTH": return "tsql_eomonth(" + Emit(f.Args[0]) + ", " + (na > 1 ? Emit(f.Args[1]) : "0") + ")";
                case "DATEFROMPARTS": return "tsql_todate(printf('%04d-%02d-%02d', " + Args(f) + "), 0, 'date')";
                case "ISNUMERIC": return "tsql_isnumeric(" + Args(f) + ")";
                case "ISDATE": return "tsql_isdate(" + Args(f) + ")";
                // FORMAT's format and culture arguments are not used: the first argument is passed
                // to tsql_tostr with style 0. SQL Server applies the .NET format string, so
                // FORMAT(1234.5, 'N2') gives 1,234.50 there.
                case "FORMAT": return "tsql_tostr(" + Emit(f.Args[0]) + ", -1, 0)";
                case "DB_NAME":
                    if (na == 1 && !(f.Args[0] is ELit) && !(f.Args[0] is EVar))
                        return "tsql_dbname(" + Emit(f.Args[0]) + ")";
                    break;
            }
            // Values this session knows: evaluated now, sent as literals.
            return Value(S.Builtin(f, this, F));
        }

        public object ArgValue(EFunc f, int k)
        {
            if (f.Args.Count <= k) return null;
            var lit = f.Args[k] as ELit;
            if (lit != null) return Val.Plain(lit.V);
            var v = f.Args[k] as EVar;
            if (v != null && !v.Name.StartsWith("@@")) { Var x; if (F != null && F.Vars.TryGetValue(v.Name, out x)) return x.Value; }
            return S.Eval(f.Args[k], F);
        }

        string UserFunc(EFunc f)
        {
            var o = S.Object(f.Name);
            if (o == null || o.Type != "FN") throw new TsqlError(4121, "Cannot find either column \"" + (f.Schema ?? "dbo") + "\" or the user-defined function or aggregate \"" + (f.Schema ?? "dbo") + "." + f.Name + "\", or the name is ambiguous.");
            var def = (SCreateFunc)o.Def;
            if (def.Params.Count != f.Args.Count) throw new TsqlError(313, "An insufficient number of arguments were supplied for the procedure or function " + o.Name + ".");
            // A body that is only RETURN expr is written in place; others are run by the interpreter for each call.
            if (def.Body.Count == 1 && def.Body[0] is SReturn || def.Body.Count == 1 && def.Body[0] is SBlock && ((SBlock)def.Body[0]).Body.Count == 1 && ((SBlock)def.Body[0]).Body[0] is SReturn)
            {
                var ret = def.Body[0] as SReturn ?? (SReturn)((SBlock)def.Body[0]).Body[0];
                var sub = new Emitter(S, null, Params) { Subst = new Dictionary<string, string>() };
                for (int k = 0; k < def.Params.Count; k++) sub.Subst[def.Params[k].Name] = "(" + Emit(f.Args[k]) + ")";
                return "(" + sub.Emit(ret.E) + ")";
            }
            return "tsql_udf(" + Lit(o.Name) + (f.Args.Count > 0 ? ", " + Args(f) : "") + ")";
        }
    }
}
