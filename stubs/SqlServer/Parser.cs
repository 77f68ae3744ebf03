// Stand-in for Microsoft SQL Server, which cannot be had here: the lexer and parser of the T-SQL subset it runs
// (batches, procedure, function and view bodies, the @Where fragments callers splice into them).
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Text;

namespace SqlServerStandIn
{
    enum TT { Id, QId, Var, Str, Num, Bin, Op, End }

    sealed class Tok
    {
        public TT T; public string S; public int P, Line; public bool N;
        public override string ToString() { return T == TT.End ? "end of batch" : S; }
    }

    static class Lexer
    {
        public static List<Tok> Lex(string s)
        {
            var r = new List<Tok>();
            int i = 0, line = 1, n = s.Length;
            while (true)
            {
                while (i < n)
                {
                    char c = s[i];
                    if (c == '\n') { line++; i++; }
                    else if (char.IsWhiteSpace(c)) i++;
                    else if (c == '-' && i + 1 < n && s[i + 1] == '-') { while (i < n && s[i] != '\n') i++; }
                    else if (c == '/' && i + 1 < n && s[i + 1] == '*')
                    {
                        int depth = 0;
                        do
                        {
                            if (s[i] == '/' && i + 1 < n && s[i + 1] == '*') { depth++; i += 2; }
                            else if (s[i] == '*' && i + 1 < n && s[i + 1] == '/') { depth--; i += 2; }
                            else { if (s[i] == '\n') line++; i++; }
                        } while (depth > 0 && i < n);
                    }
                    else break;
                }
                if (i >= n) { r.Add(new Tok { T = TT.End, S = "", P = n, Line = line }); return r; }
                var t = new Tok { P = i, Line = line };
                char ch = s[i];
                if ((ch == 'N' || ch == 'n') && i + 1 < n && s[i + 1] == '\'') { t.N = true; i++; ch = '\''; }
                if (ch == '\'')
                {
                    var sb = new StringBuilder(); i++;
                    while (true)
                    {
                        if (i >= n) throw Syntax("Unclosed quotation mark after the character string '" + sb + "'.", line);
                        if (s[i] == '\'') { if (i + 1 < n && s[i + 1] == '\'') { sb.Append('\''); i += 2; continue; } i++; break; }
                        if (s[i] == '\n') line++;
                        sb.Append(s[i++]);
                    }
                    t.T = TT.Str; t.S = sb.ToString();
                }
                else if (ch == '[' || ch == '"')
                {
                    // Double quotes always delimit a name in this stub, whatever SET
                    // QUOTED_IDENTIFIER says; SQL Server with QUOTED_IDENTIFIER OFF reads
                    // double-quoted text as a string literal.
                    char close = ch == '[' ? ']' : '"'; var sb = new StringBuilder(); i++;
                    while (true)
                    {
                        if (i >= n) throw Syntax("Unclosed quotation mark in a name.", line);
                        if (s[i] == close) { if (i + 1 < n && s[i + 1] == close) { sb.Append(close); i += 2; continue; } i++; break; }
                        sb.Append(s[i++]);
                    }
                    t.T = TT.QId; t.S = sb.ToString();
                }
                else if (ch == '0' && i + 1 < n && (s[i + 1] == 'x' || s[i + 1] == 'X'))
                {
                    int st = i + 2; i = st;
                    while (i < n && Uri.IsHexDigit(s[i])) i++;
                    t.T = TT.Bin; t.S = s.Substring(st, i - st);
                }
                else if (char.IsDigit(ch) || (ch == '.' && i + 1 < n && char.IsDigit(s[i + 1])))
                {
                    int st = i;
                    while (i < n && (char.IsDigit(s[i]) || s[i] == '.')) i++;
                    if (i < n && (s[i] == 'e' || s[i] == 'E') && i + 1 < n && (char.IsDigit(s[i + 1]) || ((s[i + 1] == '-' || s[i + 1] == '+') && i + 2 < n && char.IsDigit(s[i + 2]))))
                    { i += 2; while (i < n && char.IsDigit(s[i])) i++; }
                    t.T = TT.Num; t.S = s.Substring(st, i - st);
                }
                else if (char.IsLetter(ch) || ch == '_' || ch == '@' || ch == '#' || ch > 127)
                {
                    int st = i; i++;
                    while (i < n && (char.IsLetterOrDigit(s[i]) || s[i] == '_' || s[i] == '@' || s[i] == '#' || s[i] == '$' || s[i] > 127)) i++;
                    t.S = s.Substring(st, i - st);
                    t.T = ch == '@' ? TT.Var : TT.Id;
                }
                else
                {
                    string two = i + 1 < n ? s.Substring(i, 2) : "";
                    if (two == "<>" || two == "!=" || two == "<=" || two == ">=" || two == "!<" || two == "!>" || two == "+=" || two == "-=" || two == "*=" || two == "/=" || two == "::")
                    { t.S = two; i += 2; }
                    else { t.S = ch.ToString(); i++; }
                    t.T = TT.Op;
                }
                r.Add(t);
            }
        }

        public static TsqlError Syntax(string msg, int line) { return new TsqlError(102, msg) { Line = line, Severity = 15 }; }
    }

    sealed class Parser
    {
        readonly List<Tok> t;
        readonly string src;
        int i;

        static readonly HashSet<string> Reserved = new HashSet<string>(StringComparer.OrdinalIgnoreCase) {
            "SELECT","INSERT","UPDATE","DELETE","DECLARE","SET","IF","ELSE","WHILE","BEGIN","END","BREAK","CONTINUE","RETURN","EXEC","EXECUTE",
            "RAISERROR","THROW","PRINT","COMMIT","ROLLBACK","SAVE","USE","CREATE","ALTER","DROP","TRUNCATE","WITH","GO","DBCC","BACKUP","CHECKPOINT",
            "GRANT","DENY","REVOKE","WAITFOR","MERGE","OPEN","CLOSE","FETCH","DEALLOCATE","GOTO","FROM","WHERE","GROUP","HAVING","ORDER","UNION",
            "EXCEPT","INTERSECT","INTO","ON","JOIN","INNER","LEFT","RIGHT","FULL","CROSS","OUTER","AS","AND","OR","NOT","WHEN","THEN","VALUES",
            "OPTION","FOR","BY","CASE","NULL","IS","IN","LIKE","BETWEEN","EXISTS","DISTINCT","TOP","ALL","APPLY","OUTPUT","OUT","DEFAULT","RECONFIGURE" };

        static readonly HashSet<string> StmtStart = new HashSet<string>(StringComparer.OrdinalIgnoreCase) {
            "SELECT","INSERT","UPDATE","DELETE","DECLARE","SET","IF","ELSE","WHILE","BEGIN","END","BREAK","CONTINUE","RETURN","EXEC","EXECUTE",
            "RAISERROR","THROW","PRINT","COMMIT","ROLLBACK","SAVE","USE","CREATE","ALTER","DROP","TRUNCATE","WITH","DBCC","BACKUP","CHECKPOINT",
            "GRANT","DENY","REVOKE","WAITFOR","MERGE","OPEN","CLOSE","FETCH","DEALLOCATE","GOTO","RECONFIGURE" };

