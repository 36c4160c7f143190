/*
 * Runs the risk indicator report from a form that collects the criteria. The constructor fills the
 * risk indicator list and the sort options from one dataset that the report generator returns. It
 * then restores the stored settings. When Generate is clicked, the form joins the general
 * condition, the checked indicators, the advanced grid conditions and a facility filter into one
 * SQL where clause. It also builds two tables that describe the criteria. These go to the
 * generator's Run. The result is either shown in a Crystal Reports viewer or written to a file and
 * opened. The base form calls back into showPanelAdvCriteria and refreshAdvCriteria to swap the
 * general panel for the advanced condition editor.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Data;
using System.Windows.Forms;
using HiTrack_4_Reports;
using HiTrack_4_Reports.Exceptions;
using CrystalDecisions.CrystalReports.Engine;
using CrystalDecisions.Shared;
using System.Linq;

namespace HiTrack_4_Win_PL.Forms
{
	public class ReportLauncherRiskIndicator : HiTrack_4_Win_PL.Forms.ReportLaucherBaseForm
	{
		/// <summary>
		/// Built in FetchDataBaseResources before any binding. It supplies the dropdown data, the
		/// explanation text and the query run for this form.
		/// </summary>
		private HiTrack_4_Reports.RiskIndicatorReport report_generator;
		private HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraConditionGrid reportExtraConditionGrid1;
		private HiTrack_4_Win_PL.Controls.ReportCondition.ReportGeneralCondition reportGeneralCondition1;
		private HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraCondition reportExtraCondition1;
		private System.Windows.Forms.Panel pnlAdvancedCriteriaGrid;
		private System.Windows.Forms.Panel pnlGeneralCondition;
		private System.Windows.Forms.Panel pnlAdvancedCriteria;
		private HiTrack_4_Win_PL.Controls.DataBoundCheckedListBox ddlRiskIndicator;
		private System.Windows.Forms.Panel pnlRiskIndicatorSelection;
		private System.Windows.Forms.Panel pnlSortOptions;
		private System.Windows.Forms.Label lblSortBy;
		private System.Windows.Forms.ComboBox ddlSortBy;
		private System.Windows.Forms.Button btnGenerate;
		private System.Windows.Forms.Button btnCancel;
		private System.Windows.Forms.RadioButton radioBtnAllRiskIndicators;
		private System.Windows.Forms.RadioButton radioBtnIncludeSpecific;
		private System.ComponentModel.IContainer components = null;
		/// <summary>
		/// Guards the one-time initializeVariables call in showPanelAdvCriteria, so the editor is
		/// linked to the generator only the first time it opens.
		/// </summary>
		private bool isAdvCriteriaSetUp = false;


		public ReportLauncherRiskIndicator() : base()
		{
			//
			// Required for Windows Form Designer support
			//
			InitializeComponent();

			// The order matters: the generator must exist before BindControlsToDatabase asks it
			// for dropdown data, and both run before the settings manager loads stored values.
			SetupUI();
			FetchDataBaseResources();
			BindControlsToDatabase();

			this.manager = HiTrack_4_Win_PL.Common.SettingsManagerFactory.CreateSettingsManager(13, this);

			// The advanced criteria editor panel is left out of stored settings, while the
			// condition grid is stored as a whole.
			this.manager.ExcludeControlWhileStoring(pnlAdvancedCriteria.Name, pnlAdvancedCriteria.Parent.Name);
			this.manager.StoreControlAsComplete(reportExtraConditionGrid1);
			this.manager.LoadSettings();

			// After the settings load, the grid is refreshed in "new" mode with an empty
			// condition.
			reportExtraConditionGrid1.refreshGrid("new", new HiTrack_4_Reports.Reports.FilterCondition());

			this.Resize += new EventHandler(this.ReportLauncher_Resize);
		}

		private void SetupUI()
		{
			HiTrack_4_Win_PL.Common.CommonFunctions.ApplyButtonTemplate(ref this.btnCancel);
			HiTrack_4_Win_PL.Common.CommonFunctions.ApplyButtonTemplate(ref this.btnGenerate);

			this.ddlRiskIndicator.BackColor = HiTrack_4_Win_PL.Common.CommonFunctions.GetHITRACKColor(HiTrack_4_Win_PL.Common.CommonFunctions.HITRACKColors.formbackground);
			this.ddlSortBy.Font = HiTrack_4_Win_PL.Common.CommonFunctions.GetHITRACKFont(HiTrack_4_Win_PL.Common.CommonFunctions.HITRACKFonts.dropdown_text);
			this.ddlRiskIndicator.Font = HiTrack_4_Win_PL.Common.CommonFunctions.GetHITRACKFont(HiTrack_4_Win_PL.Common.CommonFunctions.HITRACKFonts.prompt_text);

			// This is overwritten to index 0 when BindDDLToSortByOptions runs later in the
			// constructor.
			this.ddlSortBy.SelectedIndex = -1;
			// The list stays disabled while "Include All Children" is checked, which is the
			// designer default. radioBtnAllRiskIndicators_CheckedChanged enables it.
			this.ddlRiskIndicator.Enabled = false;

			this.reportGeneralCondition1.setContactDisabled();
			this.reportGeneralCondition1.setCalculationExplanationDisabled();

			this.reportExtraConditionGrid1.SetParentForm( this );

			this.reportGeneralCondition1.setTestTypeDisabled();

			// clear out the elements if they already exist.
			if(HiTrack_4_Win_PL.Controls.ReportCondition.ReportElement.m_Elements != null)
			{
				// ReportElement.m_Elements is static and shared, so elements left from an earlier
				// launcher are dropped before this form starts.
				if(HiTrack_4_Win_PL.Controls.ReportCondition.ReportElement.m_Elements.Count != 0)
				{
					HiTrack_4_Win_PL.Controls.ReportCondition.ReportElement.m_Elements.Clear();
					HiTrack_4_Win_PL.Controls.ReportCondition.ReportElement.m_Elements = null;
				}
			}

			MainForm.htNav.TitleHeader = "Risk Indicator Report Selection Criteria";
			MainForm.htNav.TitleHeaderCount = 0;
		}

		private void FetchDataBaseResources()
		{
			report_generator = new RiskIndicatorReport(MainForm.Session.DataConnection.ConnectString);
			report_generator.SetUpCriteria( MainForm.Session.Facility.Id, MainForm.Session.User.Id, MainForm.Session.Facility.FacilityDoctors );
		}

		private void BindControlsToDatabase()
		{
			System.Data.DataSet ddl_resources = report_generator.getReportDDL();
			BindDDLToRiskIndicators( ddl_resources );
			BindDDLToSortByOptions( ddl_resources );
			reportGeneralCondition1.loadDDLData( ref ddl_resources );
		}

		private void BindDDLToRiskIndicators(System.Data.DataSet resources)
		{
			// With no risk indicator rows, the user cannot pick "Include Only Children with:", so
			// the report always includes all children.
			if(resources.Tables["risk_indicator"].Rows.Count == 0)
			{
				radioBtnIncludeSpecific.Enabled = false;
				ddlRiskIndicator.Enabled = false;
			}
			else
			{
				HiTrack_4_Win_PL.Common.CommonFunctions.SetupCheckedListBox(ref ddlRiskIndicator, ref resources, "risk_indicator", "label", "id");
			}
		}

		private void BindDDLToSortByOptions(System.Data.DataSet resources)
		{
			ddlSortBy.DataSource = resources.Tables["sortBy"];
			ddlSortBy.DisplayMember = "name";
			ddlSortBy.ValueMember = "value";
			// Index 0 is treated as "no explicit sort" in GenerateReport.
			ddlSortBy.SelectedIndex = 0;
		}
		public override void showPanelCriteria()
		{
			pnlAdvancedCriteria.Visible = false;
			pnlGeneralCondition.Visible = true;
		}
		public override void showPanelAdvCriteria(string mode, HiTrack_4_Reports.Reports.FilterCondition condition)
		{
			pnlGeneralCondition.Visible = false;
			// The advanced editor takes the general panel's exact size and place, so the two
			// panels swap in one spot.
			pnlAdvancedCriteria.Size =  pnlGeneralCondition.Size;
			pnlAdvancedCriteria.Location = pnlGeneralCondition.Location;
			if(!isAdvCriteriaSetUp)
			{
				HiTrack_4_Reports.IReport r = this.report_generator as HiTrack_4_Reports.IReport;
				reportExtraCondition1.initializeVariables(ref r);
				isAdvCriteriaSetUp = true;
			}
			reportExtraCondition1.setup(mode, condition);
			pnlAdvancedCriteria.Visible = true;
		}
		public override void refreshAdvCriteria(string mode, HiTrack_4_Reports.Reports.FilterCondition condition)
		{
			reportExtraConditionGrid1.refreshGrid(mode, condition);
		}

		private void btnGenerate_Click(object sender, System.EventArgs e)
		{
			// The flag is inverted: true means the general condition rejected the input.
			bool validationResult = !reportGeneralCondition1.IsOKToGenerateReport();

			if(validationResult) //Condition not OK to generate the report
			{
				return;
			}
			else // Condition ok to generate the report
			{
				GenerateReport();
			}
		}
		private void GenerateReport()
		{
			try
			{
				if(this.radioBtnIncludeSpecific.Checked == true)
				{
					// An "only these" filter with nothing checked would match nothing, so
					// generation stops here.
					if(ddlRiskIndicator.CheckedItems.Count == 0)
					{
						MessageBox.Show("At least one risk indicator must be selected.");
						return;
					}
				}
				
				RiskIndicators report = new RiskIndicators();
				string strOrderBy = "";
				string strSortBy = "";
				// With index 0, the order-by stays empty and the criteria show "Child's Name" as
				// the sort. Any other choice passes the item's value as the order-by and its text
				// as the label.
				if(ddlSortBy.SelectedIndex != 0)
				{
					strOrderBy = (string)ddlSortBy.SelectedValue;
					strSortBy = ddlSortBy.Text;
				}
				else
					strSortBy = "Child's Name";

				MainForm.ShowUserWaitUI(true);

				// The settings are stored in memory before the query runs, so the criteria are
				// kept even when no rows come back or an error occurs.
				mode = HiTrack_4_Win_PL.Common.SAVE_SETTINGS_MODE.SAVE;
				this.manager.StoreSettingsInMemory();

				TextObject txtObj;
				txtObj = (TextObject) report.Section1.ReportObjects["HTVersionInfo"];
				txtObj.Text = "HI*TRACK Version 4.6.4";
                
				CrystalDecisions.CrystalReports.Engine.Section section = report.Section13;
				// The generator fills the report's explanation section in place.
				report_generator.SetExplanationText(ref section);

				System.Data.DataSet reportData = report_generator.Run(	
					whereClause(), 
					reportGeneralCondition1.getContactInfo(), 
					reportGeneralCondition1.getMethodDesc(),
					"Y", //showContact set to Y
					strOrderBy,
					MainForm.Session.Facility.Name,
					strSortBy,
					criteria(),
					advCriteria());

				// Every exit path hides the wait UI before showing a message or a window.
				if(!report_generator.ResultsPresentInReportData)
				{
					MainForm.ShowUserWaitUI(false);
					MessageBox.Show("No data retrieved with the current search criteria. Please try changing your criteria.\n\nThis report includes infants that are marked as 'Yes' for any Risk Indicator.", "HI*TRACK");
					return;
				}	
                
				// In any mode other than PAPER, the data is written to a file under Temp in the
				// startup folder. It is written as CSV only in CSV mode. The file is opened on the
				// desktop, and the viewer is skipped.
				if (this.generate_mode != REPORT_GENERATE_MODE.PAPER)
				{
					string path = ReportCommon.WriteReportToFile(this.generate_mode == REPORT_GENERATE_MODE.CSV, ref reportData, System.IO.Path.Combine(Application.StartupPath, "Temp", "RiskIndicatorRpt"), "");
					HiTrack_4_Win_PL.Common.CommonFunctions.OpenOnDesktop(path);
					MainForm.ShowUserWaitUI(false);
					return;
				}
                
				// In paper mode, the dataset is bound to the Crystal report and shown in a new
				// viewer window titled with the current date and time.
				report.SetDataSource(reportData);
				report.Refresh();

				ReportDisplayForm displayForm = new ReportDisplayForm();
				displayForm.SetReportWindowTitle("HI*TRACK 4.6.4 Risk Indicator Report - Generated on " + System.DateTime.Now.ToShortDateString() + " " + System.DateTime.Now.ToShortTimeString());
				displayForm.crystalReportViewer1.ReportSource = report;

				MainForm.ShowUserWaitUI(false);
				displayForm.Show();
			}
			catch(QueryTooComplex)
			{
				MainForm.ShowUserWaitUI(false);
				MessageBox.Show("The criteria you have selected is too complex.\nPlease try simplifying your criteria.");
			}
			catch(Exception ex)
			{
				MainForm.ShowUserWaitUI(false);
				MessageBox.Show("An unexpected error occurred when generating the report.\n\nDetails:\n" + ex.Message);
			}
		}

		private void btnCancel_Click(object sender, System.EventArgs e)
		{
			// Returns to the reports screen without storing settings.
			MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.Reports);
		}

		private void radioBtnAllRiskIndicators_CheckedChanged(object sender, System.EventArgs e)
		{
			// Only the "All" radio button has this handler. The two radio buttons share a panel,
			// so picking either one changes All's Checked state and fires it.
			bool bIncludeSpecific = !this.radioBtnAllRiskIndicators.Checked;

			this.ddlRiskIndicator.Enabled = bIncludeSpecific;

			// Going back to "All" unchecks every indicator, so stale checks do not reach the
			// criteria text.
			if(!bIncludeSpecific)
			{
				for(int i = 0; i < this.ddlRiskIndicator.Items.Count; i++)
					this.ddlRiskIndicator.SetItemChecked(i, false);
			}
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
		/// The clause is built in this order: general, specific and advanced, joined with " AND "
		/// and skipping empty parts. The facility filter is always added. For example, general "A",
		/// specific "" and advanced "B" give "A AND B AND  dbo.vwBabyFullForFacility.facility_id =
		/// '...'". With all three empty, only the facility filter is left.
		/// </summary>
		private string whereClause()
		{
			string returnStr = reportGeneralCondition1.GeneralConditionWhereClause();
			string specificConditionWhereClause = this.SpecificConditionWhereClause();
			if(returnStr == string.Empty)
			{
				returnStr = specificConditionWhereClause;
			}
			else
			{
				if(specificConditionWhereClause != "")
					returnStr += " AND " + specificConditionWhereClause;
			}

			specificConditionWhereClause = reportExtraConditionGrid1.ExtraConditionWhereClause();
			if(returnStr == string.Empty)
			{
				returnStr = specificConditionWhereClause;
			}
			else
			{
				if(specificConditionWhereClause != "")
					returnStr += " AND " + specificConditionWhereClause;
			}

			if( returnStr != "" )
				returnStr += " AND ";

			returnStr += " dbo.vwBabyFullForFacility.facility_id = '" + MainForm.Session.Facility.Id.ToString() + "'";

			// exclude IP babies if needed
			bool retrievedFromDB_CloseDBConnectionFlag = false;
			string strIncludeIPBabiesInRpts = MainForm.Session.Facility.Settings.RequestSettingValue("Include_IP_Babies_in_Reports", MainForm.Session.Facility.Id, MainForm.Session.Facility.Id, Guid.Empty, MainForm.Session.User.Id, ref retrievedFromDB_CloseDBConnectionFlag);
			// Unless the facility setting is exactly "Y", the inpatient exclusion clause is
			// appended as returned, with no separator added here.
			if (strIncludeIPBabiesInRpts != "Y")
				returnStr += HiTrack_4.BusinessLayer.Common.GenerateExcludeIPBabiesWhereClause("dbo.vwBabyFullForFacility", MainForm.Session.Facility.Id);
				
			return returnStr;
		}
		
		private string SpecificConditionWhereClause()
		{
			string retValue = string.Empty;
			// When every item is checked, no filter is built, since that selects the same children
			// as no filter at all.
			if(this.radioBtnIncludeSpecific.Checked == true && ddlRiskIndicator.CheckedItems.Count < ddlRiskIndicator.Items.Count)
			{
				for(int i=0; i<ddlRiskIndicator.Items.Count; i++)
				{
					if(ddlRiskIndicator.GetItemChecked(i))
					{
						if(retValue != string.Empty)
						{
							retValue += " or ";
						}

						// Single quotes in the id are doubled, so the value stays inside the SQL
						// string literal.
						string strIDforSpecRisk = ddlRiskIndicator.Values[i].ToString().Replace("'", "''");

						// "dbo.vwRiskIndicatorForBaby" is built corresponding to a report, hence use of "vwBabyFullForFacility" in the query below
						retValue += "dbo.funcCheckBabySpecRisk(vwBabyFullForFacility.id, '" + strIDforSpecRisk + "') = 'Y'";
					}
				}

				if( retValue != string.Empty)
				{
					// The terms are wrapped in parentheses, so the "or" chain stays grouped when
					// it is joined to other conditions with AND. For example, two checked ids give
					// "(f(id1) = 'Y' or f(id2) = 'Y')".
					retValue = "(" + retValue + ")";
				}
			}
			
			return retValue;
		}

		/// <summary>
		/// Returns a "criteria" table with name and value columns. Its rows are filled by the
		/// general condition, then the specific selection, then an optional inpatient note, and
		/// they describe the chosen filters on the report.
		/// </summary>
		public DataSet criteria ()
		{
			DataSet dsCrit = new DataSet ();
			string ds = "criteria";
			dsCrit.Tables.Add (ds);
			dsCrit.Tables[ds].Columns.Add ("criteriaName",System.Type.GetType("System.String"));
			dsCrit.Tables[ds].Columns.Add ("criteriaValue",System.Type.GetType("System.String"));
			
			reportGeneralCondition1.GeneralConditionCriteria (ref dsCrit);
			SpecificConditionCriteria (dsCrit);
			
			// Display "IP Babies and those in rooming-in are included" text in criteria if applicable
			bool retrievedFromDB_CloseDBConnectionFlag = false;
			string strIncludeIPBabiesInRpts = MainForm.Session.Facility.Settings.RequestSettingValue("Include_IP_Babies_in_Reports", MainForm.Session.Facility.Id, MainForm.Session.Facility.Id, Guid.Empty, MainForm.Session.User.Id, ref retrievedFromDB_CloseDBConnectionFlag);
			// This reads the same facility setting as whereClause, so the note appears exactly
			// when inpatient babies are not excluded.
			if (strIncludeIPBabiesInRpts == "Y")
				ReportCommon.InsertIntoReportCriteria(ref dsCrit, String.Empty, "Babies needing Inpatient screening are included.");

			return dsCrit;
		}

		public void SpecificConditionCriteria (DataSet criteria)
		{
			string ds = "criteria";
			string [] newRow = new String[2];
			
			if(!radioBtnIncludeSpecific.Checked)
			{
				newRow[0] = "Include All children:"; 
				newRow[1] = "Yes"; 
				criteria.Tables[ds].Rows.Add (newRow); 
			}
			else
			{
				newRow[0] = "Only children having at least one risk indicator listed:"; 
				newRow[1] = "Yes"; 
				criteria.Tables[ds].Rows.Add (newRow); 

				newRow = new String[2];
				string strSelectedList = string.Empty;

				// The list uses the display text of each checked item, not its id, joined with ",
				// ".
				for(int i=0; i<ddlRiskIndicator.Items.Count; i++)
				{
					if(ddlRiskIndicator.GetItemChecked(i))
					{
						if(strSelectedList.Trim() != string.Empty)
						{
							strSelectedList += ", ";
						}

						strSelectedList += (string)ddlRiskIndicator.Items[i];
					}
				}

				// If nothing is checked, only the first row is added.
				if(strSelectedList.Trim() != string.Empty)
				{
					newRow[0] = this.radioBtnIncludeSpecific.Text;
					newRow[1] = strSelectedList;
					criteria.Tables[ds].Rows.Add (newRow); 				
				}
			}
		}
		/// <summary>
		/// Returns a one-column "advCriteria" table that the condition grid fills with a
		/// description of each advanced condition.
		/// </summary>
		public DataSet advCriteria()
		{
			DataSet dsCrit = new DataSet ();
			string ds = "advCriteria";
			dsCrit.Tables.Add (ds);
			dsCrit.Tables[ds].Columns.Add ("criteriaDesc",System.Type.GetType("System.String"));
			reportExtraConditionGrid1.ExtraConditionCriteria(dsCrit);

			return dsCrit;
		}

		private void ReportLauncher_Resize(object sender,System.EventArgs e)
		{
			// The width keeps the grid's left margin on both sides, and the height leaves 8 pixels
			// below it. For example, a MainPanel 1000 wide with X = 13 gives a grid 974 wide.
			this.pnlAdvancedCriteriaGrid.Width  = this.MainPanel.Width  - this.pnlAdvancedCriteriaGrid.Location.X*2;
			this.pnlAdvancedCriteriaGrid.Height = this.MainPanel.Height - this.pnlAdvancedCriteriaGrid.Location.Y - 8;
		}

		private void InitializeComponent()
		{
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(ReportLauncherRiskIndicator));
			this.reportExtraConditionGrid1 = new HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraConditionGrid();
			this.pnlGeneralCondition = new System.Windows.Forms.Panel();
			this.btnCancel = new System.Windows.Forms.Button();
			this.btnGenerate = new System.Windows.Forms.Button();
			this.pnlSortOptions = new System.Windows.Forms.Panel();
			this.ddlSortBy = new System.Windows.Forms.ComboBox();
			this.lblSortBy = new System.Windows.Forms.Label();
			this.pnlRiskIndicatorSelection = new System.Windows.Forms.Panel();
			this.ddlRiskIndicator = new HiTrack_4_Win_PL.Controls.DataBoundCheckedListBox();
			this.radioBtnIncludeSpecific = new System.Windows.Forms.RadioButton();
			this.radioBtnAllRiskIndicators = new System.Windows.Forms.RadioButton();
			this.reportGeneralCondition1 = new HiTrack_4_Win_PL.Controls.ReportCondition.ReportGeneralCondition();
			this.pnlAdvancedCriteriaGrid = new System.Windows.Forms.Panel();
			this.pnlAdvancedCriteria = new System.Windows.Forms.Panel();
			this.reportExtraCondition1 = new HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraCondition();
			this.MainPanel.SuspendLayout();
			this.pnlGeneralCondition.SuspendLayout();
			this.pnlSortOptions.SuspendLayout();
			this.pnlRiskIndicatorSelection.SuspendLayout();
			this.pnlAdvancedCriteriaGrid.SuspendLayout();
			this.pnlAdvancedCriteria.SuspendLayout();
			this.SuspendLayout();
			// 
			// MainPanel
			// 
			this.MainPanel.Controls.Add(this.pnlGeneralCondition);
			this.MainPanel.Controls.Add(this.pnlAdvancedCriteria);
			this.MainPanel.Controls.Add(this.pnlAdvancedCriteriaGrid);
			// 
			// reportExtraConditionGrid1
			// 
			this.reportExtraConditionGrid1.Dock = System.Windows.Forms.DockStyle.Fill;
			this.reportExtraConditionGrid1.Location = new System.Drawing.Point(0, 0);
			this.reportExtraConditionGrid1.Name = "reportExtraConditionGrid1";
			this.reportExtraConditionGrid1.Size = new System.Drawing.Size(688, 184);
			this.reportExtraConditionGrid1.TabIndex = 2;
			// 
			// pnlGeneralCondition
			// 
			this.pnlGeneralCondition.Controls.Add(this.btnCancel);
			this.pnlGeneralCondition.Controls.Add(this.btnGenerate);
			this.pnlGeneralCondition.Controls.Add(this.pnlSortOptions);
			this.pnlGeneralCondition.Controls.Add(this.pnlRiskIndicatorSelection);
			this.pnlGeneralCondition.Controls.Add(this.reportGeneralCondition1);
			this.pnlGeneralCondition.Location = new System.Drawing.Point(5, 5);
			this.pnlGeneralCondition.Name = "pnlGeneralCondition";
			this.pnlGeneralCondition.Size = new System.Drawing.Size(738, 419);
			this.pnlGeneralCondition.TabIndex = 4;
			// 
			// btnCancel
			// 
			this.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel;
			this.btnCancel.Location = new System.Drawing.Point(654, 384);
			this.btnCancel.Name = "btnCancel";
			this.btnCancel.Size = new System.Drawing.Size(75, 23);
			this.btnCancel.TabIndex = 7;
			this.btnCancel.Text = "Cancel";
			this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
			// 
			// btnGenerate
			// 
			this.btnGenerate.Location = new System.Drawing.Point(392, 384);
			this.btnGenerate.Name = "btnGenerate";
			this.btnGenerate.Size = new System.Drawing.Size(75, 23);
			this.btnGenerate.TabIndex = 6;
			this.btnGenerate.Text = "Generate";
			this.btnGenerate.Click += new System.EventHandler(this.btnGenerate_Click);
			// 
			// pnlSortOptions
			// 
			this.pnlSortOptions.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.pnlSortOptions.Controls.Add(this.ddlSortBy);
			this.pnlSortOptions.Controls.Add(this.lblSortBy);
			this.pnlSortOptions.Location = new System.Drawing.Point(392, 344);
			this.pnlSortOptions.Name = "pnlSortOptions";
			this.pnlSortOptions.Size = new System.Drawing.Size(337, 32);
			this.pnlSortOptions.TabIndex = 5;
			// 
			// ddlSortBy
			// 
			this.ddlSortBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.ddlSortBy.Location = new System.Drawing.Point(72, 3);
			this.ddlSortBy.Name = "ddlSortBy";
			this.ddlSortBy.Size = new System.Drawing.Size(216, 22);
			this.ddlSortBy.TabIndex = 1;
			// 
			// lblSortBy
			// 
			this.lblSortBy.AutoSize = true;
			this.lblSortBy.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.lblSortBy.ForeColor = System.Drawing.Color.Black;
			this.lblSortBy.Location = new System.Drawing.Point(8, 5);
			this.lblSortBy.Name = "lblSortBy";
			this.lblSortBy.Size = new System.Drawing.Size(58, 16);
			this.lblSortBy.TabIndex = 0;
			this.lblSortBy.Text = "Sort By:";
			// 
			// pnlRiskIndicatorSelection
			// 
			this.pnlRiskIndicatorSelection.AutoScroll = true;
			this.pnlRiskIndicatorSelection.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.pnlRiskIndicatorSelection.Controls.Add(this.ddlRiskIndicator);
			this.pnlRiskIndicatorSelection.Controls.Add(this.radioBtnIncludeSpecific);
			this.pnlRiskIndicatorSelection.Controls.Add(this.radioBtnAllRiskIndicators);
			this.pnlRiskIndicatorSelection.Location = new System.Drawing.Point(392, 8);
			this.pnlRiskIndicatorSelection.Name = "pnlRiskIndicatorSelection";
			this.pnlRiskIndicatorSelection.Size = new System.Drawing.Size(340, 328);
			this.pnlRiskIndicatorSelection.TabIndex = 4;
			// 
			// ddlRiskIndicator
			// 
			this.ddlRiskIndicator.CheckOnClick = true;
			this.ddlRiskIndicator.DataSource = null;
			this.ddlRiskIndicator.Location = new System.Drawing.Point(8, 66);
			this.ddlRiskIndicator.Name = "ddlRiskIndicator";
			this.ddlRiskIndicator.Size = new System.Drawing.Size(322, 244);
			this.ddlRiskIndicator.TabIndex = 2;
			// 
			// radioBtnIncludeSpecific
			// 
			this.radioBtnIncludeSpecific.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.radioBtnIncludeSpecific.ForeColor = System.Drawing.Color.Black;
			this.radioBtnIncludeSpecific.Location = new System.Drawing.Point(9, 32);
			this.radioBtnIncludeSpecific.Name = "radioBtnIncludeSpecific";
			this.radioBtnIncludeSpecific.Size = new System.Drawing.Size(200, 24);
			this.radioBtnIncludeSpecific.TabIndex = 1;
			this.radioBtnIncludeSpecific.Text = "Include Only Children with:";
			// 
			// radioBtnAllRiskIndicators
			// 
			this.radioBtnAllRiskIndicators.Checked = true;
			this.radioBtnAllRiskIndicators.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.radioBtnAllRiskIndicators.ForeColor = System.Drawing.Color.Black;
			this.radioBtnAllRiskIndicators.Location = new System.Drawing.Point(9, 8);
			this.radioBtnAllRiskIndicators.Name = "radioBtnAllRiskIndicators";
			this.radioBtnAllRiskIndicators.Size = new System.Drawing.Size(152, 16);
			this.radioBtnAllRiskIndicators.TabIndex = 0;
			this.radioBtnAllRiskIndicators.TabStop = true;
			this.radioBtnAllRiskIndicators.Text = "Include All Children";
			this.radioBtnAllRiskIndicators.CheckedChanged += new System.EventHandler(this.radioBtnAllRiskIndicators_CheckedChanged);
			// 
			// reportGeneralCondition1
			// 
			this.reportGeneralCondition1.BackColor = System.Drawing.Color.FromArgb(((int)(255)), ((int)(241)), ((int)(225)));
			this.reportGeneralCondition1.BirthFacility = new System.Guid("00000000-0000-0000-0000-000000000000");
			this.reportGeneralCondition1.DateFilterOption = "birth_datetime";
			this.reportGeneralCondition1.EndDateForProcessing = new System.DateTime(2004, 9, 30, 15, 13, 37, 218);
			this.reportGeneralCondition1.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.reportGeneralCondition1.IncludeGroupBy = true;
			this.reportGeneralCondition1.IPScreeningSite = new System.Guid("00000000-0000-0000-0000-000000000000");
			this.reportGeneralCondition1.Location = new System.Drawing.Point(8, 8);
			this.reportGeneralCondition1.Name = "reportGeneralCondition1";
			this.reportGeneralCondition1.Nursery = new System.Guid("00000000-0000-0000-0000-000000000000");
			this.reportGeneralCondition1.Size = new System.Drawing.Size(376, 408);
			this.reportGeneralCondition1.StartDateForProcessing = new System.DateTime(2004, 7, 2, 0, 0, 0, 0);
			this.reportGeneralCondition1.TabIndex = 1;
			this.reportGeneralCondition1.TestTypeFilterOption = "all";
			// 
			// pnlAdvancedCriteriaGrid
			// 
			this.pnlAdvancedCriteriaGrid.Controls.Add(this.reportExtraConditionGrid1);
			this.pnlAdvancedCriteriaGrid.Location = new System.Drawing.Point(13, 427);
			this.pnlAdvancedCriteriaGrid.Name = "pnlAdvancedCriteriaGrid";
			this.pnlAdvancedCriteriaGrid.Size = new System.Drawing.Size(688, 184);
			this.pnlAdvancedCriteriaGrid.TabIndex = 3;
			// 
			// pnlAdvancedCriteria
			// 
			this.pnlAdvancedCriteria.Controls.Add(this.reportExtraCondition1);
			this.pnlAdvancedCriteria.Location = new System.Drawing.Point(0, 0);
			this.pnlAdvancedCriteria.Name = "pnlAdvancedCriteria";
			this.pnlAdvancedCriteria.Size = new System.Drawing.Size(0, 0);
			this.pnlAdvancedCriteria.TabIndex = 4;
			this.pnlAdvancedCriteria.Visible = false;
			// 
			// reportExtraCondition1
			// 
			this.reportExtraCondition1.Dock = System.Windows.Forms.DockStyle.Fill;
			this.reportExtraCondition1.Location = new System.Drawing.Point(0, 0);
			this.reportExtraCondition1.Name = "reportExtraCondition1";
			this.reportExtraCondition1.Size = new System.Drawing.Size(0, 0);
			this.reportExtraCondition1.TabIndex = 0;
			// 
			// ReportLauncherRiskIndicator
			// 
			this.AcceptButton = this.btnGenerate;
			this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
			this.CancelButton = this.btnCancel;
			this.ClientSize = new System.Drawing.Size(1024, 768);
			this.Name = "ReportLauncherRiskIndicator";
			this.MainPanel.ResumeLayout(false);
			this.pnlGeneralCondition.ResumeLayout(false);
			this.pnlSortOptions.ResumeLayout(false);
			this.pnlSortOptions.PerformLayout();
			this.pnlRiskIndicatorSelection.ResumeLayout(false);
			this.pnlAdvancedCriteriaGrid.ResumeLayout(false);
			this.pnlAdvancedCriteria.ResumeLayout(false);
			this.ResumeLayout(false);

		}
	}
}
