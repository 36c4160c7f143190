/*
 * Collects the selection criteria for the Needing Evaluation report, turns them into SQL
 * where-clause fragments, and passes them with two display-only criteria datasets to
 * NeedDxReport.winRun. The constructor builds the shared NeedDxReport, fills the drop-downs from
 * its getReportDDL dataset, then registers and loads the saved settings. The two criteria panels
 * share one spot on screen and are swapped by showPanelCriteria and showPanelAdvCriteria. On
 * Generate, non-paper modes write the returned data to a file and open it. Paper mode binds the
 * data to the Crystal report NeedDx, sets which sections are suppressed, and shows it in a
 * ReportDisplayForm.
 */
using System;
using System.Windows.Forms;
using System.Drawing;
using System.Data;
using CrystalDecisions.CrystalReports.Engine;
using HiTrack_4_Reports;
using HiTrack_4;
using Microsoft.VisualBasic;
using System.Diagnostics;
using HiTrack_4_Reports.Reports;
using System.Data.SqlClient;

using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Controls.ReportCondition;
using HiTrack_4.BusinessLayer.Exceptions;

namespace HiTrack_4_Win_PL.Forms
{
  public class ReportLauncherNeedDx : ReportLaucherBaseForm
  {
    #region variable definition
    private Panel panelCriteria;
    private HiTrack_4_Win_PL.Controls.ReportCondition.ReportGeneralCondition reportGeneralCondition1;
    private HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraConditionGrid reportExtraConditionGrid1;
    private Panel panel2;
    private Label label2;
    private ComboBox ddlSortBy;
    private Button btnReport;
    private Button btnCancel;
    private Panel panelAdvCriteria;
    private HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraCondition reportExtraCondition1;
    /// <summary>
    /// Business object shared by every where-clause builder, criteria description and winRun call.
    /// It is created once in the constructor and must exist before getReportDDL is read.
    /// </summary>
    private NeedDxReport NeedDxReport;
    private Panel panel3;
    private Panel pnlInlcudeChildrenSelections;
    private HiTrack_4_Win_PL.Controls.DataBoundCheckedListBox ddlListSelections;
    private RadioButton radioBtnOnlyChildrenWith;
    private RadioButton radioBtnAllChildren;
    private Panel panel4;
    private Panel panel1;
    private RadioButton opConfDate;
    private RadioButton opTargetDate;
    private Label lblExp;
    private HiTrack_4_Win_PL.Controls.HTCalendar dteActionTo;
    private Label label3;
    private Label label1;
    private HiTrack_4_Win_PL.Controls.HTCalendar dteActionFrom;
    private Label label4;
    private RadioButton rbIncludeNotesNo;
    private RadioButton rbIncludeNotesYes;
    private HiTrack_4_Win_PL.Controls.PersonOrganizationFinderCtl personOrganizationFinderCtl1;
    private Panel panel5;
    /// <summary>
    /// Lookup dataset from NeedDxReport.getReportDDL. This form reads its "sortBy" and
    /// "Action_Type" tables and hands the dataset by ref to the general condition control.
    /// </summary>
    public DataSet dsReportDDL;
    private System.ComponentModel.IContainer components = null;
    /// <summary>
    /// Guards reportExtraCondition1.initializeVariables so it runs at most once. The constructor
    /// already sets it, so the lazy branch in showPanelAdvCriteria only runs if that constructor
    /// step is skipped.
    /// </summary>
    private bool isAdvCriteriaSetUp = false;

    #endregion

    #region Default constructor
    public ReportLauncherNeedDx()
    {
      // This call is required by the Windows Form Designer.
      InitializeComponent();
      
      this.setStyle();
      this.setTitle();

      // Wired after InitializeComponent, so the designer's Checked = true does not raise it at
      // startup; the next lines set the initial disabled state by hand.
      this.radioBtnAllChildren.CheckedChanged += new EventHandler(this.radioBtnAllChildren_CheckedChanged);

      this.panelAdvCriteria.Visible = false;
      this.ddlListSelections.Enabled = false;

      this.Resize += new EventHandler(this.ReportLauncher_Resize);
     
      NeedDxReport = new NeedDxReport(MainForm.Session.DataConnection.ConnectString);

      // SetUpCriteria is called before getReportDDL below, with the session's facility, user and
      // facility doctors.
      NeedDxReport.SetUpCriteria(MainForm.Session.Facility.Id, MainForm.Session.User.Id, MainForm.Session.Facility.FacilityDoctors);

    
      this.reportExtraConditionGrid1.SetParentForm(this);
   
      // Moves the advanced panel from its designer position off to the right onto the criteria
      // area, so the two panels overlay each other and only visibility decides which one shows.
      this.panelAdvCriteria.Location = new Point(24, 24);
      // Clears the static ReportElement.m_Elements collection and sets it to null, but only when
      // it exists and is non-empty.
      if (ReportElement.m_Elements != null)
        if (ReportElement.m_Elements.Count != 0)
        {
          ReportElement.m_Elements.Clear();
          ReportElement.m_Elements = null;
        }
      dsReportDDL = NeedDxReport.getReportDDL();
      BindDDLToListSelections(dsReportDDL);
      ddlSortBy.DataSource = dsReportDDL.Tables["sortBy"];
      ddlSortBy.DisplayMember = "name";
      ddlSortBy.ValueMember = "value";
      // Index 0 is the default sort; btnReport_Click treats index 0 as "Child's Name" with an
      // empty sorting column. Setting index 0 needs the sortBy table to hold at least one row.
      ddlSortBy.SelectedIndex = 0;
      this.reportGeneralCondition1.loadDDLData(ref dsReportDDL);
      reportGeneralCondition1.setTestTypeDisabled();

      // A local of type IReport is needed because a ref argument must match the parameter type
      // exactly, and the field is declared as NeedDxReport.
      IReport report = this.NeedDxReport;
      this.reportExtraCondition1.initializeVariables(ref report);

      isAdvCriteriaSetUp = true;

      // Save settings stuff
      manager = HiTrack_4_Win_PL.Common.SettingsManagerFactory.CreateSettingsManager(16, this); 
      // The advanced panel is excluded and the grid is stored as a whole before LoadSettings runs,
      // so loading follows those registrations.
      manager.ExcludeControlWhileStoring(panelAdvCriteria.Name, panelAdvCriteria.Parent.Name);
      manager.StoreControlAsComplete(reportExtraConditionGrid1);
      manager.LoadSettings();

   
      // Refreshes the condition grid in "new" mode with an empty FilterCondition once the saved
      // settings have been loaded.
      this.reportExtraConditionGrid1.refreshGrid("new", new FilterCondition());
      
    }
    #endregion

