/*
 * Reports and installs the facility's transfer encryption key. LoadData builds an HTCrypto over
 * the session's settings. It checks the database for an installed public key and checks the
 * program folder for decryption files, then writes both results to the status labels. Refresh and
 * the install button both rerun LoadData, so the labels follow each change. InstallKey stores a
 * key file's trimmed text as the facility's Encryption_Key setting.
 */
using System;
using System.Data;
using System.IO;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;
using HiTrack_4.BusinessLayer.Exceptions;
using HiTrack_4_Win_PL.Forms;

namespace HiTrack_4_Win_PL.Controls
{
    /// <summary>
    /// Tools' key maintenance: whether the state's public encryption key (the Encryption_Key
    /// setting HTCrypto encrypts transfer files with) is installed for this facility, installing
    /// it from the key file the state sends, and whether the keys that decrypt incoming files are
    /// in the Merge folder.
    /// </summary>
    public partial class KeyMaintCtl : UserControl
    {
        public const string ENCRYPTION_KEY_SETTING = "Encryption_Key";

        public KeyMaintCtl()
        {
            InitializeComponent();
        }

        public void LoadData()
        {
            // Without a session or facility the labels keep whatever text they had.
            if (MainForm.Session == null || MainForm.Session.Facility == null) return;
            HiTrack_4.BusinessLayer.Settings settings = MainForm.Session.Facility.Settings;
            // The constructor takes the settings by ref, which is why they are copied into a local
            // first.
            HTCrypto crypto = new HTCrypto(MainForm.Session.DataConnection.ConnectString, Application.StartupPath, ref settings);
            // With the database as source, the check reads the stored setting rather than a key
            // file.
            crypto.SetPublicKeyDataSource(HTCrypto.PublicKeyDataSource.Database);
            bool installed = crypto.CheckForInstalledPublicKey(MainForm.Session.Facility.Id, MainForm.Session.User.Id);
            lblEncryptStatus.Text = installed ? "The state encryption key is installed for " + MainForm.Session.Facility.Name + "."
                                              : "No state encryption key is installed for " + MainForm.Session.Facility.Name + ".";
            // Only a HiTrackException from the decryption check is shown as the status; any other
            // exception leaves LoadData.
            try
            {
                crypto.CheckForDecryptionFiles(Application.StartupPath);
                lblDecryptStatus.Text = "The decryption keys are installed in the Merge folder.";
            }
            catch (HiTrackException ex)
            {
                lblDecryptStatus.Text = ex.Message;
            }
        }

        /// <summary>
        /// Reloads both statuses before repainting, so a caller's Refresh also rereads the key
        /// state.
        /// </summary>
        public override void Refresh()
        {
            LoadData();
            base.Refresh();
        }

        /// <summary>Stores the text of a key file as this facility's Encryption_Key setting.</summary>
        internal static bool InstallKey(HiTrack_4.BusinessLayer.Settings settings, Guid facility_id, string key)
        {
            DataTable parameters = settings.GetAllSettingsByParameterName(ENCRYPTION_KEY_SETTING).Tables[0];
            // Needs exactly one parameter named Encryption_Key and a key with text; zero or
            // duplicate definitions, or a blank file, return false without writing.
            if (parameters.Rows.Count != 1 || key.Trim().Length == 0)
                return false;
            Guid parameter = (Guid)parameters.Rows[0]["code"];
            // Both value arguments get the trimmed key, and the settings are saved only when the
            // add or modify succeeds.
            return settings.AddorModifySetting(parameter, "F", facility_id, key.Trim(), key.Trim()) && settings.SaveSettings();
        }

        private void btnInstall_Click(object sender, EventArgs e)
        {
            if (dlgKeyFile.ShowDialog() != DialogResult.OK) return;
            // The whole file is taken as text; a read failure throws out of the handler before any
            // install.
            string key = File.ReadAllText(dlgKeyFile.FileName);
            if (InstallKey(MainForm.Session.Facility.Settings, MainForm.Session.Facility.Id, key))
                MessageBox.Show("The encryption key was installed.", "HI*TRACK");
            else
                MessageBox.Show("The encryption key could not be installed.", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
            // Reloads so the encryption status shows the result of this install.
            LoadData();
        }
    }
}
