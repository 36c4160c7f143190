/*
 * A user control that lists the current baby's behavioral hearing tests in a grid and lets the
 * user add, edit or delete them. RefreshDataGrid loads the test and measurement tables from the
 * business layer and reshapes them into one grid row per test, with a group of five columns for
 * each tone frequency and each speech measure. Add and Edit swap the grid panel for a data-entry
 * panel that holds one or two BehavEntryCtl instances. SaveChanges turns those entries into
 * event-test and frequency-measurement calls, saves them, and reloads the grid. A StateManager
 * snapshot is retaken after every mode switch so that Changed reports only edits made since then.
 */
namespace HiTrack_4_Win_PL.Controls.Diagnostics
{
	using System;
	using System.Data;
	using System.Drawing;
	using System.ComponentModel;
	using System.Windows.Forms;
	using HiTrack_4_Win_PL.Forms;
	using HiTrack_4_Win_PL.Common;
	using HiTrack_4.BusinessLayer;
	using HiTrack_4.BusinessLayer.DataAccess;

	/// <summary>
	/// Summary description for BehavCtl.
	/// </summary>
	public class BehavCtl : System.Windows.Forms.UserControl
	{
		private System.Windows.Forms.Panel pnlButtonPanel;
		private System.Windows.Forms.Button btnAdd;
		private System.Windows.Forms.Button btnEdit;
		private System.Windows.Forms.Button btnDelete;
		private System.Windows.Forms.DataGrid dgMainGrid;
		/// <summary>
		/// Bound to whatever table RefreshDataGrid last assigned to the grid, and rebuilt on each
		/// refresh, so Current always refers to the latest reshaped table.
		/// </summary>
		private System.Windows.Forms.CurrencyManager HTCurrencyManager;
		/// <summary>
		/// The row that Edit binds to and that Delete and edit-mode saves read their ids from; it
		/// stays null until a grid row has been selected or a refresh finds at least one row.
		/// </summary>
		private System.Data.DataRowView vwCurrentSelectedRow = null;
		private HiTrack_4.BusinessLayer.EventTestFreqDataSet	dsEventTest;
		private System.Windows.Forms.Panel pnlDataView;
		private System.Windows.Forms.Panel pnlDataEntry;
		private System.Windows.Forms.Button btnSave;
		private System.Windows.Forms.Button btnCancel;
		public System.Windows.Forms.Button btnDiagnosticReport;
		private System.Windows.Forms.Label lblFacility;
		private LockableDDL lckFacility;
		/// <summary>
		/// Holds two entries (right ear, then left ear) while adding and one entry while editing;
		/// it is replaced on each Add or Edit and is not cleared after the entries are disposed.
		/// </summary>
		private BehavEntryCtl[] BehavEntryArray;
		/// <summary>
		/// Baseline snapshot of the control's values, retaken by StoreState after each load, save,
		/// cancel or delete, and compared by the Changed property.
		/// </summary>
		private StateManager HTStateManager;
		/// <summary>
		/// Title text and row count passed to TitleChanged listeners; the count is zero while an
		/// entry panel is showing.
		/// </summary>
		public string								TitleHeader = string.Empty;
		public int									TitleHeaderCount = 0;
		/// <summary>
		/// Last row count reported by a refresh, so that ClearEntry can restore the list title's
		/// count after the entry title set it to zero.
		/// </summary>
		private int									OldTitleHeaderCount = 0;

		/// <summary>
		/// Raised with no arguments after SaveData succeeds and before the grid is reloaded.
		/// </summary>
		public delegate void Diagnostic_Data_Entered();
		public event Diagnostic_Data_Entered	Data_Entered;
		public event TitleChangedHandler		TitleChanged;

		/// <summary>
		/// Cleared by the Ctrl+F12 toggle so that the next refresh rebuilds the grid's column
		/// styles with the new visibility setting.
		/// </summary>
		private bool bTableStyleGenerated = false;
		private bool bShowHiddenData = false;
		/// <summary>
		/// True only between an Edit click and the end of a successful save or a cancel; it tells
		/// SaveChanges whether to update one test or insert new ones.
		/// </summary>
		private bool bEditMode = false;
		/// <summary>
		/// Built from the session's connection string, user and timeout when the field is
		/// initialized, which runs before the constructor body, so the session must exist before
		/// this control is created.
		/// </summary>
		private HiTrack_4.BusinessLayer.EventTestFreq HTBLEventTestFreq = new HiTrack_4.BusinessLayer.EventTestFreq(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
		private System.ComponentModel.Container components = null;

		/// <summary>
		/// Raises TitleChanged only when a handler is attached, so a control with no listener still
		/// works.
		/// </summary>
		protected virtual void OnTitleChanged(TitleChangedArgs e)
		{
			if (TitleChanged != null)
				TitleChanged(this, e);
		}


		/// <summary>
		/// InitializeComponent has to run first because SetupUI and the handler wiring use the
		/// designer-created controls, and SetupUI has to run before the last line because it
		/// creates the state manager.
		/// </summary>
		public BehavCtl()
		{
			InitializeComponent();
			SetupUI();
			this.Resize += new System.EventHandler(BehavCtl_Resize);
			// A second KeyDown handler on the grid; the designer already wires
			// dgMainGrid_KeyDown_1 for the Delete key, and this one handles Ctrl+F12.
			dgMainGrid.KeyDown += new KeyEventHandler(dgMainGrid_KeyDown);
			dgMainGrid.Click += new EventHandler(dgMainGrid_Click);
			// Selection is tracked through both Click and CurrentCellChanged, so keyboard
			// navigation also updates the selected row and enables Edit and Delete.
			dgMainGrid.CurrentCellChanged += new EventHandler(dgMainGrid_Click);
			// The grid's name and its parent panel's name are passed to the state manager as an
			// exception; this depends on the grid already sitting inside pnlDataView.
			HTStateManager.MakeExceptionForControl(dgMainGrid.Name, dgMainGrid.Parent.Name);
		}

		/// <summary>
		/// Both panels are placed at the origin and only their visibility changes between view mode
		/// and entry mode.
		/// </summary>
		private void SetupUI()
		{
			HTStateManager = new StateManager();

			this.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.formbackground);
			pnlDataEntry.Visible = false;
			pnlDataView.Visible = true;
			pnlDataEntry.Location = new Point(0, 0);
			pnlDataView.Location = new Point(0, 0);
			CommonFunctions.ApplyButtonTemplate(ref this.btnAdd);
			CommonFunctions.ApplyButtonTemplate(ref this.btnEdit);
			CommonFunctions.ApplyButtonTemplate(ref this.btnDelete);
			CommonFunctions.ApplyButtonTemplate(ref this.btnSave);
			CommonFunctions.ApplyButtonTemplate(ref this.btnCancel);
			CommonFunctions.ApplyButtonTemplate(ref this.btnDiagnosticReport);

			// populate the Facility DDL
			DataTable dtTmp = new DataTable();
			// Only the rows that pass the session's visible-facility view are copied into a clone
			// of its table, so the facility drop-down offers just those facilities.
			dtTmp = MainForm.Session.VisibleFacilityList.Table.Clone();
			foreach (DataRowView vwRow in MainForm.Session.VisibleFacilityList)
			{
				dtTmp.ImportRow(vwRow.Row);
			}
			this.lckFacility.SetParameters(dtTmp, "party_name", "id");
			this.lblFacility.Visible = this.lckFacility.Visible = true;

			// The grid is loaded here, once, during construction, so the session's current baby
			// must already be set.
			this.RefreshDataGrid();

			// Each button is shown only if the user's access rights contain the matching right;
			// double-clicking the grid opens Edit only when editing is allowed.
			this.btnAdd.Visible = MainForm.Session.User.AccessRights.Contains("Add New Records");
			if (MainForm.Session.User.AccessRights.Contains("Edit Existing Records"))
			{
				this.btnEdit.Visible = true;
				this.btnDelete.Visible = true;
				this.dgMainGrid.DoubleClick += new EventHandler(this.btnEdit_Click);
			}
			
			else
			{
				this.btnEdit.Visible = false;
				this.btnDelete.Visible = false;
			}

			// The early return only skips the line that hides the report button; nothing else
			// follows it.
			string sReportRight = "Reports";
			
			if (MainForm.Session.User.AccessRights.Contains(sReportRight))
			{
				this.btnDiagnosticReport.Visible = true;
				return;
			}
		
			this.btnDiagnosticReport.Visible = false;



		}

