/*
 * Lists the medical people and organizations of one role at the current facility, and lets the
 * user add or edit one of them. The role picked in ddlPersonType gives an index into both types
 * and the tables cache. DisplayDataOnGrid fetches that role's rows through the MedicalPersons
 * business object, filters them by visibility and search text, and binds them to the grid through
 * a CurrencyManager. The Edit and Add buttons write the chosen id into MainForm.Session and swap
 * pnlView for pnlPersonEdit, which holds a PersonDetails control and a FacilityAssignment control.
 * Save runs its checks, stores the contact and its facility mapping, then reloads the list and
 * reselects the session person. SetupUI has to run before LoadData, because the grid load reads
 * the dropdown's selected index, and SetupUI is what sets that index to 0.
 */
using System;
using System.Drawing;
using System.Collections;
using System.Windows.Forms;
using System.Data;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Controls;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Forms;

namespace HiTrack_4_Win_PL.Controls.Setup
{
	/// <summary>
	/// Summary description for MedicalPerson.
	/// </summary>
	public class MedicalPerson : System.Windows.Forms.UserControl
	{
		/// <summary>
		/// Grid column holding the Guid of either a Person row or a Party row; the database_table
		/// column tells which of the two it is.
		/// </summary>
		private const string PERSON_OR_ORGANIZATION_ID = "id";
		private const string TABLE_MAPPING_NAME = "MedicalPersons";
		private const string VISIBILITY_DESCRIPTION_COLUMN = "Visibility_Desc";
		/// <summary>
		/// New Visibility_Desc cells start as "Yes", and rows whose Visibility is anything but 1
		/// are rewritten to "No".
		/// </summary>
		private const string SHOW_PERSON = "Yes";
		private const string HIDE_PERSON = "No";
		private const string VISIBILITY_COLUMN = "Visibility";
		private const int SHOW_PERSON_VALUE = 1;
		/// <summary>
		/// Kept in step by index with DISPLAY_NAMES and WIDTHS; the grid template loops over
		/// MAPPING_NAMES.Length and indexes the other two, so all three must stay the same length.
		/// </summary>
		private static string[] MAPPING_NAMES = 
									{"FullName",
										"Organization",
										"Visibility_Desc"
									};

		private static int[] WIDTHS = new int[] {350, 350, 75};		//default column widths

		/// <summary>
		/// Pairs the label shown in the role dropdown with the role Guid sent to the business
		/// layer.
		/// </summary>
		private class MedicalPersonType
		{
			private string description;
			private Guid guid;

			public MedicalPersonType(string description, Guid guid)
			{
				this.description = description;
				this.guid = guid;
			}
			public String Name
			{
				get
				{
					return this.description;
				}
			}
			public Guid Type
			{
				get
				{
					return this.guid;
				}
			}
		}

		/// <summary>
		/// One slot per entry in types, in the same order as the dropdown items; a null slot means
		/// that role has not been fetched yet.
		/// </summary>
		DataTable[] tables;	//cached records for each medical person type
		private System.Windows.Forms.Label lblMedicalRole;
		private System.Windows.Forms.Button btnEdit;
		private HiTrack_4_Win_PL.Common.ScrollableDataGrid dgdMedicalPerson;
		private System.Windows.Forms.Panel pnlView;
		private System.Windows.Forms.Panel pnlAddEdit;
		private System.Windows.Forms.Panel pnlDataGrid;
		private System.Windows.Forms.Panel pnlMedicalRole;
		private System.Windows.Forms.ComboBox ddlPersonType;
		private System.Windows.Forms.Panel pnlPersonEdit;
		/// <summary>
		/// Business object used for every fetch; LoadData creates it on the first call only.
		/// </summary>
		private MedicalPersons person;
		/// <summary>
		/// CurrencyManager of the DataView now on the grid; it is null until the first
		/// DisplayDataOnGrid and is replaced on every later one.
		/// </summary>
		private System.Windows.Forms.CurrencyManager manager;
		private Button btnSave;
		private Button btnCancel;
		private MedicalPersonType[] types;
		private Panel pnlSavePerson;
		private PersonDetails contact_person;
		private bool isPersonLoaded;
		private string[] DISPLAY_NAMES;
		private PictureBox pictAdvancedDetails;
		private Button btnAddPerson;
		private Button btnAddOrganization;
		private FacilityAssignment fa_medperson;
		private Label lblSearch;
		private TextBox txtSearch;
		private PulsingButtonCtl btnRefresh;
		private CheckBox chkShow;

		/// <summary>
		/// Raised after a successful save, carrying the role Guid that was selected in the
		/// dropdown.
		/// </summary>
		public delegate void Change_Made_to_System_Person(Guid sut);
		public event Change_Made_to_System_Person System_Person_Changed;
		private Button btnPrintLists;
		private Label lblChangeDateInfo;
		private FixSystemPersonCtl fixSystemPersonCtl1;
		private System.ComponentModel.Container components = null;