        public Parser(string text) { src = text; t = Lexer.Lex(text); }

        public static List<St> ParseBatch(string text)
        {
            var p = new Parser(text);
            var list = new List<St>();
            bool first = true;
            while (true)
            {
                while (p.AcceptOp(";")) { }
                if (p.Cur.T == TT.End) return list;
                list.Add(p.Statement(first));
                first = false;
            }
        }

        // Splits a script on lines holding only GO.
        public static List<KeyValuePair<int, string>> SplitGo(string script)
        {
            var r = new List<KeyValuePair<int, string>>();
            var sb = new StringBuilder(); int start = 1, line = 0;
            foreach (var raw in script.Replace("\r\n", "\n").Split('\n'))
            {
                line++;
                // A repeat count after GO, as in "GO 3", is accepted and dropped here, so the
                // batch is returned only once; sqlcmd and SSMS run the batch that many times.
                if (raw.Trim().Equals("GO", StringComparison.OrdinalIgnoreCase) || raw.Trim().StartsWith("GO ", StringComparison.OrdinalIgnoreCase) && raw.Trim().Substring(3).Trim().All(char.IsDigit))
                {
                    if (sb.ToString().Trim().Length > 0) r.Add(new KeyValuePair<int, string>(start, sb.ToString()));
                    sb.Clear(); start = line + 1;
                }
                else sb.Append(raw).Append('\n');
            }
            if (sb.ToString().Trim().Length > 0) r.Add(new KeyValuePair<int, string>(start, sb.ToString()));
            return r;
        }

        // ---- token helpers
        Tok Cur { get { return t[i]; } }
        Tok Peek(int k = 1) { return t[Math.Min(i + k, t.Count - 1)]; }
        bool IsKw(string k) { return Cur.T == TT.Id && string.Equals(Cur.S, k, StringComparison.OrdinalIgnoreCase); }
        bool IsKwAt(int k, string kw) { var x = Peek(k); return x.T == TT.Id && string.Equals(x.S, kw, StringComparison.OrdinalIgnoreCase); }
        bool AcceptKw(string k) { if (IsKw(k)) { i++; return true; } return false; }
        void ExpectKw(string k) { if (!AcceptKw(k)) throw Err(); }
        bool IsOp(string o) { return Cur.T == TT.Op && Cur.S == o; }
        bool AcceptOp(string o) { if (IsOp(o)) { i++; return true; } return false; }
        void ExpectOp(string o) { if (!AcceptOp(o)) throw Err(); }
        TsqlError Err() { return Lexer.Syntax("Incorrect syntax near '" + Cur + "'.", Cur.Line); }
        bool IsName { get { return Cur.T == TT.QId || (Cur.T == TT.Id && !Reserved.Contains(Cur.S)); } }

        string Ident()
        {
            if (Cur.T == TT.Id || Cur.T == TT.QId) return t[i++].S;
            throw Err();
        }

        string[] MultiName()
        {
            var parts = new List<string> { Ident() };
            while (IsOp("."))
            {
                i++;
                while (IsOp(".")) { parts.Add(""); i++; }
                if (IsOp("*")) { i--; break; }
                parts.Add(Ident());
            }
            return parts.ToArray();
        }

        void SkipParens()
        {
            ExpectOp("(");
            int depth = 1;
            while (depth > 0 && Cur.T != TT.End) { if (IsOp("(")) depth++; else if (IsOp(")")) depth--; i++; }
        }

        // ---- statements
        St Statement(bool first = false)
        {
            int line = Cur.Line;
            St s = Statement1(first);
            s.Line = line;
            AcceptOp(";");
            return s;
        }

        St Statement1(bool first)
        {
            if (IsOp("(")) return new SSelect { Q = Query() };
            if (Cur.T != TT.Id) throw Err();
            string k = Cur.S.ToUpperInvariant();
            switch (k)
            {
                case "SELECT": return new SSelect { Q = Query() };
                case "WITH":
                    {
                        var ctes = With();
                        if (IsKw("SELECT") || IsOp("(")) { var q = Query(); q.With = ctes; return new SSelect { Q = q }; }
                        if (IsKw("INSERT")) { var s = Insert(); if (s.Q == null) throw Err(); if (s.Q.With == null) s.Q.With = ctes; return s; }
                        if (IsKw("UPDATE")) { var s = Update(); s.With = ctes; return s; }
                        if (IsKw("DELETE")) { var s = Delete(); s.With = ctes; return s; }
                        throw Err();
                    }
                case "INSERT": return Insert();
                case "UPDATE": return Update();
                case "DELETE": return Delete();
                case "DECLARE": return Declare();
                case "SET": return SetStmt();
                case "IF":
                    {
                        i++; var s = new SIf { Cond = Expr() };
                        s.Then = Statement();
                        if (AcceptKw("ELSE")) s.Else = Statement();
                        return s;
                    }
                case "WHILE": { i++; var s = new SWhile { Cond = Expr() }; s.Body = Statement(); return s; }
                case "BEGIN":
                    {
                        if (IsKwAt(1, "TRAN") || IsKwAt(1, "TRANSACTION")) { i += 2; return new STran { Kind = "BEGIN", Name = TranName() }; }
                        if (IsKwAt(1, "DISTRIBUTED")) { i += 3; return new STran { Kind = "BEGIN", Name = TranName() }; }
                        if (IsKwAt(1, "TRY"))
                        {
                            i += 2; var s = new STry();
                            while (!(IsKw("END") && IsKwAt(1, "TRY"))) { if (AcceptOp(";")) continue; s.Try.Add(Statement()); }
                            i += 2; AcceptOp(";");
                            if (!(IsKw("BEGIN") && IsKwAt(1, "CATCH"))) throw Err();
                            i += 2;
                            while (!(IsKw("END") && IsKwAt(1, "CATCH"))) { if (AcceptOp(";")) continue; s.Catch.Add(Statement()); }
                            i += 2;
                            return s;
                        }
                        i++;
                        var b = new SBlock();
                        while (!IsKw("END")) { if (Cur.T == TT.End) throw Err(); if (AcceptOp(";")) continue; b.Body.Add(Statement()); }
                        i++;
                        return b;
                    }
                case "BREAK": i++; return new SBreak();
                case "CONTINUE": i++; return new SContinue();
                case "RETURN":
                    {
                        i++;
                        var s = new SReturn();
                        if (Cur.T == TT.Var || Cur.T == TT.Num || Cur.T == TT.Str || IsOp("(") || IsOp("-") || IsOp("+") || IsKw("NULL") || IsKw("CASE")
                            || IsKw("CAST") || IsKw("CONVERT") || ((Cur.T == TT.Id || Cur.T == TT.QId) && !StmtStart.Contains(Cur.S) && (Peek().S == "(" || Peek().S == ".")))
                            s.E = Expr();
                        return s;
                    }
                case "EXEC": case "EXECUTE": i++; return Exec();
                case "RAISERROR":
                    {
                        i++; var s = new SRaise();
                        if (AcceptOp("("))
                        {
                            s.Args.Add(Expr());
                            while (AcceptOp(",")) s.Args.Add(Expr());
                            ExpectOp(")");
                        }
                        else
                        {
                            var num = Expr(); var msg = Expr();
                            s.Args.Add(msg); s.Args.Add(new ELit { V = 16L }); s.Args.Add(new ELit { V = 1L });
                        }
                        // RAISERROR options such as LOG, NOWAIT and SETERROR are read and
                        // discarded here; SQL Server acts on them, for example NOWAIT sends the
                        // message to the client at once.
                        if (AcceptKw("WITH")) { Ident(); while (AcceptOp(",")) Ident(); }
                        return s;
                    }
                case "THROW":
                    {
                        i++; var s = new SThrow();
                        if (Cur.T == TT.Num || Cur.T == TT.Var) { s.Num = Expr(); ExpectOp(","); s.Msg = Expr(); ExpectOp(","); s.State = Expr(); }
                        return s;
                    }
                case "PRINT": i++; return new SPrint { E = Expr() };
                case "COMMIT": case "ROLLBACK":
                    {
                        i++;
                        if (!AcceptKw("TRAN") && !AcceptKw("TRANSACTION")) AcceptKw("WORK");
                        return new STran { Kind = k, Name = TranName() };
                    }
                case "SAVE": i++; if (!AcceptKw("TRAN")) ExpectKw("TRANSACTION"); return new STran { Kind = "SAVE", Name = TranName() };
                case "USE": i++; return new SUse { Db = Ident() };
                case "CREATE": case "ALTER": return Create();
                case "DROP": return Drop();
                case "TRUNCATE": i++; ExpectKw("TABLE"); return new STruncate { Name = TableName() };
                case "BACKUP":
                    {
                        i++; if (!AcceptKw("DATABASE")) ExpectKw("LOG");
                        var s = new SBackup { Db = Ident() };
                        ExpectKw("TO"); ExpectKw("DISK"); ExpectOp("="); s.Path = Primary();
                        if (AcceptKw("WITH")) { Ident(); while (AcceptOp(",")) Ident(); }
                        return s;
                    }
                case "DBCC": case "CHECKPOINT": case "GRANT": case "DENY": case "REVOKE": case "RECONFIGURE": case "WAITFOR":
                    {
                        int line = Cur.Line; i++;
                        // These statements are skipped up to a semicolon, the end of the batch, or
                        // a statement keyword on a later line, and do nothing here; SQL Server
                        // runs them, so WAITFOR DELAY waits and GRANT, DENY and REVOKE change
                        // permissions.
                        while (Cur.T != TT.End && !IsOp(";") && !(Cur.Line > line && Cur.T == TT.Id && StmtStart.Contains(Cur.S)))
                        { if (IsOp("(")) SkipParens(); else i++; }
                        return new SNoop { What = k };
                    }
            }
            if (first && IsName) { return Exec(); }
            throw Err();
        }

