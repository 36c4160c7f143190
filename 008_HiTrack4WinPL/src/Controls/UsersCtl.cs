/*
 * Implements a Windows Forms control for maintaining application user accounts. It shows a grid of
 * users with Add, Edit, Delete and Change Password buttons, a box for system-wide password
 * expiration and lockout settings, and an add/edit panel holding profile fields, facility access,
 * user group and demographics. Initialize builds the business-layer objects from the session
 * connection and wires events, then LoadData fills the facility list, the grid and the group list.
 * The shared action field records the current screen: button handlers set it, Save and
 * ValidateSelf branch on it, and RefreshAfterSaving and CancelClick set it back to
 * SystemWideUserSettings. MainForm.Session supplies the logged-in user, the cached settings and
 * Person.Id, which tells the demographics control which person to load and save.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Security.Principal;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Controls;
using HiTrack_4_Win_PL.Forms;

namespace HiTrack_4_Win_PL.Controls
{
    /// <summary>
    /// Two panels take turns filling the control: pnlUserGrid (grid, grid buttons, expiration box
    /// and the change-password panel) and pnlUserInfo (the add/edit form). The Add and Edit
    /// handlers show the form and hide the grid, and RefreshAfterSaving and CancelClick switch them
    /// back.
    /// </summary>
    public class UsersCtl : System.Windows.Forms.UserControl
    {

        //-------------------------------------------------------------------
        //	Windows Designer Objects
        //-------------------------------------------------------------------
        private System.Windows.Forms.Button btnAdd;
        private System.Windows.Forms.Button btnEdit;
        private System.Windows.Forms.Button btnChgPwd;
        private System.Windows.Forms.Button btnDelete;
        private System.Windows.Forms.DataGrid dataGridUsers;
        private System.Windows.Forms.Panel pnlUserGrid;
        private System.Windows.Forms.Label lblUsername;
        private System.Windows.Forms.TextBox txtUsername;
        private System.Windows.Forms.Label lblExpirationDate;
        private System.Windows.Forms.Button btnSave;
        private System.Windows.Forms.Button btnCancel;
        private System.Windows.Forms.Panel pnlChgPwd;
        private System.Windows.Forms.Panel pnlUserInfo;
        private System.Windows.Forms.GroupBox grpBoxProfile;
        private System.Windows.Forms.GroupBox grpBoxDemographics;
        private System.Windows.Forms.Panel pnlAddButtons;

        //-------------------------------------------------------------------
        //	Misc. Objects and variables
        //-------------------------------------------------------------------	
        private int expDateTop;
        /// <summary>
        /// Current screen or operation. Save picks create or edit from it, and ValidateSelf uses it
        /// to decide whether unsaved user edits need a prompt.
        /// </summary>
        private Action action;
        /// <summary>
        /// Created in code by SetUpUIFacilityChkLstBox rather than by the designer; its item values
        /// are facility ids, and its checked and unchecked values are passed to the user create and
        /// edit calls.
        /// </summary>
        private DataBoundCheckedListBox dbChkListBoxFacility;
        /// <summary>
        /// Position over the grid's current data source. Its Current row, read as a DataRowView,
        /// supplies the selected user's id, username and group_id to the edit, delete and
        /// change-password paths. PopulateUserGrid replaces it on every rebind.
        /// </summary>
        private System.Windows.Forms.CurrencyManager HTCurrencyManager;
        /// <summary>
        /// Built by SetUpUIDemographics and placed inside grpBoxDemographics; it loads and saves
        /// the person given by MainForm.Session.Person.Id.
        /// </summary>
        public PersonDetails ctrlDemographics;
        private HiTrack_4.BusinessLayer.UserMaintainence HTBLUsers;
        private HiTrack_4.BusinessLayer.Login HTBLLogin;
        private HiTrack_4.BusinessLayer.Settings HTBLSettings;
        private System.Windows.Forms.Panel pnlGridButtons;
        private const string GROUP_INDICATOR_PREFACE = "*";  //what appears before a group name in the datagrid*

        private Label label1;
        private CheckBox cbxActive;
        /// <summary>
        /// Recreated each time the Find dialog is opened, and read after that dialog closes.
        /// </summary>
        private FindPersonCtl FindPerson;
        private System.Windows.Forms.Button btnFind;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Label label3;
        private LockableDDL lckGroup;
        /// <summary>
        /// Created in Initialize over the grid and the facility-group dropdown.
        /// StoreSettingsInMemory is called after each completed step, and ValidateSelf reads
        /// PendingChanges from it.
        /// </summary>
        private HiTrack_4_Win_PL.Common.SettingsManager manager;
        private HTCalendar dteExpiration;
        private System.Windows.Forms.ComboBox ddlFacilityGroup;
        private ChangePassword HTChangePassword;
        private GroupBox pnlPasswordExpiration;
        private Label label5;
        private Label label4;
        private NumericUpDown numUpDownPasswordExpireDays;
        private Button btnSavePasswordExpiration;
        /// <summary>
        /// Expiration day count as last loaded or saved. ValidateSelf compares it with the numeric
        /// box to detect an unsaved edit, and it changes only after a successful save.
        /// </summary>
        private decimal decDBPasswordExpireDays = 0;
        private enum Action { Add = 0, Edit, ChangePassword, Delete, SystemWideUserSettings }//used when clicking on Save button
        private Panel pnlPasswordEntry;
        private PictureBox pbxHelpIcon;
        private Label lblPasswordStrength;
        private Label label7;
        private Label label6;
        private TextBox txtPasswordConfirm;
        private Label lblPassword;
        private TextBox txtPassword;
        private Label lblFacilityGroup;
        private CheckBox chkForceNewPW;
        private Button btnForceResetAll;
        private CheckBox chkLockAccountsAfter;

        private System.ComponentModel.Container components = null;  //required by windows form designer

        //-----------------------------------------------------------------
        //	Constructor - Initialization
        //-----------------------------------------------------------------
        public UsersCtl()
        {
            InitializeComponent();
            this.Initialize();
        }

        /// <summary>
        /// Called from the constructor after InitializeComponent, so every designer control exists
        /// by then. It sets up objects, layout and events but loads no data; LoadData must run
        /// afterwards to fill the lists and grid.
        /// </summary>
        public void Initialize()
        {

            //apply templates to all buttons
            CommonFunctions.ApplyButtonTemplate(ref this.btnAdd);
            CommonFunctions.ApplyButtonTemplate(ref this.btnEdit);
            CommonFunctions.ApplyButtonTemplate(ref this.btnFind);
            CommonFunctions.ApplyButtonTemplate(ref this.btnChgPwd);
            CommonFunctions.ApplyButtonTemplate(ref this.btnDelete);
            CommonFunctions.ApplyButtonTemplate(ref this.btnSave);
            CommonFunctions.ApplyButtonTemplate(ref this.btnCancel);
            CommonFunctions.ApplyButtonTemplate(ref this.btnSavePasswordExpiration);
            CommonFunctions.ApplyButtonTemplate(ref this.btnForceResetAll);

            chkForceNewPW.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.label_text);
            chkLockAccountsAfter.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.label_text);


            // UserMaintainence and Settings receive the session connection string, user name and
            // timeout, while Login receives only the connection string.
            HTBLUsers = new HiTrack_4.BusinessLayer.UserMaintainence(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
            HTBLLogin = new HiTrack_4.BusinessLayer.Login(MainForm.Session.DataConnection.ConnectString);
            HTBLSettings = new HiTrack_4.BusinessLayer.Settings(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);

            //-------------------------------------------
            //	UI
            //-------------------------------------------
            SetUpUIFacilityChkLstBox();
            SetDataGridTableStyle();
            SetUpUIDemographics();
            pbxHelpIcon.Image = HiTrack_4_Win_PL.Properties.Resources.HelpIcon;

            // The MouseWheel subscription goes to the MouseEventArgs overload of UsersGridHandler,
            // and CurrentCellChanged goes to the EventArgs overload, which follows the selected
            // row.
            dataGridUsers.DoubleClick += new EventHandler(this.dataGridUsers_DoubleClick);
            dataGridUsers.CurrentCellChanged += new EventHandler(UsersGridHandler);
            dataGridUsers.MouseWheel += new MouseEventHandler(UsersGridHandler);
            ddlFacilityGroup.SelectedIndexChanged += new EventHandler(ddlFacilityGroup_SelectedIndexChanged);

            // The ChangePassword control raises these events when it finishes or is cancelled;
            // both handlers hide its panel and bring the grid back.
            HTChangePassword.PasswordChanged += new ChangePassword.PasswordChangedHandler(changePassword1_PasswordChanged);
            HTChangePassword.PasswordChangeCanceled += new ChangePassword.PasswordChangeCanceledHandler(changePassword1_PasswordChangeCanceled);

            expDateTop = dteExpiration.Top;
            // Checking Deceased in the demographics control clears the Active box of the user
            // being edited.
            ctrlDemographics.DeceasedChecked +=new PersonDetails.DeceasedCheckedChange(ctrlDemographics_DeceasedChecked);

            btnForceResetAll.Click += new System.EventHandler(this.btnForceResetAll_Click);

            // The maximum must be raised before Value is assigned below, because NumericUpDown
            // throws ArgumentOutOfRangeException for a value above Maximum, whose default is 100.
            // A stored setting of 365 would otherwise fail here.
            numUpDownPasswordExpireDays.Maximum = 1000;
            bool found = false;
            // An empty result is treated as 0 days. Any other text goes through Convert.ToDecimal,
            // which throws FormatException if the text is not numeric.
            string strNumberOfDays = MainForm.Session.Facility.Settings.RequestSettingValue("Password_Expiration_Days", Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, ref found);
            if (strNumberOfDays != "")
                decDBPasswordExpireDays = Convert.ToDecimal(strNumberOfDays);
            else
                decDBPasswordExpireDays = 0;
            numUpDownPasswordExpireDays.Value = decDBPasswordExpireDays;
            chkLockAccountsAfter.Checked = HiTrack_4.BusinessLayer.Common.AccountLockoutEnabled(MainForm.Session.DataConnection.ConnectString);

            // Only a System Administrator can edit the expiration and lockout box; for anyone else
            // it stays visible but disabled.
            pnlPasswordExpiration.Enabled = MainForm.Session.User.AccessRights.Contains("System Administrator");

            Control[] ControlsToManage = { dataGridUsers, ddlFacilityGroup };
            manager = SettingsManagerFactory.CreateSettingsManager(100, this, ControlsToManage);
            manager.LoadNewSettings();
            // Starting in SystemWideUserSettings keeps ValidateSelf from prompting about user
            // edits until Add or Edit is clicked.
            action = UsersCtl.Action.SystemWideUserSettings;
        }

        /// <summary>
        /// Asks for confirmation, then passes Guid.Empty in place of a user id. Save passes the
        /// edited person's id to the same call.
        /// </summary>
        private void btnForceResetAll_Click(object sender, System.EventArgs e)
        {
            System.Windows.Forms.DialogResult Result = System.Windows.Forms.DialogResult.No;
            Result = MessageBox.Show("This feature will require every user to reset their password on their next login.\nContinue?", "Facility Group Access", System.Windows.Forms.MessageBoxButtons.YesNo);
            if (Result == System.Windows.Forms.DialogResult.Yes)
            {
                HTBLUsers.ForceUserToChangePasswordNextTime(Guid.Empty);
            }
        }

        private void changePassword1_PasswordChangeCanceled()
        {
            this.pnlChgPwd.Visible = false;
            ShowGridUI(true);
        }

        /// <summary>
        /// The settings cache is reloaded first because PopulateUserGrid copies the HTUser table
        /// from MainForm.Session.Facility.Settings for most users.
        /// </summary>
        private void changePassword1_PasswordChanged()
        {
            HTBLSettings.LoadData();
            MainForm.Session.Facility.Settings = HTBLSettings;

            this.pnlChgPwd.Visible = false;
            ShowGridUI(true);
            PopulateUserGrid();
        }

        /// <summary>
        /// Index 0 is the "[no group access]" row that PopulateFacilityChkLstBox inserts, so only a
        /// higher index names a real group. In that case every facility in the list is checked
        /// exactly when it belongs to the group. For example, a group holding facilities A and C,
        /// with the list showing A, B and C, leaves A and C checked and B unchecked. Choosing index
        /// 0 unchecks all facilities.
        /// </summary>
        private void ddlFacilityGroup_SelectedIndexChanged(object sender, System.EventArgs e)
        {

            if (ddlFacilityGroup.SelectedIndex > 0)
            {
                HiTrack_4.BusinessLayer.Facility GroupFacilities = new Facility(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
                DataSet dsFacilities = GroupFacilities.get_FacilitiesInGroup((Guid)ddlFacilityGroup.SelectedValue);
                GroupFacilities = null;
                for (int intLoop = 0; intLoop < dbChkListBoxFacility.Values.Length; intLoop++)
                {
                    // DataTable.Select filters the group's facilities on the id column, comparing
                    // it with the list value written as a quoted string.
                    if (dsFacilities.Tables[0].Select("id='" + dbChkListBoxFacility.Values[intLoop].ToString() + "'").Length > 0)
                        dbChkListBoxFacility.SetItemChecked(intLoop, true);
                    else
                        dbChkListBoxFacility.SetItemChecked(intLoop, false);
                }
            }
            else
            {
                for (int intLoop = 0; intLoop < dbChkListBoxFacility.Values.Length; intLoop++)
                    dbChkListBoxFacility.SetItemChecked(intLoop, false);
            }
        }

        /// <summary>
        /// Returns true when the caller may go on and false when it should stay on this control.
        /// Any unsaved change to the expiration days or the lockout box is handled first, through a
        /// prompt that offers no cancel. User edits are then handled according to which panel is
        /// open.
        /// </summary>
        internal bool ValidateSelf()
        {
            // Both values are captured before the expiration save runs. That save sets action to
            // SystemWideUserSettings and calls StoreSettingsInMemory, so the original action is
            // restored afterwards and the earlier PendingChanges value is the one tested below.
            Action actionBeforeExpirySave = action;
            bool pendingBeforeExpirySave = manager.PendingChanges;
            if (decDBPasswordExpireDays != numUpDownPasswordExpireDays.Value || chkLockAccountsAfter.Checked != HiTrack_4.BusinessLayer.Common.AccountLockoutEnabled(MainForm.Session.DataConnection.ConnectString))
            {
                if (CommonFunctions.ValidationPromptWithoutCancel("Password Expiration/Lockout"))
                {
                    btnSavePasswordExpiration_Click(null, null);
                    action = actionBeforeExpirySave;
                }
            }
            System.Windows.Forms.DialogResult Result;
            // Change-password panel open: Yes defers to the ChangePassword control's own Validate,
            // No lets the caller leave and discard, and Cancel returns false.
            if (this.pnlChgPwd.Visible && pendingBeforeExpirySave)
            {
                Result = CommonFunctions.ValidationPrompt("users");
                if (Result == DialogResult.Yes)
                    return this.HTChangePassword.Validate();
                else
                    return (Result == DialogResult.No ? true : false);
            }
            else if (!this.pnlChgPwd.Visible && pendingBeforeExpirySave
                && action != UsersCtl.Action.ChangePassword && action != UsersCtl.Action.SystemWideUserSettings)
            {
                Result = CommonFunctions.ValidationPrompt("users");
                if (Result == DialogResult.Yes)
                {
                    if (Save())
                    {
                        RefreshAfterSaving();
                        return true;
                    }
                    else return false;
                }
                else
                    return (Result == DialogResult.No ? true : false);
            }
            else
                return true;
            
        }

        private void ctrlDemographics_DeceasedChecked(bool Checked)
        {
            //if Deceased is Checked, then set User to inactive
            if (Checked)
                this.cbxActive.Checked = false;
        }

        /// <summary>
        /// Fills the facility check list and facility-group dropdown, then the user grid, then the
        /// user-group dropdown. All of them use business objects created in Initialize, so this
        /// must follow it.
        /// </summary>
        public void LoadData()
        {
            PopulateFacilityChkLstBox();
            PopulateUserGrid();
            PopulateUserGroupsDDL();
        }

        //-----------------------------------------------------------------
        //	Populate Data Functions
        //-----------------------------------------------------------------
        public void PopulateUserGrid()
        {
            // A Facility Administrator without System Administrator rights only sees users who
            // share their facility access. Everyone else sees a copy of the full HTUser table from
            // the cached settings, which a save refills in place.
            if (MainForm.Session.User.AccessRights.Contains("Facility Administrator") && !MainForm.Session.User.AccessRights.Contains("System Administrator"))
                this.dataGridUsers.DataSource = HTBLUsers.get_HTUsersWithSameFacilityAccessAsCurrentUser(MainForm.Session.User.Id, false).Tables[0];
            else
                this.dataGridUsers.DataSource = MainForm.Session.Facility.Settings.GetAllSettingsDataSet().Tables["HTUser"].Copy();
            // BindingContext hands out one manager per data source, so this has to be read again
            // after every rebind; the old manager would still point at the previous table.
            HTCurrencyManager = ((System.Windows.Forms.CurrencyManager)(this.dataGridUsers.BindingContext[this.dataGridUsers.DataSource]));

            this.dataGridUsers.Refresh();

            // update buttons status
            if (HTCurrencyManager.Count > 0)
            {
                btnEdit.Enabled = btnChgPwd.Enabled = btnDelete.Enabled = true;
                try
                {
                    dataGridUsers.UnSelect(dataGridUsers.CurrentRowIndex);
                    dataGridUsers.CurrentRowIndex = 0;
                    dataGridUsers.Select(0);
                }
                catch
                {
                }
            }
            else
            {
                btnEdit.Enabled = btnChgPwd.Enabled = btnDelete.Enabled = false;
            }


        }

        /// <summary>
        /// Facility Administrators without System Administrator rights get only the facilities
        /// assigned to them; everyone else gets the list requested with "Y".
        /// </summary>
        private void PopulateFacilityChkLstBox()
        {
            HiTrack_4.BusinessLayer.Facility Facilites = new Facility(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
            DataSet ds;
            DataSet dsFG;
            ds = Facilites.FacilityList("Y");
            if (MainForm.Session.User.AccessRights.Contains("Facility Administrator") && !MainForm.Session.User.AccessRights.Contains("System Administrator"))
                ds = Facilites.FacilityListByHTUserAssignment(MainForm.Session.User.Id);
            else ds = Facilites.FacilityList("Y");

            this.dbChkListBoxFacility.DataSource = ds.Tables[0];
            this.dbChkListBoxFacility.DisplayMember = "party_name";
            this.dbChkListBoxFacility.ValueMember = "id";
            this.dbChkListBoxFacility.BindData(DataBoundCheckedListBox.CheckingLogic.External);//checking is determined by a value in the selected table, plus the CheckItemByValue() method

            // The facility-group table is copied so the sentinel row inserted below goes only into
            // this dropdown's data. Its id of Guid.Empty and its position at index 0 are what the
            // selection handler and Save test for "no group".
            dsFG = Facilites.FacilityGroup.Copy();
            DataRow dr = dsFG.Tables[0].NewRow();
            dr["id"] = Guid.Empty;
            dr["description"] = "[no group access]";
            dsFG.Tables[0].Rows.InsertAt(dr, 0);

            this.ddlFacilityGroup.DisplayMember = "description";
            this.ddlFacilityGroup.ValueMember = "id";
            this.ddlFacilityGroup.DataSource = dsFG.Tables[0];

           
        }

        /// <summary>
        /// Overrides the designer position of the profile group box and builds the facility check
        /// list just below label3. With label3 at Top 18 and Height 16 as designed, the list starts
        /// at Top 36, 2 pixels under the label.
        /// </summary>
        private void SetUpUIFacilityChkLstBox()
        {


            grpBoxProfile.Height = 250;
            grpBoxProfile.Top = 15;
            grpBoxProfile.Left = 15;

            dbChkListBoxFacility = new DataBoundCheckedListBox();
             dbChkListBoxFacility.Top = label3.Top + label3.Height + 2;
            dbChkListBoxFacility.Left = label3.Left + 2;
            dbChkListBoxFacility.Width = 320;
            dbChkListBoxFacility.Height = 188;
            HiTrack_4_Win_PL.Common.CommonFunctions.ApplyCheckedListBoxTemplate(ref dbChkListBoxFacility);
            grpBoxProfile.Controls.Add(this.dbChkListBoxFacility);
        }

        /// <summary>
        /// Restricted Facility Administrators are offered only groups without System Administrator
        /// rights, while everyone else sees every HTUserGroup row from the settings cache.
        /// "-Blank-" is passed to lckGroup as the text of its blank entry.
        /// </summary>
        private void PopulateUserGroupsDDL()
        {
            if (MainForm.Session.User.AccessRights.Contains("Facility Administrator") && !MainForm.Session.User.AccessRights.Contains("System Administrator"))
                this.lckGroup.SetParameters(HTBLUsers.UserGroupsWithoutSystemAdminRights.Tables[0], "description", "id", "-Blank-");
            else
                this.lckGroup.SetParameters(MainForm.Session.Facility.Settings.GetAllSettingsDataSet().Tables["HTUserGroup"], "description", "id", "-Blank-");

        }

        /// <summary>
        /// Overrides the designer size and position of grpBoxDemographics and hosts a new
        /// PersonDetails control at offset (4, 14) inside it.
        /// </summary>
        private void SetUpUIDemographics()
        {
            //create controls for reminder and patient registration groupboxes
            grpBoxDemographics.Width = 710;
            grpBoxDemographics.Height = 260;
            grpBoxDemographics.Top = 282;
            grpBoxDemographics.Left = 15;
            
            ctrlDemographics = new Controls.PersonDetails();
            ctrlDemographics.Top = 14;
            ctrlDemographics.Left = 4;

            grpBoxDemographics.Controls.Add(this.ctrlDemographics);
        }


        /// <summary>
        /// Resets the form for a new user. btnAdd_Click sets Session.Person.Id to Guid.Empty before
        /// calling this, and the demographics control loads for that id.
        /// </summary>
        private void InitializeAddScreen()
        {
            pnlPasswordEntry.Visible = true;
            txtUsername.Text = string.Empty;
            txtPassword.Text = string.Empty;
            txtPasswordConfirm.Text = string.Empty;
            lblPasswordStrength.Text = "Weak";

            // Moves the expiration picker back to its designed Top, as captured in Initialize.
            this.dteExpiration.Top = this.expDateTop;
            // The date defaults to today but is left unchecked. Save treats an unchecked picker as
            // no expiration and sends DATE_NULL.
            this.dteExpiration.Date = DateTime.Today.Date;
            this.dteExpiration.Checked = false;

            // clear demograhics tab
            ctrlDemographics.LoadData(USE_MODE.HITRACK_USER);

            // Required demographics fields are highlighted according to the "Facility_Contact"
            // rules for the current site, facility and user.
            ctrlDemographics.ColorRequiredFields(CommonFunctions.getRequiredFields("Facility_Contact", MainForm.Session.Site.Id, MainForm.Session.Facility.Id, Guid.Empty, MainForm.Session.User.Id, null, ref MainForm.Session));

            lckGroup.LockingAvailable = false;

            // With more than one entry the second one is preselected, otherwise the first; the
            // list comes from PopulateUserGroupsDDL.
            if (lckGroup.ItemCount > 1)
                lckGroup.SelectedIndex = 1;
            else
                lckGroup.SelectedIndex = 0;

            // The facility-group shortcut is shown only to System Administrators.
            // EditButtonClicked hides it, so it applies only when adding.
            ddlFacilityGroup.Visible = lblFacilityGroup.Visible = MainForm.Session.User.AccessRights.Contains("System Administrator");


            this.cbxActive.Checked = true;

            // Deceased cannot be set on a new user; LoadUserForEdit enables it again for existing
            // ones.
            ctrlDemographics.DeceasedEnabled = false;
        }


        //-----------------------------------------------------------------
        //	Data Validation
        //-----------------------------------------------------------------
        private bool ValidateUserFields()
        {
            if (this.txtPassword.Text.Length == 0 & action == Action.Add)
            {
                MessageBox.Show("Please enter a password");
                return false;
            }
            else
                if (this.dbChkListBoxFacility.CheckedItems.Count == 0)
                {
                    MessageBox.Show("This user must be associated with at least one facility.\n\nPlease change your facility settings.", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                    return false;
                }
                else if (this.lckGroup.Locked)
                {
                    MessageBox.Show("Group cannot be blank!", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                    return false;
                }
                else if (!ctrlDemographics.CheckSaveRequirements() && action == Action.Add)
                {
                    MessageBox.Show("Please specify information for Demographics!", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                    return false;
                }
                else
                {
                    // The expiration date must be strictly later than today. A date equal to today
                    // compares as 0, not below 0, so it counts as invalid. On Add that blocks the
                    // save; on Edit it only warns and the method still returns true.
                    bool expDateValidated;
                    //when an expiration date was set, check that it is later than today
                    if (this.dteExpiration.Checked)
                        expDateValidated = DateTime.Now.Date.CompareTo(this.dteExpiration.Date) < 0;
                    else
                        expDateValidated = true;
                    if (!expDateValidated)
                    {
                        if (action == Action.Add)
                        {
                            System.Windows.Forms.MessageBox.Show("Expiration Date must be later than today's date.\n\nPlease change your Expiration Date.", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                            return false;
                        }
                        else
                        {
                            System.Windows.Forms.MessageBox.Show("Your changes will be saved - however, the current day is later than this user's Expiration Date.  This user will not be able to log in.", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                        }
                    }
                    return true;
                }

        }

        private bool CheckIfNameExists()
        {
            DataTable dtUser = MainForm.Session.Facility.Settings.GetAllSettingsDataSet().Tables["HTUser"];
            for (int intLoop = 0; intLoop < dtUser.Rows.Count; intLoop++)
            {
                if (intLoop != this.HTCurrencyManager.Position)//must make sure we're not comparing the same row as the one being updated (in the case when a change occurred)
                    if (dtUser.Rows[intLoop]["username"].ToString() == CommonFunctions.Strip(this.txtUsername.Text))
                        return true;
            }
            return false;
        }

        //-----------------------------------------------------------------
        //	Perform actions
        //-----------------------------------------------------------------
        private void LoadUserForEdit()
        {
            HiTrack_4.BusinessLayer.HTUserDataSet ds;
            DataRow dr;
            Guid userID;

            ds = HTBLUsers[(Guid)((DataRowView)HTCurrencyManager.Current)["id"]];
            dr = ds.Tables[0].Rows[0];
            userID = new Guid(dr["id"].ToString());

            // The account counts as active only when the column holds exactly "Y".
            cbxActive.Checked = (dr["active"].ToString() == "Y");
            int row = 0;

            this.txtUsername.Text = dr["username"].ToString();

            // A null expiration becomes an unchecked picker showing today's date, which Save turns
            // back into DATE_NULL.
            if (dr["password_expiration_date"] == DBNull.Value)
            {
                this.dteExpiration.Date = DateTime.Today.Date;
                this.dteExpiration.Checked = false;
            }
            else
            {
                this.dteExpiration.Checked = true;
                this.dteExpiration.Date = (DateTime)dr["password_expiration_date"];
            }

            // load demographics data
            ctrlDemographics.LoadData(USE_MODE.HITRACK_USER);
            
            ctrlDemographics.ColorRequiredFields(CommonFunctions.getRequiredFields("Facility_Contact", MainForm.Session.Site.Id, MainForm.Session.Facility.Id, Guid.Empty, MainForm.Session.User.Id, null, ref MainForm.Session));
            ctrlDemographics.DeceasedEnabled = true;

            // reset facility DBCheckedListBox
            while (row < dbChkListBoxFacility.Items.Count)
            {
                dbChkListBoxFacility.SetItemChecked(row++, false);
            }

            // check only the user's facilities
            System.Data.DataSet dsUserFac = HTBLLogin.GetUserFacilities(ref userID);
            foreach (DataRow dr2 in dsUserFac.Tables[0].Rows)
            {
                row = dbChkListBoxFacility.IndexOfValue(dr2["related_party_name"].ToString()); // this is really looking for a DataRowView but can compare the values
                // IndexOfValue returns -1 for an assigned facility that is not in the list, for
                // example one hidden from a restricted Facility Administrator; such a facility is
                // skipped.
                if (row > -1)
                {
                    dbChkListBoxFacility.SetItemChecked(row, true);
                }
            }

            //get the user's group
            DataSet gdtUserGroup = HTBLUsers.GetGroupsForUser((Guid)((DataRowView)HTCurrencyManager.Current)["id"]);
            
            // The group comes from the grid row's group_id rather than from a fresh query.
            lckGroup.SelectedValue = ((DataRowView)HTCurrencyManager.Current)["group_id"];
            manager.StoreSettingsInMemory();
        }

        /// <summary>
        /// Returns true only when the user and group were written. On Add the password must first
        /// pass the same strength check as the live indicator, evaluated against the Windows user
        /// name, and must match the confirmation. The form is then validated and demographics are
        /// saved before any user or group call; if either step fails, the method returns false and
        /// writes nothing for the user or group. Database errors are caught, the wait cursor is
        /// hidden and a message is shown, and the method returns false.
        /// </summary>
        public bool Save()
        {
            try
            {
                if (action == Action.Add)
                {
                    // new password must be strong
                    if (!HiTrack_4.BusinessLayer.Common.IsPasswordStrong(txtPassword.Text, WindowsIdentity.GetCurrent().Name.ToString()))
                    {
                        MessageBox.Show("Unable to save: Password must be a strong password!", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
                        return false;
                    }

                    // new password must match the confirmed password
                    if (txtPassword.Text != txtPasswordConfirm.Text)
                    {
                        MessageBox.Show("Unable to save: Password and Confirm Password do not match!", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
                        return false;
                    }
                }

                Guid HTUserID = System.Guid.Empty;
                // DATE_NULL marks "no expiration" whenever the picker is unchecked.
                DateTime expDate = HiTrack_4.BusinessLayer.Common.DATE_NULL;
                if (this.dteExpiration.Checked)
                    expDate = this.dteExpiration.Date;

                bool userAndGroupSaved = false;
                if (ValidateUserFields())
                {
                    if (ctrlDemographics.Save())
                    {
                        if (action == Action.Add)
                        {
                            // The new user is created for MainForm.Session.Person.Id together with
                            // the checked facility ids, and is then added to the group chosen in
                            // lckGroup.
                            this.HTBLUsers.CreateUser(MainForm.Session.Person.Id, CommonFunctions.Strip(txtUsername.Text), CommonFunctions.Strip(txtPassword.Text), expDate, cbxActive.Checked, HTUserID, this.dbChkListBoxFacility.CheckedValues);
                            this.HTBLUsers.AddHTUserToUserGroup(MainForm.Session.Person.Id, new Guid(lckGroup.SelectedValue.ToString()));
                            manager.StoreSettingsInMemory();
                            userAndGroupSaved = true;
                            // Offered only on Add, only to a System Administrator, and only when a
                            // real facility group (not the Guid.Empty sentinel) is chosen. Yes
                            // grants access to every facility in that group on top of the
                            // facilities checked in the list.
                            if (!this.ddlFacilityGroup.SelectedValue.Equals(Guid.Empty) && MainForm.Session.User.AccessRights.Contains("System Administrator"))
                            {
                                System.Windows.Forms.DialogResult Result = System.Windows.Forms.DialogResult.No;
                                Result = MessageBox.Show("Allow access to every Facility in '" + this.ddlFacilityGroup.Text + "'?", "Facility Group Access", System.Windows.Forms.MessageBoxButtons.YesNo);
                                if (Result == System.Windows.Forms.DialogResult.Yes)
                                {
                                    Facility GroupFacilities = new Facility(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
                                    GroupFacilities.AssociateUserToFacilityGroup(MainForm.Session.Person.Id, (Guid)ddlFacilityGroup.SelectedValue);
                                    GroupFacilities = null;
                                }
                            }
                        }
                        else if (action == Action.Edit)
                        {
                            // On Edit the active flag and the user fields are written first,
                            // passing both the checked and the unchecked facility ids. The user is
                            // then removed from the group recorded in the grid row, if there is
                            // one, and added to the group chosen in lckGroup.
                            this.HTBLUsers.ChangeUserActivity((Guid)((DataRowView)HTCurrencyManager.Current)["id"], cbxActive.Checked);
                            this.HTBLUsers.EditUser((Guid)((DataRowView)HTCurrencyManager.Current)["id"], CommonFunctions.Strip(txtUsername.Text), expDate, MainForm.Session.User.Name.ToString(), this.dbChkListBoxFacility.CheckedValues, this.dbChkListBoxFacility.UnCheckedValues);
                            if (!(((DataRowView)HTCurrencyManager.Current)["group_id"] == System.DBNull.Value))
                                this.HTBLUsers.RemoveHTUserFromUserGroup(MainForm.Session.Person.Id, (Guid)((DataRowView)HTCurrencyManager.Current)["group_id"]);
                            this.HTBLUsers.AddHTUserToUserGroup(MainForm.Session.Person.Id, new Guid(lckGroup.SelectedValue.ToString()));
                            manager.StoreSettingsInMemory();
                            // Changes to the logged-in account do not reach the running session,
                            // so a warning asks the user to log in again.
                            if ((Guid)((DataRowView)HTCurrencyManager.Current)["id"] == MainForm.Session.User.Id)
                                MessageBox.Show("You've saved changes to the currently logged-in account.  You must log out and back in for these changes to take effect.", "HI*TRACK 4", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Warning);
                            userAndGroupSaved = true;
                            
                        }
                        // The force-change flag is applied only after a successful save, and the
                        // box is then cleared so it does not carry over to the next user.
                        if (userAndGroupSaved && chkForceNewPW.Checked)
                        {
                            HTBLUsers.ForceUserToChangePasswordNextTime(MainForm.Session.Person.Id);
                            chkForceNewPW.Checked = false;
                        }
                        return userAndGroupSaved;
                    }
                    else
                        return false;
                }
                else
                    return false;
            }
            catch (HiTrack_4.BusinessLayer.Exceptions.DBConcurrencyException ex)
            {
                MainForm.ShowUserWaitUI(false);
                MessageBox.Show("The changes you want to make to this group are cancelled because another user had modified this data. The new data will be retrieved.\n\n" + ex.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return false;
            }
            catch (Exception err)
            {
                MainForm.ShowUserWaitUI(false);
                System.Windows.Forms.MessageBox.Show(err.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return false;
            }
        } //end Save()


        /// <summary>
        /// Grid columns map to a table named "HTUser"; SetupColumnParameters must fill exactly the
        /// four slots allocated here.
        /// </summary>
        public void SetDataGridTableStyle()
        {
            string TableName = "HTUser";

            HiTrack_4_Win_PL.Common.DataGridNoActiveCellColumn[] Columns = new HiTrack_4_Win_PL.Common.DataGridNoActiveCellColumn[4];

            //fill up the columns with parameters 
            SetupColumnParameters(ref Columns);

            //build the data grid and set it up (template) with paramters 
            HiTrack_4_Win_PL.Common.CommonFunctions.ApplyDataGridTemplate(ref this.dataGridUsers, Columns, TableName);
            // to disable the column resize because header widths are rendered differently
            dataGridUsers.ContextMenu = new ContextMenu();
        }

        /// <summary>
        /// Every slot gets read-only, empty null text and centered alignment; indexes 0 to 3 also
        /// get a header, a mapping column and a width. An index above 3 lands in the default
        /// branch, shows a message and keeps only the common settings.
        /// </summary>
        private void SetupColumnParameters(ref HiTrack_4_Win_PL.Common.DataGridNoActiveCellColumn[] MyColumns)
        {

            for (int i = 0; i < MyColumns.Length; i++)
            {
                MyColumns[i] = new HiTrack_4_Win_PL.Common.DataGridNoActiveCellColumn();
                //set all the common properties here
                MyColumns[i].ReadOnly = true;
                MyColumns[i].NullText = "";
                //set all the manual properites here
                switch (i)
                {
                    case 0:
                        //User column
                        MyColumns[i].HeaderText = "Username";
                        MyColumns[i].MappingName = "username";
                        MyColumns[i].Width = 150;
                        break;
                    case 1:
                        //Group column
                        MyColumns[i].HeaderText = "Group";
                        MyColumns[i].MappingName = "group";
                        MyColumns[i].Width = 150;
                        break;
                    case 2:
                        //Expiration date column
                        MyColumns[i].HeaderText = "Expiration date";
                        MyColumns[i].MappingName = "password_expiration_date";
                        MyColumns[i].Width = 120;
                        break;
                    case 3:
                        //Active column
                        MyColumns[i].HeaderText = "Active";
                        MyColumns[i].MappingName = "active";
                        MyColumns[i].Width = 60;
                        break;
                    default:
                        MessageBox.Show("More columns passed to function than was expected!", "UserCtl.cs - SetupColumnParameters()");
                        break;
                } //end switch (get column specific settings)
                MyColumns[i].Alignment = HorizontalAlignment.Center;
            }//end for each column
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                if (components != null)
                {
                    components.Dispose();
                }
            }
            base.Dispose(disposing);
        }

       

        /// <summary>
        /// Reached from the Edit button, from a double-click on the grid and from the Return key.
        /// It assumes the grid has a current row. Session.Person.Id is set to the selected user's
        /// id before LoadUserForEdit so that demographics load that person.
        /// </summary>
        private void EditButtonClicked()
        {
            MainForm.ShowUserWaitUI(true);
            action = Action.Edit;
            MainForm.Session.Person.Id = (Guid)((DataRowView)HTCurrencyManager.Current)["id"];
            pnlUserGrid.Visible = false;

            pnlUserInfo.Visible = true;
            btnFind.Visible = false; //Do not show the Find Users button when editing
            pnlUserInfo.Top = 3;
            pnlUserInfo.Left = 3;
            // Password entry and the facility-group shortcut apply only to Add, so both are hidden
            // while editing.
            pnlPasswordEntry.Visible = false;
            ddlFacilityGroup.Visible = lblFacilityGroup.Visible = false;
            

            LoadUserForEdit();
            MainForm.ShowUserWaitUI(false);
            manager.StoreSettingsInMemory();
            this.pnlUserInfo.Focus();
        }

        /// <summary>
        /// Designer layout. Initialize later resizes the profile and demographics group boxes and
        /// adds the facility list and the demographics control at runtime. The change-password and
        /// user-info panels start hidden, and Edit, Delete and Change Password start disabled until
        /// PopulateUserGrid finds rows.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(UsersCtl));
            this.btnAdd = new System.Windows.Forms.Button();
            this.btnEdit = new System.Windows.Forms.Button();
            this.btnChgPwd = new System.Windows.Forms.Button();
            this.btnDelete = new System.Windows.Forms.Button();
            this.dataGridUsers = new System.Windows.Forms.DataGrid();
            this.pnlUserGrid = new System.Windows.Forms.Panel();
            this.pnlPasswordExpiration = new System.Windows.Forms.GroupBox();
            this.chkLockAccountsAfter = new System.Windows.Forms.CheckBox();
            this.btnForceResetAll = new System.Windows.Forms.Button();
            this.btnSavePasswordExpiration = new System.Windows.Forms.Button();
            this.label5 = new System.Windows.Forms.Label();
            this.label4 = new System.Windows.Forms.Label();
            this.numUpDownPasswordExpireDays = new System.Windows.Forms.NumericUpDown();
            this.pnlChgPwd = new System.Windows.Forms.Panel();
            this.HTChangePassword = new HiTrack_4_Win_PL.Controls.ChangePassword();
            this.pnlGridButtons = new System.Windows.Forms.Panel();
            this.lblExpirationDate = new System.Windows.Forms.Label();
            this.txtUsername = new System.Windows.Forms.TextBox();
            this.lblUsername = new System.Windows.Forms.Label();
            this.btnCancel = new System.Windows.Forms.Button();
            this.btnSave = new System.Windows.Forms.Button();
            this.pnlUserInfo = new System.Windows.Forms.Panel();
            this.btnFind = new System.Windows.Forms.Button();
            this.pnlAddButtons = new System.Windows.Forms.Panel();
            this.chkForceNewPW = new System.Windows.Forms.CheckBox();
            this.grpBoxDemographics = new System.Windows.Forms.GroupBox();
            this.grpBoxProfile = new System.Windows.Forms.GroupBox();
            this.lblFacilityGroup = new System.Windows.Forms.Label();
            this.pnlPasswordEntry = new System.Windows.Forms.Panel();
            this.pbxHelpIcon = new System.Windows.Forms.PictureBox();
            this.lblPasswordStrength = new System.Windows.Forms.Label();
            this.label7 = new System.Windows.Forms.Label();
            this.label6 = new System.Windows.Forms.Label();
            this.txtPasswordConfirm = new System.Windows.Forms.TextBox();
            this.lblPassword = new System.Windows.Forms.Label();
            this.txtPassword = new System.Windows.Forms.TextBox();
            this.ddlFacilityGroup = new System.Windows.Forms.ComboBox();
            this.dteExpiration = new HTCalendar();
            this.lckGroup = new LockableDDL();
            this.label3 = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.cbxActive = new System.Windows.Forms.CheckBox();
            this.label1 = new System.Windows.Forms.Label();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridUsers)).BeginInit();
            this.pnlUserGrid.SuspendLayout();
            this.pnlPasswordExpiration.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.numUpDownPasswordExpireDays)).BeginInit();
            this.pnlChgPwd.SuspendLayout();
            this.pnlGridButtons.SuspendLayout();
            this.pnlUserInfo.SuspendLayout();
            this.pnlAddButtons.SuspendLayout();
            this.grpBoxProfile.SuspendLayout();
            this.pnlPasswordEntry.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.pbxHelpIcon)).BeginInit();
            this.SuspendLayout();
            // 
            // btnAdd
            // 
            this.btnAdd.Location = new System.Drawing.Point(0, 8);
            this.btnAdd.Name = "btnAdd";
            this.btnAdd.Size = new System.Drawing.Size(56, 23);
            this.btnAdd.TabIndex = 0;
            this.btnAdd.Text = "Add";
            this.btnAdd.Click += new System.EventHandler(this.btnAdd_Click);
            // 
            // btnEdit
            // 
            this.btnEdit.Enabled = false;
            this.btnEdit.Location = new System.Drawing.Point(80, 8);
            this.btnEdit.Name = "btnEdit";
            this.btnEdit.Size = new System.Drawing.Size(56, 23);
            this.btnEdit.TabIndex = 1;
            this.btnEdit.Text = "Edit";
            this.btnEdit.Click += new System.EventHandler(this.btnEdit_Click);
            // 
            // btnChgPwd
            // 
            this.btnChgPwd.Enabled = false;
            this.btnChgPwd.Location = new System.Drawing.Point(383, 8);
            this.btnChgPwd.Name = "btnChgPwd";
            this.btnChgPwd.Size = new System.Drawing.Size(112, 23);
            this.btnChgPwd.TabIndex = 3;
            this.btnChgPwd.Text = "Change Password";
            this.btnChgPwd.Click += new System.EventHandler(this.btnChgPwd_Click);
            // 
            // btnDelete
            // 
            this.btnDelete.Enabled = false;
            this.btnDelete.Location = new System.Drawing.Point(160, 8);
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.Size = new System.Drawing.Size(56, 23);
            this.btnDelete.TabIndex = 2;
            this.btnDelete.Text = "Delete";
            this.btnDelete.Click += new System.EventHandler(this.btnDelete_Click);
            // 
            // dataGridUsers
            // 
            this.dataGridUsers.CaptionText = "Users";
            this.dataGridUsers.DataMember = "";
            this.dataGridUsers.HeaderForeColor = System.Drawing.SystemColors.ControlText;
            this.dataGridUsers.Location = new System.Drawing.Point(8, 8);
            this.dataGridUsers.Name = "dataGridUsers";
            this.dataGridUsers.Size = new System.Drawing.Size(496, 264);
            this.dataGridUsers.TabIndex = 4;
            this.dataGridUsers.Tag = "";
            this.dataGridUsers.KeyDown += new System.Windows.Forms.KeyEventHandler(this.dataGridUsers_KeyDown);
            // 
            // pnlUserGrid
            // 
            this.pnlUserGrid.Controls.Add(this.pnlPasswordExpiration);
            this.pnlUserGrid.Controls.Add(this.pnlChgPwd);
            this.pnlUserGrid.Controls.Add(this.pnlGridButtons);
            this.pnlUserGrid.Controls.Add(this.dataGridUsers);
            this.pnlUserGrid.Dock = System.Windows.Forms.DockStyle.Fill;
            this.pnlUserGrid.Location = new System.Drawing.Point(0, 0);
            this.pnlUserGrid.Name = "pnlUserGrid";
            this.pnlUserGrid.Size = new System.Drawing.Size(1213, 919);
            this.pnlUserGrid.TabIndex = 0;
            // 
            // pnlPasswordExpiration
            // 
            this.pnlPasswordExpiration.Controls.Add(this.chkLockAccountsAfter);
            this.pnlPasswordExpiration.Controls.Add(this.btnForceResetAll);
            this.pnlPasswordExpiration.Controls.Add(this.btnSavePasswordExpiration);
            this.pnlPasswordExpiration.Controls.Add(this.label5);
            this.pnlPasswordExpiration.Controls.Add(this.label4);
            this.pnlPasswordExpiration.Controls.Add(this.numUpDownPasswordExpireDays);
            this.pnlPasswordExpiration.Location = new System.Drawing.Point(8, 334);
            this.pnlPasswordExpiration.Name = "pnlPasswordExpiration";
            this.pnlPasswordExpiration.Size = new System.Drawing.Size(536, 112);
            this.pnlPasswordExpiration.TabIndex = 8;
            this.pnlPasswordExpiration.TabStop = false;
            this.pnlPasswordExpiration.Text = "Password Expiration && Lockout";
            this.pnlPasswordExpiration.Enter += new System.EventHandler(this.pnlPasswordExpiration_Enter);
            this.pnlPasswordExpiration.Leave += new System.EventHandler(this.pnlPasswordExpiration_Leave);
            // 
            // chkLockAccountsAfter
            // 
            this.chkLockAccountsAfter.AutoSize = true;
            this.chkLockAccountsAfter.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkLockAccountsAfter.Location = new System.Drawing.Point(6, 80);
            this.chkLockAccountsAfter.Name = "chkLockAccountsAfter";
            this.chkLockAccountsAfter.Size = new System.Drawing.Size(333, 17);
            this.chkLockAccountsAfter.TabIndex = 17;
            this.chkLockAccountsAfter.Text = "Lock user accounts after three failed sign in attempts.";
            this.chkLockAccountsAfter.UseVisualStyleBackColor = true;
            // 
            // btnForceResetAll
            // 
            this.btnForceResetAll.Location = new System.Drawing.Point(333, 16);
            this.btnForceResetAll.Name = "btnForceResetAll";
            this.btnForceResetAll.Size = new System.Drawing.Size(146, 25);
            this.btnForceResetAll.TabIndex = 16;
            this.btnForceResetAll.Text = "Expire All Passwords Now";
            // 
            // btnSavePasswordExpiration
            // 
            this.btnSavePasswordExpiration.Location = new System.Drawing.Point(419, 80);
            this.btnSavePasswordExpiration.Name = "btnSavePasswordExpiration";
            this.btnSavePasswordExpiration.Size = new System.Drawing.Size(60, 23);
            this.btnSavePasswordExpiration.TabIndex = 1;
            this.btnSavePasswordExpiration.Text = "Save";
            this.btnSavePasswordExpiration.Click += new System.EventHandler(this.btnSavePasswordExpiration_Click);
            // 
            // label5
            // 
            this.label5.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label5.Location = new System.Drawing.Point(31, 44);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(377, 30);
            this.label5.TabIndex = 15;
            this.label5.Text = "Users will be required to change their password after the set number of days. Pas" +
                "swords will never expire if the setting is 0.";
            // 
            // label4
            // 
            this.label4.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label4.ForeColor = System.Drawing.Color.Black;
            this.label4.Location = new System.Drawing.Point(6, 20);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(177, 16);
            this.label4.TabIndex = 14;
            this.label4.Text = "Password Expiration Days:";
            // 
            // numUpDownPasswordExpireDays
            // 
            this.numUpDownPasswordExpireDays.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.numUpDownPasswordExpireDays.Location = new System.Drawing.Point(188, 16);
            this.numUpDownPasswordExpireDays.Name = "numUpDownPasswordExpireDays";
            this.numUpDownPasswordExpireDays.Size = new System.Drawing.Size(53, 22);
            this.numUpDownPasswordExpireDays.TabIndex = 0;
            // 
            // pnlChgPwd
            // 
            this.pnlChgPwd.Controls.Add(this.HTChangePassword);
            this.pnlChgPwd.Location = new System.Drawing.Point(510, 0);
            this.pnlChgPwd.Name = "pnlChgPwd";
            this.pnlChgPwd.Size = new System.Drawing.Size(390, 390);
            this.pnlChgPwd.TabIndex = 6;
            this.pnlChgPwd.Visible = false;
            // 
            // HTChangePassword
            // 
            this.HTChangePassword.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(241)))), ((int)(((byte)(225)))));
            this.HTChangePassword.Dock = System.Windows.Forms.DockStyle.Fill;
            this.HTChangePassword.Location = new System.Drawing.Point(0, 0);
            this.HTChangePassword.Name = "HTChangePassword";
            this.HTChangePassword.Size = new System.Drawing.Size(390, 390);
            this.HTChangePassword.TabIndex = 0;
            // 
            // pnlGridButtons
            // 
            this.pnlGridButtons.Controls.Add(this.btnAdd);
            this.pnlGridButtons.Controls.Add(this.btnEdit);
            this.pnlGridButtons.Controls.Add(this.btnDelete);
            this.pnlGridButtons.Controls.Add(this.btnChgPwd);
            this.pnlGridButtons.Location = new System.Drawing.Point(8, 288);
            this.pnlGridButtons.Name = "pnlGridButtons";
            this.pnlGridButtons.Size = new System.Drawing.Size(536, 40);
            this.pnlGridButtons.TabIndex = 7;
            // 
            // lblExpirationDate
            // 
            this.lblExpirationDate.AutoSize = true;
            this.lblExpirationDate.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblExpirationDate.ForeColor = System.Drawing.Color.Black;
            this.lblExpirationDate.Location = new System.Drawing.Point(23, 151);
            this.lblExpirationDate.Name = "lblExpirationDate";
            this.lblExpirationDate.Size = new System.Drawing.Size(114, 16);
            this.lblExpirationDate.TabIndex = 4;
            this.lblExpirationDate.Text = "Account Expires:";
            // 
            // txtUsername
            // 
            this.txtUsername.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtUsername.Location = new System.Drawing.Point(140, 15);
            this.txtUsername.MaxLength = 20;
            this.txtUsername.Name = "txtUsername";
            this.txtUsername.Size = new System.Drawing.Size(121, 22);
            this.txtUsername.TabIndex = 0;
            this.txtUsername.WordWrap = false;
            // 
            // lblUsername
            // 
            this.lblUsername.AutoSize = true;
            this.lblUsername.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblUsername.ForeColor = System.Drawing.Color.Black;
            this.lblUsername.Location = new System.Drawing.Point(61, 18);
            this.lblUsername.Name = "lblUsername";
            this.lblUsername.Size = new System.Drawing.Size(76, 16);
            this.lblUsername.TabIndex = 0;
            this.lblUsername.Text = "Username:";
            // 
            // btnCancel
            // 
            this.btnCancel.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.btnCancel.Location = new System.Drawing.Point(545, 5);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(75, 23);
            this.btnCancel.TabIndex = 1;
            this.btnCancel.Text = "Cancel";
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnSave
            // 
            this.btnSave.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.btnSave.Location = new System.Drawing.Point(464, 5);
            this.btnSave.Name = "btnSave";
            this.btnSave.Size = new System.Drawing.Size(75, 23);
            this.btnSave.TabIndex = 0;
            this.btnSave.Text = "Save";
            this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
            // 
            // pnlUserInfo
            // 
            this.pnlUserInfo.Controls.Add(this.btnFind);
            this.pnlUserInfo.Controls.Add(this.pnlAddButtons);
            this.pnlUserInfo.Controls.Add(this.grpBoxDemographics);
            this.pnlUserInfo.Controls.Add(this.grpBoxProfile);
            this.pnlUserInfo.Location = new System.Drawing.Point(8, 454);
            this.pnlUserInfo.Name = "pnlUserInfo";
            this.pnlUserInfo.Size = new System.Drawing.Size(640, 462);
            this.pnlUserInfo.TabIndex = 8;
            this.pnlUserInfo.Visible = false;
            this.pnlUserInfo.Enter += new System.EventHandler(this.pnlUserInfo_Enter);
            this.pnlUserInfo.Leave += new System.EventHandler(this.pnlUserInfo_Leave);
            // 
            // btnFind
            // 
            this.btnFind.Location = new System.Drawing.Point(630, 510);
            this.btnFind.Name = "btnFind";
            this.btnFind.Size = new System.Drawing.Size(74, 22);
            this.btnFind.TabIndex = 8;
            this.btnFind.Text = "Find";
            this.btnFind.UseVisualStyleBackColor = true;
            this.btnFind.Visible = false;
            this.btnFind.Click += new System.EventHandler(this.btnFind_Click);
            // 
            // pnlAddButtons
            // 
            this.pnlAddButtons.Controls.Add(this.chkForceNewPW);
            this.pnlAddButtons.Controls.Add(this.btnSave);
            this.pnlAddButtons.Controls.Add(this.btnCancel);
            this.pnlAddButtons.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.pnlAddButtons.Location = new System.Drawing.Point(0, 422);
            this.pnlAddButtons.Name = "pnlAddButtons";
            this.pnlAddButtons.Size = new System.Drawing.Size(640, 40);
            this.pnlAddButtons.TabIndex = 4;
            // 
            // chkForceNewPW
            // 
            this.chkForceNewPW.AutoSize = true;
            this.chkForceNewPW.Location = new System.Drawing.Point(17, 11);
            this.chkForceNewPW.Name = "chkForceNewPW";
            this.chkForceNewPW.Size = new System.Drawing.Size(255, 17);
            this.chkForceNewPW.TabIndex = 2;
            this.chkForceNewPW.Text = "Require User to Change Password at Next Login";
            this.chkForceNewPW.UseVisualStyleBackColor = true;
            // 
            // grpBoxDemographics
            // 
            this.grpBoxDemographics.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            this.grpBoxDemographics.ForeColor = System.Drawing.Color.Black;
            this.grpBoxDemographics.Location = new System.Drawing.Point(10, 301);
            this.grpBoxDemographics.Name = "grpBoxDemographics";
            this.grpBoxDemographics.Size = new System.Drawing.Size(610, 120);
            this.grpBoxDemographics.TabIndex = 1;
            this.grpBoxDemographics.TabStop = false;
            this.grpBoxDemographics.Text = " Demographics";
            // 
            // grpBoxProfile
            // 
            this.grpBoxProfile.Controls.Add(this.lblFacilityGroup);
            this.grpBoxProfile.Controls.Add(this.pnlPasswordEntry);
            this.grpBoxProfile.Controls.Add(this.ddlFacilityGroup);
            this.grpBoxProfile.Controls.Add(this.dteExpiration);
            this.grpBoxProfile.Controls.Add(this.lckGroup);
            this.grpBoxProfile.Controls.Add(this.label3);
            this.grpBoxProfile.Controls.Add(this.label2);
            this.grpBoxProfile.Controls.Add(this.cbxActive);
            this.grpBoxProfile.Controls.Add(this.label1);
            this.grpBoxProfile.Controls.Add(this.txtUsername);
            this.grpBoxProfile.Controls.Add(this.lblUsername);
            this.grpBoxProfile.Controls.Add(this.lblExpirationDate);
            this.grpBoxProfile.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            this.grpBoxProfile.ForeColor = System.Drawing.Color.Black;
            this.grpBoxProfile.Location = new System.Drawing.Point(8, 8);
            this.grpBoxProfile.Name = "grpBoxProfile";
            this.grpBoxProfile.Size = new System.Drawing.Size(612, 287);
            this.grpBoxProfile.TabIndex = 0;
            this.grpBoxProfile.TabStop = false;
            this.grpBoxProfile.Text = " Profile";
            // 
            // lblFacilityGroup
            // 
            this.lblFacilityGroup.AutoSize = true;
            this.lblFacilityGroup.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblFacilityGroup.ForeColor = System.Drawing.Color.Black;
            this.lblFacilityGroup.Location = new System.Drawing.Point(283, 225);
            this.lblFacilityGroup.Name = "lblFacilityGroup";
            this.lblFacilityGroup.Size = new System.Drawing.Size(101, 16);
            this.lblFacilityGroup.TabIndex = 20;
            this.lblFacilityGroup.Text = "Facility Group:";
            // 
            // pnlPasswordEntry
            // 
            this.pnlPasswordEntry.Controls.Add(this.pbxHelpIcon);
            this.pnlPasswordEntry.Controls.Add(this.lblPasswordStrength);
            this.pnlPasswordEntry.Controls.Add(this.label7);
            this.pnlPasswordEntry.Controls.Add(this.label6);
            this.pnlPasswordEntry.Controls.Add(this.txtPasswordConfirm);
            this.pnlPasswordEntry.Controls.Add(this.lblPassword);
            this.pnlPasswordEntry.Controls.Add(this.txtPassword);
            this.pnlPasswordEntry.Location = new System.Drawing.Point(6, 43);
            this.pnlPasswordEntry.Name = "pnlPasswordEntry";
            this.pnlPasswordEntry.Size = new System.Drawing.Size(266, 91);
            this.pnlPasswordEntry.TabIndex = 1;
            // 
            // pbxHelpIcon
            // 
            this.pbxHelpIcon.Cursor = System.Windows.Forms.Cursors.Hand;
            this.pbxHelpIcon.Location = new System.Drawing.Point(236, 64);
            this.pbxHelpIcon.Name = "pbxHelpIcon";
            this.pbxHelpIcon.Size = new System.Drawing.Size(19, 23);
            this.pbxHelpIcon.TabIndex = 25;
            this.pbxHelpIcon.TabStop = false;
            this.pbxHelpIcon.Click += new System.EventHandler(this.pbxHelpIcon_Click);
            // 
            // lblPasswordStrength
            // 
            this.lblPasswordStrength.AutoSize = true;
            this.lblPasswordStrength.BackColor = System.Drawing.Color.Red;
            this.lblPasswordStrength.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblPasswordStrength.ForeColor = System.Drawing.Color.Black;
            this.lblPasswordStrength.Location = new System.Drawing.Point(135, 62);
            this.lblPasswordStrength.Name = "lblPasswordStrength";
            this.lblPasswordStrength.Size = new System.Drawing.Size(44, 16);
            this.lblPasswordStrength.TabIndex = 5;
            this.lblPasswordStrength.Text = "Weak";
            this.lblPasswordStrength.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // label7
            // 
            this.label7.AutoSize = true;
            this.label7.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label7.ForeColor = System.Drawing.Color.Black;
            this.label7.Location = new System.Drawing.Point(0, 64);
            this.label7.Name = "label7";
            this.label7.Size = new System.Drawing.Size(131, 16);
            this.label7.TabIndex = 23;
            this.label7.Text = "Password Strength:";
            // 
            // label6
            // 
            this.label6.AutoSize = true;
            this.label6.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label6.ForeColor = System.Drawing.Color.Black;
            this.label6.Location = new System.Drawing.Point(4, 34);
            this.label6.Name = "label6";
            this.label6.Size = new System.Drawing.Size(127, 16);
            this.label6.TabIndex = 22;
            this.label6.Text = "Confirm Password:";
            // 
            // txtPasswordConfirm
            // 
            this.txtPasswordConfirm.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtPasswordConfirm.Location = new System.Drawing.Point(134, 31);
            this.txtPasswordConfirm.MaxLength = 128;
            this.txtPasswordConfirm.Name = "txtPasswordConfirm";
            this.txtPasswordConfirm.PasswordChar = '*';
            this.txtPasswordConfirm.Size = new System.Drawing.Size(121, 22);
            this.txtPasswordConfirm.TabIndex = 1;
            this.txtPasswordConfirm.WordWrap = false;
            // 
            // lblPassword
            // 
            this.lblPassword.AutoSize = true;
            this.lblPassword.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblPassword.ForeColor = System.Drawing.Color.Black;
            this.lblPassword.Location = new System.Drawing.Point(58, 6);
            this.lblPassword.Name = "lblPassword";
            this.lblPassword.Size = new System.Drawing.Size(73, 16);
            this.lblPassword.TabIndex = 21;
            this.lblPassword.Text = "Password:";
            // 
            // txtPassword
            // 
            this.txtPassword.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtPassword.Location = new System.Drawing.Point(134, 3);
            this.txtPassword.MaxLength = 128;
            this.txtPassword.Name = "txtPassword";
            this.txtPassword.PasswordChar = '*';
            this.txtPassword.Size = new System.Drawing.Size(121, 22);
            this.txtPassword.TabIndex = 0;
            this.txtPassword.WordWrap = false;
            this.txtPassword.TextChanged += new System.EventHandler(this.txtPassword_TextChanged);
            // 
            // ddlFacilityGroup
            // 
            this.ddlFacilityGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlFacilityGroup.Font = new System.Drawing.Font("Arial", 10F);
            this.ddlFacilityGroup.Location = new System.Drawing.Point(386, 222);
            this.ddlFacilityGroup.Name = "ddlFacilityGroup";
            this.ddlFacilityGroup.Size = new System.Drawing.Size(220, 24);
            this.ddlFacilityGroup.TabIndex = 5;
            // 
            // dteExpiration
            // 
            this.dteExpiration.Checked = false;
            this.dteExpiration.Date = new System.DateTime(1900, 1, 1, 0, 0, 0, 0);
            this.dteExpiration.Location = new System.Drawing.Point(140, 150);
            this.dteExpiration.MaxDate = new System.DateTime(2999, 12, 31, 0, 0, 0, 0);
            this.dteExpiration.MinDate = new System.DateTime(1970, 1, 1, 0, 0, 0, 0);
            this.dteExpiration.MustEnterDate = false;
            this.dteExpiration.Name = "dteExpiration";
            this.dteExpiration.Size = new System.Drawing.Size(108, 24);
            this.dteExpiration.TabIndex = 2;
            // 
            // lckGroup
            // 
            this.lckGroup.DisplayMember = "";
            this.lckGroup.Location = new System.Drawing.Point(85, 222);
            this.lckGroup.LockedText = "Value Unavailable";
            this.lckGroup.LockedValue = null;
            this.lckGroup.LockingAvailable = true;
            this.lckGroup.LockMessage = "";
            this.lckGroup.Name = "lckGroup";
            this.lckGroup.SelectedIndex = 0;
            this.lckGroup.SelectedText = "Value Unavailable";
            this.lckGroup.SelectedValue = null;
            this.lckGroup.Size = new System.Drawing.Size(176, 24);
            this.lckGroup.TabIndex = 4;
            this.lckGroup.UnlockMessage = "";
            this.lckGroup.ValueMember = "";
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label3.ForeColor = System.Drawing.Color.Black;
            this.label3.Location = new System.Drawing.Point(283, 18);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(105, 16);
            this.label3.TabIndex = 10;
            this.label3.Text = "Facility Access:";
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label2.ForeColor = System.Drawing.Color.Black;
            this.label2.Location = new System.Drawing.Point(2, 225);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(83, 16);
            this.label2.TabIndex = 8;
            this.label2.Text = "User Group:";
            // 
            // cbxActive
            // 
            this.cbxActive.Location = new System.Drawing.Point(140, 179);
            this.cbxActive.Name = "cbxActive";
            this.cbxActive.Size = new System.Drawing.Size(16, 24);
            this.cbxActive.TabIndex = 3;
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label1.ForeColor = System.Drawing.Color.Black;
            this.label1.Location = new System.Drawing.Point(30, 181);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(106, 16);
            this.label1.TabIndex = 6;
            this.label1.Text = "Account Active:";
            // 
            // UsersCtl
            // 
            this.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(241)))), ((int)(((byte)(225)))));
            this.Controls.Add(this.pnlUserInfo);
            this.Controls.Add(this.pnlUserGrid);
            this.Name = "UsersCtl";
            this.Size = new System.Drawing.Size(1213, 919);
            this.Resize += new System.EventHandler(this.UsersCtl_Resize);
            ((System.ComponentModel.ISupportInitialize)(this.dataGridUsers)).EndInit();
            this.pnlUserGrid.ResumeLayout(false);
            this.pnlPasswordExpiration.ResumeLayout(false);
            this.pnlPasswordExpiration.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.numUpDownPasswordExpireDays)).EndInit();
            this.pnlChgPwd.ResumeLayout(false);
            this.pnlGridButtons.ResumeLayout(false);
            this.pnlUserInfo.ResumeLayout(false);
            this.pnlAddButtons.ResumeLayout(false);
            this.pnlAddButtons.PerformLayout();
            this.grpBoxProfile.ResumeLayout(false);
            this.grpBoxProfile.PerformLayout();
            this.pnlPasswordEntry.ResumeLayout(false);
            this.pnlPasswordEntry.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.pbxHelpIcon)).EndInit();
            this.ResumeLayout(false);

        }

        private void UsersGridHandler(object sender, MouseEventArgs e)
        {
        }

        /// <summary>
        /// Closes any open change-password panel when the grid selection moves, and points
        /// Session.Person.Id at the newly selected user.
        /// </summary>
        private void UsersGridHandler(object sender, System.EventArgs e)
        {
            pnlChgPwd.Visible = false;
            MainForm.Session.Person.Id = (Guid)((DataRowView)HTCurrencyManager.Current)["id"];
        }

        //-----------------------------------------------------------------
        //	Button Actions
        //-----------------------------------------------------------------
        private void btnAdd_Click(object sender, System.EventArgs e)
        {
            // Person.Id is set to Guid.Empty before InitializeAddScreen, so the demographics
            // control starts as a new person; the Find button can later switch it to an existing
            // person.
            MainForm.ShowUserWaitUI(true);

            MainForm.Session.Person.Id = System.Guid.Empty;
            action = Action.Add;

            InitializeAddScreen();
            pnlUserGrid.Visible = false;
            pnlUserInfo.Visible = true;
            pnlUserInfo.Top = 3;
            pnlUserInfo.Left = 3;
            btnFind.Visible = true; //Show the Find Users button only when Adding users
            MainForm.ShowUserWaitUI(false);
            this.pnlUserInfo.Focus();
        }

        private void btnCancel_Click(object sender, System.EventArgs e)
        {
            CancelClick();
        }


        /// <summary>
        /// Stacks the grid, the button panel and the expiration box vertically and makes the
        /// add/edit panel fill the control. Grid height is the client height minus both panels and
        /// a 10-pixel margin: with a client height of 919, buttons of 40 and an expiration box of
        /// 112, the grid is 757 high.
        /// </summary>
        private void UsersCtl_Resize(object sender, System.EventArgs e)
        {
            this.dataGridUsers.Height = ClientRectangle.Height - this.pnlGridButtons.Height - this.pnlPasswordExpiration.Height - 10;
            this.dataGridUsers.Width = 510;
            this.pnlGridButtons.Location = new Point(this.dataGridUsers.Location.X, this.dataGridUsers.Location.Y + this.dataGridUsers.Height);
            this.pnlGridButtons.Width = ClientRectangle.Width - 13;
            this.pnlPasswordExpiration.Location = new Point(this.pnlGridButtons.Location.X, this.pnlGridButtons.Location.Y + this.pnlGridButtons.Height);
            this.pnlPasswordExpiration.Width = this.dataGridUsers.Width;
            this.pnlUserInfo.Width = ClientRectangle.Width;
            this.pnlUserInfo.Height = ClientRectangle.Height;

        }

        private void btnSave_Click(object sender, System.EventArgs e)
        {
            if (Save())
                RefreshAfterSaving();
        }

        /// <summary>
        /// The settings cache is reloaded before PopulateUserGrid because the grid copies its
        /// HTUser table from that cache. The stored manager state and the action are then reset, so
        /// ValidateSelf has nothing pending to prompt about.
        /// </summary>
        private void RefreshAfterSaving()
        {
            HTBLSettings.LoadData();
            MainForm.Session.Facility.Settings = HTBLSettings;

            pnlUserInfo.Visible = false;
            pnlUserGrid.Visible = true;
            pnlChgPwd.Visible = false;
            btnFind.Visible = false;
            PopulateUserGrid();

            MainForm.ShowUserWaitUI(false);
            manager.StoreSettingsInMemory();
            action = UsersCtl.Action.SystemWideUserSettings;
        }

        private void btnEdit_Click(object sender, System.EventArgs e)
        {
            EditButtonClicked();
        }
        //-----------------------------------------------------------------------


        private void btnChgPwd_Click(object sender, System.EventArgs e)
        {
            // The change-password panel moves to the top-left corner over the hidden grid and is
            // set up for the selected row's username and id, using this control's UserMaintainence
            // object.
            action = Action.ChangePassword;
            pnlChgPwd.Visible = true;
            this.ShowGridUI(false);
            pnlChgPwd.Location = new Point(8, 8);
            HTChangePassword.Initialize(ref HTBLUsers, ((DataRowView)HTCurrencyManager.Current)["username"].ToString(), (Guid)((DataRowView)HTCurrencyManager.Current)["id"], true);
            manager.StoreSettingsInMemory();
            HTChangePassword.Focus();
        }

        private void ShowGridUI(bool show)
        {
            pnlPasswordExpiration.Visible = show;
            dataGridUsers.Visible = show;
            pnlGridButtons.Visible = show;
        }

        private void btnCancelChgPwd_Click(object sender, System.EventArgs e)
        {
            pnlChgPwd.Visible = false;
            this.ShowGridUI(true);
            manager.StoreSettingsInMemory();
        }


        //-----------------------------------------------------------------
        //	Delete a User
        //-----------------------------------------------------------------
        private void btnDelete_Click(object sender, System.EventArgs e)
        {
            // Deleting the logged-in user is refused. Otherwise, after confirmation, the user is
            // deleted, the settings cache is reloaded and the grid is rebuilt.
            action = Action.Delete;
            this.pnlChgPwd.Visible = false;
            int currentUserPosition = HTCurrencyManager.Position;
            Guid userToDelete = (Guid)((DataRowView)HTCurrencyManager.Current)["id"];

            if (userToDelete.Equals(MainForm.Session.User.Id))
            {
                MessageBox.Show("You may not delete the user for which you are currently logged in.");
                return;
            }
            if (System.Windows.Forms.MessageBox.Show("Are you sure that you want to permanently remove the user '" + (string)((DataRowView)HTCurrencyManager.Current)["username"] + "'?", "HI*TRACK 4", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) == System.Windows.Forms.DialogResult.Yes)
            {
                //then delete user
                HTBLUsers.DeleteUser(userToDelete);
                HTBLSettings.LoadData();
                MainForm.Session.Facility.Settings = HTBLSettings;

                PopulateUserGrid();

                // reset position of current row after deletion

                if (!(currentUserPosition < this.HTCurrencyManager.Count))
                    this.HTCurrencyManager.Position = 0;
                else
                    this.HTCurrencyManager.Position = currentUserPosition;


                manager.StoreSettingsInMemory();
            }
        }

        /// <summary>
        /// Public so that a host can leave the add, edit or change-password screens; it shows the
        /// grid again without saving anything.
        /// </summary>
        public void CancelClick()
        {
            pnlUserGrid.Visible = true;
            pnlUserInfo.Visible = false;
            pnlChgPwd.Visible = false;
            btnFind.Visible = false;
            action = UsersCtl.Action.SystemWideUserSettings;
            manager.StoreSettingsInMemory();
        }

        private void dataGridUsers_DoubleClick(object sender, System.EventArgs e)
        {
            EditButtonClicked();
        }

        /// <summary>
        /// Opens a modal Find Person dialog tied by reference to the demographics first- and
        /// last-name boxes. If a person is chosen, that person becomes Session.Person.Id,
        /// demographics are reloaded, and the facility list is re-checked from that person's
        /// assignments in the same way as LoadUserForEdit.
        /// </summary>
        private void btnFind_Click(object sender, System.EventArgs e)
        {
            MainForm.ShowUserWaitUI(true);
            System.Windows.Forms.Form MyForm = new System.Windows.Forms.Form();
            bool AnswerForcedByApplicationLogic = false;
            System.Windows.Forms.TextBox tbxFirstName = ctrlDemographics.txtConNameFirst;
            System.Windows.Forms.TextBox tbxLastName = ctrlDemographics.txtConNameLast;
            FindPerson = new FindPersonCtl(ref tbxLastName, ref tbxFirstName, true, AnswerForcedByApplicationLogic);
            FindPerson.Dock = DockStyle.Fill;
            MyForm.Controls.Add(FindPerson);
            MyForm.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.formbackground);
            MyForm.MinimizeBox = false;
            MyForm.MaximizeBox = false;
            MyForm.ControlBox = false;
            MyForm.Icon = null;
            MyForm.Text = "Find Person - Add Users";
            MyForm.WindowState = FormWindowState.Normal;
            MyForm.StartPosition = FormStartPosition.CenterParent;
            MyForm.Width = 750;
            MyForm.Height = 650;
            // The wait cursor is cleared before ShowDialog, because the dialog blocks until it is
            // closed.
            MainForm.ShowUserWaitUI(false);
            MyForm.ShowDialog();
            if (FindPerson != null && FindPerson.SelectionMade)
            {
                MainForm.Session.Person.Id = FindPerson.PersonGuid;
                ctrlDemographics.LoadData(USE_MODE.HITRACK_USER);
                Guid userID = new Guid(MainForm.Session.Person.Id.ToString());
                int row = 0;
                while (row < dbChkListBoxFacility.Items.Count)
                {
                    dbChkListBoxFacility.SetItemChecked(row++, false);
                }
                DataSet dsUserFac = HTBLLogin.GetUserFacilities(ref userID);
                foreach (DataRow dr2 in dsUserFac.Tables[0].Rows)
                {
                    row = dbChkListBoxFacility.IndexOfValue(dr2["related_party_name"].ToString()); // this is really looking for a DataRowView but can compare the values
                    if (row > -1)
                    {
                        dbChkListBoxFacility.SetItemChecked(row, true);
                    }
                }
            }
            MainForm.ShowUserWaitUI(false);
        }

        /// <summary>
        /// Also called by ValidateSelf with null arguments, which the method does not read. The day
        /// count is stored in the cached settings and saved, and the lockout flag is then written
        /// as "Y" or "N". decDBPasswordExpireDays changes only when SaveSettings succeeds.
        /// </summary>
        private void btnSavePasswordExpiration_Click(object sender, EventArgs e)
        {
            //Save passwordexpiredate and lock account setting
            action = Action.SystemWideUserSettings;
            HiTrack_4.BusinessLayer.Settings SiteFacSettings = MainForm.Session.Facility.Settings;
            bool blnSave;
            // Convert.ToInt16 cannot overflow here, because Initialize caps the box at 1000.
            int iNumberOfDays = System.Convert.ToInt16(numUpDownPasswordExpireDays.Value);

            blnSave = SiteFacSettings.AddorModifySetting("4415242A-BBBB-4398-9230-045D3CE5A815", "P", System.Guid.Empty, iNumberOfDays.ToString(), iNumberOfDays.ToString());
            if (blnSave)
            {
                blnSave = SiteFacSettings.SaveSettings();
                if(chkLockAccountsAfter.Checked)
                    HiTrack_4.BusinessLayer.Common.SaveLockoutParameterSetting(ref SiteFacSettings, "Y");
                else
                    HiTrack_4.BusinessLayer.Common.SaveLockoutParameterSetting(ref SiteFacSettings, "N");
                if (blnSave)
                {
                    decDBPasswordExpireDays = numUpDownPasswordExpireDays.Value;
                    // A positive day count is also applied to existing users; 0, which the
                    // designer text describes as never expiring, skips that step. Either path ends
                    // by storing the manager state.
                    if (iNumberOfDays > 0)
                    {
                        try
                        {
                            HTBLUsers.SetPasswordExpirationForExistingUsers();
                            System.Windows.Forms.MessageBox.Show("Password Expiration/Lockout settings were saved successfully!", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Information);
                            manager.StoreSettingsInMemory();
                        }
                        catch (Exception err)
                        {
                            System.Windows.Forms.MessageBox.Show("Password Expiration/Lockout for existing users could not be set:" + err.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
                        }
                    }
                    else
                    {
                        System.Windows.Forms.MessageBox.Show("Password Expiration/Lockout settings were saved successfully!", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Information);
                        manager.StoreSettingsInMemory();
                    }
                }
                else
                {
                    System.Windows.Forms.MessageBox.Show("An error occurred when saving Password Expiration/Lockout settings.", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
                }
            }
            else
            {
                System.Windows.Forms.MessageBox.Show("An error occurred when saving Password Expiration/Lockout settings.", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
        }

        private void pbxHelpIcon_Click(object sender, EventArgs e)
        {
            System.Windows.Forms.MessageBox.Show("In order to safeguard your data, the password must meet the following criteria:\n\n1. Not contain the username used to login to Windows\n2. Be at least eight characters in length\n3. Contain characters from three of the following categories:\n   A. English uppercase characters (A through Z)\n   B. English lowercase characters (a through z)\n   C. Base 10 digits (0 through 9)\n   D. Non-alphabetic characters (for example, !, $, #, %)", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Information);
        }

        /// <summary>
        /// Live strength label, driven by the same IsPasswordStrong check, against the Windows user
        /// name, that Save enforces on Add.
        /// </summary>
        private void txtPassword_TextChanged(object sender, EventArgs e)
        {
            if (HiTrack_4.BusinessLayer.Common.IsPasswordStrong(this.txtPassword.Text, WindowsIdentity.GetCurrent().Name.ToString()))
            {
                this.lblPasswordStrength.Text = "Strong";
                this.lblPasswordStrength.BackColor = System.Drawing.Color.LightGreen;
            }
            else
            {
                this.lblPasswordStrength.Text = "Weak";
                this.lblPasswordStrength.BackColor = System.Drawing.Color.Red;
            }
        }

        /// <summary>
        /// Delete and Return are routed through PerformClick on the matching buttons, so a disabled
        /// button, for example on an empty grid, does nothing.
        /// </summary>
        private void dataGridUsers_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Delete)
                btnDelete.PerformClick();
            else if (e.KeyCode == Keys.Return)
                btnEdit.PerformClick();
        }

        /// <summary>
        /// While focus is in the expiration box, Enter on the parent form triggers its Save button.
        /// The check for a null ParentForm covers the control not yet being hosted on a form.
        /// </summary>
        private void pnlPasswordExpiration_Enter(object sender, EventArgs e)
        {
            if (this.ParentForm != null)
            {
                this.ParentForm.AcceptButton = this.btnSavePasswordExpiration;
                this.ParentForm.CancelButton = null;
            }
        }

        private void pnlPasswordExpiration_Leave(object sender, EventArgs e)
        {
            if (this.ParentForm != null)
            {
                this.ParentForm.AcceptButton = null;
                this.ParentForm.CancelButton = null;
            }
        }

        /// <summary>
        /// While focus is in the add/edit panel, Enter saves and Escape cancels through the parent
        /// form; leaving the panel clears both.
        /// </summary>
        private void pnlUserInfo_Enter(object sender, EventArgs e)
        {
            if (this.ParentForm != null)
            {
                this.ParentForm.AcceptButton = this.btnSave;
                this.ParentForm.CancelButton = this.btnCancel;
            }
        }

        private void pnlUserInfo_Leave(object sender, EventArgs e)
        {
            if (this.ParentForm != null)
            {
                this.ParentForm.AcceptButton = null;
                this.ParentForm.CancelButton = null;
            }
        }
    }
}
