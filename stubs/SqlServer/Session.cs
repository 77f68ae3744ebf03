// Stand-in for Microsoft SQL Server, which cannot be had here: one client connection and the interpreter that runs its
// batches, procedures and functions statement by statement against the database's SQLite file.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using Mono.Data.Sqlite;

namespace SqlServerStandIn
{
    /// <summary>
    /// Runs T-SQL for one connection by walking parsed statements, turning expressions and queries
    /// into SQLite SQL on the session's own connection, and reporting rows, counts and messages to
    /// an ISink. A Frame holds the variables, caught error, return value and scoped temp tables of
    /// a batch, procedure, function or dynamic SQL. Table variables, #temp tables and system views
    /// all become SQLite temp tables; each is dropped when its frame ends or, for batch-level #temp
    /// tables, on USE or reset. Transactions use BEGIN IMMEDIATE, COMMIT, ROLLBACK and SQLite
    /// savepoints, and nesting is only counted.
    /// </summary>
    sealed class Var { public SqlType Type; public object Value; public string Table; }

    sealed class Frame
    {
        public readonly Dictionary<string, Var> Vars = new Dictionary<string, Var>();
        public string Proc = "";
        public int Id;
        public bool Scoped;                      // procedures, functions and dynamic SQL drop their own #temp tables
        public readonly List<string> Temps = new List<string>();
        public TsqlError Caught;
        public object Return;
    }

    sealed class Col { public string Name; public SqlType Type; public string BaseTable, BaseColumn; public bool Key, Expr; }

    interface ISink
    {
        void Rows(Col[] cols, List<object[]> rows, bool metaOnly, bool browse);
        void Done(bool inProc, bool count, long rows);
        void Message(TsqlError e, bool info);
        void Tran(byte type, long desc);
        void Database(string newDb, string oldDb);
        void ReturnStatus(int value);
    }

    sealed class Arg { public string Name; public object Value; public SqlType Type; public bool Output, Default; public string Target; }

    sealed class Result { public string[] Names, Decls; public List<object[]> Rows = new List<object[]>(); }

    enum Flow { Next, Break, Continue, Return }

    sealed class Session
    {
        [ThreadStatic] public static Session Current;

        public readonly Server Srv;
        public readonly int Spid;
        public string Login = "", Host = "", App = "", ClientAddr = "127.0.0.1", LocalAddr = "127.0.0.1", LoginDb = "master";
        public int ClientPort, LocalPort, PacketSize = 4096;
        public bool Encrypted;
        public readonly DateTime LoginTime = DateTime.Now;
        public readonly string ConnId = Guid.NewGuid().ToString().ToUpperInvariant();
        public Database Db;
        public SqliteConnection Cn;
        public ISink Sink;
        public int TranCount, Depth, Error;
        public long TranDesc, RowCount;
        public object Identity;
        public bool NoCount, FmtOnly, Browse, XactAbort;
        public TsqlError Pending;          // an error raised inside a SQLite callback
        int tryDepth, frameSeq;
        readonly List<string> sessionTemps = new List<string>(), savepoints = new List<string>();

        public Session(Server srv, int spid) { Srv = srv; Spid = spid; }

        // ---- connection state
        public void Open(string db)
        {
            var d = Srv.Find(db);
            if (d == null) throw new TsqlError(4060, "Cannot open database \"" + db + "\" requested by the login. The login failed.") { Severity = 11 };
            if (Cn != null) Cn.Dispose();
            Db = d; Cn = Srv.Connect(d);
        }

        public void Use(string db)
        {
            // USE inside an open transaction raises 3906 here, while SQL Server allows it. The
            // session's #temp tables are dropped on every change of database, where in SQL Server
            // they live in tempdb and survive USE.
            if (TranCount > 0) throw new TsqlError(3906, "USE is not allowed inside a transaction on this server.");
            string old = Db.Name;
            var d = Srv.Find(db);
            if (d == null) throw new TsqlError(911, "Database '" + db + "' does not exist. Make sure that the name is entered correctly.");
            DropTemps(sessionTemps);
            Open(d.Name);
            Sink.Database(Db.Name, old);
        }

        public void Reset()
        {
            if (TranCount > 0) { try { Sql("ROLLBACK"); } catch (SqliteException) { } }
            TranCount = 0; TranDesc = 0; savepoints.Clear();
            DropTemps(sessionTemps);
            NoCount = FmtOnly = Browse = XactAbort = false;
            Depth = tryDepth = Error = 0; RowCount = 0; Identity = null; Pending = null;
            if (!string.Equals(Db.Name, LoginDb, StringComparison.OrdinalIgnoreCase)) { string old = Db.Name; Open(LoginDb); Sink.Database(Db.Name, old); }
        }

        public void Close()
        {
            try { if (TranCount > 0) Sql("ROLLBACK"); } catch (Exception) { }
            if (Cn != null) Cn.Dispose();
            Cn = null;
        }

        // ---- entry points
        public void RunBatch(string text)
        {
            Current = this;
            var f = NewFrame("", false);
            try { Run(Parser.ParseBatch(text), f); }
            catch (TsqlError e) { Fail(e); }
            catch (Exception e) when (!(e is System.IO.IOException)) { Fail(new TsqlError(8180, "Internal error of the SQL Server stand-in: " + e.Message)); }
            finally { Depth = 0; DropTemps(f.Temps); }
        }

        public void RunRpc(string name, List<Arg> args)
        {
            Current = this;
            var f = NewFrame("", false);
            try
            {
                string proc = ProcName(name);
                int status = 0;
                Depth = 1;
                if (Eq(proc, "sp_executesql")) ExecuteSql(args, f);
                else
                {
                    var o = Object(proc);
                    if (o == null || o.Type != "P") throw new TsqlError(2812, "Could not find stored procedure '" + name + "'.");
                    status = CallProc(o, args, f);
                }
                Sink.ReturnStatus(status);
            }
            catch (TsqlError e) { Fail(e); }
            catch (Exception e) when (!(e is System.IO.IOException)) { Fail(new TsqlError(8180, "Internal error of the SQL Server stand-in: " + e.Message)); }
            finally { Depth = 0; DropTemps(f.Temps); }
        }

        void Fail(TsqlError e)
        {
            // Only an error that reaches the batch rolls back under XACT_ABORT; one caught by
            // TRY...CATCH leaves the transaction committable here, while SQL Server makes it
            // uncommittable.
            if (XactAbort && TranCount > 0) { try { Rollback(null); } catch (TsqlError) { } }
            Sink.Message(e, false);
        }

        static string ProcName(string name)
        {
            // Only the last name part is kept, so a database or schema prefix is ignored and the
            // procedure is looked up in the current database, where SQL Server would use the named
            // one.
            var parts = Lexer.Lex(name).Where(x => x.T == TT.Id || x.T == TT.QId).Select(x => x.S).ToList();
            return parts.Count > 0 ? parts.Last() : name;
        }

        static bool Eq(string a, string b) { return string.Equals(a, b, StringComparison.OrdinalIgnoreCase); }

        Frame NewFrame(string proc, bool scoped) { return new Frame { Proc = proc, Id = ++frameSeq, Scoped = scoped }; }

        // ---- transactions
        public void BeginTran(string name)
        {
            if (TranCount == 0)
            {
                // BEGIN IMMEDIATE takes SQLite's write lock on the whole file at once, so another
                // session beginning a transaction waits even when it touches other tables, unlike
                // SQL Server's row and page locks.
                Sql("BEGIN IMMEDIATE");
                TranDesc = Srv.NextTran();
                Sink.Tran(8, TranDesc);
            }
            TranCount++;
            RowCount = 0;
        }

        public void Commit()
        {
            if (TranCount == 0) throw new TsqlError(3902, "The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.");
            if (--TranCount == 0)
            {
                Sql("COMMIT");
                Sink.Tran(9, TranDesc);
                TranDesc = 0; savepoints.Clear();
            }
        }

        public void Rollback(string name)
        {
            if (TranCount == 0) throw new TsqlError(3903, "The ROLLBACK TRANSACTION request has no corresponding BEGIN TRANSACTION.");
            // Any name that is not a savepoint rolls back the whole transaction here. SQL Server
            // accepts only the outermost transaction's name for that and raises error 6401 for any
            // other name.
            if (name != null && savepoints.Contains(name, StringComparer.OrdinalIgnoreCase)) { Sql("ROLLBACK TO " + Emitter.Q("sp_" + name.ToLowerInvariant())); return; }
            Sql("ROLLBACK");
            TranCount = 0; savepoints.Clear();
            Sink.Tran(10, TranDesc);
            TranDesc = 0;
        }

        // ---- SQLite access
        void Sql(string sql) { using (var c = new SqliteCommand(sql, Cn)) c.ExecuteNonQuery(); }

        SqliteCommand Cmd(string sql, Emitter em)
        {
            var c = new SqliteCommand(sql, Cn);
            if (em != null) foreach (var kv in em.Params) c.Parameters.Add(new SqliteParameter(kv.Key, kv.Value ?? DBNull.Value));
            return c;
        }

        int NonQuery(string sql, Emitter em)
        {
            try { using (var c = Cmd(sql, em)) { int n = c.ExecuteNonQuery(); CheckPending(); return n; } }
            catch (SqliteException e) { throw Map(e); }
        }

