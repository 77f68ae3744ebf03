// Stand-in for the LINQ DataView of System.Data.DataSetExtensions (DataTable.AsDataView and the
// AsDataView of a query over a table), which Mono's framework does not implement: it throws
// PlatformNotSupportedException. It lives in namespace Cyvotor, so the program's calls reach it before
// the framework's. Like the original, the view is a DataView of the query's own table, filtered by the
// query's Where conditions, so edits made through it land in that table.
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Reflection;

namespace Cyvotor
{
    public static class LinqDataView
    {
        const BindingFlags Hidden = BindingFlags.NonPublic | BindingFlags.Instance;

        public static DataView AsDataView(this DataTable table)
        {
            return new DataView(table);
        }

        public static DataView AsDataView<T>(this EnumerableRowCollection<T> source) where T : DataRow
        {
            var type = typeof(EnumerableRowCollection<T>);
            var table = (DataTable)type.GetField("_table", Hidden).GetValue(source);
            var where = (List<Func<T, bool>>)type.GetField("_listOfPredicates", Hidden).GetValue(source);
            var view = new DataView(table);
            if (where.Count > 0)
            {
                Predicate<DataRow> keep = row => where.All(p => p((T)row));
                typeof(DataView).GetProperty("RowPredicate", Hidden).SetValue(view, keep);
            }
            return view;
        }
    }
}
