using System;
using System.Data;
using System.Data.SqlClient;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using HiTrack_4_Win_PL.Controls;
using HiTrack_4_Win_PL.Forms;
using HiTrack_4_Win_PL.Common;

namespace HiTrack_4_Win_PL.Controls.Settings
{
    public partial class LetterSettingsDisplay : UserControl
    {
        #region Controls Declaration
        private Panel pnlButtons;
        private Button btnSave;
        private System.Windows.Forms.Button btnLetterTemplates;
        private SettingsList settingsList1;
        private Panel pnlLetterUsage;
        private Panel pnlLetterSettings;
        private LetterUsage letterUsage1;
        private HiTrack_4_Win_PL.Common.SettingsManager manager;
        #endregion
        /// <summary>
        /// Constructor which initializes the forms.
        /// </summary>
        public LetterSettingsDisplay()
        {
            InitializeComponent();
            SetupUI();
            // The control passed here is handed to the settings manager so its state is tracked
            // for pending changes; StoreSettingsInMemory later resets that baseline.
            manager = SettingsManagerFactory.CreateSettingsManager(107, this, new Control[] { this.letterUsage1 });
            manager.LoadNewSettings();
        }

        /// <summary>
        /// Loads all the letter setting from the backend, seeds the forms and
        /// calls LoadData of LetterUsage control.
        /// </summary>
        public void LoadData()
        {
            string setting_location = "F"; // Load only the facility settings by default

            HiTrack_4.BusinessLayer.Settings settings_from_db = MainForm.Session.Facility.Settings;
            DataTable source_settings = settings_from_db.GetSettingsDataSet(MainForm.Session.Facility.Id, setting_location).Tables["NiceParameters"];
            source_settings = settings_from_db.FilterExistingNiceParametersDataTable(ref source_settings, "Letters", "P");

            settingsList1.LoadData(source_settings, setting_location);
            letterUsage1.LoadData();
            // Taken after both child controls load, so the in-memory snapshot matches what was
            // just shown and PendingChanges starts out false.
            manager.StoreSettingsInMemory();
        }

        /// <summary>
        /// Makes the basic UI changes.
        /// </summary>
        private void SetupUI()
        {
            this.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.formbackground);

            CommonFunctions.ApplyButtonTemplate(ref btnLetterTemplates);
            CommonFunctions.ApplyButtonTemplate(ref btnSave);
        }

        /// <summary>
        /// Returns true when it is fine to move away: either nothing changed, the user saved
        /// successfully, or the user chose to discard. Cancel or a failed save returns false.
        /// </summary>
        public bool ValidateSelf()
        {
            if (manager.PendingChanges || letterUsage1.ValidateChangesPending())
            {
                DialogResult dr = CommonFunctions.ValidationPrompt("letter settings");
                if (dr == DialogResult.Yes)
                {
                    bool retval = this.Save(true);
                    // Run after Save even when Save failed, so the letter output mode always
                    // reflects what the facility settings hold now.
                    LoadRTFSetting();
                    return retval;               
                }
                else if (dr == DialogResult.No)
                    return (true);
                else
                    return false;
            }
            else
            {
                LoadRTFSetting();
                return true;
            }
        }

        #region Saving

        /// <summary>
        /// Save all the changes made to LetterSettings.
        /// </summary>
        /// <param name="navigating">True if this function is called while navigating away,
        /// else False</param>
        /// <returns>True if save is succesful else False</returns>
        private bool Save(bool navigating)
        {
            // Settings are saved before letter usage; if the first save fails the second is never
            // tried, and nothing is reloaded into the session.
            if (!settingsList1.Save())
            {
                MessageBox.Show(settingsList1.ErrorMessages);
                return false;
            }

            if (!letterUsage1.SaveData())
            {
                MessageBox.Show(letterUsage1.ErrorMessages);
                return false;
            }

            //Clear the settings table from session, in order to reload
            MainForm.Session.Facility.Settings.LoadData();
            //Refresh the template setting in the session
            MainForm.Session.Facility.InitializeProtocolEngine(MainForm.Session.DataConnection.ConnectString,
                                  MainForm.Session.User.Name, MainForm.Session.DataConnection.Timeout);
            LoadRTFSetting();
            MainForm.htNav.MainForm.frmRightDocked.RefreshBabyBasketUI();
            MessageBox.Show("Letter Settings were saved successfully!", "HI*TRACK");
            // Snapshot is refreshed only after a full successful save, so a failed save leaves
            // PendingChanges true.
            manager.StoreSettingsInMemory();
            return true;
        }