        Result Read(string sql, Emitter em)
        {
            var r = new Result();
            try
            {
                using (var c = Cmd(sql, em))
                using (var rd = c.ExecuteReader())
                {
                    int n = rd.FieldCount;
                    r.Names = new string[n]; r.Decls = new string[n];
                    for (int k = 0; k < n; k++) { r.Names[k] = rd.GetName(k); r.Decls[k] = rd.GetDataTypeName(k); }
                    while (rd.Read())
                    {
                        var row = new object[n];
                        for (int k = 0; k < n; k++) row[k] = Raw.Get(rd, k);
                        r.Rows.Add(row);
                    }
                }
                CheckPending();
                return r;
            }
            catch (SqliteException e) { throw Map(e); }
        }

        object Scalar(string sql, Emitter em)
        {
            var r = Read(sql, em);
            return r.Rows.Count > 0 && r.Rows[0].Length > 0 ? r.Rows[0][0] : null;
        }

        void CheckPending() { if (Pending != null) { var e = Pending; Pending = null; throw e; } }

        static TsqlError Map(SqliteException e)
        {
            string m = e.Message.Replace("\r", "").Split('\n').Last().Trim();
            Match x;
            if ((x = Regex.Match(m, "^no such table: (?:main\\.|temp\\.)?(.*)$")).Success) return new TsqlError(208, "Invalid object name '" + x.Groups[1].Value + "'.");
            if ((x = Regex.Match(m, "^no such column: (.*)$")).Success) return new TsqlError(207, "Invalid column name '" + x.Groups[1].Value + "'.");
            // UNIQUE and PRIMARY KEY failures both become 2627, with no constraint name and no
            // duplicate value in the message. SQL Server names both, reports a UNIQUE constraint
            // as such, and uses 2601 for a unique index.
            if ((x = Regex.Match(m, "^(?:UNIQUE|PRIMARY KEY) constraint failed: ([^.]*)\\.")).Success) return new TsqlError(2627, "Violation of PRIMARY KEY constraint. Cannot insert duplicate key in object 'dbo." + x.Groups[1].Value + "'.") { Severity = 14 };
            if ((x = Regex.Match(m, "^NOT NULL constraint failed: ([^.]*)\\.(.*)$")).Success) return new TsqlError(515, "Cannot insert the value NULL into column '" + x.Groups[2].Value + "', table '" + x.Groups[1].Value + "'; column does not allow nulls.");
            if ((x = Regex.Match(m, "^(?:table|view|index) (.*) already exists$")).Success) return new TsqlError(2714, "There is already an object named '" + x.Groups[1].Value.Trim('`', '"') + "' in the database.");
            if ((x = Regex.Match(m, "^no such function: (.*)$")).Success) return new TsqlError(195, "'" + x.Groups[1].Value + "' is not a recognized built-in function name.");
            // SQLite reports a lock that is still held after the busy timeout. It becomes 1222,
            // which SQL Server raises only after SET LOCK_TIMEOUT, since it waits indefinitely by
            // default.
            if (m.Contains("database is locked")) return new TsqlError(1222, "Lock request time out period exceeded.");
            return new TsqlError(8180, "Statement could not be run: " + m);
        }

        // ---- objects and schema
        public DbObject Object(string name) { return Db.Object(name, Cn); }
        public bool IsUserFunction(string name) { var o = Object(name); return o != null && o.Type == "FN"; }

        public List<ColInfo> TableCols(string table)
        {
            bool temp = table.StartsWith("#") || table.StartsWith("@") || table.StartsWith("sys$") || table.StartsWith("db$");
            if (!temp) { var c = Db.CachedCols(table); if (c != null) return c; }
            var list = new List<ColInfo>();
            using (var cmd = new SqliteCommand("PRAGMA table_info(" + Emitter.Q(table) + ")", Cn))
            using (var r = cmd.ExecuteReader())
                while (r.Read())
                    list.Add(new ColInfo { Name = Convert.ToString(Raw.Get(r, 1)), Type = SqlType.FromDecl(Convert.ToString(Raw.Get(r, 2))), NotNull = Convert.ToInt64(Raw.Get(r, 3)) != 0, Pk = (int)Convert.ToInt64(Raw.Get(r, 5)) });
            if (list.Count > 0 && list.Any(c => c.Type == null))
            {
                // A view's computed columns carry no declared type in SQLite: take them from the view's T-SQL text.
                var o = temp ? null : Object(table);
                var v = o != null ? o.Def as SCreateView : null;
                if (v != null)
                {
                    var items = new List<ItemInfo>();
                    new Emitter(this, null) { NoParams = true }.Query(v.Q, items);
                    for (int k = 0; k < list.Count && k < items.Count; k++)
                        if (list[k].Type == null && !items[k].Star) list[k].Type = items[k].Type;
                }
            }
            if (!temp && list.Count > 0) Db.CacheCols(table, list);
            return list;
        }

        public static string SysKey(string schema, string name)
        {
            string n = name.ToLowerInvariant(), s = schema.ToLowerInvariant();
            if (s == "information_schema") return "is_" + n;
            if (s == "sys") return n;
            if (n == "sysprocesses" || n == "sysobjects" || n == "sysdatabases" || n == "syscolumns") return n;
            return null;
        }

        /// <summary>
        /// Object ids are an FNV-1a hash of the lower-cased name plus 1000, so a name has the same
        /// id in every database and after a drop and recreate, and two names can collide; SQL
        /// Server allocates ids instead.
        /// </summary>
        static int ObjId(string name)
        {
            uint h = 2166136261;
            foreach (char c in name.ToLowerInvariant()) { h ^= c; h *= 16777619; }
            return (int)(h & 0x3FFFFFFF) + 1000;
        }

        List<KeyValuePair<string, string>> ObjectList()
        {
            var list = new List<KeyValuePair<string, string>>();
            var r = Read("SELECT name, type FROM sqlite_master WHERE type IN ('table','view') AND name NOT LIKE 'sqlite%' AND name <> '__tsql_objects'", null);
            foreach (var row in r.Rows) list.Add(new KeyValuePair<string, string>((string)row[0], (string)row[1] == "table" ? "U" : "V"));
            foreach (var o in Db.Objects(Cn)) if (o.Type != "V") list.Add(new KeyValuePair<string, string>(o.Name, o.Type));
            return list;
        }

        static string TypeDesc(string t)
        {
            switch (t) { case "U": return "USER_TABLE"; case "V": return "VIEW"; case "P": return "SQL_STORED_PROCEDURE"; case "FN": return "SQL_SCALAR_FUNCTION"; case "IF": return "SQL_INLINE_TABLE_VALUED_FUNCTION"; default: return "SQL_TABLE_VALUED_FUNCTION"; }
        }