    #region Style Setting
    private void setStyle()
    {
      label2.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);
      // Both buttons get the shared button template; ref is needed because the helper takes the
      // field by reference.
      CommonFunctions.ApplyButtonTemplate(ref this.btnReport);  CommonFunctions.ApplyButtonTemplate(ref this.btnCancel);
      
      this.personOrganizationFinderCtl1.SetupUI("ReportLauncherNeedDx");
    }
    private void setTitle()
    {
      // Sets the navigator's header text and resets its count to zero while this form is current.
      MainForm.htNav.TitleHeader = "Needing Evaluation Report Selection Criteria";
      MainForm.htNav.TitleHeaderCount = 0; ;
    }
    #endregion

    #region showPanelCriteria()
    public override void showPanelCriteria()
    {
      panelAdvCriteria.Visible = false;
      panelCriteria.Visible = true;
    }
    #endregion 

    #region showPanelAdvCriteria(string mode)
    /// <summary>
    /// Shows the advanced editor in place of the main criteria, initializing it once if needed,
    /// then hands it the mode and condition to edit.
    /// </summary>
    public override void showPanelAdvCriteria(string mode, FilterCondition condition)
    {
      panelCriteria.Visible = false;
      panelAdvCriteria.Visible = true;

      if ( !isAdvCriteriaSetUp )
      {
        IReport report = this.NeedDxReport;
        this.reportExtraCondition1.initializeVariables(ref report);
        isAdvCriteriaSetUp = true;
      }
      this.reportExtraCondition1.setup(mode, condition);
    }
    #endregion

    #region refreshAdvCriteria(string mode)
    /// <summary>
    /// Passes the mode and condition from the advanced editor to the summary grid, which updates
    /// the extra conditions that whereClause and advCriteria later read.
    /// </summary>
    public override void refreshAdvCriteria(string mode, FilterCondition condition)
    {
      this.reportExtraConditionGrid1.refreshGrid(mode,condition);
    }
    #endregion

    #region BindDDLToListSelections(DataSet resources) 

    /// <summary>
    /// If there is no data in the database, we don't give the user a chance to check any action(s).
    /// </summary>
    /// <param name="resources"></param>
    private void BindDDLToListSelections(DataSet resources)
    {
      // With no action types, only "Include All Children" stays usable. Otherwise the list shows
      // "description" and uses "code" as the value for checked items.
      if (resources.Tables["Action_Type"].Rows.Count == 0)
      {
        radioBtnOnlyChildrenWith.Enabled = false;
        ddlListSelections.Enabled = false;
      }
      else
      {
        HiTrack_4_Win_PL.Common.CommonFunctions.SetupCheckedListBox(ref this.ddlListSelections , ref resources, "Action_Type", "description", "code");
      }
    }

    #endregion


    #region Component Designer generated code

    /// <summary>
    /// Clean up any resources being used.
    /// </summary>
    /// <param name="disposing"></param>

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
    ///   Required method for Designer support - do not modify
    ///   the contents of this method with the code editor.
    /// </summary>

