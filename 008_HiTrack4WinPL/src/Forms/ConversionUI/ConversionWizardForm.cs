/*
 * Runs the two steps that bring an HI*TRACK 3.5 installation into the current database, each from
 * its own button and independent of the other. The settings step builds a SettingsConverter from
 * the chosen 3.5 database plus the session's connection and facility, and routes its
 * NeedToLogConversionMessage events into the on-screen log. The data step builds a DataTranslator
 * over the main and merge connections, gives it a log file under the program's Logs folder, and
 * reports rows read and babies translated. Both steps run on the UI thread under a wait cursor,
 * and report success, problems or exceptions through Log instead of letting them escape.
 */
using System;
using System.IO;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Common;

namespace HiTrack_4_Win_PL.Forms.ConversionUI
{
    /// <summary>
    /// Converts an HI*TRACK 3.5 installation: first its settings (facilities, users, merge
    /// settings, letter templates) from the 3.5 database, then its baby data file into the merge
    /// database as an import batch, which the Merge screen then merges.
    /// </summary>
    public partial class ConversionWizardForm : Form
    {
        /// <summary>
        /// Conversion type handed to procCreateConversionSource for a 3.5 data file.
        /// </summary>
        private const short HT35_DATA_CONVERSION = 1;

        public ConversionWizardForm()
        {
            InitializeComponent();

            // Gives all six buttons the shared button look; this must come after
            // InitializeComponent, which creates them.
            CommonFunctions.ApplyButtonTemplate(ref btnBrowseDatabase);
            CommonFunctions.ApplyButtonTemplate(ref btnBrowseFolder);
            CommonFunctions.ApplyButtonTemplate(ref btnBrowseDataFile);
            CommonFunctions.ApplyButtonTemplate(ref btnConvertSettings);
            CommonFunctions.ApplyButtonTemplate(ref btnConvertData);
            CommonFunctions.ApplyButtonTemplate(ref btnClose);
        }

        private void btnBrowseDatabase_Click(object sender, EventArgs e)
        {
            OpenFileDialog dlg = new OpenFileDialog();
            dlg.Filter = "HI*TRACK 3.5 database (*.mdb)|*.mdb|All files (*.*)|*.*";
            if (dlg.ShowDialog(this) == DialogResult.OK)
            {
                txtDatabase.Text = dlg.FileName;
                // The program folder is filled from the database's folder only while it is still
                // empty, so a folder the user already picked is kept.
                if (txtHT35Folder.Text == string.Empty)
                    txtHT35Folder.Text = Path.GetDirectoryName(dlg.FileName);
            }
        }

        private void btnBrowseFolder_Click(object sender, EventArgs e)
        {
            FolderBrowserDialog dlg = new FolderBrowserDialog();
            // The dialog opens at whatever folder is currently typed in the box.
            dlg.SelectedPath = txtHT35Folder.Text;
            if (dlg.ShowDialog(this) == DialogResult.OK)
                txtHT35Folder.Text = dlg.SelectedPath;
        }

        private void btnBrowseDataFile_Click(object sender, EventArgs e)
        {
            OpenFileDialog dlg = new OpenFileDialog();
            dlg.Filter = "All files (*.*)|*.*";
            if (dlg.ShowDialog(this) == DialogResult.OK)
                txtDataFile.Text = dlg.FileName;
        }

        private void btnConvertSettings_Click(object sender, EventArgs e)
        {
            // The 3.5 source is either an .mdb file or a connection string to its SQL database.
            if (txtDatabase.Text.Trim() == string.Empty || txtHT35Folder.Text.Trim() == string.Empty)
            {
                MessageBox.Show("Please enter the HI*TRACK 3.5 database and program folder.", "HI*TRACK");
                return;
            }

            // The finally block below resets the cursor, even when the conversion throws.
            Cursor = Cursors.WaitCursor;
            try
            {
                SettingsConverter sc = new SettingsConverter(txtDatabase.Text.Trim(), MainForm.Session.DataConnection.ConnectString, MainForm.Session.Facility.Id);
                // The handler is attached before Convert runs, so messages raised during the
                // conversion reach the log box.
                sc.NeedToLogConversionMessage += new SettingsConverter.NeedToLogConversionMessageEventHandler(sc_NeedToLogConversionMessage);
                Log("Converting settings from " + txtDatabase.Text.Trim() + " ...");
                // Convert returns false when it finishes with problems. Exceptions are caught
                // below and logged, so the form stays open either way.
                bool ok = sc.Convert(txtHT35Folder.Text.Trim(), Application.StartupPath, MainForm.Session.User.Id, Guid.Empty);
                Log(ok ? "Settings converted." : "Settings conversion finished with problems.");
            }
            catch (Exception ex)
            {
                Log("Settings conversion failed: " + ex.Message);
            }
            finally
            {
                Cursor = Cursors.Default;
            }
        }

        private void btnConvertData_Click(object sender, EventArgs e)
        {
            // After Trim an empty box gives an empty path, and File.Exists is false for it, so
            // this one check also covers a blank entry.
            if (!File.Exists(txtDataFile.Text.Trim()))
            {
                MessageBox.Show("Please select the HI*TRACK 3.5 data file.", "HI*TRACK");
                return;
            }

            Cursor = Cursors.WaitCursor;
            try
            {
                string file = txtDataFile.Text.Trim();
                // The folder keeps a trailing separator and the file name is passed on its own:
                // C:\HT35\data.dat gives the folder C:\HT35\ and the name data.dat.
                string folder = Path.GetDirectoryName(file) + Path.DirectorySeparatorChar;
                // The file name carries the current time to the second, so each run writes its own
                // log file.
                string logFile = Path.Combine(Path.Combine(Application.StartupPath, "Logs"), "Conversion" + DateTime.Now.ToString("yyyyMMddHHmmss") + ".txt");
                // Creates the Logs folder under the program folder if it is missing; this does
                // nothing when the folder already exists.
                Directory.CreateDirectory(Path.GetDirectoryName(logFile));

                DataTranslator dt = new DataTranslator(MainForm.Session.DataConnection.ConnectString, MainForm.Session.MergeDataConnection.ConnectString,
                    MainForm.Session.Facility.Id, logFile, MainForm.Session.Facility.Id);
                // The session's user, name and timeout are handed to the translator before any
                // conversion call.
                dt.SetSessionVariables(MainForm.Session.User.Id, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);

                string message = string.Empty;
                Guid batchID = Guid.Empty;
                Guid conversionFacilityID = Guid.Empty;
                Log("Converting data from " + file + " ...");
                // On false, message holds the reason, which is shown together with the log file's
                // path.
                if (dt.ConvertHT35Data(MainForm.Session.User.Id, HT35_DATA_CONVERSION, folder, Path.GetFileName(file), ref message, ref batchID, ref conversionFacilityID))
                    Log("Data converted: " + dt.RowsImported().ToString() + " rows read, " + dt.BabiesTranslated().ToString()
                        + " babies. The batch can now be merged from the Merge screen.");
                else
                    Log("Data conversion failed: " + message + " (see " + logFile + ")");
            }
            catch (Exception ex)
            {
                Log("Data conversion failed: " + ex.Message);
            }
            finally
            {
                Cursor = Cursors.Default;
            }
        }

        private void sc_NeedToLogConversionMessage(string message)
        {
            Log(message);
        }

        private void Log(string message)
        {
            txtLog.AppendText(message + Environment.NewLine);
            // DoEvents lets the log box repaint between messages while a conversion keeps the UI
            // thread busy.
            Application.DoEvents();
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }
    }
}