        // Builds the system view 'key' as a temporary table filled from this server's own state.
        public string SysTable(string key)
        {
            string cols; var rows = new List<object[]>();
            var sessions = Srv.Sessions();
            switch (key)
            {
                case "dm_exec_connections":
                    cols = "session_id int, most_recent_session_id int, connect_time datetime, net_transport nvarchar(40), protocol_type nvarchar(40), encrypt_option nvarchar(40), auth_scheme nvarchar(40), client_net_address varchar(48), client_tcp_port int, local_net_address varchar(48), local_tcp_port int, net_packet_size int, connection_id uniqueidentifier";
                    foreach (var s in sessions) rows.Add(new object[] { s.Spid, s.Spid, Val.Dt(s.LoginTime), "TCP", "TSQL", s.Encrypted ? "TRUE" : "FALSE", "SQL", s.ClientAddr, s.ClientPort, s.LocalAddr, s.LocalPort, s.PacketSize, s.ConnId });
                    break;
                case "dm_exec_sessions":
                    cols = "session_id int, login_time datetime, host_name nvarchar(128), program_name nvarchar(128), login_name nvarchar(128), status nvarchar(30), database_id int";
                    foreach (var s in sessions) rows.Add(new object[] { s.Spid, Val.Dt(s.LoginTime), s.Host, s.App, s.Login, s == this ? "running" : "sleeping", Srv.DatabaseId(s.Db.Name) });
                    break;
                case "sysprocesses":
                    cols = "spid smallint, kpid smallint, dbid smallint, login_time datetime, last_batch datetime, status nchar(30), hostname nchar(128), program_name nchar(128), hostprocess nchar(10), cmd nchar(26), nt_domain nchar(128), nt_username nchar(128), net_address nchar(12), net_library nchar(12), loginame nchar(128), open_tran smallint";
                    // The clients reach this server over the loopback interface, whose hardware address is all zeroes.
                    foreach (var s in sessions) rows.Add(new object[] { s.Spid, 0, Srv.DatabaseId(s.Db.Name), Val.Dt(s.LoginTime), Val.Dt(DateTime.Now), s == this ? "runnable" : "sleeping", s.Host, s.App, "", s == this ? "SELECT" : "AWAITING COMMAND", "", "", "000000000000", "TCP/IP", s.Login, s.TranCount });
                    break;
                case "databases": case "sysdatabases":
                    cols = "name nvarchar(128), database_id int, dbid int, create_date datetime, crdate datetime, state_desc nvarchar(60), recovery_model_desc nvarchar(60), filename nvarchar(260)";
                    foreach (var d in Srv.Databases()) rows.Add(new object[] { d.Name, Srv.DatabaseId(d.Name), Srv.DatabaseId(d.Name), Val.Dt(File.GetCreationTime(d.Path)), Val.Dt(File.GetCreationTime(d.Path)), "ONLINE", "SIMPLE", d.Path });
                    break;
                case "master_files": case "database_files":
                    cols = (key == "master_files" ? "database_id int, " : "") + "file_id int, type tinyint, type_desc nvarchar(60), name nvarchar(128), physical_name nvarchar(260), size int";
                    foreach (var d in key == "master_files" ? Srv.Databases() : new List<Database> { Db })
                    {
                        var pre = key == "master_files" ? new object[] { Srv.DatabaseId(d.Name) } : new object[0];
                        long size = File.Exists(d.Path) ? new FileInfo(d.Path).Length / 8192 : 0;
                        rows.Add(pre.Concat(new object[] { 1, 0, "ROWS", d.Name, d.Path, size }).ToArray());
                        // The log row names the WAL file and always reports size 0.
                        rows.Add(pre.Concat(new object[] { 2, 1, "LOG", d.Name + "_log", d.Path + "-wal", 0 }).ToArray());
                    }
                    break;
                case "objects": case "sysobjects": case "tables": case "views": case "procedures":
                    cols = "name nvarchar(128), object_id int, id int, type char(2), xtype char(2), type_desc nvarchar(60), schema_id int, uid int, create_date datetime";
                    foreach (var o in ObjectList())
                    {
                        if (key == "tables" && o.Value != "U" || key == "views" && o.Value != "V" || key == "procedures" && o.Value != "P") continue;
                        // Every object shows schema 1 and today's date as create_date, whatever
                        // its real schema or age.
                        rows.Add(new object[] { o.Key, ObjId(o.Key), ObjId(o.Key), o.Value, o.Value, TypeDesc(o.Value), 1, 1, Val.Dt(DateTime.Today) });
                    }
                    break;
                case "columns": case "syscolumns": case "is_columns":
                    cols = key == "is_columns"
                        ? "TABLE_CATALOG nvarchar(128), TABLE_SCHEMA nvarchar(128), TABLE_NAME nvarchar(128), COLUMN_NAME nvarchar(128), ORDINAL_POSITION int, IS_NULLABLE varchar(3), DATA_TYPE nvarchar(128), CHARACTER_MAXIMUM_LENGTH int, NUMERIC_PRECISION tinyint, NUMERIC_SCALE int"
                        : "object_id int, id int, name nvarchar(128), column_id int, colid int, is_nullable bit, isnullable int, max_length smallint, length smallint, is_identity bit, type_name nvarchar(128)";
                    foreach (var o in ObjectList().Where(x => x.Value == "U" || x.Value == "V"))
                    {
                        int k = 0;
                        foreach (var c in TableCols(o.Key))
                        {
                            k++;
                            var t = c.Type ?? SqlType.NVarChar;
                            string tn = t.Decl().Split('(', ' ')[0];
                            int len = t.IsString ? t.Len : t.IsBinary ? t.Len : 0;
                            if (key == "is_columns") rows.Add(new object[] { Db.Name, "dbo", o.Key, c.Name, k, c.NotNull ? "NO" : "YES", tn, t.IsString || t.IsBinary ? (object)len : null, t.IsNumeric ? (object)t.Prec : null, t.IsNumeric ? (object)t.Scale : null });
                            else rows.Add(new object[] { ObjId(o.Key), ObjId(o.Key), c.Name, k, k, c.NotNull ? 0 : 1, c.NotNull ? 0 : 1, t.IsUnicode && len > 0 ? len * 2 : len, t.IsUnicode && len > 0 ? len * 2 : len, t.Identity ? 1 : 0, tn });
                        }
                    }
                    break;
                case "is_tables":
                    cols = "TABLE_CATALOG nvarchar(128), TABLE_SCHEMA nvarchar(128), TABLE_NAME nvarchar(128), TABLE_TYPE varchar(10)";
                    foreach (var o in ObjectList().Where(x => x.Value == "U" || x.Value == "V")) rows.Add(new object[] { Db.Name, "dbo", o.Key, o.Value == "U" ? "BASE TABLE" : "VIEW" });
                    break;
                case "is_routines":
                    cols = "ROUTINE_CATALOG nvarchar(128), ROUTINE_SCHEMA nvarchar(128), ROUTINE_NAME nvarchar(128), ROUTINE_TYPE nvarchar(20)";
                    foreach (var o in ObjectList().Where(x => x.Value != "U" && x.Value != "V")) rows.Add(new object[] { Db.Name, "dbo", o.Key, o.Value == "P" ? "PROCEDURE" : "FUNCTION" });
                    break;
                default: throw new TsqlError(208, "Invalid object name '" + key + "'.");
            }
            string name = "sys$" + key;
            Sql("DROP TABLE IF EXISTS temp." + Emitter.Q(name));
            Sql("CREATE TEMP TABLE " + Emitter.Q(name) + " (" + string.Join(", ", cols.Split(',').Select(c => { var p = c.Trim().Split(new[] { ' ' }, 2); return Emitter.Q(p[0]) + " " + p[1]; })) + ")");
            if (!sessionTemps.Contains(name)) sessionTemps.Add(name);
            InsertRows(name, rows, null);
            return name;
        }

        // A table of another database of this server (three-part name), read through a temporary view of its file attached
        // to this connection: db$<database>$<table>.
        SqliteConnection attachedOn;
        readonly HashSet<string> attached = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
        public string OtherDbTable(string db, string table)
        {
            var d = Srv.Find(db);
            if (d == null) throw new TsqlError(911, "Database '" + db + "' does not exist. Make sure that the name is entered correctly.");
            if (attachedOn != Cn) { attached.Clear(); attachedOn = Cn; }
            string schema = "db$" + d.Name, name = schema + "$" + table;
            if (attached.Add(d.Name)) Sql("ATTACH DATABASE " + "'" + d.Path.Replace("'", "''") + "' AS " + Emitter.Q(schema));
            Sql("CREATE TEMP VIEW IF NOT EXISTS " + Emitter.Q(name) + " AS SELECT * FROM " + Emitter.Q(schema) + "." + Emitter.Q(table));
            return name;
        }

        void InsertRows(string table, List<object[]> rows, List<SqlType> types)
        {
            if (rows.Count == 0) return;
            int n = rows[0].Length;
            string sql = "INSERT INTO " + Emitter.Q(table) + " VALUES (" + string.Join(", ", Enumerable.Range(0, n).Select(k => "@a" + k)) + ")";
            Sql("SAVEPOINT ins");
            try
            {
                using (var c = new SqliteCommand(sql, Cn))
                {
                    foreach (var row in rows)
                    {
                        // New parameters each row: a reused one keeps the type of its first value (1 binds 0.5 as 0).
                        c.Parameters.Clear();
                        for (int k = 0; k < n; k++) c.Parameters.Add(new SqliteParameter("@a" + k, (types != null ? Val.Store(row[k], types[k]) : Val.Plain(row[k])) ?? DBNull.Value));
                        c.ExecuteNonQuery();
                    }
                }
                Sql("RELEASE ins");
            }
            catch (SqliteException e) { Sql("ROLLBACK TO ins"); Sql("RELEASE ins"); throw Map(e); }
            catch { Sql("ROLLBACK TO ins"); Sql("RELEASE ins"); throw; }
        }

        void DropTemps(List<string> temps)
        {
            foreach (var t in temps) { try { Sql("DROP TABLE IF EXISTS temp." + Emitter.Q(t)); } catch (SqliteException) { } }
            temps.Clear();
        }

        void RegisterTemp(string name, Frame f)
        {
            if (name.StartsWith("@") || f.Scoped) f.Temps.Add(name); else sessionTemps.Add(name);
        }

        // ---- globals and built-in functions that the session answers itself
        public object Global(string name, Frame f)
        {
            switch (name)
            {
                case "@@rowcount": return RowCount;
                case "@@trancount": return (long)TranCount;
                case "@@spid": return (long)Spid;
                // @@ERROR is set only by RAISERROR and cleared only by Reset, so it keeps that
                // number through later successful statements; SQL Server resets it after every
                // statement.
                case "@@error": return (long)Error;
                case "@@identity": return Identity;
                case "@@servername": case "@@servicename": return Srv.MachineName;
                case "@@version": return "Microsoft SQL Server 2012 - 11.0.7001.0 (X64) (stand-in on SQLite " + Srv.SqliteVersion + ")";
                // @@FETCH_STATUS is always -1, and @@OPTIONS and @@PROCID are always 0, whatever
                // the session has done.
                case "@@fetch_status": return -1L;
                case "@@nestlevel": return (long)Depth;
                case "@@language": return "us_english";
                case "@@datefirst": return 7L;
                case "@@max_precision": return 38L;
                case "@@options": case "@@procid": return 0L;
            }
            throw new TsqlError(137, "Must declare the scalar variable \"" + name + "\".");
        }