		#region public methods, properties and flags

		/// <summary>
		/// True when any tracked value differs from the last snapshot that StoreState took.
		/// </summary>
		public bool Changed
		{
			get { return HTStateManager.HasAnythingChanged(this); }
		}

		/// <summary>
		/// Refresh the data grid control and populate the datagrid
		/// </summary>
		public void RefreshDataGrid()
		{
			// Fetches a fresh data set for the current baby using the "D" code, which is the same
			// code the save methods pass as the event type.
			this.dsEventTest = (EventTestFreqDataSet) this.HTBLEventTestFreq.getFreshEventTestFreqDataSet(MainForm.Session.Baby.Id,"D");

			// set the default grid view to freq/db/response
			DataTable EventTestFreq = new DataTable();
			// Clone copies only the schema and the table name "procTestListForBaby", so the grid's
			// table style, which maps to that name, still applies to the reshaped copy.
			EventTestFreq = dsEventTest.Tables["procTestListForBaby"].Clone();

			// select all the behav test_type records where test_type = A or S or D or tone burst
			string TestTypeIDAudio = "DAF0BBBB-FA1C-4398-9230-045D3CE59606";//Behavioral Threshold
			string TestTypeIDSpeech = "DAF0BBBB-FA1C-4398-9230-045D3CE5960A";//Speech Awareness
			string TestTypeIDDistraction = "DAF0BBBB-FA1C-4398-9230-045D3CE5960B";//Distraction
			string TestTypeIDTB = "DAF0BBBB-FA1C-4398-9230-045D3CE5960C";//Tone Burst
			// Only tests whose test_type matches one of the four ids above are copied; every other
			// test type in the data set is left out of the grid.
			DataTable dtTmp = this.dsEventTest.Tables["procTestListForBaby"];
			DataRow[] drSearchRows = dtTmp.Select("test_type = '" + TestTypeIDAudio + 
				"' OR test_type ='" + TestTypeIDSpeech + 
				"' OR test_type ='" + TestTypeIDDistraction +
				"' OR test_type ='" + TestTypeIDTB +
				"'");
			// ImportRow copies each matching row, values included, into the empty clone, so the
			// data set's own table is never changed.
			foreach(DataRow drTmp in drSearchRows)
				EventTestFreq.ImportRow(drTmp);

			// add additional columns to *temp table*
			DataColumnCollection cols = EventTestFreq.Columns;
			// Ten groups of five columns: seven tone frequencies plus SRT, SD and SAT, each with a
			// display value, measurement id, level, masked flag and level qualifier. These columns
			// are created without a type, so they hold strings, and that is why later code parses
			// the ids with new Guid.
			DataColumn[] colsToAdd = new DataColumn[5 * 10];
			colsToAdd[0] = new DataColumn("0.5KHz");
			colsToAdd[1] = new DataColumn("0.5KHz_id");
			colsToAdd[2] = new DataColumn("0.5KHz_db_level");
			colsToAdd[3] = new DataColumn("0.5KHz_masked");
			colsToAdd[4] = new DataColumn("0.5KHz_db_level_qualifier");
			colsToAdd[5] = new DataColumn("1KHz");
			colsToAdd[6] = new DataColumn("1KHz_id");
			colsToAdd[7] = new DataColumn("1KHz_db_level");
			colsToAdd[8] = new DataColumn("1KHz_masked");
			colsToAdd[9] = new DataColumn("1KHz_db_level_qualifier");
			colsToAdd[10] = new DataColumn("2KHz");
			colsToAdd[11] = new DataColumn("2KHz_id");
			colsToAdd[12] = new DataColumn("2KHz_db_level");
			colsToAdd[13] = new DataColumn("2KHz_masked");
			colsToAdd[14] = new DataColumn("2KHz_db_level_qualifier");
			colsToAdd[15] = new DataColumn("3KHz");
			colsToAdd[16] = new DataColumn("3KHz_id");
			colsToAdd[17] = new DataColumn("3KHz_db_level");
			colsToAdd[18] = new DataColumn("3KHz_masked");
			colsToAdd[19] = new DataColumn("3KHz_db_level_qualifier");
			colsToAdd[20] = new DataColumn("4KHz");
			colsToAdd[21] = new DataColumn("4KHz_id");
			colsToAdd[22] = new DataColumn("4KHz_db_level");
			colsToAdd[23] = new DataColumn("4KHz_masked");
			colsToAdd[24] = new DataColumn("4KHz_db_level_qualifier");
			colsToAdd[25] = new DataColumn("6KHz");
			colsToAdd[26] = new DataColumn("6KHz_id");
			colsToAdd[27] = new DataColumn("6KHz_db_level");
			colsToAdd[28] = new DataColumn("6KHz_masked");
			colsToAdd[29] = new DataColumn("6KHz_db_level_qualifier");
			colsToAdd[30] = new DataColumn("8KHz");
			colsToAdd[31] = new DataColumn("8KHz_id");
			colsToAdd[32] = new DataColumn("8KHz_db_level");
			colsToAdd[33] = new DataColumn("8KHz_masked");
			colsToAdd[34] = new DataColumn("8KHz_db_level_qualifier");
			colsToAdd[35] = new DataColumn("SRT");
			colsToAdd[36] = new DataColumn("SRT_id");
			colsToAdd[37] = new DataColumn("SRT_db_level");
			colsToAdd[38] = new DataColumn("SRT_masked");
			colsToAdd[39] = new DataColumn("SRT_db_level_qualifier");
			colsToAdd[40] = new DataColumn("SD");
			colsToAdd[41] = new DataColumn("SD_id");
			colsToAdd[42] = new DataColumn("SD_db_level");
			colsToAdd[43] = new DataColumn("SD_masked");
			colsToAdd[44] = new DataColumn("SD_db_level_qualifier");
			colsToAdd[45] = new DataColumn("SAT");
			colsToAdd[46] = new DataColumn("SAT_id");
			colsToAdd[47] = new DataColumn("SAT_db_level");
			colsToAdd[48] = new DataColumn("SAT_masked");
			colsToAdd[49] = new DataColumn("SAT_db_level_qualifier");
			cols.AddRange(colsToAdd);

			// do some processing to get stimuli & response into correct columns
			for (int i = 0; i < EventTestFreq.Rows.Count; i++)
			{
				// Finds every measurement that belongs to this test. For example, a measurement
				// with frequency 2000 fills the five 2KHz columns, and one with a null frequency
				// and frequency_type "S" fills the SRT columns. If a test has two measurements
				// that land in the same group, the later one overwrites the earlier.
				DataRow[] rows = this.dsEventTest.Tables["procFrequencyMeasurementListForBaby"].Select("test_id = '" + EventTestFreq.Rows[i]["test_id"] + "'");
				for (int j = 0; j < rows.Length; j++)
					{
						// Tone measurements are sorted by their numeric frequency; a measurement
						// with no frequency is treated as a speech measure and sorted by its
						// frequency_type letter.
						if (rows[j]["frequency"] != DBNull.Value)
						{
							switch(((int)rows[j]["frequency"]))
							{	
								case 500:
									EventTestFreq.Rows[i]["0.5KHz"] = rows[j]["db_description"];
									EventTestFreq.Rows[i]["0.5KHz_id"] = rows[j]["id"];
									EventTestFreq.Rows[i]["0.5KHz_db_level"] = rows[j]["db_level"];
									EventTestFreq.Rows[i]["0.5KHz_masked"] = rows[j]["masked"];
									EventTestFreq.Rows[i]["0.5KHz_db_level_qualifier"] = rows[j]["db_level_qualifier"];
									break;
								case 1000:
									EventTestFreq.Rows[i]["1KHz"] = rows[j]["db_description"];
									EventTestFreq.Rows[i]["1KHz_id"] = rows[j]["id"];
									EventTestFreq.Rows[i]["1KHz_db_level"] = rows[j]["db_level"];
									EventTestFreq.Rows[i]["1KHz_masked"] = rows[j]["masked"];
									EventTestFreq.Rows[i]["1KHz_db_level_qualifier"] = rows[j]["db_level_qualifier"];
									break;
								case 2000:
									EventTestFreq.Rows[i]["2KHz"] = rows[j]["db_description"];
									EventTestFreq.Rows[i]["2KHz_id"] = rows[j]["id"];
									EventTestFreq.Rows[i]["2KHz_db_level"] = rows[j]["db_level"];
									EventTestFreq.Rows[i]["2KHz_masked"] = rows[j]["masked"];
									EventTestFreq.Rows[i]["2KHz_db_level_qualifier"] = rows[j]["db_level_qualifier"];
									break;
								case 3000:
									EventTestFreq.Rows[i]["3KHz"] = rows[j]["db_description"];
									EventTestFreq.Rows[i]["3KHz_id"] = rows[j]["id"];
									EventTestFreq.Rows[i]["3KHz_db_level"] = rows[j]["db_level"];
									EventTestFreq.Rows[i]["3KHz_masked"] = rows[j]["masked"];
									EventTestFreq.Rows[i]["3KHz_db_level_qualifier"] = rows[j]["db_level_qualifier"];
									break;
								case 4000:
									EventTestFreq.Rows[i]["4KHz"] = rows[j]["db_description"];
									EventTestFreq.Rows[i]["4KHz_id"] = rows[j]["id"];
									EventTestFreq.Rows[i]["4KHz_db_level"] = rows[j]["db_level"];
									EventTestFreq.Rows[i]["4KHz_masked"] = rows[j]["masked"];
									EventTestFreq.Rows[i]["4KHz_db_level_qualifier"] = rows[j]["db_level_qualifier"];
									break;
								case 6000:
									EventTestFreq.Rows[i]["6KHz"] = rows[j]["db_description"];
									EventTestFreq.Rows[i]["6KHz_id"] = rows[j]["id"];
									EventTestFreq.Rows[i]["6KHz_db_level"] = rows[j]["db_level"];
									EventTestFreq.Rows[i]["6KHz_masked"] = rows[j]["masked"];
									EventTestFreq.Rows[i]["6KHz_db_level_qualifier"] = rows[j]["db_level_qualifier"];
									break;
								case 8000:
									EventTestFreq.Rows[i]["8KHz"] = rows[j]["db_description"];
									EventTestFreq.Rows[i]["8KHz_id"] = rows[j]["id"];
									EventTestFreq.Rows[i]["8KHz_db_level"] = rows[j]["db_level"];
									EventTestFreq.Rows[i]["8KHz_masked"] = rows[j]["masked"];
									EventTestFreq.Rows[i]["8KHz_db_level_qualifier"] = rows[j]["db_level_qualifier"];
									break;
								default:
									MessageBox.Show("An unexpected value: " + rows[j]["frequency"].ToString() + 
										" was processed by RefreshDataGrid().\n\nThe value will not be added to the DataSet, but execution will continue.", "BehavCtl.cs");
									break;
							}
						}
						else
						{
							// A null frequency_type would make this string cast produce null, and
							// a switch on null goes to the default branch.
							switch(((string)rows[j]["frequency_type"]))
							{
								case "A":
									EventTestFreq.Rows[i]["SAT"] = rows[j]["db_description"];
									EventTestFreq.Rows[i]["SAT_id"] = rows[j]["id"];
									EventTestFreq.Rows[i]["SAT_db_level"] = rows[j]["db_level"];
									EventTestFreq.Rows[i]["SAT_masked"] = rows[j]["masked"];
									EventTestFreq.Rows[i]["SAT_db_level_qualifier"] = rows[j]["db_level_qualifier"];
									break;
								case "S":
									EventTestFreq.Rows[i]["SRT"] = rows[j]["db_description"];
									EventTestFreq.Rows[i]["SRT_id"] = rows[j]["id"];
									EventTestFreq.Rows[i]["SRT_db_level"] = rows[j]["db_level"];
									EventTestFreq.Rows[i]["SRT_masked"] = rows[j]["masked"];
									EventTestFreq.Rows[i]["SRT_db_level_qualifier"] = rows[j]["db_level_qualifier"];
									break;
								case "D":	// pass/fail and percentage are stored in the same filed in the dataset
									EventTestFreq.Rows[i]["SD"] = rows[j]["percentage_description"];
									EventTestFreq.Rows[i]["SD_id"] = rows[j]["id"];
									EventTestFreq.Rows[i]["SD_db_level"] = rows[j]["percentage_correct"];
									EventTestFreq.Rows[i]["SD_masked"] = rows[j]["masked"];
									EventTestFreq.Rows[i]["SD_db_level_qualifier"] = rows[j]["db_level_qualifier"];
									break;
								default:
									MessageBox.Show("An unexpected value: " + rows[j]["frequency_type"].ToString() + 
										" was processed by RefreshDataGrid().\n\nThe value will not be added to the DataSet, but execution will continue.", "BehavCtl.cs");
									break;
							}
						}
					}
			}

			// The grid is bound to the reshaped copy, not to the data set, so edits in the grid
			// never reach the business layer.
			this.dgMainGrid.DataSource = EventTestFreq;			
			// Column styles are built once and rebuilt only after the Ctrl+F12 toggle clears the
			// flag.
			if (!bTableStyleGenerated)
				SetupTableStyle(bShowHiddenData);
			HTCurrencyManager = (CurrencyManager) this.dgMainGrid.BindingContext[dgMainGrid.DataSource];	
			// Mono's grid gives CurrentRowIndex 0 on an empty table, so the rows are counted.
			if(this.HTCurrencyManager.Count > 0)
				this.vwCurrentSelectedRow = (DataRowView)this.HTCurrencyManager.Current;
			// The title always reports the number of grid rows, and that count is remembered for
			// ClearEntry.
			TitleHeader = "Behavioral Tests for " + MainForm.Session.Baby.Name;
			TitleHeaderCount = EventTestFreq.Rows.Count;
			OldTitleHeaderCount = TitleHeaderCount;
			OnTitleChanged(new TitleChangedArgs(TitleHeader,TitleHeaderCount));
			// A reload drops the previous selection state, so Edit and Delete stay disabled until
			// a grid click or cell change enables them again.
			this.btnEdit.Enabled = false;
			this.btnDelete.Enabled = false;
		}