        string TranName()
        {
            if (Cur.T == TT.Var) return t[i++].S;
            if ((Cur.T == TT.Id && !StmtStart.Contains(Cur.S) && !Reserved.Contains(Cur.S)) || Cur.T == TT.QId) return t[i++].S;
            return null;
        }

        List<Cte> With()
        {
            ExpectKw("WITH");
            var list = new List<Cte>();
            do
            {
                var c = new Cte { Name = Ident() };
                if (IsOp("(")) { i++; c.Cols = new List<string> { Ident() }; while (AcceptOp(",")) c.Cols.Add(Ident()); ExpectOp(")"); }
                ExpectKw("AS"); ExpectOp("("); c.Q = Query(); ExpectOp(")");
                list.Add(c);
            } while (AcceptOp(","));
            return list;
        }

        string[] TableName()
        {
            if (Cur.T == TT.Var) return new[] { t[i++].S.ToLowerInvariant() };
            return MultiName();
        }

        SInsert Insert()
        {
            ExpectKw("INSERT"); AcceptKw("INTO");
            var s = new SInsert { Table = TableName() };
            if (AcceptKw("WITH")) SkipParens();
            if (IsOp("(") && !IsKwAt(1, "SELECT") && !IsKwAt(1, "WITH"))
            {
                i++; s.Cols = new List<string> { Ident() };
                while (AcceptOp(",")) s.Cols.Add(Ident());
                ExpectOp(")");
            }
            if (IsKw("OUTPUT")) throw Lexer.Syntax("OUTPUT clauses are not supported by this server.", Cur.Line);
            if (AcceptKw("VALUES"))
            {
                s.Values = new List<List<Ex>>();
                do
                {
                    ExpectOp("("); var row = new List<Ex> { Expr() };
                    while (AcceptOp(",")) row.Add(Expr());
                    ExpectOp(")"); s.Values.Add(row);
                } while (AcceptOp(","));
            }
            else if (AcceptKw("DEFAULT")) { ExpectKw("VALUES"); s.Values = new List<List<Ex>> { new List<Ex>() }; }
            else if (IsKw("EXEC") || IsKw("EXECUTE")) { i++; s.Exec = Exec(); }
            else if (IsKw("WITH")) { var w = With(); s.Q = Query(); s.Q.With = w; }
            else s.Q = Query();
            return s;
        }

        SUpdate Update()
        {
            ExpectKw("UPDATE");
            if (IsKw("TOP")) throw Lexer.Syntax("UPDATE TOP is not supported by this server.", Cur.Line);
            var s = new SUpdate { Target = TableName() };
            if (AcceptKw("WITH")) SkipParens();
            ExpectKw("SET");
            do
            {
                var it = new SetItem();
                if (Cur.T == TT.Var) it.Target = new EVar { Name = t[i++].S.ToLowerInvariant() };
                else it.Target = new ECol { Parts = MultiName() };
                if (IsOp("=") || IsOp("+=") || IsOp("-=") || IsOp("*=") || IsOp("/=")) it.Op = t[i++].S; else throw Err();
                it.Val = Expr();
                s.Sets.Add(it);
            } while (AcceptOp(","));
            if (AcceptKw("FROM")) s.From = Sources();
            if (AcceptKw("WHERE")) s.Where = Expr();
            if (AcceptKw("OPTION")) SkipParens();
            return s;
        }

        SDelete Delete()
        {
            ExpectKw("DELETE");
            if (IsKw("TOP")) throw Lexer.Syntax("DELETE TOP is not supported by this server.", Cur.Line);
            AcceptKw("FROM");
            var s = new SDelete { Target = TableName() };
            if (AcceptKw("WITH")) SkipParens();
            if (AcceptKw("FROM")) s.From = Sources();
            if (AcceptKw("WHERE")) s.Where = Expr();
            if (AcceptKw("OPTION")) SkipParens();
            return s;
        }

