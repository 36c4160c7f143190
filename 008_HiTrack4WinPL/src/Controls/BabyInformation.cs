/*
 * A WinForms user control for entering a new baby's demographics, or editing an existing baby's,
 * together with the baby's primary contact, physician, insurance, race and a notes preview. Init
 * builds the business objects from MainForm.Session and fills the drop-downs. The host then calls
 * either PrepareForNewEntry (Add mode) or LoadBabyDataForEdit (Edit mode). Both end in
 * StartStateManager, which takes a snapshot of the controls so that Changed and Validation can
 * later tell whether anything was edited. Save runs SaveBabyData (checks, then insert or update,
 * insurance, race and session fields), then the optional risk indicators, then the contact roles
 * and the protocol update, and finally takes a new snapshot. The mode field and the baby, person
 * and party ids in MainForm.Session are shared by all of these steps: each step reads values that
 * earlier steps wrote.
 */
using System;
using System.Collections;
using System.Data;
using System.Drawing;
using System.Text;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;
using HiTrack_4.BusinessLayer.Exceptions;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Context;
using HiTrack_4_Win_PL.Forms;
using HiTrack_4_Win_PL.Controls.MultiSelectLauncher;
using SAVE_MODE = HiTrack_4_Win_PL.Common.SAVE_MODE;

namespace HiTrack_4_Win_PL.Controls
{
    /// <summary> 
    /// Summary description for BabyInformation.
    /// </summary>
    public class BabyInformation : UserControl
    {
        /// <summary>
        /// Raised by SetLatestBabyNoteFromDB with the id of the property row whose text is
        /// previewed, or with Guid.Empty when the baby has no notes at all.
        /// </summary>
        public delegate void NotesIDChangedHandler(System.Guid NotesID);
        /// <summary>
        /// Raised by txtNotePreview_Click so the host can open the notes screen; that handler
        /// raises it only for a saved baby with a non-empty preview.
        /// </summary>
        public delegate void NotesNavigate();

        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.Container components = null;
        /// <summary>
        /// Holds the raw value of the Birth_Weight_In_Pounds setting read in Init. Only the exact
        /// string "Y" switches to pound and ounce entry, and SaveBabyData then converts those boxes
        /// into grams in txtWeight before it validates the weight.
        /// </summary>
        private string blnPoundsAndOunces = "N";
        /// <summary>
        /// Appended after every non-empty notes preview. It is also reused as the insurance-details
        /// button caption when the baby has no G# or P# value.
        /// </summary>
        private const string MORE_NOTES_PREVIEW_MSG = "...";
        private const string NO_NOTES_PREVIEW_MSG = "[Click here to enter notes]";
        /// <summary>
        /// Preview text is cut to this many characters before MORE_NOTES_PREVIEW_MSG is appended,
        /// so the box shows at most 58 characters.
        /// </summary>
        private const int NOTES_PREV_LEN = 55;
        private TextBox txtMedId;
        private Label lblMedId;
        private Label lblNameLast;
        private TextBox txtNameLast;
        private Label lblNameFirst;
        private TextBox txtNameFirst;
        private Label lblNameMiddle;
        private TextBox txtNameMiddle;
        private Label lblAltId;
        private TextBox txtAltId;
        private Label lblRace;
        private Label lblBirthDate;
        private ComboBox cBxHours;
        private Label lblTime;
        private Label lblTimeColon;
        private ComboBox cBxTimeMin;
        private ComboBox cBxOrder;
        private Label lblOrder;
        private Label lblWeight;
        private ComboBox ddlGender;
        private Label lblGender;
        private Label lblGestationalAge;
        private TextBox txtGestAge;
        private Label lblBirthFacility;
        private Label lblNursery;
        private Label lblLocation;
        private TextBox txtLocation;
        private Label lblPhysician;
        private Label lblICUDays;
        private TextBox txtICUDays;
        private Label lblDeceased;
        private GroupBox grpBxBabyInfo;
        private Button btnSave;

        private DateTimePicker dtTmPkerBirthDate;
        private babyDetail babyDetail;
        private HiTrack_4.BusinessLayer.RiskIndicators HTRiskIndicators;
        private DataSet dsBaby;
        /// <summary>
        /// Add until the first successful insert in SaveBabyData, Edit after that and after any
        /// load from the database. It decides whether Changed always reports a change, which access
        /// right is checked, and whether SaveBabyData inserts or updates.
        /// </summary>
        private SAVE_MODE mode;
        
        private PersonDetails personDetails1;
        private Contacts babycontact = null;
        private GroupBox gbxPrimaryContact;
        private CheckBox chkBxBirthMother;
        private Label lblBirthMother;
        private string errMessageToDisplay;
        /// <summary>
        /// Snapshot of the control values, created by StartStateManager and refreshed after a save
        /// or a discard. Changed, Validation and SaveBabyData call it, so PrepareForNewEntry or
        /// LoadBabyDataForEdit must have run before any of them.
        /// </summary>
        private StateManager manager;
        public event NotesNavigate NotesClicked;
        public event NotesIDChangedHandler NotesIDChanged;
        private Label lblInformation;
        private Label lblMedIdInfo;
        private LockableDDL lckBirthFacility;
        private LockableDDL lckPhysician;
        private LockableDDL lckNursery;
        private TextBox txtNotePreview;
        /// <summary>
        /// Private copy of the notes table that arrives with the baby detail.
        /// SetLatestBabyNoteFromDB builds the preview from it and GetNotes hands it to the host.
        /// </summary>
        private PropertyDataSet dsBabyNotes;
        private HTCalendar calDeceased;
        private TextBox txtOunces;
        private TextBox txtPounds;
        private TextBox txtWeight;
        private Label lblOunces;
        private Label lblPounds;
        private Label lblGrams;
        private LockableDDL lckInsurance;
        private Label lblInsurance;
        private MultiSelectLauncher.MultiSelectLauncher multiRace;
        private CodeTable codeTable;
        private PersonHasRaceDataSet personHasRace;
        private Label lblNotes;
        /// <summary>
        /// Sticky change flag: once set it stays true until Save succeeds or StartStateManager runs
        /// again. When it is false and the snapshot also shows no change, SaveBabyData returns
        /// without writing to the database.
        /// </summary>
        private bool pending_changes;
        /// <summary>
        /// Re-read from the Primary_Contact_Required setting on every SaveBabyData call; it decides
        /// whether the Baby_Contact required fields are checked at all.
        /// </summary>
        private bool primary_contact_required = true;
        private Button btnInsDet;
        private GroupBox gbxInsDets;
        private Label label2;
        private Label label1;
        private TextBox txtIPNum;
        private TextBox txtGNum;

        // constructor
        public BabyInformation()
        {
            // Required designer function call
            InitializeComponent();

            // Must run after InitializeComponent, because every step in Init works on the
            // designer-created controls.
            Init();
        }

