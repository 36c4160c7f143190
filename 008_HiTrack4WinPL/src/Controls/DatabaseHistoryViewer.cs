using System;
using System.Data;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Forms;

namespace HiTrack_4_Win_PL.Controls
{
    /// <summary>
    /// Lists the database history entries (version updates, classification and MCR refreshes)
    /// on the Tools screen. The host shows it in place of its other panels; Close hides it again.
    /// </summary>
    public partial class DatabaseHistoryViewer : UserControl
    {
        public DatabaseHistoryViewer()
        {
            InitializeComponent();
            CommonFunctions.ApplyButtonTemplate(ref btnClose);
        }

        /// <summary>
        /// Reloads the history from the database.
        /// </summary>
        public void RefreshControl()
        {
            try
            {
                Database_History history = new Database_History(MainForm.Session.DataConnection.ConnectString);
                DataTable dt = history.GetDatabaseHistory();
                grdHistory.DataSource = dt;
            }
            catch (Exception ex)
            {
                MessageBox.Show("HI*TRACK was unable to read the database history.\n\n" + ex.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Visible = false;
        }
    }
}
