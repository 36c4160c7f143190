/*
 * Shows the facility's past exports in a read-only grid and turns the selected row back into a
 * remake request. DisplayExportHistoryInfo binds the exporter's "Export_History" table and enables
 * Remake only when that table has rows. The click handler reads the current row's date criteria
 * and export_desc and raises Remake_Export for the host to act on.
 */
using System;
using System.Data;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;

namespace HiTrack_4_Win_PL.Controls.HTExport
{
    /// <summary>
    /// Tools' transfer history: the facility's past exports (HTBabyInfoExporter's history). Remake
    /// asks the host to make the selected export again with its type and date range.
    /// </summary>
    public partial class HTExportHistory : UserControl
    {
        public delegate void Remake_Export_from_History_Request(DateTime begin, DateTime end, string type);
        public event Remake_Export_from_History_Request Remake_Export;

        public HTExportHistory()
        {
            InitializeComponent();
        }

        public void DisplayExportHistoryInfo(HTBabyInfoExporter exporter)
        {
            DataSet history = exporter.GetExportHistoryForFacility();
            dgvHistory.DataSource = history.Tables["Export_History"];
            btnRemake.Enabled = history.Tables["Export_History"].Rows.Count > 0;
        }

        private void btnRemake_Click(object sender, EventArgs e)
        {
            // With no row selected the click does nothing.
            if (dgvHistory.CurrentRow == null) return;
            DataRowView row = (DataRowView)dgvHistory.CurrentRow.DataBoundItem;
            // A missing start date becomes 1 January 1900 and a missing end date becomes now, so a
            // row with both null is remade as 1900-01-01 through the moment of the click.
            DateTime begin = row["start_date_criteria"] == DBNull.Value ? new DateTime(1900, 1, 1) : Convert.ToDateTime(row["start_date_criteria"]);
            DateTime end = row["end_date_criteria"] == DBNull.Value ? DateTime.Now : Convert.ToDateTime(row["end_date_criteria"]);
            // With no subscriber the remake request is dropped.
            if (Remake_Export != null)
                Remake_Export(begin, end, row["export_desc"].ToString());
        }
    }
}
