// Stand-in for FastReport's preview control (FastReport.Preview.PreviewControl), which cannot be had here.
// It shows a prepared report plainly: a first tab with the report's texts and parameters, then one read-only grid
// per registered data source.
using System;
using System.Collections.Generic;
using System.Data;
using System.Text;
using System.Windows.Forms;

namespace FastReport.Preview
{
    public class PreviewControl : UserControl
    {
        private readonly TabControl _tabs = new TabControl { Dock = DockStyle.Fill };

        public PreviewControl()
        {
            Controls.Add(_tabs);
        }

        public bool OutlineVisible { get; set; }

        internal void ShowReport(PreparedReport report)
        {
            _tabs.TabPages.Clear();
            var page = new TabPage(report.Title);
            page.Controls.Add(new TextBox
            {
                Dock = DockStyle.Fill, Multiline = true, ReadOnly = true, ScrollBars = ScrollBars.Both, WordWrap = false,
                Text = string.Join(Environment.NewLine, ReportLines(report).ToArray())
            });
            _tabs.TabPages.Add(page);
            foreach (KeyValuePair<string, DataTable> table in report.Tables)
            {
                var tab = new TabPage(table.Key);
                tab.Controls.Add(new DataGridView
                {
                    Dock = DockStyle.Fill, ReadOnly = true, AllowUserToAddRows = false, AllowUserToDeleteRows = false,
                    DataSource = table.Value
                });
                _tabs.TabPages.Add(tab);
            }
        }

        /// <summary>The title, the texts and the parameters of a prepared report, a line each.</summary>
        internal static List<string> ReportLines(PreparedReport report)
        {
            var lines = new List<string> { report.Title, "" };
            lines.AddRange(report.Texts);
            if (report.Parameters.Count > 0)
            {
                lines.Add("");
                foreach (KeyValuePair<string, object> p in report.Parameters)
                    lines.Add(p.Key + ": " + Convert.ToString(p.Value));
            }
            return lines;
        }
    }
}