        public object Builtin(EFunc f, Emitter em, Frame fr)
        {
            switch (f.Name)
            {
                case "DB_NAME": { var a = em.ArgValue(f, 0); return a == null ? Db.Name : Srv.DatabaseName(Convert.ToInt32(Val.Num(a, true))); }
                case "DB_ID": { var a = em.ArgValue(f, 0); long id = Srv.DatabaseId(a == null ? Db.Name : Val.Str(a)); return id == 0 ? null : (object)id; }
                case "HOST_NAME": return Host;
                case "APP_NAME": return App;
                case "SUSER_SNAME": case "SUSER_NAME": case "USER_NAME": case "ORIGINAL_LOGIN": return Login;
                case "SERVERPROPERTY":
                    switch ((Val.Str(em.ArgValue(f, 0)) ?? "").ToLowerInvariant())
                    {
                        case "machinename": case "servername": case "computernamephysicalnetbios": return Srv.MachineName;
                        case "productversion": return "11.0.7001.0";
                        case "productlevel": return "SP4";
                        case "edition": return "Express Edition (64-bit)";
                        case "engineedition": return 4L;
                        case "collation": return "SQL_Latin1_General_CP1_CI_AS";
                        case "isintegratedsecurityonly": case "isclustered": return 0L;
                        default: return null;
                    }
                case "OBJECT_ID":
                    {
                        string n = Val.Str(em.ArgValue(f, 0));
                        if (n == null) return null;
                        string type = f.Args.Count > 1 ? (Val.Str(em.ArgValue(f, 1)) ?? "").Trim().ToUpperInvariant() : null;
                        var parts = Lexer.Lex(n).Where(x => x.T == TT.Id || x.T == TT.QId).Select(x => x.S).ToList();
                        if (parts.Count == 0) return null;
                        string last = parts.Last();
                        if (last.StartsWith("#"))
                            return Scalar("SELECT 1 FROM temp.sqlite_master WHERE name = " + "'" + last.Replace("'", "''") + "' COLLATE NOCASE", null) != null ? (object)(long)ObjId(last) : null;
                        foreach (var o in ObjectList())
                            if (Eq(o.Key, last) && (type == null || type == o.Value)) return (long)ObjId(o.Key);
                        return null;
                    }
                case "COL_LENGTH":
                    {
                        string t = Val.Str(em.ArgValue(f, 0)), c = Val.Str(em.ArgValue(f, 1));
                        if (t == null || c == null) return null;
                        var col = TableCols(t.Split('.').Last().Trim('[', ']')).FirstOrDefault(x => Eq(x.Name, c));
                        // Every type without a length, int and bit included, reports 8 bytes here,
                        // while SQL Server gives each type's own size, such as 4 for int.
                        return col == null ? null : (object)(long)(col.Type != null && col.Type.Len > 0 ? (col.Type.IsUnicode ? 2 * col.Type.Len : col.Type.Len) : col.Type != null && col.Type.Len < 0 ? -1 : 8);
                    }
                case "OBJECT_NAME":
                    {
                        var id = em.ArgValue(f, 0);
                        foreach (var o in ObjectList()) if (id != null && ObjId(o.Key) == Convert.ToInt64(Val.Num(id, true))) return o.Key;
                        return null;
                    }
                // SCOPE_IDENTITY returns the same value as @@IDENTITY, the last identity made in
                // any scope of this session, so a value made inside a called procedure shows
                // through it too, unlike SQL Server.
                case "SCOPE_IDENTITY": return Identity;
                case "IDENT_CURRENT":
                    {
                        string t = Val.Str(em.ArgValue(f, 0));
                        var col = t == null ? null : TableCols(t.Split('.').Last().Trim('[', ']')).FirstOrDefault(c => c.Type != null && c.Type.Identity);
                        // This is the column's current maximum, so it falls back after the newest
                        // rows are deleted, while SQL Server's IDENT_CURRENT reports the last
                        // value generated.
                        return col == null ? null : Scalar("SELECT MAX(" + Emitter.Q(col.Name) + ") FROM " + Emitter.Q(t.Split('.').Last().Trim('[', ']')), null);
                    }
                // The ERROR_ functions see only the error caught in this frame, so a procedure
                // called from a CATCH block gets null. SQL Server lets them see the error anywhere
                // within the CATCH block's scope.
                case "ERROR_MESSAGE": return fr != null && fr.Caught != null ? fr.Caught.Message : null;
                case "ERROR_NUMBER": return fr != null && fr.Caught != null ? (object)(long)fr.Caught.Number : null;
                case "ERROR_SEVERITY": return fr != null && fr.Caught != null ? (object)(long)fr.Caught.Severity : null;
                case "ERROR_STATE": return fr != null && fr.Caught != null ? (object)(long)fr.Caught.State : null;
                case "ERROR_LINE": return fr != null && fr.Caught != null ? (object)(long)fr.Caught.Line : null;
                case "ERROR_PROCEDURE": return fr != null && fr.Caught != null ? fr.Caught.Proc : null;
                case "STRING_AGG": break;
            }
            throw new TsqlError(195, "'" + f.Name + "' is not a recognized built-in function name.");
        }

        // ---- evaluation
        public object Eval(Ex e, Frame f)
        {
            var lit = e as ELit;
            if (lit != null) return Val.Plain(lit.V);
            var v = e as EVar;
            if (v != null && !v.Name.StartsWith("@@") && f != null)
            {
                Var x;
                if (!f.Vars.TryGetValue(v.Name, out x) || x.Table != null) throw new TsqlError(137, "Must declare the scalar variable \"" + v.Name + "\".");
                return x.Value;
            }
            var em = new Emitter(this, f);
            return Scalar("SELECT " + em.Emit(e), em);
        }

        bool Cond(Ex e, Frame f)
        {
            var em = new Emitter(this, f);
            return Convert.ToInt64(Scalar("SELECT CASE WHEN " + em.Emit(e) + " THEN 1 ELSE 0 END", em)) == 1;
        }

        void Assign(Frame f, string name, object value)
        {
            Var v;
            if (!f.Vars.TryGetValue(name, out v) || v.Table != null) throw new TsqlError(137, "Must declare the scalar variable \"" + name + "\".");
            v.Value = Val.Store(value, v.Type);
        }

        void Done(bool count, long rows) { Sink.Done(Depth > 0, count && !NoCount, rows); }

        // ---- statements
        Flow Run(List<St> list, Frame f)
        {
            foreach (var s in list)
            {
                var fl = Exec(s, f);
                if (fl != Flow.Next) return fl;
            }
            return Flow.Next;
        }

        Flow Exec(St s, Frame f)
        {
            try { return Exec1(s, f); }
            catch (TsqlError e)
            {
                if (e.Line == 0) { e.Line = s.Line; e.Proc = f.Proc; }
                throw;
            }
            catch (SqliteException e) { var x = Map(e); x.Line = s.Line; x.Proc = f.Proc; throw x; }
            catch (Exception e) when (e is FormatException || e is InvalidCastException || e is OverflowException || e is ArgumentException)
            { throw new TsqlError(245, "Conversion failed: " + e.Message) { Line = s.Line, Proc = f.Proc }; }
        }

