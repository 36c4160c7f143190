// A stand-in for the Crystal Reports renderer: CrystalDecisions.Windows.Forms, the viewer control. It shows
// the report's texts and each table of the data source the report was given, a tab and a grid per table.
using System.Data;
using System.Windows.Forms;
using CrystalDecisions.CrystalReports.Engine;

namespace CrystalDecisions.Windows.Forms
{
    public enum ToolPanelViewType
    {
        None
    }

    public class CrystalReportViewer : UserControl
    {
        private readonly TabControl tabs = new TabControl();
        private object reportSource;

        public CrystalReportViewer()
        {
            tabs.Dock = DockStyle.Fill;
            Controls.Add(tabs);
        }

        public int ActiveViewIndex { get; set; }

        public ToolPanelViewType ToolPanelView { get; set; }

        public object ReportSource
        {
            get { return reportSource; }
            set
            {
                reportSource = value;
                // Only a ReportDocument is shown, so any other value leaves the viewer empty,
                // including the file path of a report, which the library's viewer accepts.
                ShowReport(value as ReportDocument);
            }
        }

        private void ShowReport(ReportDocument report)
        {
            tabs.TabPages.Clear();
            if (report == null) return;

            var textPage = new TabPage("Report");
            var text = new TextBox { Multiline = true, ReadOnly = true, ScrollBars = ScrollBars.Both, Dock = DockStyle.Fill, WordWrap = false };
            text.Lines = report.RenderLines().ToArray();
            textPage.Controls.Add(text);
            tabs.TabPages.Add(textPage);

            if (report.DataSource == null) return;
            foreach (DataTable table in report.DataSource.Tables)
            {
                var page = new TabPage(table.TableName);
                var grid = new DataGridView { Dock = DockStyle.Fill, ReadOnly = true, AllowUserToAddRows = false, DataSource = table };
                page.Controls.Add(grid);
                tabs.TabPages.Add(page);
            }
        }
    }
}