		/// <summary>
		/// Builds 17 column styles and hands them to the shared grid template; the return value is
		/// always true.
		/// </summary>
		private bool SetupTableStyle(bool ShowHiddenData)
		{
			// either show all of the columns, or only those that shouldn't be hidden from the user
			string sMappingName = string.Empty;
			
			DataGridNoActiveCellColumn[] HistoryGridColumns = new DataGridNoActiveCellColumn[17];
			
			// setup the grid columns
			SetupColumnParameters(ref HistoryGridColumns);
			// Visible columns are mapped to "procTestListForBaby", the reshaped table's name; when
			// hidden data is shown, an empty mapping name is passed instead.
			if(ShowHiddenData)
				sMappingName = string.Empty;
			else
				sMappingName = "procTestListForBaby";
			
			CommonFunctions.ApplyDataGridTemplate(ref this.dgMainGrid, HistoryGridColumns, sMappingName);
			bTableStyleGenerated = true;
			return true;
		}

		/// <summary>
		/// Fills the given array with read-only column styles whose header, mapping name and width
		/// come from three parallel 17-element arrays at the same index.
		/// </summary>
		private void SetupColumnParameters(ref DataGridNoActiveCellColumn[] MyColumns)
		{
			// An array longer than 17 would run past the lookup arrays, so it is rejected with a
			// message and left unfilled. A shorter array just gets the first columns.
			if(MyColumns.Length > 17)
			{
				MessageBox.Show("More columns were passed to SetupHistoryColumnParameters than were expected", "DxForm.cs");
				return;
			}
			//these are the default columns returned by the stored procedure procTestListForBaby
			string[] HeaderText = 
				new string[17] 
				{   "Ear", 
					"Conduction", 					
					"0.5 Khz",
					"1 Khz",
					"2 Khz", 
					"3 Khz", 
					"4 Khz", 
					"6 Khz",
					"8 Khz",
					"SRT",
					"SD",	           	
					"SAT",
					"Test Date",
					"Test Stage",
					"Type",
					"Audiologist",
					"Test Facility"
				};
			// Each mapping name must match a column of the reshaped table or a column from the
			// stored procedure at the same index as its header text.
			string[] MappingName = 
				new string[17] 
				 {   "ear_desc", 
					"conduction_desc", 					
					"0.5Khz",
					"1Khz",
					"2KHz", 
					"3KHz", 
					"4KHz", 
					"6KHz",
					"8KHz",
					"SRT",
					"SD",
					"SAT",
					"test_date",
					"EHDI_Stage_desc",
					"test_type_desc",
					"Tester_FullName",
					"facility_name"
				 };
			// Widths in pixels, in the same order as the headers.
			int[] ColumnWidths = new int[17]
					{
						85,
						85,
						105,
						105,
						105,
						105,
						105,	
						105,
						105,
						105,
						105,
						105,
						85,
						125,
						165,
						150,
						175					
					};
			
			for(int i = 0; i < MyColumns.Length; i++)
			{
				MyColumns[i] = new DataGridNoActiveCellColumn();
				MyColumns[i].ReadOnly = true;
				MyColumns[i].NullText = string.Empty;
				MyColumns[i].HeaderText = HeaderText[i];
				MyColumns[i].MappingName = MappingName[i];
				MyColumns[i].Width = ColumnWidths[i];
			
				// Indices 2 to 10 ("0.5 Khz" through "SD", nine columns) are centred; SAT at index
				// 11 and the later text columns keep the default alignment.
				if (i>1 && i<11) 
					MyColumns[i].Alignment = HorizontalAlignment.Center;			
			}
		}