		/// <summary>
		/// The grid, search box and checkbox handlers are attached here rather than in
		/// InitializeComponent, so each one is attached once per control.
		/// </summary>
		public MedicalPerson()
		{
			// This call is required by the Windows.Forms Designer.
			InitializeComponent();
			isPersonLoaded = false;
			this.dgdMedicalPerson.DoubleClick += new EventHandler(dgdMedicalPerson_DoubleClick);	
			this.dgdMedicalPerson.Click += new EventHandler(dgdMedicalPerson_Click);
			this.dgdMedicalPerson.KeyPress += new KeyPressEventHandler(dgdMedicalPerson_KeyPress);
			this.chkShow.CheckedChanged += new EventHandler(chkShow_CheckedChanged);  
			txtSearch.TextChanged += new System.EventHandler(txtSearch_TextChanged);
			txtSearch.KeyPress += new KeyPressEventHandler(txtSearch_KeyPress);
			this.fixSystemPersonCtl1.Change_Made += new FixSystemPersonCtl.Change_MadeDelg(fixSystemPersonCtl1_Change_Made);
			
			
			//need to change this structure if more medical person types added 
			types = new MedicalPersonType[4];
			// The order of these entries fixes the dropdown order and the index into tables; the
			// Guids at index 2 and 3 are the ones compared later to enable Add Organization and
			// the "Dr." title.
			types[0] = new MedicalPersonType("Screener", new Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59648"));
			types[1] = new MedicalPersonType("Audiologist", new Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59642"));
			types[2] = new MedicalPersonType("Physician", new Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59641"));
			types[3] = new MedicalPersonType("Early Intervention", new Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59651"));
			this.DISPLAY_NAMES = new string[] {"Name",
											   "Organization",
											   "Show?"};

			// The pulse marks a filter that has not been applied yet: edits to the search text and
			// the checkbox turn it on, and DisplayDataOnGrid turns it off.
			this.btnRefresh.PulseEnabled = false;
		}

		/// <summary>
		/// After the fix control reports a change, the list is fetched again from the database
		/// rather than from the cache.
		/// </summary>
		private void fixSystemPersonCtl1_Change_Made(string change_info)
		{
			this.GoBackToMedPersonList(true);
		}

		private void txtSearch_KeyPress(object sender, KeyPressEventArgs e)
		{
			// Pressing Enter in the search box does the same forced refresh as the Refresh button.
			if (e.KeyChar == '\r')
				this.btnRefresh_Click(sender, null);
		}

		#region Property 'PersonLoaded'
		public bool PersonLoaded
		{
			get
			{
				return isPersonLoaded;
			}
		}
		#endregion
		#region Method 'LoadData'
		public void LoadData()
		{
			//create the business object only once
			if(person==null)
                person = new MedicalPersons(MainForm.Session.DataConnection.ConnectString,
										MainForm.Session.DatabaseTimeout);
			//now fill out the tables array with the same number of tables as
			//item in the types array
			this.tables = new DataTable[types.Length];
			//Now load the facility assignment control
			fa_medperson.LoadData();
			// Only the selected role is fetched here; the other slots in tables stay null until
			// the user picks those roles.
			BindControlsToDatabase();
			this.isPersonLoaded = true;
		}
		#endregion
		#region Method 'SetupUI'
		public void SetupUI()
		{
			this.SetPersonViewPanel();
			this.SetPersonManipulatePanel();
			CommonFunctions.ApplyButtonTemplate(ref this.btnAddOrganization);
			CommonFunctions.ApplyButtonTemplate(ref this.btnAddPerson);
			CommonFunctions.ApplyButtonTemplate(ref this.btnEdit);
			CommonFunctions.ApplyButtonTemplate(ref this.btnPrintLists);
		}
		#endregion
		#region Method 'SetPersonViewPanel'
		private void SetPersonViewPanel()
		{
			this.SetPersonTypeDDL();
		}
		#endregion
		#region Method 'SetPersonManipulationPanel'
		/// <summary>
		/// Creates contact_person, which every edit path, ValidateSelf and Save use, so this has to
		/// run before any of them.
		/// </summary>
		private void SetPersonManipulatePanel()
		{
			//start with setting up the controls here
			this.contact_person  = new PersonDetails();
			//add the person detail control to the panel
			this.pnlPersonEdit.Controls.Add(contact_person);
			//set the size and position of the control
			this.contact_person.Height = 225;
			this.contact_person.Width = 720;
			this.contact_person.Left = 15;
			this.contact_person.Top = 0;
			this.pnlPersonEdit.Location = this.pnlView.Location;
			this.pnlPersonEdit.Width = this.contact_person.Width;
			// With the designer's FacilityAssignment height of 182, the panel height is 225 + 182
			// + 10 = 417.
			this.pnlPersonEdit.Height = this.contact_person.Height + fa_medperson.Height + 10;

			int button_margin = 30;
			//set the location of the save and cancel buttons
			this.btnSave.Left = pnlSavePerson.Width-this.btnSave.Width - 10 - button_margin - this.btnCancel.Width;
			this.btnCancel.Left = this.btnSave.Left + this.btnSave.Width + button_margin; 
			
			CommonFunctions.ApplyButtonTemplate(ref this.btnSave);
			CommonFunctions.ApplyButtonTemplate(ref this.btnCancel);
		}
		#endregion
		#region Method 'SetPersonTypeDDL'
		/// <summary>
		/// Items are added in the order of types, so SelectedIndex doubles as the index into types
		/// and tables. Setting SelectedIndex in code does not raise SelectionChangeCommitted, so no
		/// load happens here.
		/// </summary>
		private void SetPersonTypeDDL()
		{
			foreach(MedicalPersonType type in this.types)
			{
				this.ddlPersonType.Items.Add(type.Name);
			}
			//set the selected index to 0
			this.ddlPersonType.SelectedIndex = 0;

		}
		#endregion
		#region Method 'FetchRecordsIntoTable'
		private void FetchRecordsIntoTable(int index)
		{
			//show the wait ui
			MainForm.ShowUserWaitUI(true);
            // Replaces the cached table for this role and the session facility with the table
            // named MedicalPersons from the returned DataSet.
            this.tables[index] = person.getMedicalPersons(( this.types[index]).Type,
				MainForm.Session.Facility.Id).Tables[TABLE_MAPPING_NAME];
			PopulateVisibilityDescriptionColumn(index);
			MainForm.ShowUserWaitUI(false);
		}
		#endregion
		/// <summary>
		/// Adds the Visibility_Desc column once per table; its default fills every existing row
		/// with "Yes", and the loop then marks the hidden rows.
		/// </summary>
		private void PopulateVisibilityDescriptionColumn(int table_index)
		{
			if (!tables[table_index].Columns.Contains(VISIBILITY_DESCRIPTION_COLUMN))
			{
				DataColumn col = new DataColumn(VISIBILITY_DESCRIPTION_COLUMN, typeof(string));
				col.DefaultValue = SHOW_PERSON;
				tables[table_index].Columns.Add(col);
			}
			for (int i=0; i < tables[table_index].Rows.Count; i++)
			{
				DataRow dr = tables[table_index].Rows[i];
				// A row with Visibility 0 becomes "No", and a row with Visibility 1 keeps the
				// default "Yes".
				int vis = Convert.ToInt16(dr[VISIBILITY_COLUMN]);
				if (vis != SHOW_PERSON_VALUE)
				{
					dr[VISIBILITY_DESCRIPTION_COLUMN] = HIDE_PERSON;
				}
			}
		}
		#region Method 'BindControlsToDatabase'
		private void BindControlsToDatabase()
		{
			//Tell the data grid to use the custom table style, which contains
			//the custom columns that use custom mapping names to be displayed
			//on the grid
			System.Windows.Forms.DataGrid dg = this.dgdMedicalPerson;
			// The table style is applied before the first binding, so the grid shows only the
			// three mapped columns.
			this.ApplyMedicalPersonDataGridTemplate(ref dg);
			DisplayDataOnGrid(true);
		}
		#endregion
		/// <summary>
		/// Wraps each *, %, [ and ] in brackets so that DataView LIKE matches it literally; for
		/// example "50%" becomes "50[%]".
		/// </summary>
		private static string EscapeLikeValue(string value)
		{
			System.Text.StringBuilder sb = new System.Text.StringBuilder(value.Length);
			foreach (char c in value)
			{
				if (c == '*' || c == '%' || c == '[' || c == ']')
					sb.Append('[').Append(c).Append(']');
				else
					sb.Append(c);
			}
			return sb.ToString();
		}
		#region Method 'DisplayDataOnGrid'
		private void DisplayDataOnGrid(bool forcerefresh)
		{
			int chosen_index = this.ddlPersonType.SelectedIndex;
			// With forcerefresh true the role is fetched again even when it is cached; switching
			// roles passes false and reuses the cached table.
			if(forcerefresh || tables[chosen_index]==null)		//if this table does not exist, fetch the records
			{
			   this.FetchRecordsIntoTable(chosen_index);
			}
			DataView dv = new DataView(tables[chosen_index]);
			string filter = string.Empty;
			// Checked shows only rows with visibility 1; unchecked shows 0 or 1, so rows with any
			// other value never appear.
			if (this.chkShow.Checked) filter = "(visibility = 1)";
			else filter = "(visibility = 0 OR visibility = 1)";

			if (txtSearch.Text != string.Empty)
			{
				// Single quotes are doubled so a name like O'Brien stays a valid RowFilter
				// literal; LIKE wildcard and bracket characters typed by the user are matched
				// literally.
				string search_text = EscapeLikeValue(txtSearch.Text.Trim()).Replace("'", "''");
				// For the search "ann" with the box checked, the filter reads "(visibility = 1)
				// AND (fullName LIKE '%ann%' OR organization LIKE '%ann%')". Text made only of
				// spaces passes the emptiness check but trims to '%%', which matches every row.
				filter = filter + " AND (fullName LIKE '%" + search_text + "%' OR organization LIKE '%" + search_text + "%')"; 
			}

			dv.RowFilter = filter;
			// The list is read-only: Mono's DataGrid would edit a new row on a click into it when empty.
			dv.AllowNew = false;
			// Mono's DataGrid keeps the rows selected in the list it showed and fails on the next
			// refresh when the new list is shorter: they are unselected first.
			for (int i = 0; this.manager != null && i < this.manager.Count; i++) this.dgdMedicalPerson.UnSelect(i);
			this.dgdMedicalPerson.DataSource = dv;
			// The manager is fetched again for the new view, so its later Current and Count refer
			// to the list now shown.
			this.manager = (System.Windows.Forms.CurrencyManager)
				this.dgdMedicalPerson.BindingContext[dv];
			this.manager.Refresh();
			// An empty result disables Edit; otherwise the first row is selected so that Edit has
			// a target.
			if(dv.Count == 0)
				this.btnEdit.Enabled = false;
			else
			{
				this.btnEdit.Enabled = true;
				this.dgdMedicalPerson.Select(0);
			}
			btnRefresh.PulseEnabled = false;
			string med_physician_med_role_id = string.Empty;
			string early_interv_med_role_id = string.Empty;
			med_physician_med_role_id = "CCCCCCCC-FA1C-4398-9230-045D3CE59641";
			early_interv_med_role_id = "CCCCCCCC-FA1C-4398-9230-045D3CE59651";
			// Add Organization is enabled only for the Guids given to Physician and Early
			// Intervention in types.
			if (this.types[chosen_index].Type.Equals(new Guid(med_physician_med_role_id)) || this.types[chosen_index].Type.Equals(new Guid(early_interv_med_role_id)))
				this.btnAddOrganization.Enabled = true;
			else
				this.btnAddOrganization.Enabled = false;
			// Mono's DataGrid throws on Focus() when it has no rows.
			if (dv.Count > 0) this.dgdMedicalPerson.Focus();
		}
		#endregion
		#region Method 'ddlPersonType_SelectedIndexChanged'
		/// <summary>
		/// Wired to SelectionChangeCommitted, so it runs only when the user makes a choice, and it
		/// uses the cached table when one exists.
		/// </summary>
		private void ddlPersonType_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			this.DisplayDataOnGrid(false);	
		}
		#endregion
		#region Method 'btnAddPerson_Click'
		private void btnAddPerson_Click(object sender, System.EventArgs e)
		{
			// Clearing both session ids before opening the panel marks the entry as new, not as an
			// edit.
			MainForm.Session.Person.Id = Guid.Empty;
			MainForm.Session.Party.Id = Guid.Empty;
			bool type_person = true;
			this.ShowContactEntryPanel(type_person, true);
		}
		#endregion
		#region Method 'btnAddOrganization_Click'
		private void btnAddOrganization_Click(object sender, System.EventArgs e)
		{
			MainForm.Session.Person.Id = Guid.Empty;
			MainForm.Session.Party.Id = Guid.Empty;
			bool type_person = false;
			this.ShowContactEntryPanel(type_person, true);
		}
		#endregion
		#region Method 'EditButtonClicked'
		/// <summary>
		/// Sets either Session.Person.Id or Session.Party.Id from the current row and opens the
		/// edit panel. A row whose database_table is null or is not "Person" is treated as an
		/// organization. On an empty list only Person.Id is cleared and the panel stays closed.
		/// </summary>
		private void EditButtonClicked()
		{
			// Mono's DataGrid gives row 0 as current on an empty list too.
			if(this.dgdMedicalPerson.CurrentRowIndex==-1 || this.manager.Count==0)
			{
				MainForm.Session.Person.Id = Guid.Empty;
			}
			else
			{
				bool IsPerson;
				//first get the selected row
				DataRowView rowview  = (DataRowView)this.manager.Current;
				if(!rowview.Row.IsNull("database_table") && rowview["database_table"].Equals("Person"))
				{
					MainForm.Session.Person.Id = (Guid)rowview[PERSON_OR_ORGANIZATION_ID];
					IsPerson = true;
				}
				else
				{
					MainForm.Session.Party.Id = (Guid)rowview[PERSON_OR_ORGANIZATION_ID];
					IsPerson = false;
				}
				this.ShowContactEntryPanel(IsPerson, false);
			}	
		}
		#endregion

		#region Method 'SetSessionPersonFromSelection'
		/// <summary>
		/// Keeps Session.Person.Id in step with a grid click; an organization row clears it, which
		/// makes pictAdvancedDetails_Click use Session.Party.Id instead.
		/// </summary>
		private void SetSessionPersonFromSelection()
		{
			if(this.dgdMedicalPerson.CurrentRowIndex==-1 || this.manager.Count==0)
			{
				MainForm.Session.Person.Id = Guid.Empty;
			}
			else
			{
				//first get the selected row
				DataRowView rowview  = (DataRowView)this.manager.Current;
				if(!rowview.Row.IsNull("database_table") && rowview["database_table"].Equals("Person"))
				{
					MainForm.Session.Person.Id = (Guid)rowview[PERSON_OR_ORGANIZATION_ID];
				}
				else
				{
					//party was clicked
					MainForm.Session.Person.Id = Guid.Empty;
				}

			}	

		}
		#endregion

		#region Method 'ValidateSelf'
		/// <summary>
		/// Returns true when it is fine to leave the screen. A prompt appears only while the edit
		/// panel is showing unsaved changes: Yes returns the result of Save, No discards the
		/// changes, and any other answer keeps the user here.
		/// </summary>
		internal bool ValidateSelf()
		{
			//check to see if it has any pending changes, if so ask user if he wants to save
			if(!this.pnlView.Visible)
			{
				//this contact entry panel is displayed, see if it has been edited
				if(contact_person.Changed)
				{
					//commit only if the data has been changed
					System.Windows.Forms.DialogResult result = CommonFunctions.ValidationPrompt("medical people");
					if(result == DialogResult.Yes)
						return Save();
					else if(result == DialogResult.No)
						//if the user wishes to cancel the changes
						return true;
					else
						//if the user does not want to save and does not want to cancel, cancel the switch process
						return false;
				}
			}
			return true;
		}
		#endregion

		#region Method 'Save'
		/// <summary>
		/// The steps run in order: facility check, organization name check, duplicate alternate id
		/// check, contact save, then facility mapping. Each failed step shows a message and returns
		/// false, leaving the edit panel open.
		/// </summary>
		private bool Save()
		{
			// Captured before the contact is saved, so the facility mapping step later knows
			// whether this entry was new.
			bool add_mode = contact_person.SaveMode_is_Add();
			if (!fa_medperson.AtLeastOneFacilitySelected())
			{
				MainForm.ShowUserWaitUI(false);
				MessageBox.Show(this.ParentForm, "Please assign at least one facility for this entry.");
				return false;
			}

			Guid medperson_type = types[this.ddlPersonType.SelectedIndex].Type;

			
			Guid person_party_id;
			string duplicate_altID = string.Empty;
			Hashtable nvc;

			if (contact_person.entry_type == DATA_ENTRY_TYPE.PERSON)
			{
				person_party_id = MainForm.Session.Person.Id;
				nvc = contact_person.GetPersonFields();
			}
			else
			{
				if (!contact_person.ValidateOrganizationName())
				{
					MainForm.ShowUserWaitUI(false);
					MessageBox.Show(this.ParentForm, "The contact was not saved.");
					return false;
				}

				person_party_id = MainForm.Session.Party.Id;
				nvc = contact_person.GetPartyFields();
			}


			// Looks for the entry's alternate ids among the selected facilities and fills
			// duplicate_altID through ref for the message. A group facility with a duplicate
			// containing "CODE" gets the extra hint about using individual facilities.
			if (fa_medperson.DuplicateAltIDExistsAtSelectedFacilities(person_party_id, contact_person.SystemUseType, nvc, ref duplicate_altID))
			{
				string additionalinfo = "";
				if (MainForm.Session.Facility.InstanceRepresentsAGroup() 
					&& duplicate_altID.ToUpper().Contains("CODE"))
					additionalinfo = "\nDuplicate codes are allowed as long as they are used at different Facilities.\nTo use this code for this person, add them with the Medical Persons screen\n for an individual Facility."; 
				else
					additionalinfo = "\nPlease enter a different value.";
				
				MainForm.ShowUserWaitUI(false);
				MessageBox.Show(this.ParentForm, "This value already exists for another Medical Person:\n\n" + Environment.NewLine + duplicate_altID + Environment.NewLine + additionalinfo
					,"HI*TRACK"); 
				return false; 
			}
			else if(!this.contact_person.Save())
			{
				MainForm.ShowUserWaitUI(false);
				MessageBox.Show(this.ParentForm, "The contact was not saved.");
				return false;
			}
			else//medical person was saved
			{
				//Next save the Person to Facility mapping
				if (add_mode)
				{
					// In add mode the id captured earlier was Guid.Empty, because the add buttons
					// clear it, so it is read again from the session after the contact save.
					if (contact_person.entry_type == DATA_ENTRY_TYPE.PERSON)
						person_party_id = MainForm.Session.Person.Id;
					else
						person_party_id = MainForm.Session.Party.Id;
				}

				fa_medperson.SaveFacilityAssignmentForParty(person_party_id, add_mode, Guid.Empty);

                //now go back to the edit panel with the proper filters applied
                this.GoBackToMedPersonList(true);
				// Listeners are told only after the list has been reloaded with the saved entry.
				if (this.System_Person_Changed != null)
					this.System_Person_Changed(medperson_type);

                MainForm.htNav.MainForm.frmRightDocked.RefreshBabyBasketUI();
                return true;
			}

		}
		#endregion

		#region Method 'GoBackToMedPersonList'
		/// <summary>
		/// Reloads the list (or uses the cache), shows it, then reselects the row whose id matches
		/// Session.Person.Id, if any.
		/// </summary>
		private void GoBackToMedPersonList(bool reload_data)
		{
			this.DisplayDataOnGrid(reload_data);
			//then show this view once the data has been reloaded
			this.ShowContactViewPanel();
			this.SetSelectedPerson(MainForm.Session.Person.Id);
		}
		#endregion
		#region Method 'btnEdit_Click'
		private void btnEdit_Click(object sender, System.EventArgs e)
		{
			this.EditButtonClicked();
		}
		#endregion
		#region Method 'btnSave_Click'
		private void btnSave_Click(object sender, System.EventArgs e)
		{
			// The wait UI wraps the whole save; Save's failure paths also turn it off before
			// showing their message boxes.
			MainForm.ShowUserWaitUI(true);
			this.Save();
			MainForm.ShowUserWaitUI(false);
            // The fix control reloads its available items whether or not the save succeeded.
            this.fixSystemPersonCtl1.ForceReloadOfAvailbleItems();
		}
		#endregion
		#region Method 'btnCancel_Click'
		private void btnCancel_Click(object sender, System.EventArgs e)
		{
			// Returns without asking anything and without fetching again; edits made in the panel
			// are dropped.
			this.GoBackToMedPersonList(false);
		}
		#endregion
		#region Method 'ShowContactEntryPanel'
		private void ShowContactEntryPanel(bool IsPerson, bool is_new)
		{
			this.pnlView.Visible = false;
			this.pnlPersonEdit.Visible = true;

			// entry_type is set before LoadData so the details control loads in person or
			// organization form, and the required fields are coloured from the matching setup set.
			if (IsPerson) contact_person.entry_type = DATA_ENTRY_TYPE.PERSON;
			else contact_person.entry_type = DATA_ENTRY_TYPE.ORGANIZATION;


			int index = this.ddlPersonType.SelectedIndex;
			Guid medperson_type = this.types[index].Type;

			contact_person.LoadData(USE_MODE.SYSTEM_USE);
            contact_person.SystemUseType = medperson_type;
			
			if (IsPerson)
			    contact_person.ColorRequiredFields(CommonFunctions.getRequiredFields("Facility_Contact", MainForm.Session.Site.Id, MainForm.Session.Facility.Id, Guid.Empty, MainForm.Session.User.Id, null, ref MainForm.Session));
			else
                contact_person.ColorRequiredFields(CommonFunctions.getRequiredFields("Facility_Contact_Org", MainForm.Session.Site.Id, MainForm.Session.Facility.Id, Guid.Empty, MainForm.Session.User.Id, null, ref MainForm.Session));

			this.pnlPersonEdit.Padding = new Padding(0);
			this.pnlPersonEdit.Dock = DockStyle.Fill;

			// A new entry starts assigned to the current facility only, with Deceased disabled and
			// the fix control hidden; a physician person also gets the "Dr." title.
			if (is_new)
			{
				fa_medperson.ClearSelections();
				fa_medperson.SetFacilityAssignment(MainForm.Session.Facility.Id, true);
				this.contact_person.DeceasedEnabled = false;
				lblChangeDateInfo.Text = "";
				this.fixSystemPersonCtl1.Visible = false;

				//for physician contacts, a salutation of Dr. is required
				if (IsPerson && medperson_type.Equals(new Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59641")))
					this.contact_person.SetPersonTitle("Dr.");

			}
			else
			{
				// An existing entry loads its facility mapping by the session id that
				// EditButtonClicked set for its kind.
				if (IsPerson)
				{
					fa_medperson.LoadFacilityAssignmentForParty(MainForm.Session.Person.Id);
					this.contact_person.DeceasedEnabled = true;
				}
				else
					fa_medperson.LoadFacilityAssignmentForParty(MainForm.Session.Party.Id);

				lblChangeDateInfo.Text = "Change Date:\n" + contact_person.ChangeDate.ToShortDateString();

				short person_or_party = 38;
				if (!IsPerson) person_or_party = 1;

				//if the current user has the advanced tools right, show the Fix option
				if (MainForm.Session.User.AccessRights.Contains("Advanced Tools"))
				{
					this.fixSystemPersonCtl1.Visible = true;
					this.fixSystemPersonCtl1.LoadDataForControl(this.contact_person.PersonOrPartyID, this.contact_person.txtConNameFirst.Text + " " + this.contact_person.txtConNameLast.Text, this.contact_person.AltCode, medperson_type, person_or_party);
				}
				else
					this.fixSystemPersonCtl1.Visible = false;
                }
		}
		#endregion
		#region Method 'ShowContactViewPanel'
		/// <summary>
		/// Restores the list view and resets the navigation title.
		/// </summary>
		private void ShowContactViewPanel()
		{
			this.pnlView.Visible = true;
			this.pnlPersonEdit.Visible = false;
            
			MainForm.htNav.TitleHeader = "HI*TRACK Setup";
		}
		#endregion

		#region Method 'Dispose'
		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if(components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		#endregion

		#region Component Designer generated code
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(MedicalPerson));
			this.pnlView = new System.Windows.Forms.Panel();
			this.pnlDataGrid = new System.Windows.Forms.Panel();
			this.dgdMedicalPerson = new HiTrack_4_Win_PL.Common.ScrollableDataGrid();
			this.pnlAddEdit = new System.Windows.Forms.Panel();
			this.btnPrintLists = new System.Windows.Forms.Button();
			this.btnAddOrganization = new System.Windows.Forms.Button();
			this.pictAdvancedDetails = new System.Windows.Forms.PictureBox();
			this.btnEdit = new System.Windows.Forms.Button();
			this.btnAddPerson = new System.Windows.Forms.Button();
			this.pnlMedicalRole = new System.Windows.Forms.Panel();
			this.chkShow = new System.Windows.Forms.CheckBox();
			this.btnRefresh = new HiTrack_4_Win_PL.Controls.PulsingButtonCtl();
			this.txtSearch = new System.Windows.Forms.TextBox();
			this.lblSearch = new System.Windows.Forms.Label();
			this.ddlPersonType = new System.Windows.Forms.ComboBox();
			this.lblMedicalRole = new System.Windows.Forms.Label();
			this.pnlPersonEdit = new System.Windows.Forms.Panel();
			this.pnlSavePerson = new System.Windows.Forms.Panel();
			this.fixSystemPersonCtl1 = new HiTrack_4_Win_PL.Controls.FixSystemPersonCtl();
			this.btnCancel = new System.Windows.Forms.Button();
			this.btnSave = new System.Windows.Forms.Button();
			this.fa_medperson = new HiTrack_4_Win_PL.Controls.Setup.FacilityAssignment();
			this.lblChangeDateInfo = new System.Windows.Forms.Label();
			this.pnlView.SuspendLayout();
			this.pnlDataGrid.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.dgdMedicalPerson)).BeginInit();
			this.pnlAddEdit.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.pictAdvancedDetails)).BeginInit();
			this.pnlMedicalRole.SuspendLayout();
			this.pnlPersonEdit.SuspendLayout();
			this.pnlSavePerson.SuspendLayout();
			this.SuspendLayout();
			// 
			// pnlView
			// 
			this.pnlView.Controls.Add(this.pnlDataGrid);
			this.pnlView.Controls.Add(this.pnlAddEdit);
			this.pnlView.Controls.Add(this.pnlMedicalRole);
			this.pnlView.Dock = System.Windows.Forms.DockStyle.Fill;
			this.pnlView.Location = new System.Drawing.Point(0, 0);
			this.pnlView.Name = "pnlView";
			this.pnlView.Size = new System.Drawing.Size(624, 560);
			this.pnlView.TabIndex = 0;
			// 
			// pnlDataGrid
			// 
			this.pnlDataGrid.Controls.Add(this.dgdMedicalPerson);
			this.pnlDataGrid.Dock = System.Windows.Forms.DockStyle.Fill;
			this.pnlDataGrid.Location = new System.Drawing.Point(0, 40);
			this.pnlDataGrid.Name = "pnlDataGrid";
			this.pnlDataGrid.Size = new System.Drawing.Size(624, 488);
			this.pnlDataGrid.TabIndex = 2;
			// 
			// dgdMedicalPerson
			// 
			this.dgdMedicalPerson.DataMember = "";
			this.dgdMedicalPerson.Dock = System.Windows.Forms.DockStyle.Fill;
			this.dgdMedicalPerson.HeaderForeColor = System.Drawing.SystemColors.ControlText;
			this.dgdMedicalPerson.Location = new System.Drawing.Point(0, 0);
			this.dgdMedicalPerson.Name = "dgdMedicalPerson";
			this.dgdMedicalPerson.Size = new System.Drawing.Size(624, 488);
			this.dgdMedicalPerson.TabIndex = 0;
			this.dgdMedicalPerson.Enter += new System.EventHandler(this.dgdMedicalPerson_Enter);
			// 
			// pnlAddEdit
			// 
			this.pnlAddEdit.Controls.Add(this.btnPrintLists);
			this.pnlAddEdit.Controls.Add(this.btnAddOrganization);
			this.pnlAddEdit.Controls.Add(this.pictAdvancedDetails);
			this.pnlAddEdit.Controls.Add(this.btnEdit);
			this.pnlAddEdit.Controls.Add(this.btnAddPerson);
			this.pnlAddEdit.Dock = System.Windows.Forms.DockStyle.Bottom;
			this.pnlAddEdit.Location = new System.Drawing.Point(0, 528);
			this.pnlAddEdit.Name = "pnlAddEdit";
			this.pnlAddEdit.Size = new System.Drawing.Size(624, 32);
			this.pnlAddEdit.TabIndex = 1;
			// 
			// btnPrintLists
			// 
			this.btnPrintLists.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
			this.btnPrintLists.Location = new System.Drawing.Point(456, 6);
			this.btnPrintLists.Name = "btnPrintLists";
			this.btnPrintLists.Size = new System.Drawing.Size(155, 23);
			this.btnPrintLists.TabIndex = 11;
			this.btnPrintLists.Text = "Print Lists for Equipment";
			this.btnPrintLists.Click += new System.EventHandler(this.btnPrintLists_Click);
			// 
			// btnAddOrganization
			// 
			this.btnAddOrganization.Location = new System.Drawing.Point(96, 8);
			this.btnAddOrganization.Name = "btnAddOrganization";
			this.btnAddOrganization.Size = new System.Drawing.Size(101, 23);
			this.btnAddOrganization.TabIndex = 10;
			this.btnAddOrganization.Text = "Add Organization";
			this.btnAddOrganization.Click += new System.EventHandler(this.btnAddOrganization_Click);
			// 
			// pictAdvancedDetails
			// 
			this.pictAdvancedDetails.Image = ((System.Drawing.Image)(resources.GetObject("pictAdvancedDetails.Image")));
			this.pictAdvancedDetails.Location = new System.Drawing.Point(297, 8);
			this.pictAdvancedDetails.Name = "pictAdvancedDetails";
			this.pictAdvancedDetails.Size = new System.Drawing.Size(18, 18);
			this.pictAdvancedDetails.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage;
			this.pictAdvancedDetails.TabIndex = 9;
			this.pictAdvancedDetails.TabStop = false;
			this.pictAdvancedDetails.Click += new System.EventHandler(this.pictAdvancedDetails_Click);
			// 
			// btnEdit
			// 
			this.btnEdit.Location = new System.Drawing.Point(209, 8);
			this.btnEdit.Name = "btnEdit";
			this.btnEdit.Size = new System.Drawing.Size(75, 23);
			this.btnEdit.TabIndex = 1;
			this.btnEdit.Text = "Edit";
			this.btnEdit.Click += new System.EventHandler(this.btnEdit_Click);
			// 
			// btnAddPerson
			// 
			this.btnAddPerson.Location = new System.Drawing.Point(8, 8);
			this.btnAddPerson.Name = "btnAddPerson";
			this.btnAddPerson.Size = new System.Drawing.Size(75, 23);
			this.btnAddPerson.TabIndex = 0;
			this.btnAddPerson.Text = "Add Person";
			this.btnAddPerson.Click += new System.EventHandler(this.btnAddPerson_Click);
			// 
			// pnlMedicalRole
			// 
			this.pnlMedicalRole.Controls.Add(this.chkShow);
			this.pnlMedicalRole.Controls.Add(this.btnRefresh);
			this.pnlMedicalRole.Controls.Add(this.txtSearch);
			this.pnlMedicalRole.Controls.Add(this.lblSearch);
			this.pnlMedicalRole.Controls.Add(this.ddlPersonType);
			this.pnlMedicalRole.Controls.Add(this.lblMedicalRole);
			this.pnlMedicalRole.Dock = System.Windows.Forms.DockStyle.Top;
			this.pnlMedicalRole.Location = new System.Drawing.Point(0, 0);
			this.pnlMedicalRole.Name = "pnlMedicalRole";
			this.pnlMedicalRole.Size = new System.Drawing.Size(624, 40);
			this.pnlMedicalRole.TabIndex = 0;
			this.pnlMedicalRole.Enter += new System.EventHandler(this.pnlMedicalRole_Enter);
			// 
			// chkShow
			// 
			this.chkShow.AutoSize = true;
			this.chkShow.Checked = true;
			this.chkShow.CheckState = System.Windows.Forms.CheckState.Checked;
			this.chkShow.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold);
			this.chkShow.Location = new System.Drawing.Point(497, 10);
			this.chkShow.Name = "chkShow";
			this.chkShow.Size = new System.Drawing.Size(222, 20);
			this.chkShow.TabIndex = 5;
			this.chkShow.Text = "Only List People Marked Show";
			this.chkShow.UseVisualStyleBackColor = true;
			// 
			// btnRefresh
			// 
			this.btnRefresh.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(242)))), ((int)(((byte)(196)))), ((int)(((byte)(177)))));
			this.btnRefresh.Font = new System.Drawing.Font("Arial", 10.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel);
			this.btnRefresh.Location = new System.Drawing.Point(408, 8);
			this.btnRefresh.Name = "btnRefresh";
			this.btnRefresh.PulseEnabled = true;
			this.btnRefresh.PulseRate = 2;
			this.btnRefresh.Size = new System.Drawing.Size(75, 23);
			this.btnRefresh.TabIndex = 4;
			this.btnRefresh.Text = "Refresh";
			this.btnRefresh.UseVisualStyleBackColor = false;
			this.btnRefresh.Click += new System.EventHandler(this.btnRefresh_Click);
			// 
			// txtSearch
			// 
			this.txtSearch.Font = new System.Drawing.Font("Arial", 9.75F);
			this.txtSearch.Location = new System.Drawing.Point(297, 8);
			this.txtSearch.Name = "txtSearch";
			this.txtSearch.Size = new System.Drawing.Size(100, 22);
			this.txtSearch.TabIndex = 3;
			// 
			// lblSearch
			// 
			this.lblSearch.AutoSize = true;
			this.lblSearch.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold);
			this.lblSearch.Location = new System.Drawing.Point(240, 10);
			this.lblSearch.Name = "lblSearch";
			this.lblSearch.Size = new System.Drawing.Size(57, 16);
			this.lblSearch.TabIndex = 2;
			this.lblSearch.Text = "Search:";
			// 
			// ddlPersonType
			// 
			this.ddlPersonType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.ddlPersonType.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.ddlPersonType.Location = new System.Drawing.Point(96, 8);
			this.ddlPersonType.Name = "ddlPersonType";
			this.ddlPersonType.Size = new System.Drawing.Size(121, 24);
			this.ddlPersonType.TabIndex = 1;
			this.ddlPersonType.SelectionChangeCommitted += new System.EventHandler(this.ddlPersonType_SelectedIndexChanged);
			// 
			// lblMedicalRole
			// 
			this.lblMedicalRole.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.lblMedicalRole.ForeColor = System.Drawing.Color.Black;
			this.lblMedicalRole.Location = new System.Drawing.Point(0, 12);
			this.lblMedicalRole.Name = "lblMedicalRole";
			this.lblMedicalRole.Size = new System.Drawing.Size(100, 23);
			this.lblMedicalRole.TabIndex = 0;
			this.lblMedicalRole.Text = "Medical Role:";
			// 
			// pnlPersonEdit
			// 
			this.pnlPersonEdit.Controls.Add(this.pnlSavePerson);
			this.pnlPersonEdit.Controls.Add(this.btnCancel);
			this.pnlPersonEdit.Controls.Add(this.btnSave);
			this.pnlPersonEdit.Controls.Add(this.fa_medperson);
			this.pnlPersonEdit.Controls.Add(this.lblChangeDateInfo);
			this.pnlPersonEdit.Location = new System.Drawing.Point(0, 0);
			this.pnlPersonEdit.Name = "pnlPersonEdit";
			this.pnlPersonEdit.Size = new System.Drawing.Size(571, 326);
			this.pnlPersonEdit.TabIndex = 1;
			this.pnlPersonEdit.Visible = false;
			this.pnlPersonEdit.Enter += new System.EventHandler(this.pnlPersonEdit_Enter);
			this.pnlPersonEdit.Leave += new System.EventHandler(this.pnlPersonEdit_Leave);
			// 
			// pnlSavePerson
			// 
			this.pnlSavePerson.Controls.Add(this.fixSystemPersonCtl1);
			this.pnlSavePerson.Dock = System.Windows.Forms.DockStyle.Bottom;
			this.pnlSavePerson.Location = new System.Drawing.Point(0, 135);
			this.pnlSavePerson.Name = "pnlSavePerson";
			this.pnlSavePerson.Size = new System.Drawing.Size(571, 191);
			this.pnlSavePerson.TabIndex = 0;
			// 
			// fixSystemPersonCtl1
			// 
			this.fixSystemPersonCtl1.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(241)))), ((int)(((byte)(225)))));
			this.fixSystemPersonCtl1.ForeColor = System.Drawing.Color.Black;
			this.fixSystemPersonCtl1.Location = new System.Drawing.Point(8, 6);
			this.fixSystemPersonCtl1.Margin = new System.Windows.Forms.Padding(0);
			this.fixSystemPersonCtl1.Name = "fixSystemPersonCtl1";
			this.fixSystemPersonCtl1.Size = new System.Drawing.Size(720, 171);
			this.fixSystemPersonCtl1.TabIndex = 0;
			// 
			// btnCancel
			// 
			this.btnCancel.Location = new System.Drawing.Point(546, 362);
			this.btnCancel.Name = "btnCancel";
			this.btnCancel.Size = new System.Drawing.Size(75, 23);
			this.btnCancel.TabIndex = 1;
			this.btnCancel.Text = "Cancel";
			this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
			// 
			// btnSave
			// 
			this.btnSave.Location = new System.Drawing.Point(458, 362);
			this.btnSave.Name = "btnSave";
			this.btnSave.Size = new System.Drawing.Size(75, 23);
			this.btnSave.TabIndex = 0;
			this.btnSave.Text = "Save";
			this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
			// 
			// fa_medperson
			// 
			this.fa_medperson.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.fa_medperson.Location = new System.Drawing.Point(102, 215);
			this.fa_medperson.Name = "fa_medperson";
			this.fa_medperson.Size = new System.Drawing.Size(350, 182);
			this.fa_medperson.TabIndex = 2;
			// 
			// lblChangeDateInfo
			// 
			this.lblChangeDateInfo.Font = new System.Drawing.Font("Arial", 8.75F, System.Drawing.FontStyle.Bold);
			this.lblChangeDateInfo.ForeColor = System.Drawing.Color.Gray;
			this.lblChangeDateInfo.Location = new System.Drawing.Point(5, 309);
			this.lblChangeDateInfo.Name = "lblChangeDateInfo";
			this.lblChangeDateInfo.Size = new System.Drawing.Size(91, 58);
			this.lblChangeDateInfo.TabIndex = 3;
			this.lblChangeDateInfo.Text = "Change Date:";
			this.lblChangeDateInfo.TextAlign = System.Drawing.ContentAlignment.BottomLeft;
			// 
			// MedicalPerson
			// 
			this.Controls.Add(this.pnlPersonEdit);
			this.Controls.Add(this.pnlView);
			this.Name = "MedicalPerson";
			this.Size = new System.Drawing.Size(624, 560);
			this.pnlView.ResumeLayout(false);
			this.pnlDataGrid.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.dgdMedicalPerson)).EndInit();
			this.pnlAddEdit.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.pictAdvancedDetails)).EndInit();
			this.pnlMedicalRole.ResumeLayout(false);
			this.pnlMedicalRole.PerformLayout();
			this.pnlPersonEdit.ResumeLayout(false);
			this.pnlSavePerson.ResumeLayout(false);
			this.ResumeLayout(false);

		}

		#endregion 

		#region Method 'dgdMedicalPerson_DoubleClick'
		/// <summary>
		/// A double click on the grid acts like the Edit button.
		/// </summary>
		private void dgdMedicalPerson_DoubleClick(object sender, EventArgs e)
		{
			this.EditButtonClicked();
		}
		#endregion

		#region Method 'dgdMedicalPerson_KeyPress'
		private void dgdMedicalPerson_KeyPress(object sender, KeyPressEventArgs e)
		{
			if(!e.Handled)
			{
				// Codes 65 to 122 cover 'A' through 'z', which includes the six signs between 'Z'
				// and 'a'.
				if(e.KeyChar>64 && e.KeyChar<123)	//only alphabets go here, not all special characters
				{
					string first_letter = e.KeyChar.ToString();
					
					if(first_letter.ToString() != string.Empty)
					{
						this.SetSelectedPerson(first_letter);						
					}
				}
			}
		}
		#endregion

		#region Method 'SetSelectedPerson'
		/// <summary>
		/// Walks the bound DataView in display order, so the counter i matches the grid row. The
		/// first name starting with the letter in either case becomes current and is scrolled into
		/// view. With no match the old row stays unselected.
		/// </summary>
		private void SetSelectedPerson(string First_Letter)
		{
			//The code in the following method only compares the start of the string with
			//the first letter of the person's name to see if there is a match, if there is
			//it highlights the row that matches the criteria
			DataView dv = (DataView)this.manager.List;
			//first unselect the current row
			if(this.dgdMedicalPerson.CurrentRowIndex>-1)
				this.dgdMedicalPerson.UnSelect(this.dgdMedicalPerson.CurrentRowIndex);
						
			// Comparing the first character against both case forms makes the match
			// case-insensitive.
			string letter_lower = First_Letter.ToUpper();
			string letter_upper = First_Letter.ToLower();

			int i = 0;
			foreach(DataRowView row in dv)
			{
				if(!row.Row.IsNull("Fullname") && 
					(row.Row["Fullname"].ToString().Substring(0,1) == letter_lower
					|| row.Row["Fullname"].ToString().Substring(0,1) == letter_upper ))
				{
				
					this.dgdMedicalPerson.CurrentRowIndex = i;
					this.dgdMedicalPerson.ScrollToRow(i);
					HighlightSelected();
					break;
				}
				i++;
			}

		}
		#endregion

		#region Method 'SetSelectedPerson'
		/// <summary>
		/// Finds the row whose id column equals person_id, makes it current, scrolls to it and
		/// highlights it; with no match nothing is selected.
		/// </summary>
		private void SetSelectedPerson(Guid person_id)
		{
			//The code in the following method looks for the row with the given id,
			//if there is one it highlights that row
			DataView dv = (DataView)this.manager.List;
			//first unselect the current row
			if(this.dgdMedicalPerson.CurrentRowIndex>-1 && dv.Count>0)
				this.dgdMedicalPerson.UnSelect(this.dgdMedicalPerson.CurrentRowIndex);
			
			int i = 0;
            foreach (DataRowView row in dv)
			{
				if((Guid)row.Row[PERSON_OR_ORGANIZATION_ID] == person_id)
				{
					this.dgdMedicalPerson.CurrentRowIndex = i;
					this.dgdMedicalPerson.ScrollToRow(i);
					this.HighlightSelected();
					break;
				}
				i++;
			}
            
		}
		#endregion
		#region Method 'HightlightSelected'
		/// <summary>
		/// Unselects and then selects the current row so that it shows highlighted. Any exception
		/// is swallowed, so a failed highlight never stops navigation.
		/// </summary>
		private void HighlightSelected()
		{
			//select the current row so that it is highlighted now
			try
			{
				this.dgdMedicalPerson.UnSelect(this.dgdMedicalPerson.CurrentRowIndex);
				this.dgdMedicalPerson.Select(this.dgdMedicalPerson.CurrentRowIndex);
				this.dgdMedicalPerson.Focus();
			}
			catch{}
		}
		#endregion
		#region Method 'ApplyMedicalPersonsDataGridTemplate'
		/// <summary>
		/// Builds read-only columns from the three parallel arrays and ties them to the table name
		/// MedicalPersons, which is the name of each fetched table.
		/// </summary>
		private void ApplyMedicalPersonDataGridTemplate(ref DataGrid datagrid)
		{
			DataGridNoActiveCellColumn[] cols;
			cols = new DataGridNoActiveCellColumn[MAPPING_NAMES.Length];
			for(int i = 0;  i < cols.Length;  i++)
			{
				cols[i] = new DataGridNoActiveCellColumn();
				cols[i].ReadOnly = true;
				cols[i].HeaderText = DISPLAY_NAMES[i];
				cols[i].MappingName = MAPPING_NAMES[i];
				cols[i].Width = WIDTHS[i];
				cols[i].NullText = "";
			}
			CommonFunctions.ApplyDataGridTemplate(ref datagrid, cols, TABLE_MAPPING_NAME);
			
		}
		#endregion

		private void pictAdvancedDetails_Click(object sender, EventArgs e)
		{
			// The person id wins when it is set; otherwise the party id is shown.
			if (!MainForm.Session.Person.Id.Equals(Guid.Empty))
				CommonFunctions.ShowAdvancedDetailsForm(MainForm.Session.Person.Id, "Person", MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
			else
				CommonFunctions.ShowAdvancedDetailsForm(MainForm.Session.Party.Id, "Party", MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
		}

		/// <summary>
		/// A single click only syncs the session id and does not open the editor.
		/// </summary>
		private void dgdMedicalPerson_Click(object sender, EventArgs e)
		{
			this.SetSessionPersonFromSelection();
		}

		private void btnRefresh_Click(object sender, EventArgs e)
		{
			// Forces a fetch, so edits made elsewhere and the current filters both show.
			this.DisplayDataOnGrid(true);
		}

		private void chkShow_CheckedChanged(object sender, EventArgs e)
		{
			this.btnRefresh.PulseEnabled = true;	
		}

		private void txtSearch_TextChanged(object sender, EventArgs e)
		{
			btnRefresh.PulseEnabled = true;
		}

		private void btnPrintLists_Click(object sender, EventArgs e)
		{
            // The export gets four times the session timeout, cast to short.
            HTProgramInfoExporter proginfo = new HTProgramInfoExporter(MainForm.Session.DataConnection.ConnectString, MainForm.Session.Facility.Id, MainForm.Session.Facility.Name, MainForm.Session.User.Id, (short)(MainForm.Session.DatabaseTimeout * 4));
			proginfo.ProgressReport += new HTProgramInfoExporter.ProgressReportEventHandler(pi_ProgressReport);
			try
			{
				MainForm.ShowUserWaitUI(true);
				DataTable printlist_dt = proginfo.GetPrintListDataSet().Tables[0];
				// The wait UI is turned off once the data has arrived; the catch turns it off too
				// when the fetch throws.
				MainForm.ShowUserWaitUI(false);


				System.Windows.Forms.DataGrid dg = new DataGrid();
				DataGridNoActiveCellColumn[] cols;
				cols = new DataGridNoActiveCellColumn[printlist_dt.Columns.Count];
				int phys_wd = 100;		
				for(int i = 0;  i < cols.Length;  i++)
				{
					cols[i] = new DataGridNoActiveCellColumn();
					cols[i].HeaderText = printlist_dt.Columns[i].ColumnName;
					cols[i].MappingName = printlist_dt.Columns[i].ColumnName;
					// Every column gets the same width of 100 - 30 = 70.
					cols[i].Width = phys_wd - 30;
				}
				CommonFunctions.ApplyDataGridTemplate(ref dg, cols, printlist_dt.TableName);
				dg.DataSource = printlist_dt;
				// The grid is added to this control for the printer form to use, and removed again
				// after the dialog closes.
				this.Controls.Add(dg);
				
				ArrayList captions = new ArrayList();
				captions.Add("Facility: " + MainForm.Session.Facility.Name);
				captions.Add("Active Medical People and Pick Lists");
				DataGridPrinterForm dgp = new DataGridPrinterForm(ref dg, dg.TableStyles[0], "Print Lists For Equipment", captions);
				if (dgp.IsReady)
				{
					dgp.Size = new Size(800, 600);
					dgp.ShowDialog();
				}
				this.Controls.Remove(dg);
				dg = null;
			}
			catch(Exception ex)
			{
				MainForm.ShowUserWaitUI(false);
				MessageBox.Show(this.ParentForm, ex.Message);
			}
			finally
			{
				// The progress handler is detached in finally, so it is removed even when printing
				// fails.
				proginfo.ProgressReport -= new HTProgramInfoExporter.ProgressReportEventHandler(pi_ProgressReport);
			}
		}

        private void pi_ProgressReport(long i, long total, string message)
		{
			// Forwards the exporter's step count and message to the main progress bar.
			MainForm.htNav.HTProgBar.SetProgressBarInfo("Processing " + message, i, total);
		}

		private void dgdMedicalPerson_Enter(object sender, EventArgs e)
		{
			// Enter in the grid triggers Edit, Enter and Escape in the edit panel trigger Save and
			// Cancel, and Enter in the filter bar triggers Refresh; leaving the edit panel clears
			// both.
			this.ParentForm.AcceptButton = this.btnEdit;
		}

		private void pnlPersonEdit_Enter(object sender, EventArgs e)
		{
			this.ParentForm.AcceptButton = this.btnSave;
			this.ParentForm.CancelButton = this.btnCancel;
		}

		private void pnlPersonEdit_Leave(object sender, EventArgs e)
		{
			this.ParentForm.AcceptButton = null;
			this.ParentForm.CancelButton = null;
		}

		private void pnlMedicalRole_Enter(object sender, EventArgs e)
		{
			this.ParentForm.AcceptButton = this.btnRefresh;
		}
	}
}
