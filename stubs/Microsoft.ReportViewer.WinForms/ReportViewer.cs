// Stand-in for the ReportViewer WinForms control (Microsoft.Reporting.WinForms). Laying out an
// .rdlc report is a report renderer's work and is not rebuilt: the viewer lists the report's
// parameters above a grid that shows the rows of its data sources.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Security;
using System.Windows.Forms;

namespace Microsoft.Reporting.WinForms
{
    public enum PageCountMode { Estimate }

    public class ReportParameter
    {
        public ReportParameter(string name, string value) { Name = name; Value = value; }

        internal string Name { get; }
        internal string Value { get; }
    }

    public class ReportDataSource
    {
        public ReportDataSource(string name, object value) { Name = name; Value = value; }

        internal string Name { get; }
        internal object Value { get; }
    }

    public class Report
    {
        public string DisplayName { get; set; }
    }

    public class LocalReport : Report
    {
        internal readonly List<ReportParameter> Parameters = new List<ReportParameter>();

        public string ReportEmbeddedResource { get; set; }
        public Collection<ReportDataSource> DataSources { get; } = new Collection<ReportDataSource>();

        /// <summary>
        /// Does nothing here, whereas the real LocalReport applies this permission set to the
        /// sandboxed domain in which report expressions run.
        /// </summary>
        public void SetBasePermissionsForSandboxAppDomain(PermissionSet permissions) { }

        public void SetParameters(IEnumerable<ReportParameter> parameters)
        {
            foreach (var p in parameters)
            {
                Parameters.RemoveAll(q => q.Name == p.Name);
                Parameters.Add(p);
            }
        }

        public void Refresh() { }
    }

    public class ReportViewer : UserControl
    {
        private readonly Label _parameters = new Label { Dock = DockStyle.Top, AutoSize = true };
        private readonly DataGridView _grid = new DataGridView
        {
            Dock = DockStyle.Fill, ReadOnly = true, AllowUserToAddRows = false,
            AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        };

        public ReportViewer()
        {
            Controls.Add(_grid);
            Controls.Add(_parameters);
        }

        public LocalReport LocalReport { get; } = new LocalReport();
        /// <summary>
        /// These toolbar settings, and PageCountMode below, are stored but never read here; the
        /// real viewer shows or hides its matching toolbar buttons.
        /// </summary>
        public bool ShowPageNavigationControls { get; set; } = true;
        public bool ShowBackButton { get; set; } = true;
        public bool ShowStopButton { get; set; } = true;
        public bool ShowRefreshButton { get; set; } = true;
        public PageCountMode PageCountMode { get; set; }

        /// <summary>Shows the parameters and the rows of the report's first data source.</summary>
        public void RefreshReport()
        {
            _parameters.Text = string.Join(Environment.NewLine,
                LocalReport.Parameters.Select(p => p.Name + ": " + p.Value.Replace(Environment.NewLine, ", ")));
            _grid.DataSource = LocalReport.DataSources.Count > 0 ? LocalReport.DataSources[0].Value : null;
        }
    }
}