        private void LoadRTFSetting()
        {
            //Set whether to use MS Word or RTF for letters
            bool continue_loading_default_settings = true;
            // Only an exact "N" turns on RTF mode; any other value, including an empty or missing
            // one, selects Word output.
            if (MainForm.Session.Facility.Settings.RequestSettingValue("Use_MS_Word_for_Letters", MainForm.Session.Facility.Id, MainForm.Session.Facility.Id, Guid.Empty, MainForm.Session.User.Id, ref continue_loading_default_settings) == "N")
                MainForm.Session.Facility.LetterGen.RTFMode = true;
            else
                MainForm.Session.Facility.LetterGen.RTFMode = false;
        }

        /// <summary>
        /// The event handler for btnSave. This function calls Save function to save the data.
        /// </summary>
        /// <param name="sender">Sender object of btnSave, here nothing is done</param>
        /// <param name="e">Eventargs object</param>
        private void btnSave_Click(object sender, EventArgs e)
        {
            this.Save(false);
        }
        #endregion

        /// <summary>
        /// The event handler for btnLetterTemplates click event. This function displays the letter Custom template form.
        /// </summary>
        /// <param name="sender">Object of btnLetterTemplates click event, here nothing is done.</param>
        /// <param name="e">Eventargs object.</param>
        private void btnLetterTemplates_Click(object sender, EventArgs e)
        {
            // The return value is ignored, so the templates dialog still opens if the user cancels
            // the save prompt.
            ValidateSelf();
            LetterTemplatesCtl ctlLetterTemplates = new LetterTemplatesCtl();
            ctlLetterTemplates.Dock = DockStyle.Fill;
            ctlLetterTemplates.LoadData();
            // Templates are loaded first because TemplatesExist depends on that data; with no
            // active letters the dialog is never created.
            if (!ctlLetterTemplates.TemplatesExist())
            {
                MessageBox.Show("Letter Templates cannot be used because no Letters have been activated for this facility.", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }

            Form frmLetterTemplates = new Form();
            frmLetterTemplates.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.formbackground);
            frmLetterTemplates.MinimizeBox = false;
            frmLetterTemplates.MaximizeBox = false;
            frmLetterTemplates.ControlBox = false;
            frmLetterTemplates.Text = "Letter Templates for " + MainForm.Session.Facility.Name;
            // Equal minimum and maximum sizes fix the dialog at 1000 by 700.
            frmLetterTemplates.MaximumSize = frmLetterTemplates.MinimumSize = new Size(1000, 700);
            frmLetterTemplates.WindowState = FormWindowState.Normal;
            frmLetterTemplates.StartPosition = FormStartPosition.CenterParent;
            frmLetterTemplates.Controls.Add(ctlLetterTemplates);
            ctlLetterTemplates.Parent = frmLetterTemplates;
            frmLetterTemplates.ShowDialog();
        }
    
        private void LetterSettingsDisplay_Resize(object sender, EventArgs e)
        {
            // Example: at a height of 513 with 36 for the buttons, usage gets 513 - 36 - 260 - 16
            // = 201, and settings start 8 below it. A height under 312 gives the usage panel a
            // negative height.
            pnlLetterSettings.Height = 260;
            pnlLetterUsage.Height = this.Height - pnlButtons.Height - pnlLetterSettings.Height - 16;
            pnlLetterSettings.Location = new Point(pnlLetterSettings.Location.X, pnlLetterUsage.Location.Y + pnlLetterUsage.Height + 8);
        }

        private void LetterSettingsDisplay_Enter(object sender, EventArgs e)
        {
            // Enter makes Save the default button for the host form; Leave clears it so another
            // screen does not trigger this Save.
            this.ParentForm.AcceptButton = this.btnSave;
            this.ParentForm.CancelButton = null;
        }

        private void LetterSettingsDisplay_Leave(object sender, EventArgs e)
        {
            this.ParentForm.AcceptButton = null;
            this.ParentForm.CancelButton = null;
        }
    }
}