    private CheckBox cbkDefaultCriteria;
    private void InitializeComponent()
    {
        System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(ReportLauncherNeedDx));
        this.panelCriteria = new System.Windows.Forms.Panel();
        this.panel5 = new System.Windows.Forms.Panel();
        this.personOrganizationFinderCtl1 = new HiTrack_4_Win_PL.Controls.PersonOrganizationFinderCtl();
        this.panel4 = new System.Windows.Forms.Panel();
        this.rbIncludeNotesNo = new System.Windows.Forms.RadioButton();
        this.rbIncludeNotesYes = new System.Windows.Forms.RadioButton();
        this.lblExp = new System.Windows.Forms.Label();
        this.panel2 = new System.Windows.Forms.Panel();
        this.ddlSortBy = new System.Windows.Forms.ComboBox();
        this.label2 = new System.Windows.Forms.Label();
        this.reportGeneralCondition1 = new HiTrack_4_Win_PL.Controls.ReportCondition.ReportGeneralCondition();
        this.pnlInlcudeChildrenSelections = new System.Windows.Forms.Panel();
        this.ddlListSelections = new HiTrack_4_Win_PL.Controls.DataBoundCheckedListBox();
        this.radioBtnOnlyChildrenWith = new System.Windows.Forms.RadioButton();
        this.radioBtnAllChildren = new System.Windows.Forms.RadioButton();
        this.panel1 = new System.Windows.Forms.Panel();
        this.dteActionTo = new HiTrack_4_Win_PL.Controls.HTCalendar();
        this.label4 = new System.Windows.Forms.Label();
        this.label3 = new System.Windows.Forms.Label();
        this.label1 = new System.Windows.Forms.Label();
        this.dteActionFrom = new HiTrack_4_Win_PL.Controls.HTCalendar();
        this.opConfDate = new System.Windows.Forms.RadioButton();
        this.opTargetDate = new System.Windows.Forms.RadioButton();
        this.btnCancel = new System.Windows.Forms.Button();
        this.btnReport = new System.Windows.Forms.Button();
        this.panel3 = new System.Windows.Forms.Panel();
        this.reportExtraConditionGrid1 = new HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraConditionGrid();
        this.panelAdvCriteria = new System.Windows.Forms.Panel();
        this.reportExtraCondition1 = new HiTrack_4_Win_PL.Controls.ReportCondition.ReportExtraCondition();
        this.cbkDefaultCriteria = new System.Windows.Forms.CheckBox();
        this.MainPanel.SuspendLayout();
        this.panelCriteria.SuspendLayout();
        this.panel5.SuspendLayout();
        this.panel4.SuspendLayout();
        this.panel2.SuspendLayout();
        this.pnlInlcudeChildrenSelections.SuspendLayout();
        this.panel1.SuspendLayout();
        this.panel3.SuspendLayout();
        this.panelAdvCriteria.SuspendLayout();
        this.SuspendLayout();
        // 
        // MainPanel
        // 
        this.MainPanel.AutoScroll = true;
        this.MainPanel.Controls.Add(this.btnCancel);
        this.MainPanel.Controls.Add(this.panelAdvCriteria);
        this.MainPanel.Controls.Add(this.btnReport);
        this.MainPanel.Controls.Add(this.panelCriteria);
        this.MainPanel.Controls.Add(this.panel3);
        this.MainPanel.Size = new System.Drawing.Size(1016, 770);
        // 
        // panelCriteria
        // 
        this.panelCriteria.Controls.Add(this.cbkDefaultCriteria);
        this.panelCriteria.Controls.Add(this.panel5);
        this.panelCriteria.Controls.Add(this.panel4);
        this.panelCriteria.Controls.Add(this.panel2);
        this.panelCriteria.Controls.Add(this.reportGeneralCondition1);
        this.panelCriteria.Controls.Add(this.pnlInlcudeChildrenSelections);
        this.panelCriteria.Controls.Add(this.panel1);
        this.panelCriteria.Location = new System.Drawing.Point(9, 9);
        this.panelCriteria.Name = "panelCriteria";
        this.panelCriteria.Size = new System.Drawing.Size(696, 492);
        this.panelCriteria.TabIndex = 0;
        // 
        // panel5
        // 
        this.panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
        this.panel5.Controls.Add(this.personOrganizationFinderCtl1);
        this.panel5.Location = new System.Drawing.Point(8, 418);
        this.panel5.Name = "panel5";
        this.panel5.Size = new System.Drawing.Size(520, 66);
        this.panel5.TabIndex = 8;
        // 
        // personOrganizationFinderCtl1
        // 
        this.personOrganizationFinderCtl1.findPerson = null;
        this.personOrganizationFinderCtl1.Location = new System.Drawing.Point(-2, -2);
        this.personOrganizationFinderCtl1.Name = "personOrganizationFinderCtl1";
        this.personOrganizationFinderCtl1.Size = new System.Drawing.Size(473, 113);
        this.personOrganizationFinderCtl1.StrForPopUp = null;
        this.personOrganizationFinderCtl1.TabIndex = 7;
        // 
        // panel4
        // 
        this.panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
        this.panel4.Controls.Add(this.rbIncludeNotesNo);
        this.panel4.Controls.Add(this.rbIncludeNotesYes);
        this.panel4.Controls.Add(this.lblExp);
        this.panel4.Location = new System.Drawing.Point(384, 309);
        this.panel4.Name = "panel4";
        this.panel4.Size = new System.Drawing.Size(302, 27);
        this.panel4.TabIndex = 7;
        // 
        // rbIncludeNotesNo
        // 
        this.rbIncludeNotesNo.AutoSize = true;
        this.rbIncludeNotesNo.Checked = true;
        this.rbIncludeNotesNo.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
        this.rbIncludeNotesNo.ForeColor = System.Drawing.Color.Black;
        this.rbIncludeNotesNo.Location = new System.Drawing.Point(194, 2);
        this.rbIncludeNotesNo.Name = "rbIncludeNotesNo";
        this.rbIncludeNotesNo.Size = new System.Drawing.Size(43, 20);
        this.rbIncludeNotesNo.TabIndex = 4;
        this.rbIncludeNotesNo.TabStop = true;
        this.rbIncludeNotesNo.Text = "No";
        // 
        // rbIncludeNotesYes
        // 
        this.rbIncludeNotesYes.AutoSize = true;
        this.rbIncludeNotesYes.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
        this.rbIncludeNotesYes.ForeColor = System.Drawing.Color.Black;
        this.rbIncludeNotesYes.Location = new System.Drawing.Point(119, 2);
        this.rbIncludeNotesYes.Name = "rbIncludeNotesYes";
        this.rbIncludeNotesYes.Size = new System.Drawing.Size(47, 20);
        this.rbIncludeNotesYes.TabIndex = 3;
        this.rbIncludeNotesYes.Text = "Yes";
        // 
        // lblExp
        // 
        this.lblExp.AutoSize = true;
        this.lblExp.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
        this.lblExp.ForeColor = System.Drawing.Color.Black;
        this.lblExp.Location = new System.Drawing.Point(3, 4);
        this.lblExp.Name = "lblExp";
        this.lblExp.Size = new System.Drawing.Size(108, 16);
        this.lblExp.TabIndex = 0;
        this.lblExp.Text = "Include notes:";
        // 
        // panel2
        // 
        this.panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
        this.panel2.Controls.Add(this.ddlSortBy);
        this.panel2.Controls.Add(this.label2);
        this.panel2.Location = new System.Drawing.Point(384, 344);
        this.panel2.Name = "panel2";
        this.panel2.Size = new System.Drawing.Size(302, 65);
        this.panel2.TabIndex = 3;
        // 
        // ddlSortBy
        // 
        this.ddlSortBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
        this.ddlSortBy.Font = new System.Drawing.Font("Arial", 10F);
        this.ddlSortBy.Location = new System.Drawing.Point(66, 21);
        this.ddlSortBy.Name = "ddlSortBy";
        this.ddlSortBy.Size = new System.Drawing.Size(224, 24);
        this.ddlSortBy.TabIndex = 1;
        // 
        // label2
        // 
        this.label2.AutoSize = true;
        this.label2.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
        this.label2.ForeColor = System.Drawing.Color.Black;
        this.label2.Location = new System.Drawing.Point(4, 24);
        this.label2.Name = "label2";
        this.label2.Size = new System.Drawing.Size(62, 16);
        this.label2.TabIndex = 0;
        this.label2.Text = "Sort By:";
        // 
        // reportGeneralCondition1
        // 
        this.reportGeneralCondition1.BirthFacility = new System.Guid("00000000-0000-0000-0000-000000000000");
        this.reportGeneralCondition1.DateFilterOption = "birth_datetime";
        this.reportGeneralCondition1.EndDateForProcessing = new System.DateTime(2004, 9, 30, 15, 13, 13, 531);
        this.reportGeneralCondition1.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
        this.reportGeneralCondition1.IncludeGroupBy = true;
        this.reportGeneralCondition1.IPScreeningSite = new System.Guid("00000000-0000-0000-0000-000000000000");
        this.reportGeneralCondition1.Location = new System.Drawing.Point(8, 8);
        this.reportGeneralCondition1.Name = "reportGeneralCondition1";
        this.reportGeneralCondition1.Nursery = new System.Guid("00000000-0000-0000-0000-000000000000");
        this.reportGeneralCondition1.Size = new System.Drawing.Size(368, 404);
        this.reportGeneralCondition1.StartDateForProcessing = new System.DateTime(2004, 7, 2, 0, 0, 0, 0);
        this.reportGeneralCondition1.TabIndex = 0;
        this.reportGeneralCondition1.TestTypeFilterOption = "all";
        // 
        // pnlInlcudeChildrenSelections
        // 
        this.pnlInlcudeChildrenSelections.AutoScroll = true;
        this.pnlInlcudeChildrenSelections.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
        this.pnlInlcudeChildrenSelections.Controls.Add(this.ddlListSelections);
        this.pnlInlcudeChildrenSelections.Controls.Add(this.radioBtnOnlyChildrenWith);
        this.pnlInlcudeChildrenSelections.Controls.Add(this.radioBtnAllChildren);
        this.pnlInlcudeChildrenSelections.Location = new System.Drawing.Point(382, 112);
        this.pnlInlcudeChildrenSelections.Name = "pnlInlcudeChildrenSelections";
        this.pnlInlcudeChildrenSelections.Size = new System.Drawing.Size(304, 191);
        this.pnlInlcudeChildrenSelections.TabIndex = 5;
        // 
        // ddlListSelections
        // 
        this.ddlListSelections.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(241)), ((System.Byte)(225)));
        this.ddlListSelections.CheckOnClick = true;
        this.ddlListSelections.DataSource = null;
        this.ddlListSelections.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
        this.ddlListSelections.Location = new System.Drawing.Point(6, 55);
        this.ddlListSelections.Name = "ddlListSelections";
        this.ddlListSelections.Size = new System.Drawing.Size(280, 123);
        this.ddlListSelections.TabIndex = 2;
        // 
        // radioBtnOnlyChildrenWith
        // 
        this.radioBtnOnlyChildrenWith.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
        this.radioBtnOnlyChildrenWith.ForeColor = System.Drawing.Color.Black;
        this.radioBtnOnlyChildrenWith.Location = new System.Drawing.Point(7, 31);
        this.radioBtnOnlyChildrenWith.Name = "radioBtnOnlyChildrenWith";
        this.radioBtnOnlyChildrenWith.Size = new System.Drawing.Size(200, 24);
        this.radioBtnOnlyChildrenWith.TabIndex = 1;
        this.radioBtnOnlyChildrenWith.Text = "Include Only Children with:";
        // 
        // radioBtnAllChildren
        // 
        this.radioBtnAllChildren.AutoSize = true;
        this.radioBtnAllChildren.Checked = true;
        this.radioBtnAllChildren.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
        this.radioBtnAllChildren.ForeColor = System.Drawing.Color.Black;
        this.radioBtnAllChildren.Location = new System.Drawing.Point(7, 10);
        this.radioBtnAllChildren.Name = "radioBtnAllChildren";
        this.radioBtnAllChildren.Size = new System.Drawing.Size(152, 20);
        this.radioBtnAllChildren.TabIndex = 0;
        this.radioBtnAllChildren.TabStop = true;
        this.radioBtnAllChildren.Text = "Include All Children";
        // 
        // panel1
        // 
        this.panel1.AutoScroll = true;
        this.panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
        this.panel1.Controls.Add(this.dteActionTo);
        this.panel1.Controls.Add(this.label4);
        this.panel1.Controls.Add(this.label3);
        this.panel1.Controls.Add(this.label1);
        this.panel1.Controls.Add(this.dteActionFrom);
        this.panel1.Controls.Add(this.opConfDate);
        this.panel1.Controls.Add(this.opTargetDate);
        this.panel1.Location = new System.Drawing.Point(382, 8);
        this.panel1.Name = "panel1";
        this.panel1.Size = new System.Drawing.Size(306, 96);
        this.panel1.TabIndex = 8;
        // 
        // dteActionTo
        // 
        this.dteActionTo.Checked = false;
        this.dteActionTo.Date = new System.DateTime(1900, 1, 1, 0, 0, 0, 0);
        this.dteActionTo.Location = new System.Drawing.Point(191, 67);
        this.dteActionTo.MaxDate = new System.DateTime(2999, 12, 31, 0, 0, 0, 0);
        this.dteActionTo.MinDate = new System.DateTime(1970, 1, 1, 0, 0, 0, 0);
        this.dteActionTo.MustEnterDate = false;
        this.dteActionTo.Name = "dteActionTo";
        this.dteActionTo.Size = new System.Drawing.Size(108, 24);
        this.dteActionTo.TabIndex = 2;
        // 
        // label4
        // 
        this.label4.AutoSize = true;
        this.label4.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
        this.label4.ForeColor = System.Drawing.Color.Black;
        this.label4.Location = new System.Drawing.Point(6, 7);
        this.label4.Name = "label4";
        this.label4.Size = new System.Drawing.Size(180, 16);
        this.label4.TabIndex = 0;
        this.label4.Text = "Action Appointment Date";
        // 
        // label3
        // 
        this.label3.AutoSize = true;
        this.label3.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold);
        this.label3.ForeColor = System.Drawing.Color.Black;
        this.label3.Location = new System.Drawing.Point(160, 70);
        this.label3.Name = "label3";
        this.label3.Size = new System.Drawing.Size(27, 16);
        this.label3.TabIndex = 0;
        this.label3.Text = "To:";
        // 
        // label1
        // 
        this.label1.AutoSize = true;
        this.label1.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold);
        this.label1.ForeColor = System.Drawing.Color.Black;
        this.label1.Location = new System.Drawing.Point(144, 35);
        this.label1.Name = "label1";
        this.label1.Size = new System.Drawing.Size(45, 16);
        this.label1.TabIndex = 0;
        this.label1.Text = "From:";
        // 
        // dteActionFrom
        // 
        this.dteActionFrom.Checked = false;
        this.dteActionFrom.Date = new System.DateTime(1900, 1, 1, 0, 0, 0, 0);
        this.dteActionFrom.Location = new System.Drawing.Point(191, 32);
        this.dteActionFrom.MaxDate = new System.DateTime(2999, 12, 31, 0, 0, 0, 0);
        this.dteActionFrom.MinDate = new System.DateTime(1970, 1, 1, 0, 0, 0, 0);
        this.dteActionFrom.MustEnterDate = false;
        this.dteActionFrom.Name = "dteActionFrom";
        this.dteActionFrom.Size = new System.Drawing.Size(108, 24);
        this.dteActionFrom.TabIndex = 2;
        // 
        // opConfDate
        // 
        this.opConfDate.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
        this.opConfDate.ForeColor = System.Drawing.Color.Black;
        this.opConfDate.Location = new System.Drawing.Point(7, 67);
        this.opConfDate.Name = "opConfDate";
        this.opConfDate.Size = new System.Drawing.Size(200, 24);
        this.opConfDate.TabIndex = 1;
        this.opConfDate.Text = "Conf. Appt. Date";
        // 
        // opTargetDate
        // 
        this.opTargetDate.Checked = true;
        this.opTargetDate.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
        this.opTargetDate.ForeColor = System.Drawing.Color.Black;
        this.opTargetDate.Location = new System.Drawing.Point(7, 33);
        this.opTargetDate.Name = "opTargetDate";
        this.opTargetDate.Size = new System.Drawing.Size(152, 23);
        this.opTargetDate.TabIndex = 0;
        this.opTargetDate.TabStop = true;
        this.opTargetDate.Text = "Target Date";
        this.opTargetDate.TextAlign = System.Drawing.ContentAlignment.TopLeft;
        // 
        // btnCancel
        // 
        this.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel;
        this.btnCancel.Location = new System.Drawing.Point(637, 464);
        this.btnCancel.Name = "btnCancel";
        this.btnCancel.Size = new System.Drawing.Size(60, 24);
        this.btnCancel.TabIndex = 5;
        this.btnCancel.Text = "Cancel";
        this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
        // 
        // btnReport
        // 
        this.btnReport.Location = new System.Drawing.Point(543, 464);
        this.btnReport.Name = "btnReport";
        this.btnReport.Size = new System.Drawing.Size(88, 24);
        this.btnReport.TabIndex = 4;
        this.btnReport.Text = "Generate";
        this.btnReport.Click += new System.EventHandler(this.btnReport_Click);
        // 
        // panel3
        // 
        this.panel3.Controls.Add(this.reportExtraConditionGrid1);
        this.panel3.Location = new System.Drawing.Point(17, 499);
        this.panel3.Name = "panel3";
        this.panel3.Size = new System.Drawing.Size(680, 114);
        this.panel3.TabIndex = 6;
        // 
        // reportExtraConditionGrid1
        // 
        this.reportExtraConditionGrid1.Dock = System.Windows.Forms.DockStyle.Fill;
        this.reportExtraConditionGrid1.Location = new System.Drawing.Point(0, 0);
        this.reportExtraConditionGrid1.Name = "reportExtraConditionGrid1";
        this.reportExtraConditionGrid1.Size = new System.Drawing.Size(680, 114);
        this.reportExtraConditionGrid1.TabIndex = 1;
        // 
        // panelAdvCriteria
        // 
        this.panelAdvCriteria.Controls.Add(this.reportExtraCondition1);
        this.panelAdvCriteria.Location = new System.Drawing.Point(752, 24);
        this.panelAdvCriteria.Name = "panelAdvCriteria";
        this.panelAdvCriteria.Size = new System.Drawing.Size(672, 576);
        this.panelAdvCriteria.TabIndex = 1;
        // 
        // reportExtraCondition1
        // 
        this.reportExtraCondition1.Dock = System.Windows.Forms.DockStyle.Fill;
        this.reportExtraCondition1.Location = new System.Drawing.Point(0, 0);
        this.reportExtraCondition1.Name = "reportExtraCondition1";
        this.reportExtraCondition1.Size = new System.Drawing.Size(672, 576);
        this.reportExtraCondition1.TabIndex = 0;
        // 
        // cbkDefaultCriteria
        // 
        this.cbkDefaultCriteria.AutoSize = true;
        this.cbkDefaultCriteria.Checked = true;
        this.cbkDefaultCriteria.CheckState = System.Windows.Forms.CheckState.Checked;
        this.cbkDefaultCriteria.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
        this.cbkDefaultCriteria.Location = new System.Drawing.Point(534, 418);
        this.cbkDefaultCriteria.Name = "cbkDefaultCriteria";
        this.cbkDefaultCriteria.Size = new System.Drawing.Size(137, 18);
        this.cbkDefaultCriteria.TabIndex = 9;
        this.cbkDefaultCriteria.Text = "Incomplete Records";
        this.cbkDefaultCriteria.UseVisualStyleBackColor = true;
        // 
        // ReportLauncherNeedDx
        // 
        this.AcceptButton = this.btnReport;
        this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
        this.CancelButton = this.btnCancel;
        this.ClientSize = new System.Drawing.Size(1036, 780);
        this.Name = "ReportLauncherNeedDx";
        this.MainPanel.ResumeLayout(false);
        this.panelCriteria.ResumeLayout(false);
        this.panelCriteria.PerformLayout();
        this.panel5.ResumeLayout(false);
        this.panel4.ResumeLayout(false);
        this.panel4.PerformLayout();
        this.panel2.ResumeLayout(false);
        this.panel2.PerformLayout();
        this.pnlInlcudeChildrenSelections.ResumeLayout(false);
        this.pnlInlcudeChildrenSelections.PerformLayout();
        this.panel1.ResumeLayout(false);
        this.panel1.PerformLayout();
        this.panel3.ResumeLayout(false);
        this.panelAdvCriteria.ResumeLayout(false);
        this.ResumeLayout(false);

    }
    #endregion

    #region Excution Logical part

    #region  btnReport_Click

    /// <summary>
    /// Validates the input, stores settings in memory, runs the query through NeedDxReport.winRun,
    /// then either writes a file or shows the Crystal viewer. Every exit after ShowUserWaitUI(true)
    /// turns the wait UI off.
    /// </summary>
    private void btnReport_Click(object sender, EventArgs e)
    {
      try
      {

      if (this.radioBtnOnlyChildrenWith.Checked)
      {   
        // Choosing "Only Children with" with nothing checked is rejected here. That also means
        // SpecificConditionWhereClause never sees an empty selection in that mode.
        if (this.ddlListSelections.CheckedItems.Count == 0)
        {
          MessageBox.Show("At least one action type must be selected.");
          return;
        }
      }
      // if there are not enough information to generate report
      bool hasEnoughInformation = reportGeneralCondition1.IsOKToGenerateReport();
      if (!hasEnoughInformation)
        return; // If there aren't enough info, just return

      // Save settings stuff
      mode = SAVE_SETTINGS_MODE.SAVE;
      // Settings are stored in memory only after validation has passed.
      manager.StoreSettingsInMemory();

      DataSet resources ;
     
      string sortingColumn = "";
      string sortingColumnDisplay = "";
      
      //GetSortingColumn
      MainForm.ShowUserWaitUI(true);
      // A non-default choice supplies both the column value and its display text. The default
      // leaves the column empty and labels the sort as "Child's Name".
      if (ddlSortBy.SelectedIndex != 0)
      {
        sortingColumn = (string)ddlSortBy.SelectedValue; 
        sortingColumnDisplay = ddlSortBy.Text;
      }
      else
        sortingColumnDisplay = "Child's Name" ;   // default sortingColumnDisplay
      NeedDx reportNeedDx = new NeedDx();

      string contactInfo = reportGeneralCondition1.getContactInfo();
      string includeNotes = rbIncludeNotesYes.Checked ? "Y" : "N";

      TextObject HTVersionInfo = (TextObject)reportNeedDx.Section1.ReportObjects["HTVersionInfo"];
      HTVersionInfo.Text = "HI*TRACK Version 4.6.4";
      // whereClause restricts the babies and ActionWhereClause restricts the action rows. The two
      // criteria datasets only describe the filters for display. The results flag is read after
      // this call.
      resources = NeedDxReport.winRun(whereClause() , ActionWhereClause() , contactInfo ,includeNotes,reportGeneralCondition1.getMethodDesc(),sortingColumn ,MainForm.Session.Facility.Name ,sortingColumnDisplay,this.criteria(),this.advCriteria(),this.cbkDefaultCriteria.Checked,MainForm.Session.Facility.Id);
      if (!NeedDxReport.ResultsPresentInReportData)
      {
        MainForm.ShowUserWaitUI(false);
        MessageBox.Show("No data retrieved with the current search criteria. " + 
          "Please try changing your criteria.\n\n"+
          "This report includes babies with the following classifications:  " + 
          "'Evaluation in Process', 'Confirmed Loss after Evaluation', " + 
          "'Risk Monitoring', 'Outpatient Referred', or 'No OP - > Evaluation'.  " + 
          "The babies are grouped by facility and the type of Action recommended.  " + 
          "A baby will show up for each Recommendation that is not completed." , "HI*TRACK");
        return;
      }
      string tempOutputPath;
      // Every mode except PAPER writes the data under Temp\NeedingEval, as CSV when the mode is
      // CSV and in another file format otherwise. The file is opened on the desktop and the method
      // returns before any viewer is built.
      if (this.generate_mode != REPORT_GENERATE_MODE.PAPER)
      {
        tempOutputPath = ReportCommon.WriteReportToFile(this.generate_mode == REPORT_GENERATE_MODE.CSV, ref resources, System.IO.Path.Combine(Application.StartupPath, "Temp", "NeedingEval"),"");
        CommonFunctions.OpenOnDesktop(tempOutputPath);
        MainForm.ShowUserWaitUI(false);
        return;
      }
 

      
      // The data source is set before Refresh and before the section flags below are changed.
      reportNeedDx.SetDataSource(resources);

      reportNeedDx.Refresh();

      // A section is shown only when its flag is exactly "Y"; any other value suppresses it.
      if ( contactInfo=="Y") reportNeedDx.ContactInfoSection.SectionFormat.EnableSuppress = false ;
      else reportNeedDx.ContactInfoSection.SectionFormat.EnableSuppress = true ;

      if (includeNotes=="Y") reportNeedDx.NotesSection.SectionFormat.EnableSuppress = false ;
      else reportNeedDx.NotesSection.SectionFormat.EnableSuppress = true ;


      // The explanation text is written into the report's section only when the method description
      // option is on.
      if (reportGeneralCondition1.getMethodDesc())
      {
        Section section = reportNeedDx.ExplanationSection;
        this.NeedDxReport.SetExplanationText(ref section);
      }

      ReportDisplayForm crForm = new ReportDisplayForm();
      crForm.SetReportWindowTitle("HI*TRACK 4.6.4 Needing Evaluation Report - Generated on " + DateTime.Now.ToShortDateString() + " " + DateTime.Now.ToShortTimeString());
      crForm.crystalReportViewer1.ReportSource = reportNeedDx;

      MainForm.ShowUserWaitUI(false);

      crForm.Show();
      }
      catch (HiTrack_4.BusinessLayer.Exceptions.QueryTooComplex)
      {
        MainForm.ShowUserWaitUI(false);
        MessageBox.Show("The criteria you have selected is too complex."+
          "\nPlease try simplifying your criteria.");
      }
      catch (System.Exception exc)
      {
        MainForm.ShowUserWaitUI(false);
        MessageBox.Show("An unexpected error occurred when generating the report."+
          "\n\nDetails:\n"+exc.Message);
      } 
    }
    #endregion

    #region btnCancel_Click
    private void btnCancel_Click(object sender, EventArgs e)
    {
      MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.Reports);
    }
    #endregion



    #region  whereClause

    /// <summary>
    /// Joins the general, specific and grid fragments with AND, skipping empty ones, then always
    /// adds the facility filter. For example, general "A", specific empty and grid "B" give "A AND
    /// B AND  dbo.vwBabyFullForFacility.facility_id = '…'". With all three empty, only the facility
    /// filter remains.
    /// </summary>
    private string whereClause()
    {
      string str = reportGeneralCondition1.GeneralConditionWhereClause();
      string strSpecif = SpecificConditionWhereClause();
      if (str == string.Empty)
      {
        str = strSpecif;
      }
      else
      {
        if (strSpecif != "")
          str = str + " AND " + strSpecif;
      }
      strSpecif = reportExtraConditionGrid1.ExtraConditionWhereClause();
      if (str == string.Empty)
      {
        str = strSpecif;
      }
      else
      {
        if (strSpecif != "")
          str = str + " AND " + strSpecif;
      }
      if (str != "")
        str = str + " AND ";
      str = str + " dbo.vwBabyFullForFacility.facility_id = '" + MainForm.Session.Facility.Id.ToString() + "'";
      // include IP babies?
      bool isFacilityExist = false;
      string needRemove = MainForm.Session.Facility.Settings.RequestSettingValue("Include_IP_Babies_in_Reports",
        MainForm.Session.Facility.Id, MainForm.Session.Facility.Id, Guid.Empty, MainForm.Session.User.Id, ref isFacilityExist);
      // In-patient babies are excluded unless the facility setting is exactly "Y". criteria()
      // reads the same setting to describe the choice.
      if (needRemove != "Y")
        str = str + HiTrack_4.BusinessLayer.Common.GenerateExcludeIPBabiesWhereClause("dbo.vwBabyFullForFacility", MainForm.Session.Facility.Id);

      // The action date filter is only applied as a subquery when at least one date box is
      // checked. The "1=1" lets ActionDateWhereClause be appended directly even when it is empty.
      if (dteActionFrom.Checked || dteActionTo.Checked)
        str = str + " and vwBabyFullForFacility.id in (select recommended_action.baby_id from recommended_action where 1=1 "
          + ActionDateWhereClause() + ") ";
      return str;
    }

    /// <summary>
    /// Chooses the column compared against the action dates. The target date is built by a database
    /// function from its day, month and year parts, and GETDATE() is used only when neither radio
    /// button is checked.
    /// </summary>
    private string ActionDateFilterField()
    {
      if (this.opConfDate.Checked) return "recommended_action.date_confirmed";
      if (this.opTargetDate.Checked) return "dbo.funcCheckFullDate(target_dy,target_mo,target_yr,'N')";
      return "GETDATE()";
    }

    private string ActionDateFilterName()
    {
      if (this.opConfDate.Checked) return "Confirmed Appointment Date";
      if (this.opTargetDate.Checked) return "Target Date";
      return string.Empty;
    }

    /// <summary>
    /// Builds the criteriaName/criteriaValue table that describes the chosen filters for display.
    /// Rows with an empty name hold free text. The SQL itself comes from whereClause and
    /// ActionWhereClause, not from here.
    /// </summary>
    public DataSet criteria()
    {
      string compoundString = string.Empty;
      DataSet returnDS = new DataSet();
      string tableName = "criteria";
      returnDS.Tables.Add(tableName);
      returnDS.Tables[tableName].Columns.Add("criteriaName", System.Type.GetType("System.String"));
      returnDS.Tables[tableName].Columns.Add("criteriaValue", System.Type.GetType("System.String"));

      reportGeneralCondition1.GeneralConditionCriteria(ref returnDS);
      bool isFacilityExist = false;
      string needRemove = MainForm.Session.Facility.Settings.RequestSettingValue("Include_IP_Babies_in_Reports",
       MainForm.Session.Facility.Id, MainForm.Session.Facility.Id, Guid.Empty, MainForm.Session.User.Id, ref isFacilityExist);
      if (needRemove == "Y")
        ReportCommon.InsertIntoReportCriteria(ref returnDS, string.Empty, "Babies needing Inpatient screening are included.");
      // Joins the checked types with ", " and then trims the last separator. For example, "A, B, "
      // becomes "A, B" through Substring(0, Length - 2).
      for (int i = 0; i < ddlListSelections.Items.Count; i++)
      {
        if (ddlListSelections.GetItemChecked(i))
          compoundString = compoundString + ddlListSelections.TextContents[i] + ", ";
      }
      if (compoundString != string.Empty)
        ReportCommon.InsertIntoReportCriteria(ref returnDS, "Included Types", compoundString.Substring(0, compoundString.Length - 2));

      if (dteActionFrom.Checked)
        ReportCommon.InsertIntoReportCriteria(ref returnDS, string.Empty, ActionDateFilterName() + " from " + dteActionFrom.Date.ToShortDateString());
      if (dteActionTo.Checked)
        ReportCommon.InsertIntoReportCriteria(ref returnDS, string.Empty, ActionDateFilterName() + " to " + dteActionTo.Date.ToShortDateString());
      // The "Incomplete Records" box is checked by default, so a note is added only when the user
      // clears it.
      if (!cbkDefaultCriteria.Checked) ReportCommon.InsertIntoReportCriteria(ref returnDS, string.Empty, "Complete Records Included");
      Guid organization_id = Guid.Empty;
      Guid doctor_id = Guid.Empty;
      // getGuids fills both ids by ref. An organization is named from the person name boxes and a
      // doctor from the drop-down text; both lines are added when both ids are set.
      personOrganizationFinderCtl1.getGuids(ref organization_id, ref doctor_id);
      if (organization_id != Guid.Empty)
        ReportCommon.InsertIntoReportCriteria(ref returnDS, string.Empty, "Referred to " +
          personOrganizationFinderCtl1.personLastNameBox.Text + ", " + personOrganizationFinderCtl1.personFirstNameBox.Text);

      if (doctor_id != Guid.Empty)
        ReportCommon.InsertIntoReportCriteria(ref returnDS, string.Empty, "Referred to " +
          personOrganizationFinderCtl1.personDDL.Text);

      return returnDS;
    }


    /// <summary>
    /// Adds a type filter only when some, but not all, types are checked, because checking every
    /// type filters nothing. Under "All Children" it returns an empty string.
    /// </summary>
    private string SpecificConditionWhereClause()
    {
      string strCondition = string.Empty;
      if (radioBtnOnlyChildrenWith.Checked)
        if (ddlListSelections.CheckedItems.Count < ddlListSelections.Items.Count)
        {
          strCondition = this.NeedDxReport.SpecificConditionWhereClause(ddlListSelections.CheckedValues);
        }
      return strCondition;
    }

    private string ReferredToWhereClause()
    {
      Guid organization_id = Guid.Empty;
      Guid doctor_id = Guid.Empty;
      personOrganizationFinderCtl1.getGuids(ref organization_id, ref doctor_id);
      return NeedDxReport.ReferredToWhereClause(organization_id, doctor_id);
    }

    /// <summary>
    /// Joins the date, action type and referred-to fragments. CheckedValues is passed even under
    /// "All Children", but the radio handler clears every check in that case.
    /// </summary>
    private string ActionWhereClause()
    {
      string strCondition = ActionDateWhereClause() +
        NeedDxReport.ActionWhereClause(ddlListSelections.CheckedValues) + ReferredToWhereClause() ;
      if (strCondition != "")
        strCondition = " WHERE 1=1 " + strCondition;  // 1 =1 to prevent the error '' near by 'AND' since the ActionDateWhereClause may return nothing.

      return strCondition;
    }


    /// <summary>
    /// Passes both calendar dates and the field picked by ActionDateFilterField to NeedDxReport,
    /// which builds the fragment.
    /// </summary>
    private string ActionDateWhereClause()
    {
      return NeedDxReport.ActionDateWhereClause(dteActionFrom.Date, dteActionTo.Date , ActionDateFilterField() );
    }
    #endregion 

    #region advcriteria() setup advcriteria for detail record

    /// <summary>
    /// Builds a single-column "advCriteria" table that the condition grid fills with one
    /// description per extra condition, for display in the report.
    /// </summary>
    public DataSet advCriteria()
    {
      DataSet returnDS = new DataSet();
      string tableName = "advCriteria";
      returnDS.Tables.Add(tableName);
      returnDS.Tables[tableName].Columns.Add("criteriaDesc", System.Type.GetType("System.String"));
      
      this.reportExtraConditionGrid1.ExtraConditionCriteria(returnDS);
      return returnDS;
    }
    
    #endregion

    #region  RadioButtonAllChildrenChange

    /// <summary>
    /// The list is enabled only when "All Children" is off. Switching back to "All Children"
    /// unchecks every item, so old selections do not reach ActionWhereClause or criteria().
    /// </summary>
    private void radioBtnAllChildren_CheckedChanged(object sender, EventArgs e)
    {
      bool isChecked = !this.radioBtnAllChildren.Checked;
      this.ddlListSelections.Enabled = isChecked;

      if (!isChecked)
      {
        for (int i = 0; i < this.ddlListSelections.Items.Count; i++)
        {
          this.ddlListSelections.SetItemChecked(i, false);
        }
      }
    }

    #endregion

    #region  ReportLauncher_Resize

    /// <summary>
    /// Keeps panel3's right margin equal to its left offset and leaves 8 pixels below it. For
    /// example, a 1016 by 770 MainPanel with panel3 at (17, 499) gives a width of 1016 - 34 = 982
    /// and a height of 770 - 499 - 8 = 263.
    /// </summary>
    private void ReportLauncher_Resize(object sender, EventArgs e)
    {
      this.panel3.Width = MainPanel.Width - this.panel3.Location.X * 2;
      this.panel3.Height = MainPanel.Height - this.panel3.Location.Y - 8;
    }

    #endregion

    #endregion
  }
}
