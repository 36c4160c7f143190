/*
 * Shows a backup and restore panel whose text and launch button depend on whether the session's
 * connection string points to a local database. Clicking the button starts the database manager
 * executable from the application folder, then exits the application.
 */
using System;
using System.Diagnostics;
using System.Windows.Forms;

namespace HiTrack_4_Win_PL.Controls
{
    public partial class BackupCtl : System.Windows.Forms.UserControl
    {
        private const string CstrIsLocalDB = "In order to backup or restore a database, you will need to use the HI*TRACK 4 Database Manager tool.  Click the button to the right to launch this tool.  NOTE: Launching the tool will close HI*TRACK.";
        private const string CstrIsRemoteDB = "Backup and Restore operations are not available because the database you are connected to is not hosted on this computer.";        
        public BackupCtl()
        {
            InitializeComponent();
			Common.CommonFunctions.ApplyButtonTemplate(ref btnLaunchManager);            
        }


        /// <summary>
        /// The host must call this to fill the label, which is otherwise left empty, and to set
        /// whether the button is shown.
        /// </summary>
        public void UpdateStatus()
        {
            if (Common.CommonFunctions.DoesConnectionStringPointToLocalDB(Forms.MainForm.Session.DataConnection.ConnectString))
            {
                //
                //  This is the local db
                //           
                btnLaunchManager.Visible = true;
                lblDesc.Text = CstrIsLocalDB;
            }
            else
            {
                //
                //  This is not the local db
                //             
                btnLaunchManager.Visible = false;
                lblDesc.Text = CstrIsRemoteDB;
            }
        }

        private void btnLaunchManager_Click(object sender, EventArgs e)
        {
            try
            {
                Process.Start(Application.StartupPath + @"\HiTrack_4_Database_Manager.exe", string.Empty);
                // This is reached only when Process.Start does not throw.
                Application.Exit(); //only exit if process has started
            }
            catch
            {
                // Any exception from Process.Start lands here, and HI*TRACK keeps running.
                MessageBox.Show("HI*TRACK was unable to launch the Database Manager tool because the program could not be found.", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
        }
    }
}
