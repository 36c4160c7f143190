using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace HiTrack_4_Win_PL.Controls.Settings
{
    public partial class GenericSettingsListDisplay : UserControl
    {
        /// <summary>
        /// Group name passed in; Save compares it to "Milestones" to decide whether the baby list
        /// must be reloaded.
        /// </summary>
        private string strListName = string.Empty;

        private Common.SettingsManager manager;

        public GenericSettingsListDisplay(string ListName)
        {
            //
            // constructor
            //
            strListName = ListName;
            InitializeComponent();

            //
            //  Setup Save button appearance
            //
            Common.CommonFunctions.ApplyButtonTemplate(ref btnSave);
            this.Resize += new EventHandler(GenericSettingsListDisplay_Resize);
            // The manager is created only after InitializeComponent, so the child controls it is
            // handed already exist.
            manager = Common.SettingsManagerFactory.CreateSettingsManager(105, this);
            // Initial load of settings at construction time, before any LoadData call supplies a
            // table.
            manager.LoadNewSettings();
        }

        /// <summary>
        /// Resize the child controls based on the size of the form
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void GenericSettingsListDisplay_Resize(object sender, EventArgs e)
        {
            // Keeps Save at three quarters of the control's width; at a width of 381 it sits at x
            // = 285.
            btnSave.Location = new Point((int)(Width * .75), btnSave.Location.Y);

        }  

        public void LoadData(DataTable SettingsData, string ObjectType)
        {
            //
            //  Pass the table off, we have no other role
            //
            settingsList1.LoadData(SettingsData, ObjectType);
            // Snapshot taken right after loading, so PendingChanges reflects only edits made after
            // this point.
            manager.StoreSettingsInMemory();
        }

        public bool ValidateSelf()
        {
            // Returns true to let the caller proceed and false to keep the user here; a failed
            // save also returns false.
            if (manager.PendingChanges)
            {
                //
                //  Check for pending changes
                //
                System.Windows.Forms.DialogResult dr = Common.CommonFunctions.ValidationPrompt("settings");
                if (dr == System.Windows.Forms.DialogResult.Yes)
                {
                    //
                    //  Try to save
                    //
                    return Save();
                }
                else if (dr == System.Windows.Forms.DialogResult.No)
                {
                    //
                    //  Proceed without saving
                    //
                    return true;                    
                }
                else
                {
                    // Any result other than Yes or No, such as Cancel, blocks leaving.
                    return false; //if cancel was selected don't allow the user to proceed
                }
            }
            else
            {
                return true; //if no pending changes, always proceed
            }
        }

        internal bool Save()
        {
            bool return_null = false;
            // The date entered on this page is checked before the list writes anything; a page
            // that does not show it checks the stored value.
            System.DateTime babyMinDOB = System.Convert.ToDateTime(settingsList1.EnteredValue("Baby Minimum DOB") ?? Forms.MainForm.Session.Facility.Settings.RequestSettingValue("Baby_Minimum_DOB", Forms.MainForm.Session.Site.Id, Forms.MainForm.Session.Facility.Id, Guid.Empty, Forms.MainForm.Session.User.Id, ref return_null));
            // Both sides are cut to the start of the day, so a minimum date of today passes and
            // only a later day fails.
            if (HiTrack_4.BusinessLayer.Common.StartOfDayForDate(babyMinDOB).CompareTo(HiTrack_4.BusinessLayer.Common.StartOfDayForDate(DateTime.Now)) > 0)
            {
                Common.CommonUtilityMethods.DisplayMessageOnError("Baby Minimum DOB cannot be later than Today's Date");
                // Returning here leaves the in-memory snapshot untouched, so the pending change is
                // still reported.
                return false; //Do not allow the settings to be saved!
            }

            //
            //  Save all changes
            //
            if (!settingsList1.Save())
            {
                //
                //  Validation failed - report errors
                //
                System.Windows.Forms.MessageBox.Show(settingsList1.ErrorMessages);
                return false;
            }
            //
            // Save current settings to the cached settings
            //
            manager.StoreSettingsInMemory();

            //
            // reload the facility settings in case they have changed for the group
            //
            Forms.MainForm.Session.Facility.Settings = new HiTrack_4.BusinessLayer.Settings(Forms.MainForm.Session.DataConnection.ConnectString, Forms.MainForm.Session.User.Name, Forms.MainForm.Session.DatabaseTimeout);
            // A fresh Settings object is loaded so that the timeout reads below see the group's
            // new values rather than the old cache.
            Forms.MainForm.Session.Facility.Settings.LoadData();



            //
            // Check for changes to Auto-Logout_Time
            //             
            bool return_null2 = false;
            Forms.MainForm.Session.WinPL_Timeout = Convert.ToInt16(Forms.MainForm.Session.Facility.Settings.RequestSettingValue("Auto_Logout_Time", Forms.MainForm.Session.Site.Id, Forms.MainForm.Session.Facility.Id, Guid.Empty, Forms.MainForm.Session.User.Id, ref return_null2));
            // A timeout of zero or less turns the inactivity timer off.
            Forms.MainForm.htNav.Start_Inactivity_Timer(Forms.MainForm.Session.WinPL_Timeout > 0, "");

            //
            // Check for changes to DB_Timeout
            //             
            Forms.MainForm.Session.DatabaseTimeout = Convert.ToInt16(Forms.MainForm.Session.Facility.Settings.RequestSettingValue("DB_Timeout", Forms.MainForm.Session.Site.Id, Forms.MainForm.Session.Facility.Id, Guid.Empty, Forms.MainForm.Session.User.Id, ref return_null2));
         
            if (strListName == "Milestones")
            {
                if (Forms.MainForm.Session.BabyList.MilestoneMode)
                {
                    // Only set when the list is in milestone mode; the flag asks for a reload of
                    // the baby list.
                    Forms.MainForm.Session.BabyList.bReloadBabyList = true;
                }
            }
            System.Windows.Forms.MessageBox.Show("Settings were saved successfully.", "HI*TRACK");
            return true; //if changes were saved, return true
            
        }

        #region Event Handlers

        private void btnSave_Click(object sender, EventArgs e)
        {
            Save();
        }

        private void GenericSettingsListDisplay_Enter(object sender, EventArgs e)
        {
            // Pressing Enter saves while this control has focus; Leave clears it so Enter does not
            // trigger the wrong control elsewhere.
            ParentForm.AcceptButton = btnSave;
        }

        private void GenericSettingsListDisplay_Leave(object sender, EventArgs e)
        {
            ParentForm.AcceptButton = null;
        }

        #endregion
    }
}
