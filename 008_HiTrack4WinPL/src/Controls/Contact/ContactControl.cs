using System;
using System.Collections;
using System.Collections.Generic;
using System.Text;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

using HiTrack_4.BusinessLayer;
using HiTrack_4.BusinessLayer.DataAccess;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Forms;
using interop = System.Runtime.InteropServices;

namespace HiTrack_4_Win_PL.Controls.Contact
{
    /// <summary>
    /// This Control allows users to create and edit baby contacts and facility contacts.
    /// A split to support both the previous implementation is not possible because of this
    /// control's reliance on the preformatted DataTable returned by Contacts.GetRolesDataSet.
    /// In order to use this control to create contacts for a person, the data table must be
    /// modified.
    /// </summary>
    public partial class ContactControl : UserControl
    {
        private const string BABY_RELATION_MODE = "B";
        private const string FACILITY_RELATION_MODE = "F";
        /// <summary>
        /// The grid is built with NUM_COLUMNS columns; DISPLAY_NAMES and VALUE_MAPPINGS must each
        /// hold at least that many entries, in matching order.
        /// </summary>
        private const int NUM_COLUMNS_DISPLAY = 3;
        private const int NUM_COLUMNS = 3;
        private const int DEFAULT_ROLE_GROUP_WIDTH = 200;
        private const int DEFAULT_ROLE_GROUP_HEIGHT = 100;
        private const string CANNOT_LOAD_CONTACT_MESSAGE = "HI*TRACK cannot open this contact for editing.\n\nThe contact associated with this role is not present in the database.";
        private const string CONTACT_ROLE_DATA_TABLE_NAME = "procContactsSelectForParty";
        /// <summary>
        /// Header text and mapping name are paired by index, so "Name" shows the FullName column.
        /// </summary>
        private static readonly string[] DISPLAY_NAMES = { "Name", "Role", "Entered" };
        private static readonly string[] VALUE_MAPPINGS = { "FullName", "Role", "role_start" };
        /// <summary>
        /// The baby list has three groups and the facility list one. CreateRoleGroups sizes its
        /// array from the baby list in both modes, so in facility mode slots 1 and 2 stay null.
        /// </summary>
        private static readonly string[] ROLE_GROUPS_FOR_BABY = { "RoleGroup1", "RoleGroup2", "RoleGroup3" };
        private static readonly string[] ROLE_GROUPS_FOR_FACILITY = { "RoleGroup1" };

        public event PersonSaved personSavedEvent;
        public event AddEditClosed AddEditContactClosed;
        public event AddEditOpened AddEditContactOpened;

        private StateManager state_manager_roles;
        private RELATION_MODE mode;
        DATA_ENTRY_TYPE m_entry_type;

        /// <summary>
        /// Constructs a new contact control.
        /// </summary>
        public ContactControl()
        {
            // Both panels sit at the same location once SetupUI runs, so they are hidden first and
            // only the list panel is shown again. At most one panel is visible at a time.
            InitializeComponent();            
            ContactListPnl.Visible = ContactEntryPnl.Visible = false;
            SetupUI();
            pending_changes = false;
            ContactListPnl.Visible = true;

            state_manager_roles = new StateManager();

            // Edit and delete stay disabled until the grid has a current row.
            EnableEditAndDelete(false);
        }

        /// <summary>
        /// Loads the current data set with the baby contacts
        /// for the specified party.
        /// </summary>
        /// <param name="for_party_id">
        /// The Guid for the current party. This single Guid is used for babies and prospective babies.
        /// </param>
        public void LoadData(RELATION_MODE mode, Guid for_party_id)
        {
            this.mode = mode;
            this.for_party_id = for_party_id;
            ContactEntryPnl.Visible = false;
            // The Contacts object is created before binding because BindContactListGridToDatabase
            // loads the grid through it.
            FetchBLResources();
            BindControlsToDatabase();                    
            ContactListPnl.Visible = true;
        }