        Flow Exec1(St s, Frame f)
        {
            if (s is SSelect) { Select(((SSelect)s).Q, f); return Flow.Next; }
            if (s is SInsert) { Insert((SInsert)s, f); return Flow.Next; }
            if (s is SUpdate) { Update((SUpdate)s, f); return Flow.Next; }
            if (s is SDelete) { Delete((SDelete)s, f); return Flow.Next; }
            var dec = s as SDeclare;
            if (dec != null)
            {
                foreach (var d in dec.Vars)
                {
                    if (d.Table != null)
                    {
                        string tn = d.Name + "#" + f.Id;
                        // The table variable is a SQLite temp table named <variable>#<frame id>,
                        // so unlike in SQL Server, a transaction rollback undoes changes to its
                        // rows.
                        if (!f.Vars.ContainsKey(d.Name)) { CreateTable(d.Table, tn, true); RegisterTemp(tn, f); }
                        f.Vars[d.Name] = new Var { Table = tn };
                        continue;
                    }
                    Var v;
                    if (!f.Vars.TryGetValue(d.Name, out v)) f.Vars[d.Name] = v = new Var { Type = d.Type };
                    if (d.Init != null) v.Value = Val.Store(Eval(d.Init, f), d.Type);
                }
                return Flow.Next;
            }
            var sv = s as SSetVar;
            if (sv != null)
            {
                var e = sv.Op == "=" ? sv.E : new EBin { Op = sv.Op.Substring(0, 1), A = new EVar { Name = sv.Var }, B = sv.E };
                Assign(f, sv.Var, Eval(e, f));
                RowCount = 1;
                return Flow.Next;
            }
            var so = s as SSetOpt;
            if (so != null)
            {
                // FMTONLY and NO_BROWSETABLE only change how results are reported, and statements
                // still run and change data. With FMTONLY ON, SQL Server returns metadata without
                // running them. Every other SET option is accepted and ignored.
                bool on = so.Value == "ON";
                foreach (var o in so.Opts)
                    switch (o)
                    {
                        case "NOCOUNT": NoCount = on; break;
                        case "FMTONLY": FmtOnly = on; break;
                        case "NO_BROWSETABLE": Browse = on; break;
                        case "XACT_ABORT": XactAbort = on; break;
                    }
                return Flow.Next;
            }
            var sif = s as SIf;
            if (sif != null)
            {
                if (Cond(sif.Cond, f)) return Exec(sif.Then, f);
                return sif.Else != null ? Exec(sif.Else, f) : Flow.Next;
            }
            var sw = s as SWhile;
            if (sw != null)
            {
                while (Cond(sw.Cond, f))
                {
                    var fl = Exec(sw.Body, f);
                    if (fl == Flow.Break) break;
                    if (fl == Flow.Return) return fl;
                }
                return Flow.Next;
            }
            if (s is SBlock) return Run(((SBlock)s).Body, f);
            var tr = s as STry;
            if (tr != null)
            {
                Flow fl;
                tryDepth++;
                try { fl = Run(tr.Try, f); tryDepth--; }
                catch (TsqlError e)
                {
                    tryDepth--;
                    var prev = f.Caught; f.Caught = e;
                    try { return Run(tr.Catch, f); } finally { f.Caught = prev; }
                }
                return fl;
            }
            if (s is SBreak) return Flow.Break;
            if (s is SContinue) return Flow.Continue;
            var ret = s as SReturn;
            if (ret != null) { f.Return = ret.E != null ? Eval(ret.E, f) : null; return Flow.Return; }
            var ex = s as SExec;
            if (ex != null) { ExecStmt(ex, f, null); return Flow.Next; }
            var ra = s as SRaise;
            if (ra != null) { Raise(ra, f); return Flow.Next; }
            var th = s as SThrow;
            if (th != null)
            {
                if (th.Num == null)
                {
                    if (f.Caught == null) throw new TsqlError(10704, "To rethrow an error, a THROW statement must be used inside a CATCH block.");
                    throw f.Caught;
                }
                throw new TsqlError((int)Convert.ToInt64(Eval(th.Num, f)), Val.Str(Eval(th.Msg, f))) { State = (int)Convert.ToInt64(Eval(th.State, f)) };
            }
            var pr = s as SPrint;
            if (pr != null) { Sink.Message(new TsqlError(0, Val.Str(Eval(pr.E, f)) ?? "") { Severity = 0, Line = s.Line, Proc = f.Proc }, true); return Flow.Next; }
            var tn2 = s as STran;
            if (tn2 != null)
            {
                switch (tn2.Kind)
                {
                    case "BEGIN": BeginTran(tn2.Name); break;
                    case "COMMIT": Commit(); break;
                    case "ROLLBACK": Rollback(tn2.Name); break;
                    case "SAVE":
                        if (TranCount == 0) throw new TsqlError(628, "Cannot issue SAVE TRANSACTION when there is no active transaction.");
                        Sql("SAVEPOINT " + Emitter.Q("sp_" + (tn2.Name ?? "").ToLowerInvariant())); savepoints.Add(tn2.Name ?? ""); break;
                }
                return Flow.Next;
            }
            if (s is SUse) { Use(((SUse)s).Db); return Flow.Next; }
            return Ddl(s, f);
        }

        // ---- SELECT
        void Select(Query q, Frame f)
        {
            var em = new Emitter(this, f);
            var items = new List<ItemInfo>();
            string sql = em.Query(q, items);
            if (q.First.Into != null) { SelectInto(q, f, sql, em, items); return; }
            var assigns = q.First.Items.Where(x => x.AssignVar != null).ToList();
            if (assigns.Count > 0)
            {
                if (assigns.Count != q.First.Items.Count) throw new TsqlError(141, "A SELECT statement that assigns a value to a variable must not be combined with data-retrieval operations.");
                var r = Read(sql, em);
                if (r.Rows.Count > 0)
                {
                    var row = r.Rows[r.Rows.Count - 1];
                    for (int k = 0; k < assigns.Count; k++)
                    {
                        object val = row[k];
                        if (assigns[k].AssignOp != "=")
                            val = Eval(new EBin { Op = assigns[k].AssignOp.Substring(0, 1), A = new EVar { Name = assigns[k].AssignVar }, B = new ELit { V = val } }, f);
                        Assign(f, assigns[k].AssignVar, val);
                    }
                }
                RowCount = r.Rows.Count;
                return;
            }
            var res = Read(sql, em);
            var cols = MakeCols(res, items, q, em.StarTypes);
            Sink.Rows(cols, res.Rows, FmtOnly, Browse);
            RowCount = res.Rows.Count;
            Done(!FmtOnly, res.Rows.Count);
        }

        Col[] MakeCols(Result r, List<ItemInfo> items, Query q, Dictionary<string, SqlType> starTypes = null)
        {
            int n = r.Names.Length;
            var cols = new Col[n];
            var hint = new ItemInfo[n];
            int first = items.FindIndex(x => x.Star), last = items.FindLastIndex(x => x.Star);
            for (int k = 0; k < items.Count; k++)
            {
                if (items[k].Star) continue;
                int pos = first < 0 || k < first ? k : n - (items.Count - k);
                if (pos >= 0 && pos < n) hint[pos] = items[k];
            }
            STable baseTable = q != null && q.Rest.Count == 0 && q.First.From.Count == 1 ? q.First.From[0] as STable : null;
            List<ColInfo> baseCols = null;
            if (baseTable != null && Browse) { string al; baseCols = TableCols(new Emitter(this, null).TableSql(baseTable.Name, out al)); }
            for (int k = 0; k < n; k++)
            {
                var c = new Col { Name = r.Names[k].StartsWith("__c") ? "" : r.Names[k] };
                SqlType st = null;
                if (hint[k] == null && starTypes != null) starTypes.TryGetValue(c.Name, out st);
                c.Type = (hint[k] != null ? hint[k].Type : null) ?? SqlType.FromDecl(r.Decls[k]) ?? st ?? (hint[k] == null ? SourceType(q, c.Name) : null) ?? Infer(r.Rows, k);
                if (baseCols != null)
                {
                    var ec = hint[k] != null ? hint[k].E as ECol : null;
                    string bc = hint[k] == null ? c.Name : ec != null ? ec.Parts.Last() : null;
                    var ci = bc == null ? null : baseCols.FirstOrDefault(x => Eq(x.Name, bc));
                    if (ci == null) c.Expr = true;
                    else { c.BaseTable = baseTable.Name.Last(); c.BaseColumn = ci.Name; c.Key = ci.Pk > 0; }
                }
                cols[k] = c;
            }
            return cols;
        }

        // The type of a column that * brought in, from the tables and views the query reads.
        SqlType SourceType(Query q, string name)
        {
            if (q == null || name.Length == 0) return null;
            foreach (var t in q.First.From.SelectMany(Tables))
            {
                if (t.Name.Last().StartsWith("@") || Session.SysKey(t.Name.Length > 1 ? t.Name[t.Name.Length - 2] : "", t.Name.Last()) != null) continue;
                var c = TableCols(t.Name.Last()).FirstOrDefault(x => Eq(x.Name, name));
                if (c != null && c.Type != null) return c.Type;
            }
            return null;
        }

        static SqlType Infer(List<object[]> rows, int k)
        {
            SqlType t = null;
            foreach (var row in rows)
            {
                var v = row[k];
                if (v == null) continue;
                var vt = Val.TypeOfValue(v);
                if (t == null || vt.K == TK.Float || (vt.K == TK.BigInt && t.K == TK.Int) || (vt.IsString && vt.Len < 0)) t = vt;
                if (t.K == TK.NVarChar && t.Len > 0 || t.K == TK.VarBinary) { if (!(v is string) || ((string)v).Length <= 4000) continue; }
            }
            return t ?? SqlType.Int;
        }

        void SelectInto(Query q, Frame f, string sql, Emitter em, List<ItemInfo> items)
        {
            var into = q.First.Into;
            string name = into.Last();
            if (name.StartsWith("@")) throw new TsqlError(156, "Incorrect syntax near the keyword 'INTO'.");
            var res = Read(sql, em);
            var cols = MakeCols(res, items, null);
            foreach (var c in cols) if (c.Name.Length == 0) throw new TsqlError(1038, "An object or column name is missing or empty. For SELECT INTO statements, verify each column has a name.");
            var def = new SCreateTable { Name = into };
            // The new table never keeps an identity property, while SQL Server's SELECT INTO
            // carries a plainly selected identity column over.
            foreach (var c in cols) { var t = SqlType.FromDecl(c.Type.Decl()); t.Identity = false; def.Cols.Add(new ColDef { Name = c.Name, Type = t }); }
            CreateTable(def, name, name.StartsWith("#"));
            if (name.StartsWith("#")) RegisterTemp(name, f);
            InsertRows(name, res.Rows, def.Cols.Select(c => c.Type).ToList());
            RowCount = res.Rows.Count;
            Done(true, res.Rows.Count);
        }