        // do class-level initialiation and any other one-time setup
        private void Init()
        {
            CommonFunctions.ApplyCalendarTemplate(ref this.dtTmPkerBirthDate);

            CommonFunctions.ApplyButtonTemplate(ref btnSave);

            // All business objects share the session's connection string, user name and database
            // timeout, so the session must already be logged in when this control is constructed.
            codeTable = new CodeTable(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
            personHasRace = new PersonHasRaceDataSet(MainForm.Session.DataConnection.ConnectString);
            personHasRace.SetSessionVariables(MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
            babyDetail = new babyDetail(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
            // The contact object is bound to whatever baby id is in the session at construction.
            // For a baby created later, SavePrimaryContact and SavePrimaryCareProvider point
            // forPartyId at the new id before they add roles.
            babycontact = new Contacts(MainForm.Session.DataConnection.ConnectString, MainForm.Session.Baby.Id, "B", "A");
            babycontact.SetSessionVariables(MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
            HTRiskIndicators = new HiTrack_4.BusinessLayer.RiskIndicators(MainForm.Session.DataConnection.ConnectString
                , MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);

            // Runs after babyDetail exists, because SetupDDLs loads its lists through that object.
            SetupDDLs();

            // Clicking the read-only preview lets the host navigate to the notes; in Add mode the
            // box instead becomes an editable note field (see PrepareForNewEntry).
            txtNotePreview.Click += new System.EventHandler(txtNotePreview_Click);

            txtNotePreview.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.filefolderbackground);
            txtNotePreview.ForeColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.filefolderheaders);

            calDeceased.CheckedChanged += new HTCalendar.CheckedChangedDelegate(calDeceased_CheckedChanged);
            calDeceased.MaxDate = DateTime.Now.Date;

            // One handler serves all five numeric boxes. It refuses every typed character that is
            // neither a digit nor a control key, so minus signs and decimal points cannot be
            // typed; the range checks in SaveBabyData still run on whatever text reaches them.
            txtPounds.KeyPress += new KeyPressEventHandler(txtPounds_KeyPress);
            txtOunces.KeyPress += new KeyPressEventHandler(txtPounds_KeyPress);
            txtWeight.KeyPress += new KeyPressEventHandler(txtPounds_KeyPress);
            txtICUDays.KeyPress += new KeyPressEventHandler(txtPounds_KeyPress);
            txtGestAge.KeyPress += new KeyPressEventHandler(txtPounds_KeyPress);

            // Leaving the P# box closes the insurance details panel and moves focus on to the race
            // control.
            txtIPNum.LostFocus += txtIPNum_LostFocus;

            // Passed by reference so RequestSettingValue can write a flag back; the flag is not
            // read in this method.
            bool isset = true;
            // The weight unit is looked up for CurrentFacility(), which is the baby's responsible
            // facility when a baby is set in the session and the login facility otherwise. The
            // insurance setting below always uses the login facility.
            blnPoundsAndOunces = MainForm.Session.Facility.Settings.RequestSettingValue("Birth_Weight_In_Pounds", MainForm.Session.Site.Id, CurrentFacility(), System.Guid.Empty, MainForm.Session.User.Id, ref isset);
            if (blnPoundsAndOunces == "Y")
            {
                txtWeight.Visible = false;
                txtPounds.Visible = true;
                txtOunces.Visible = true;
                lblPounds.Visible = true;
                lblOunces.Visible = true;
            }
            else
            {
                txtWeight.Visible = true;
                txtPounds.Visible = false;
                txtOunces.Visible = false;
                lblPounds.Visible = false;
                lblOunces.Visible = false;
            }

            // Widths follow the designer layout: lckInsurance starts at x=100 and btnInsDet at
            // x=206. A width of 106 ends exactly at 206, leaving room for the 25-pixel button,
            // while 130 fills the space when the button is hidden.
            if (MainForm.Session.Facility.Settings.RequestSettingValue("Enable_Insurance_Details", MainForm.Session.Site.Id, MainForm.Session.Facility.Id, System.Guid.Empty, MainForm.Session.User.Id, ref isset) == "Y")
            {
                btnInsDet.Visible = true;
                lckInsurance.Width = 106;
            }
            else
            {
                btnInsDet.Visible = false;
                lckInsurance.Width = 130;
            }
        }

        void txtIPNum_LostFocus(object sender, EventArgs e)
        {
            // The panel is a pop-up shown by btnInsDet_Click; losing focus on its last box is what
            // closes it.
            gbxInsDets.Visible = false;
            try
            {
                // Any exception from moving focus is swallowed so that closing the panel cannot
                // fail.
                multiRace.Focus();
            }
            catch (Exception) { }
        }

        /// <summary>
        /// Exposes the save button so a host form can use it as its default button; the Enter and
        /// Leave handlers below make the same assignment on the parent form.
        /// </summary>
        public System.Windows.Forms.Button AcceptButton
        {
            get { return this.btnSave; }
        }

        private void lckBirthFacility_SelectedIndexChanged()
        {
            // Raised only after PrepareForNewEntry subscribes it, so only new entries get the
            // out-of-group warning.
            CheckIfBirthFacilityIsInFacilityGroup(true);
        }
        private void CheckIfBirthFacilityIsInFacilityGroup(bool give_warning_message)
        {
            // Does something only when the login facility is a facility group, a birth facility is
            // selected and the form is in Add mode. The label turns red and, if asked, a warning
            // appears when the chosen facility is not a member of the group; otherwise the label
            // turns black.
            if (MainForm.Session.Facility.InstanceRepresentsAGroup()) {
                if (lckBirthFacility.SelectedIndex > -1) { 
                    if (mode == SAVE_MODE.Add) {
                        Guid birth_facility_id = (Guid)this.lckBirthFacility.SelectedValue;
                        Facility facility = new Facility(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
                        if (!facility.FacilityInFacilityGroup(birth_facility_id, MainForm.Session.Facility.Id)) {
                            lblBirthFacility.ForeColor = System.Drawing.Color.Red;
                            if (give_warning_message) MessageBox.Show("You have selected a Birthing Facility that is not included in the current Facility Group. After saving, change to this facility to see the record.", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                        } else
                            lblBirthFacility.ForeColor = System.Drawing.Color.Black;
                    }
                }
            }
        }

        private bool AllowedToAddorEditBasedOnSaveMode()
        {
            // Permission depends on the mode: Edit needs "Edit Existing Records" and Add needs
            // "Add New Records". Any other mode, or a missing right, gives false.
            if (mode == SAVE_MODE.Edit && MainForm.Session.User.AccessRights.Contains("Edit Existing Records")) return true;
            else if (mode == SAVE_MODE.Add && MainForm.Session.User.AccessRights.Contains("Add New Records")) return true;
            else return false;
        }

        /// <summary>
        /// Returns true when the caller may move away: nothing changed, the save succeeded, the
        /// user discarded the changes, or the user lacks rights and the changes were thrown away.
        /// Returns false when the save fails or the prompt is cancelled.
        /// </summary>
        public bool Validation()
        {
            if (Changed)
            {
                if (AllowedToAddorEditBasedOnSaveMode())
                {
                    DialogResult result = CommonFunctions.ValidationPrompt("demographics");
                    if (result == DialogResult.Yes)
                        return Save();
                    else if (result == DialogResult.No)
                    {
                        // Discarding clears the fields and re-snapshots, so the cleared form then
                        // counts as unchanged and the user is not asked again.
                        ClearFields();
                        this.manager.StoreState(this);
                        return true;
                    }
                    else
                        return false;
                }
                else
                {
                    // Without rights the edits are dropped the same way and the method falls
                    // through to return true.
                    MessageBox.Show("You are not authorized to make changes.  The changes to this form will not be saved!");
                    ClearFields();
                    this.manager.StoreState(this);
                }
            }
            return true;
        }

        private bool Changed
        {
            get
            {
                // Add mode always counts as changed, so leaving a new entry always goes through
                // the save prompt. In Edit mode the contact sub-control is checked first, and then
                // the snapshot; that result is cached in pending_changes.
                if (this.mode == SAVE_MODE.Add)
                    return true;
                else // Edit mode
                {
                    bool personDetailsChanged = personDetails1.Changed;
                    if (personDetailsChanged)
                        return true;
                    else // Check for the general controls being Changed
                    {
                        pending_changes = this.manager.HasAnythingChanged(this);
                        return pending_changes;
                    }
                }
            }
        }

        public void SetPrimaryContactInSession()
        {
            bool bFoundPrimaryContact = false;
            // When a primary contact is found its id becomes Session.Person.Id and
            // Session.Party.Id is cleared. Otherwise Person.Id is cleared and whatever
            // getPrimaryContact returned goes into Party.Id.
            Guid primarycontact = babycontact.getPrimaryContact(MainForm.Session.Baby.Id, ref bFoundPrimaryContact);
            if (bFoundPrimaryContact)
            {
                MainForm.Session.Person.Id = primarycontact;
                MainForm.Session.Party.Id = System.Guid.Empty;

                // The null check keeps the deceased warning from being subscribed again when this
                // runs on every load.
                if (personDetails1.DeceasedCheckedEventIsNull)
                    personDetails1.DeceasedChecked += new PersonDetails.DeceasedCheckedChange(personDetails1_DeceasedChecked);
            }
            else
            {
                MainForm.Session.Person.Id = System.Guid.Empty;
                MainForm.Session.Party.Id = primarycontact;
            }
        }

        void personDetails1_DeceasedChecked(bool Checked)
        {
            // Warns only when the contact is marked deceased; clearing the box stays silent.
            if (Checked)
                MessageBox.Show("You have marked the Primary Contact for this baby as deceased.\n\nPlease go into Contacts and assign a new Primary Contact.",
                    "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
        }

        // reset everything for new entry mode
        public void PrepareForNewEntry()
        {
            // Add mode and the empty session ids must be set before anything reads them:
            // PreparePrimaryContactEntry tests Person.Id, and CurrentFacility tests Baby.isset.
            mode = SAVE_MODE.Add;
            MainForm.Session.Person.Id = MainForm.Session.Baby.Id = System.Guid.Empty;
            MainForm.Session.Baby.ResponsibleFacility = new HiTrack_4.BusinessLayer.Context.FacilityContext(System.Guid.Empty, "");
            // With isset false, CurrentFacility falls back to the login facility for the setting
            // lookups below.
            MainForm.Session.Baby.isset = false;

            chkBxBirthMother.Checked = true;

            bool isset = true;
            ClearFields();
            // A new baby has no stored values to protect, so all four lockable lists are unlocked
            // and their lock toggle is disabled.
            lckBirthFacility.Locked = lckNursery.Locked = lckPhysician.Locked = lckInsurance.Locked = false;
            lckBirthFacility.LockingAvailable = lckNursery.LockingAvailable = lckPhysician.LockingAvailable = lckInsurance.LockingAvailable = false;


            // Fill in empty entry fields for fields that are Required (use Fields Required Report) and are not generally filled in before data entry begins in the Baby's chart
            this.ColorRequiredFields(CommonFunctions.getRequiredFields("Baby_Demographics", MainForm.Session.Site.Id, MainForm.Session.Facility.Id, System.Guid.Empty, MainForm.Session.User.Id, null, ref MainForm.Session));

            // If the flag comes back true or the value is empty, the default is used: the login
            // facility itself, or the first list entry when logged in to a group. Otherwise the
            // value is taken as a facility name and looked up by party_name in the session
            // facility list.
            string birth_facility_id_as_string = MainForm.Session.Facility.Settings.RequestSettingValue("Birth_Facility_Auto-Fill", MainForm.Session.Site.Id, MainForm.Session.Facility.Id, System.Guid.Empty, MainForm.Session.User.Id, ref isset);  // session-level setting lasts across log-ins
            if (isset || birth_facility_id_as_string == "") {
                if (!MainForm.Session.Facility.InstanceRepresentsAGroup()) {
                    lckBirthFacility.LockedText = MainForm.Session.Facility.Name;
                    lckBirthFacility.SelectedValue = MainForm.Session.Facility.Id;
                }
                else
                    lckBirthFacility.SelectedIndex = 0;
            }
            else {
                // Single quotes are doubled so the name can sit inside the DataTable.Select string
                // literal, for example O'Neil becomes O''Neil.
                birth_facility_id_as_string = birth_facility_id_as_string.Replace("'", "''");
                Guid birth_facility_id = new Guid(MainForm.Session.FacilityList.Select("party_name='" + birth_facility_id_as_string + "'")[0]["id"].ToString());
                lckBirthFacility.LockedText = birth_facility_id_as_string;
                lckBirthFacility.SelectedValue = birth_facility_id;
            }



            string insurance = MainForm.Session.Facility.Settings.RequestSettingValue("Insurance_Auto-Fill", MainForm.Session.Site.Id, MainForm.Session.Facility.Id, System.Guid.Empty, MainForm.Session.User.Id, ref isset);  // session-level setting lasts across log-ins
            // The insurance and nursery auto-fills follow the same pattern: the display text is
            // applied only when the flag is false and the value is non-empty. A list left locked
            // is then reset to Guid.Empty and unlocked.
            if (!isset && insurance != "") this.lckInsurance.SelectedText = insurance;
            if (this.lckInsurance.Locked)
            {
                this.lckInsurance.SelectedValue = Guid.Empty;
                this.lckInsurance.Locked = false;
            }

            string nursery_level = MainForm.Session.Facility.Settings.RequestSettingValue("Nursery_Level_Auto-Fill", MainForm.Session.Site.Id, MainForm.Session.Facility.Id, System.Guid.Empty, MainForm.Session.User.Id, ref isset);  // session-level setting lasts across log-ins
            if (!isset && nursery_level != "") this.lckNursery.SelectedText = nursery_level;
            if (this.lckNursery.Locked)
            {
                this.lckNursery.SelectedValue = Guid.Empty;
                this.lckNursery.Locked = false;
            }

            // With true, no stored races are read, so every visible race code starts in the
            // unassigned list.
            LoadRace(true);

            PreparePrimaryContactEntry();

            // The snapshot is taken after all defaults and auto-fills, so those values are the
            // baseline; in Add mode Changed reports true regardless.
            StartStateManager(true);

            this.lckBirthFacility.SelectedIndexChanged += new HiTrack_4_Win_PL.Controls.LockableDDL.ddlIndexChanged(lckBirthFacility_SelectedIndexChanged);

            // Runs the group-membership check once for the auto-filled facility, without a message
            // box, so the label colour is right from the start.
            if (MainForm.Session.Facility.InstanceRepresentsAGroup()) CheckIfBirthFacilityIsInFacilityGroup(false);


            FocusMedID();
            // Users without the "Add New Records" right get no save button on a new entry.
            btnSave.Visible = AllowedToAddorEditBasedOnSaveMode();

            if (AllowedToAddorEditBasedOnSaveMode())
            {
                // For new entries the preview box becomes a plain editable text box styled like
                // txtGestAge and limited to 1000 characters. SaveBabyData stores its trimmed text
                // as the first note after the insert.
                this.txtNotePreview.Text = "";
                this.txtNotePreview.ReadOnly = false;
                this.txtNotePreview.MaxLength = 1000;
                this.txtNotePreview.BackColor = this.txtGestAge.BackColor;
                this.txtNotePreview.BorderStyle = this.txtGestAge.BorderStyle;
                this.txtNotePreview.ForeColor = this.txtGestAge.ForeColor;
                this.txtNotePreview.Font = this.txtGestAge.Font;
                this.txtNotePreview.Cursor = this.txtGestAge.Cursor;
                this.txtNotePreview.TabStop = true;
            }
        }

        /// <summary>
        /// Gives the baby's responsible facility once a baby is set in the session, otherwise the
        /// login facility; this lets setting lookups follow the record being edited.
        /// </summary>
        private Guid CurrentFacility()
        {
            if (MainForm.Session.Baby.isset) return MainForm.Session.Baby.ResponsibleFacility.Id;
            else return MainForm.Session.Facility.Id;
        }
        private void PreparePrimaryContactEntry()
        {
            // Loads the contact sub-control for the current Session.Person.Id and colours its
            // required fields using the Baby_Contact list.
            personDetails1.LoadData(USE_MODE.CONTACT_FOR_PARTY);
            personDetails1.ColorRequiredFields(CommonFunctions.getRequiredFields("Baby_Contact", MainForm.Session.Site.Id, CurrentFacility(), System.Guid.Empty, MainForm.Session.User.Id, null, ref MainForm.Session));

            // With no primary contact, the birth-mother box defaults to checked and the deceased
            // option is disabled, since there is no stored contact to mark.
            if (MainForm.Session.Person.Id == System.Guid.Empty)
            {
                this.chkBxBirthMother.Checked = true;
                personDetails1.DeceasedEnabled = false;
            }
            personDetails1.Mandatory = false;
        }

        private void StartStateManager(bool new_baby)
        {
            manager = new StateManager();
            manager.StoreState(this);
            // For saved babies txtNotePreview is registered by name with the manager as an
            // exception, because its text comes from the notes preview and not from the user.
            if (!new_baby) manager.MakeExceptionForControl(txtNotePreview.Name, txtNotePreview.Parent.Name);
            // A fresh snapshot means nothing is pending; only later edits or the future-birth-date
            // check set the flag again.
            pending_changes = false;
        }

        public void FocusMedID()
        {
            try
            {
                // Puts the caret at the end of the Medical ID; any focus failure, for example
                // while the control is not shown, is ignored.
                ActiveControl = txtMedId;
                this.txtMedId.Focus();
                this.txtMedId.SelectionStart = this.txtMedId.Text.Length;
            }
            catch { }
        }

        /// <summary>
        /// Get the baby data from DB and fill the formcontrols.
        /// </summary>
        public bool LoadBabyDataForEdit(bool rebind)
        {
            // With an empty baby id the form is first reset for a new entry. PrepareForNewEntry
            // sets Baby.isset false, so FillBabyDataFieldsFromDB below shows its message and
            // returns false, and this method throws.
            if (MainForm.Session.Baby.Id.Equals(System.Guid.Empty))
            {
                this.PrepareForNewEntry();
            }
            
            // The primary contact must be placed in the session before PreparePrimaryContactEntry
            // loads the contact controls from it.
            SetPrimaryContactInSession();
            btnSave.Visible = false;
            // Reloads the physician list from the session facility, for callers whose facility may
            // have changed since Init.
            if (rebind) SetupDoctorDDL();

            if (!FillBabyDataFieldsFromDB())
            {
                throw new HiTrack_4.BusinessLayer.Exceptions.DataException("Unable to Load Baby Data - record may have been deleted.");
            }
            btnSave.Visible = AllowedToAddorEditBasedOnSaveMode();
            PreparePrimaryContactEntry();
            StartStateManager(false);

            // When CommonFunctions.CheckForFutureDate rejects the stored birth date, the record is
            // flagged as changed so that leaving the form prompts for a save.
            if (!CommonFunctions.CheckForFutureDate(this.dtTmPkerBirthDate.Value.Date, "Birth Date")) this.pending_changes = true;

            FocusMedID();
            return true;
        }
        private bool FillBabyDataFieldsFromDB()
        {
            // Without a baby in the session there is nothing to load; the progress bar is hidden
            // before the message so it does not stay on screen behind the dialog.
            if (!MainForm.Session.Baby.isset)
            {
                MainForm.htNav.ShowProgressBar(false);
                MessageBox.Show("Baby is not set in session, please try selecting the baby again.");
                return false;
            }
            // Fill in entry fields for fields that are Required (use Fields Required Report) and are not generally filled in before data entry begins in the Baby's chart. This needs to be done here because clearing locks the fields.
            ColorRequiredFields(CommonFunctions.getRequiredFields("Baby_Demographics", MainForm.Session.Site.Id, MainForm.Session.Facility.Id, System.Guid.Empty, MainForm.Session.User.Id, null, ref MainForm.Session));

            // Edit mode is set before ClearFields and the loads below, so later preview and save
            // logic treats the record as existing.
            mode = SAVE_MODE.Edit;
            ClearFields();
            // The result set's second table holds the note properties. It is renamed
            // procPropertySelect after any table of that name is removed, because a DataSet cannot
            // hold two tables with the same name.
            dsBaby = babyDetail.getBabyDetail(MainForm.Session.Baby.Id, MainForm.Session.Baby.ResponsibleFacility.Id);
            DataTable dtBaby = dsBaby.Tables["procBabyDetailSelect"];
            if (dsBaby.Tables.Contains("procPropertySelect"))
                dsBaby.Tables.Remove("procPropertySelect");
            dsBaby.Tables["procBabyDetailSelect1"].TableName = "procPropertySelect";
            // The new PropertyDataSet's own empty notes table is replaced with a copy of the
            // loaded one, so the notes no longer share rows with dsBaby.
            dsBabyNotes = new PropertyDataSet(MainForm.Session.DataConnection.ConnectString);
            dsBabyNotes.Tables.Remove("procPropertySelect");
            dsBabyNotes.Tables.Add(dsBaby.Tables["procPropertySelect"].Copy());

            // Exactly one detail row is expected; zero or several rows make the method return
            // false, and LoadBabyDataForEdit then throws.
            if (dtBaby.Rows.Count == 1)
            {
                DataRow drBaby = dtBaby.Rows[0];
                txtNameFirst.Text = drBaby["first_name"].ToString();
                txtNameLast.Text = drBaby["last_name"].ToString();
                txtNameMiddle.Text = drBaby["middle_names"].ToString();
                txtMedId.Text = drBaby["IDNumber"].ToString();
                txtGestAge.Text = drBaby["gestation_period"].ToString();
                txtICUDays.Text = drBaby["total_days_in_any_nicu"].ToString();
                txtLocation.Text = drBaby["current_location"].ToString();
                        
                txtAltId.Text = drBaby["brn"].ToString();
                txtWeight.Text = drBaby["weight"].ToString();

                // The pound and ounce boxes are filled from the stored grams even when they are
                // hidden, so switching the unit setting still shows the weight.
                if (!drBaby.IsNull("weight"))
                {
                    int pounds, ounces;
                    pounds = ounces = 0;
                    HiTrack_4.BusinessLayer.Common.GetWholePoundsAndOuncesFromGrams((int)Convert.ToInt16(drBaby["weight"]), ref pounds, ref ounces);
                    txtPounds.Text = pounds.ToString();
                    txtOunces.Text = ounces.ToString();
 
                }


                // A future birth date turns the label red, and MaxDate is raised to the day after
                // it, because DateTimePicker refuses a Value later than its MaxDate.
                DateTime birth_dt = (DateTime)drBaby["birth_datetime"];
                if (birth_dt.Date <= DateTime.Today)
                {
                    dtTmPkerBirthDate.Value = (DateTime)drBaby["birth_datetime"];
                }
                else
                {
                    this.lblBirthDate.ForeColor = System.Drawing.Color.Red;
                    dtTmPkerBirthDate.MaxDate = birth_dt.AddDays(1);
                    dtTmPkerBirthDate.Value = (DateTime)drBaby["birth_datetime"];
                }
                
                    
                DateTime time_dt = (DateTime)drBaby["birth_datetime"];
                // The hour and minute lists hold 00–23 and 00–59 in order, so each index equals
                // its value; for example 14:05 selects index 14 and index 5. Midnight falls into
                // the else branch, which gives the same result.
                if (time_dt.TimeOfDay.Hours != 0 || time_dt.Minute != 0)
                {
                    cBxHours.SelectedIndex = time_dt.TimeOfDay.Hours;
                    cBxTimeMin.SelectedIndex = time_dt.Minute;
                }
                else
                {
                    cBxHours.SelectedIndex = 0;
                    cBxTimeMin.SelectedIndex = 0;
                }

                lblInformation.Text = "Change Date: " + drBaby["change_datetime"].ToString();

                if (!drBaby.IsNull("birthing_facility_id"))
                {
                    // The facility id is taken as is and its display name is looked up for the
                    // locked text; a missing facility shows "[blank]" with an empty id.
                    this.lckBirthFacility.SelectedValue = (drBaby["birthing_facility_id"] == System.DBNull.Value ? System.Guid.Empty : (System.Guid)drBaby["birthing_facility_id"]);
                    this.lckBirthFacility.LockedText = CommonFunctions.GetFacilityNameFromID(new Guid(drBaby["birthing_facility_id"].ToString()));
                }
                else
                {
                    this.lckBirthFacility.SelectedValue = System.Guid.Empty;
                    this.lckBirthFacility.LockedText = "[blank]";
                }

                // A database null becomes Guid.Empty, which matches the "[blank]" entry that
                // SetParameters gives the nursery and physician lists.
                lckNursery.SelectedValue = (drBaby["nursery_level_code"] == System.DBNull.Value ? System.Guid.Empty : (System.Guid)drBaby["nursery_level_code"]);
                lckNursery.LockedText = drBaby["nursery_desc"].ToString();

                lckPhysician.SelectedValue = (drBaby["PCP_ID"] == System.DBNull.Value ? System.Guid.Empty : (System.Guid)drBaby["PCP_ID"]);
                lckPhysician.LockedText = drBaby["PCP_FullName"].ToString();

                LoadRace(false);

                string insurance_type = "";
                System.Guid insurance_type_id = System.Guid.Empty;
                string PI = "";
                string IP = "";
                babyDetail.LoadInsuranceForBaby(MainForm.Session.Baby.Id, ref insurance_type, ref insurance_type_id, ref PI, ref IP);

                // The insurance-details button shows "#" when either number is stored and "..."
                // otherwise, as a hint that the panel holds data.
                if (PI != "" || IP != "") btnInsDet.Text = "#"; else btnInsDet.Text = MORE_NOTES_PREVIEW_MSG;
                txtGNum.Text = PI;
                txtIPNum.Text = IP;

                lckInsurance.SelectedValue = insurance_type_id;
                lckInsurance.LockedText = insurance_type;

                // Maps stored codes onto the list order "-Blank-", "Male", "Female": M gives index
                // 1, F gives 2, and anything else gives 0.
                if (drBaby["gender"].ToString() == "M") { ddlGender.SelectedIndex = 1; }
                else if (drBaby["gender"].ToString() == "F") { ddlGender.SelectedIndex = 2; }
                else { ddlGender.SelectedIndex = 0; }


                if (drBaby["deceased"].ToString() == "Y") { calDeceased.Checked = true; }
                DateTime deceased_date;

                // The deceased date is rebuilt from separate day, month and year columns. A
                // combination that is not a real date, such as month 13, throws and falls back to
                // 1970-01-01, which doubles as the "no valid date" value checked below.
                if (drBaby["deceased_date_dy"] != System.DBNull.Value && drBaby["deceased_date_mo"] != System.DBNull.Value && drBaby["deceased_date_yr"] != System.DBNull.Value)
                {
                    try
                    {
                        deceased_date = new DateTime((int)Convert.ToInt16(drBaby["deceased_date_yr"]), (int)Convert.ToInt16(drBaby["deceased_date_mo"]), (int)Convert.ToInt16(drBaby["deceased_date_dy"]));
                        // A valid stored date with the flag not set is treated as inconsistent:
                        // the box is checked and the user is asked to save.
                        if (!calDeceased.Checked)
                        {
                            //Modification for data "failures"  Logical inconsistancy treated as a major error for quality considerations
                            calDeceased.Checked = true;
                            CommonUtilityMethods.DisplayMessageOnError("The Deceased flag from the database was corrected.\n\nPlease save the record to keep this change.");
                        }
                    }
                    catch
                    {
                        deceased_date = new DateTime(1970, 1, 1);
                    }
                }
                else deceased_date = new DateTime(1970, 1, 1);
                if (calDeceased.Checked && deceased_date == new DateTime(1970, 1, 1)) CommonUtilityMethods.DisplayMessageOnError("An invalid Deceased Date was loaded from the database.\n\nPlease correct the Deceased Date and save the record.");
                // A stored deceased date after today is shown anyway, with the calendar's MaxDate
                // raised so it can hold the value; SaveBabyData still refuses to save such a date.
                if (deceased_date > DateTime.Now.Date)
                {
                    CommonUtilityMethods.DisplayMessageOnError("An invalid Deceased Date was loaded from the database.\n\nThe Deceased Date loaded from the database was '" + deceased_date.ToShortDateString() + "'.\nThe Deceased Date cannot be later than the current date.\n\nPlease correct the Deceased Date and save the record.");
                    calDeceased.MaxDate = deceased_date;
                }
                if (calDeceased.Checked) calDeceased.Date = deceased_date;

                // The order list is Single, First, ..., Sixth, so the stored birth_order is used
                // directly as the index. A multiple birth without an order shows First, and a
                // single birth shows Single (index 0).
                if (drBaby["multiple"].ToString() == "Y")
                {
                    if (!drBaby.IsNull("birth_order"))
                    {
                        cBxOrder.SelectedIndex = (int)((byte)drBaby["birth_order"]);
                    }
                    else
                    {
                        cBxOrder.SelectedIndex = 1;
                    }
                }
                else
                {
                    cBxOrder.SelectedIndex = 0;
                }


                // With no primary contact the box stays checked as for a new baby; otherwise it
                // reflects whether the contact holds the role GUID that SaveBirthMother adds and
                // removes.
                if (MainForm.Session.Person.Id == System.Guid.Empty) this.chkBxBirthMother.Checked = true;
                else this.chkBxBirthMother.Checked = babycontact.IsContactRole(MainForm.Session.Baby.Id, MainForm.Session.Person.Id, new System.Guid("CAAABBBB-FA1C-4398-9230-045D3CE59642"));

                this.SetLatestBabyNoteFromDB();
                return true;
            }
            else
            {
                return false;
            }
        }

        public void LoadRace(bool IsNewBaby)
        {
            // Leading tables are dropped until the CODETYPE table is first, so Tables[0] below is
            // the race code list.
            DataSet dsRaceDescriptions = codeTable.getFullCodeTableList("Race");
            while (dsRaceDescriptions.Tables[0].TableName.ToUpper() != "CODETYPE") dsRaceDescriptions.Tables.Remove(dsRaceDescriptions.Tables[0]);
            {
                // Three lists are built: visible assigned races, hidden assigned races (visibility
                // other than 1) and, in dsRaceDescriptions, the races still available.
                DataSet dsAssignedRaces = new DataSet();
                DataSet dsInvisibleAssignedRaces = new DataSet();
                dsAssignedRaces.Tables.Add(dsRaceDescriptions.Tables[0].Clone());
                dsInvisibleAssignedRaces.Tables.Add(dsRaceDescriptions.Tables[0].Clone());
                DataRow[] foundRows; Hashtable param;
                if (!IsNewBaby)
                {
                    param = new Hashtable();
                    param.Add("person_id", MainForm.Session.Baby.Id);
                    personHasRace.Clear();
                    personHasRace.Fill(param, "procPersonHasRaceSelect");
                    foreach (DataRow dr in personHasRace.Tables[0].Rows)
                    {
                        // Each stored race code is looked up in the code table. Anything other
                        // than exactly one match shows an error; with no match the code is
                        // skipped, and with several the first match is used.
                        foundRows = dsRaceDescriptions.Tables[0].Select("code='" + dr["race_code"].ToString() + "'");
                        if (foundRows.Length != 1) MessageBox.Show("Did not find expected Race Code '" + dr["race_code"] + "' in the system Race table.", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
                        if (foundRows.Length == 0) continue;
                        if (Convert.ToInt16(foundRows[0]["visibility"]) == 1) dsAssignedRaces.Tables[0].Rows.Add(dsAssignedRaces.Tables[0].NewRow().ItemArray = foundRows[0].ItemArray);
                        else dsInvisibleAssignedRaces.Tables[0].Rows.Add(dsInvisibleAssignedRaces.Tables[0].NewRow().ItemArray = foundRows[0].ItemArray);
                    }
                    // Assigned codes are removed from the available list so that no race appears
                    // on both sides of the selector.
                    foreach (DataRow dr in dsAssignedRaces.Tables[0].Rows) dsRaceDescriptions.Tables[0].Rows.Remove(dsRaceDescriptions.Tables[0].Select("code = '" + dr["code"].ToString() + "'")[0]);
                    foreach (DataRow dr in dsInvisibleAssignedRaces.Tables[0].Rows) dsRaceDescriptions.Tables[0].Rows.Remove(dsRaceDescriptions.Tables[0].Select("code = '" + dr["code"].ToString() + "'")[0]);
                }
                // Hidden codes are never offered for selection; hidden codes that are already
                // assigned travel separately, so SaveRace can write them back.
                foundRows = dsRaceDescriptions.Tables[0].Select("visibility=0");
                foreach (DataRow dr in foundRows) dsRaceDescriptions.Tables[0].Rows.Remove(dr);
                this.multiRace.BindData(dsAssignedRaces, dsRaceDescriptions, dsInvisibleAssignedRaces, "description", "code", "Assigned Races", "Unassigned Races", "Races", true, true);
            }
        }

        public void SetLatestBabyNoteFromDB()
        {
            // Does something only when notes were loaded; otherwise the host receives Guid.Empty
            // and the preview falls back to the empty-notes text.
            if (this.dsBabyNotes != null && dsBabyNotes.Tables.Contains("procPropertySelect") && dsBabyNotes.Tables["procPropertySelect"].Rows.Count > 0)
            {                
                DataTable dtProperty = this.dsBabyNotes.Tables["procPropertySelect"];
                DataRow dr = dtProperty.Rows[0];
                // Prefers the newest property named Baby, ordered by change_datetime and then by
                // date_created, both newest first, and previews its value alone.
                DataRow[] selectedRows = dtProperty.Select("property_name = 'Baby'"
                                                  , "change_datetime desc, date_created desc");

                string returnstr = "";

                if (selectedRows.Length > 0)
                {
                    dr = selectedRows[0];
                    returnstr = CommonFunctions.NullValueString(ref dr, "value");
                }
                else
                {
                    // Without a Baby note the first row is previewed as name=value. An Early
                    // Intervention row needs the "Intervention" right and a Test row needs the
                    // "Screening" right; without that right the preview is blank.
                    dr = dtProperty.Rows[0];
                    if (CommonFunctions.NullValueString(ref dr, "property_name") == "Early Intervention" && !MainForm.Session.User.AccessRights.Contains("Intervention"))
                    {
                        returnstr = "";
                    }
                    else if (CommonFunctions.NullValueString(ref dr, "property_name") == "Test" && !MainForm.Session.User.AccessRights.Contains("Screening"))
                    {
                        returnstr = "";

                    }
                    else
                        returnstr = CommonFunctions.NullValueString(ref dr, "property_name") + "=" + CommonFunctions.NullValueString(ref dr, "value");
                }
                if (NotesIDChanged != null)
                {
                    // The host is given the id of the row that was chosen even when its text is
                    // withheld by the rights checks.
                    NotesIDChanged(new System.Guid(dr["id"].ToString()));
                }
                SetNotePreviewText(returnstr);
            }
            else
            {
                if (NotesIDChanged != null)
                {
                    NotesIDChanged(System.Guid.Empty);
                }
                SetNotePreviewText(string.Empty);
            }
        }

        private void SetupDDLs()
        {
            // dsBaby first holds the drop-down lists; FillBabyDataFieldsFromDB later reuses the
            // field for the baby detail result.
            dsBaby = babyDetail.fillDropDownList(MainForm.Session.Protocol.Id);

            ddlGender.SelectedIndex = 0;

            // Nursery and insurance get a "[blank]" entry valued Guid.Empty, which SaveBabyData
            // and the insurance check use to mean "none". The birth facility list has no such
            // entry.
            lckNursery.SetParameters(this.dsBaby.Tables["nursery"], "[blank]", System.Guid.Empty, "description", "code");
            lckBirthFacility.SetParameters(this.dsBaby.Tables["procBabyAddSelectFacility"], "party_name", "id");
            lckInsurance.SetParameters(this.dsBaby.Tables["Insurance_Type"], "[blank]", System.Guid.Empty, "description", "code");

            SetupDoctorDDL();

            cBxHours.Items.Clear();
            cBxTimeMin.Items.Clear();
            for (short i = 0; i < 24; i++)
            {
                // Zero-padding gives "00".."23" and "00".."59", keeping each index equal to its
                // numeric value. SaveBabyData relies on this when it adds SelectedIndex as hours
                // and minutes.
                cBxHours.Items.Add((i < 10 ? "0" : "") + i);
            }
            for (short i = 0; i < 60; i++)
            {
                cBxTimeMin.Items.Add((i < 10 ? "0" : "") + i);
            }
            cBxHours.SelectedIndex = cBxTimeMin.SelectedIndex = 0;
        }

        private void SetupDoctorDDL()
        {
            // The physician list comes from the session facility's doctors; SetupDoctorDDL is
            // called again on a rebinding load.
            DataSet dsDocs = MainForm.Session.Facility.FacilityDoctors;
            lckPhysician.SetParameters(dsDocs.Tables["PCP"], "[blank]", System.Guid.Empty, "FullName", "id");
        }

        private void ClearFields()
        {
            this.lblBirthDate.ForeColor = System.Drawing.Color.Black;
            // Today at 00:00 plus one day minus one minute is today at 23:59, so the picker allows
            // any time today but no later date.
            dtTmPkerBirthDate.MaxDate =  System.DateTime.Today.AddDays(1).AddMinutes(-1);
            dtTmPkerBirthDate.Value = DateTime.Today;

            txtNameFirst.Text = "";
            txtNameLast.Text = "";
            txtMedId.Text = "";
            txtGestAge.Text = "";
            txtICUDays.Text = "";
            txtLocation.Text = "";
            txtWeight.Text = "";
            txtPounds.Text = "";
            txtOunces.Text = "";

            this.cBxOrder.SelectedIndex = 0;

            // Index -1 leaves the four lockable lists with no selection until a load or an
            // auto-fill sets them.
            this.lckBirthFacility.SelectedIndex = -1;
            this.lckNursery.SelectedIndex = -1;
            this.lckInsurance.SelectedIndex = -1;
            this.lckPhysician.SelectedIndex = -1;

            this.txtIPNum.Text = "";
            this.txtGNum.Text = "";
        }

        public bool IsNewBaby()
        {
            // True until SaveBabyData's first successful insert switches the control to Edit mode.
            return (mode == SAVE_MODE.Add);
        }

        /// <summary> 
        /// Clean up any resources being used.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            // Disposes the designer component container only when called from Dispose, not from a
            // finalizer.
            if (disposing)
            {
                if (components != null)
                {
                    components.Dispose();
                }
            }
            base.Dispose(disposing);
        }

        #region Component Designer generated code
        /// <summary> 
        /// Required method for Designer support - do not modify 
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(BabyInformation));
            this.grpBxBabyInfo = new System.Windows.Forms.GroupBox();
            this.lblNotes = new System.Windows.Forms.Label();
            this.multiRace = new MultiSelectLauncher.MultiSelectLauncher();
            this.lblOunces = new System.Windows.Forms.Label();
            this.lblPounds = new System.Windows.Forms.Label();
            this.txtOunces = new System.Windows.Forms.TextBox();
            this.txtPounds = new System.Windows.Forms.TextBox();
            this.lblGrams = new System.Windows.Forms.Label();
            this.txtWeight = new System.Windows.Forms.TextBox();
            this.calDeceased = new HiTrack_4_Win_PL.Controls.HTCalendar();
            this.lckInsurance = new HiTrack_4_Win_PL.Controls.LockableDDL();
            this.lckNursery = new HiTrack_4_Win_PL.Controls.LockableDDL();
            this.lckPhysician = new HiTrack_4_Win_PL.Controls.LockableDDL();
            this.dtTmPkerBirthDate = new System.Windows.Forms.DateTimePicker();
            this.lblDeceased = new System.Windows.Forms.Label();
            this.lblICUDays = new System.Windows.Forms.Label();
            this.txtICUDays = new System.Windows.Forms.TextBox();
            this.lblPhysician = new System.Windows.Forms.Label();
            this.lblInsurance = new System.Windows.Forms.Label();
            this.lblLocation = new System.Windows.Forms.Label();
            this.txtLocation = new System.Windows.Forms.TextBox();
            this.lblNursery = new System.Windows.Forms.Label();
            this.lblBirthFacility = new System.Windows.Forms.Label();
            this.lblGestationalAge = new System.Windows.Forms.Label();
            this.txtGestAge = new System.Windows.Forms.TextBox();
            this.ddlGender = new System.Windows.Forms.ComboBox();
            this.lblGender = new System.Windows.Forms.Label();
            this.lblWeight = new System.Windows.Forms.Label();
            this.cBxOrder = new System.Windows.Forms.ComboBox();
            this.lblOrder = new System.Windows.Forms.Label();
            this.cBxTimeMin = new System.Windows.Forms.ComboBox();
            this.lblTimeColon = new System.Windows.Forms.Label();
            this.cBxHours = new System.Windows.Forms.ComboBox();
            this.lblTime = new System.Windows.Forms.Label();
            this.lblBirthDate = new System.Windows.Forms.Label();
            this.lblRace = new System.Windows.Forms.Label();
            this.lblAltId = new System.Windows.Forms.Label();
            this.txtAltId = new System.Windows.Forms.TextBox();
            this.lblNameMiddle = new System.Windows.Forms.Label();
            this.txtNameMiddle = new System.Windows.Forms.TextBox();
            this.lblNameFirst = new System.Windows.Forms.Label();
            this.txtNameFirst = new System.Windows.Forms.TextBox();
            this.lblNameLast = new System.Windows.Forms.Label();
            this.txtNameLast = new System.Windows.Forms.TextBox();
            this.lblMedId = new System.Windows.Forms.Label();
            this.txtMedId = new System.Windows.Forms.TextBox();
            this.lckBirthFacility = new HiTrack_4_Win_PL.Controls.LockableDDL();
            this.txtNotePreview = new System.Windows.Forms.TextBox();
            this.btnSave = new System.Windows.Forms.Button();
            this.personDetails1 = new HiTrack_4_Win_PL.Controls.PersonDetails();
            this.gbxPrimaryContact = new System.Windows.Forms.GroupBox();
            this.chkBxBirthMother = new System.Windows.Forms.CheckBox();
            this.lblBirthMother = new System.Windows.Forms.Label();
            this.lblInformation = new System.Windows.Forms.Label();
            this.lblMedIdInfo = new System.Windows.Forms.Label();
            this.btnInsDet = new System.Windows.Forms.Button();
            this.gbxInsDets = new System.Windows.Forms.GroupBox();
            this.label1 = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.txtGNum = new System.Windows.Forms.TextBox();
            this.txtIPNum = new System.Windows.Forms.TextBox();
            this.grpBxBabyInfo.SuspendLayout();
            this.gbxPrimaryContact.SuspendLayout();
            this.gbxInsDets.SuspendLayout();
            this.SuspendLayout();
            // 
            // grpBxBabyInfo
            // 
            this.grpBxBabyInfo.Controls.Add(this.gbxInsDets);
            this.grpBxBabyInfo.Controls.Add(this.btnInsDet);
            this.grpBxBabyInfo.Controls.Add(this.lblNotes);
            this.grpBxBabyInfo.Controls.Add(this.multiRace);
            this.grpBxBabyInfo.Controls.Add(this.lblOunces);
            this.grpBxBabyInfo.Controls.Add(this.lblPounds);
            this.grpBxBabyInfo.Controls.Add(this.txtOunces);
            this.grpBxBabyInfo.Controls.Add(this.txtPounds);
            this.grpBxBabyInfo.Controls.Add(this.lblGrams);
            this.grpBxBabyInfo.Controls.Add(this.txtWeight);
            this.grpBxBabyInfo.Controls.Add(this.calDeceased);
            this.grpBxBabyInfo.Controls.Add(this.lckInsurance);
            this.grpBxBabyInfo.Controls.Add(this.lckNursery);
            this.grpBxBabyInfo.Controls.Add(this.lckPhysician);
            this.grpBxBabyInfo.Controls.Add(this.dtTmPkerBirthDate);
            this.grpBxBabyInfo.Controls.Add(this.lblDeceased);
            this.grpBxBabyInfo.Controls.Add(this.lblICUDays);
            this.grpBxBabyInfo.Controls.Add(this.txtICUDays);
            this.grpBxBabyInfo.Controls.Add(this.lblPhysician);
            this.grpBxBabyInfo.Controls.Add(this.lblInsurance);
            this.grpBxBabyInfo.Controls.Add(this.lblLocation);
            this.grpBxBabyInfo.Controls.Add(this.txtLocation);
            this.grpBxBabyInfo.Controls.Add(this.lblNursery);
            this.grpBxBabyInfo.Controls.Add(this.lblBirthFacility);
            this.grpBxBabyInfo.Controls.Add(this.lblGestationalAge);
            this.grpBxBabyInfo.Controls.Add(this.txtGestAge);
            this.grpBxBabyInfo.Controls.Add(this.ddlGender);
            this.grpBxBabyInfo.Controls.Add(this.lblGender);
            this.grpBxBabyInfo.Controls.Add(this.lblWeight);
            this.grpBxBabyInfo.Controls.Add(this.cBxOrder);
            this.grpBxBabyInfo.Controls.Add(this.lblOrder);
            this.grpBxBabyInfo.Controls.Add(this.cBxTimeMin);
            this.grpBxBabyInfo.Controls.Add(this.lblTimeColon);
            this.grpBxBabyInfo.Controls.Add(this.cBxHours);
            this.grpBxBabyInfo.Controls.Add(this.lblTime);
            this.grpBxBabyInfo.Controls.Add(this.lblBirthDate);
            this.grpBxBabyInfo.Controls.Add(this.lblRace);
            this.grpBxBabyInfo.Controls.Add(this.lblAltId);
            this.grpBxBabyInfo.Controls.Add(this.txtAltId);
            this.grpBxBabyInfo.Controls.Add(this.lblNameMiddle);
            this.grpBxBabyInfo.Controls.Add(this.txtNameMiddle);
            this.grpBxBabyInfo.Controls.Add(this.lblNameFirst);
            this.grpBxBabyInfo.Controls.Add(this.txtNameFirst);
            this.grpBxBabyInfo.Controls.Add(this.lblNameLast);
            this.grpBxBabyInfo.Controls.Add(this.txtNameLast);
            this.grpBxBabyInfo.Controls.Add(this.lblMedId);
            this.grpBxBabyInfo.Controls.Add(this.txtMedId);
            this.grpBxBabyInfo.Controls.Add(this.lckBirthFacility);
            this.grpBxBabyInfo.Controls.Add(this.txtNotePreview);
            this.grpBxBabyInfo.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.grpBxBabyInfo.ForeColor = System.Drawing.Color.Black;
            this.grpBxBabyInfo.Location = new System.Drawing.Point(8, 0);
            this.grpBxBabyInfo.Name = "grpBxBabyInfo";
            this.grpBxBabyInfo.Size = new System.Drawing.Size(712, 232);
            this.grpBxBabyInfo.TabIndex = 0;
            this.grpBxBabyInfo.TabStop = false;
            this.grpBxBabyInfo.Text = "  Baby";
            this.grpBxBabyInfo.Paint += new System.Windows.Forms.PaintEventHandler(this.grpBxBabyInfo_Paint);
            // 
            // lblNotes
            // 
            this.lblNotes.AutoSize = true;
            this.lblNotes.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point,
                ((System.Byte)(0)));
            this.lblNotes.ForeColor = System.Drawing.Color.Black;
            this.lblNotes.Location = new System.Drawing.Point(271, 206);
            this.lblNotes.Name = "lblNotes";
            this.lblNotes.Size = new System.Drawing.Size(47, 16);
            this.lblNotes.TabIndex = 208;
            this.lblNotes.Text = "Notes:";
            this.lblNotes.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // multiRace
            // 
            this.multiRace.BackColorForControl = System.Drawing.Color.White;
            this.multiRace.Location = new System.Drawing.Point(100, 176);
            this.multiRace.Name = "multiRace";
            this.multiRace.Size = new System.Drawing.Size(132, 24);
            this.multiRace.TabIndex = 16;
            // 
            // lblOunces
            // 
            this.lblOunces.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold);
            this.lblOunces.Location = new System.Drawing.Point(400, 115);
            this.lblOunces.Name = "lblOunces";
            this.lblOunces.Size = new System.Drawing.Size(24, 16);
            this.lblOunces.TabIndex = 206;
            this.lblOunces.Text = "oz";
            // 
            // lblPounds
            // 
            this.lblPounds.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold);
            this.lblPounds.Location = new System.Drawing.Point(347, 115);
            this.lblPounds.Name = "lblPounds";
            this.lblPounds.Size = new System.Drawing.Size(24, 16);
            this.lblPounds.TabIndex = 205;
            this.lblPounds.Text = "lbs";
            // 
            // txtOunces
            // 
            this.txtOunces.Font = new System.Drawing.Font("Arial", 10F);
            this.txtOunces.Location = new System.Drawing.Point(376, 109);
            this.txtOunces.MaxLength = 2;
            this.txtOunces.Name = "txtOunces";
            this.txtOunces.Size = new System.Drawing.Size(24, 23);
            this.txtOunces.TabIndex = 9;
            // 
            // txtPounds
            // 
            this.txtPounds.Font = new System.Drawing.Font("Arial", 10F);
            this.txtPounds.Location = new System.Drawing.Point(322, 109);
            this.txtPounds.MaxLength = 2;
            this.txtPounds.Name = "txtPounds";
            this.txtPounds.Size = new System.Drawing.Size(24, 23);
            this.txtPounds.TabIndex = 8;
            // 
            // lblGrams
            // 
            this.lblGrams.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.lblGrams.ForeColor = System.Drawing.Color.Black;
            this.lblGrams.Location = new System.Drawing.Point(382, 109);
            this.lblGrams.Name = "lblGrams";
            this.lblGrams.Size = new System.Drawing.Size(24, 24);
            this.lblGrams.TabIndex = 201;
            this.lblGrams.Text = "g";
            this.lblGrams.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // txtWeight
            // 
            this.txtWeight.Font = new System.Drawing.Font("Arial", 10F);
            this.txtWeight.Location = new System.Drawing.Point(322, 109);
            this.txtWeight.MaxLength = 5;
            this.txtWeight.Name = "txtWeight";
            this.txtWeight.Size = new System.Drawing.Size(56, 23);
            this.txtWeight.TabIndex = 10;
            // 
            // calDeceased
            // 
            this.calDeceased.Checked = false;
            this.calDeceased.Date = new System.DateTime(1900, 1, 1, 0, 0, 0, 0);
            this.calDeceased.Location = new System.Drawing.Point(99, 204);
            this.calDeceased.MaxDate = new System.DateTime(2999, 12, 31, 0, 0, 0, 0);
            this.calDeceased.MinDate = new System.DateTime(1970, 1, 1, 0, 0, 0, 0);
            this.calDeceased.MustEnterDate = false;
            this.calDeceased.Name = "calDeceased";
            this.calDeceased.Size = new System.Drawing.Size(112, 24);
            this.calDeceased.TabIndex = 17;
            // 
            // lckInsurance
            // 
            this.lckInsurance.DisplayMember = "";
            this.lckInsurance.Location = new System.Drawing.Point(100, 148);
            this.lckInsurance.LockedText = "Value Unavailable";
            this.lckInsurance.LockedValue = null;
            this.lckInsurance.LockingAvailable = true;
            this.lckInsurance.LockMessage = "";
            this.lckInsurance.Name = "lckInsurance";
            this.lckInsurance.SelectedIndex = 0;
            this.lckInsurance.SelectedText = "Value Unavailable";
            this.lckInsurance.SelectedValue = null;
            this.lckInsurance.Size = new System.Drawing.Size(130, 24);
            this.lckInsurance.TabIndex = 15;
            this.lckInsurance.UnlockMessage = "";
            this.lckInsurance.ValueMember = "";
            // 
            // lckNursery
            // 
            this.lckNursery.DisplayMember = "";
            this.lckNursery.Location = new System.Drawing.Point(506, 52);
            this.lckNursery.LockedText = "Value Unavailable";
            this.lckNursery.LockedValue = null;
            this.lckNursery.LockingAvailable = true;
            this.lckNursery.LockMessage = "";
            this.lckNursery.Name = "lckNursery";
            this.lckNursery.SelectedIndex = 0;
            this.lckNursery.SelectedText = "Value Unavailable";
            this.lckNursery.SelectedValue = null;
            this.lckNursery.Size = new System.Drawing.Size(192, 24);
            this.lckNursery.TabIndex = 12;
            this.lckNursery.UnlockMessage = "";
            this.lckNursery.ValueMember = "";
            // 
            // lckPhysician
            // 
            this.lckPhysician.DisplayMember = "";
            this.lckPhysician.Location = new System.Drawing.Point(506, 148);
            this.lckPhysician.LockedText = "Value Unavailable";
            this.lckPhysician.LockedValue = null;
            this.lckPhysician.LockingAvailable = true;
            this.lckPhysician.LockMessage = "";
            this.lckPhysician.Name = "lckPhysician";
            this.lckPhysician.SelectedIndex = 0;
            this.lckPhysician.SelectedText = "Value Unavailable";
            this.lckPhysician.SelectedValue = null;
            this.lckPhysician.Size = new System.Drawing.Size(192, 24);
            this.lckPhysician.TabIndex = 20;
            this.lckPhysician.UnlockMessage = "";
            this.lckPhysician.ValueMember = "";
            // 
            // dtTmPkerBirthDate
            // 
            this.dtTmPkerBirthDate.Font = new System.Drawing.Font("Arial", 10F);
            this.dtTmPkerBirthDate.Location = new System.Drawing.Point(322, 24);
            this.dtTmPkerBirthDate.Name = "dtTmPkerBirthDate";
            this.dtTmPkerBirthDate.Size = new System.Drawing.Size(88, 23);
            this.dtTmPkerBirthDate.TabIndex = 4;
            this.dtTmPkerBirthDate.Value = new System.DateTime(2004, 1, 1, 0, 0, 0, 0);
            // 
            // lblDeceased
            // 
            this.lblDeceased.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.lblDeceased.ForeColor = System.Drawing.Color.Black;
            this.lblDeceased.Location = new System.Drawing.Point(27, 204);
            this.lblDeceased.Name = "lblDeceased";
            this.lblDeceased.Size = new System.Drawing.Size(72, 24);
            this.lblDeceased.TabIndex = 42;
            this.lblDeceased.Text = "Deceased:";
            this.lblDeceased.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // lblICUDays
            // 
            this.lblICUDays.AutoSize = true;
            this.lblICUDays.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.lblICUDays.ForeColor = System.Drawing.Color.Black;
            this.lblICUDays.Location = new System.Drawing.Point(250, 180);
            this.lblICUDays.Name = "lblICUDays";
            this.lblICUDays.Size = new System.Drawing.Size(68, 16);
            this.lblICUDays.TabIndex = 40;
            this.lblICUDays.Text = "ICU Days:";
            this.lblICUDays.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // txtICUDays
            // 
            this.txtICUDays.Font = new System.Drawing.Font("Arial", 10F);
            this.txtICUDays.Location = new System.Drawing.Point(322, 177);
            this.txtICUDays.MaxLength = 3;
            this.txtICUDays.Name = "txtICUDays";
            this.txtICUDays.Size = new System.Drawing.Size(72, 23);
            this.txtICUDays.TabIndex = 19;
            // 
            // lblPhysician
            // 
            this.lblPhysician.AutoSize = true;
            this.lblPhysician.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.lblPhysician.ForeColor = System.Drawing.Color.Black;
            this.lblPhysician.Location = new System.Drawing.Point(431, 148);
            this.lblPhysician.Name = "lblPhysician";
            this.lblPhysician.Size = new System.Drawing.Size(73, 16);
            this.lblPhysician.TabIndex = 37;
            this.lblPhysician.Text = "Physician:";
            this.lblPhysician.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // lblInsurance
            // 
            this.lblInsurance.AutoSize = true;
            this.lblInsurance.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.lblInsurance.ForeColor = System.Drawing.Color.Black;
            this.lblInsurance.Location = new System.Drawing.Point(25, 148);
            this.lblInsurance.Name = "lblInsurance";
            this.lblInsurance.Size = new System.Drawing.Size(74, 16);
            this.lblInsurance.TabIndex = 35;
            this.lblInsurance.Text = "Insurance:";
            this.lblInsurance.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // lblLocation
            // 
            this.lblLocation.AutoSize = true;
            this.lblLocation.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.lblLocation.ForeColor = System.Drawing.Color.Black;
            this.lblLocation.Location = new System.Drawing.Point(437, 83);
            this.lblLocation.Name = "lblLocation";
            this.lblLocation.Size = new System.Drawing.Size(67, 16);
            this.lblLocation.TabIndex = 34;
            this.lblLocation.Text = "Location:";
            this.lblLocation.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // txtLocation
            // 
            this.txtLocation.Font = new System.Drawing.Font("Arial", 10F);
            this.txtLocation.Location = new System.Drawing.Point(506, 80);
            this.txtLocation.MaxLength = 64;
            this.txtLocation.Name = "txtLocation";
            this.txtLocation.Size = new System.Drawing.Size(192, 23);
            this.txtLocation.TabIndex = 13;
            // 
            // lblNursery
            // 
            this.lblNursery.AutoSize = true;
            this.lblNursery.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.lblNursery.ForeColor = System.Drawing.Color.Black;
            this.lblNursery.Location = new System.Drawing.Point(442, 55);
            this.lblNursery.Name = "lblNursery";
            this.lblNursery.Size = new System.Drawing.Size(60, 16);
            this.lblNursery.TabIndex = 31;
            this.lblNursery.Text = "Nursery:";
            this.lblNursery.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // lblBirthFacility
            // 
            this.lblBirthFacility.AutoSize = true;
            this.lblBirthFacility.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.lblBirthFacility.ForeColor = System.Drawing.Color.Black;
            this.lblBirthFacility.Location = new System.Drawing.Point(412, 27);
            this.lblBirthFacility.Name = "lblBirthFacility";
            this.lblBirthFacility.Size = new System.Drawing.Size(92, 16);
            this.lblBirthFacility.TabIndex = 29;
            this.lblBirthFacility.Text = "Birth Facility:";
            this.lblBirthFacility.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // lblGestationalAge
            // 
            this.lblGestationalAge.AutoSize = true;
            this.lblGestationalAge.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.lblGestationalAge.ForeColor = System.Drawing.Color.Black;
            this.lblGestationalAge.Location = new System.Drawing.Point(245, 148);
            this.lblGestationalAge.Name = "lblGestationalAge";
            this.lblGestationalAge.Size = new System.Drawing.Size(73, 16);
            this.lblGestationalAge.TabIndex = 28;
            this.lblGestationalAge.Text = "Gest. Age:";
            this.lblGestationalAge.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // txtGestAge
            // 
            this.txtGestAge.Font = new System.Drawing.Font("Arial", 10F);
            this.txtGestAge.Location = new System.Drawing.Point(322, 148);
            this.txtGestAge.MaxLength = 3;
            this.txtGestAge.Name = "txtGestAge";
            this.txtGestAge.Size = new System.Drawing.Size(72, 23);
            this.txtGestAge.TabIndex = 18;
            // 
            // ddlGender
            // 
            this.ddlGender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlGender.Font = new System.Drawing.Font("Arial", 10F);
            this.ddlGender.Items.AddRange(new object[] {
            "-Blank-",
            "Male",
            "Female"});
            this.ddlGender.Location = new System.Drawing.Point(506, 108);
            this.ddlGender.Name = "ddlGender";
            this.ddlGender.Size = new System.Drawing.Size(88, 24);
            this.ddlGender.TabIndex = 14;
            // 
            // lblGender
            // 
            this.lblGender.AutoSize = true;
            this.lblGender.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.lblGender.ForeColor = System.Drawing.Color.Black;
            this.lblGender.Location = new System.Drawing.Point(447, 111);
            this.lblGender.Name = "lblGender";
            this.lblGender.Size = new System.Drawing.Size(59, 16);
            this.lblGender.TabIndex = 25;
            this.lblGender.Text = "Gender:";
            this.lblGender.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // lblWeight
            // 
            this.lblWeight.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.lblWeight.ForeColor = System.Drawing.Color.Black;
            this.lblWeight.Location = new System.Drawing.Point(242, 111);
            this.lblWeight.Name = "lblWeight";
            this.lblWeight.Size = new System.Drawing.Size(74, 18);
            this.lblWeight.TabIndex = 23;
            this.lblWeight.Text = "Weight:";
            this.lblWeight.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // cBxOrder
            // 
            this.cBxOrder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cBxOrder.Font = new System.Drawing.Font("Arial", 10F);
            this.cBxOrder.Items.AddRange(new object[] {
            "Single",
            "First",
            "Second",
            "Third",
            "Fourth",
            "Fifth",
            "Sixth"});
            this.cBxOrder.Location = new System.Drawing.Point(322, 80);
            this.cBxOrder.Name = "cBxOrder";
            this.cBxOrder.Size = new System.Drawing.Size(88, 24);
            this.cBxOrder.TabIndex = 7;
            // 
            // lblOrder
            // 
            this.lblOrder.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.lblOrder.ForeColor = System.Drawing.Color.Black;
            this.lblOrder.Location = new System.Drawing.Point(242, 83);
            this.lblOrder.Name = "lblOrder";
            this.lblOrder.Size = new System.Drawing.Size(74, 18);
            this.lblOrder.TabIndex = 20;
            this.lblOrder.Text = "Order:";
            this.lblOrder.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // cBxTimeMin
            // 
            this.cBxTimeMin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cBxTimeMin.Font = new System.Drawing.Font("Arial", 10F);
            this.cBxTimeMin.Location = new System.Drawing.Point(370, 52);
            this.cBxTimeMin.Name = "cBxTimeMin";
            this.cBxTimeMin.Size = new System.Drawing.Size(40, 24);
            this.cBxTimeMin.TabIndex = 6;
            // 
            // lblTimeColon
            // 
            this.lblTimeColon.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.lblTimeColon.Location = new System.Drawing.Point(378, 52);
            this.lblTimeColon.Name = "lblTimeColon";
            this.lblTimeColon.Size = new System.Drawing.Size(8, 24);
            this.lblTimeColon.TabIndex = 18;
            this.lblTimeColon.Text = ":";
            this.lblTimeColon.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // cBxHours
            // 
            this.cBxHours.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cBxHours.Font = new System.Drawing.Font("Arial", 10F);
            this.cBxHours.Location = new System.Drawing.Point(322, 52);
            this.cBxHours.Name = "cBxHours";
            this.cBxHours.Size = new System.Drawing.Size(40, 24);
            this.cBxHours.TabIndex = 5;
            // 
            // lblTime
            // 
            this.lblTime.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.lblTime.ForeColor = System.Drawing.Color.Black;
            this.lblTime.Location = new System.Drawing.Point(242, 55);
            this.lblTime.Name = "lblTime";
            this.lblTime.Size = new System.Drawing.Size(74, 18);
            this.lblTime.TabIndex = 16;
            this.lblTime.Text = "Time:";
            this.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // lblBirthDate
            // 
            this.lblBirthDate.AutoSize = true;
            this.lblBirthDate.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.lblBirthDate.ForeColor = System.Drawing.Color.Black;
            this.lblBirthDate.Location = new System.Drawing.Point(242, 27);
            this.lblBirthDate.Name = "lblBirthDate";
            this.lblBirthDate.Size = new System.Drawing.Size(75, 16);
            this.lblBirthDate.TabIndex = 15;
            this.lblBirthDate.Text = "Birth-Date:";
            this.lblBirthDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // lblRace
            // 
            this.lblRace.AutoSize = true;
            this.lblRace.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.lblRace.ForeColor = System.Drawing.Color.Black;
            this.lblRace.Location = new System.Drawing.Point(58, 179);
            this.lblRace.Name = "lblRace";
            this.lblRace.Size = new System.Drawing.Size(44, 16);
            this.lblRace.TabIndex = 10;
            this.lblRace.Text = "Race:";
            this.lblRace.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // lblAltId
            // 
            this.lblAltId.AutoSize = true;
            this.lblAltId.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.lblAltId.ForeColor = System.Drawing.Color.Black;
            this.lblAltId.Location = new System.Drawing.Point(455, 180);
            this.lblAltId.Name = "lblAltId";
            this.lblAltId.Size = new System.Drawing.Size(50, 16);
            this.lblAltId.TabIndex = 9;
            this.lblAltId.Text = "Alt. ID:";
            this.lblAltId.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // txtAltId
            // 
            this.txtAltId.Font = new System.Drawing.Font("Arial", 10F);
            this.txtAltId.Location = new System.Drawing.Point(506, 177);
            this.txtAltId.MaxLength = 21;
            this.txtAltId.Name = "txtAltId";
            this.txtAltId.Size = new System.Drawing.Size(105, 23);
            this.txtAltId.TabIndex = 20;
            // 
            // lblNameMiddle
            // 
            this.lblNameMiddle.AutoSize = true;
            this.lblNameMiddle.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.lblNameMiddle.ForeColor = System.Drawing.Color.Black;
            this.lblNameMiddle.Location = new System.Drawing.Point(44, 108);
            this.lblNameMiddle.Name = "lblNameMiddle";
            this.lblNameMiddle.Size = new System.Drawing.Size(55, 16);
            this.lblNameMiddle.TabIndex = 7;
            this.lblNameMiddle.Text = "Middle:";
            this.lblNameMiddle.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // txtNameMiddle
            // 
            this.txtNameMiddle.Font = new System.Drawing.Font("Arial", 10F);
            this.txtNameMiddle.Location = new System.Drawing.Point(100, 108);
            this.txtNameMiddle.MaxLength = 50;
            this.txtNameMiddle.Name = "txtNameMiddle";
            this.txtNameMiddle.Size = new System.Drawing.Size(130, 23);
            this.txtNameMiddle.TabIndex = 3;
            // 
            // lblNameFirst
            // 
            this.lblNameFirst.AutoSize = true;
            this.lblNameFirst.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.lblNameFirst.ForeColor = System.Drawing.Color.Black;
            this.lblNameFirst.Location = new System.Drawing.Point(60, 80);
            this.lblNameFirst.Name = "lblNameFirst";
            this.lblNameFirst.Size = new System.Drawing.Size(39, 16);
            this.lblNameFirst.TabIndex = 5;
            this.lblNameFirst.Text = "First:";
            this.lblNameFirst.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // txtNameFirst
            // 
            this.txtNameFirst.Font = new System.Drawing.Font("Arial", 10F);
            this.txtNameFirst.Location = new System.Drawing.Point(100, 80);
            this.txtNameFirst.MaxLength = 50;
            this.txtNameFirst.Name = "txtNameFirst";
            this.txtNameFirst.Size = new System.Drawing.Size(130, 23);
            this.txtNameFirst.TabIndex = 2;
            // 
            // lblNameLast
            // 
            this.lblNameLast.AutoSize = true;
            this.lblNameLast.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.lblNameLast.ForeColor = System.Drawing.Color.Black;
            this.lblNameLast.Location = new System.Drawing.Point(20, 54);
            this.lblNameLast.Name = "lblNameLast";
            this.lblNameLast.Size = new System.Drawing.Size(79, 16);
            this.lblNameLast.TabIndex = 3;
            this.lblNameLast.Text = "Name-Last:";
            this.lblNameLast.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // txtNameLast
            // 
            this.txtNameLast.Font = new System.Drawing.Font("Arial", 10F);
            this.txtNameLast.Location = new System.Drawing.Point(100, 52);
            this.txtNameLast.MaxLength = 50;
            this.txtNameLast.Name = "txtNameLast";
            this.txtNameLast.Size = new System.Drawing.Size(130, 23);
            this.txtNameLast.TabIndex = 1;
            // 
            // lblMedId
            // 
            this.lblMedId.AutoSize = true;
            this.lblMedId.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.lblMedId.ForeColor = System.Drawing.Color.Black;
            this.lblMedId.Location = new System.Drawing.Point(20, 26);
            this.lblMedId.Name = "lblMedId";
            this.lblMedId.Size = new System.Drawing.Size(79, 16);
            this.lblMedId.TabIndex = 1;
            this.lblMedId.Text = "Medical ID:";
            this.lblMedId.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // txtMedId
            // 
            this.txtMedId.Font = new System.Drawing.Font("Arial", 10F);
            this.txtMedId.Location = new System.Drawing.Point(100, 24);
            this.txtMedId.MaxLength = 40;
            this.txtMedId.Name = "txtMedId";
            this.txtMedId.Size = new System.Drawing.Size(130, 23);
            this.txtMedId.TabIndex = 0;
            // 
            // lckBirthFacility
            // 
            this.lckBirthFacility.DisplayMember = "";
            this.lckBirthFacility.Location = new System.Drawing.Point(506, 24);
            this.lckBirthFacility.LockedText = "Value Unavailable";
            this.lckBirthFacility.LockedValue = null;
            this.lckBirthFacility.LockingAvailable = true;
            this.lckBirthFacility.LockMessage = "";
            this.lckBirthFacility.Name = "lckBirthFacility";
            this.lckBirthFacility.SelectedIndex = 0;
            this.lckBirthFacility.SelectedText = "Value Unavailable";
            this.lckBirthFacility.SelectedValue = null;
            this.lckBirthFacility.Size = new System.Drawing.Size(192, 24);
            this.lckBirthFacility.TabIndex = 11;
            this.lckBirthFacility.UnlockMessage = "";
            this.lckBirthFacility.ValueMember = "";
            // 
            // txtNotePreview
            // 
            this.txtNotePreview.BackColor = System.Drawing.SystemColors.Menu;
            this.txtNotePreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtNotePreview.Cursor = System.Windows.Forms.Cursors.Hand;
            this.txtNotePreview.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.txtNotePreview.ForeColor = System.Drawing.SystemColors.MenuText;
            this.txtNotePreview.Location = new System.Drawing.Point(321, 204);
            this.txtNotePreview.MaxLength = 100;
            this.txtNotePreview.Multiline = true;
            this.txtNotePreview.Name = "txtNotePreview";
            this.txtNotePreview.ReadOnly = true;
            this.txtNotePreview.Size = new System.Drawing.Size(377, 21);
            this.txtNotePreview.TabIndex = 22;
            this.txtNotePreview.TabStop = false;
            // 
            // btnSave
            // 
            this.btnSave.Location = new System.Drawing.Point(640, 507);
            this.btnSave.Name = "btnSave";
            this.btnSave.Size = new System.Drawing.Size(75, 23);
            this.btnSave.TabIndex = 25;
            this.btnSave.Text = "&Save";
            this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
            // 
            // personDetails1
            // 
            this.personDetails1.DeceasedEnabled = true;
            this.personDetails1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.personDetails1.entry_type = DATA_ENTRY_TYPE.PERSON;
            this.personDetails1.Location = new System.Drawing.Point(3, 17);
            this.personDetails1.Mandatory = true;
            this.personDetails1.Name = "personDetails1";
            this.personDetails1.Size = new System.Drawing.Size(706, 226);
            this.personDetails1.SystemUseType = new System.Guid("00000000-0000-0000-0000-000000000000");
            this.personDetails1.TabIndex = 23;
            // 
            // gbxPrimaryContact
            // 
            this.gbxPrimaryContact.Controls.Add(this.chkBxBirthMother);
            this.gbxPrimaryContact.Controls.Add(this.lblBirthMother);
            this.gbxPrimaryContact.Controls.Add(this.personDetails1);
            this.gbxPrimaryContact.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.gbxPrimaryContact.ForeColor = System.Drawing.Color.Black;
            this.gbxPrimaryContact.Location = new System.Drawing.Point(8, 248);
            this.gbxPrimaryContact.Name = "gbxPrimaryContact";
            this.gbxPrimaryContact.Size = new System.Drawing.Size(712, 246);
            this.gbxPrimaryContact.TabIndex = 23;
            this.gbxPrimaryContact.TabStop = false;
            this.gbxPrimaryContact.Text = "Primary Contact";
            // 
            // chkBxBirthMother
            // 
            this.chkBxBirthMother.Location = new System.Drawing.Point(184, 147);
            this.chkBxBirthMother.Name = "chkBxBirthMother";
            this.chkBxBirthMother.Size = new System.Drawing.Size(16, 20);
            this.chkBxBirthMother.TabIndex = 24;
            // 
            // lblBirthMother
            // 
            this.lblBirthMother.AutoSize = true;
            this.lblBirthMother.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.lblBirthMother.Location = new System.Drawing.Point(88, 147);
            this.lblBirthMother.Name = "lblBirthMother";
            this.lblBirthMother.Size = new System.Drawing.Size(90, 16);
            this.lblBirthMother.TabIndex = 79;
            this.lblBirthMother.Text = "Birth Mother:";
            this.lblBirthMother.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // lblInformation
            // 
            this.lblInformation.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.lblInformation.ForeColor = System.Drawing.Color.Black;
            this.lblInformation.Location = new System.Drawing.Point(328, 528);
            this.lblInformation.Name = "lblInformation";
            this.lblInformation.Size = new System.Drawing.Size(300, 16);
            this.lblInformation.TabIndex = 24;
            // 
            // lblMedIdInfo
            // 
            this.lblMedIdInfo.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.lblMedIdInfo.ForeColor = System.Drawing.Color.DarkGreen;
            this.lblMedIdInfo.Location = new System.Drawing.Point(328, 504);
            this.lblMedIdInfo.Name = "lblMedIdInfo";
            this.lblMedIdInfo.Size = new System.Drawing.Size(300, 23);
            this.lblMedIdInfo.TabIndex = 26;
            this.lblMedIdInfo.Visible = false;
            // 
            // btnInsDet
            // 
            this.btnInsDet.Location = new System.Drawing.Point(206, 148);
            this.btnInsDet.Name = "btnInsDet";
            this.btnInsDet.Size = new System.Drawing.Size(25, 23);
            this.btnInsDet.TabIndex = 209;
            this.btnInsDet.Text = "...";
            this.btnInsDet.UseVisualStyleBackColor = true;
            this.btnInsDet.Click += new System.EventHandler(this.btnInsDet_Click);
            // 
            // gbxInsDets
            // 
            this.gbxInsDets.Controls.Add(this.txtIPNum);
            this.gbxInsDets.Controls.Add(this.txtGNum);
            this.gbxInsDets.Controls.Add(this.label2);
            this.gbxInsDets.Controls.Add(this.label1);
            this.gbxInsDets.Location = new System.Drawing.Point(100, 170);
            this.gbxInsDets.Name = "gbxInsDets";
            this.gbxInsDets.Size = new System.Drawing.Size(140, 60);
            this.gbxInsDets.TabIndex = 210;
            this.gbxInsDets.TabStop = false;
            this.gbxInsDets.Visible = false;
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.label1.ForeColor = System.Drawing.Color.Black;
            this.label1.Location = new System.Drawing.Point(6, 12);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(29, 16);
            this.label1.TabIndex = 29;
            this.label1.Text = "G#:";
            this.label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.label2.ForeColor = System.Drawing.Color.Black;
            this.label2.Location = new System.Drawing.Point(6, 36);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(28, 16);
            this.label2.TabIndex = 30;
            this.label2.Text = "P#:";
            this.label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // txtGNum
            // 
            this.txtGNum.Font = new System.Drawing.Font("Arial", 10F);
            this.txtGNum.Location = new System.Drawing.Point(35, 10);
            this.txtGNum.MaxLength = 21;
            this.txtGNum.Name = "txtGNum";
            this.txtGNum.Size = new System.Drawing.Size(96, 23);
            this.txtGNum.TabIndex = 31;
            // 
            // txtIPNum
            // 
            this.txtIPNum.Font = new System.Drawing.Font("Arial", 10F);
            this.txtIPNum.Location = new System.Drawing.Point(35, 32);
            this.txtIPNum.MaxLength = 21;
            this.txtIPNum.Name = "txtIPNum";
            this.txtIPNum.Size = new System.Drawing.Size(96, 23);
            this.txtIPNum.TabIndex = 32;
            // 
            // BabyInformation
            // 
            this.Controls.Add(this.lblInformation);
            this.Controls.Add(this.lblMedIdInfo);
            this.Controls.Add(this.gbxPrimaryContact);
            this.Controls.Add(this.grpBxBabyInfo);
            this.Controls.Add(this.btnSave);
            this.Font = new System.Drawing.Font("Arial", 10F);
            this.Name = "BabyInformation";
            this.Padding = new System.Windows.Forms.Padding(10, 0, 10, 10);
            this.Size = new System.Drawing.Size(728, 552);
            this.Enter += new System.EventHandler(this.BabyInformation_Enter);
            this.Leave += new System.EventHandler(this.BabyInformation_Leave);
            this.grpBxBabyInfo.ResumeLayout(false);
            this.grpBxBabyInfo.PerformLayout();
            this.gbxPrimaryContact.ResumeLayout(false);
            this.gbxPrimaryContact.PerformLayout();
            this.gbxInsDets.ResumeLayout(false);
            this.gbxInsDets.PerformLayout();
            this.ResumeLayout(false);

        }
        private void btnSave_Click(object sender, EventArgs e)
        {
            // Navigates back to the baby list only after a fully successful save; on failure the
            // user stays on the form with the error shown.
            if (Save())
                MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.BabyList);
        }