        /// <summary>
        /// Retrieves BL resources required for all other operations.
        /// </summary>
        private void FetchBLResources()
        {
            string connection = MainForm.Session.DataConnection.ConnectString;
            string baby_or_facility = GetRelationModeString(mode);
            // The last constructor argument is "A" for baby mode and "F" for facility mode.
            // GetRelationModeString has already thrown for any other mode.
            string baby_or_facility_or_all = "A";
            if (mode == RELATION_MODE.FACILITY)
                baby_or_facility_or_all = "F";

            contacts = new Contacts(connection, for_party_id, baby_or_facility, baby_or_facility_or_all);
            contacts.SetSessionVariables(MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
        }

        /// <summary>
        /// Maps non-meaningful BL mode enumeration to reasonable value.
        /// </summary>
        /// <param name="mode">
        /// A valid relation mode.
        /// </param>
        /// <returns>
        /// A simple string as used by the BL objects.
        /// </returns>
        private string GetRelationModeString(RELATION_MODE mode)
        {
            // Any mode other than BABY or FACILITY throws, so callers never get an empty string
            // back.
            string mode_string = string.Empty;
            switch (mode)
            {
                case RELATION_MODE.BABY:
                    mode_string = BABY_RELATION_MODE;
                    break;
                case RELATION_MODE.FACILITY:
                    mode_string = FACILITY_RELATION_MODE;
                    break;
                default:
                    throw new ApplicationException("Invalid mode");
            }
            return mode_string;
        }
         
        /// <summary>
        /// Indicates whether this object currently manages
        /// contacts for a new baby or prospective baby.
        /// </summary>
        /// <returns></returns>
        private bool isPartyNew()
        {
            // Guid.Empty marks a party that has not been saved yet.
            return for_party_id == Guid.Empty;
        }        

        /// <summary>
        /// Validates the state of all controls before navigation.
        /// </summary> 
        public bool Validation()
        {
            // Returns false only when the user cancels or a save fails, so the caller stays on
            // this control.
            if (ChangesPending)
            {
                DialogResult result = CommonFunctions.ValidationPrompt("contacts");

                if (result == DialogResult.Yes)
                    return Save();
                else if (result == DialogResult.No)
                {
                    // Choosing No discards the edits by making the current state the new baseline,
                    // so the prompt does not come back for the same changes.
                    state_manager_roles.StoreState(this);
                    pending_changes = false;
                }
                else if (result == DialogResult.Cancel) //prevents close if user cancels at prompt
                    return false;
            }
            return true;
        }

        /// <summary>
        /// Determines whether changes pending.
        /// </summary>
        /// <value>true if there are changes pending; false otherwise</value>
        private bool ChangesPending
        {
            get
            {
                // The flag only means an add or edit is open. While it is set, it is recomputed
                // from the real differences, so an unchanged form clears it. Once false it stays
                // false until an add or edit sets it again.
                if(pending_changes)
                {
                    bool baby_contact_info_changed = personDetails1.Changed;
                    bool roles_changed = state_manager_roles.HasAnythingChanged(ContactRoleGrpBox);
                    pending_changes = roles_changed || baby_contact_info_changed;
                }

                return pending_changes;
            }
        }

        /// <summary>
        /// Configures all UI controls to act as user-friendly managers of contacts.
        /// </summary>
        private void SetupUI()
        {
            SetContactListPanel();
            SetContactEntryPanel();
        }

        /// <summary>
        /// Binds UI controls to a useable stream of data.
        /// </summary>
        private void BindControlsToDatabase()
        {
            BindContactListGridToDatabase();
        }

        /// <summary>
        /// Configures UI controls in the panel associated with action buttons.
        /// </summary>
        private void SetContactListPanel()
        {
            // With the designer size of 744 x 712, the list panel becomes 739 x 512 and the grid
            // 699 x 462.
            ContactListPnl.Location = new Point(5, 5);
            ContactListPnl.Width = this.Width - 5;
            ContactListPnl.Height = this.Height - DEFAULT_ROLE_GROUP_WIDTH;

            contacts_grid.Width = ContactListPnl.Width - 40;
            contacts_grid.Height = ContactListPnl.Height - 50;
            CommonFunctions.ApplyButtonTemplate(ref AddBtn);
            CommonFunctions.ApplyButtonTemplate(ref btnAddOrganization);
            CommonFunctions.ApplyButtonTemplate(ref EditBtn);
            CommonFunctions.ApplyButtonTemplate(ref DeleteBtn);

            // Add rights control both add buttons. Edit rights control Edit and Delete and the
            // grid double-click, which runs the same handler as Edit.
            AddBtn.Visible = btnAddOrganization.Visible = MainForm.Session.User.AccessRights.Contains("Add New Records");
            if (MainForm.Session.User.AccessRights.Contains("Edit Existing Records"))
            {
                EditBtn.Visible = true;
                DeleteBtn.Visible = true;
                contacts_grid.DoubleClick += new EventHandler(EditBtn_Click);
            }
            else
            {
                EditBtn.Visible = false;
                DeleteBtn.Visible = false;
            }
        }

        /// <summary>
        /// Enables edit and delete buttons.
        /// 
        /// Enables both buttons if TRUE is passed. Disables both
        /// if FALSE is passed.
        /// </summary>
        /// <param name="enable">Enables to edit and delete buttons if TRUE, disables otherwise</param>
        private void EnableEditAndDelete(bool enable)
        {
            DeleteBtn.Enabled = EditBtn.Enabled = enable;
        }

        /// <summary>
        /// Configures UI controls in the panel associated with data entry.
        /// </summary>
        private void SetContactEntryPanel()
        {
            // The entry panel takes the same origin as the list panel. At 744 x 712 it becomes 739
            // x 587.
            ContactEntryPnl.Location = new Point(5, 5);
            ContactEntryPnl.Width = this.ClientRectangle.Width - 5;
            ContactEntryPnl.Height = this.ClientRectangle.Height - 125;
            CommonFunctions.ApplyButtonTemplate(ref SaveBtn);
            CommonFunctions.ApplyButtonTemplate(ref CancelBtn);
        }

        /// <summary>
        /// Uses templating methods from HiTrack_Resources to assign
        /// appropriate values to the contact list UI grid.
        /// </summary>
        private void BindContactListGridToDatabase()
        {            
            DataGridNoActiveCellColumn[] contacts_columns = new DataGridNoActiveCellColumn[NUM_COLUMNS];
            // The helper may return fewer widths than columns; any column without a width gets 0.
            int[] col_widths = CommonFunctions.ComputeDefaultColumnSizeForGrid(NUM_COLUMNS, contacts_grid.Width);

            for (int i = 0; i < contacts_columns.Length; i++)
            {
                contacts_columns[i] = new DataGridNoActiveCellColumn();
                contacts_columns[i].HeaderText = DISPLAY_NAMES[i];
                contacts_columns[i].MappingName = VALUE_MAPPINGS[i];

                if (i < col_widths.Length)
                {
                    contacts_columns[i].Width = col_widths[i];
                }
                else
                {
                    contacts_columns[i].Width = 0;
                }
            }
            // The grid template is tied to the table name, which must match the table that
            // RefreshDataGrid binds.
            CommonFunctions.ApplyDataGridTemplate(ref contacts_grid, contacts_columns, CONTACT_ROLE_DATA_TABLE_NAME);
            RefreshDataGrid();
        }

        /// <summary>
        /// Refresh the grid with the latest contacts from the BL. 
        /// </summary>
        private void RefreshDataGrid()
        {
            // Clearing the data source first makes the grid rebind even when the same table object
            // comes back. It goes before the reload: Mono's grid left bound to the table being
            // refilled locks its current cell, and a click on a row no longer moves the selection.
            // Mono's DataGrid keeps the rows picked in the list it showed and fails on a click into a
            // shorter one: they are let go first.
            for (int i = 0; HTCurrencyManager != null && i < HTCurrencyManager.Count; i++) contacts_grid.UnSelect(i);
            contacts_grid.DataSource = null;  // force a data refresh
            // Reloads from the database, so the grid also shows changes made through the BL since
            // the last load.
            contacts.LoadData(for_party_id);
            contacts_data_source = (ContactsDataSet)contacts.GetDataSet();

            // Contacts are added with Add: Mono's DataGrid otherwise edits a new row 0 that an
            // empty list does not show when it gets the focus.
            DataView contacts_view = new DataView(contacts_data_source.Tables[CONTACT_ROLE_DATA_TABLE_NAME]);
            contacts_view.AllowNew = false;
            contacts_grid.DataSource = contacts_view;
            contacts_grid.Refresh();                                   
            
            // The currency manager is fetched again after rebinding because the old one belongs to
            // the previous data source. Edit, delete and the details view all read the current row
            // through it.
            HTCurrencyManager = (CurrencyManager) contacts_grid.BindingContext[contacts_grid.DataSource];
            // With no rows, edit and delete stay disabled because the handlers read the current
            // row.
            if (contacts_data_source.Tables[CONTACT_ROLE_DATA_TABLE_NAME].Rows.Count == 0)
            {
                EnableEditAndDelete(false);
            }
            else
            {
                try
                {
                    // If moving the selection to row 0 throws, edit and delete keep whatever state
                    // they had before.
                    contacts_grid.UnSelect(contacts_grid.CurrentRowIndex);
                    contacts_grid.CurrentRowIndex = 0;
                    contacts_grid.Select(0);
                    EnableEditAndDelete(true);
                }
                catch 
                {
                }
            }
        }

        /// <summary>
        /// Assumes that the Parent will handle the GC. This method
        /// clears out the contact list and displays the panel that contains
        /// the controls for data entry.
        /// 
        /// The resultant panel binds user decisions to a check box list
        /// on the fly. This object handles all validation and update routine
        /// behind the scenes.
        /// </summary>
        private void AddBtn_Click(object sender, EventArgs e)
        {
            ContactListPnl.Visible = false;
            // Clearing both the field and the session id marks this as a new contact. SaveChanges
            // later reads the saved id back from the same session field.
            contact_id = MainForm.Session.Person.Id = Guid.Empty;
            personDetails1.entry_type = DATA_ENTRY_TYPE.PERSON;
            m_entry_type = DATA_ENTRY_TYPE.PERSON;

            personDetails1.LoadData(USE_MODE.CONTACT_FOR_PARTY);
            // Roles are marked for contact_id, which is now empty, so the new contact starts from
            // an unmarked set of roles.
            RefreshRolesForPerson();
            // Setting the flag makes ChangesPending compare the form against its stored baseline.
            pending_changes = true;
            personDetails1.ColorRequiredFieldsBasedOnSettings();
            ContactEntryPnl.Visible = true;
            if (AddEditContactOpened != null)
                AddEditContactOpened();
            personDetails1.Focus();
        }

        private void btnAddOrganization_Click_1(object sender, System.EventArgs e)
        {
            // In facility mode organizations are refused before any state changes, so the list
            // stays visible.
            if (mode == RELATION_MODE.FACILITY)
            {
                System.Windows.Forms.MessageBox.Show("Organizations are not available as Facility Contacts", "HI*TRACK");
            }
            else
            {
                ContactListPnl.Visible = false;
                // An organization uses the session's party id instead of the person id.
                // SaveChanges reads the id back from the field that matches entry_type.
                contact_id = MainForm.Session.Party.Id = Guid.Empty;
                personDetails1.entry_type = DATA_ENTRY_TYPE.ORGANIZATION;
                m_entry_type = DATA_ENTRY_TYPE.ORGANIZATION;

                personDetails1.LoadData(USE_MODE.CONTACT_FOR_PARTY);
                RefreshRolesForPerson();
                pending_changes = true;
                personDetails1.ColorRequiredFieldsBasedOnSettings();
                ContactEntryPnl.Visible = true;
                MainForm.Session.BabyList.bReloadBabyList = true;
                if (AddEditContactOpened != null)
                    AddEditContactOpened();
            }
        }

        /// <summary>
        /// Allows the users to access the unique roles, both marked and unmarked,
        /// along with contact information for the person in the contact list.
        /// 
        /// This method additionally grabs a small number of qualifications about
        /// the person.
        /// </summary>
        private void EditBtn_Click(object sender, EventArgs e)
        {
            // Mono's DataGrid gives row 0 as current on an empty list too.
            if (contacts_grid.CurrentRowIndex >= 0 && HTCurrencyManager.Count > 0)
            {
                DataRowView dataView = (DataRowView) HTCurrencyManager.Current;

                // A role row can exist without its contact. Without this check, the cast to Guid
                // below would throw.
                if (dataView["PersonID"] == System.DBNull.Value)
                {
                    System.Windows.Forms.MessageBox.Show(CANNOT_LOAD_CONTACT_MESSAGE, "HI*TRACK");
                    return;
                }

                contact_id = (Guid)dataView["PersonID"];
                ContactListPnl.Visible = false;

                // Only "Y" means a person; any other value, including an empty string, is treated
                // as an organization.
                string for_person = dataView["Is_Person"].ToString();
                if (for_person == "Y")
                {
                    MainForm.Session.Person.Id = contact_id;
                    personDetails1.entry_type = DATA_ENTRY_TYPE.PERSON;
                    m_entry_type = DATA_ENTRY_TYPE.PERSON;
                }
                else
                {
                    MainForm.Session.Party.Id = contact_id;
                    personDetails1.entry_type = DATA_ENTRY_TYPE.ORGANIZATION;
                    m_entry_type = DATA_ENTRY_TYPE.ORGANIZATION;
                }
                try
                {
                    // Roles are built before the details load. If either call throws, the list
                    // panel is shown again and nothing is marked pending.
                    RefreshRolesForPerson();                    
                    personDetails1.LoadData(USE_MODE.CONTACT_FOR_PARTY);

                    if (contacts.ContactOnlyHasRoleForGroup(contact_id, 3))
                        personDetails1.SetupUIforMedicalPerson();
                }
                catch (Exception exc)
                {
                    System.Windows.Forms.MessageBox.Show("HI*TRACK cannot open this contact for editing.\n\nThe contact associated with this role is not present in the database.\nDetails: " + exc.Message);
                    ContactListPnl.Visible = true;
                    return;
                }
                pending_changes = true;
                personDetails1.ColorRequiredFieldsBasedOnSettings();
                ContactEntryPnl.Visible = true;
                MainForm.Session.BabyList.bReloadBabyList = true;
                if (AddEditContactOpened != null)
                    AddEditContactOpened();
                personDetails1.Focus();
            }
        }

        /// <summary>
        /// Handles the delete button. 
        /// 
        /// Checks if the user really wants to delete this contact role.
        /// </summary>
        private void DeleteBtn_Click(object sender, EventArgs e)
        {
            // Buttons are disabled first so that a second click or Delete key press cannot start
            // another delete. After a delete, RefreshDataGrid enables them again if rows remain.
            // If the user declines, they stay disabled until the grid is clicked.
            EnableEditAndDelete(false);
            bool user_will_delete = GetUserResponseForDeletion();
           
            if (user_will_delete)
            {
                // The parent is notified only when the user confirms, but the baby grid is flagged
                // for reload in both cases.
                ProcessDeleteRequest();
                TriggerEventOnContactChange(false);
            }

            // Flag the baby grid on the main form as needing refresh. The baby grid will refresh when the
            // main form gets focus.
            MainForm.Session.BabyList.bReloadBabyList = true;
        }

        /// <summary>
        /// Provides the logic necessary to indicate that the current contact role
        /// should be removed. Assumes that the user has consented.
        /// </summary>
        private void ProcessDeleteRequest()
        {
            // This local contact_id shadows the field, so a delete never changes the contact being
            // edited.
            DataRowView dataView = (DataRowView) HTCurrencyManager.Current;
            string information = string.Empty;
            
            if (dataView["PersonID"] == System.DBNull.Value)
            {
                System.Windows.Forms.MessageBox.Show(CANNOT_LOAD_CONTACT_MESSAGE, "HI*TRACK");
                return;
            }

            Guid contact_role = (Guid) dataView["contact_role_type"];
            Guid contact_id = (Guid)dataView["PersonID"];

            // Both a BL message and an exception message reach the user through information, and
            // the grid is reloaded either way.
            try
            {
                contacts.RemoveContactRole(contact_id, contact_role, ref information);
            }
            catch (Exception exc)
            {
                information = exc.Message;
            }

            if (information != String.Empty)
            {
                MessageBox.Show(information);
            }
            RefreshDataGrid();
        }

        /// <summary>
        /// Gets confirmation of user's desire to remove a contact
        /// role.
        /// </summary>
        /// <returns>
        /// TRUE if the user wants to remove the current contact role. Otherwise,
        /// FALSE is returned.
        /// </returns>
        private bool GetUserResponseForDeletion()
        {
            bool user_wants_delete = MessageBox.Show("Do you really want to delete this contact role?", "HI*TRACK", MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes;

            return user_wants_delete;
        }

        /// <summary>
        /// Enables the delete and edit button when necessary.
        /// </summary>
        private void contacts_grid_Click(object sender, EventArgs e)
        {
            if (contacts_grid.CurrentRowIndex >= 0)
                EnableEditAndDelete(true);
        }

        /// <summary>
        /// Retrieves and sets up UI controls for role groups.
        /// </summary>
        private void RefreshRolesForPerson()
        {
            // Marking the roles for contact_id updates the data set, so the tables must be read
            // again before the check boxes bind to them.
            contacts.MarkSelectedRolesForContact(contact_id);
            contacts_data_source = (ContactsDataSet)contacts.GetDataSet();

            CreateRoleGroups();            
        }

        /// <summary>
        /// Creates the display elements that allows users to select various roles
        /// for contacts.
        /// </summary>
        private void CreateRoleGroups()
        {
            int pos_x = 10;
            int pos_y = 20;

            // Sized for the baby groups in every mode; unused slots stay null and callers skip
            // them.
            role_groups = new DataBoundCheckedListBox[ROLE_GROUPS_FOR_BABY.Length];
            int array_pos = 0;

            // Old boxes are removed so that repeated add or edit actions do not stack new boxes on
            // top of them.
            ContactRoleGrpBox.Controls.Clear();

            string[] role_groups_for_party = GetRoleGroupsForParty();
            foreach (string role_group_name in role_groups_for_party)
            {
                role_groups[array_pos] = new DataBoundCheckedListBox();
                ContactRoleGrpBox.Controls.Add(role_groups[array_pos]);
                role_groups[array_pos].Location = new Point(pos_x, pos_y);
                role_groups[array_pos].Width = DEFAULT_ROLE_GROUP_WIDTH;
                role_groups[array_pos].Height = DEFAULT_ROLE_GROUP_HEIGHT;
                // Each box is named after its data table. SaveChanges relies on the same index
                // order to swap the tables back.
                role_groups[array_pos].Name = "DBCLB-Role" + role_group_name;
                CommonFunctions.ApplyCheckedListBoxTemplate(ref role_groups[array_pos]);
                role_groups[array_pos].ValueMember = "contact_role_type";
                role_groups[array_pos].DisplayMember = "description";
                role_groups[array_pos].BooleanMember = "selected";
                role_groups[array_pos].DataSource = contacts_data_source.Tables[role_group_name];
                role_groups[array_pos].BindData(DataBoundCheckedListBox.CheckingLogic.Internal);
                // Boxes are placed left to right, 210 pixels apart: x = 10, 220, 430.
                pos_x += role_groups[array_pos].Width + 10;
                array_pos++;
            }

            // The baseline is taken after binding, so the loaded checks count as unchanged.
            state_manager_roles.StoreState(ContactRoleGrpBox);            
        }

        /// <summary>
        /// Provides intermediary string name mapping for role groups.
        /// </summary>
        /// <returns></returns>
        private string[] GetRoleGroupsForParty()
        {
            string[] role_groups = new string[0];
            switch (mode)
            {
                case RELATION_MODE.BABY:
                    role_groups = ROLE_GROUPS_FOR_BABY;
                    break;
                case RELATION_MODE.FACILITY:
                    role_groups = ROLE_GROUPS_FOR_FACILITY;
                    break;
                default:
                    throw new ApplicationException("Invalid mode");
            }
            return role_groups;
        }

        /// <summary>
        /// Attempts to save the contact in the BL. User data entry must pass
        /// several validation hoops.
        /// 
        /// Once the save completes, data entry is disabled and the panel with the
        /// contact list is displayed.
        /// </summary>
        private void Save_Click(object sender, EventArgs e)
        {
            if (Save ())
            {
                RefreshDataGrid();
                // The flag is cleared only after a successful save, so a failed save still prompts
                // on navigation.
                pending_changes = false;
                MainForm.Session.BabyList.bReloadBabyList = true;
                contacts_grid.Focus();
            }
        }

        /// <summary>
        /// Cancels the current operation.
        /// 
        /// Disables all data entry controls, hides the current panel.
        /// </summary>
        private void Cancel_Click(object sender, EventArgs e)
        {
            ContactEntryPnl.Visible = false;
            // Clearing the cancel button keeps Esc from reaching a hidden entry panel.
            // ContactEntryPanel_Enter sets it again.
            if(ParentForm != null)
                ParentForm.CancelButton = null;            
            ContactListPnl.Visible = true;
            pending_changes = false;

            if (AddEditContactClosed != null)
                AddEditContactClosed(false);

            contacts_grid.Focus();
        }

        /// <summary>
        /// Signals the control's mode to start a save or edit operation.
        /// 
        /// This method sets the visibility of panels after the save
        /// completes successfully.
        /// </summary>
        /// <returns>
        /// TRUE if the save epxression(s) executed correctly. All specified
        /// parameters passed contact BL validation.
        /// </returns>
        public bool Save()
        {
            bool save_success = true;
            // Required fields are checked before any BL call, so a blank field never writes a
            // partial contact.
            if (!checkContactRequiredFields())
            {
                return false;
            }

            // Save only switches panels and raises the closed event. Reloading the grid is left to
            // Save_Click.
            save_success = SaveChanges();            

            if(save_success)
            {
                ContactEntryPnl.Visible = false;
                ContactListPnl.Visible = true;

                if (AddEditContactClosed != null) 
                    AddEditContactClosed(true);
            }

            return save_success;
        }

        /// <summary>
        /// Saves any contact information and associates the contact
        /// with the specified contact roles.
        /// </summary>
        /// <returns>
        /// TRUE if the save operations complete successfully. Otherwise,
        /// FALSE is returned.
        /// 
        /// If FALSE is returned, the object may pop a message to the user
        /// indicating the cause of the problem.
        /// </returns>
        private bool SaveChanges()
        {
            // Every early return that sets warning shows it from the finally block. Exceptions
            // other than ApplicationException are not caught here and reach the caller.
            string warning = string.Empty;
            bool change_to_primary_contact = false;

            try
            {
                if (!RolesSelected())
                {
                    warning = "At least one role must be selected for contact";
                    return false;
                }

                // For a new baby contact with the physician role checked, the role id is placed on
                // the details before they are saved, so it is stored with the contact. It also
                // triggers the facility update further down.
                if (mode == RELATION_MODE.BABY && personDetails1.SaveMode_is_Add() &&
                    (personDetails1.SystemUseType.Equals(Guid.Empty))) // For a new baby contact, if no contacts have been assigned yet, assign this new contact as his primary contact
                {
                    string strPrimaryContactRoleId;

                    if (isPhyisicanSelected())
                    {
                        strPrimaryContactRoleId = "";
                        strPrimaryContactRoleId = "CCCCCCCC-FA1C-4398-9230-045D3CE59641";      //Referring MD role id in DB

                        personDetails1.SystemUseType = new System.Guid(strPrimaryContactRoleId);

                        change_to_primary_contact = true;
                    }
                }

                // A new facility contact always gets this role id when it has none.
                if (mode == RELATION_MODE.FACILITY && personDetails1.SaveMode_is_Add() &&
                    (personDetails1.SystemUseType.Equals(Guid.Empty))) // otherwise keep the existing value
                {
                    string strPrimaryContactRoleId;

                    strPrimaryContactRoleId = "";
                    strPrimaryContactRoleId = "CCCCCCCC-FA1C-4398-9230-045D3CE59652";      //Primary Care Provider role id in DB

                    personDetails1.SystemUseType = new System.Guid(strPrimaryContactRoleId);
                }

                // The details save writes the new contact's id to the session. It must run before
                // the id is read below.
                if (!personDetails1.Save())
                {
                    return false;
                }

                if (personDetails1.entry_type == DATA_ENTRY_TYPE.PERSON)
                    contact_id = MainForm.Session.Person.Id;
                else
                    contact_id = MainForm.Session.Party.Id;

                // An empty id here means nothing was stored, so the roles must not be saved.
                if (contact_id == Guid.Empty)
                {
                    throw new ApplicationException("Person ID is set to EMPTY Guid");
                }

                // Roles are written only when the check boxes differ from their baseline.
                // Detail-only edits skip the role save.
                bool roles_changed = state_manager_roles.HasAnythingChanged(ContactRoleGrpBox);                
                if (roles_changed)
                {
                    if (m_entry_type == DATA_ENTRY_TYPE.ORGANIZATION)
                    {
                        //check to see if the Primary Contact role was selected, not allowed ...
                        string strContactRoleId = "CAAABBBB-FA1C-4398-9230-045D3CE59657";

                        // Slot 0 is filled in both modes, so it is never null here.
                        DataBoundCheckedListBox rolegroup1 = role_groups[0];

                        for (int j = 0; j < rolegroup1.CheckedValues.Length; j++)
                        {
                             if (rolegroup1.CheckedValues[j] == new Guid(strContactRoleId))
                            {
                                warning = "An Organization cannot be selected as a baby's Primary Contact!";
                                return false;
                            }
                        }
                    }

                    string[] role_groups_for_party = GetRoleGroupsForParty();
                    // role_groups and the group names share an index. The null check also keeps
                    // the facility loop from reading past its single name.
                    for(int i = 0; i < role_groups.Length; i++)
                    {
                        DataBoundCheckedListBox cblist = role_groups[i];
                        if (cblist == null)
                            continue;

                        string strRoleName = role_groups_for_party[i];
                        // The bound table is replaced with one carrying the user's checks, under
                        // the same name, so SaveSelectedRolesForContact reads the new selection.
                        contacts_data_source.Tables.Remove(strRoleName);

                        DataTable dtNew = cblist.RefreshDataSetWithChanges();
                        contacts_data_source.Tables.Add(dtNew);
                    }
                    // The BL may fill warning and still return; the message is shown, yet the save
                    // counts as successful.
                    contacts.SaveSelectedRolesForContact(contact_id, ref warning);

                    // Adds the contact to the session facility, then reloads the facility's cached
                    // doctor list so it includes the new contact.
                    if (change_to_primary_contact)
                    {
                        MedicalPersons medicalPersons = new MedicalPersons(MainForm.Session.DataConnection.ConnectString,  MainForm.Session.DatabaseTimeout);
                        medicalPersons.AddPersonKnownToFacility(contact_id, MainForm.Session.Facility.Id, System.Guid.Empty, MainForm.Session.User.Name);
                        medicalPersons = null;

                        Facility dtbObj = new Facility(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
                        MainForm.Session.Facility.FacilityDoctors = dtbObj.get_PrimaryCareProviders(MainForm.Session.Facility.Id);
                        dtbObj = null;
                    }

                    // A new baseline stops the same role changes from counting as pending after
                    // the save.
                    state_manager_roles.StoreState(ContactRoleGrpBox);                    
                }
                // The flag tells listeners whether they need to rebind.
                TriggerEventOnContactChange(change_to_primary_contact);
                return true;
            }
            catch (ApplicationException exc)
            {
                warning = exc.Message;
                return false;
            }
            finally
            {
                if (warning != string.Empty)
                {
                    MessageBox.Show(warning);
                }
            }
        }

        /// <summary>
        /// This event is raised on specific scenarios that require
        /// notification to the parent control.
        /// 
        /// Since several objects require this notification, the respecive
        /// code has been refactored.
        /// </summary>
        private void TriggerEventOnContactChange(bool need_to_rebind)
        {
            // Listeners receive true only after a new primary contact was added to the facility.
            if (personSavedEvent != null)
            {
                personSavedEvent(need_to_rebind);
            }
        }

        /// <summary>
        /// Validates state of user data entry for required fields. Uses the
        /// common functions shared amongst all controls.
        /// </summary>
        /// <returns>
        /// Returns TRUE if all required fields whit Human Names are filled out. Otherwise,
        /// FALSE is returned and a message is popped apropriately to the user.
        /// </returns>
        private bool checkContactRequiredFields()
        {
            StringBuilder test = new StringBuilder();
            Hashtable personDetailsFieldTable = personDetails1.GetRequiredFields();
            string missingFields;
            string contactType;

            if (personDetails1.entry_type == DATA_ENTRY_TYPE.PERSON)
                contactType = "Baby_Contact";
            else
                contactType = "Baby_Contact_Organization";

            Guid ResponsibleFacility;
            // Required-field rules follow the baby's responsible facility when a baby is loaded,
            // and otherwise the session facility.
            if (MainForm.Session.Baby.isset)
                ResponsibleFacility = MainForm.Session.Baby.ResponsibleFacility.Id;
            else
                ResponsibleFacility = MainForm.Session.Facility.Id;

            missingFields = CommonFunctions.checkRequiredFields(
                    contactType,
                    MainForm.Session.Site.Id,
                    ResponsibleFacility,
                    Guid.Empty,
                    MainForm.Session.User.Id,
                    personDetailsFieldTable,
                    ref MainForm.Session);

            // Missing fields come back separated by "|", and each name is shown on its own line.
            if (missingFields != "")
            {
                missingFields = CommonFunctions.getPrettyRequiredFieldNames(missingFields);
                MessageBox.Show("Some Required Fields are blank!" + "\n\n" + missingFields.Replace("|", "\n"));
                return false;
            }
            else
            {
                return true;
            }
        }

        /// <summary>
        /// Determines whether the role groups contain at least one role that's marked.
        /// </summary>
        /// <returns></returns>
        private bool RolesSelected()
        {
            bool roles_exist = false;
            // Null slots count as unselected, so facility mode checks only its single group.
            for (int i = 0; i < role_groups.Length; i++)
            {
                roles_exist = isRoleSelectedFromRoleGroup(role_groups[i]);
                if (roles_exist)
                {
                    break;
                }
            }

            return roles_exist;
        }

        /// <summary>
        /// Determines whether the specified role group is implicitly
        /// part of the workflow.
        /// </summary>
        /// <param name="role_list"></param>
        /// <returns></returns>
        private bool isRoleSelectedFromRoleGroup(DataBoundCheckedListBox role_list)
        {
            if (role_list == null)
                return false;

            bool role_selected = role_list.CheckedItems.Count > 0;
            return role_selected;
        }

        /// <summary>
        /// Determines whether a Physician was selected
        /// Referring MD contact role has its role type set to a GUID
        /// </summary>
        /// <returns>
        /// True if any of the role groups 
        /// has a checked item whose value is "CAAABBBB-FA1C-4398-9230-045D3CE59645"
        /// False if otherwise.
        /// </returns>
        private bool isPhyisicanSelected()
        {
            //check to see if referring md role was selcted to default as the primary contact ....
            string strContactRoleId = "CAAABBBB-FA1C-4398-9230-045D3CE59645";

            // Only reached in baby mode, where all three slots are filled. A null slot would throw
            // here.
            DataBoundCheckedListBox[] rollColl = role_groups;
            foreach (DataBoundCheckedListBox collItem in rollColl)
            {
                for (int j = 0; j < collItem.CheckedValues.Length; j++)
                {
                    if (collItem.CheckedValues[j].Equals(new Guid(strContactRoleId)))
                    {
                        return true;
                    }
                }
            }
            return false;
        }

        /// <summary>
        /// Determines whether only one contact role is set as the Primary Contact
        /// </summary>
        /// <returns>
        /// True if only 1 contact role is set as the Primary Contact
        /// False if non or more than 1 contact roes are set as Primary Contact
        /// </returns>
        public bool JustOnePCsSelected()
        {
            // This is the Contact Role Type for a Primary Contact
	        string primary_contact = "CAAABBBB-FA1C-4398-9230-045D3CE59657";

            // Counts rows in the contact list table, not the checked boxes. It returns false when
            // no data is loaded or when the count is zero or more than one.
            if (contacts_data_source != null)
            {
                DataRow[] result = contacts_data_source.Tables[CONTACT_ROLE_DATA_TABLE_NAME].Select("contact_role_type = '" + primary_contact + "'");

                if (result.Length == 1) 
                    return true;
                else 
                    return false;                
            }
            else
                return false;
        }

        /// <summary>
        /// Handles the movement of request from the advanced details picture box.
        /// 
        /// This takes a person's ID and builds a report that appraises the user of a number
        /// of useful facts about the person.
        /// </summary>
        private void pictAdvancedDetails_Click(object sender, EventArgs e)
        {
            if (contacts_grid.CurrentRowIndex >= 0)
            {
                try
                {
                    DataRowView dataView = (DataRowView)HTCurrencyManager.Current;
                    string resource = "item";

                    // Same check as in EditBtn_Click: a role row whose contact is missing cannot
                    // be shown.
                    if (dataView["PersonID"] == System.DBNull.Value)
                    {
                        System.Windows.Forms.MessageBox.Show("HI*TRACK cannot open this contact.\n\nThe contact associated with this role is not present in the database.", "HI*TRACK");
                        return;
                    }

                    Guid resource_id = (Guid)dataView["PersonID"];
                    resource = "person";

                    CommonFunctions.ShowAdvancedDetailsForm(resource_id, resource, MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
                }
                catch (Exception exc)
                {
                    System.Windows.Forms.MessageBox.Show("HI*TRACK cannot open this contact.\n\n" + exc.Message, "HI*TRACK");
                }
            }
        }

        private void contacts_grid_Enter(object sender, EventArgs e)
        {
            // Enter on the grid then opens the current row for editing.
            this.ParentForm.AcceptButton = EditBtn;
        }

        private void contacts_grid_PreviewKeyDown(object sender, PreviewKeyDownEventArgs e)
        {
            // Mono's DataGrid takes Delete as its own key, drops the picked rows from the list it
            // shows and raises no KeyDown: the key is kept for KeyDown.
            if (e.KeyCode == Keys.Delete)
                e.IsInputKey = true;
        }

        private void contacts_grid_KeyDown(object sender, KeyEventArgs e)
        {
            // Delete goes through the button, so the confirmation and the button disabling apply.
            // PerformClick does nothing while the button is disabled or hidden.
            if (e.KeyCode == Keys.Delete)
                DeleteBtn.PerformClick();
        }

        private void ContactEntryPanel_Enter(object sender, EventArgs e)
        {
            // Enter saves and Esc cancels while the entry panel has focus.
            this.ParentForm.AcceptButton = SaveBtn;
            this.ParentForm.CancelButton = CancelBtn;
        }
    }
}