        // ---- INSERT / UPDATE / DELETE
        void Insert(SInsert s, Frame f)
        {
            var em = new Emitter(this, f);
            string al;
            string table = em.TableSql(s.Table, out al);
            var tcols = TableCols(table);
            if (tcols.Count == 0) throw new TsqlError(208, "Invalid object name '" + string.Join(".", s.Table) + "'.");
            // An explicit value for an identity column is stored as given, with no IDENTITY_INSERT
            // check; SQL Server rejects it with error 544 unless IDENTITY_INSERT is ON.
            var cols = s.Cols ?? tcols.Where(c => c.Type == null || !c.Type.Identity).Select(c => c.Name).ToList();
            var types = cols.Select(c =>
            {
                var ci = tcols.FirstOrDefault(x => Eq(x.Name, c));
                if (ci == null) throw new TsqlError(207, "Invalid column name '" + c + "'.");
                return ci.Type;
            }).ToList();
            string head = "INSERT INTO " + Emitter.Q(table) + " (" + string.Join(", ", cols.Select(Emitter.Q)) + ") ";
            long n;
            if (s.Exec != null)
            {
                var cap = new Capture(Sink);
                var keep = Sink; Sink = cap;
                try { ExecStmt(s.Exec, f, cap); } finally { Sink = keep; }
                foreach (var row in cap.All) if (row.Length != cols.Count) throw new TsqlError(213, "Column name or number of supplied values does not match table definition.");
                var rows = cap.All;
                if (rows.Count > 0)
                {
                    string sql = head + "VALUES (" + string.Join(", ", Enumerable.Range(0, cols.Count).Select(k => "@a" + k)) + ")";
                    Sql("SAVEPOINT ins");
                    try
                    {
                        using (var c = new SqliteCommand(sql, Cn))
                        {
                            foreach (var row in rows)
                            {
                                c.Parameters.Clear();
                                for (int k = 0; k < cols.Count; k++) c.Parameters.Add(new SqliteParameter("@a" + k, Val.Store(row[k], types[k]) ?? DBNull.Value));
                                c.ExecuteNonQuery();
                            }
                        }
                        Sql("RELEASE ins");
                    }
                    catch (SqliteException e) { Sql("ROLLBACK TO ins"); Sql("RELEASE ins"); throw Map(e); }
                }
                n = rows.Count;
            }
            else if (s.Values != null)
            {
                if (s.Values.Count == 1 && s.Values[0].Count == 0) n = NonQuery("INSERT INTO " + Emitter.Q(table) + " DEFAULT VALUES", em);
                else
                {
                    var sb = new StringBuilder(head).Append("VALUES ");
                    for (int r = 0; r < s.Values.Count; r++)
                    {
                        var row = s.Values[r];
                        if (row.Count != cols.Count)
                            throw new TsqlError(row.Count < cols.Count ? 109 : 110, row.Count < cols.Count
                                ? "There are more columns in the INSERT statement than values specified in the VALUES clause. The number of values in the VALUES clause must match the number of columns specified in the INSERT statement."
                                : "There are fewer columns in the INSERT statement than values specified in the VALUES clause. The number of values in the VALUES clause must match the number of columns specified in the INSERT statement.");
                        if (r > 0) sb.Append(", ");
                        sb.Append('(').Append(string.Join(", ", row.Select((x, k) => em.Conv(em.Emit(x), em.TypeOf(x), types[k])))).Append(')');
                    }
                    n = NonQuery(sb.ToString(), em);
                }
            }
            else
            {
                var items = new List<ItemInfo>();
                n = NonQuery(head + em.Query(s.Q, items, types), em);
            }
            var idc = tcols.FirstOrDefault(c => c.Type != null && c.Type.Identity);
            if (idc != null && n > 0) Identity = Scalar("SELECT " + Emitter.Q(idc.Name) + " FROM " + Emitter.Q(table) + " WHERE _rowid_ = last_insert_rowid()", null);
            RowCount = n;
            Done(true, n);
        }

        static IEnumerable<STable> Tables(Src s)
        {
            var j = s as SJoin;
            if (j != null) return Tables(j.L).Concat(Tables(j.R));
            var t = s as STable;
            return t != null ? new[] { t } : new STable[0];
        }

        // Finds the table an UPDATE or DELETE with FROM writes to: by alias, then by name; else it joins in implicitly.
        STable Target(string[] target, List<Src> from)
        {
            string last = target.Last();
            var all = from.SelectMany(Tables).ToList();
            return all.FirstOrDefault(t => t.Alias != null && Eq(t.Alias, last)) ?? all.FirstOrDefault(t => t.Alias == null && Eq(t.Name.Last(), last));
        }

        void Update(SUpdate s, Frame f)
        {
            var em = new Emitter(this, f);
            string prefix = s.With != null ? em.With(s.With) : "";
            var scope = new List<SrcInfo>();
            em.Push(scope);
            string real, alias, from = null;
            var found = s.From.Count > 0 ? Target(s.Target, s.From) : null;
            if (found != null) { real = em.TableSql(found.Name, out alias); alias = found.Alias ?? found.Name.Last(); }
            else { real = em.TableSql(s.Target, out alias); alias = s.Target.Last(); }
            var tcols = TableCols(real);
            if (tcols.Count == 0) throw new TsqlError(208, "Invalid object name '" + string.Join(".", s.Target) + "'.");
            if (s.From.Count > 0)
                from = (found == null ? Emitter.Q(real) + " AS " + Emitter.Q(alias) + ", " : "") + string.Join(", ", s.From.Select(x => em.Source(x, scope)));
            if (found == null) scope.Add(new SrcInfo { Alias = alias, Table = real });
            var sets = new List<string>();
            var names = new List<string>();
            foreach (var it in s.Sets)
            {
                var col = it.Target as ECol;
                // SET @v = ... inside an UPDATE is refused here, while SQL Server allows assigning
                // variables there.
                if (col == null) throw new TsqlError(8180, "Assigning variables in UPDATE is not supported by this server.");
                var ci = tcols.FirstOrDefault(x => Eq(x.Name, col.Parts.Last()));
                if (ci == null) throw new TsqlError(207, "Invalid column name '" + col.Parts.Last() + "'.");
                Ex v = it.Op == "=" ? it.Val : new EBin { Op = it.Op.Substring(0, 1), A = new ECol { Parts = from != null ? new[] { alias, ci.Name } : new[] { ci.Name } }, B = it.Val };
                names.Add(ci.Name);
                sets.Add(em.Conv(em.Emit(v), em.TypeOf(v), ci.Type));
            }
            string where = s.Where != null ? " WHERE " + em.Emit(s.Where) : "";
            string sql;
            if (from == null)
                sql = "UPDATE " + Emitter.Q(real) + " SET " + string.Join(", ", names.Select((c, k) => Emitter.Q(c) + " = " + sets[k])) + where;
            else
                sql = "UPDATE " + Emitter.Q(real) + " SET " + string.Join(", ", names.Select((c, k) => Emitter.Q(c) + " = `__u`.`__v" + k + "`"))
                    + " FROM (SELECT " + Emitter.Q(alias) + ".rowid AS `__rid`" + string.Concat(sets.Select((x, k) => ", " + x + " AS `__v" + k + "`"))
                    + " FROM " + from + where + ") AS `__u` WHERE " + Emitter.Q(real) + ".rowid = `__u`.`__rid`";
            long n = NonQuery(prefix + sql, em);
            RowCount = n;
            Done(true, n);
        }

        void Delete(SDelete s, Frame f)
        {
            var em = new Emitter(this, f);
            string prefix = s.With != null ? em.With(s.With) : "";
            var scope = new List<SrcInfo>();
            em.Push(scope);
            string real, alias, sql;
            var found = s.From.Count > 0 ? Target(s.Target, s.From) : null;
            if (found != null) { real = em.TableSql(found.Name, out alias); alias = found.Alias ?? found.Name.Last(); }
            else { real = em.TableSql(s.Target, out alias); alias = s.Target.Last(); }
            if (s.From.Count == 0)
            {
                scope.Add(new SrcInfo { Alias = alias, Table = real });
                sql = "DELETE FROM " + Emitter.Q(real) + (s.Where != null ? " WHERE " + em.Emit(s.Where) : "");
            }
            else
            {
                string from = (found == null ? Emitter.Q(real) + " AS " + Emitter.Q(alias) + ", " : "") + string.Join(", ", s.From.Select(x => em.Source(x, scope)));
                if (found == null) scope.Add(new SrcInfo { Alias = alias, Table = real });
                sql = "DELETE FROM " + Emitter.Q(real) + " WHERE rowid IN (SELECT " + Emitter.Q(alias) + ".rowid FROM " + from + (s.Where != null ? " WHERE " + em.Emit(s.Where) : "") + ")";
            }
            long n = NonQuery(prefix + sql, em);
            RowCount = n;
            Done(true, n);
        }