        SDeclare Declare()
        {
            ExpectKw("DECLARE");
            var s = new SDeclare();
            do
            {
                if (Cur.T != TT.Var) throw Err();
                var v = new VarDecl { Name = t[i++].S.ToLowerInvariant() };
                AcceptKw("AS");
                if (AcceptKw("TABLE"))
                {
                    v.Table = new SCreateTable { Name = new[] { v.Name } };
                    TableBody(v.Table);
                }
                else if (IsKw("CURSOR")) throw Lexer.Syntax("Cursors are not supported by this server; use WHILE with SELECT TOP 1.", Cur.Line);
                else
                {
                    v.Type = DataType();
                    if (AcceptOp("=")) v.Init = Expr();
                }
                s.Vars.Add(v);
            } while (AcceptOp(","));
            return s;
        }

        St SetStmt()
        {
            ExpectKw("SET");
            if (Cur.T == TT.Var)
            {
                var s = new SSetVar { Var = t[i++].S.ToLowerInvariant() };
                if (IsOp("=") || IsOp("+=") || IsOp("-=") || IsOp("*=") || IsOp("/=")) s.Op = t[i++].S; else throw Err();
                s.E = Expr();
                return s;
            }
            var o = new SSetOpt();
            string first = Ident().ToUpperInvariant();
            o.Opts.Add(first);
            if (first == "TRANSACTION")
            {
                ExpectKw("ISOLATION"); ExpectKw("LEVEL");
                string a = Ident().ToUpperInvariant();
                if (a == "READ" || a == "REPEATABLE") a += " " + Ident().ToUpperInvariant();
                o.Value = a;
                return o;
            }
            if (first == "IDENTITY_INSERT") { o.Opts.Add(string.Join(".", MultiName())); o.Value = Ident().ToUpperInvariant(); return o; }
            if (first == "DATEFORMAT" || first == "LANGUAGE" || first == "DEADLOCK_PRIORITY" || first == "DATEFIRST" || first == "ROWCOUNT" || first == "TEXTSIZE" || first == "LOCK_TIMEOUT" || first == "CONTEXT_INFO" || first == "QUERY_GOVERNOR_COST_LIMIT")
            {
                AcceptOp("-");
                o.Value = t[i++].S; return o;
            }
            while (AcceptOp(",")) o.Opts.Add(Ident().ToUpperInvariant());
            if (Cur.T == TT.Id) o.Value = t[i++].S.ToUpperInvariant(); else throw Err();
            return o;
        }

        SExec Exec()
        {
            var s = new SExec();
            if (IsOp("("))
            {
                i++; s.Dynamic = Expr(); ExpectOp(")");
                // The EXECUTE AS LOGIN or USER clause of dynamic EXEC is consumed and not
                // recorded, so the string runs in the caller's context; SQL Server runs it under
                // the named principal.
                if (AcceptKw("AS")) { Ident(); AcceptOp("="); Primary(); }
                return s;
            }
            if (Cur.T == TT.Var && Peek().S == "=") { s.RetVar = t[i].S.ToLowerInvariant(); i += 2; }
            if (Cur.T == TT.Var) s.ProcVar = new EVar { Name = t[i++].S.ToLowerInvariant() };
            else s.Proc = MultiName();
            while (true)
            {
                var a = new ExecArg();
                if (Cur.T == TT.Var && Peek().S == "=") { a.Name = t[i].S.ToLowerInvariant(); i += 2; }
                else if (s.Args.Count == 0 && !(Cur.T == TT.Var || Cur.T == TT.Str || Cur.T == TT.Num || Cur.T == TT.Bin || IsOp("-") || IsOp("+") || IsKw("NULL") || IsKw("DEFAULT") || (IsName && Peek().T != TT.Op && !StmtStart.Contains(Cur.S) && Cur.Line == Peek(-1).Line)))
                    break;
                if (AcceptKw("DEFAULT")) a.Default = true;
                else if (IsName && Cur.T == TT.Id && !IsKw("NULL")) a.E = new ELit { V = t[i++].S, Unicode = true };
                else a.E = Unary();
                if (AcceptKw("OUTPUT") || AcceptKw("OUT")) a.Output = true;
                s.Args.Add(a);
                if (!AcceptOp(",")) break;
            }
            if (AcceptKw("WITH")) { Ident(); }
            return s;
        }

        St Create()
        {
            bool alter = IsKw("ALTER"); i++;
            if (AcceptKw("OR")) ExpectKw("ALTER");
            if (alter && AcceptKw("TABLE")) return AlterTable();
            // ALTER DATABASE is consumed up to a semicolon or the end of the batch and becomes a
            // no-op; SQL Server changes the database settings it names.
            if (alter && AcceptKw("DATABASE")) { while (Cur.T != TT.End && !IsOp(";")) i++; return new SNoop { What = "ALTER DATABASE" }; }
            int start = t[i - 1].P;
            // the text of CREATE itself starts at the first token of the statement
            for (int k = i - 1; k >= 0; k--) { if (t[k].T == TT.Id && (t[k].S.Equals("CREATE", StringComparison.OrdinalIgnoreCase) || t[k].S.Equals("ALTER", StringComparison.OrdinalIgnoreCase))) { start = t[k].P; break; } }
            if (AcceptKw("TABLE")) { var c = new SCreateTable { Name = MultiName() }; TableBody(c); return c; }
            // Everything after the database name, such as file specifications and COLLATE, is
            // skipped in this stub; SQL Server uses those options when it creates the database.
            if (AcceptKw("DATABASE")) { var d = new SCreateDb { Name = Ident() }; while (Cur.T != TT.End && !IsOp(";")) i++; return d; }
            if (AcceptKw("PROC") || AcceptKw("PROCEDURE"))
            {
                // Only the last name part is kept, so a schema such as dbo or any other schema is
                // dropped from the procedure name; SQL Server creates the procedure in the named
                // schema.
                var p = new SCreateProc { Name = MultiName().Last() };
                bool paren = AcceptOp("(");
                if (Cur.T == TT.Var) p.Params = Params();
                if (paren) ExpectOp(")");
                // Procedure options such as RECOMPILE, ENCRYPTION or EXECUTE AS are read and
                // ignored here, while SQL Server applies them to the procedure.
                if (AcceptKw("WITH")) { Ident(); while (AcceptOp(",")) Ident(); }
                AcceptKw("FOR"); ExpectKw("AS");
                p.Body = Rest();
                p.Text = CreateText(start, "PROC");
                return p;
            }
            if (AcceptKw("FUNCTION"))
            {
                var f = new SCreateFunc { Name = MultiName().Last() };
                ExpectOp("(");
                if (Cur.T == TT.Var) f.Params = Params();
                ExpectOp(")");
                ExpectKw("RETURNS");
                if (Cur.T == TT.Var)
                {
                    f.RetVar = t[i++].S.ToLowerInvariant();
                    ExpectKw("TABLE");
                    f.RetTable = new SCreateTable { Name = new[] { f.RetVar } };
                    TableBody(f.RetTable);
                }
                else if (AcceptKw("TABLE")) { }
                else f.Returns = DataType();
                if (AcceptKw("WITH")) { Ident(); while (AcceptOp(",")) Ident(); }
                AcceptKw("AS");
                if (f.Returns == null && f.RetVar == null)
                {
                    ExpectKw("RETURN");
                    bool paren = IsOp("(") && (IsKwAt(1, "SELECT") || IsKwAt(1, "WITH"));
                    if (paren) i++;
                    if (IsKw("WITH")) { var w = With(); f.Inline = Query(); f.Inline.With = w; } else f.Inline = Query();
                    if (paren) ExpectOp(")");
                    AcceptOp(";");
                }
                else f.Body = Rest();
                f.Text = CreateText(start, "FUNCTION");
                return f;
            }
            if (AcceptKw("VIEW"))
            {
                var v = new SCreateView { Name = MultiName().Last() };
                if (AcceptOp("(")) { v.Cols = new List<string> { Ident() }; while (AcceptOp(",")) v.Cols.Add(Ident()); ExpectOp(")"); }
                if (AcceptKw("WITH")) { Ident(); while (AcceptOp(",")) Ident(); }
                ExpectKw("AS");
                if (IsKw("WITH")) { var w = With(); v.Q = Query(); v.Q.With = w; } else v.Q = Query();
                AcceptOp(";");
                v.Text = CreateText(start, "VIEW");
                return v;
            }
            bool unique = AcceptKw("UNIQUE");
            AcceptKw("CLUSTERED"); AcceptKw("NONCLUSTERED");
            if (AcceptKw("INDEX"))
            {
                var x = new SCreateIndex { Unique = unique, Name = Ident() };
                ExpectKw("ON"); x.Table = MultiName();
                ExpectOp("(");
                do { x.Cols.Add(Ident()); if (!AcceptKw("ASC")) AcceptKw("DESC"); } while (AcceptOp(","));
                ExpectOp(")");
                // INCLUDE columns, a filter WHERE clause, index options and a filegroup are all
                // parsed and discarded; SQL Server builds a filtered index whose uniqueness covers
                // only the rows matching the filter, whereas nothing of the filter is kept here.
                if (AcceptKw("INCLUDE")) SkipParens();
                if (AcceptKw("WHERE")) Expr();
                if (AcceptKw("WITH")) SkipParens();
                if (AcceptKw("ON")) { Ident(); if (IsOp("(")) SkipParens(); }
                return x;
            }
            throw Err();
        }