        private bool SaveRace()
        {
            try
            {
                // Rewrites the race assignments: the stored rows are re-read and marked deleted,
                // rows are added for every assigned race, and one Update applies both. Any
                // exception returns false, which SaveBabyData reports but does not treat as fatal.
                HiTrack_4.BusinessLayer.DataAccess.dsPersonHasRace.procPersonHasRaceSelectRow dr;
                Hashtable param = new Hashtable();
                param.Add("person_id", MainForm.Session.Baby.Id);
                personHasRace.Clear();
                personHasRace.Fill(param, "procPersonHasRaceSelect");
                // DataRow.Delete on rows that were loaded only marks them as Deleted without
                // removing them, so Count stays fixed and the index loop reaches every row.
                for (int i = 0; i < this.personHasRace.Tables["procPersonHasRaceSelect"].Rows.Count; i++) this.personHasRace.Tables["procPersonHasRaceSelect"].Rows[i].Delete();
                foreach (DataRow race in this.multiRace.GetInGroup.Tables[0].Rows)
                {
                    dr = personHasRace.procPersonHasRaceSelect.NewprocPersonHasRaceSelectRow();
                    dr.person_id = MainForm.Session.Baby.Id;
                    dr.race_code = new System.Guid(race["code"].ToString());
                    personHasRace.procPersonHasRaceSelect.AddprocPersonHasRaceSelectRow(dr);
                }
                // Hidden assigned races are written back too; without this step a save would drop
                // codes the user cannot see in the selector.
                foreach (DataRow race in this.multiRace.GetNotVisible.Tables[0].Rows)
                {
                    dr = personHasRace.procPersonHasRaceSelect.NewprocPersonHasRaceSelectRow();
                    dr.person_id = MainForm.Session.Baby.Id;
                    dr.race_code = new System.Guid(race["code"].ToString());
                    personHasRace.procPersonHasRaceSelect.AddprocPersonHasRaceSelectRow(dr);
                }
                personHasRace.Update();
                return true;
            }
            catch { return false; }
        }