		#endregion

		/// <summary>
		/// Disposes the designer's component container when one exists, then the base control.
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

		#region Component Designer generated code
		/// <summary> 
		/// Required method for Designer support - do not modify 
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(HiTrack_4_Win_PL.Controls.Diagnostics.BehavCtl));
			this.pnlButtonPanel = new System.Windows.Forms.Panel();
			this.btnDelete = new System.Windows.Forms.Button();
			this.btnEdit = new System.Windows.Forms.Button();
			this.btnAdd = new System.Windows.Forms.Button();
			this.btnDiagnosticReport = new System.Windows.Forms.Button();
			this.dgMainGrid = new System.Windows.Forms.DataGrid();
			this.pnlDataView = new System.Windows.Forms.Panel();
			this.pnlDataEntry = new System.Windows.Forms.Panel();
			this.lblFacility = new System.Windows.Forms.Label();
			this.btnCancel = new System.Windows.Forms.Button();
			this.btnSave = new System.Windows.Forms.Button();
			this.lckFacility = new HiTrack_4_Win_PL.Controls.LockableDDL();
			this.pnlButtonPanel.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.dgMainGrid)).BeginInit();
			this.pnlDataView.SuspendLayout();
			this.pnlDataEntry.SuspendLayout();
			this.SuspendLayout();
			// 
			// pnlButtonPanel
			// 
			this.pnlButtonPanel.Controls.Add(this.btnDelete);
			this.pnlButtonPanel.Controls.Add(this.btnEdit);
			this.pnlButtonPanel.Controls.Add(this.btnAdd);
			this.pnlButtonPanel.Controls.Add(this.btnDiagnosticReport);
			this.pnlButtonPanel.Dock = System.Windows.Forms.DockStyle.Bottom;
			this.pnlButtonPanel.Location = new System.Drawing.Point(0, 552);
			this.pnlButtonPanel.Name = "pnlButtonPanel";
			this.pnlButtonPanel.Size = new System.Drawing.Size(400, 32);
			this.pnlButtonPanel.TabIndex = 0;
			// 
			// btnDelete
			// 
			this.btnDelete.Location = new System.Drawing.Point(200, 6);
			this.btnDelete.Name = "btnDelete";
			this.btnDelete.Size = new System.Drawing.Size(75, 23);
			this.btnDelete.TabIndex = 3;
			this.btnDelete.Text = "Delete";
			this.btnDelete.Click += new System.EventHandler(this.btnDelete_Click);
			// 
			// btnEdit
			// 
			this.btnEdit.Location = new System.Drawing.Point(104, 6);
			this.btnEdit.Name = "btnEdit";
			this.btnEdit.Size = new System.Drawing.Size(75, 23);
			this.btnEdit.TabIndex = 2;
			this.btnEdit.Text = "Edit";
			this.btnEdit.Click += new System.EventHandler(this.btnEdit_Click);
			// 
			// btnAdd
			// 
			this.btnAdd.Location = new System.Drawing.Point(8, 6);
			this.btnAdd.Name = "btnAdd";
			this.btnAdd.Size = new System.Drawing.Size(75, 23);
			this.btnAdd.TabIndex = 1;
			this.btnAdd.Text = "Add";
			this.btnAdd.Click += new System.EventHandler(this.btnAdd_Click);
			// 
			// btnDiagnosticReport
			// 
			this.btnDiagnosticReport.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
				| System.Windows.Forms.AnchorStyles.Right)));
			this.btnDiagnosticReport.Location = new System.Drawing.Point(257, 5);
			this.btnDiagnosticReport.Name = "btnDiagnosticReport";
			this.btnDiagnosticReport.Size = new System.Drawing.Size(128, 23);
			this.btnDiagnosticReport.TabIndex = 0;
			this.btnDiagnosticReport.Text = "Diagnostic Report";
			// 
			// dgMainGrid
			// 
			this.dgMainGrid.DataMember = "";
			this.dgMainGrid.Dock = System.Windows.Forms.DockStyle.Fill;
			this.dgMainGrid.HeaderForeColor = System.Drawing.SystemColors.ControlText;
			this.dgMainGrid.Location = new System.Drawing.Point(0, 0);
			this.dgMainGrid.Name = "dgMainGrid";
			this.dgMainGrid.Size = new System.Drawing.Size(400, 552);
			this.dgMainGrid.TabIndex = 1;
			this.dgMainGrid.Enter += new System.EventHandler(this.dgMainGrid_Enter);
			this.dgMainGrid.KeyDown += new System.Windows.Forms.KeyEventHandler(this.dgMainGrid_KeyDown_1);
			this.dgMainGrid.Leave += new System.EventHandler(this.dgMainGrid_Leave);
			// 
			// pnlDataView
			// 
			this.pnlDataView.Controls.Add(this.dgMainGrid);
			this.pnlDataView.Controls.Add(this.pnlButtonPanel);
			this.pnlDataView.Location = new System.Drawing.Point(0, 0);
			this.pnlDataView.Name = "pnlDataView";
			this.pnlDataView.Size = new System.Drawing.Size(400, 584);
			this.pnlDataView.TabIndex = 2;
			// 
			// pnlDataEntry
			// 
			this.pnlDataEntry.Controls.Add(this.lckFacility);
			this.pnlDataEntry.Controls.Add(this.lblFacility);
			this.pnlDataEntry.Controls.Add(this.btnCancel);
			this.pnlDataEntry.Controls.Add(this.btnSave);
			this.pnlDataEntry.Location = new System.Drawing.Point(416, 0);
			this.pnlDataEntry.Name = "pnlDataEntry";
			this.pnlDataEntry.Size = new System.Drawing.Size(312, 584);
			this.pnlDataEntry.TabIndex = 0;
			this.pnlDataEntry.Enter += new System.EventHandler(this.pnlDataEntry_Enter);
			this.pnlDataEntry.Leave += new System.EventHandler(this.pnlDataEntry_Leave);
			// 
			// lblFacility
			// 
			this.lblFacility.AutoSize = true;
			this.lblFacility.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.lblFacility.ForeColor = System.Drawing.Color.Black;
			this.lblFacility.Location = new System.Drawing.Point(5, 528);
			this.lblFacility.Name = "lblFacility";
			this.lblFacility.Size = new System.Drawing.Size(83, 16);
			this.lblFacility.TabIndex = 2;
			this.lblFacility.Text = "Dx Facility:";
			// 
			// btnCancel
			// 
			this.btnCancel.Location = new System.Drawing.Point(112, 560);
			this.btnCancel.Name = "btnCancel";
			this.btnCancel.Size = new System.Drawing.Size(75, 23);
			this.btnCancel.TabIndex = 2;
			this.btnCancel.Text = "Cancel";
			this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
			// 
			// btnSave
			// 
			this.btnSave.Location = new System.Drawing.Point(8, 560);
			this.btnSave.Name = "btnSave";
			this.btnSave.Size = new System.Drawing.Size(75, 23);
			this.btnSave.TabIndex = 1;
			this.btnSave.Text = "Save";
			this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
			// 
			// lckFacility
			// 
			this.lckFacility.DisplayMember = "";
			this.lckFacility.Location = new System.Drawing.Point(89, 528);
			this.lckFacility.LockedText = "Value Unavailable";
			this.lckFacility.LockedValue = ((object)(null));
			this.lckFacility.LockingAvailable = true;
			this.lckFacility.LockMessage = "";
			this.lckFacility.Name = "lckFacility";
			this.lckFacility.SelectedIndex = 0;
			this.lckFacility.SelectedText = "Value Unavailable";
			this.lckFacility.SelectedValue = ((object)(null));
			this.lckFacility.Size = new System.Drawing.Size(208, 24);
			this.lckFacility.TabIndex = 0;
			this.lckFacility.UnlockMessage = "";
			this.lckFacility.ValueMember = "";
			// 
			// BehavCtl
			// 
			this.Controls.Add(this.pnlDataEntry);
			this.Controls.Add(this.pnlDataView);
			this.Name = "BehavCtl";
			this.Size = new System.Drawing.Size(848, 584);
			this.Enter += new System.EventHandler(this.BehavCtl_Enter);
			this.pnlButtonPanel.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.dgMainGrid)).EndInit();
			this.pnlDataView.ResumeLayout(false);
			this.pnlDataEntry.ResumeLayout(false);
			this.pnlDataEntry.PerformLayout();
			this.ResumeLayout(false);

		}
		#endregion

		/// <summary>
		/// Handles Ctrl+F12, which switches between showing all columns and showing only the normal
		/// ones, and then reloads the grid so the styles are rebuilt.
		/// </summary>
		private void dgMainGrid_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
		{
			// Fire the base method
			base.OnKeyDown (e);

			// Toggle show/pretty mode
			if (e.Control && e.KeyCode.Equals(Keys.F12))
			{
				// Toggles the flag and clears bTableStyleGenerated; without clearing it,
				// RefreshDataGrid would keep the old column styles.
				if (this.bShowHiddenData) this.bShowHiddenData = false; else this.bShowHiddenData = true;
				bTableStyleGenerated = false;
				RefreshDataGrid();

			}
		}

		/// <summary>
		/// Both panels fill the control's client height and are 6 pixels narrower than its width,
		/// whichever one is visible.
		/// </summary>
		private void BehavCtl_Resize(object sender, System.EventArgs e)
		{
			this.pnlDataView.Height = this.ClientRectangle.Height;
			this.pnlDataView.Width = this.ClientRectangle.Width - 6;
			this.pnlDataEntry.Height = this.ClientRectangle.Height;
			this.pnlDataEntry.Width = this.ClientRectangle.Width - 6;
		}

		/// <summary>
		/// Opens entry mode for a new test with one entry control per ear, unless the session
		/// facility has no audiologists.
		/// </summary>
		private void btnAdd_Click(object sender, System.EventArgs e)
		{
			Facility clFacility = new HiTrack_4.BusinessLayer.Facility(MainForm.Session.DataConnection.ConnectString,MainForm.Session.User.Name,MainForm.Session.DatabaseTimeout);
			// The business-layer Facility created above is not used further; the audiologist check
			// reads from the session's facility.
			DataTable dtAudiologists = MainForm.Session.Facility.FacilityAudiologists(false);
			
			if (!(dtAudiologists.Rows.Count > 0))
				{
					MessageBox.Show("No Audiologist medical people are currently available.\n\nAudiologist medical people can be managed by going to Settings->Medical People.\n\nYou will not be able to add new Diagnostics until Audiologist medical people are available.", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
					return;
				}
			else
			{
				// Index 0 is preset to the right ear ("R") and index 1 to the left ear ("L").
				// SaveChanges relies on this order when it reports validation errors by ear.
				this.BehavEntryArray = new BehavEntryCtl[2];
				this.BehavEntryArray[0] = new HiTrack_4_Win_PL.Controls.Diagnostics.BehavEntryCtl();
				this.BehavEntryArray[1] = new HiTrack_4_Win_PL.Controls.Diagnostics.BehavEntryCtl();
				this.BehavEntryArray[0].Name = "BehavEntryArray0";
				this.BehavEntryArray[1].Name = "BehavEntryArray1";
				this.pnlDataEntry.Controls.AddRange(this.BehavEntryArray);
				this.BehavEntryArray[0].ddlEar.SelectedValue = "R";
				this.BehavEntryArray[1].ddlEar.SelectedValue = "L";
				this.BehavEntryArray[0].Location = new Point(5, 0);
				this.BehavEntryArray[1].Location = new Point(BehavEntryArray[0].Location.X + BehavEntryArray[0].Width, 0);
				// The facility label and drop-down are centred under the two entries. For example,
				// with entries 400 wide, a label 83 wide and a drop-down 208 wide, X = (800 - 83 -
				// 208 - 30) / 2 = 239 after integer division. Y is 6 pixels above the bottom of
				// the first entry.
				this.lblFacility.Location = new System.Drawing.Point(((BehavEntryArray[0].Width + BehavEntryArray[1].Width) - this.lblFacility.Width - this.lckFacility.Width - 30)/2, BehavEntryArray[0].Height - 6);
				this.lckFacility.Location = new System.Drawing.Point(this.lblFacility.Location.X + lblFacility.Width + 3,this.lblFacility.Location.Y);
				// Save and Cancel are right-aligned at the end of the second entry. For example,
				// with the second entry at X 405 and 400 wide, and both buttons 75 wide, Save
				// lands at 405 + 400 - 75 - 75 - 15 = 640 and Cancel at 640 + 75 + 4 = 719.
				this.btnSave.Location = new System.Drawing.Point(BehavEntryArray[1].Location.X + BehavEntryArray[1].Width - this.btnAdd.Width - this.btnCancel.Width - 15, lblFacility.Location.Y);
				this.btnCancel.Location = new System.Drawing.Point(btnSave.Location.X + btnSave.Width + 4, lblFacility.Location.Y);
				this.TitleHeader = "New Behavioral Test for " + MainForm.Session.Baby.Name;
				this.TitleHeaderCount = 0;
				this.OnTitleChanged(new TitleChangedArgs(TitleHeader,TitleHeaderCount));
				this.lblFacility.ForeColor = Color.Black;
				// A new test starts with the baby's responsible facility, and its name is also
				// used as the text shown while the drop-down is locked.
				this.lckFacility.SelectedValue = MainForm.Session.Baby.ResponsibleFacility.Id;
				this.lckFacility.LockedText = MainForm.Session.Baby.ResponsibleFacility.Name;
				// Only the right-ear entry's stage, audiologist and date are watched; their
				// handlers copy the value to the left-ear entry while the left one is still
				// untouched.
				this.BehavEntryArray[0].ddlStage.SelectedValueChanged += new System.EventHandler(ddlStage_SelectedValueChanged);
				this.BehavEntryArray[0].lckAudiologist.SelectedIndexChanged += new LockableDDL.ddlIndexChanged(lckAudiologist_SelectedIndexChanged);
				this.BehavEntryArray[0].calTestDate.ValueChanged += new EventHandler(calTestDate_ValueChanged);
				this.pnlDataView.Visible = false;
				this.pnlDataEntry.Visible = true;
				if(this.BehavEntryArray[0] != null)
					this.BehavEntryArray[0].Focus();
				// The snapshot is taken after the defaults are filled in, so only what the user
				// types afterwards counts as a change.
				this.HTStateManager.StoreState(this);
			}
		}

		/// <summary>
		/// The left-ear date follows the right-ear date only while the left entry's data panel is
		/// enabled and its date still equals today's date.
		/// </summary>
		private void calTestDate_ValueChanged(object sender, EventArgs e)
		{
			if(this.BehavEntryArray[1].pnlDxData.Enabled && 
				this.BehavEntryArray[1].calTestDate.Value == System.DateTime.Now.Date)
				this.BehavEntryArray[1].calTestDate.Value = this.BehavEntryArray[0].calTestDate.Value;
		}

		/// <summary>
		/// The left-ear audiologist is copied only while the left entry is enabled and still has
		/// the empty Guid selected.
		/// </summary>
		private void lckAudiologist_SelectedIndexChanged()
		{
			if(this.BehavEntryArray[1].pnlDxData.Enabled &&
				(Guid)this.BehavEntryArray[1].lckAudiologist.SelectedValue == System.Guid.Empty)
				this.BehavEntryArray[1].lckAudiologist.SelectedValue = this.BehavEntryArray[0].lckAudiologist.SelectedValue;
		}

		/// <summary>
		/// The left-ear stage is copied only while the left entry is enabled and still at its first
		/// item.
		/// </summary>
		private void ddlStage_SelectedValueChanged(object sender, EventArgs e)
		{
			if(this.BehavEntryArray[1].pnlDxData.Enabled && 
				this.BehavEntryArray[1].ddlStage.SelectedIndex == 0)
				this.BehavEntryArray[1].ddlStage.SelectedValue = this.BehavEntryArray[0].ddlStage.SelectedValue;
		}


		/// <summary>
		/// Opens entry mode with a single entry bound to the selected grid row; it does nothing if
		/// no row has been selected yet.
		/// </summary>
		private void btnEdit_Click(object sender, System.EventArgs e)
		{
			if(this.vwCurrentSelectedRow == null)
				return; 
			this.bEditMode = true;
			this.BehavEntryArray = new BehavEntryCtl[1];
			this.BehavEntryArray[0] = new HiTrack_4_Win_PL.Controls.Diagnostics.BehavEntryCtl();
			this.pnlDataEntry.Controls.AddRange(this.BehavEntryArray);
			// Bind fills the entry from the reshaped row, including the per-frequency columns that
			// RefreshDataGrid produced.
			this.BehavEntryArray[0].Bind(this.vwCurrentSelectedRow);
			this.BehavEntryArray[0].Location = new Point(5, 0);
			// In edit mode the label, drop-down, Save and Cancel sit in one row from the left
			// edge, each placed after the previous control's right edge.
			this.lblFacility.Location = new System.Drawing.Point(this.BehavEntryArray[0].Location.X, BehavEntryArray[0].Height - 6);
			this.lckFacility.Location = new System.Drawing.Point(this.lblFacility.Location.X + lblFacility.Width + 3,this.lblFacility.Location.Y);
			this.btnSave.Location = new System.Drawing.Point(this.lckFacility.Location.X + lckFacility.Width + 8, lblFacility.Location.Y);
			this.btnCancel.Location = new System.Drawing.Point(btnSave.Location.X + btnSave.Width + 8, lblFacility.Location.Y);
			this.TitleHeader = "Edit Behavioral Test for " + MainForm.Session.Baby.Name;
			this.TitleHeaderCount = 0;
			this.OnTitleChanged(new TitleChangedArgs(TitleHeader,TitleHeaderCount));
			// A row with no facility_id selects the empty Guid, and the locked text is whatever
			// the name lookup returns for that Guid.
			Guid tmpAssignedFacility = (this.vwCurrentSelectedRow["facility_id"] == DBNull.Value) ? 
				System.Guid.Empty: (System.Guid) this.vwCurrentSelectedRow["facility_id"];
			this.lckFacility.SelectedValue = tmpAssignedFacility;
			this.lckFacility.LockedText = CommonFunctions.GetFacilityNameFromID(tmpAssignedFacility);
			this.pnlDataView.Visible = false;
			this.pnlDataEntry.Visible = true;
			if(this.BehavEntryArray[0] != null)
				this.BehavEntryArray[0].Focus();
			// The snapshot is taken after binding, so the loaded values count as unchanged.
			this.HTStateManager.StoreState(this);

		}

		/// <summary>
		/// After the user confirms, the selected test is deleted, saved straight away, and the grid
		/// is reloaded and snapshotted again.
		/// </summary>
		private void btnDelete_Click(object sender, System.EventArgs e)
		{
			if(MessageBox.Show("Do you really want to delete the selected Behavioral record?","HI*TRACK",MessageBoxButtons.YesNo,MessageBoxIcon.Question) == DialogResult.Yes)
			{
				// Reads test_id from the last row stored by a click or a refresh.
				this.HTBLEventTestFreq.deleteTest((System.Guid)this.vwCurrentSelectedRow["test_id"]);
				this.HTBLEventTestFreq.SaveData();
				this.RefreshDataGrid();
				this.HTStateManager.StoreState(this);
			}
		}

		/// <summary>
		/// Any exception while reading Current is swallowed, for example when the list has no rows,
		/// and in that case the buttons keep their previous state.
		/// </summary>
		private void dgMainGrid_Click(object sender, System.EventArgs e)
		{
			try
			{
				vwCurrentSelectedRow = (DataRowView)this.HTCurrencyManager.Current;
				this.btnEdit.Enabled = true;
				this.btnDelete.Enabled = true;
			}
			catch
			{}
		}

		public void btnSave_Click(object sender, System.EventArgs e)
		{
			// A saved entry has reloaded the grid already. After a refused save the reload drops
			// what was queued, and the row being edited stays the one a retry saves.
			System.Data.DataRowView vwEditedRow = this.vwCurrentSelectedRow;
			if(!this.SaveChanges())
			{
				this.RefreshDataGrid();
				this.vwCurrentSelectedRow = vwEditedRow;
			}
		}

		/// <summary>
		/// Validates the open entries, writes them through the business layer, saves, and on
		/// success returns to the grid. It returns false, and stays in entry mode, when validation
		/// fails, when both ears are empty on add, or when SaveData fails.
		/// </summary>
		public bool SaveChanges()
		{
			string message = string.Empty;
			string current_Type = string.Empty;

			// In edit mode a blank entry is refused. The message is still added to by the
			// per-entry checks below, so every problem is shown in one box.
			if(this.bEditMode == true && this.BehavEntryArray[0].IsEmpty())
				message = "Entry cannot be blank!";

			// validate
			for(int i = 0; i < this.BehavEntryArray.Length; i++)
			{
				string strErrorMessage = string.Empty;
				// IsReadyToSave fills strErrorMessage; each failure is prefixed with the ear's
				// display text taken from that entry's ear drop-down.
				if(!this.BehavEntryArray[i].IsReadyToSave(ref strErrorMessage))
				{
					System.Data.DataRowView vwTmp = (DataRowView)this.BehavEntryArray[i].ddlEar.SelectedItem;
					message = message + vwTmp["display"].ToString() + " Ear:" + strErrorMessage + "\n\n";
				}
			}
	
			if(message.Length > 0)
			{
				MessageBox.Show(message, "HI*TRACK");
				return false;
			}
				
			else
			{
				// Edit updates the existing event test. Result, invalid-test data and equipment
				// details are carried over from the grid row; stage, type, audiologist, ear,
				// conduction, date and facility come from the entry.
				if(this.bEditMode == true)
				{
					this.HTBLEventTestFreq.updateEventTest((System.Guid)this.vwCurrentSelectedRow["event_id"], 
						(System.Guid) this.lckFacility.SelectedValue,
						this.lckFacility.Text,
						(System.Guid) this.BehavEntryArray[0].ddlStage.SelectedValue,
						this.BehavEntryArray[0].ddlStage.Text,
						MainForm.Session.Baby.NurseryLevel,
						"D",
						"Behavioral",
						(System.Guid) vwCurrentSelectedRow["test_id"],
						(System.Guid)this.BehavEntryArray[0].ddlType.SelectedValue,
						this.BehavEntryArray[0].ddlType.Text,
						(System.Guid)this.BehavEntryArray[0].lckAudiologist.SelectedValue,
						this.BehavEntryArray[0].lckAudiologist.Text,
						this.BehavEntryArray[0].ddlEar.SelectedValue.ToString(),
						this.BehavEntryArray[0].ddlEar.Text,
						(vwCurrentSelectedRow["result"] == DBNull.Value) ? System.Guid.Empty : (System.Guid)this.vwCurrentSelectedRow["result"],
						this.vwCurrentSelectedRow["Test_Result_desc"].ToString(),
						this.vwCurrentSelectedRow["test_invalid"].ToString(),
						this.vwCurrentSelectedRow["reason_for_invalid"].ToString(),
						string.Empty,
						string.Empty,
						this.BehavEntryArray[0].ddlConduction.SelectedValue.ToString(),
						this.BehavEntryArray[0].ddlConduction.Text,
						(short)-1,
						this.vwCurrentSelectedRow["equip_test_id"].ToString(),
						-1,
						this.vwCurrentSelectedRow["EquipmentName"].ToString(),
						this.BehavEntryArray[0].calTestDate.Value.Date, 
						MainForm.Session.User.Name.ToString(), 
						' '); 

					// update the frequency grid
					int[] frequencyArray = new int[]{500, 1000, 2000, 3000, 4000, 6000, 8000, -999, -999, -999};
					// Indices 0 to 6 are tone frequencies with type "N"; 7, 8 and 9 use frequency
					// -999 with types "S", "A" and "D". The id column picked at each index decides
					// which stored measurement the entry's cell at that index is treated as.
					string[] sIdArray = new string[]{"0.5Khz_id", "1Khz_id", "2Khz_id", "3Khz_id", "4Khz_id", "6Khz_id", "8Khz_id", "SRT_id", "SAT_ID", "SD_id"};
					for (int i = 0; i < this.BehavEntryArray[0].FrequencyArray.Length; i++)
					{
						switch(i)
						{
							case 7:
								current_Type = "S";
								break;
							case 8:
								current_Type = "A";
								break;
							case 9: 
								current_Type = "D";
								break;
							default:
								current_Type = "N";
								break;
						}
						// The grid's id columns hold strings, so an existing measurement id is
						// parsed with new Guid. If an id exists and both the level text and the
						// response are blank, the measurement is deleted; otherwise it is updated.
						if(this.vwCurrentSelectedRow[sIdArray[i]] != DBNull.Value)
						{
							// update the database cell
							if(this.BehavEntryArray[0].FrequencyArray[i].txtDbnhl.Text == string.Empty && 
								this.BehavEntryArray[0].FrequencyArray[i].ddlResponse.SelectedValue == DBNull.Value)
								this.HTBLEventTestFreq.deleteFrequencyMeasurement(new Guid((string)this.vwCurrentSelectedRow[sIdArray[i]]));
							else
							{
								// A blank level is sent as -999; any other text goes through
								// Convert.ToInt16, which throws for text that is not numeric or is
								// outside the Int16 range.
								this.HTBLEventTestFreq.UpdateFrequencyMeasurement(
									new Guid((string)this.vwCurrentSelectedRow[sIdArray[i]]), 
									(Guid)this.vwCurrentSelectedRow["test_id"],
									frequencyArray[i], 
									current_Type, 
									(this.BehavEntryArray[0].FrequencyArray[i].txtDbnhl.Text == string.Empty) ? (-999) :Convert.ToInt16(this.BehavEntryArray[0].FrequencyArray[i].txtDbnhl.Text),
									(Guid) this.BehavEntryArray[0].FrequencyArray[i].ddlResponse.SelectedValue,
									this.BehavEntryArray[0].FrequencyArray[i].cbMasked.Checked);
							}
						}
						else
						{
							// insert the frequency grid, if its not empty
							if(this.BehavEntryArray[0].FrequencyArray[i].IsEmpty())
							{}
							else
							{
								// insert the frequencyResults
								this.HTBLEventTestFreq.insertFrequencyMeasurement(
									(Guid)this.vwCurrentSelectedRow["test_id"],
									frequencyArray[i], 
									current_Type, 
									(this.BehavEntryArray[0].FrequencyArray[i].txtDbnhl.Text == string.Empty) ? (-999) : Convert.ToInt16(this.BehavEntryArray[0].FrequencyArray[i].txtDbnhl.Text),
									(Guid) this.BehavEntryArray[0].FrequencyArray[i].ddlResponse.SelectedValue,
									this.BehavEntryArray[0].FrequencyArray[i].cbMasked.Checked);
							}
						}
					}
				}else
				{
					// Despite its name, this flag becomes true as soon as any entry has data, so
					// !Empty below means that every entry was empty.
					bool Empty = false;
					// Each non-empty ear gets its own new event test; an empty ear is skipped
					// without an error.
					for(int i = 0; i < this.BehavEntryArray.Length; i++)
					{
						if(!this.BehavEntryArray[i].IsEmpty())
						{
							Empty = true;
							// CREATE A NEW EVENT TEST RECORD FOR EACH NON-EMPTY ENTRY
							System.Guid new_EventTest_ID = this.HTBLEventTestFreq.GetNextGuid();

							// EVENT TEST INFO
							System.Guid newEquipTestID = System.Guid.Empty;
							// insertEventTest returns the new test id through newEquipTestID, and
							// the frequency measurements below are attached to that id.
							this.HTBLEventTestFreq.insertEventTest(new_EventTest_ID, 
								(System.Guid) lckFacility.SelectedValue,
								lckFacility.Text,
								(System.Guid) this.BehavEntryArray[i].ddlStage.SelectedValue,
								this.BehavEntryArray[i].ddlStage.Text,
								MainForm.Session.Baby.NurseryLevel,
								"D",
								"Behavioral",
								ref newEquipTestID,
								(System.Guid)this.BehavEntryArray[i].ddlType.SelectedValue,
								this.BehavEntryArray[i].ddlType.Text,
								(System.Guid)this.BehavEntryArray[i].lckAudiologist.SelectedValue,
								this.BehavEntryArray[i].lckAudiologist.Text,
								this.BehavEntryArray[i].ddlEar.SelectedValue.ToString(),
								this.BehavEntryArray[i].ddlEar.Text,
								System.Guid.Empty,
								string.Empty,
								string.Empty,
								string.Empty,
								string.Empty,
								string.Empty,								
								this.BehavEntryArray[i].ddlConduction.SelectedValue.ToString(),
								this.BehavEntryArray[i].ddlConduction.Text,
								(short)-1,
								string.Empty,
								-1,
								string.Empty,
								this.BehavEntryArray[i].calTestDate.Value.Date, 
								MainForm.Session.User.Name.ToString(), 
								' '); 

							// update the frequency grid
							int[] frequencyArray = new int[]{500, 1000, 2000, 3000, 4000, 6000, 8000, -999, -999, -999};
							string[] sIdArray = new string[]{"0.5Khz_id", "1Khz_id", "2Khz_id", "3Khz_id", "4Khz_id", "6Khz_id", "8Khz_id", "SRT_id", "SD_id", "SAT_ID"};
							for (int j = 0; j < this.BehavEntryArray[i].FrequencyArray.Length; j++)
							{
								switch(j)
								{
									case 7:
										current_Type = "S";
										break;
									case 8:
										current_Type = "A";
										break;
									case 9: 
										current_Type = "D";
										break;
									default:
										current_Type = "N";
										break;
								}
								// Only frequency cells with data are inserted; the frequency and
								// type follow the same index layout as in edit mode.
								if(!this.BehavEntryArray[i].FrequencyArray[j].IsEmpty())
								{
									this.HTBLEventTestFreq.insertFrequencyMeasurement(
										newEquipTestID,
										frequencyArray[j], 
										current_Type, 
										(this.BehavEntryArray[i].FrequencyArray[j].txtDbnhl.Text == string.Empty) ? (-999) : Convert.ToInt16(this.BehavEntryArray[i].FrequencyArray[j].txtDbnhl.Text),
										(Guid) this.BehavEntryArray[i].FrequencyArray[j].ddlResponse.SelectedValue,
										this.BehavEntryArray[i].FrequencyArray[j].cbMasked.Checked);
						
								}
							}
						}
					}
					if(!Empty)
					{
						MessageBox.Show("Both ears are empty.\n\nInformation on at least one ear must be filled out in order to save.","HI*TRACK");
						return false;
					}
				}
				

				// Nothing reaches the database until this call; on failure the business layer's
				// error text is shown and the entry panel stays open.
				if(this.HTBLEventTestFreq.SaveData() == false)
				{
					MessageBox.Show("An error occurred when saving data to the database.\n" + this.HTBLEventTestFreq.GetErrorMessages(), "HI*TRACK");
					return false;
				}
				else
				{
					// Listeners are told before the entries are disposed and the grid is reloaded.
					if(this.Data_Entered != null)
						this.Data_Entered( );

					// delete the BehavEntryArrayItemsAsSaved, if any
					foreach (BehavEntryCtl bhTmp in this.BehavEntryArray)
						bhTmp.Dispose();

					RefreshDataGrid();
			
					this.pnlDataView.Visible = true;
					this.pnlDataEntry.Visible = false;
				
					// The Enter and Cancel keys of the host form go back to their grid-mode
					// assignments, since the entry panel's Leave event may not fire once it is
					// hidden.
					if(this.ParentForm != null)
					{
						this.ParentForm.AcceptButton = this.btnDiagnosticReport;
						this.ParentForm.CancelButton = null;
					}
					
					// Edit mode is cleared and a new snapshot is taken only after a successful
					// save.
					this.bEditMode = false;
					HTStateManager.StoreState(this);
					return true;
				}
			}
		}

		/// <summary>
		/// Discards the entry without saving and gives the form's Enter key back to the report
		/// button.
		/// </summary>
		private void btnCancel_Click(object sender, System.EventArgs e)
		{
			this.ClearEntry();
			if(this.ParentForm != null)
			{
				this.ParentForm.AcceptButton = this.btnDiagnosticReport;
				this.ParentForm.CancelButton = null;
			}
		}

		/// <summary>
		/// Disposes any entry controls, restores the list title and its last row count, and shows
		/// the grid again. It is public, so a host can abandon an entry the same way.
		/// </summary>
		public void ClearEntry()
		{
			if(this.BehavEntryArray != null)
			{
				foreach (BehavEntryCtl bhTmp in this.BehavEntryArray)
					bhTmp.Dispose();
				// Removes the copy handlers that Add attached to the first entry; in edit mode
				// none were attached, and removing a handler that is not attached does nothing.
				this.BehavEntryArray[0].ddlStage.SelectedValueChanged -= new System.EventHandler(ddlStage_SelectedValueChanged);
				this.BehavEntryArray[0].lckAudiologist.SelectedIndexChanged -= new LockableDDL.ddlIndexChanged(lckAudiologist_SelectedIndexChanged);
				this.BehavEntryArray[0].calTestDate.ValueChanged -= new EventHandler(calTestDate_ValueChanged);
			}
			this.TitleHeader = "Behavioral Tests for " + MainForm.Session.Baby.Name;
			this.TitleHeaderCount = this.OldTitleHeaderCount;
			OnTitleChanged(new TitleChangedArgs(TitleHeader,TitleHeaderCount));
			this.pnlDataView.Visible = true;
			this.pnlDataEntry.Visible = false;
			this.bEditMode = false;
			// The snapshot is retaken after switching back, so Changed reports false.
			this.HTStateManager.StoreState(this);

		}

		/// <summary>
		/// While focus is in the entry panel, the form's Enter key saves and its Escape key
		/// cancels.
		/// </summary>
		private void pnlDataEntry_Enter(object sender, System.EventArgs e)
		{
			if(this.ParentForm != null)
			{
				this.ParentForm.AcceptButton = this.btnSave;
				this.ParentForm.CancelButton = this.btnCancel;
			}
		}
		
		private void pnlDataEntry_Leave(object sender, System.EventArgs e)
		{
			if(this.ParentForm != null)
			{
				this.ParentForm.AcceptButton = this.btnDiagnosticReport;
				this.ParentForm.CancelButton = null;
			}
		}

		/// <summary>
		/// While the grid has focus, the form's Enter key triggers Edit for the selected row.
		/// </summary>
		private void dgMainGrid_Enter(object sender, System.EventArgs e)
		{
			if(this.ParentForm != null)
			{
				this.ParentForm.AcceptButton = this.btnEdit;
				this.ParentForm.CancelButton = null;
			}
		}

		private void dgMainGrid_Leave(object sender, System.EventArgs e)
		{
			if(this.ParentForm != null)
			{
				this.ParentForm.AcceptButton = this.btnDiagnosticReport;
				this.ParentForm.CancelButton = null;
			}

		}

		/// <summary>
		/// The Delete key in the grid goes through the Delete button's click, and PerformClick does
		/// nothing while that button is disabled or hidden.
		/// </summary>
		private void dgMainGrid_KeyDown_1(object sender, System.Windows.Forms.KeyEventArgs e)
		{
			if(e.KeyCode == Keys.Delete)
				this.btnDelete.PerformClick();
		}

		/// <summary>
		/// Entering the control makes the report button the form's default button and clears its
		/// cancel button.
		/// </summary>
		private void BehavCtl_Enter(object sender, System.EventArgs e)
		{
			if(this.ParentForm != null)
			{
				this.ParentForm.AcceptButton = this.btnDiagnosticReport;
				this.ParentForm.CancelButton = null;
			}
		}

	}
}
