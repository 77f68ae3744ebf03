// Stand-in for Microsoft SQL Server, which cannot be had here: the server's databases, each kept in one SQLite file
// (<data folder>/<name>.sqlite) with its procedures, functions and views as T-SQL text in the table __tsql_objects.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Reflection;
using Mono.Data.Sqlite;

namespace SqlServerStandIn
{
    /// <summary>
    /// Finds or creates one SQLite file per database in the data folder, always making sure master
    /// exists, and hands out session numbers and transaction ids under a single lock. Each Database
    /// loads its stored T-SQL objects on first use and parses an object's text only when it is
    /// asked for. It caches table columns until the schema changes. RunScripts sends GO-separated
    /// script files through a private session and stops at the first error.
    /// </summary>
    sealed class ColInfo { public string Name; public SqlType Type; public bool NotNull; public int Pk; }

    sealed class DbObject { public string Name, Type, Text; public St Def; }

    sealed class Database
    {
        public readonly string Name, Path;
        readonly object gate = new object();
        Dictionary<string, DbObject> objects;
        readonly Dictionary<string, List<ColInfo>> cols = new Dictionary<string, List<ColInfo>>(StringComparer.OrdinalIgnoreCase);

        public Database(string name, string path) { Name = name; Path = path; }

        void Load(SqliteConnection cn)
        {
            if (objects != null) return;
            var d = new Dictionary<string, DbObject>(StringComparer.OrdinalIgnoreCase);
            using (var c = new SqliteCommand("SELECT name, type, definition FROM __tsql_objects", cn))
            using (var r = c.ExecuteReader())
                while (r.Read())
                {
                    var o = new DbObject { Name = (string)Raw.Get(r, 0), Type = (string)Raw.Get(r, 1), Text = (string)Raw.Get(r, 2) };
                    d[o.Name] = o;
                }
            objects = d;
        }

        public DbObject Object(string name, SqliteConnection cn)
        {
            lock (gate)
            {
                Load(cn);
                DbObject o;
                if (!objects.TryGetValue(name, out o)) return null;
                if (o.Def == null) o.Def = Parser.ParseBatch(o.Text)[0];
                return o;
            }
        }

        public List<DbObject> Objects(SqliteConnection cn) { lock (gate) { Load(cn); return objects.Values.ToList(); } }

        public void SaveObject(string name, string type, string text, St def, SqliteConnection cn)
        {
            lock (gate)
            {
                Load(cn);
                using (var c = new SqliteCommand("INSERT OR REPLACE INTO __tsql_objects (name, type, definition) VALUES (@n, @t, @d)", cn))
                {
                    c.Parameters.Add(new SqliteParameter("@n", name)); c.Parameters.Add(new SqliteParameter("@t", type)); c.Parameters.Add(new SqliteParameter("@d", text));
                    c.ExecuteNonQuery();
                }
                DbObject old;
                if (objects.TryGetValue(name, out old)) objects.Remove(name);
                objects[name] = new DbObject { Name = name, Type = type, Text = text, Def = def };
            }
        }

        public void DropObject(string name, SqliteConnection cn)
        {
            lock (gate)
            {
                Load(cn);
                using (var c = new SqliteCommand("DELETE FROM __tsql_objects WHERE name = @n", cn)) { c.Parameters.Add(new SqliteParameter("@n", name)); c.ExecuteNonQuery(); }
                objects.Remove(name);
            }
        }

        public List<ColInfo> CachedCols(string table) { lock (gate) { List<ColInfo> c; return cols.TryGetValue(table, out c) ? c : null; } }
        public void CacheCols(string table, List<ColInfo> c) { lock (gate) cols[table] = c; }
        public void SchemaChanged() { lock (gate) cols.Clear(); }
    }

    sealed class Server
    {
        public readonly string DataDir;
        public readonly string MachineName = Environment.MachineName;
        public string SqliteVersion = "";
        readonly object gate = new object();
        readonly Dictionary<string, Database> dbs = new Dictionary<string, Database>(StringComparer.OrdinalIgnoreCase);
        readonly List<Session> sessions = new List<Session>();
        int spidSeq = 50;
        long tranSeq;

