// Stand-in for Microsoft SQL Server, which cannot be had here: the parsed form of the T-SQL subset it runs.
using System.Collections.Generic;

namespace SqlServerStandIn
{
    abstract class Ex { }
    sealed class ELit : Ex { public object V; public bool Unicode; }          // null, long, decimal, double, string, byte[]
    sealed class ECol : Ex { public string[] Parts; }
    sealed class EVar : Ex { public string Name; }                            // lower case, with its @ or @@
    sealed class EStar : Ex { public string[] Qual; }
    sealed class EUn : Ex { public string Op; public Ex A; }                   // - + ~ NOT
    sealed class EBin : Ex { public string Op; public Ex A, B; }               // arithmetic, comparison, AND, OR
    sealed class EFunc : Ex { public string Name, Schema; public List<Ex> Args = new List<Ex>(); public bool Distinct; public Over Over; }
    sealed class ECast : Ex { public Ex A; public SqlType To; public Ex Style; public bool Try; }
    sealed class ECase : Ex { public Ex Operand, Else; public List<Ex[]> Whens = new List<Ex[]>(); }
    sealed class EBetween : Ex { public Ex A, Lo, Hi; public bool Not; }
    sealed class EIn : Ex { public Ex A; public List<Ex> List; public Query Sub; public bool Not; }
    sealed class ELike : Ex { public Ex A, Pat, Esc; public bool Not; }
    sealed class EIsNull : Ex { public Ex A; public bool Not; }
    sealed class EExists : Ex { public Query Q; }
    sealed class ESub : Ex { public Query Q; }
    sealed class EDatePart : Ex { public string Part; }                        // the first argument of DATEADD/DATEDIFF/DATEPART
    sealed class Over { public List<Ex> Part = new List<Ex>(); public List<OrderItem> Order = new List<OrderItem>(); }

    sealed class SelectItem { public Ex E; public string Alias; public string AssignVar; public string AssignOp; }
    sealed class OrderItem { public Ex E; public bool Desc; }
    sealed class Cte { public string Name; public List<string> Cols; public Query Q; }

    sealed class Select
    {
        public bool Distinct, TopPercent;
        public Ex Top;
        public List<SelectItem> Items = new List<SelectItem>();
        public string[] Into;
        public List<Src> From = new List<Src>();
        public Ex Where, Having;
        public List<Ex> Group = new List<Ex>();
    }

    sealed class Query
    {
        public List<Cte> With;
        public Select First;
        public List<KeyValuePair<string, Select>> Rest = new List<KeyValuePair<string, Select>>();
        public List<OrderItem> Order = new List<OrderItem>();
    }

    abstract class Src { public string Alias; }
    sealed class STable : Src { public string[] Name; }
    sealed class SDerived : Src { public Query Q; public List<string> Cols; }
    sealed class SFunc : Src { public string[] Name; public List<Ex> Args; }
    sealed class SJoin : Src { public Src L, R; public string Type; public Ex On; }

    abstract class St { public int Line; }
    sealed class SSelect : St { public Query Q; }
    sealed class SInsert : St { public string[] Table; public List<string> Cols; public List<List<Ex>> Values; public Query Q; public SExec Exec; }
    sealed class SetItem { public Ex Target; public string Op; public Ex Val; }
    sealed class SUpdate : St { public List<Cte> With; public string[] Target; public List<SetItem> Sets = new List<SetItem>(); public List<Src> From = new List<Src>(); public Ex Where; }
    sealed class SDelete : St { public List<Cte> With; public string[] Target; public List<Src> From = new List<Src>(); public Ex Where; }
    sealed class VarDecl { public string Name; public SqlType Type; public Ex Init; public SCreateTable Table; }
    sealed class SDeclare : St { public List<VarDecl> Vars = new List<VarDecl>(); }
    sealed class SSetVar : St { public string Var, Op; public Ex E; }
    sealed class SSetOpt : St { public List<string> Opts = new List<string>(); public string Value; }
    sealed class SIf : St { public Ex Cond; public St Then, Else; }
    sealed class SWhile : St { public Ex Cond; public St Body; }
    sealed class SBlock : St { public List<St> Body = new List<St>(); }
    sealed class STry : St { public List<St> Try = new List<St>(), Catch = new List<St>(); }
    sealed class SBreak : St { }
    sealed class SContinue : St { }
    sealed class SReturn : St { public Ex E; }
    sealed class ExecArg { public string Name; public Ex E; public bool Output, Default; }
    sealed class SExec : St { public string RetVar; public string[] Proc; public Ex ProcVar; public List<ExecArg> Args = new List<ExecArg>(); public Ex Dynamic; }
    sealed class SRaise : St { public List<Ex> Args = new List<Ex>(); }
    sealed class SThrow : St { public Ex Num, Msg, State; }
    sealed class SPrint : St { public Ex E; }
    sealed class STran : St { public string Kind, Name; }
    sealed class SUse : St { public string Db; }
    sealed class ColDef { public string Name; public SqlType Type; public bool NotNull, PK, Unique; public Ex Default; }
    sealed class SCreateTable : St { public string[] Name; public List<ColDef> Cols = new List<ColDef>(); public List<string> PK = new List<string>(); public List<List<string>> Uniques = new List<List<string>>(); }
    sealed class SAlterTable : St { public string[] Name; public List<ColDef> Add = new List<ColDef>(); public List<string> Drop = new List<string>(); }
    sealed class SDrop : St { public string Kind; public bool IfExists; public List<string[]> Names = new List<string[]>(); }
    sealed class SCreateIndex : St { public string Name; public string[] Table; public List<string> Cols = new List<string>(); public bool Unique; }
    sealed class Param { public string Name, Display; public SqlType Type; public Ex Default; public bool Output; }
    sealed class SCreateProc : St { public string Name, Text; public List<Param> Params = new List<Param>(); public List<St> Body; }
    sealed class SCreateFunc : St
    {
        public string Name, Text, RetVar;
        public List<Param> Params = new List<Param>();
        public SqlType Returns; public Query Inline; public SCreateTable RetTable; public List<St> Body;
    }
    sealed class SCreateView : St { public string Name, Text; public List<string> Cols; public Query Q; }
    sealed class STruncate : St { public string[] Name; }
    sealed class SCreateDb : St { public string Name; }
    sealed class SBackup : St { public string Db; public Ex Path; }
    sealed class SNoop : St { public string What; }
}