        string CreateText(int start, string kind)
        {
            // "CREATE OR ALTER FUNCTION x" / "ALTER FUNCTION x" are kept as "CREATE FUNCTION x".
            string text = src.Substring(start, t[i].P - start).TrimEnd();
            int k = text.IndexOf(kind, StringComparison.OrdinalIgnoreCase);
            return "CREATE " + text.Substring(k);
        }

        List<St> Rest()
        {
            var body = new List<St>();
            while (true)
            {
                while (AcceptOp(";")) { }
                if (Cur.T == TT.End) return body;
                body.Add(Statement());
            }
        }

        public static List<Param> ParseParams(string text)
        {
            var p = new Parser(text);
            var list = p.Params();
            if (p.Cur.T != TT.End) throw p.Err();
            return list;
        }

        List<Param> Params()
        {
            var list = new List<Param>();
            do
            {
                if (Cur.T != TT.Var) throw Err();
                var p = new Param { Display = Cur.S, Name = t[i++].S.ToLowerInvariant() };
                AcceptKw("AS");
                p.Type = DataType();
                AcceptKw("VARYING");
                if (AcceptOp("=")) p.Default = Unary();
                if (AcceptKw("OUTPUT") || AcceptKw("OUT")) p.Output = true;
                AcceptKw("READONLY");
                list.Add(p);
            } while (AcceptOp(","));
            return list;
        }

        SqlType DataType()
        {
            string[] name = MultiName();
            string a = null, b = null;
            if (IsOp("("))
            {
                i++;
                a = Cur.T == TT.Num ? t[i++].S : Ident();
                if (AcceptOp(",")) b = t[i++].S;
                ExpectOp(")");
            }
            return SqlType.Parse(name.Last(), a, b);
        }

        void TableBody(SCreateTable c)
        {
            ExpectOp("(");
            do
            {
                if (IsOp(")")) break;
                if (IsKw("CONSTRAINT") || IsKw("PRIMARY") || IsKw("UNIQUE") || IsKw("FOREIGN") || IsKw("CHECK") || IsKw("INDEX"))
                {
                    if (AcceptKw("CONSTRAINT")) Ident();
                    if (AcceptKw("PRIMARY")) { ExpectKw("KEY"); c.PK = KeyCols(); }
                    else if (AcceptKw("UNIQUE")) c.Uniques.Add(KeyCols());
                    else if (AcceptKw("FOREIGN")) { ExpectKw("KEY"); SkipParens(); References(); }
                    else if (AcceptKw("CHECK")) SkipParens();
                    else if (AcceptKw("INDEX")) { Ident(); AcceptKw("CLUSTERED"); AcceptKw("NONCLUSTERED"); SkipParens(); }
                    continue;
                }
                var col = new ColDef { Name = Ident() };
                if (AcceptKw("AS")) throw Lexer.Syntax("Computed columns are not supported by this server.", Cur.Line);
                col.Type = DataType();
                while (true)
                {
                    // COLLATE on a column is read and ignored here; in SQL Server it sets the
                    // column's collation, which decides comparison and sorting.
                    if (AcceptKw("COLLATE")) Ident();
                    else if (AcceptKw("NOT")) { ExpectKw("NULL"); col.NotNull = true; }
                    else if (AcceptKw("NULL")) { }
                    else if (AcceptKw("IDENTITY")) { col.Type.Identity = true; if (IsOp("(")) SkipParens(); }
                    else if (AcceptKw("CONSTRAINT")) Ident();
                    else if (AcceptKw("PRIMARY")) { ExpectKw("KEY"); col.PK = true; AcceptKw("CLUSTERED"); AcceptKw("NONCLUSTERED"); if (AcceptKw("WITH")) SkipParens(); }
                    else if (AcceptKw("UNIQUE")) { col.Unique = true; AcceptKw("CLUSTERED"); AcceptKw("NONCLUSTERED"); }
                    else if (AcceptKw("DEFAULT")) col.Default = Unary();
                    else if (AcceptKw("ROWGUIDCOL") || AcceptKw("SPARSE")) { }
                    else if (AcceptKw("CHECK")) SkipParens();
                    else if (AcceptKw("FOREIGN")) { ExpectKw("KEY"); References(); }
                    else if (IsKw("REFERENCES")) References();
                    else break;
                }
                c.Cols.Add(col);
            } while (AcceptOp(","));
            ExpectOp(")");
            while (true)
            {
                if (AcceptKw("ON") || AcceptKw("TEXTIMAGE_ON")) { Ident(); if (IsOp("(")) SkipParens(); }
                else if (AcceptKw("WITH")) SkipParens();
                else break;
            }
        }