        static Server()
        {
            foreach (var t in typeof(Server).Assembly.GetTypes())
                if (t.GetCustomAttributes(typeof(SqliteFunctionAttribute), false).Length > 0) SqliteFunction.RegisterFunction(t);
        }

        public Server(string dataDir)
        {
            DataDir = System.IO.Path.GetFullPath(dataDir);
            Directory.CreateDirectory(DataDir);
            foreach (var f in Directory.GetFiles(DataDir, "*.sqlite"))
            {
                string n = System.IO.Path.GetFileNameWithoutExtension(f);
                dbs[n] = new Database(n, f);
            }
            if (!dbs.ContainsKey("master")) CreateDatabase("master");
            using (var c = Connect(dbs["master"])) using (var cmd = new SqliteCommand("SELECT sqlite_version()", c)) SqliteVersion = Convert.ToString(cmd.ExecuteScalar());
        }

        public bool IsEmpty { get { lock (gate) return dbs.Keys.All(k => k.Equals("master", StringComparison.OrdinalIgnoreCase)); } }

        public Database Find(string name)
        {
            // tempdb resolves to master here, so it uses master's file; in SQL Server tempdb is a
            // database of its own.
            if (string.IsNullOrEmpty(name) || name.Equals("tempdb", StringComparison.OrdinalIgnoreCase)) name = "master";
            lock (gate) { Database d; return dbs.TryGetValue(name, out d) ? d : null; }
        }

        public List<Database> Databases()
        {
            lock (gate) return dbs.Values.OrderBy(d => d.Name.Equals("master", StringComparison.OrdinalIgnoreCase) ? "" : d.Name, StringComparer.OrdinalIgnoreCase).ToList();
        }

        /// <summary>
        /// Ids other than 1 and 2 come from the database's place in name order, counting from 5, so
        /// creating or dropping a database renumbers the ones after it. SQL Server fixes an id when
        /// the database is created and gives 3 and 4 to model and msdb. Example: with master, alpha
        /// and beta, beta is 6; after creating aaa it is 7.
        /// </summary>
        public int DatabaseId(string name)
        {
            if (name.Equals("master", StringComparison.OrdinalIgnoreCase)) return 1;
            if (name.Equals("tempdb", StringComparison.OrdinalIgnoreCase)) return 2;
            var list = Databases().Where(d => !d.Name.Equals("master", StringComparison.OrdinalIgnoreCase)).ToList();
            int k = list.FindIndex(d => d.Name.Equals(name, StringComparison.OrdinalIgnoreCase));
            return k < 0 ? 0 : k + 5;
        }

        public string DatabaseName(int id)
        {
            if (id == 1) return "master";
            if (id == 2) return "tempdb";
            var list = Databases().Where(d => !d.Name.Equals("master", StringComparison.OrdinalIgnoreCase)).ToList();
            return id >= 5 && id - 5 < list.Count ? list[id - 5].Name : null;
        }

        public Database CreateDatabase(string name)
        {
            lock (gate)
            {
                if (dbs.ContainsKey(name)) throw new TsqlError(1801, "Database '" + name + "' already exists. Choose a different database name.");
                if (name.IndexOfAny(System.IO.Path.GetInvalidFileNameChars()) >= 0) throw new TsqlError(5105, "A file activation error occurred for database '" + name + "'.");
                var d = new Database(name, System.IO.Path.Combine(DataDir, name + ".sqlite"));
                using (var c = Connect(d))
                using (var cmd = new SqliteCommand("CREATE TABLE IF NOT EXISTS __tsql_objects (name TEXT PRIMARY KEY COLLATE NOCASE, type TEXT NOT NULL, definition TEXT NOT NULL)", c))
                    cmd.ExecuteNonQuery();
                dbs[name] = d;
                return d;
            }
        }

        public void DropDatabase(string name)
        {
            lock (gate)
            {
                var d = Find(name);
                if (sessions.Any(s => s.Db == d)) throw new TsqlError(3702, "Cannot drop database \"" + name + "\" because it is currently in use.");
                dbs.Remove(d.Name);
                SqliteConnection.ClearAllPools();
                foreach (var f in new[] { d.Path, d.Path + "-wal", d.Path + "-shm" }) if (File.Exists(f)) File.Delete(f);
            }
        }