        public bool Save()
        {
            // The contact's date of birth must not be after the baby's date of birth; this check
            // runs before anything is written.
            if (dtTmPkerBirthDate.Value.Date < personDetails1.DateOfBirth)
            {
                CommonUtilityMethods.DisplayMessageOnError("Primary Contact DOB must be earlier than the Baby's DOB!");
                return false;
            }

            // This flag is passed to UpdateProtocol after the save as its take-automatic-transitions
            // flag: it is set for an edited baby only, so a baby just added takes none.
            bool bBabyJustAdded = false;
            if (mode == SAVE_MODE.Edit)
                bBabyJustAdded = true;

            // SaveBabyData shows its own messages; a false result means nothing after this point
            // runs.
            if(!this.SaveBabyData())
            {
                return false;
            }

            bool is_set = false;
            // Risk indicators are computed and saved only when the facility setting is "Y".
            string SAR = MainForm.Session.Facility.Settings.RequestSettingValue("Automatic_Risk_Indicators", MainForm.Session.Site.Id, CurrentFacility(), System.Guid.Empty, MainForm.Session.User.Id, ref is_set);
            if (SAR == "Y")
            {
                if (!SaveRiskIndicators())
                {
                    // The baby record is already saved at this point, so the form is reloaded from
                    // the database to show what was stored before returning false.
                    FillBabyDataFieldsFromDB();
                    return false;
                }
            }

            if (!SaveAllContactsForBaby())
            {
                FillBabyDataFieldsFromDB();
                return false;
            }

            bool is_protocol = false;
            // Passes the add/edit flag described above as the transition flag for the protocol
            // update.
            CommonFunctions.UpdateProtocol(ref is_protocol, bBabyJustAdded);

            // After a full save the current values become the new baseline, and the baby basket
            // and file cabinet views are refreshed.
            pending_changes = false;
            this.manager.StoreState(this);
            MainForm.htNav.MainForm.frmRightDocked.RefreshBabyBasketUI();
            MainForm.htNav.MainForm.frmHeader.RefereshFileCabinet();
            return true;
        }