        void References()
        {
            ExpectKw("REFERENCES"); MultiName(); if (IsOp("(")) SkipParens();
            // ON DELETE and ON UPDATE actions such as CASCADE or SET NULL are read and dropped;
            // SQL Server carries them out on the referencing rows.
            while (AcceptKw("ON")) { Ident(); if (!AcceptKw("CASCADE")) { if (AcceptKw("NO")) Ident(); else { Ident(); Ident(); } } }
        }

        List<string> KeyCols()
        {
            AcceptKw("CLUSTERED"); AcceptKw("NONCLUSTERED");
            ExpectOp("(");
            var cols = new List<string>();
            do { cols.Add(Ident()); if (!AcceptKw("ASC")) AcceptKw("DESC"); } while (AcceptOp(","));
            ExpectOp(")");
            if (AcceptKw("WITH")) SkipParens();
            if (AcceptKw("ON")) { Ident(); if (IsOp("(")) SkipParens(); }
            return cols;
        }

        St AlterTable()
        {
            var s = new SAlterTable { Name = MultiName() };
            if (AcceptKw("WITH")) { Ident(); }
            if (AcceptKw("ADD"))
            {
                if (IsKw("CONSTRAINT") || IsKw("PRIMARY") || IsKw("FOREIGN") || IsKw("UNIQUE") || IsKw("CHECK") || IsKw("DEFAULT"))
                {
                    // Constraints added through ALTER TABLE ADD become a no-op here; SQL Server
                    // checks existing rows against them and enforces them afterwards.
                    while (Cur.T != TT.End && !IsOp(";") && !(Cur.T == TT.Id && StmtStart.Contains(Cur.S) && !IsKw("DEFAULT"))) { if (IsOp("(")) SkipParens(); else i++; }
                    return new SNoop { What = "ALTER TABLE ADD CONSTRAINT" };
                }
                var cols = new List<ColDef>();
                do
                {
                    var col = new ColDef { Name = Ident() };
                    col.Type = DataType();
                    while (true)
                    {
                        if (AcceptKw("NOT")) { ExpectKw("NULL"); col.NotNull = true; }
                        else if (AcceptKw("NULL")) { }
                        else if (AcceptKw("COLLATE")) Ident();
                        else if (AcceptKw("CONSTRAINT")) Ident();
                        else if (AcceptKw("DEFAULT")) col.Default = Unary();
                        else if (AcceptKw("IDENTITY")) { col.Type.Identity = true; if (IsOp("(")) SkipParens(); }
                        else break;
                    }
                    // WITH VALUES is consumed without being recorded on the column; in SQL Server
                    // it fills existing rows of a new nullable column with its default.
                    if (AcceptKw("WITH")) AcceptKw("VALUES");
                    cols.Add(col);
                } while (AcceptOp(","));
                s.Add = cols;
                return s;
            }
            if (AcceptKw("DROP"))
            {
                if (AcceptKw("CONSTRAINT")) { Ident(); return new SNoop { What = "ALTER TABLE DROP CONSTRAINT" }; }
                ExpectKw("COLUMN");
                do s.Drop.Add(Ident()); while (AcceptOp(","));
                return s;
            }
            if (AcceptKw("ALTER") || AcceptKw("NOCHECK") || AcceptKw("CHECK"))
            {
                // ALTER COLUMN, CHECK CONSTRAINT and NOCHECK CONSTRAINT are skipped as a no-op;
                // SQL Server changes the column's type or nullability, or enables or disables the
                // named constraints.
                while (Cur.T != TT.End && !IsOp(";") && !(Cur.T == TT.Id && StmtStart.Contains(Cur.S))) { if (IsOp("(")) SkipParens(); else i++; }
                return new SNoop { What = "ALTER TABLE" };
            }
            throw Err();
        }

        St Drop()
        {
            ExpectKw("DROP");
            var s = new SDrop { Kind = Ident().ToUpperInvariant() };
            if (s.Kind == "PROC") s.Kind = "PROCEDURE";
            if (AcceptKw("IF")) { ExpectKw("EXISTS"); s.IfExists = true; }
            do
            {
                s.Names.Add(MultiName());
                if (s.Kind == "INDEX" && AcceptKw("ON")) MultiName();
            } while (AcceptOp(","));
            return s;
        }

        // ---- queries
        public Query Query()
        {
            var q = new Query();
            q.First = QueryTerm(q);
            while (IsKw("UNION") || IsKw("EXCEPT") || IsKw("INTERSECT"))
            {
                string op = t[i++].S.ToUpperInvariant();
                if (op == "UNION" && AcceptKw("ALL")) op = "UNION ALL";
                q.Rest.Add(new KeyValuePair<string, Select>(op, QueryTerm(q)));
            }
            if (IsKw("ORDER") && IsKwAt(1, "BY")) { i += 2; q.Order = OrderList(); }
            // Query hints in OPTION are skipped; in SQL Server some of them change results, for
            // example MAXRECURSION changes how deep a recursive CTE may go before it fails.
            if (AcceptKw("OPTION")) SkipParens();
            if (IsKw("FOR") && (IsKwAt(1, "XML") || IsKwAt(1, "JSON"))) throw Lexer.Syntax("FOR XML/JSON is not supported by this server.", Cur.Line);
            return q;
        }

        Select QueryTerm(Query owner)
        {
            if (IsOp("("))
            {
                i++;
                var inner = Query();
                ExpectOp(")");
                if (inner.Rest.Count == 0 && inner.Order.Count == 0) return inner.First;
                throw Lexer.Syntax("Parenthesised set operations are not supported by this server.", Cur.Line);
            }
            return SelectCore();
        }

        List<OrderItem> OrderList()
        {
            var list = new List<OrderItem>();
            do
            {
                var o = new OrderItem { E = Expr() };
                if (AcceptKw("DESC")) o.Desc = true; else AcceptKw("ASC");
                list.Add(o);
            } while (AcceptOp(","));
            return list;
        }

        Select SelectCore()
        {
            ExpectKw("SELECT");
            var s = new Select();
            if (AcceptKw("DISTINCT")) s.Distinct = true; else AcceptKw("ALL");
            if (AcceptKw("TOP"))
            {
                if (AcceptOp("(")) { s.Top = Expr(); ExpectOp(")"); } else s.Top = Primary();
                if (AcceptKw("PERCENT")) s.TopPercent = true;
                // WITH TIES is accepted but not recorded on the select; SQL Server then also
                // returns rows that tie with the last row on the ORDER BY values.
                if (AcceptKw("WITH")) ExpectKw("TIES");
            }
            do
            {
                var it = new SelectItem();
                if (Cur.T == TT.Var && (Peek().S == "=" || Peek().S == "+=" || Peek().S == "-="))
                { it.AssignVar = t[i].S.ToLowerInvariant(); it.AssignOp = Peek().S; i += 2; it.E = Expr(); }
                else if ((Cur.T == TT.Id || Cur.T == TT.QId || Cur.T == TT.Str) && Peek().T == TT.Op && Peek().S == "=" && (Cur.T != TT.Id || !Reserved.Contains(Cur.S)))
                { it.Alias = t[i].S; i += 2; it.E = Expr(); }
                else
                {
                    it.E = Expr();
                    if (AcceptKw("AS")) it.Alias = Cur.T == TT.Str ? t[i++].S : Ident();
                    else if (IsName || Cur.T == TT.Str && !(it.E is EStar)) { if (Cur.T == TT.Str) it.Alias = t[i++].S; else it.Alias = Ident(); }
                }
                s.Items.Add(it);
            } while (AcceptOp(","));
            if (AcceptKw("INTO")) s.Into = TableName();
            if (AcceptKw("FROM")) s.From = Sources();
            if (AcceptKw("WHERE")) s.Where = Expr();
            if (IsKw("GROUP") && IsKwAt(1, "BY")) { i += 2; do s.Group.Add(Expr()); while (AcceptOp(",")); }
            if (AcceptKw("HAVING")) s.Having = Expr();
            return s;
        }