        public SqliteConnection Connect(Database d)
        {
            // Mono.Data.Sqlite sets the journal mode on every open, so WAL is asked for in the connection string.
            var c = new SqliteConnection("Data Source=" + d.Path + ";Version=3;Pooling=False;Journal Mode=Wal");
            c.Open();
            // A lock is waited for at most 60 seconds, while SQL Server waits indefinitely by
            // default; foreign_keys=OFF means no foreign key is checked, where SQL Server enforces
            // declared ones.
            foreach (var p in new[] { "PRAGMA busy_timeout=60000", "PRAGMA foreign_keys=OFF", "PRAGMA synchronous=NORMAL" })
                using (var cmd = new SqliteCommand(p, c)) cmd.ExecuteNonQuery();
            return c;
        }

        public Session NewSession() { lock (gate) { var s = new Session(this, ++spidSeq); sessions.Add(s); return s; } }
        public void EndSession(Session s) { lock (gate) sessions.Remove(s); }
        public List<Session> Sessions() { lock (gate) return sessions.Where(s => s.Db != null).ToList(); }
        public long NextTran() { lock (gate) return ++tranSeq; }

        // Runs script files (GO-separated batches) into a database; the first error stops the load.
        public void RunScripts(string db, IEnumerable<string> files, TextWriter log)
        {
            var s = new Session(this, 0) { Login = "sa", Host = MachineName, App = "loader" };
            var sink = new ScriptSink(log);
            s.Sink = sink;
            s.Open(db);
            try
            {
                foreach (var f in files)
                {
                    string text = File.ReadAllText(f);
                    foreach (var b in Parser.SplitGo(text))
                    {
                        sink.Where = System.IO.Path.GetFileName(f) + ", batch at line " + b.Key;
                        sink.LineBase = b.Key - 1;
                        s.RunBatch(b.Value);
                        if (sink.Failed != null) throw new Exception(sink.Failed);
                    }
                }
            }
            finally { s.Close(); }
        }

        sealed class ScriptSink : ISink
        {
            readonly TextWriter log;
            public string Where, Failed;
            public int LineBase;
            public ScriptSink(TextWriter l) { log = l; }
            public void Rows(Col[] cols, List<object[]> rows, bool metaOnly, bool browse) { }
            public void Done(bool inProc, bool count, long rows) { }
            public void Message(TsqlError e, bool info)
            {
                string m = Where + " (line " + (LineBase + e.Line) + (e.Proc.Length > 0 ? ", " + e.Proc : "") + "): " + e.Message;
                if (info) log.WriteLine(m); else Failed = m;
            }
            public void Tran(byte type, long desc) { }
            public void Database(string n, string o) { }
            public void ReturnStatus(int v) { }
        }
    }

    // Reads a column as SQLite keeps it (integer, real, text, blob), whatever its declared type says.
    static class Raw
    {
        static readonly FieldInfo stmtField = typeof(SqliteDataReader).GetField("_activeStatement", BindingFlags.NonPublic | BindingFlags.Instance);
        static readonly FieldInfo sqlField = stmtField.FieldType.GetField("_sql", BindingFlags.NonPublic | BindingFlags.Instance);
        static readonly Type baseType = sqlField.FieldType;
        static readonly MethodInfo aff = M("ColumnAffinity"), i64 = M("GetInt64"), dbl = M("GetDouble"), txt = M("GetText"), bytes = M("GetBytes");

        static MethodInfo M(string n) { return baseType.GetMethod(n, BindingFlags.NonPublic | BindingFlags.Public | BindingFlags.Instance); }

        public static object Get(SqliteDataReader r, int i)
        {
            object st = stmtField.GetValue(r), sql = sqlField.GetValue(st);
            var a = new object[] { st, i };
            switch (aff.Invoke(sql, a).ToString())
            {
                case "Int64": return i64.Invoke(sql, a);
                case "Double": return dbl.Invoke(sql, a);
                case "Text": return txt.Invoke(sql, a);
                case "Blob":
                    {
                        long n = (long)bytes.Invoke(sql, new object[] { st, i, 0, null, 0, 0 });
                        var b = new byte[n];
                        if (n > 0) bytes.Invoke(sql, new object[] { st, i, 0, b, 0, (int)n });
                        return b;
                    }
                default: return null;
            }
        }
    }
}
