// Stands in for Microsoft.Reporting.WinForms (ReportViewer, LocalReport, ReportDataSource, DisplayMode):
// the report layout (.rdlc) is not rendered; RefreshReport shows the rows of each data source in a grid.
using System.Collections.ObjectModel;
using System.Windows.Forms;

namespace Microsoft.Reporting.WinForms
{
    public enum DisplayMode { Normal, PrintLayout }

    public class ReportDataSource
    {
        public string Name { get; set; }
        public object Value { get; set; }
    }

    public class ReportDataSourceCollection : Collection<ReportDataSource> { }

    public class LocalReport
    {
        public string ReportEmbeddedResource { get; set; }
        public ReportDataSourceCollection DataSources { get; } = new ReportDataSourceCollection();
    }

    public class ReportViewer : UserControl
    {
        public LocalReport LocalReport { get; } = new LocalReport();
        DisplayMode displayMode;

        public ReportViewer() { AutoScroll = true; }

        /// <summary>
        /// Only stores the mode, which nothing in this stub reads, while the real ReportViewer
        /// redraws in the chosen mode, such as print layout.
        /// </summary>
        public void SetDisplayMode(DisplayMode mode) => displayMode = mode;

        public void RefreshReport()
        {
            Controls.Clear();
            foreach (var ds in LocalReport.DataSources)
            {
                AddTop(new Label { Dock = DockStyle.Top, Text = ds.Name, AutoSize = true });
                AddTop(new DataGridView { Dock = DockStyle.Top, Height = 200, ReadOnly = true, AllowUserToAddRows = false, DataSource = ds.Value });
            }
        }

        void AddTop(Control c) { Controls.Add(c); Controls.SetChildIndex(c, 0); }
    }
}