        List<Src> Sources()
        {
            var list = new List<Src> { JoinChain() };
            while (AcceptOp(",")) list.Add(JoinChain());
            return list;
        }

        Src JoinChain()
        {
            Src s = PrimarySource();
            while (true)
            {
                string type;
                if (AcceptKw("JOIN")) type = "INNER";
                else if (IsKw("INNER") && IsKwAt(1, "JOIN")) { i += 2; type = "INNER"; }
                else if ((IsKw("LEFT") || IsKw("RIGHT") || IsKw("FULL")) && (IsKwAt(1, "JOIN") || IsKwAt(1, "OUTER")))
                { type = t[i++].S.ToUpperInvariant(); AcceptKw("OUTER"); ExpectKw("JOIN"); }
                else if (IsKw("CROSS") && IsKwAt(1, "JOIN")) { i += 2; type = "CROSS"; }
                else if ((IsKw("CROSS") || IsKw("OUTER")) && IsKwAt(1, "APPLY")) throw Lexer.Syntax("APPLY is not supported by this server.", Cur.Line);
                else return s;
                var j = new SJoin { L = s, Type = type, R = PrimarySource() };
                if (type != "CROSS") { ExpectKw("ON"); j.On = Expr(); }
                s = j;
            }
        }

        static readonly HashSet<string> Hints = new HashSet<string>(StringComparer.OrdinalIgnoreCase) { "NOLOCK", "READUNCOMMITTED", "UPDLOCK", "ROWLOCK", "HOLDLOCK", "TABLOCK", "TABLOCKX", "XLOCK", "READPAST", "PAGLOCK", "NOWAIT", "READCOMMITTED", "SERIALIZABLE", "REPEATABLEREAD" };

        Src PrimarySource()
        {
            Src s;
            if (IsOp("("))
            {
                if (IsKwAt(1, "SELECT") || IsKwAt(1, "WITH"))
                {
                    i++;
                    Query q;
                    if (IsKw("WITH")) { var w = With(); q = Query(); q.With = w; } else q = Query();
                    ExpectOp(")");
                    var d = new SDerived { Q = q };
                    AcceptKw("AS"); d.Alias = Ident();
                    if (IsOp("(")) { i++; d.Cols = new List<string> { Ident() }; while (AcceptOp(",")) d.Cols.Add(Ident()); ExpectOp(")"); }
                    return d;
                }
                i++; s = JoinChain(); ExpectOp(")");
                return s;
            }
            if (Cur.T == TT.Var) s = new STable { Name = new[] { t[i++].S.ToLowerInvariant() } };
            else
            {
                var name = MultiName();
                if (IsOp("(") && !(Peek().T == TT.Id && Hints.Contains(Peek().S) && Peek(2).S == ")"))
                {
                    i++; var f = new SFunc { Name = name, Args = new List<Ex>() };
                    if (!IsOp(")")) { f.Args.Add(Expr()); while (AcceptOp(",")) f.Args.Add(Expr()); }
                    ExpectOp(")");
                    s = f;
                }
                else s = new STable { Name = name };
            }
            // Locking hints such as NOLOCK, READPAST or NOWAIT are skipped here; SQL Server
            // applies them, so READPAST skips locked rows and NOWAIT fails at once on a lock.
            if (IsOp("(") && Peek().T == TT.Id && Hints.Contains(Peek().S)) SkipParens();
            if (AcceptKw("AS")) s.Alias = Ident();
            else if (IsName && !IsKw("WITH")) s.Alias = Ident();
            if (IsKw("WITH") && Peek().S == "(") { i++; SkipParens(); }
            if (IsOp("(") && Peek().T == TT.Id && Hints.Contains(Peek().S)) SkipParens();
            return s;
        }

        // ---- expressions
        public Ex Expr() { return Or(); }

        Ex Or()
        {
            var a = And();
            while (AcceptKw("OR")) a = new EBin { Op = "OR", A = a, B = And() };
            return a;
        }

        Ex And()
        {
            var a = Not();
            while (AcceptKw("AND")) a = new EBin { Op = "AND", A = a, B = Not() };
            return a;
        }

        Ex Not()
        {
            if (AcceptKw("NOT")) return new EUn { Op = "NOT", A = Not() };
            return Pred();
        }

        Ex Pred()
        {
            if (AcceptKw("EXISTS")) { ExpectOp("("); var q = Query(); ExpectOp(")"); return new EExists { Q = q }; }
            var a = Add();
            bool not = false;
            if (IsKw("NOT") && (IsKwAt(1, "BETWEEN") || IsKwAt(1, "IN") || IsKwAt(1, "LIKE"))) { i++; not = true; }
            if (AcceptKw("BETWEEN")) { var lo = Add(); ExpectKw("AND"); return new EBetween { A = a, Lo = lo, Hi = Add(), Not = not }; }
            if (AcceptKw("IN"))
            {
                ExpectOp("(");
                var e = new EIn { A = a, Not = not };
                if (IsKw("SELECT") || IsKw("WITH")) e.Sub = Query();
                else { e.List = new List<Ex> { Expr() }; while (AcceptOp(",")) e.List.Add(Expr()); }
                ExpectOp(")");
                return e;
            }
            if (AcceptKw("LIKE")) { var l = new ELike { A = a, Pat = Add(), Not = not }; if (AcceptKw("ESCAPE")) l.Esc = Add(); return l; }
            if (AcceptKw("IS")) { bool n = AcceptKw("NOT"); ExpectKw("NULL"); return new EIsNull { A = a, Not = n }; }
            if (Cur.T == TT.Op && (Cur.S == "=" || Cur.S == "<>" || Cur.S == "!=" || Cur.S == "<" || Cur.S == ">" || Cur.S == "<=" || Cur.S == ">=" || Cur.S == "!<" || Cur.S == "!>"))
            {
                string op = t[i++].S;
                if (IsKw("ALL") || IsKw("ANY") || IsKw("SOME")) throw Lexer.Syntax("ALL/ANY/SOME are not supported by this server.", Cur.Line);
                return new EBin { Op = op, A = a, B = Add() };
            }
            return a;
        }

        Ex Add()
        {
            var a = Mul();
            while (Cur.T == TT.Op && (Cur.S == "+" || Cur.S == "-" || Cur.S == "&" || Cur.S == "|" || Cur.S == "^"))
            { string op = t[i++].S; a = new EBin { Op = op, A = a, B = Mul() }; }
            return a;
        }