        // ---- EXEC, procedures, functions
        void ExecStmt(SExec s, Frame f, ISink capture)
        {
            if (s.Dynamic != null)
            {
                string text = Val.Str(Eval(s.Dynamic, f));
                if (string.IsNullOrEmpty(text)) return;
                var fr = NewFrame(f.Proc, true);
                Depth++;
                try { Run(Parser.ParseBatch(text), fr); }
                finally { Depth--; DropTemps(fr.Temps); }
                return;
            }
            string name = s.Proc != null ? s.Proc.Last() : Val.Str(Eval(s.ProcVar, f));
            var args = s.Args.Select(a => new Arg
            {
                Name = a.Name, Default = a.Default, Output = a.Output,
                Value = a.E != null ? Eval(a.E, f) : null,
                Target = a.Output && a.E is EVar ? ((EVar)a.E).Name : null
            }).ToList();
            int status = 0;
            if (Eq(name, "sp_executesql")) ExecuteSql(args, f);
            else if (Eq(name, "xp_fileexist"))
            {
                string p = (Val.Str(args.Count > 0 ? args[0].Value : null) ?? "").Replace('\\', '/');
                bool file = File.Exists(p), dir = p.Length > 0 && Directory.Exists(p);
                string parent = p.Length > 0 ? Path.GetDirectoryName(p.TrimEnd('/')) : null;
                var cols = new[] { new Col { Name = "File Exists", Type = SqlType.Int }, new Col { Name = "File is a Directory", Type = SqlType.Int }, new Col { Name = "Parent Directory Exists", Type = SqlType.Int } };
                Sink.Rows(cols, new List<object[]> { new object[] { file ? 1L : 0L, dir ? 1L : 0L, !string.IsNullOrEmpty(parent) && Directory.Exists(parent) ? 1L : 0L } }, FmtOnly, false);
                Done(true, 1);
            }
            else
            {
                var o = Object(name);
                if (o == null || o.Type != "P") throw new TsqlError(2812, "Could not find stored procedure '" + name + "'.");
                status = CallProc(o, args, f);
            }
            foreach (var a in args) if (a.Target != null) Assign(f, a.Target, a.Value);
            if (s.RetVar != null) Assign(f, s.RetVar, (long)status);
        }

        int CallProc(DbObject o, List<Arg> args, Frame caller)
        {
            if (Depth >= 32) throw new TsqlError(217, "Maximum stored procedure, function, trigger, or view nesting level exceeded (limit 32).");
            var def = (SCreateProc)o.Def;
            var fr = NewFrame(o.Name, true);
            Bind(o.Name, def.Params, args, fr, 201);
            Depth++;
            try
            {
                Run(def.Body, fr);
                foreach (var a in args)
                    if (a.Output && a.Target != null)
                    {
                        var p = def.Params.FirstOrDefault(x => a.Name != null && x.Name == "@" + a.Name.TrimStart('@')) ?? (a.Name == null ? def.Params[args.IndexOf(a)] : null);
                        if (p != null && p.Output) a.Value = fr.Vars[p.Name].Value;
                    }
                return fr.Return == null ? 0 : (int)Convert.ToInt64(Val.Num(fr.Return, true));
            }
            finally { Depth--; DropTemps(fr.Temps); }
        }

        void Bind(string owner, List<Param> ps, List<Arg> args, Frame fr, int missing)
        {
            var given = new bool[ps.Count];
            int pos = 0;
            foreach (var a in args)
            {
                int idx;
                if (a.Name != null)
                {
                    string n = "@" + a.Name.TrimStart('@').ToLowerInvariant();
                    idx = ps.FindIndex(p => p.Name == n);
                    if (idx < 0) throw new TsqlError(8145, "@" + a.Name.TrimStart('@') + " is not a parameter for procedure " + owner + ".");
                }
                else
                {
                    idx = pos++;
                    if (idx >= ps.Count) throw new TsqlError(8144, "Procedure or function " + owner + " has too many arguments specified.");
                }
                if (a.Default) continue;
                fr.Vars[ps[idx].Name] = new Var { Type = ps[idx].Type, Value = Val.Store(a.Value, ps[idx].Type) };
                given[idx] = true;
            }
            for (int k = 0; k < ps.Count; k++)
            {
                if (given[k]) continue;
                if (ps[k].Default == null)
                {
                    if (missing == 8178) throw new TsqlError(8178, "The parameterized query expects the parameter '" + ps[k].Display + "', which was not supplied.");
                    throw new TsqlError(201, "Procedure or function '" + owner + "' expects parameter '" + ps[k].Display + "', which was not supplied.");
                }
                fr.Vars[ps[k].Name] = new Var { Type = ps[k].Type, Value = Val.Store(Eval(ps[k].Default, null), ps[k].Type) };
            }
        }

        void ExecuteSql(List<Arg> args, Frame f)
        {
            if (args.Count == 0) throw new TsqlError(201, "Procedure or function 'sp_executesql' expects parameter '@statement', which was not supplied.");
            string text = Val.Str(args[0].Value) ?? "";
            var ps = new List<Param>();
            if (args.Count > 1 && (args[1].Name == null || Eq(args[1].Name.TrimStart('@'), "params")))
            {
                string decl = Val.Str(args[1].Value) ?? "";
                if (decl.Trim().Length > 0) ps = Parser.ParseParams(decl);
            }
            var fr = NewFrame(f.Proc, true);
            Bind("sp_executesql", ps, args.Skip(ps.Count > 0 || args.Count > 1 && args[1].Name == null ? 2 : 1).ToList(), fr, 8178);
            Depth++;
            try
            {
                Run(Parser.ParseBatch(text), fr);
                foreach (var a in args.Skip(2)) if (a.Output && a.Name != null) { Var v; if (fr.Vars.TryGetValue("@" + a.Name.TrimStart('@').ToLowerInvariant(), out v)) a.Value = v.Value; }
            }
            finally { Depth--; DropTemps(fr.Temps); }
        }

        public string RunTableFunction(DbObject o, List<object> args, Frame caller)
        {
            var def = (SCreateFunc)o.Def;
            var fr = NewFrame(o.Name, true);
            Bind(o.Name, def.Params, args.Select(a => new Arg { Value = a }).ToList(), fr, 201);
            string tn = def.RetVar + "#" + fr.Id;
            CreateTable(def.RetTable, tn, true);
            if (caller != null) caller.Temps.Add(tn); else sessionTemps.Add(tn);
            fr.Vars[def.RetVar] = new Var { Table = tn };
            var keep = Sink; Sink = new Capture(null);
            Depth++;
            try { Run(def.Body, fr); }
            finally { Depth--; Sink = keep; fr.Temps.Remove(tn); DropTemps(fr.Temps); }
            return tn;
        }

        // Called from SQLite for each use of a scalar user function whose body is more than one RETURN.
        public object CallScalar(string name, object[] args)
        {
            var o = Object(name);
            var def = (SCreateFunc)o.Def;
            var fr = NewFrame(o.Name, true);
            Bind(o.Name, def.Params, args.Select(a => new Arg { Value = a }).ToList(), fr, 201);
            var keep = Sink; Sink = new Capture(null);
            Depth++;
            try { Run(def.Body, fr); }
            finally { Depth--; Sink = keep; DropTemps(fr.Temps); }
            return Val.Store(fr.Return, def.Returns);
        }

        static readonly Regex Fmt = new Regex("%[-+ 0#]*(\\d+|\\*)?(\\.\\d+)?(h|l|I64)?([sdiuxXo])|%%");

        void Raise(SRaise s, Frame f)
        {
            object m = Eval(s.Args[0], f);
            int sev = s.Args.Count > 1 ? (int)Convert.ToInt64(Val.Num(Eval(s.Args[1], f), true)) : 16;
            int state = s.Args.Count > 2 ? (int)Convert.ToInt64(Val.Num(Eval(s.Args[2], f), true)) : 1;
            var extra = s.Args.Skip(3).Select(a => Eval(a, f)).ToList();
            int k = 0;
            // Flags, width and precision such as %5d are matched but not applied, and %o prints
            // decimal; SQL Server's RAISERROR applies them.
            string msg = m is long ? "Error " + m + " raised." : Fmt.Replace(Val.Str(m) ?? "", x =>
            {
                if (x.Value == "%%") return "%";
                object a = k < extra.Count ? extra[k++] : null;
                if (a == null) return "(null)";
                string c = x.Groups[4].Value;
                if (c == "x" || c == "X") return Convert.ToInt64(Val.Num(a, true)).ToString(c, CultureInfo.InvariantCulture);
                return Val.Str(a);
            });
            var e = new TsqlError(m is long ? (int)(long)m : 50000, msg) { Severity = sev, State = state, Line = s.Line, Proc = f.Proc, Aborts = false };
            Error = e.Number;
            if (sev <= 10) { Sink.Message(e, true); return; }
            if (tryDepth > 0) throw e;
            Sink.Message(e, false);
        }

