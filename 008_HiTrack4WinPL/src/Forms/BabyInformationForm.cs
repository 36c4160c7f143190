/*
 * Shows one baby's record on three tabs (demographics, contacts and notes), working from the
 * shared MainForm.Session baby. The constructor runs InitializeComponent and then Initialize,
 * which creates the demographics and notes controls; only after that does it wire their events,
 * because those controls don't exist earlier. A baby whose Id is Guid.Empty gets only the
 * demographics page and remapped tab positions, while an existing baby is loaded for edit. The
 * SelectedIndexChanging handler cancels a tab change when ValidateForm fails, and
 * SelectedIndexChanged reloads the chosen page and rewrites the navigator header.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using HiTrack_4_Win_PL.Common;

namespace HiTrack_4_Win_PL.Forms
{
	/// <summary>
	/// Summary description for BabyInformationForm.
	/// </summary>
	public class BabyInformationForm : TemplateForm
	{
        private const int DEMOGRAPHICS_TAB_POSITION = 0;
        /// <summary>
        /// These tab indexes are fields, not constants, because the new-baby path removes the
        /// contacts and notes pages and rewrites both values.
        /// </summary>
        private int CONTACTS_TAB_POSITION = 1;
        private int NOTES_TAB_POSITION = 2;
        private const int MAX_NUMBER_OF_TABS = 3;


        private HiTrack_4_Win_PL.Controls.TabControlEx tabCtrlBabyInformation;
        private System.Windows.Forms.TabPage tabPageDemographics;
        private System.Windows.Forms.TabPage tabPageContacts;
        private HiTrack_4_Win_PL.Controls.BabyInformation babyInformationCtl;
        private HiTrack_4_Win_PL.Controls.Contact.ContactControl babyContactsCtl;
        private System.Windows.Forms.TabPage tabBabyNotes;
        private Controls.NotesControl ctlBabyNotes;


        /// <summary>
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.IContainer components = null;

        public BabyInformationForm()
		{
			//
			// Required for Windows Form Designer support
			//
            InitializeComponent();
            // Initialize uses pages made by InitializeComponent and creates babyInformationCtl and
            // ctlBabyNotes, so it must come before the event hookups below and before ValidateForm
            // can run.
            Initialize();
            this.Resize +=new EventHandler(BabyInformationForm_Resize);
            tabCtrlBabyInformation.SelectedIndexChanging += new Controls.TabControlEx.SelectedIndexChangingEventHandler(tabCtrlBabyInformation_SelectedIndexChanging);

            babyInformationCtl.NotesIDChanged += new HiTrack_4_Win_PL.Controls.BabyInformation.NotesIDChangedHandler(babyInformationCtl_NotesIDChanged);
            babyInformationCtl.NotesClicked +=new HiTrack_4_Win_PL.Controls.BabyInformation.NotesNavigate(babyInformationCtl_NotesClicked);
            // A new baby is detected by an empty session Id; the header code decides separately,
            // by whether Name is empty.
            bool is_new_baby = MainForm.Session.Baby.Id == Guid.Empty;
            if (is_new_baby)
            {
                tabCtrlBabyInformation.TabPages.Remove(tabPageContacts);
                tabCtrlBabyInformation.TabPages.Remove(tabBabyNotes);
                NOTES_TAB_POSITION = 1;
                CONTACTS_TAB_POSITION = -1;
                babyInformationCtl.PrepareForNewEntry();          // this has to happen before the specific demographic form entry tab is loaded
                babyInformationCtl.SetLatestBabyNoteFromDB();       // Latest note should be loaded regardless of which form is active...
            }
            else babyInformationCtl.LoadBabyDataForEdit(false);

            // Puts focus in the demographics entry, then sets the header for the selected tab,
            // which the designer leaves at index 0.
            ActivateDemographicsDataEntry();
            DisplayBabyInfoInHeader(tabCtrlBabyInformation.SelectedIndex);

            // Saving a person in the contacts control reloads the demographics page through
            // RefreshBabyInformationTabPage.
            this.babyContactsCtl.personSavedEvent += new Controls.Contact.PersonSaved(RefreshBabyInformationTabPage);
        }
        public void Initialize()
        {
            // Styles the tab control before any page content is added.
            CommonFunctions.ApplyTabControlTemplate(ref tabCtrlBabyInformation);
            this.babyInformationCtl = new HiTrack_4_Win_PL.Controls.BabyInformation();

            this.ctlBabyNotes = new Controls.NotesControl();
            this.ctlBabyNotes.Dock = DockStyle.Fill;
            this.tabBabyNotes.Controls.Add(this.ctlBabyNotes);

            tabPageDemographics.Controls.Add(babyInformationCtl);

            // Only the contacts and demographics pages get the application background colour; the
            // notes page keeps its default.
            this.tabPageContacts.BackColor = this.tabPageDemographics.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.formbackground);
        }

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			// The designer container is released only on an explicit Dispose; finalization goes
			// straight to the base class.
			if( disposing )
			{
				if (components != null) 
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		#region Windows Form Designer generated code
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
            this.tabCtrlBabyInformation = new HiTrack_4_Win_PL.Controls.TabControlEx();
            this.tabPageDemographics = new System.Windows.Forms.TabPage();
            this.tabPageContacts = new System.Windows.Forms.TabPage();
            this.babyContactsCtl = new Controls.Contact.ContactControl();
            this.tabBabyNotes = new System.Windows.Forms.TabPage();
            this.MainPanel.SuspendLayout();
            this.tabCtrlBabyInformation.SuspendLayout();
            this.tabPageContacts.SuspendLayout();
            // 
            // MainPanel
            // 
            this.MainPanel.Controls.Add(this.tabCtrlBabyInformation);
            this.MainPanel.Name = "MainPanel";
            this.MainPanel.Size = new System.Drawing.Size(748, 638);
            // 
            // tabCtrlBabyInformation
            // 
            this.tabCtrlBabyInformation.Controls.Add(this.tabPageDemographics);
            this.tabCtrlBabyInformation.Controls.Add(this.tabPageContacts);
            this.tabCtrlBabyInformation.Controls.Add(this.tabBabyNotes);
            this.tabCtrlBabyInformation.Location = new System.Drawing.Point(10, 10);
            this.tabCtrlBabyInformation.Name = "tabCtrlBabyInformation";
            this.tabCtrlBabyInformation.SelectedIndex = 0;
            this.tabCtrlBabyInformation.Size = new System.Drawing.Size(740, 630);
            this.tabCtrlBabyInformation.TabIndex = 0;
            this.tabCtrlBabyInformation.SelectedIndexChanged += new System.EventHandler(this.tabCtrlBabyInformation_SelectedIndexChanged);
            // 
            // tabPageDemographics
            // 
            this.tabPageDemographics.Location = new System.Drawing.Point(4, 23);
            this.tabPageDemographics.Name = "tabPageDemographics";
            this.tabPageDemographics.Size = new System.Drawing.Size(732, 603);
            this.tabPageDemographics.TabIndex = 0;
            this.tabPageDemographics.Text = "Demographics";
            // 
            // tabPageContacts
            // 
            this.tabPageContacts.Controls.Add(this.babyContactsCtl);
            this.tabPageContacts.Location = new System.Drawing.Point(4, 23);
            this.tabPageContacts.Name = "tabPageContacts";
            this.tabPageContacts.Size = new System.Drawing.Size(732, 603);
            this.tabPageContacts.TabIndex = 1;
            this.tabPageContacts.Text = "Contacts";
            // 
            // babyContactsCtl
            // 
            this.babyContactsCtl.CausesValidation = false;
            this.babyContactsCtl.Location = new System.Drawing.Point(0, 0);
            this.babyContactsCtl.Name = "babyContactsCtl";
            this.babyContactsCtl.Size = new System.Drawing.Size(744, 712);
            this.babyContactsCtl.TabIndex = 0;
            // 
            // tabBabyNotes
            // 
            this.tabBabyNotes.Location = new System.Drawing.Point(4, 23);
            this.tabBabyNotes.Name = "tabBabyNotes";
            this.tabBabyNotes.Size = new System.Drawing.Size(732, 603);
            this.tabBabyNotes.TabIndex = 2;
            this.tabBabyNotes.Text = "Notes";
            // 
            // BabyInformationForm
            // 
            this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
            this.ClientSize = new System.Drawing.Size(768, 648);
            this.DockPadding.Bottom = 10;
            this.DockPadding.Left = 10;
            this.DockPadding.Right = 10;
            this.Name = "BabyInformationForm";
            this.MainPanel.ResumeLayout(false);
            this.tabCtrlBabyInformation.ResumeLayout(false);
            this.tabPageContacts.ResumeLayout(false);

		}
		#endregion

        private void tabCtrlBabyInformation_SelectedIndexChanged(object sender, EventArgs e)
        {
            int selected_index = tabCtrlBabyInformation.SelectedIndex;

            DisplayBabyInfoInHeader(selected_index);

            // A baby without a saved Id may only stay on demographics: any other selection is
            // reset to index 0 and the user is told to save first.
            if (selected_index != DEMOGRAPHICS_TAB_POSITION && MainForm.Session.Baby.Id == Guid.Empty)
            {
                tabCtrlBabyInformation.SelectedIndex = DEMOGRAPHICS_TAB_POSITION;
                MessageBox.Show("When adding a new baby, changes must be saved before moving to another tab.", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Hand);
            }
            if (selected_index == NOTES_TAB_POSITION)
            {
                // Notes are reloaded each time the tab is shown, from the demographics control's
                // GetNotes, with the session baby Id and a fixed Guid.
                this.ctlBabyNotes.LoadDataFromExternalDataSource(this.babyInformationCtl.GetNotes(), MainForm.Session.Baby.Id, new Guid("12121212-FA1C-4398-9230-045D3CE59602"));
                this.ctlBabyNotes.Focus();
            }
            else if (selected_index == CONTACTS_TAB_POSITION )
            {
                // Contacts are reloaded in BABY relation mode for the session baby every time the
                // tab is entered.
                this.babyContactsCtl.LoadData(HiTrack_4_Win_PL.Controls.Contact.RELATION_MODE.BABY, MainForm.Session.Baby.Id);
                this.babyContactsCtl.Focus();
            }
            else if (selected_index == DEMOGRAPHICS_TAB_POSITION )
            {
                // Saved data is reloaded only for an existing baby, so a new baby's unsaved
                // entries survive; the latest note is refreshed in both cases.
                if (!babyInformationCtl.IsNewBaby()) this.babyInformationCtl.LoadBabyDataForEdit(false);
                babyInformationCtl.SetLatestBabyNoteFromDB();
                ActivateDemographicsDataEntry();
            }
            // The navigator's FormAlreadyValidated flag is cleared after every tab change,
            // whichever branch ran.
            MainForm.htNav.FormAlreadyValidated = false;
        }
        private void ActivateDemographicsDataEntry()
        {
            // Sets the active control, then focus, then the FocusMedID field; any exception is
            // swallowed, so a focus failure never reaches the constructor or tab handler.
            try
            {
                this.ActiveControl = babyInformationCtl;
                babyInformationCtl.Focus();
                babyInformationCtl.FocusMedID();
            }
            catch { }
        }

        public void SetNotesTab()
        {
            // The notes are loaded here as well, so the notes control gets its data even when no
            // selection-change handler runs.
            tabCtrlBabyInformation.SelectedIndex = NOTES_TAB_POSITION;
            ctlBabyNotes.LoadDataFromExternalDataSource(babyInformationCtl.GetNotes(), MainForm.Session.Baby.Id, new Guid("12121212-FA1C-4398-9230-045D3CE59602"));
        }

        private void DisplayBabyInfoInHeader(int selected_index)
        {
            string title_header = string.Empty;
            string baby_name = MainForm.Session.Baby.Name;
            // An empty Name selects the generic titles; otherwise the name is appended, e.g. name
            // N on tab 0 gives "Demographics for N".
            if (baby_name == string.Empty)
            {
                DisplayHeaderForNewBaby(selected_index);
            }
            else
            {
                DisplayHeaderForExistingBaby(selected_index, baby_name);
            }
        }

        private void DisplayHeaderForExistingBaby(int selected_index, string baby_name)
        {
            string title_header = string.Empty;
            // Tab 0 is tested with the argument and the other two with the control's current
            // SelectedIndex; if none match, the header becomes an empty string.
            if (selected_index == DEMOGRAPHICS_TAB_POSITION)
            {
                title_header = "Demographics for " + baby_name;
            }
            else if (tabCtrlBabyInformation.SelectedIndex == CONTACTS_TAB_POSITION)
            {
                title_header = "Contacts for " + baby_name;
            }
            else if (tabCtrlBabyInformation.SelectedIndex == NOTES_TAB_POSITION)
            {
                title_header = "Notes for " + baby_name;
            }
            RefreshHeader(title_header);
        }

        private void DisplayHeaderForNewBaby(int selected_index)
        {
            string title_header = string.Empty;
            // Used while no name exists, e.g. index 0 gives "Baby Demographics".
            if (selected_index == DEMOGRAPHICS_TAB_POSITION)
            {
                title_header = "Baby Demographics";
            }
            else if (tabCtrlBabyInformation.SelectedIndex == CONTACTS_TAB_POSITION)
            {
                title_header = "Baby Contacts";
            }
            else if (tabCtrlBabyInformation.SelectedIndex == NOTES_TAB_POSITION)
            {
                title_header = "Notes";
            }
            RefreshHeader(title_header);
        }
        private void RefreshHeader(string description)
        {
            MainForm.htNav.TitleHeader = description;
            // Every header change also resets the navigator count to 0.
            MainForm.htNav.TitleHeaderCount = 0;
        }

        public override bool ValidateForm()
        {
            // Short-circuits in the order demographics, contacts, notes, so the first failure
            // skips the later checks; false cancels a tab change or the jump to notes.
            return babyInformationCtl.Validation() && babyContactsCtl.Validation() && ctlBabyNotes.Validation();
        }

        private void RefreshBabyInformationTabPage(bool need_to_rebind)
        {
            // need_to_rebind comes straight from the contacts control's save event.
            this.babyInformationCtl.LoadBabyDataForEdit(need_to_rebind);
            ActivateDemographicsDataEntry();
        }

        private void BabyInformationForm_Resize(object sender, EventArgs e)
        {
            // Keeps a 40 px horizontal and 30 px vertical margin: a 768x648 client area gives a
            // 728x618 tab control.
            tabCtrlBabyInformation.Width = this.ClientRectangle.Width - 40;
            tabCtrlBabyInformation.Height = this.ClientRectangle.Height - 30;

        }



        void babyInformationCtl_NotesClicked()
        {
            // The notes link on the demographics page moves to the notes tab only when all three
            // controls validate.
            if (ValidateForm())
            {
                tabCtrlBabyInformation.SelectedIndex = NOTES_TAB_POSITION;
            }
        }

        void babyInformationCtl_NotesIDChanged(Guid NotesID)
        {
            // Hands the chosen note Id to the notes control as its PreselectedNoteID.
            ctlBabyNotes.PreselectedNoteID = NotesID;
        }

        void tabCtrlBabyInformation_SelectedIndexChanging(object sender, CancelEventArgs e)
        {
            // Any validation failure cancels the change, so the current tab stays selected.
            e.Cancel = !ValidateForm();
        }
    }
}