        Ex Mul()
        {
            var a = Unary();
            while (Cur.T == TT.Op && (Cur.S == "*" || Cur.S == "/" || Cur.S == "%"))
            { string op = t[i++].S; a = new EBin { Op = op, A = a, B = Unary() }; }
            return a;
        }

        Ex Unary()
        {
            if (IsOp("-") || IsOp("+") || IsOp("~"))
            {
                string op = t[i++].S;
                var a = Unary();
                var lit = a as ELit;
                if (op == "-" && lit != null && lit.V is long) return new ELit { V = -(long)lit.V };
                if (op == "-" && lit != null && lit.V is decimal) return new ELit { V = -(decimal)lit.V };
                if (op == "-" && lit != null && lit.V is double) return new ELit { V = -(double)lit.V };
                return op == "+" ? a : new EUn { Op = op, A = a };
            }
            return Primary();
        }

        static readonly HashSet<string> DateParts = new HashSet<string>(StringComparer.OrdinalIgnoreCase) {
            "year","yy","yyyy","quarter","qq","q","month","mm","m","dayofyear","dy","y","day","dd","d","week","wk","ww","weekday","dw","w",
            "hour","hh","minute","mi","n","second","ss","s","millisecond","ms" };

        Ex Primary()
        {
            var c = Cur;
            switch (c.T)
            {
                case TT.Num:
                    i++;
                    if (c.S.IndexOfAny(new[] { 'e', 'E' }) >= 0) return new ELit { V = double.Parse(c.S, CultureInfo.InvariantCulture) };
                    if (c.S.Contains(".")) return new ELit { V = decimal.Parse(c.S, CultureInfo.InvariantCulture) };
                    long l;
                    // Any integer literal that fits in a long becomes a long here, so 3000000000
                    // is a bigint-like value; SQL Server types integer literals beyond the int
                    // range as numeric.
                    if (long.TryParse(c.S, NumberStyles.None, CultureInfo.InvariantCulture, out l)) return new ELit { V = l };
                    return new ELit { V = decimal.Parse(c.S, CultureInfo.InvariantCulture) };
                case TT.Str: i++; return new ELit { V = c.S, Unicode = c.N };
                case TT.Bin:
                    {
                        i++; string h = c.S.Length % 2 == 1 ? "0" + c.S : c.S;
                        var b = new byte[h.Length / 2];
                        for (int k = 0; k < b.Length; k++) b[k] = Convert.ToByte(h.Substring(k * 2, 2), 16);
                        return new ELit { V = b };
                    }
                case TT.Var: i++; return new EVar { Name = c.S.ToLowerInvariant() };
                case TT.Op:
                    if (c.S == "(")
                    {
                        i++;
                        if (IsKw("SELECT") || IsKw("WITH"))
                        {
                            Query q;
                            if (IsKw("WITH")) { var w = With(); q = Query(); q.With = w; } else q = Query();
                            ExpectOp(")"); return new ESub { Q = q };
                        }
                        var e = Expr(); ExpectOp(")"); return e;
                    }
                    if (c.S == "*") { i++; return new EStar(); }
                    throw Err();
            }
            if (c.T == TT.Id)
            {
                string k = c.S.ToUpperInvariant();
                if (k == "NULL") { i++; return new ELit { V = null }; }
                if (k == "CASE")
                {
                    i++; var e = new ECase();
                    if (!IsKw("WHEN")) e.Operand = Expr();
                    while (AcceptKw("WHEN")) { var w = Expr(); ExpectKw("THEN"); e.Whens.Add(new[] { w, Expr() }); }
                    if (AcceptKw("ELSE")) e.Else = Expr();
                    ExpectKw("END");
                    return e;
                }
                if ((k == "CAST" || k == "TRY_CAST") && Peek().S == "(")
                {
                    i += 2; var e = new ECast { A = Expr(), Try = k == "TRY_CAST" };
                    ExpectKw("AS"); e.To = DataType(); ExpectOp(")");
                    return e;
                }
                if ((k == "CONVERT" || k == "TRY_CONVERT") && Peek().S == "(")
                {
                    i += 2; var e = new ECast { Try = k == "TRY_CONVERT" };
                    e.To = DataType(); ExpectOp(","); e.A = Expr();
                    if (AcceptOp(",")) e.Style = Expr();
                    ExpectOp(")");
                    return e;
                }
                // CURRENT_USER, SESSION_USER and USER are all mapped to SUSER_SNAME, the login
                // name; in SQL Server those three give the database user name and only SYSTEM_USER
                // gives the login name.
                if (k == "CURRENT_TIMESTAMP" || k == "CURRENT_USER" || k == "SESSION_USER" || k == "SYSTEM_USER" || (k == "USER" && Peek().S != "("))
                { i++; return new EFunc { Name = k == "CURRENT_TIMESTAMP" ? "GETDATE" : "SUSER_SNAME" }; }
                if (Reserved.Contains(c.S) && !(Peek().S == "(" && (k == "LEFT" || k == "RIGHT"))) throw Err();
            }
            if (c.T == TT.Id || c.T == TT.QId)
            {
                var parts = MultiName();
                if (IsOp(".") && Peek().S == "*") { i += 2; return new EStar { Qual = parts }; }
                if (IsOp("(") && c.T == TT.Id || IsOp("(") && parts.Length > 1)
                {
                    i++;
                    var f = new EFunc { Name = parts.Last().ToUpperInvariant(), Schema = parts.Length > 1 ? parts[parts.Length - 2] : null };
                    if (parts.Length > 1) f.Name = parts.Last();
                    if (!IsOp(")"))
                    {
                        if (AcceptKw("DISTINCT")) f.Distinct = true; else AcceptKw("ALL");
                        bool datePart = f.Schema == null && (f.Name == "DATEADD" || f.Name == "DATEDIFF" || f.Name == "DATEPART" || f.Name == "DATENAME" || f.Name == "DATEDIFF_BIG");
                        // A date part written as a string literal, as in DATEADD('day', 1, x), is
                        // accepted here; SQL Server requires a bare date part keyword and rejects
                        // the string.
                        if (datePart && (Cur.T == TT.Id || Cur.T == TT.Str) && DateParts.Contains(Cur.S)) f.Args.Add(new EDatePart { Part = t[i++].S.ToLowerInvariant() });
                        else f.Args.Add(Expr());
                        while (AcceptOp(",")) f.Args.Add(Expr());
                    }
                    ExpectOp(")");
                    if (AcceptKw("OVER"))
                    {
                        ExpectOp("("); f.Over = new Over();
                        if (IsKw("PARTITION")) { i++; ExpectKw("BY"); do f.Over.Part.Add(Expr()); while (AcceptOp(",")); }
                        if (IsKw("ORDER")) { i++; ExpectKw("BY"); f.Over.Order = OrderList(); }
                        ExpectOp(")");
                    }
                    return f;
                }
                return new ECol { Parts = parts };
            }
            throw Err();
        }
    }
}