        // ---- DDL
        public void CreateTable(SCreateTable c, string name, bool temp)
        {
            var em = new Emitter(this, null) { NoParams = true };
            var defs = new List<string>();
            var ident = c.Cols.FirstOrDefault(x => x.Type.Identity);
            var pk = c.PK.Count > 0 ? c.PK : c.Cols.Where(x => x.PK).Select(x => x.Name).ToList();
            foreach (var col in c.Cols)
            {
                var sb = new StringBuilder(Emitter.Q(col.Name)).Append(' ').Append(col.Type.Decl());
                if (col.NotNull && !col.Type.Identity) sb.Append(" NOT NULL");
                if (col.Default != null) sb.Append(" DEFAULT (").Append(em.Emit(col.Default)).Append(')');
                // NOCASE folds only ASCII letters, so 'É' and 'é' differ here, though the
                // case-insensitive collation that SERVERPROPERTY reports treats them as equal.
                if (col.Type.IsString || col.Type.K == TK.Guid) sb.Append(" COLLATE NOCASE");
                if (col.Unique) sb.Append(" UNIQUE");
                defs.Add(sb.ToString());
            }
            if (pk.Count > 0) defs.Add("PRIMARY KEY (" + string.Join(", ", pk.Select(Emitter.Q)) + ")");
            foreach (var u in c.Uniques) defs.Add("UNIQUE (" + string.Join(", ", u.Select(Emitter.Q)) + ")");
            Sql("CREATE " + (temp ? "TEMP " : "") + "TABLE " + Emitter.Q(name) + " (" + string.Join(", ", defs) + ")");
            // The trigger fills a NULL identity with the column's maximum plus one, so numbering
            // starts at 1 and steps by 1 whatever seed and increment were declared. A deleted
            // highest value is handed out again: rows 1, 2 and 3, delete 3, and the next insert
            // gets 3. SQL Server honours seed and increment and does not reuse values.
            if (ident != null)
                Sql("CREATE " + (temp ? "TEMP " : "") + "TRIGGER " + Emitter.Q("__identity_" + name) + " AFTER INSERT ON " + Emitter.Q(name) + " FOR EACH ROW WHEN NEW." + Emitter.Q(ident.Name)
                    + " IS NULL BEGIN UPDATE " + Emitter.Q(name) + " SET " + Emitter.Q(ident.Name) + " = (SELECT IFNULL(MAX(" + Emitter.Q(ident.Name) + "), 0) + 1 FROM " + Emitter.Q(name) + ") WHERE _rowid_ = NEW._rowid_; END");
            if (!temp) Db.SchemaChanged();
        }

        Flow Ddl(St s, Frame f)
        {
            var ct = s as SCreateTable;
            if (ct != null)
            {
                string name = ct.Name.Last();
                bool temp = name.StartsWith("#");
                CreateTable(ct, name, temp);
                if (temp) RegisterTemp(name, f);
                return Flow.Next;
            }
            var at = s as SAlterTable;
            if (at != null)
            {
                string table = at.Name.Last();
                var em = new Emitter(this, null) { NoParams = true };
                foreach (var col in at.Add)
                {
                    var sb = new StringBuilder("ALTER TABLE " + Emitter.Q(table) + " ADD COLUMN " + Emitter.Q(col.Name) + " " + col.Type.Decl());
                    // A NOT NULL column added without a default gets '', 0 or 1900-01-01 as its
                    // default in existing and later rows, where SQL Server refuses it on a table
                    // that has rows (error 4901).
                    if (col.Default != null) sb.Append(" DEFAULT (").Append(em.Emit(col.Default)).Append(')');
                    else if (col.NotNull) sb.Append(" DEFAULT (").Append(col.Type.IsString ? "''" : col.Type.IsDate ? "'1900-01-01'" : "0").Append(')');
                    if (col.NotNull && !col.Type.Identity) sb.Append(" NOT NULL");
                    if (col.Type.IsString || col.Type.K == TK.Guid) sb.Append(" COLLATE NOCASE");
                    Sql(sb.ToString());
                }
                foreach (var d in at.Drop) Sql("ALTER TABLE " + Emitter.Q(table) + " DROP COLUMN " + Emitter.Q(d));
                Db.SchemaChanged();
                return Flow.Next;
            }
            var dr = s as SDrop;
            if (dr != null)
            {
                foreach (var n in dr.Names)
                {
                    string name = n.Last();
                    bool ok;
                    switch (dr.Kind)
                    {
                        case "TABLE":
                            ok = (name.StartsWith("#") ? Scalar("SELECT 1 FROM temp.sqlite_master WHERE type='table' AND name = @n COLLATE NOCASE", Named(name))
                                                       : Scalar("SELECT 1 FROM sqlite_master WHERE type='table' AND name = @n COLLATE NOCASE", Named(name))) != null;
                            if (ok) Sql("DROP TABLE " + (name.StartsWith("#") ? "temp." : "") + Emitter.Q(name));
                            break;
                        case "VIEW":
                            ok = Db.Object(name, Cn) != null;
                            if (ok) { Sql("DROP VIEW IF EXISTS " + Emitter.Q(name)); Db.DropObject(name, Cn); }
                            break;
                        case "PROCEDURE": case "FUNCTION":
                            var o = Db.Object(name, Cn);
                            ok = o != null && (dr.Kind == "PROCEDURE") == (o.Type == "P");
                            if (ok) Db.DropObject(name, Cn);
                            break;
                        case "INDEX":
                            string ix = n.Length > 1 ? n[n.Length - 2] + "." + name : null;
                            var found = ix != null ? Scalar("SELECT name FROM sqlite_master WHERE type='index' AND name = @n COLLATE NOCASE", Named(ix))
                                                   : Scalar("SELECT name FROM sqlite_master WHERE type='index' AND name LIKE @n", Named("%." + name));
                            ok = found != null;
                            if (ok) Sql("DROP INDEX " + Emitter.Q((string)found));
                            break;
                        case "DATABASE":
                            ok = Srv.Find(name) != null;
                            if (ok) Srv.DropDatabase(name);
                            break;
                        default: throw new TsqlError(343, "Unknown object type '" + dr.Kind + "' used in a DROP statement.");
                    }
                    if (!ok && !dr.IfExists)
                        throw new TsqlError(3701, "Cannot drop the " + dr.Kind.ToLowerInvariant() + " '" + name + "', because it does not exist or you do not have permission.");
                }
                Db.SchemaChanged();
                return Flow.Next;
            }
            var ci = s as SCreateIndex;
            if (ci != null)
            {
                Sql("CREATE " + (ci.Unique ? "UNIQUE " : "") + "INDEX " + Emitter.Q(ci.Table.Last() + "." + ci.Name) + " ON " + Emitter.Q(ci.Table.Last()) + " (" + string.Join(", ", ci.Cols.Select(Emitter.Q)) + ")");
                return Flow.Next;
            }
            var cp = s as SCreateProc;
            // An existing procedure or function of the same name is replaced silently by INSERT OR
            // REPLACE, and CREATE VIEW drops an existing view first; SQL Server raises 2714 for an
            // object that already exists.
            if (cp != null) { Db.SaveObject(cp.Name, "P", cp.Text, cp, Cn); return Flow.Next; }
            var cf = s as SCreateFunc;
            if (cf != null) { Db.SaveObject(cf.Name, cf.Returns != null ? "FN" : cf.Inline != null ? "IF" : "TF", cf.Text, cf, Cn); return Flow.Next; }
            var cv = s as SCreateView;
            if (cv != null)
            {
                var em = new Emitter(this, null) { NoParams = true };
                var items = new List<ItemInfo>();
                string q = em.Query(cv.Q, items);
                if (cv.Cols != null) q = "SELECT " + string.Join(", ", cv.Cols.Select((c, k) => "`__v`." + Emitter.Q(items[k].Name.Length > 0 ? items[k].Name : "__c" + k) + " AS " + Emitter.Q(c))) + " FROM (" + q + ") AS `__v`";
                Sql("DROP VIEW IF EXISTS " + Emitter.Q(cv.Name));
                Sql("CREATE VIEW " + Emitter.Q(cv.Name) + " AS " + q);
                Db.SaveObject(cv.Name, "V", cv.Text, cv, Cn);
                return Flow.Next;
            }
            var tr = s as STruncate;
            if (tr != null) { string al; NonQuery("DELETE FROM " + Emitter.Q(new Emitter(this, f).TableSql(tr.Name, out al)), null); return Flow.Next; }
            var cd = s as SCreateDb;
            if (cd != null) { Srv.CreateDatabase(cd.Name); return Flow.Next; }
            var bk = s as SBackup;
            if (bk != null)
            {
                var d = Srv.Find(bk.Db);
                if (d == null) throw new TsqlError(911, "Database '" + bk.Db + "' does not exist.");
                string path = (Val.Str(Eval(bk.Path, f)) ?? "").Replace('\\', '/');
                // The backup is a SQLite copy made by VACUUM INTO, which needs the target to be
                // absent, so an existing file is deleted. SQL Server writes its own backup format
                // and by default appends to existing media. The message below gives no page count.
                if (File.Exists(path)) File.Delete(path);
                using (var c = Srv.Connect(d)) using (var cmd = new SqliteCommand("VACUUM INTO @p", c)) { cmd.Parameters.Add(new SqliteParameter("@p", path)); cmd.ExecuteNonQuery(); }
                Sink.Message(new TsqlError(3014, "BACKUP DATABASE successfully processed.") { Severity = 0 }, true);
                return Flow.Next;
            }
            if (s is SNoop) return Flow.Next;
            throw new TsqlError(8180, "Statement not supported by this server.");
        }

        Emitter Named(string v) { var em = new Emitter(this, null); em.Params["@n"] = v; return em; }

        // Collects result rows for INSERT ... EXEC and swallows them inside functions.
        sealed class Capture : ISink
        {
            readonly ISink outer;
            public readonly List<object[]> All = new List<object[]>();
            public Capture(ISink o) { outer = o; }
            public void Rows(Col[] cols, List<object[]> rows, bool metaOnly, bool browse) { if (!metaOnly) All.AddRange(rows); }
            public void Done(bool inProc, bool count, long rows) { }
            public void Message(TsqlError e, bool info) { if (outer != null) outer.Message(e, info); }
            public void Tran(byte type, long desc) { if (outer != null) outer.Tran(type, desc); }
            public void Database(string n, string o) { if (outer != null) outer.Database(n, o); }
            public void ReturnStatus(int v) { }
        }
    }
}