        private void grpBxBabyInfo_Paint(object sender, PaintEventArgs e)
        {
            Graphics gBabyInfo = e.Graphics;
            Pen pBabyInfo = new Pen(System.Drawing.Color.Black);
            pBabyInfo.Width = 1;
            // Draws a one-pixel separator 10 pixels below the middle-name box across the group
            // box. With the designer layout (top 108, height 23) the line is at y=141.
            gBabyInfo.DrawLine(pBabyInfo, 1, this.txtNameMiddle.Bottom + 10, this.grpBxBabyInfo.Width - 3, this.txtNameMiddle.Bottom + 10);
        }

        /// <summary>
        /// Save the automatically calculated risk indicators.
        /// </summary>
        /// <returns></returns>
        private bool SaveRiskIndicators()
        {
            try
            {
                // The session user name is passed along with the baby id; any exception is shown
                // to the user and reported as false.
                HTRiskIndicators.SaveAutoFillRisks(MainForm.Session.Baby.Id, MainForm.Session.User.Name, true);
            }
            catch (Exception sbdEx)
            {
                MessageBox.Show("Error in BabyInformation.SaveAutoFillRisks: " + sbdEx.Message);
                return false;
            }
            return true;
        }

        private bool SaveBabyData()
        {
            if (blnPoundsAndOunces == "Y")
            {
                string poundsAndOuncesErrorMsg = "";
                // When a weight in pounds is entered, this call also writes the grams into
                // txtWeight, so the gram range check below applies to both entry styles.
                if (!BabyPoundsAndOuncesIsValid(ref poundsAndOuncesErrorMsg))
                {
                    MessageBox.Show(poundsAndOuncesErrorMsg);
                    return false;
                }
            }
            // Insurance numbers without an insurance type are refused before anything else is
            // checked.
            if((System.Guid)lckInsurance.SelectedValue == System.Guid.Empty && (txtGNum.Text.Trim() != "" || txtIPNum.Text.Trim() != ""))
            {
                MessageBox.Show("Insurance Type must be selected when insurance details are present.");
                return false;
            }
            bool is_set = true;
            this.primary_contact_required = MainForm.Session.Facility.Settings.RequestSettingValue("Primary_Contact_Required", MainForm.Session.Site.Id, MainForm.Session.Facility.Id, System.Guid.Empty, MainForm.Session.User.Id, ref is_set) == "Y";
            if (!checkBabyandContactRequiredFields())
            {
                return false;
            }
            else
            {
                // The snapshot is consulted only when no change is already flagged. With nothing
                // changed, an existing baby returns true without writing, while a new, untouched
                // form gets a prompt instead.
                if (!pending_changes) { pending_changes = this.manager.HasAnythingChanged(this); }
                if (!this.pending_changes)
                {
                    if (!MainForm.Session.Baby.isset)
                    {
                        MessageBox.Show("Please enter information for baby", "HI*TRACK");
                        return false;
                    }
                    return true;
                }
                else
                {
                    string sLast = CommonFunctions.Strip(txtNameLast.Text);
                    string sFirst = CommonFunctions.Strip(txtNameFirst.Text);
                    string sMiddle = CommonFunctions.Strip(txtNameMiddle.Text);

                    string sMedicalId = CommonFunctions.Strip(txtMedId.Text);
                    string strLocation = CommonFunctions.Strip(txtLocation.Text);
                    short iGestAge; short iICUDays;
                    // An empty box becomes -1, which is passed on to the insert or update.
                    // Otherwise 0–100 is accepted, and text that Convert.ToInt16 cannot parse, or
                    // values beyond its range, land in the catch.
                    if (txtGestAge.Text != "")
                    {
                        try
                        {
                            iGestAge = Convert.ToInt16(CommonFunctions.Strip(txtGestAge.Text));
                            if (iGestAge < 0)
                            {
                                MessageBox.Show("Gest. Age cannot be a negative number.");
                                return false;
                            }
                            if (iGestAge > 100)
                            {
                                MessageBox.Show("Gest. Age cannot be greater than 100.");
                                return false;
                            }
                        }
                        catch (Exception convertException)
                        {
                            MessageBox.Show("Please enter a valid Gest. Age.\n" + convertException.Message);
                            return false;
                        }
                    }
                    else
                    {
                        iGestAge = -1;
                    }

                    if (!txtICUDays.Text.Equals(""))
                    {
                        try
                        {
                            iICUDays = Convert.ToInt16(CommonFunctions.Strip(txtICUDays.Text));
                            // ICU days accept 0–255; an empty box is sent as -1, as with
                            // gestational age.
                            if (iICUDays > 255 || iICUDays < 0)
                            {
                                MessageBox.Show("ICU Days cannot be negative and must be less than 256.");
                                return false;
                            }
                        }
                        catch (Exception convertException)
                        {
                            MessageBox.Show("Please enter a valid number of ICU Days.\n" + convertException.Message);
                            return false;
                        }
                    }
                    else
                    {
                        iICUDays = -1;
                    }

                    int iWeight;
                    if (!txtWeight.Text.Equals(""))
                    {
                        try
                        {
                            // The text is parsed as a float and truncated, so "3500.9" becomes
                            // 3500 grams; the result must be between 200 and 11340, and an empty
                            // box becomes -1.
                            iWeight = (int)Convert.ToSingle(CommonFunctions.Strip(txtWeight.Text));
                            if (iWeight > 11340 || iWeight < 200)
                            {
                                MessageBox.Show("Birth weight must be between 200 grams (7 oz) and 11340 grams (25 lb, 0 oz).",
                                    "HI*TRACK");
                                return false;
                            }
                        }
                        catch (Exception convertException)
                        {
                            MessageBox.Show("Birth weight must be between 200 grams (7 oz) and 11340 grams (25 lb, 0 oz).\n\n" +
                                convertException.Message, "HI*TRACK");
                            return false;
                        }
                    }
                    else
                    {
                        iWeight = -1;
                    }



                    string sAltId = txtAltId.Text;

                    DateTime dtDOB = this.dtTmPkerBirthDate.Value.Date;
                    // The date-only check runs first; the chosen hour and minute indexes are then
                    // added and the full time is checked against now. For example, today at 23:59
                    // is refused before midnight.
                    if (!CommonFunctions.CheckForFutureDate(dtDOB, "Birth Date")) return false;
                    dtDOB = dtDOB.AddHours(cBxHours.SelectedIndex);
                    dtDOB = dtDOB.AddMinutes(cBxTimeMin.SelectedIndex);
                    if (dtDOB > DateTime.Now)
                    {
                        CommonUtilityMethods.DisplayMessageOnError("Baby's Date of Birth cannot be in the future!\n\nPlease change the DOB date and time to be earlier than " + DateTime.Now.ToString());
                        return false;
                    }
                    is_set = false;
                    // The minimum-DOB setting is enforced only for new babies, so existing records
                    // with earlier dates can still be edited.
                    string baby_minimum_dob = MainForm.Session.Facility.Settings.RequestSettingValue("Baby_Minimum_DOB", MainForm.Session.Site.Id, MainForm.Session.Facility.Id, System.Guid.Empty, MainForm.Session.User.Id, ref is_set);
                    if (mode == SAVE_MODE.Add)
                        if (dtDOB < Convert.ToDateTime(baby_minimum_dob))
                        {
                            CommonUtilityMethods.DisplayMessageOnError("Baby's Date of Birth cannot be before " + baby_minimum_dob);
                            return false;
                        }

                    char bMultBirth;
                    // Index 0 (Single) or no selection means not a multiple birth. The birth order
                    // is the index itself, with -1 for no selection, so First is sent as 1.
                    if (cBxOrder.SelectedIndex < 1)
                    {
                        bMultBirth = 'N';
                    }
                    else
                    {
                        bMultBirth = 'Y';
                    }

                    short bBirthOrder;
                    if (cBxOrder.SelectedIndex == -1)
                    {
                        bBirthOrder = -1;
                    }
                    else
                    {
                        bBirthOrder = (short)(cBxOrder.SelectedIndex);
                    }

                    Guid nurseryCode = (Guid)lckNursery.SelectedValue;

                    char bGender;
                    // Only the Male and Female entries map to M and F; "-Blank-" and no selection
                    // are both sent as U.
                    switch (this.ddlGender.SelectedIndex)
                    {
                        case 1:
                            bGender = 'M';
                            break;
                        case 2:
                            bGender = 'F';
                            break;
                        default:
                            bGender = 'U';
                            break;
                    }

                    // The birth facility's id is used as the responsible facility; it is parsed
                    // from SelectedValue's string form.
                    Guid responsibleFacilityGuid = new Guid(this.lckBirthFacility.SelectedValue.ToString());

                    Guid insuranceTypeCode = new Guid(this.lckInsurance.SelectedValue.ToString());

                    // Fixed system-user id passed unchanged to both BabyDetailInsert and
                    // BabyDetailUpdate.
                    System.Guid MAIN_SYSTEM_USER = new System.Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643");

                    string protocol_in_progress = "AD105D1A-B10F-ACE0-0000-000000000004";
                    string protocol_not_assigned = "AD105D1A-B10F-ACE0-0000-000000000001";
                    // The tracking status before this save; the Edit path compares it with the new
                    // code to decide whether a status transition is needed.
                    System.Guid existing_tracking_status = MainForm.Session.Baby.TrackingStatus.TrackingStatusCode;
                    System.Guid tracking_status_code;

                    char isdeceased; string day; string month; string year;
                    if (this.calDeceased.Checked == true)
                    {
                        // A deceased date must lie between the birth date and today. The baby then
                        // gets the protocol_in_progress status code with the label "Deceased",
                        // pending letters are cleared and the folder counts are marked for reload.
                        if (calDeceased.Date.Date > DateTime.Now.Date)
                        {
                            MessageBox.Show("Deceased date cannot be later than today's date: " + DateTime.Now.ToShortDateString(), "HI*TRACK");
                            return false;
                        }
                        if (calDeceased.Date.Date < dtTmPkerBirthDate.Value.Date)
                        {
                            MessageBox.Show("Deceased date cannot be before DOB.", "HI*TRACK");
                            return false;
                        }
                        isdeceased = 'Y';
                        tracking_status_code = new System.Guid(protocol_in_progress);
                        MainForm.Session.Baby.TrackingStatus = new TrackingStatusContext("Deceased", tracking_status_code);
                        MainForm.Session.Baby.HasPendingLetters = false;

                        day = calDeceased.Date.Day.ToString();
                        month = calDeceased.Date.Month.ToString();
                        year = calDeceased.Date.Year.ToString();
                        MainForm.Session.BabyList.ReloadFolderCounts = true;
                    }
                    else
                    {
                        // For a living baby a new record starts at protocol_not_assigned. An
                        // edited baby whose status was the code set for deceased babies is moved
                        // back to protocol_not_assigned; any other status is kept.
                        if (mode == SAVE_MODE.Add)
                        {
                            tracking_status_code = new System.Guid(protocol_not_assigned);
                            MainForm.Session.Baby.TrackingStatus = new TrackingStatusContext("In Progress", tracking_status_code);
                        }
                        else
                        {
                            if (existing_tracking_status.Equals(new System.Guid(protocol_in_progress)))
                            {
                                tracking_status_code = new System.Guid(protocol_not_assigned);
                                MainForm.Session.Baby.TrackingStatus = new TrackingStatusContext("In Progress", tracking_status_code);
                            }
                            else
                                tracking_status_code = MainForm.Session.Baby.TrackingStatus.TrackingStatusCode;
                        }

                        day = string.Empty;
                        month = string.Empty;
                        year = string.Empty;
                        isdeceased = 'N';
                    }

                    PersonInfo PI = new PersonInfo(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);

                    try
                    {
                        MainForm.Session.BabyList.bReloadBabyList = true;

                        System.Guid tID;
                        if (mode == SAVE_MODE.Add)
                        {
                            // A new baby gets its id from babyDetail before the insert. The id
                            // goes into Session.Baby.Id at once, so the duplicate check and the
                            // later role and race saves all use it.
                            tID = this.babyDetail.GetNextGuid();
                            MainForm.Session.BabyList.ReloadBabyListFacilityCount = true;
                            MainForm.Session.BabyList.ReloadFolderCounts = true;
                        }
                        else
                        {
                            tID = MainForm.Session.Baby.Id;
                        }

                        MainForm.Session.Baby.Id = tID;

                        // The Medical ID must be unique among babies of the same responsible
                        // facility; the save stops here when another baby already has it.
                        if (PI.isDuplicateMedId(tID, responsibleFacilityGuid, sMedicalId, 'Y')) // medical ID must be unique
                        {
                            MessageBox.Show("Medical ID# " + sMedicalId + " already exists for another baby born at " + this.lckBirthFacility.Text + ".", "HI*TRACK");
                            return false;
                        }

                        HiTrack_4.BusinessLayer.Context.FacilityContext optionalOldFacility = MainForm.Session.Baby.ResponsibleFacility;
                        bool addingNewBaby = false;
                        if (this.mode == SAVE_MODE.Add)
                        {
                            addingNewBaby = true;
                            System.Guid realFacilityID = System.Guid.Empty;
                            System.Guid primaryprotocolID = System.Guid.Empty;
                            System.Guid starting_status_code = System.Guid.Empty;


                            // Outside a group, the login facility, its protocol and its starting
                            // state are used. In a group, the chosen birth facility is used and
                            // its protocol and starting state are looked up; the session protocol
                            // is filled in only if it was empty.
                            if (!MainForm.Session.Facility.InstanceRepresentsAGroup())
                            {
                                realFacilityID = MainForm.Session.Facility.Id;
                                primaryprotocolID = MainForm.Session.Protocol.Id;
                                starting_status_code = MainForm.Session.Protocol.StartingProtocolState.StateId;
                            }
                            else
                            {
                                realFacilityID = responsibleFacilityGuid;
                                starting_status_code = System.Guid.Empty;
                                MainForm.Session.Facility.ProtocolIDForFacility(MainForm.Session.DataConnection.ConnectString, realFacilityID, ref primaryprotocolID, ref starting_status_code);
                                if (MainForm.Session.Protocol.Id.Equals(System.Guid.Empty)) MainForm.Session.Protocol.Id = primaryprotocolID;
                            }
                            MainForm.Session.Baby.ProtocolUsed = new HiTrack_4.BusinessLayer.Context.ProtocolContext(MainForm.Session.Protocol.Name, MainForm.Session.Protocol.Id);

                            this.babyDetail.BabyDetailInsert(tID, sLast, sFirst, sMiddle, sMedicalId, starting_status_code
                                , realFacilityID, nurseryCode, iICUDays, strLocation, 'N', 'N', iGestAge, sAltId, iWeight, bMultBirth, bBirthOrder, responsibleFacilityGuid, dtDOB, isdeceased
                                , day, month, year, bGender, MainForm.Session.User.Name, primaryprotocolID, MAIN_SYSTEM_USER, tracking_status_code, System.DateTime.Now);

                            // After the insert the control switches to Edit mode and marks the
                            // baby as set, so a second save updates instead of inserting again.
                            MainForm.Session.Baby.ResponsibleFacility = new HiTrack_4.BusinessLayer.Context.FacilityContext(realFacilityID, this.lckBirthFacility.Text);
                            this.mode = SAVE_MODE.Edit;
                            MainForm.Session.Baby.isset = true;

                            // The text typed into the preview box on a new entry is stored as a
                            // property named Baby for the new id. A failure here only shows a
                            // message; the baby record stays saved.
                            if (txtNotePreview.Text.Trim() != "") {
                                HiTrack_4.BusinessLayer.ObjProperty objID = new HiTrack_4.BusinessLayer.ObjProperty(MainForm.Session.DataConnection.ConnectString, HiTrack_4_Win_PL.Forms.MainForm.Session.User.Name,
                                                                    HiTrack_4_Win_PL.Forms.MainForm.Session.DatabaseTimeout, HiTrack_4_Win_PL.Forms.MainForm.Session.User.AccessRightsC) ;
                                System.Collections.Hashtable ht = new System.Collections.Hashtable();
                                ht.Add("obj_id", tID);
                                ht.Add("for_party_id", tID);
                                try
                                {
                                    HiTrack_4.BusinessLayer.PropertyDataSet dsNewNotes = (HiTrack_4.BusinessLayer.PropertyDataSet)objID.getPropertyList(tID, new System.Guid("12121212-FA1C-4398-9230-045D3CE59602")); // the baby demographics object type
                                    System.Guid ID = System.Guid.NewGuid();
                                    ht.Add("id", ID);
                                    ht.Add("obj_type", new System.Guid("12121212-FA1C-4398-9230-045D3CE59602"));
                                    ht.Add("property_name", "Baby");
                                    ht.Add("value", this.txtNotePreview.Text.Trim());
                                    dsNewNotes.AddRow("procPropertySelect", ht);                       
                                    dsNewNotes.Update("procPropertySelect");
                                    dsNewNotes = null;
                                    objID = null;
                                }catch(Exception noteerror)
                                {
                                    MessageBox.Show("Could not add initial note: " + noteerror.Message);
                                }
                            }

                            // When user views are logged, the creation is recorded as a view of
                            // the demographics screen; a logging failure is reported and then
                            // ignored.
                            if (HiTrack_4_Win_PL.Forms.MainForm.Session.Log_User_Views)
                            {
                                try
                                {
                                    MainForm.Session.Facility.ProtocolEngine.LogUserView(MainForm.Session.Baby.Id, "Demographics and Contact Info.", MainForm.Session.User.Name);
                                }
                                catch (Exception exLog)
                                {
                                    MessageBox.Show("Could not make a log entry for this user record view: " + exLog.Message);
                                }
                            }
                        }
                        else
                        {
                            // Editing keeps the baby's stored responsible facility and fills in a
                            // missing protocol from the session before the update.
                            MainForm.Session.Baby.ResponsibleFacility = optionalOldFacility;
                            System.Guid realFacilityID = MainForm.Session.Baby.ResponsibleFacility.Id;
                            if (MainForm.Session.Baby.ProtocolUsed.Id == System.Guid.Empty) MainForm.Session.Baby.ProtocolUsed.Id = MainForm.Session.Protocol.Id;

                            this.babyDetail.BabyDetailUpdate(tID, sLast, sFirst, sMiddle, sMedicalId, realFacilityID, nurseryCode, iICUDays, strLocation, 'N', 'N', iGestAge, sAltId, iWeight, bMultBirth, bBirthOrder, responsibleFacilityGuid, dtDOB, isdeceased,
                                day, month, year, bGender, MainForm.Session.User.Name, MainForm.Session.Baby.ProtocolUsed.Id, MAIN_SYSTEM_USER, (MainForm.Session.Centralized_Database ? "Y" : "N"));

                            // A status transition is requested only when the code computed above
                            // differs from the one held before the save. Its comment is "Deceased"
                            // for the deceased code; if the transition fails, a message is shown
                            // and the save continues.
                            if (!tracking_status_code.Equals(existing_tracking_status))
                            {
                                string errmessage = "";
                                string tcomment = (tracking_status_code == new System.Guid("AD105D1A-B10F-ACE0-0000-000000000004") ? "Deceased" : string.Empty);
                                HiTrack_4.BusinessLayer.BabyTransitions bt = MainForm.Session.Facility.ProtocolEngine;
                                if (!MainForm.Session.Baby.ModifyBabyTrackingStatus(existing_tracking_status, new TrackingStatusContext(tcomment, tracking_status_code), ref bt, ref errmessage, HiTrack_4.BusinessLayer.Common.DATE_NULL))
                                {
                                    MessageBox.Show("Could not update Tracking Status!" + errmessage, "HI*TRACK");
                                }
                            }
                        }


                        string insurance_type = this.lckInsurance.LockedText;
                        System.Guid insurance_type_id = (System.Guid)this.lckInsurance.SelectedValue;
                        // Choosing the "[blank]" insurance type clears the baby's insurance; any
                        // other type is saved with its display text and the G# and P# numbers.
                        if (insurance_type_id.Equals(System.Guid.Empty))
                            this.babyDetail.ClearInsuranceForBaby(MainForm.Session.Baby.Id);
                        else
                            this.babyDetail.SaveInsuranceForBaby(addingNewBaby, MainForm.Session.Baby.Id, insurance_type, insurance_type_id, txtGNum.Text, txtIPNum.Text);



                        // A race save failure shows a message but does not fail the save, since
                        // the baby row is already written.
                        if (!SaveRace()) MessageBox.Show("Race information did not save successfully.", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);

                        // The session copy of the baby is refreshed from the saved values so that
                        // other screens show them without a reload.
                        MainForm.Session.Baby.BirthingFacility.Id = responsibleFacilityGuid;
                        MainForm.Session.Baby.BirthingFacility.Name = this.lckBirthFacility.Text;
                        MainForm.Session.Baby.Name = sLast + ", " + sFirst;
                        MainForm.Session.Baby.MedicalID = sMedicalId;
                        MainForm.Session.Baby.DOB = dtDOB;
                        MainForm.Session.Baby.NurseryLevel = nurseryCode;
                        MainForm.htNav.MainForm.frmAction.FileFolderRefresh();
                    }
                    catch (HiTrack_4.BusinessLayer.Exceptions.DBConcurrencyException dce)
                    {
                        MessageBox.Show("Your changes cannot be applied because another user has modified this record since you opened it. \nThe new data wil be retrieved.\n\n(More Info:" + dce.ErrorsAsMessage + ")", "HI*TRACK");
                        dce = null;
                        // On a concurrency conflict the form is reloaded from the database, and
                        // the user's unsaved values are replaced.
                        FillBabyDataFieldsFromDB();
                        return false;
                    }
                    catch (Exception ex)
                    {
                        MessageBox.Show("HI*TRACK encountered an unexpected error when saving.\n\nError Details: " + ex.Message,
                            "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
                        return false;
                    }

                    return true;
                }
            }
        }

        private bool SaveAllContactsForBaby()
        {
            // Roles are saved in this order: physician, primary contact, then birth mother. Each
            // failure names what was not saved and includes errMessageToDisplay from the step that
            // failed.
            if (!SavePrimaryCareProvider())
            {
                MessageBox.Show("Baby information has been saved successfully!\n\nHowever, the Physician and the Primary Contact information was not saved.\nPlease resolve any problems and try again.\n\n" + errMessageToDisplay,
                    "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return false;
            }

            if (!SavePrimaryContact())
            {
                MessageBox.Show("Baby information has been saved successfully!\n\nHowever, the Primary Contact for the baby was not saved.\nPlease resolve any problems and try again.\n\n" + errMessageToDisplay,
                    "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return false;
            }

            // SavePrimaryContact runs first because saving a new contact can fill
            // Session.Person.Id, which this check and SaveBirthMother both read.
            if (MainForm.Session.Person.Id != System.Guid.Empty)  // Otherwise, there is going to be no national ID to indicate the birth mother in the baby_has_contact_role data table
            {
                if (!SaveBirthMother())
                {
                    MessageBox.Show("Baby information has been saved successfully!\n\nHowever, the Birth Mother information was not saved.\nPlease resolve any problems and try again.\n\n" + errMessageToDisplay,
                        "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                    return false;
                }
            }

            return true;
        }

        private bool SavePrimaryContact()
        {
            string errmessage = "";
            this.errMessageToDisplay = string.Empty;
            System.Guid primary_contact_id = System.Guid.Empty;

            // With no change in the contact sub-control there is nothing to save, and the method
            // reports success.
            if (!personDetails1.Changed) return true;

            // Points the contact object at the current baby id, which for a new baby differs from
            // the one it was built with.
            this.babycontact.forPartyId = MainForm.Session.Baby.Id;
            if (personDetails1.Validate())
            {
                if (!personDetails1.Save())
                {
                    return false;
                }

                // The contact id is taken from the session after personDetails1.Save.
                primary_contact_id = MainForm.Session.Person.Id;

                // Add the 'familyContact' contract role if it does not exist for this Person ID. Otherwise, the contact will not
                // show up on the Contacts tab
                System.Guid ROLE_ID = new System.Guid("CAAABBBB-FA1C-4398-9230-045D3CE59657");
                // The role is added only when it is missing, so saving the same contact twice does
                // not duplicate it.
                if (!this.babycontact.IsContactRole(MainForm.Session.Baby.Id, primary_contact_id, ROLE_ID))
                {
                    if (!babycontact.AddContactRole(primary_contact_id, ROLE_ID, ref errmessage))
                    {
                        this.errMessageToDisplay = errmessage;
                        return false;
                    }
                }
            }
            else return false;
            return true;
        }

        private bool SaveBirthMother()
        {
            this.errMessageToDisplay = string.Empty;
            System.Guid birthmother_id = MainForm.Session.Person.Id;

            try
            {
                System.Guid ROLE_ID = new System.Guid("CAAABBBB-FA1C-4398-9230-045D3CE59642");
                bool isBirthMother = this.babycontact.IsContactRole(MainForm.Session.Baby.Id, birthmother_id, ROLE_ID);
                string errmessage = "";

                // Compares the checkbox with the stored role: checked without the role adds it,
                // unchecked with the role reloads the contacts and removes it, and a match in
                // either direction changes nothing.
                if (this.chkBxBirthMother.Checked && !isBirthMother)
                {
                    if (!this.babycontact.AddContactRole(birthmother_id, ROLE_ID, ref errmessage))
                    {
                        this.errMessageToDisplay = errmessage;
                        return false;
                    }
                }
                else if (!this.chkBxBirthMother.Checked && isBirthMother)
                {
                    this.babycontact.LoadData(MainForm.Session.Baby.Id, false);
                    this.babycontact.RemoveContactRole(birthmother_id, ROLE_ID, ref errmessage);
                    // RemoveContactRole reports failure only through errmessage, so a non-empty
                    // string is treated as an error.
                    if (errmessage != "")
                    {
                        this.errMessageToDisplay = errmessage;
                        return false;
                    }
                }
            }
            catch (Exception exSBM)
            {
                this.errMessageToDisplay = exSBM.Message;
                return false;
            }

            return true;
        }

        private bool SavePrimaryCareProvider()
        {
            string errmessage = string.Empty;

            try
            {
                this.errMessageToDisplay = string.Empty;
                string pcp_role = "CAAABBBB-FA1C-4398-9230-045D3CE59645";
                System.Guid ROLE_ID = new System.Guid(pcp_role);
                // Compares the selected physician with the stored one. Equal values, including
                // both empty, need no change. Changing physician A to B removes A's role and adds
                // B's; clearing the selection only removes A's.
                System.Guid newpcp = (System.Guid)this.lckPhysician.SelectedValue;
            
                bool found = false;

                System.Guid oldpcp = babycontact.getPrimaryCareProvider(MainForm.Session.Baby.Id, ref found);

                if (newpcp == oldpcp)
                {
                    return true;
                }
                
                if (oldpcp != System.Guid.Empty)
                {
                    this.babycontact.LoadData(MainForm.Session.Baby.Id, false);
                    this.babycontact.RemoveContactRole(oldpcp, new System.Guid("CAAABBBB-FA1C-4398-9230-045D3CE59645"), ref errmessage);
                }

                if (newpcp != System.Guid.Empty)
                {
                    // something might have made this.contact.forPartyID now incorrect, so set it here
                    if (this.babycontact.forPartyId == System.Guid.Empty)
                        this.babycontact.forPartyId = MainForm.Session.Baby.Id;

                    if (!babycontact.AddContactRole(newpcp, ROLE_ID, ref errmessage))
                    {
                        this.errMessageToDisplay = errmessage;
                        return false;
                    }
                }
            }
            catch (Exception exSPCP)
            {
                this.errMessageToDisplay = exSPCP.Message;
                return false;
            }

            return true;
        }

        private bool checkBabyandContactRequiredFields()
        {
            StringBuilder emptyRequiredFields = new StringBuilder();
            System.Collections.Hashtable requiredFieldsAsTable = this.getRequiredFields();
            // Missing Baby_Demographics and Baby_Contact field names come back pipe-separated, and
            // a pipe joins the two lists when both are non-empty. For example "A" and "B" give
            // "A|B", which is shown as two lines.
            string missingBabyRequired = CommonFunctions.checkRequiredFields("Baby_Demographics", MainForm.Session.Site.Id, MainForm.Session.Facility.Id, System.Guid.Empty, MainForm.Session.User.Id, requiredFieldsAsTable, ref MainForm.Session);
            string missingPersonRequired;
            // The contact's required fields are checked only when the Primary_Contact_Required
            // setting is "Y".
            if(primary_contact_required) missingPersonRequired = CommonFunctions.checkRequiredFields("Baby_Contact", MainForm.Session.Site.Id, MainForm.Session.Facility.Id, System.Guid.Empty, MainForm.Session.User.Id, requiredFieldsAsTable, ref MainForm.Session);
            else      missingPersonRequired = "";
            if (missingBabyRequired != "" && missingPersonRequired != "")
            {
                missingBabyRequired += "|";
            }
            string missingfields = missingBabyRequired + missingPersonRequired;
            if (missingfields != "")
            {
                missingfields = CommonFunctions.getPrettyRequiredFieldNames(missingfields);
                MessageBox.Show("Some Required Fields are blank!\n\n" + missingfields.Replace("|", "\n"));
                return false;
            }
            return true;
        }

        private System.Collections.Hashtable getRequiredFields()
        {
            string tDate = "";
            Hashtable validValues = new Hashtable();
            // Keys match the required-field names that ColorRequiredFields handles, and each maps
            // to the value to test, with empty meaning missing.
            validValues.Add("Baby_Alternate_ID_Required", CommonFunctions.Strip(this.txtAltId.Text));
            validValues.Add("Baby_DOB_Required", this.dtTmPkerBirthDate.Value.ToShortDateString());
            validValues.Add("Baby_BirthHosp_Required", this.lckBirthFacility.SelectedValue);
            validValues.Add("Baby_Birth_Order_Required", this.cBxOrder.SelectedIndex);
            // Birth time is built as "hour:minute" from the list indexes. With no selection in
            // either list the string is just ":", which is treated as empty, while "9:" (only the
            // hour chosen) counts as present.
            tDate = (this.cBxHours.SelectedIndex == -1 ? "" : cBxHours.SelectedIndex.ToString()) + ":" + (this.cBxTimeMin.SelectedIndex == -1 ? "" : this.cBxTimeMin.SelectedIndex.ToString());
            validValues.Add("Baby_Birthtime_Required", tDate.Length == 1 ? "" : tDate);
            validValues.Add("Baby_Birthweight_Required", CommonFunctions.Strip(this.txtWeight.Text));
            validValues.Add("Baby_Firstname_Required", CommonFunctions.Strip(this.txtNameFirst.Text));
            tDate = "";
            if (ddlGender.SelectedIndex == 1) tDate = "M";
            else if (ddlGender.SelectedIndex == 2) tDate = "F";
            validValues.Add("Baby_Gender_Required", tDate);
            validValues.Add("Baby_Gest_Age_Required", CommonFunctions.Strip(this.txtGestAge.Text));
            validValues.Add("Baby_ICU_Days_Required", CommonFunctions.Strip(this.txtICUDays.Text));
            validValues.Add("Baby_Lastname_Required", CommonFunctions.Strip(this.txtNameLast.Text));
            validValues.Add("Baby_MedicalID_Required", CommonFunctions.Strip(this.txtMedId.Text));
            validValues.Add("Baby_Middlename_Required", CommonFunctions.Strip(this.txtNameMiddle.Text));
            validValues.Add("Baby_Nursery_Required", this.lckNursery.SelectedValue);
            validValues.Add("Baby_Physician_Required", this.lckPhysician.SelectedValue);
            // Race counts as present when any visible or hidden race is assigned.
            validValues.Add("Baby_Race_Required", (this.multiRace.GetNumberOfInGroupItems + this.multiRace.GetNumberOfInvisibleGroupItems > 0 ? "Items Present" : string.Empty));
            Hashtable contact = this.personDetails1.GetRequiredFields();
            System.Collections.IDictionaryEnumerator c = contact.GetEnumerator();
            while (c.MoveNext()) validValues.Add(c.Key, c.Value);
            return validValues;
        }

        private void ColorRequiredFields(string missingFields)
        {
            bool is_set = false;
            string missing_field_color = MainForm.Session.Facility.Settings.RequestSettingValue("Required_Field_Color", MainForm.Session.Site.Id, MainForm.Session.Facility.Id, System.Guid.Empty, MainForm.Session.User.Id, ref is_set);
            // The fill colour comes from the Required_Field_Color setting. Controls are only
            // coloured here, never reset, so the colour stays for the life of the control.
            System.Drawing.Color newbackcolor = HiTrack_4.BusinessLayer.Common.DecodeColorFromParameterValue(missing_field_color);
            string[] missing_field_list = missingFields.Split('|');
            for (int i = 0; i <= missing_field_list.Length - 1; i++)
            {
                // Names not listed are ignored, so contact field names in the same string do no
                // harm; both birth-time lists, and all three weight boxes, are coloured together.
                switch (missing_field_list[i])
                {
                    case "Baby_BirthHosp_Required":
                        this.lckBirthFacility.BackColor = newbackcolor;
                        this.lckBirthFacility.ForeColor = System.Drawing.Color.Black;
                        break;
                    case "Baby_MedicalID_Required":
                        this.txtMedId.BackColor = newbackcolor;
                        this.txtMedId.ForeColor = System.Drawing.Color.Black;
                        break;
                    case "Baby_DOB_Required":
                        this.dtTmPkerBirthDate.BackColor = newbackcolor;
                        this.dtTmPkerBirthDate.ForeColor = System.Drawing.Color.Black;
                        break;
                    case "Baby_Lastname_Required":
                        this.txtNameLast.BackColor = newbackcolor;
                        this.txtNameLast.ForeColor = System.Drawing.Color.Black;
                        break;
                    case "Baby_Firstname_Required":
                        this.txtNameFirst.BackColor = newbackcolor;
                        this.txtNameFirst.ForeColor = System.Drawing.Color.Black;
                        break;
                    case "Baby_Birthtime_Required":
                        this.cBxHours.BackColor = newbackcolor;
                        this.cBxTimeMin.BackColor = newbackcolor;
                        this.cBxTimeMin.ForeColor = System.Drawing.Color.Black;
                        this.cBxHours.ForeColor = System.Drawing.Color.Black;
                        break;
                    case "Baby_Birthweight_Required":
                        this.txtWeight.BackColor = newbackcolor;
                        this.txtPounds.BackColor = newbackcolor;
                        this.txtOunces.BackColor = newbackcolor;
                        this.txtWeight.ForeColor = System.Drawing.Color.Black;
                        this.txtPounds.ForeColor = System.Drawing.Color.Black;
                        this.txtOunces.ForeColor = System.Drawing.Color.Black;
                        break;
                    case "Baby_Alternate_ID_Required":
                        this.txtAltId.BackColor = newbackcolor;
                        this.txtAltId.ForeColor = System.Drawing.Color.Black;
                        break;
                    case "Baby_Middlename_Required":
                        this.txtNameMiddle.BackColor = newbackcolor;
                        this.txtNameMiddle.ForeColor = System.Drawing.Color.Black;
                        break;
                    case "Baby_Birth_Order_Required":
                        this.cBxOrder.BackColor = newbackcolor;
                        this.cBxOrder.ForeColor = System.Drawing.Color.Black;
                        break;
                    case "Baby_Nursery_Required":
                        this.lckNursery.BackColor = newbackcolor;
                        this.lckNursery.ForeColor = System.Drawing.Color.Black;
                        break;
                    case "Baby_Physician_Required":
                        this.lckPhysician.BackColor = newbackcolor;
                        this.lckPhysician.ForeColor = System.Drawing.Color.Black;
                        break;
                    case "Baby_Gender_Required":
                        this.ddlGender.BackColor = newbackcolor;
                        this.ddlGender.ForeColor = System.Drawing.Color.Black;
                        break;
                    case "Baby_Race_Required":
                        this.multiRace.BackColorForControl = newbackcolor;
                        break;
                    case "Baby_Gest_Age_Required":
                        this.txtGestAge.BackColor = newbackcolor;
                        this.txtGestAge.ForeColor = System.Drawing.Color.Black;
                        break;
                    case "Baby_ICU_Days_Required":
                        this.txtICUDays.BackColor = newbackcolor;
                        this.txtICUDays.ForeColor = System.Drawing.Color.Black;
                        break;
                    default:
                        break;
                }
            }
        }

        private void txtNotePreview_Click(object sender, System.EventArgs e)
        {
            // Ignored for an empty preview and for new entries, where the box is an editable note
            // field; the user also needs the "Add New Records" right.
            if (this.txtNotePreview.Text == "" || mode == SAVE_MODE.Add) return;
            if (!MainForm.Session.User.AccessRights.Contains("Add New Records")) return;
            NotesClicked();
        }

        public PropertyDataSet GetNotes()
        {
            // Returns an empty PropertyDataSet built with an empty connection string when no notes
            // have been loaded, so callers always receive an object.
            if (dsBabyNotes == null || dsBabyNotes.Tables["procPropertySelect"] == null)
            {
                HiTrack_4.BusinessLayer.PropertyDataSet x = new HiTrack_4.BusinessLayer.PropertyDataSet("");
                return x;
            }
            return dsBabyNotes;
        }

        public void SetNotePreviewText(string noteprev)
        {
            // For a new entry an empty note leaves the editable box empty for typing; for a saved
            // baby the box shows the click-here prompt instead.
            if (noteprev.Equals(string.Empty))
            {
                if (this.mode == SAVE_MODE.Add)
                    this.txtNotePreview.Text = "";
                else
                    this.txtNotePreview.Text = NO_NOTES_PREVIEW_MSG;
            }
            else
            {
                // Line breaks become spaces so the preview fits on one line, then the text is cut
                // to 55 characters and "..." is appended. An 80-character note shows its first 55
                // characters plus "...", and a 10-character note shows all 10 plus "...".
                noteprev = noteprev.Replace(System.Environment.NewLine, " ");
                noteprev = noteprev.Replace("\n", " ");
                noteprev = noteprev.Substring(0, noteprev.Length > NOTES_PREV_LEN ? NOTES_PREV_LEN : noteprev.Length);
                this.txtNotePreview.Text = noteprev + MORE_NOTES_PREVIEW_MSG;
            }
        }

        private void calDeceased_CheckedChanged()
        {
            // Only the label colour changes; the date itself is checked in SaveBabyData.
            if (this.calDeceased.Checked)
                this.lblDeceased.ForeColor = System.Drawing.Color.Red;
            else
                this.lblDeceased.ForeColor = System.Drawing.Color.Black;
        }

        private bool BabyPoundsAndOuncesIsValid(ref string error_message)
        {
            double pounds;
            // An empty box counts as 0. Non-numeric text is refused, and more than 15 ounces is
            // refused because 16 ounces make a pound.
            if (txtPounds.Text == "") pounds = 0;
            else { 
                if (!HiTrack_4.BusinessLayer.Common.IsNumericString(txtPounds.Text))
                {
                    error_message = "Pounds must be numeric";
                    return false;
                }
                pounds = Convert.ToDouble(txtPounds.Text);
            }
            double ounces; 
            if (txtOunces.Text == "") ounces = 0;           
            else
            {
                if (!HiTrack_4.BusinessLayer.Common.IsNumericString(txtOunces.Text))
                {
                    error_message = "Ounces must be numeric";
                    return false;
                }
                if (Convert.ToDouble(txtOunces.Text) > 15)
                {
                    error_message = "Ounces must be less than 16";
                    return false;
                }
                ounces = Convert.ToDouble(txtOunces.Text);
            }

            // The pounds and ounces are converted to grams, which are written to txtWeight for the
            // range check in SaveBabyData. A result of 0 or less empties txtWeight, so the weight
            // is then saved as -1 (not given).
            double grams = HiTrack_4.BusinessLayer.Common.GetGramsFromPoundsAndOunces(pounds, ounces);
            if (grams > 0) txtWeight.Text = Convert.ToString(grams);
            else txtWeight.Text = "";
            return true;
        }

        private void txtPounds_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Marking the key as handled stops the character from reaching the text box; Backspace
            // and other control keys still pass through.
            if (!char.IsDigit(e.KeyChar) && !char.IsControl(e.KeyChar))
            {
                e.Handled = true;
                return;
            }
        }
        #endregion

        private void BabyInformation_Enter(object sender, EventArgs e)
        {
            // While focus is inside this control, Enter presses Save; leaving the control removes
            // that default button from the parent form.
            this.ParentForm.AcceptButton = this.btnSave;
        }

        private void BabyInformation_Leave(object sender, EventArgs e)
        {
            this.ParentForm.AcceptButton = null;
        }

        private void btnInsDet_Click(object sender, EventArgs e)
        {
            // Toggles the insurance details panel and puts focus in the G# box when it opens;
            // focus errors are ignored.
            if (gbxInsDets.Visible) gbxInsDets.Visible = false;
            else 
            {
                try
                {
                    gbxInsDets.Visible = true;
                    txtGNum.Focus();
                }
                catch (Exception) { }
            }
        }
    }
}
