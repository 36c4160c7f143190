/*
 * Lets the user choose criteria for the outpatient screening report, then shows it in a Crystal
 * Reports viewer or writes it to a file. The constructor creates the report object and loads its
 * drop-down data set. It binds the sort list, status list and general condition control to that
 * data, then restores saved control settings. A Generate click checks the input and merges the
 * general, status, extra-condition and facility filters into one SQL where clause. It also builds
 * the printable criteria tables and passes everything to winRun, whose data set goes either to a
 * file writer or to the viewer. The basic and advanced criteria panels sit at one location, and
 * showPanelCriteria and showPanelAdvCriteria swap between them.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using System.Data;

using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Common.Reports;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Reports;
using HiTrack_4_Reports.Exceptions;
using HiTrack_4_Reports.Reports;
using CrystalDecisions.CrystalReports.Engine;

namespace HiTrack_4_Win_PL.Forms
{
	/// <summary>
	/// Summary description for ReportLauncher.
	/// </summary>
	public class ReportLauncherOutp : HiTrack_4_Win_PL.Forms.ReportLaucherBaseForm
	{
		#region Fields
		private System.Windows.Forms.Panel panelCriteria;
		private HiTrack_4_Win_PL.Controls.ReportCondition.ReportGeneralCondition reportGeneralCondition1;
		private HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraConditionGrid reportExtraConditionGrid1;
		private System.Windows.Forms.Panel panel1;
		private System.Windows.Forms.RadioButton radioAllStatus;
		private System.Windows.Forms.RadioButton radioOnlyStatus;
		private HiTrack_4_Win_PL.Controls.DataBoundCheckedListBox chkListStatus;
		private System.Windows.Forms.Panel panel2;
		private System.Windows.Forms.Label label2;
		private System.Windows.Forms.ComboBox ddlSortBy;
		private System.Windows.Forms.Button btnReport;
		private System.Windows.Forms.Button btnCancel;
		private System.Windows.Forms.Panel panelAdvCriteria;
		private HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraCondition reportExtraCondition1;
		private HiTrack_4_Reports.OutpatientScreeningReport OutpScrnReport;
		private System.Windows.Forms.Panel panel3;
		/// <summary>
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.IContainer components = null;
		/// <summary>
		/// Set by the first showPanelAdvCriteria call, so the extra-condition control is given the
		/// report only once.
		/// </summary>
		private bool isAdvCriteriaSetUp = false;
		/// <summary>
		/// Drop-down data from getReportDDL. SpecificConditionCriteria reads status labels from it
		/// by list position, so the status list must stay bound to this data in the same row order.
		/// </summary>
		public DataSet DsReprtDDL;
		#endregion
		#region Constructor
		public ReportLauncherOutp() 
		{
			InitializeComponent();
			setStyle();
			setTitle();
			// Stays hidden until showPanelAdvCriteria. It is later moved onto the basic panel's
			// location, so the two panels replace each other in place.
			panelAdvCriteria.Visible = false;
			this.Resize += new EventHandler(ReportLauncher_Resize);
			// The report object must exist before the drop-down data is read, because getReportDDL
			// is called on it.
			OutpScrnReport = new OutpatientScreeningReport(MainForm.Session.DataConnection.ConnectString);
			OutpScrnReport.SetUpCriteria(MainForm.Session.Facility.Id, MainForm.Session.User.Id, MainForm.Session.Facility.FacilityDoctors);
			reportExtraConditionGrid1.SetParentForm (this);
			panelAdvCriteria.Location = panelCriteria.Location;
			// The element list is static and shared across instances. A non-empty list is emptied
			// and set to null, and an empty one is left as it is.
			if (HiTrack_4_Win_PL.Controls.ReportCondition.ReportElement.m_Elements != null)
			{
				if (HiTrack_4_Win_PL.Controls.ReportCondition.ReportElement.m_Elements.Count != 0)
				{
					HiTrack_4_Win_PL.Controls.ReportCondition.ReportElement.m_Elements.Clear();
					HiTrack_4_Win_PL.Controls.ReportCondition.ReportElement.m_Elements = null;
				}
			}
			
		
			DsReprtDDL = OutpScrnReport.getReportDDL();
			ddlSortBy.DataSource = DsReprtDDL.Tables[SortByConstants.TABLE_NAME];
			ddlSortBy.DisplayMember = SortByConstants.DISPLAY_NAME;
			ddlSortBy.ValueMember = SortByConstants.VALUE_NAME;
			// Index 0 is the default. btnReport_Click treats it as no chosen sort and sends an
			// empty sort value with the label Child's Name.
			ddlSortBy.SelectedIndex=0;
			
			CommonFunctions.SetupCheckedListBox(ref chkListStatus, ref DsReprtDDL,"status","label","code");
			reportGeneralCondition1.loadDDLData(ref DsReprtDDL);

			// Control exclusions and whole-control storage are set before LoadSettings restores
			// saved values.
			manager = SettingsManagerFactory.CreateSettingsManager (12, this);
			manager.ExcludeControlWhileStoring (panelAdvCriteria.Name, panelAdvCriteria.Parent.Name);
			manager.StoreControlAsComplete (reportExtraConditionGrid1);
			manager.LoadSettings ();
			// After the settings load, the grid is redrawn in "new" mode with an empty condition.
			reportExtraConditionGrid1.refreshGrid("new",new FilterCondition());
		}
		#endregion
		private void setStyle()
		{
			label2.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);
			radioAllStatus.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);
			radioOnlyStatus.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);
			chkListStatus.Font  = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text); 
			CommonFunctions.ApplyButtonTemplate(ref btnReport);
			CommonFunctions.ApplyButtonTemplate(ref btnCancel);
		}

		private void setTitle()
		{
			MainForm.htNav.TitleHeader = "Outpatient Screening Report Selection Criteria";
			MainForm.htNav.TitleHeaderCount = 0;
		}

		#region Methods
		public override void showPanelCriteria ()
		{
			panelAdvCriteria.Visible = false;
			panelCriteria.Visible = true;
		}

		public override void showPanelAdvCriteria (string mode, FilterCondition condition)
		{
			panelCriteria.Visible = false;
			panelAdvCriteria.Visible = true;
			if (!isAdvCriteriaSetUp)
			{
				// initializeVariables takes a ref IReport, and a ref argument must match that type
				// exactly, so the field is copied into a local of the interface type.
				IReport r = OutpScrnReport;
				reportExtraCondition1.initializeVariables (ref r);
				isAdvCriteriaSetUp = true;
			}
			reportExtraCondition1.setup (mode, condition);
		}

		public override void refreshAdvCriteria (string mode, FilterCondition condition)
		{
			reportExtraConditionGrid1.refreshGrid(mode, condition);
		}
		#endregion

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
		#region Designer generated code
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(ReportLauncherOutp));
			this.panelCriteria = new System.Windows.Forms.Panel();
			this.btnCancel = new System.Windows.Forms.Button();
			this.btnReport = new System.Windows.Forms.Button();
			this.panel2 = new System.Windows.Forms.Panel();
			this.ddlSortBy = new System.Windows.Forms.ComboBox();
			this.label2 = new System.Windows.Forms.Label();
			this.panel1 = new System.Windows.Forms.Panel();
			this.chkListStatus = new HiTrack_4_Win_PL.Controls.DataBoundCheckedListBox();
			this.radioOnlyStatus = new System.Windows.Forms.RadioButton();
			this.radioAllStatus = new System.Windows.Forms.RadioButton();
			this.reportGeneralCondition1 = new HiTrack_4_Win_PL.Controls.ReportCondition.ReportGeneralCondition();
			this.panel3 = new System.Windows.Forms.Panel();
			this.reportExtraConditionGrid1 = new HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraConditionGrid();
			this.panelAdvCriteria = new System.Windows.Forms.Panel();
			this.reportExtraCondition1 = new HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraCondition();
			this.MainPanel.SuspendLayout();
			this.panelCriteria.SuspendLayout();
			this.panel2.SuspendLayout();
			this.panel1.SuspendLayout();
			this.panel3.SuspendLayout();
			this.panelAdvCriteria.SuspendLayout();
			this.SuspendLayout();
			// 
			// MainPanel
			// 
			this.MainPanel.AutoScroll = true;
			this.MainPanel.Controls.Add(this.panelAdvCriteria);
			this.MainPanel.Controls.Add(this.panelCriteria);
			this.MainPanel.Controls.Add(this.panel3);
			this.MainPanel.Size = new System.Drawing.Size(1016, 770);
			// 
			// panelCriteria
			// 
			this.panelCriteria.Controls.Add(this.btnCancel);
			this.panelCriteria.Controls.Add(this.btnReport);
			this.panelCriteria.Controls.Add(this.panel2);
			this.panelCriteria.Controls.Add(this.panel1);
			this.panelCriteria.Controls.Add(this.reportGeneralCondition1);
			this.panelCriteria.Location = new System.Drawing.Point(12, 12);
			this.panelCriteria.Name = "panelCriteria";
			this.panelCriteria.Size = new System.Drawing.Size(818, 419);
			this.panelCriteria.TabIndex = 0;
			// 
			// btnCancel
			// 
			this.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel;
			this.btnCancel.Font = new System.Drawing.Font("Arial", 9.75f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.btnCancel.Location = new System.Drawing.Point(528, 378);
			this.btnCancel.Name = "btnCancel";
			this.btnCancel.Size = new System.Drawing.Size(88, 24);
			this.btnCancel.TabIndex = 5;
			this.btnCancel.Text = "Cancel";
			this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
			// 
			// btnReport
			// 
			this.btnReport.Font = new System.Drawing.Font("Arial", 9.75f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.btnReport.Location = new System.Drawing.Point(384, 378);
			this.btnReport.Name = "btnReport";
			this.btnReport.Size = new System.Drawing.Size(88, 24);
			this.btnReport.TabIndex = 4;
			this.btnReport.Text = "Generate";
			this.btnReport.Click += new System.EventHandler(this.btnReport_Click);
			// 
			// panel2
			// 
			this.panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.panel2.Controls.Add(this.ddlSortBy);
			this.panel2.Controls.Add(this.label2);
			this.panel2.Location = new System.Drawing.Point(382, 296);
			this.panel2.Name = "panel2";
			this.panel2.Size = new System.Drawing.Size(232, 40);
			this.panel2.TabIndex = 3;
			// 
			// ddlSortBy
			// 
			this.ddlSortBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.ddlSortBy.Font = new System.Drawing.Font("Arial", 10F);
			this.ddlSortBy.Location = new System.Drawing.Point(72, 7);
			this.ddlSortBy.Name = "ddlSortBy";
			this.ddlSortBy.Size = new System.Drawing.Size(152, 24);
			this.ddlSortBy.TabIndex = 1;
			// 
			// label2
			// 
			this.label2.AutoSize = true;
			this.label2.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.label2.ForeColor = System.Drawing.Color.Black;
			this.label2.Location = new System.Drawing.Point(8, 11);
			this.label2.Name = "label2";
			this.label2.Size = new System.Drawing.Size(62, 16);
			this.label2.TabIndex = 0;
			this.label2.Text = "Sort By:";
			// 
			// panel1
			// 
			this.panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.panel1.Controls.Add(this.chkListStatus);
			this.panel1.Controls.Add(this.radioOnlyStatus);
			this.panel1.Controls.Add(this.radioAllStatus);
			this.panel1.Location = new System.Drawing.Point(384, 8);
			this.panel1.Name = "panel1";
			this.panel1.Size = new System.Drawing.Size(431, 282);
			this.panel1.TabIndex = 2;
			// 
			// chkListStatus
			// 
			this.chkListStatus.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(241)), ((System.Byte)(225)));
			this.chkListStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.chkListStatus.CheckOnClick = true;
			this.chkListStatus.DataSource = null;
			this.chkListStatus.Enabled = false;
			this.chkListStatus.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.chkListStatus.Location = new System.Drawing.Point(6, 54);
			this.chkListStatus.Name = "chkListStatus";
			this.chkListStatus.Size = new System.Drawing.Size(415, 218);
			this.chkListStatus.TabIndex = 2;
			// 
			// radioOnlyStatus
			// 
			this.radioOnlyStatus.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold);
			this.radioOnlyStatus.ForeColor = System.Drawing.Color.Black;
			this.radioOnlyStatus.Location = new System.Drawing.Point(7, 27);
			this.radioOnlyStatus.Name = "radioOnlyStatus";
			this.radioOnlyStatus.Size = new System.Drawing.Size(128, 24);
			this.radioOnlyStatus.TabIndex = 1;
			this.radioOnlyStatus.Text = "Include only:";
			// 
			// radioAllStatus
			// 
			this.radioAllStatus.Checked = true;
			this.radioAllStatus.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold);
			this.radioAllStatus.ForeColor = System.Drawing.Color.Black;
			this.radioAllStatus.Location = new System.Drawing.Point(7, 3);
			this.radioAllStatus.Name = "radioAllStatus";
			this.radioAllStatus.Size = new System.Drawing.Size(152, 24);
			this.radioAllStatus.TabIndex = 0;
			this.radioAllStatus.TabStop = true;
			this.radioAllStatus.Text = "Include any status";
			this.radioAllStatus.CheckedChanged += new System.EventHandler(this.radioAllStatus_CheckedChanged);
			// 
			// reportGeneralCondition1
			// 
			this.reportGeneralCondition1.BirthFacility = new System.Guid("00000000-0000-0000-0000-000000000000");
			this.reportGeneralCondition1.DateFilterOption = "birth_datetime";
			this.reportGeneralCondition1.EndDateForProcessing = new System.DateTime(2004, 9, 30, 15, 13, 22, 640);
			this.reportGeneralCondition1.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.reportGeneralCondition1.IncludeGroupBy = true;
			this.reportGeneralCondition1.IPScreeningSite = new System.Guid("00000000-0000-0000-0000-000000000000");
			this.reportGeneralCondition1.Location = new System.Drawing.Point(8, 8);
			this.reportGeneralCondition1.Name = "reportGeneralCondition1";
			this.reportGeneralCondition1.Nursery = new System.Guid("00000000-0000-0000-0000-000000000000");
			this.reportGeneralCondition1.Size = new System.Drawing.Size(368, 408);
			this.reportGeneralCondition1.StartDateForProcessing = new System.DateTime(2004, 7, 2, 0, 0, 0, 0);
			this.reportGeneralCondition1.TabIndex = 0;
			this.reportGeneralCondition1.TestTypeFilterOption = "all";
			// 
			// panel3
			// 
			this.panel3.Controls.Add(this.reportExtraConditionGrid1);
			this.panel3.Location = new System.Drawing.Point(20, 434);
			this.panel3.Name = "panel3";
			this.panel3.Size = new System.Drawing.Size(608, 188);
			this.panel3.TabIndex = 6;
			// 
			// reportExtraConditionGrid1
			// 
			this.reportExtraConditionGrid1.Dock = System.Windows.Forms.DockStyle.Fill;
			this.reportExtraConditionGrid1.Location = new System.Drawing.Point(0, 0);
			this.reportExtraConditionGrid1.Name = "reportExtraConditionGrid1";
			this.reportExtraConditionGrid1.Size = new System.Drawing.Size(608, 188);
			this.reportExtraConditionGrid1.TabIndex = 1;
			// 
			// panelAdvCriteria
			// 
			this.panelAdvCriteria.Controls.Add(this.reportExtraCondition1);
			this.panelAdvCriteria.Location = new System.Drawing.Point(889, 42);
			this.panelAdvCriteria.Name = "panelAdvCriteria";
			this.panelAdvCriteria.Size = new System.Drawing.Size(680, 560);
			this.panelAdvCriteria.TabIndex = 1;
			// 
			// reportExtraCondition1
			// 
			this.reportExtraCondition1.Location = new System.Drawing.Point(0, 0);
			this.reportExtraCondition1.Name = "reportExtraCondition1";
			this.reportExtraCondition1.Size = new System.Drawing.Size(672, 592);
			this.reportExtraCondition1.TabIndex = 0;
			// 
			// ReportLauncherOutp
			// 
			this.AcceptButton = this.btnReport;
			this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
			this.CancelButton = this.btnCancel;
			this.ClientSize = new System.Drawing.Size(1036, 780);
			this.Name = "ReportLauncherOutp";
			this.MainPanel.ResumeLayout(false);
			this.panelCriteria.ResumeLayout(false);
			this.panel2.ResumeLayout(false);
			this.panel2.PerformLayout();
			this.panel1.ResumeLayout(false);
			this.panel3.ResumeLayout(false);
			this.panelAdvCriteria.ResumeLayout(false);
			this.ResumeLayout(false);

		}
		#endregion

		#region Event Handlers
		private void btnReport_Click(object sender, System.EventArgs e)
		{
			//begin exception code handler
			try
			{
				// With "Include only" chosen, at least one status must be ticked or the report is
				// not run.
				if(radioOnlyStatus.Checked && chkListStatus.CheckedItems.Count ==0)
				{
					MessageBox.Show("You must select at least one status criteria checkbox!","HI*TRACK");
					return;
				}
				// IsOKToGenerateReport on the general condition control decides whether the input
				// is usable. On false this handler returns without a message of its own.
				bool validateDates = reportGeneralCondition1.IsOKToGenerateReport();
				if(validateDates==false)
				{
					return;
				}
				
				// Settings are stored in memory only after the checks pass.
				mode = SAVE_SETTINGS_MODE.SAVE;
				manager.StoreSettingsInMemory ();

				DataSet returnReportData;
			
				string strSortByValue = "";
				string strSortByName  = "";
				MainForm.ShowUserWaitUI(true);
				// Index 0 sends an empty sort value and the fixed label Child's Name. Any other
				// index sends the bound value and the shown text, and the cast expects the value
				// column to hold strings.
				if (ddlSortBy.SelectedIndex!=0)	
				{											
					strSortByValue = (string) ddlSortBy.SelectedValue;
					strSortByName  =  ddlSortBy.Text;
				}
				else
					strSortByName = "Child's Name";
			 
				OutpScreening OScrn = new OutpScreening();
				
				//Include General Info in Footer?
				string contactInfo = reportGeneralCondition1.getContactInfo();
				((TextObject) OScrn.Section1.ReportObjects["HTVersionInfo"]).Text = "HI*TRACK Version 4.6.4";

				// When the method description option is on, the explanation section is filled
				// before the run. The same flag is also passed to winRun.
				if(reportGeneralCondition1.getMethodDesc())
				{
					Section explanationSection;
					explanationSection=OScrn.ExplanationSection;
					OutpScrnReport.SetExplanationText(ref explanationSection);
				}
			
				// The where clause, criteria table and advanced criteria table are built from the
				// current control state. winRun then returns the data used by both output paths.
				returnReportData = OutpScrnReport.winRun(whereClause(), contactInfo,reportGeneralCondition1.getMethodDesc(), strSortByValue, MainForm.Session.Facility.Name, strSortByName, criteria(), advCriteria());
			
				// An empty result hides the wait UI and stops with a message, so nothing is
				// written or shown.
				if (OutpScrnReport.ResultsPresentInReportData==false)
				{
					MainForm.ShowUserWaitUI(false);
					MessageBox.Show("No data retrieved with the current search criteria. Please try changing your criteria.\n\nThis report lists infants known to the current Facility or Facility Group with Outpatient screening results.","HI*TRACK");
					return;
				}
			
				// Any mode other than PAPER writes the data to a file under Temp\Outpatient beside
				// the program, in CSV form when the mode is CSV. The file is then opened and the
				// handler returns.
				if (generate_mode != REPORT_GENERATE_MODE.PAPER)
				{
					string strFile = ReportCommon.WriteReportToFile(generate_mode == REPORT_GENERATE_MODE.CSV, ref returnReportData, System.IO.Path.Combine(System.Windows.Forms.Application.StartupPath, "Temp", "Outpatient"), "");
					CommonFunctions.OpenOnDesktop(strFile);
					MainForm.ShowUserWaitUI(false);
					return;
				}
					
				// Paper mode binds the returned data to the Crystal report and shows it in a new
				// viewer window.
				OScrn.SetDataSource(returnReportData);
				OScrn.Refresh();
	
				// Section6 is shown only when contactInfo is exactly "Y".
				if(contactInfo=="Y")	
					OScrn.Section6.SectionFormat.EnableSuppress	= false;
				else
					OScrn.Section6.SectionFormat.EnableSuppress	= true;
	
				ReportDisplayForm visibleform = new ReportDisplayForm();		
				visibleform.SetReportWindowTitle("HI*TRACK 4.6.4 Outpatient Screening Report - Generated on "+DateTime.Now.ToShortDateString() + " " +DateTime.Now.ToShortTimeString());		

				visibleform.crystalReportViewer1.ReportSource	= OScrn;
				MainForm.ShowUserWaitUI(false);
				visibleform.Show();
			}
			catch( QueryTooComplex )
			{
				// Both catch blocks hide the wait UI shown earlier before reporting the error.
				MainForm.ShowUserWaitUI(false);
				MessageBox.Show("The criteria you have selected is too complex.\nPlease try simplifying your criteria.");
			}
			catch( Exception ex )
			{
				MainForm.ShowUserWaitUI(false);
				MessageBox.Show("An unexpected error occurred when generating the report.\n\nDetails:\n" + ex.Message );
			}
		}

		private void btnCancel_Click(object sender, System.EventArgs e)
		{
			MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.Reports);
		}
		#region Condition Where Clause Generation
		public string SpecificConditionWhereClause()
		{
			//Constructs where clause string with status criteria  
			//criteria
			
			string whereClause = "";
			// A filter is added only when "Include only" is chosen and not every status is ticked.
			// Ticking all matches any status, so an empty string is returned. Example: 3 of 5
			// ticked gives the subquery on baby_classification with the list's clause on
			// classf_code.
			if(radioOnlyStatus.Checked && chkListStatus.CheckedItems.Count < chkListStatus.Items.Count)
			{
				whereClause += "vwBabyFullForFacility.id in (select baby_id from baby_classification where ";
				whereClause += chkListStatus.GenerateWhereClause("classf_code") + ")";
			}
			return whereClause;
		}
		
		public void SpecificConditionCriteria(ref DataSet ds)
		{
			string criteriaTemp="";
			if (radioOnlyStatus.Checked)
			{
				for(int i=0;i<chkListStatus.Items.Count;i++)
				{
					if( chkListStatus.GetItemChecked(i))
					{
						// The separator goes only before the second and later labels, so ticks on
						// A and B give "A, B".
						if(criteriaTemp!="") 
							criteriaTemp +=", ";
						// The label is read by position i from the status table, which assumes the
						// list items follow that table's row order.
						criteriaTemp = criteriaTemp + DsReprtDDL.Tables["status"].Rows[i]["label"];
					}
				}
				
			}
			// The row name is the radio text minus its last character, so "Include only:" becomes
			// "Include only". No row is added when any status is chosen or nothing is ticked.
			if(criteriaTemp!="")
				reportGeneralCondition1.insertIntoReportCriteria(ref ds,radioOnlyStatus.Text.Substring(0, radioOnlyStatus.Text.Length -1  ), criteriaTemp );
		}
		
		private string whereClause()
		{
			string retVal = reportGeneralCondition1.GeneralConditionWhereClause();
			string tmpStr = SpecificConditionWhereClause();
			// Parts are joined with AND in this order: general, status, then extra conditions, and
			// empty parts are skipped. Example: general "X" and empty status give "X"; extra "Y"
			// then gives "X AND Y".
			if(retVal=="") 
				retVal = tmpStr;
			else
			{
				if(tmpStr!="")
					retVal = retVal + " AND " + tmpStr;
			}
			tmpStr  = reportExtraConditionGrid1.ExtraConditionWhereClause();
			if(retVal=="")
				retVal = tmpStr;
			else
			{
				if(tmpStr!="")
					retVal =retVal+ " AND " + tmpStr;
			}

			//Filter by User Facility ID
			if (retVal != "")
			{
				// The facility filter is appended in every case, so the result is never empty. AND
				// is added only when earlier parts exist.
				retVal = retVal + " AND ";
			}
			// Note if the view name is changed from vwBaby to vwBabyFullForFacility,
			// please go to reportExtra condition to change too.
		
			retVal = retVal + "dbo.vwBabyFullForFacility.facility_id = '" 
				+ MainForm.Session.Facility.Id.ToString() + "'";

			bool curUserSettingFound = false;

			// Unless the Include_IP_Babies_in_Reports setting is exactly "Y", the business layer's
			// exclusion clause is appended with no separator added here.
			string theShow_IP_Baby_option = MainForm.Session.Facility.Settings.RequestSettingValue("Include_IP_Babies_in_Reports", MainForm.Session.Facility.Id ,MainForm.Session.Facility.Id, Guid.Empty, MainForm.Session.User.Id, ref curUserSettingFound);
			if(theShow_IP_Baby_option != "Y")
			{
				retVal = retVal +  HiTrack_4.BusinessLayer
					.Common.GenerateExcludeIPBabiesWhereClause("dbo.vwBabyFullForFacility", MainForm.Session.Facility.Id);
			
			}

			return retVal;
		}
		#endregion

		#region Get Report Criteria
		public DataSet criteria()
		{	//Establish datatable for criteria selected
	
			// Create Table
			DataSet ds = new DataSet();
			string tblName= reportCriteria.tblName;
			// The table has criteriaName and criteriaValue string columns. General rows are added
			// first, then the status row, then the inpatient note.
			ds.Tables.Add(tblName);
			// Add columns to the Table.
			ds.Tables[tblName].Columns.Add(reportCriteria.firstColumnName, System.Type.GetType("System.String"));
			ds.Tables[tblName].Columns.Add(reportCriteria.SecondColumnName, System.Type.GetType("System.String"));
			//Populate table
			reportGeneralCondition1.GeneralConditionCriteria(ref ds);
			SpecificConditionCriteria(ref ds);
			//Determine if report will show IP Babies
			bool curUserSettingFound = false;

			string theShow_IP_Baby_option = MainForm.Session.Facility.Settings.RequestSettingValue("Include_IP_Babies_in_Reports", MainForm.Session.Facility.Id ,MainForm.Session.Facility.Id, Guid.Empty, MainForm.Session.User.Id, ref curUserSettingFound);
			// The same setting drives whereClause, so this note appears only when inpatient babies
			// are not filtered out.
			if(theShow_IP_Baby_option == "Y")
				ReportCommon.InsertIntoReportCriteria(ref ds, string.Empty, "Babies needing Inpatient screening are included.");
			return ds;
		}
		#endregion

		#region Get Advanced Report Criteria
		public DataSet advCriteria()
		{
			// Create Table
			DataSet ds = new DataSet();
			string tblName= reportAdvCriteria.tblName;
			// Single-column table that the grid fills with its extra-condition descriptions.
			ds.Tables.Add(tblName);
			// Add columns to the Table.
			ds.Tables[tblName].Columns.Add(reportAdvCriteria.firstColumnName, System.Type.GetType("System.String"));
			//Populate table
			reportExtraConditionGrid1.ExtraConditionCriteria(ds);
			return ds;
		}
		#endregion

		#region Radio Button CheckChanged Event
		private void radioAllStatus_CheckedChanged(object sender, System.EventArgs e)
		{
			// Choosing any status disables the list and unticks every item, so the list starts
			// blank if "Include only" is chosen again.
			if(radioAllStatus.Checked)
			{
				chkListStatus.Enabled = false;
				//this code to de-select all the items in the checklist when the option is any status
				for (int n=0; n < chkListStatus.Items.Count; n++)
					chkListStatus.SetItemChecked (n, false);				
			}
			else
				chkListStatus.Enabled = true;
		}
		#endregion

		#endregion
		//to make the size of window follow the device resolution
		private void ReportLauncher_Resize(object sender, EventArgs e)
		{
			// panel3 keeps equal left and right margins from its X offset and ends 8 pixels above
			// the bottom. Example: a 1016x770 MainPanel with panel3 at (20,434) gives 976x328.
			panel3.Width = MainPanel.Width - panel3.Location.X *2;
			panel3.Height = MainPanel.Height - panel3.Location.Y - 8;
		}
	}
}
