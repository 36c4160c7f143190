/*
 * Shows the notes and custom-field values stored for one record in a read-only grid, and edits one
 * entry at a time in an entry panel below it. Data is loaded by LoadDataFromDatabase, or handed in
 * by LoadDataFromExternalDataSource, into the "procPropertySelect" table of a PropertyDataSet.
 * RefreshDataGrid then binds a filtered copy of that table to the grid. Picking a row runs
 * ActivateEdit, and picking a category in the dropdown runs PrepareForAdd. Each chooses free text
 * or a preset-value dropdown from the category's possible_values. Save and delete write through
 * the data set and call Update, then reload and rebind. After each change of mode the control
 * calls StoreSettingsInMemory on its settings manager, and Validation asks that manager for
 * PendingChanges.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Collections;
using System.Drawing;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;
using HiTrack_4.BusinessLayer.Exceptions;
using HiTrack_4_Win_PL.Forms;
using HiTrack_4_Win_PL.Common;

namespace HiTrack_4_Win_PL.Controls
{
	/// <summary>
	/// Only the entry panel edits data; the grid is bound to a detached copy of the loaded table.
	/// </summary>
	public class NotesControl : System.Windows.Forms.UserControl
    {
        /// <summary>
        /// Sets the size of the column style array built in BindPropertyListGridToDatabase, which
        /// indexes DISPLAY_NAMES, VALUE_MAPPINGS and COLUMN_WIDTHS with the same index, so all
        /// three arrays need at least this many entries.
        /// </summary>
        private const int NUM_COLUMNS_DISPLAY = 6;
        private const int NUM_COLUMNS = 7;

        //dataset containing data being edited
        private PropertyDataSet property_data_source;
       
        //the properties displayed
        private readonly static String[] DISPLAY_NAMES = { "id", "Type", "Value", "Date Created", "Modified on", "User" };
        /// <summary>
        /// These map to columns of the copy made in RefreshDataGrid, not to the data set itself.
        /// "compvalue" is the shortened text added there, so the grid shows it while the full text
        /// stays in "value"; the width of 0 for "id" keeps the key column out of sight.
        /// </summary>
        private readonly static String[] VALUE_MAPPINGS = { "id", "property_name", "compvalue", "date_created", "change_datetime", "change_user_id" };

        //necessary to get around Windows Form Bugs
        private CurrencyManager HTCurrencyManager;

        /// <summary>
        /// Row view of the grid's current row; property_grid_Click compares it with the new current
        /// row to decide whether to reopen the entry panel.
        /// </summary>
        private System.Data.DataRowView vwCurrentSelectedRow;

        //colum widths
        private readonly static int[] COLUMN_WIDTHS = { 0, 120, 340, 110, 110, 90};

		//default property name *The property list comes only with previous value
		private String mDefault_Property_Name = "Baby";
		
		private System.Windows.Forms.Label MessageLbl;
		private System.Windows.Forms.Button CancelBtn;
		/// <summary>
		/// Key of the row being edited or deleted: ActivateEdit sets it from the selected row, and
		/// Save replaces it with a new Guid in add mode.
		/// </summary>
		private System.Guid selected_property_id;
		private System.Windows.Forms.TextBox txtPropertyValue;
		private System.Windows.Forms.ComboBox ddlObjectPropertyName;
		private System.Windows.Forms.Label lblType;
        /// <summary>
        /// Switched by Ctrl+F12 in the grid, and read when the grid's column template is reapplied.
        /// </summary>
        private bool bShowHiddenData = false;

		/// <summary>
		/// Chooses between AddRow and ModifyRow in Save.
		/// </summary>
		private SAVE_MODE mode;

		//manage add/edit mode
		private System.Windows.Forms.Button DeleteBtn;

		//display property
		private PulsingButtonCtl SaveBtn;
		private System.Windows.Forms.DataGrid property_grid;
		private System.Windows.Forms.Button AddBtn;
		/// <summary>
		/// Together with type_of_obj_id, this remembers what was last loaded, so that Save and
		/// ProcessDeleteRequest can reload the same record afterwards.
		/// </summary>
		private System.Guid properties_for_obj_id;
		private System.Guid type_of_obj_id;
		private System.ComponentModel.Container components = null;
		private System.Windows.Forms.GroupBox pnlEntry;
		private System.Windows.Forms.Panel pnlGrid;
        //pnlEntryButtons contains buttons for property entry, filled when pnlEntry is made visible
        private System.Windows.Forms.Panel pnlEntryButtons;
        //pnlGridButtons contains buttons for grid display (always visible)
        private System.Windows.Forms.Panel pnlGridButtons;
        /// <summary>
        /// Dropdown of preset values, shown inside pnlValueEntry in place of the text box when a
        /// category has possible_values.
        /// </summary>
        private LockableDDL lckCustomFieldEntry;
        private System.Windows.Forms.Label lblValue;
        private System.Windows.Forms.Panel pnlValueEntry;
        private ObjProperty BLObjProperty;
        /// <summary>
        /// Row id that PrepareLatestItemForEditing tries to select first; Guid.Empty means no
        /// preference.
        /// </summary>
        private Guid guidPreselectedNote = Guid.Empty;
        private System.Windows.Forms.ToolTip ttAdvancedDetails;
        /// <summary>
        /// True while the free-text box is the active editor. It decides which control supplies
        /// "value" in Save, and whether checkRequiredFields demands text.
        /// </summary>
        private bool bSaveAsNote = false;
        /// <summary>
        /// Property name that rows and categories must match to stay listed; empty means no
        /// filtering.
        /// </summary>
        private string strProperty_Name_Filter = "";
        /// <summary>
        /// Every category, hidden ones included, so that rows saved under a hidden category can
        /// still be looked up by code for their possible_values.
        /// </summary>
        private System.Data.DataTable dtFullCategoryList;
        private SettingsManager manager;
       
        //control creation
		public NotesControl()
		{
			// This call is required by the Windows.Forms Designer.
			InitializeComponent();

			//create business layer object
			BLObjProperty = new ObjProperty(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, 
				MainForm.Session.DatabaseTimeout, MainForm.Session.User.AccessRightsC);

			//Setup initial UI appearance
			SetupUI();

			//install event handlers for controls
            lckCustomFieldEntry.SelectedIndexChanged += new LockableDDL.ddlIndexChanged(lckCustomFieldEntry_SelectedIndexChanged);
            txtPropertyValue.TextChanged += new EventHandler(txtPropertyValue_TextChanged);
            property_grid.Click += new EventHandler(property_grid_Click);
            // Moving the current cell with the keyboard runs the same handler as a click, and that
            // handler reopens the entry only when the current row actually changed.
            property_grid.CurrentCellChanged += new EventHandler(property_grid_Click);
			property_grid.KeyDown += new KeyEventHandler(property_grid_KeyDown);
			property_grid.PreviewKeyDown += new PreviewKeyDownEventHandler(property_grid_PreviewKeyDown);
			SaveBtn.Click += new EventHandler(SaveBtn_Click);
			DeleteBtn.Click += new EventHandler(DeleteBtn_Click);
			this.Resize += new EventHandler(NotesControl_Resize);
			ddlObjectPropertyName.SelectedIndexChanged += new EventHandler(ddlObjectPropertyName_SelectedIndexChanged);

            // The settings manager watches this control's child controls. The request argument
            // tells it which control types to leave out.
            manager = SettingsManagerFactory.CreateSettingsManager(
                31,
                this,
                new IgnoreControlTypeRequest(true, true, true, true, true, false));

            this.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.formbackground);
            mode = SAVE_MODE.Add;
            this.lblType.ForeColor = Color.Black;
            // The manager's snapshot is stored once the starting state is set, as it is again
            // after each later change of mode.
            manager.LoadNewSettings();
            manager.StoreSettingsInMemory();

            SaveBtn.PulseEnabled = false;
            
		}

		//setup initial data display 
		private void SetupUI()
		{
			// This must run before any row is edited or any category is picked, because both paths
			// query dtFullCategoryList, which is filled here.
			SetCustomFieldList();

			SetPropertyListPanel();

			SetPropertyEntryPanel();
		}

		//Return filter based on property name and value
		public String Property_Name_Filter
		{
			get { return strProperty_Name_Filter; }
			set
			{
				// The setter filters whatever is already bound at once; later rebuilds in
				// SetCustomFieldList and RefreshDataGrid apply the same filter again.
				strProperty_Name_Filter = value;
				FilterDataByPropertyName();
			}
		}

		//Filter main data grid based on property name and value
		private void FilterDataByPropertyName()
		{
			System.Data.DataTable BindData;

			// Nothing is filtered before the grid is bound by its first load, or by an empty filter.
			if (property_grid.DataSource == null || String.IsNullOrEmpty(strProperty_Name_Filter))
				return;

			BindData = (System.Data.DataTable)property_grid.DataSource;

			// Rows are removed in place from the grid's table. That table is the copy made by
			// RefreshDataGrid, so the loaded data set keeps them. For example, the filter
			// "Hearing" leaves only rows whose property_name is exactly "Hearing".
			RemoveRows(ref BindData, "property_name <>'" + EscapeFilterValue(strProperty_Name_Filter) + "'");

			if (ddlObjectPropertyName.DataSource == null)
				return;

			BindData = (System.Data.DataTable)ddlObjectPropertyName.DataSource;

			RemoveRows(ref BindData, "description <>'" + EscapeFilterValue(strProperty_Name_Filter) + "'");

			// When no category matches the filter, a bracketed placeholder with code Guid.Empty is
			// added. Picking it takes the free-text path, and Save then stores the filter text as
			// property_name.
			if (BindData.Rows.Count == 0)
			{
				DataRow dataRow = BindData.NewRow();
				dataRow["code"] = dataRow["obj_type_code"] = Guid.Empty;
				dataRow["alt_code"] = dataRow["description"] = "[" + strProperty_Name_Filter + "]";
				dataRow["visibility"] = 1;
				dataRow["list_order"] = 0;
				BindData.Rows.Add(dataRow);
			}
		}
		private void RemoveRows(ref System.Data.DataTable dt, string criteria)
		{
			// Matches are collected with Select first and removed afterwards, so removing a row
			// never shifts an index that is still being walked.
			DataRow[] removeRows = dt.Select(criteria, "", DataViewRowState.CurrentRows);
			for (int i = 0; i < removeRows.Length; i++)
				dt.Rows.Remove(removeRows[i]);
		}

		//Quotes a value for use inside a DataTable filter expression
		private static string EscapeFilterValue(string value)
		{
			// Doubles single quotes, so that a value such as O'Neil becomes O''Neil inside '…' and
			// does not end the filter literal early; null passes through unchanged.
			return value == null ? null : value.Replace("'", "''");
		}

		//Check Unsaved Entries
        //called by mainForm before closing. returns false for cancel
		public bool Validation()
		{
			// With nothing pending, this returns true without asking. "Yes" returns Save's result,
			// so a failed save still blocks the close. "No" discards the entry through Clear.
			// "Cancel" returns false, and any other answer falls through to true.
			if (manager.PendingChanges)
			{
				System.Windows.Forms.DialogResult iChoice = CommonFunctions.ValidationPrompt("notes");
				if (iChoice == DialogResult.Yes)
				{
					return Save();
				}
				else if (iChoice == DialogResult.No)
					Clear();
				else if (iChoice == DialogResult.Cancel)
					return false;
			}

			return true;
		}

		//control bindings
		private void BindControlsToDatabase()
		{
			BindPropertyListGridToDatabase();
		}

		//property list section
		private void SetPropertyListPanel()
		{
            CommonFunctions.ApplyButtonTemplate(ref AddBtn);
            CommonFunctions.ApplyButtonTemplate(ref DeleteBtn);
		}

		//Binding Custom Fields DDL
		private void SetCustomFieldList()
		{
			// Built from the session's connection string, user name and timeout, and used only to
			// read the category list.
			ObjectPropertyName fields = new ObjectPropertyName(MainForm.Session.DataConnection.ConnectString,
				MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);

			//dtFullCategoryList contains full list of possible Custom Field categories and values, where known.
			dtFullCategoryList = fields.GetObjectPropertyNameList();

			//dtSelectableCategoryList contains a subset of dtFullCategoryList. It's this subset that will be made selectable in ddlObjectPropertyName.
			System.Data.DataTable dtSelectableCategoryList = dtFullCategoryList.Clone();

			//Create "Baby Note" row and add it at the top of ddlObjectPropertyName.
            //Baby Note is added programmatically, it does not exist in the database.
			DataRow dataRow = dtSelectableCategoryList.NewRow();
			// Code Guid.Empty marks the free-text entry:
			// ddlObjectPropertyName_SelectedIndexChanged sends it to note entry, and Save then
			// leaves out obj_property_name_code.
			dataRow["code"] = dataRow["obj_type_code"] = Guid.Empty;
			dataRow["alt_code"] = dataRow["description"] = "[Baby Note]";
			dataRow["visibility"] = 1;
			dataRow["list_order"] = 0;
			dtSelectableCategoryList.Rows.Add(dataRow);

			//Populate the remaining ddlObjectPropertyName rows with values from dtFullCategoryList, excluding entries with visibility = 0
			DataRow[] visibleRows = dtFullCategoryList.Select("visibility=1", "list_order ASC");
			for (int i = 0; i < visibleRows.Length; i++)
			{
				DataRow row = visibleRows[i];

				dataRow = dtSelectableCategoryList.NewRow();
				for (int j = 0; j < dtFullCategoryList.Columns.Count; j++)
					dataRow[j] = row[j];
				dtSelectableCategoryList.Rows.Add(dataRow);
			}

			//if a filter has been defined then hide everything besides the category that matches the filter
			if (strProperty_Name_Filter != "")
				RemoveRows(ref dtSelectableCategoryList, "description <>'" + EscapeFilterValue(strProperty_Name_Filter) + "'");

			//Bind dtSelectableCategoryList to ddlObjectPropertyName
			ddlObjectPropertyName.ValueMember = "code";
			ddlObjectPropertyName.DisplayMember = "description";
			ddlObjectPropertyName.DataSource = dtSelectableCategoryList;

			//Hide custom fields value panel by default, it will be un-hidden by the selection of a Object Property Name that has one or more available preset Values
			//At which point the control will display a Dropdown containing the possible values instead of a freetext entry field
			pnlValueEntry.Visible = false;
		}

        //For Note or Custom Field value entry.
		private void SetPropertyEntryPanel()
		{
            CommonFunctions.ApplyButtonTemplate(ref CancelBtn);
			pnlEntry.Visible = false;
			ResizeControl();
            AdjustUIForAccessRights();
		}

		/// <summary>
		/// Both rights are checked separately. "Add New Records" governs adding and the category
		/// picker, and "Edit Existing Records" governs deleting and the grid. Save is only hidden
		/// here; PrepareUIForNoteEntry and PrepareUIForCustomFieldEntry show it again for users
		/// with add rights.
		/// </summary>
		private void AdjustUIForAccessRights()
		{
            //The Notes Category Dropdown is available to anyone with the rights to Add New Records
            if (MainForm.Session.User.AccessRights.Contains("Add New Records"))
            {
                AddBtn.Visible = true;
                lblType.Visible = true;
                ddlObjectPropertyName.Visible = true;
            }
            else
            {
                AddBtn.Visible = false;
                lblType.Visible = false;
                ddlObjectPropertyName.Visible = false;
                SaveBtn.Visible = false;
            }

            //The Note Delete button is availble to anyone with the rights to Edit Exisiting Records
            if (MainForm.Session.User.AccessRights.Contains("Edit Existing Records"))
            {
                DeleteBtn.Visible = true;
                property_grid.Enabled = true;
            }
            else
            {
                DeleteBtn.Visible = false;
                property_grid.Enabled = false;
                SaveBtn.Visible = false;
            }

            //If person has no rights to save a note, they are effectively in view-only mode.
            if (!MainForm.Session.User.AccessRights.Contains("Edit Existing Records") &&
                !MainForm.Session.User.AccessRights.Contains("Add New Records"))
            {
                // A user with neither right is still let into the grid, so rows can be opened in
                // the read-only "View Entry" state.
                property_grid.Enabled = true;
                
                CancelBtn.Visible = true;
                CancelBtn.Text = "Cancel View";
            }
		}

		//called by mainForm on tab selection to latest edited item, not one at random.  Example: If
		//user goes to medical records tab, adds a vaccination, goes to other control and returns to
		//medical records tab, the last note added will be highlighted rather than a random one.
		public void PrepareLatestItemForEditing()
		{
			// The index is found by scanning for the preselected id. When it is absent, the last
			// row is used: with 5 rows and no match, CurrentRowIndex becomes 4.
			int iCount = 0;
			bool highlightItemFound = false;
			DataTable props;

            // Before any load the data set and currency manager are both unset, so nothing can be
            // selected yet.
            if (property_data_source == null)
				return;
            
            props = (DataTable)property_grid.DataSource;

            if (props != null && props.Rows.Count > 0)
			{
				if (guidPreselectedNote != System.Guid.Empty)
				{
					for (; iCount < props.Rows.Count; iCount++)
					{
						if (new System.Guid(props.Rows[iCount]["id"].ToString()) == guidPreselectedNote)
						{
							highlightItemFound = true;
							break;
						}
					}
					if (highlightItemFound)
						property_grid.CurrentRowIndex = iCount;
				}
				if (guidPreselectedNote == System.Guid.Empty || !highlightItemFound)
					property_grid.CurrentRowIndex = props.Rows.Count - 1;

				property_grid.Select(property_grid.CurrentRowIndex);
				// This depends on HTCurrencyManager, which RefreshDataGrid sets on every rebind,
				// so it always refers to the grid's current table.
				vwCurrentSelectedRow = (System.Data.DataRowView)HTCurrencyManager.Current;
				ActivateEdit();
			}
		}
		
		//Property to return default property name
		public String Default_Property_Name
		{
			get { return mDefault_Property_Name;	}
			set { mDefault_Property_Name = value; }
		}

		//Property to return for object type
		public System.Guid Object_Type
		{
			get { return type_of_obj_id; }
			set	{ type_of_obj_id = value; }
		}

        private void BindPropertyListGridToDatabase()
		{
            // One style per displayed column, each tied to a column of the copied table through
            // its MappingName.
            DataGridNoActiveCellColumn[] ds = new DataGridNoActiveCellColumn[NUM_COLUMNS_DISPLAY];
            for (int i = 0; i < ds.Length; i++)
			{
                ds[i] = new DataGridNoActiveCellColumn();
				ds[i].HeaderText = DISPLAY_NAMES[i];
				ds[i].MappingName = VALUE_MAPPINGS[i];
                ds[i].Width = COLUMN_WIDTHS[i];
                
			}

            // The table is bound first, and the column template is applied afterwards to the grid
            // that now holds it.
            RefreshDataGrid();
			
			// When hidden data is switched on, the template receives a table mapping name instead
			// of an empty one.
			if (bShowHiddenData)
				CommonFunctions.ApplyDataGridTemplate(ref this.property_grid, ds, "JunkTextOfNonExistantTableToShowHidden");
			else
				CommonFunctions.ApplyDataGridTemplate(ref this.property_grid, ds, String.Empty);
		}

        private void RefreshDataGrid()
        {
            //We don't want to modify the DataTable being stored in the DataSource otherwise we could accidentilly auto-save a record, (even if we never call dataset.Update())
            //so create a copy of the DataTable to use as the DataGrid's DataSource  
			System.Data.DataTable dtCopy = new System.Data.DataTable();
			// This assumes a data set has been loaded. If it holds no tables, the copy has no
			// columns and the grid is bound empty.
			string strCompValue = string.Empty;

			//Create properly ordered fields in the copied DataTable
			//We add an additioanl "compvalue" datacolumn to the copied table, this is to make our job easier when it comes to truncating long values on display
			//compvalue = the DataRow[Notes]
			//Since we are display the main Notes.Value fields, and have to truncate it, we are
			//creating a new column with the truncated value, and then display that column
			if (property_data_source.Tables.Count > 0)
			{				
				// "compvalue" goes in first at index 0, which shifts every business column one
				// place to the right in the copy.
				dtCopy.Columns.Add("compvalue");
				for (int col = 0; col < property_data_source.Tables["procPropertySelect"].Columns.Count; col++)
				{
					dtCopy.Columns.Add(new DataColumn(property_data_source.Tables["procPropertySelect"].Columns[col].ColumnName));
				}

				//Fill the content into the copied DataTable, and do any processing required
				for (int row = 0; row < property_data_source.Tables["procPropertySelect"].Rows.Count; row++)
				{
					dtCopy.Rows.Add(dtCopy.NewRow());
					strCompValue = property_data_source.Tables["procPropertySelect"].Rows[row]["value"].ToString();
					// The grid shows at most the text that TrimStringWithEllipsis returns for a
					// limit of 50; the full text is still copied into the "value" column.
					strCompValue = HiTrack_4.BusinessLayer.Common.TrimStringWithEllipsis(strCompValue, 50);
					dtCopy.Rows[row]["compvalue"] = strCompValue;
					
					// Because of that shift, copy column n takes source column n−1: copy column 3
					// receives source column 2.
					for (int colBusiness = 1; colBusiness < dtCopy.Columns.Count; colBusiness++)
					{
						dtCopy.Rows[row][colBusiness] = property_data_source.Tables["procPropertySelect"].Rows[row][colBusiness - 1];

					}

					// if the Active Obj_Property Name has been modified display it's new value rather than the default autogenerated
					// named stored in tblProperty.
					if (!property_data_source.Tables["procPropertySelect"].Rows[row].IsNull("obj_property_description"))
					{
						// A category description replaces the stored name, so the filters below
						// and the edit check in ActivateEdit compare against this displayed name.
						dtCopy.Rows[row]["property_name"] = property_data_source.Tables["procPropertySelect"].Rows[row]["obj_property_description"];
					}
				}
			}
                        
            //if filter for property name is not empty then filter the user info to show
            if (strProperty_Name_Filter != "")
                RemoveRows(ref dtCopy, "property_name <>'" + EscapeFilterValue(strProperty_Name_Filter) + "'");

            // Users without these rights do not see those entry types at all, because their rows
            // are removed from the copy.
            if (!MainForm.Session.User.AccessRights.Contains("Intervention"))
            {
                RemoveRows(ref dtCopy, "property_name ='Early Intervention Entry'");
            }
            if (!MainForm.Session.User.AccessRights.Contains("Screening"))
            {
                RemoveRows(ref dtCopy, "property_name ='Test Note'");
            }

            //Bind DataGrid to the copied, and sorted DataTable
            // Mono's DataGrid keeps the rows picked in the list it showed and fails on a click into a
            // shorter one: they are let go first.
            for (int i = 0; HTCurrencyManager != null && i < HTCurrencyManager.Count; i++) property_grid.UnSelect(i);
            property_grid.DataSource = dtCopy;
            property_grid.Refresh();

            // A new table gets its own currency manager, so it is fetched after binding. The old
            // manager is the one used just above to unselect.
            HTCurrencyManager = (System.Windows.Forms.CurrencyManager)property_grid.BindingContext[property_grid.DataSource];
            // Mono's grid gives CurrentRowIndex 0 on an empty table, so the rows are counted.
            if (HTCurrencyManager.Count > 0)
                vwCurrentSelectedRow = (System.Data.DataRowView)HTCurrencyManager.Current;
        }

		//Add a new Action
		private void AddBtn_Click(object sender, System.EventArgs e)
		{
			//cancel editing on current entry
			if (manager.PendingChanges)
			{
				if (!Validation())
					return;
			}

			// The selection handler is reused with null arguments, which it ignores, to open the
			// entry for whatever category is selected.
			ddlObjectPropertyName_SelectedIndexChanged(null, null);
			
			//Save not pulsing by default to avoid accidental saves
			SaveBtn.PulseEnabled = false;
		}

		public System.Guid PreselectedNoteID
		{
			get { return guidPreselectedNote; }
			set { guidPreselectedNote = value; }
		}
		
		//activate add mode
		public void PrepareForAdd()
		{
			pnlEntry.Visible = true;
			DeleteBtn.Visible = false;
			pnlEntry.Text = "New Entry";
			
			// txtPropertyValue.Text is bound to a note.value which is super high at 8000 characters,
			//so we manually delete it ourselves
			txtPropertyValue.Text = "";  
			
			//enable changes to text box
			txtPropertyValue.ReadOnly = false;

            lckCustomFieldEntry.Enabled = true;
            ddlObjectPropertyName.Enabled = false;

			mode = SAVE_MODE.Add;
			CancelBtn.Text = "Cancel Add";
			SaveBtn.Enabled = true;

			AddBtn.Visible = false;

			ResizeControl();

			//user entering a new note but if he clicks on a previous note
			//to see the contents hitrack doesn't reset to new note. Now it does.
			FocusOnValue();

			// The snapshot is taken after the text is cleared, so a blank new entry does not count
			// as a pending change.
			manager.StoreSettingsInMemory();
		}

		//active modify mode
		private void ActivateEdit()
		{
			//initialize to value which activates text entry
			this.mDefault_Property_Name = "Baby";

            selected_property_id = new System.Guid(vwCurrentSelectedRow["id"].ToString());
            // Plain notes have no category code. A coded row whose category has empty
            // possible_values is also handled as free text, with the category description as its
            // expected name.
            bool isNoteEntry = (vwCurrentSelectedRow["obj_property_name_code"] == System.DBNull.Value);

            if (!isNoteEntry)
            {
                DataRow[] savedCustomFieldRow = dtFullCategoryList.Select("code='" + vwCurrentSelectedRow["obj_property_name_code"].ToString() + "'");
                if (savedCustomFieldRow.Length > 0)
                {
                    if (savedCustomFieldRow[0]["possible_values"].ToString().Trim() == string.Empty)
                    {
                        isNoteEntry = true;
                        this.mDefault_Property_Name = savedCustomFieldRow[0]["description"].ToString();
                        ddlObjectPropertyName.Text = savedCustomFieldRow[0]["description"].ToString();
                    }
                }

                CancelBtn.Text = "Cancel Edit";
            }

			//disable editing, delete if item is not selected to be modified
			bool edititemsel = true;
			// A free-text row can be edited only when its name equals the expected name or the
			// filter. With the default "Baby", a row named "Baby" is editable, while one named
			// "Test Note" opens read-only when no filter is set. Preset-value rows stay editable.
			if (isNoteEntry)
				edititemsel = vwCurrentSelectedRow["property_name"].ToString() == this.mDefault_Property_Name ||
					vwCurrentSelectedRow["property_name"].ToString() == strProperty_Name_Filter;

			//disable persons without edit rights
			if (!MainForm.Session.User.AccessRights.Contains("Edit Existing Records"))
			{
				edititemsel = false;
			}

			lblType.Text = "Type: " + vwCurrentSelectedRow["property_name"];
			ddlObjectPropertyName.Visible = false;
			AddBtn.Visible = false;
			pnlEntry.Visible = true;
			pnlEntry.Text = edititemsel ? "Edit Entry" : "View Entry";

            txtPropertyValue.ReadOnly = !edititemsel;
            lckCustomFieldEntry.Enabled = edititemsel;
 
			DeleteBtn.Visible = edititemsel;
			DeleteBtn.Enabled = edititemsel;
			SaveBtn.Enabled = edititemsel;

			mode = SAVE_MODE.Edit;

			if(edititemsel && MainForm.Session.User.AccessRights.Contains("Edit Existing Records"))
            {
                SaveBtn.Visible = true;
            }

            if (isNoteEntry)
            {
                PrepareUIForNoteEntry();
                txtPropertyValue.Text = vwCurrentSelectedRow["value"].ToString();
            }
            else
            {
                PrepareUIForCustomFieldEntry(new Guid(vwCurrentSelectedRow["obj_property_name_code"].ToString()));
                // The row's stored value is given both as locked text and as the selected value of
                // the preset dropdown.
                lckCustomFieldEntry.LockedText = vwCurrentSelectedRow["value"].ToString();
                lckCustomFieldEntry.SelectedValue = vwCurrentSelectedRow["value"];
            }

			if (edititemsel)
				FocusOnValue();

			// The snapshot is taken after the row's value is loaded, so just viewing a row leaves
			// nothing pending.
			manager.StoreSettingsInMemory();

			ResizeControl();

			pnlEntry.Visible = true;
		}

		//delete an entry
		private void DeleteBtn_Click(object sender, System.EventArgs e)
		{
			DialogResult iMesg;
			iMesg = MessageBox.Show("Are you sure that you want to permanently delete this note?", "HI*TRACK",
				MessageBoxButtons.YesNo, MessageBoxIcon.Question);
			if (iMesg == DialogResult.Yes)
			{
				// The entry panel is hidden before ResizeControl, so the grid takes back the full
				// height.
				pnlEntry.Visible = false;
				ProcessDeleteRequest();
				RefreshDataGrid();
				lblType.Text = "Type:"; 
				ddlObjectPropertyName.Visible = true;
				AddBtn.Visible = true;
				ResizeControl();					 
                ddlObjectPropertyName.Enabled = true;
				// This applies the rights again, because ActivateEdit changed the visibility of
				// several buttons.
				AdjustUIForAccessRights();
			}
		}
		//perform a deletion
		private void ProcessDeleteRequest()
		{
			try
			{
				//delete the entry
				property_data_source.DeleteRow(selected_property_id, "procPropertySelect");
				property_data_source.Update("procPropertySelect");
				// reload the grid
				LoadDataFromDatabase(properties_for_obj_id, type_of_obj_id, System.Guid.Empty);
			}
			catch (Exception Ex)
			{
				MessageBox.Show("Could not delete:" + Ex.Message);
			}
		}

		//cancel button activity
		private void Clear()
		{
            try
            {
                // Unselecting is wrapped so that a failure here does not stop the rest of the
                // reset.
                if (property_grid.CurrentRowIndex > -1)
                    property_grid.UnSelect(property_grid.CurrentRowIndex);
            }
            catch { }

            // If this changes the selection, the category handler runs and opens the add panel.
            // Later lines hide it again, so the order of these steps matters.
            ddlObjectPropertyName.SelectedValue = System.Guid.Empty;
			manager.StoreSettingsInMemory();
			ResizeControl();
			lblType.Text = "Type:";
			ddlObjectPropertyName.SelectedValue = System.Guid.Empty;
			ddlObjectPropertyName.Visible = true;
			ddlObjectPropertyName.Enabled = true;
			txtPropertyValue.Text = String.Empty;
            pnlEntry.Visible = false;
            AdjustUIForAccessRights();
            // The snapshot is taken after the text is cleared, so the reset state itself is not
            // pending.
            manager.StoreSettingsInMemory();
            ResizeControl();
			SaveBtn.PulseEnabled = false;
		}

		//Binding grid with edit controls
		private void property_grid_Click(object sender, System.EventArgs e)
		{
            // Before the first load HTCurrencyManager is null, and the exception that follows is
            // swallowed, so clicks on an empty control do nothing.
            try
            {
			    DataRowView vwPreviousSelectedRow = vwCurrentSelectedRow;
			    vwCurrentSelectedRow = (DataRowView)HTCurrencyManager.Current;

			    // A click on the same row reopens the entry only if the panel was closed;
			    // otherwise the edit in progress is left alone.
			    if (vwPreviousSelectedRow != vwCurrentSelectedRow || !pnlEntry.Visible)
			    {
				    ActivateEdit();
				    SaveBtn.PulseEnabled = false;
			    }
            }
            catch { }
			
		}

		//Save button handling
		private void SaveBtn_Click(object sender, System.EventArgs e)
		{
			Save();
			SaveBtn.PulseEnabled = false;
		}

		//Cancel button handling
		private void Cancel_Click(object sender, System.EventArgs e)
		{
			Clear();
		}

		//Save to database
		private bool Save()
		{
			Hashtable h;
			// An empty note fails silently with false, and then nothing is written.
			if (!checkRequiredFields())
				return false;
			h = new Hashtable();
			// The record id goes into both obj_id and for_party_id, whatever record this control
			// was loaded with.
			h.Add("obj_id", MainForm.Session.Baby.Id);
			h.Add("for_party_id", MainForm.Session.Baby.Id);
			h.Add("obj_type", new Guid("12121212-FA1C-4398-9230-045D3CE59602"));//Baby

			try
			{
				if (mode == SAVE_MODE.Add)
				{
                    // The new key is made here, so selected_property_id already names the added
                    // row when the grid is rebuilt.
                    selected_property_id = System.Guid.NewGuid();
					h.Add("id",selected_property_id);
					if (new Guid(ddlObjectPropertyName.SelectedValue.ToString()) != Guid.Empty)
						h.Add("obj_property_name_code", ddlObjectPropertyName.SelectedValue);

                    if (bSaveAsNote)
                    {
                        // A set filter takes priority over the default name. With no filter the
                        // name is mDefault_Property_Name, for example "Baby"; with the filter
                        // "Hearing" it is "Hearing".
                        if (strProperty_Name_Filter == String.Empty)
                            h.Add("property_name", mDefault_Property_Name);
                        else
                            h.Add("property_name", strProperty_Name_Filter);
                        h.Add("value", txtPropertyValue.Text);
                    }
                    else
                    {
                        // A preset-value entry takes its value from the dropdown and its name from
                        // the category text.
                        h.Add("value", lckCustomFieldEntry.SelectedValue);
                        h.Add("property_name", ddlObjectPropertyName.Text);
                    }
                    property_data_source.AddRow("procPropertySelect", h);
				}
				else if (mode == SAVE_MODE.Edit)
				{
                    // Editing replaces only the value; the row keeps its name and category.
                    if (bSaveAsNote)
                        h.Add("value", txtPropertyValue.Text);
                    else
                        h.Add("value", lckCustomFieldEntry.SelectedValue);

                    property_data_source.ModifyRow(selected_property_id, "procPropertySelect", h);
				}

				property_data_source.Update("procPropertySelect");

				// Reloading passes Guid.Empty, which LoadDataFromDatabase sends as a DBNull
				// for_party_id.
				LoadDataFromDatabase(properties_for_obj_id, type_of_obj_id, System.Guid.Empty);
				lblType.Text = "Type:";
				ddlObjectPropertyName.Visible = true;
				ddlObjectPropertyName.Enabled = true;
				pnlEntry.Visible = false;
				RefreshDataGrid();

				ResizeControl();
                AdjustUIForAccessRights();
				manager.StoreSettingsInMemory();
				return true;
			}
			catch (HiTrack_4.BusinessLayer.Exceptions.DBConcurrencyException Ex)
			{
				// A concurrency conflict reloads the stored data and discards the local change.
				// Other errors keep the entry open so it can be tried again; both cases return
				// false.
				MessageBox.Show(Ex.ErrorsAsMessage, "HI*TRACK");
				LoadDataFromDatabase(properties_for_obj_id, type_of_obj_id, System.Guid.Empty);
				RefreshDataGrid();
			}
			catch (Exception Ex)
			{
				System.Windows.Forms.MessageBox.Show("Cannot save changes:" + Ex.Message);
			}
			return false;
		}

		private bool checkRequiredFields()
		{
			// Only free-text entries are checked; a preset-value entry always passes.
			if (bSaveAsNote)
				return (!txtPropertyValue.Text.Equals(String.Empty));
			return true;
		}

        /// <summary>
        /// The third argument is sent as for_party_id only when it is not Guid.Empty; otherwise
        /// DBNull is sent. An existing data set is cleared and reused.
        /// </summary>
        public bool LoadDataFromDatabase(System.Guid obj_id, Guid obj_type, System.Guid optional_for_party_id_send_empty)
        {
            Hashtable h = new Hashtable();

            h.Add("obj_id", obj_id);
            h.Add("obj_type", obj_type);

            //if send for_party_id explicitly then send it
            if (!optional_for_party_id_send_empty.Equals(System.Guid.Empty))
            {
                h.Add("for_party_id", optional_for_party_id_send_empty);
            }
            else
            {
                h.Add("for_party_id", System.DBNull.Value);
            }

            if (property_data_source == null)
            {
                property_data_source = new PropertyDataSet(MainForm.Session.DataConnection.ConnectString);
                property_data_source.SetSessionVariables(MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
            }
            else
            {
                property_data_source.Clear();
            }
            
            try
            {
                property_data_source.Fill(h, "procPropertySelect");

                // The record ids are stored only after Fill succeeds, so a failed load leaves the
                // previous ids for the reloads done by save and delete.
                properties_for_obj_id = obj_id;
                type_of_obj_id = obj_type;


                BindPropertyListGridToDatabase();
                return true;
            }
            catch (Exception Ex)
            {
                System.Windows.Forms.MessageBox.Show("Could not load properties" + Ex.Message);
                return false;
            }
        }

        //this is used by the discharge  user control
        public void LoadDataFromExternalDataSource(PropertyDataSet extds, System.Guid obj_id, Guid obj_type)
        {
			if (property_data_source != null)
			{
				property_data_source = null;
			}

			extds.SetSessionVariables(MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
			extds.ConnectionString = MainForm.Session.DataConnection.ConnectString;


			// The caller's data set is used as it is, so adds, edits and deletes made here go into
			// that same object.
			property_data_source = extds;

            // Primary key is required for method refreshdata
            if (property_data_source.Tables["procPropertySelect"].PrimaryKey.Length == 0)
			{
                System.Data.DataColumn[] PK_Prop = new System.Data.DataColumn[1];
                // The key is put on the "id" column, the column that DeleteRow and ModifyRow are
                // given keys for.
                PK_Prop[0] = property_data_source.Tables["procPropertySelect"].Columns["id"];
                property_data_source.Tables["procPropertySelect"].PrimaryKey = PK_Prop;
			}

			properties_for_obj_id = obj_id;
            type_of_obj_id = obj_type;

			BindPropertyListGridToDatabase();

			// no notes, prepare for new note
			if (property_data_source.Tables["procPropertySelect"].Rows.Count == 0)
			{
				// An empty set opens the control directly on a blank free-text note.
				PrepareUIForNoteEntry();
				PrepareForAdd();
			}
        }

        private void FocusOnValue()
        {
            try
            {
                if (this.txtPropertyValue.Visible)
                {
                    this.txtPropertyValue.Focus();
                    if (!this.txtPropertyValue.Text.Equals(String.Empty))
                    {
                        // The caret is put after the last character, so typing continues an
                        // existing note.
                        this.txtPropertyValue.SelectionStart = this.txtPropertyValue.Text.Length;
                    }
                }
                else
                    this.lckCustomFieldEntry.Focus();
            }
            catch { }
        }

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

        /// <summary>
        /// Splits possible_values on commas and trims each part, so "Left, Right,Both" gives the
        /// choices "Left", "Right" and "Both".
        /// </summary>
        private void PrepareUIForCustomFieldEntry(Guid ObjectCategoryNameID)
        {
            DataRow currentRow;
            DataTable customFieldPossibleValues = new System.Data.DataTable();
            customFieldPossibleValues.Columns.Add("value");
            string strPossibleValues = dtFullCategoryList.Select("code='" + ObjectCategoryNameID.ToString() + "'")[0]["possible_values"].ToString();
            foreach (string strValue in strPossibleValues.Split(','))
            {
                currentRow = customFieldPossibleValues.NewRow();
                currentRow["value"] = strValue.Trim();
                customFieldPossibleValues.Rows.Add(currentRow);
            }

            if (customFieldPossibleValues.Rows.Count <= 0)
            {
                System.Windows.Forms.MessageBox.Show("An error occurred when building a list of values for a Custom Fields category:\n\nThe specified category '" + ObjectCategoryNameID.ToString() + "' does not exist in the database.", "HI*TRACK");
                return;
            }

            lckCustomFieldEntry.ValueMember = "value";
            lckCustomFieldEntry.DisplayMember = "value";
            lckCustomFieldEntry.DataSource = customFieldPossibleValues;
			// LockingAvailable is switched off for the preset list.
			lckCustomFieldEntry.LockingAvailable = false;

			bSaveAsNote = false;
			txtPropertyValue.Visible = false;
			pnlValueEntry.Visible = true;
            if (MainForm.Session.User.AccessRights.Contains("Add New Records"))
            {
                SaveBtn.Visible = true;
            }
        }

        /// <summary>
        /// This method will set the appropiate visibility states and location values for a note entry
        /// </summary>
        private void PrepareUIForNoteEntry()
        {
            // This is the flag that makes Save and checkRequiredFields use the text box.
            bSaveAsNote = true;

            txtPropertyValue.Visible = true;
            pnlValueEntry.Visible = false;
            txtPropertyValue.BringToFront();
            if (MainForm.Session.User.AccessRights.Contains("Add New Records"))
            {
                SaveBtn.Visible = true;
            }
        }

        
        #region Windows Form Designer generated code
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(NotesControl));
            this.pnlEntry = new System.Windows.Forms.GroupBox();
            this.pnlValueEntry = new System.Windows.Forms.Panel();
            this.lckCustomFieldEntry = new LockableDDL();
            this.lblValue = new System.Windows.Forms.Label();
            this.txtPropertyValue = new System.Windows.Forms.TextBox();
            this.pnlEntryButtons = new System.Windows.Forms.Panel();
            this.SaveBtn = new PulsingButtonCtl();
            this.CancelBtn = new System.Windows.Forms.Button();
            this.DeleteBtn = new System.Windows.Forms.Button();
            this.lblType = new System.Windows.Forms.Label();
            this.ddlObjectPropertyName = new System.Windows.Forms.ComboBox();
            this.MessageLbl = new System.Windows.Forms.Label();
            this.AddBtn = new System.Windows.Forms.Button();
            this.property_grid = new System.Windows.Forms.DataGrid();
            this.pnlGrid = new System.Windows.Forms.Panel();
            this.pnlGridButtons = new System.Windows.Forms.Panel();
            this.ttAdvancedDetails = new System.Windows.Forms.ToolTip(this.components);
            this.pnlEntry.SuspendLayout();
            this.pnlValueEntry.SuspendLayout();
            this.pnlEntryButtons.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.property_grid)).BeginInit();
            this.pnlGrid.SuspendLayout();
            this.pnlGridButtons.SuspendLayout();
            this.SuspendLayout();
            // 
            // pnlEntry
            // 
            this.pnlEntry.Controls.Add(this.pnlValueEntry);
            this.pnlEntry.Controls.Add(this.txtPropertyValue);
            this.pnlEntry.Controls.Add(this.pnlEntryButtons);
            this.pnlEntry.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            this.pnlEntry.ForeColor = System.Drawing.SystemColors.ControlText;
            this.pnlEntry.Location = new System.Drawing.Point(0, 400);
            this.pnlEntry.Name = "pnlEntry";
            this.pnlEntry.Size = new System.Drawing.Size(768, 176);
            this.pnlEntry.TabIndex = 1;
            this.pnlEntry.TabStop = false;
            this.pnlEntry.Text = "New Entry";
            // 
            // pnlValueEntry
            // 
            this.pnlValueEntry.Controls.Add(this.lckCustomFieldEntry);
            this.pnlValueEntry.Controls.Add(this.lblValue);
            this.pnlValueEntry.Location = new System.Drawing.Point(8, 24);
            this.pnlValueEntry.Name = "pnlValueEntry";
            this.pnlValueEntry.Size = new System.Drawing.Size(288, 24);
            this.pnlValueEntry.TabIndex = 11;
            // 
            // lckCustomFieldEntry
            // 
            this.lckCustomFieldEntry.DisplayMember = "";
            this.lckCustomFieldEntry.Location = new System.Drawing.Point(48, 0);
            this.lckCustomFieldEntry.LockedText = "Value Unavailable";
            this.lckCustomFieldEntry.LockedValue = null;
            this.lckCustomFieldEntry.LockingAvailable = true;
            this.lckCustomFieldEntry.LockMessage = "";
            this.lckCustomFieldEntry.Name = "lckCustomFieldEntry";
            this.lckCustomFieldEntry.SelectedIndex = 0;
            this.lckCustomFieldEntry.SelectedText = "Value Unavailable";
            this.lckCustomFieldEntry.SelectedValue = null;
            this.lckCustomFieldEntry.Size = new System.Drawing.Size(240, 24);
            this.lckCustomFieldEntry.TabIndex = 10;
            this.lckCustomFieldEntry.UnlockMessage = "";
            this.lckCustomFieldEntry.ValueMember = "";
            // 
            // lblValue
            // 
            this.lblValue.AutoSize = true;
            this.lblValue.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.lblValue.Location = new System.Drawing.Point(0, 4);
            this.lblValue.Name = "lblValue";
            this.lblValue.Size = new System.Drawing.Size(50, 16);
            this.lblValue.TabIndex = 7;
            this.lblValue.Text = "Value:";
            // 
            // txtPropertyValue
            // 
            this.txtPropertyValue.AcceptsReturn = true;
            this.txtPropertyValue.Dock = System.Windows.Forms.DockStyle.Fill;
            this.txtPropertyValue.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtPropertyValue.Location = new System.Drawing.Point(3, 16);
            this.txtPropertyValue.MaxLength = 4096;
            this.txtPropertyValue.Multiline = true;
            this.txtPropertyValue.Name = "txtPropertyValue";
            this.txtPropertyValue.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.txtPropertyValue.Size = new System.Drawing.Size(762, 125);
            this.txtPropertyValue.TabIndex = 1;
            // 
            // pnlEntryButtons
            // 
            this.pnlEntryButtons.Controls.Add(this.SaveBtn);
            this.pnlEntryButtons.Controls.Add(this.CancelBtn);
            this.pnlEntryButtons.Controls.Add(this.DeleteBtn);
            this.pnlEntryButtons.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.pnlEntryButtons.Location = new System.Drawing.Point(3, 141);
            this.pnlEntryButtons.Name = "pnlEntryButtons";
            this.pnlEntryButtons.Size = new System.Drawing.Size(762, 32);
            this.pnlEntryButtons.TabIndex = 9;
            // 
            // SaveBtn
            // 
            this.SaveBtn.Anchor = System.Windows.Forms.AnchorStyles.Right;
            this.SaveBtn.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(242)))), ((int)(((byte)(230)))), ((int)(((byte)(211)))));
            this.SaveBtn.Font = new System.Drawing.Font("Arial", 10.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel);
            this.SaveBtn.ForeColor = System.Drawing.Color.Black;
            this.SaveBtn.Location = new System.Drawing.Point(592, 8);
            this.SaveBtn.Name = "SaveBtn";
            this.SaveBtn.PulseEnabled = false;
            this.SaveBtn.PulseRate = 2;
            this.SaveBtn.Size = new System.Drawing.Size(72, 20);
            this.SaveBtn.TabIndex = 2;
            this.SaveBtn.Text = "Save";
            this.SaveBtn.UseVisualStyleBackColor = false;
            // 
            // CancelBtn
            // 
            this.CancelBtn.Anchor = System.Windows.Forms.AnchorStyles.Right;
            this.CancelBtn.Location = new System.Drawing.Point(680, 8);
            this.CancelBtn.Name = "CancelBtn";
            this.CancelBtn.Size = new System.Drawing.Size(75, 23);
            this.CancelBtn.TabIndex = 3;
            this.CancelBtn.Text = "Cancel Edit";
            this.CancelBtn.Click += new System.EventHandler(this.Cancel_Click);
            // 
            // DeleteBtn
            // 
            this.DeleteBtn.Anchor = System.Windows.Forms.AnchorStyles.Right;
            this.DeleteBtn.Location = new System.Drawing.Point(24, 8);
            this.DeleteBtn.Name = "DeleteBtn";
            this.DeleteBtn.Size = new System.Drawing.Size(72, 23);
            this.DeleteBtn.TabIndex = 6;
            this.DeleteBtn.Text = "Delete";
            // 
            // lblType
            // 
            this.lblType.AutoSize = true;
            this.lblType.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.lblType.Location = new System.Drawing.Point(14, 8);
            this.lblType.Name = "lblType";
            this.lblType.Size = new System.Drawing.Size(44, 16);
            this.lblType.TabIndex = 6;
            this.lblType.Text = "Type:";
            // 
            // ddlObjectPropertyName
            // 
            this.ddlObjectPropertyName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ddlObjectPropertyName.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ddlObjectPropertyName.Location = new System.Drawing.Point(56, 4);
            this.ddlObjectPropertyName.Name = "ddlObjectPropertyName";
            this.ddlObjectPropertyName.Size = new System.Drawing.Size(240, 24);
            this.ddlObjectPropertyName.TabIndex = 5;
            // 
            // MessageLbl
            // 
            this.MessageLbl.Location = new System.Drawing.Point(0, 0);
            this.MessageLbl.Name = "MessageLbl";
            this.MessageLbl.Size = new System.Drawing.Size(100, 23);
            this.MessageLbl.TabIndex = 0;
            // 
            // AddBtn
            // 
            this.AddBtn.Location = new System.Drawing.Point(304, 4);
            this.AddBtn.Name = "AddBtn";
            this.AddBtn.Size = new System.Drawing.Size(72, 23);
            this.AddBtn.TabIndex = 0;
            this.AddBtn.Text = "Add";
            this.AddBtn.Click += new System.EventHandler(this.AddBtn_Click);
            // 
            // property_grid
            // 
            this.property_grid.DataMember = "";
            this.property_grid.Dock = System.Windows.Forms.DockStyle.Fill;
            this.property_grid.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.property_grid.HeaderForeColor = System.Drawing.SystemColors.ControlText;
            this.property_grid.Location = new System.Drawing.Point(0, 0);
            this.property_grid.Name = "property_grid";
            this.property_grid.PreferredRowHeight = 40;
            this.property_grid.Size = new System.Drawing.Size(768, 360);
            this.property_grid.TabIndex = 7;
            // 
            // pnlGrid
            // 
            this.pnlGrid.Controls.Add(this.property_grid);
            this.pnlGrid.Controls.Add(this.pnlGridButtons);
            this.pnlGrid.Location = new System.Drawing.Point(0, 0);
            this.pnlGrid.Name = "pnlGrid";
            this.pnlGrid.Size = new System.Drawing.Size(768, 392);
            this.pnlGrid.TabIndex = 8;
            // 
            // pnlGridButtons
            // 
            this.pnlGridButtons.Controls.Add(this.AddBtn);
            this.pnlGridButtons.Controls.Add(this.ddlObjectPropertyName);
            this.pnlGridButtons.Controls.Add(this.lblType);
            this.pnlGridButtons.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.pnlGridButtons.Location = new System.Drawing.Point(0, 360);
            this.pnlGridButtons.Name = "pnlGridButtons";
            this.pnlGridButtons.Size = new System.Drawing.Size(768, 32);
            this.pnlGridButtons.TabIndex = 8;
            // 
            // NotesControl
            // 
            this.Controls.Add(this.pnlGrid);
            this.Controls.Add(this.pnlEntry);
            this.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Name = "NotesControl";
            this.Size = new System.Drawing.Size(768, 576);
            this.Enter += new System.EventHandler(this.NotesControl_Enter);
            this.pnlEntry.ResumeLayout(false);
            this.pnlEntry.PerformLayout();
            this.pnlValueEntry.ResumeLayout(false);
            this.pnlValueEntry.PerformLayout();
            this.pnlEntryButtons.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.property_grid)).EndInit();
            this.pnlGrid.ResumeLayout(false);
            this.pnlGridButtons.ResumeLayout(false);
            this.pnlGridButtons.PerformLayout();
            this.ResumeLayout(false);

		}
		#endregion

		//Event handler for Resize
		private void NotesControl_Resize(object sender, System.EventArgs e)
		{
			ResizeControl();
		}

		//Control Resizing
		private void ResizeControl()
		{
			// The 12 pixels make a 6-pixel margin on each side.
			pnlEntry.Width = this.Width - 12;
			pnlGrid.Width = this.Width - 12;

			if (pnlEntry.Visible)
			{
				// The grid takes 70% and the entry the rest, less 12. For a height of 576, the
				// grid is 403 high and the entry 161, placed at y 407.
				pnlGrid.Height = (int)(this.Height * 0.7f);
				pnlEntry.Height = this.Height - pnlGrid.Height - 12;
			}
			else
			{
				pnlGrid.Height = this.Height - 6;
			}

			pnlGrid.Location = new Point(6, 6);
			pnlEntry.Location = new Point(6, pnlGrid.Height + 4);
            // The Delete button is placed from this control's own X position inside its parent.
            if (DeleteBtn.Visible) DeleteBtn.Location = new Point(this.Location.X + 20, 8);
			
			if ( mDefault_Property_Name == "Baby")
			{
				SaveBtn.Text = "Save";            
			}

		}

		private void property_grid_PreviewKeyDown(object sender, PreviewKeyDownEventArgs e)
		{
			// Mono's DataGrid takes Delete as its own key, drops the picked rows from the list it
			// shows and raises no KeyDown: the key is kept for KeyDown.
			if (e.KeyCode == Keys.Delete)
				e.IsInputKey = true;
		}

		private void property_grid_KeyDown(object sender, KeyEventArgs e)
		{
			// This raises the control's own KeyDown for the key pressed in the grid.
			base.OnKeyDown(e);
			if (e.Control && e.KeyCode.Equals(Keys.F12))
			{
                if (bShowHiddenData)
                    bShowHiddenData = false;
                else
                    bShowHiddenData = true;
                
                // The columns are rebuilt, so the template is applied again with the new
                // hidden-data setting.
                BindPropertyListGridToDatabase();
			}
			else if (e.KeyData == Keys.Delete)
				DeleteBtn.PerformClick();

			// Any key press handled here stops the Save button pulsing.
			SaveBtn.PulseEnabled = false;
		}

		private void ddlObjectPropertyName_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			// There is no selected value while the dropdown has no rows or no binding.
			if (ddlObjectPropertyName.SelectedValue == null)
				return;

			if ((System.Guid)ddlObjectPropertyName.SelectedValue == System.Guid.Empty)
			{
				this.mDefault_Property_Name = "Baby";
                PrepareUIForNoteEntry();
				PrepareForAdd();
			}
			else
			{
				this.mDefault_Property_Name = ddlObjectPropertyName.Text;
                // The category row is found by code. Empty possible_values means free text named
                // after the category, for example a category "Follow-up" with no values. Otherwise
                // the preset dropdown is used.
                if (dtFullCategoryList.Select("code='" + ddlObjectPropertyName.SelectedValue + "'")[0]["possible_values"].ToString().Trim() == string.Empty)
                {
                    PrepareUIForNoteEntry();
                    PrepareForAdd();
                }
                else
                {
                    this.PrepareUIForCustomFieldEntry((System.Guid)ddlObjectPropertyName.SelectedValue);
                    PrepareForAdd();
                }
			}
			SaveBtn.PulseEnabled = false;
		}

		private void NotesControl_Validating(object sender, System.ComponentModel.CancelEventArgs e)
		{
			Validation();
		}

		/// <summary>
		/// Typing in the note makes Save pulse; SaveBtn_Click and most handlers switch the pulse
		/// off again.
		/// </summary>
		private void txtPropertyValue_TextChanged(object sender, System.EventArgs e)
		{
			SaveBtn.PulseEnabled = true;
		}

		private void lckCustomFieldEntry_SelectedIndexChanged()
		{
			SaveBtn.PulseEnabled = true;
		}

		private void NotesControl_Enter(object sender, System.EventArgs e)
		{
            //This was added so that the spacebar and enter key will have the correct controls of the form as the default button
            this.ParentForm.CancelButton = CancelBtn;    
		}

      }
}
