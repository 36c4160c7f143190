/*
 * Builds a single entry screen for a baby's diagnostic hearing results: DxABR, OAE, tympanometry
 * and behavioral tests, plus one hearing disposition for each ear. All of these share one
 * audiologist, facility, test stage and test date. The constructor creates four entry controls per
 * test type with ears R, L, R, L, and two disposition controls. It binds the header lists and
 * writes the counts of existing records into the panel titles. Either save button runs
 * SaveDxQuickAdd, which validates the header, collects every entry's problems, saves dispositions
 * through hd, passes each non-empty test to etf.insertEventTest and then calls etf.SaveData.
 * ValidateForm offers the same save when the user leaves with unsaved entries.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using System.Data;

using HiTrack_4;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Context;
using HiTrack_4_Win_PL.Controls;
using HiTrack_4_Win_PL.Controls.Diagnostics;

namespace HiTrack_4_Win_PL.Forms
{
  /// <summary>
  /// The class is not partial, so MainPanel and manager, which are used here but not declared, come
  /// from TemplateForm.
  /// </summary>
  public class DiagnosticQuickAdd : TemplateForm
  {
    /// <summary>
    /// Shared by every test section: it supplies the existing-test counts and the new keys,
    /// receives each insert, and SaveDxQuickAdd calls its SaveData once after all sections.
    /// </summary>
    EventTestFreq etf;
    /// <summary>
    /// Supplies the existing disposition count through HDCount and creates each new disposition
    /// record in SaveIndividualHD.
    /// </summary>
    HearingDisposition hd;
    /// <summary>
    /// Created only inside SaveHD, when the baby's selected disposition is updated.
    /// </summary>
    MostConclusiveResults mcr;
    /// <summary>
    /// Each of the four test arrays holds four controls built in the constructor, in ear order R,
    /// L, R, L.
    /// </summary>
    DxABREntryCtl[] DxEntryArray;
    OAEEntryCtl[] OAEEntryArray;
    TympEntryCtl[] TympEntryArray;
    BehavEntryCtl[] BehavEntryArray;
    /// <summary>
    /// Holds two controls: index 0 is the right ear and index 1 the left ear. SaveHD relies on this
    /// order when it passes the new keys on.
    /// </summary>
    DispositionCtl[] HdispoEntryArray;
    /// <summary>
    /// Holds only the four test panels. pnlHDispo is left out, so pnlScroll_SizeChanged never
    /// resizes it.
    /// </summary>
    CollapsablePanel[] collapsablePanelArray;
    private System.Windows.Forms.Panel pnlScroll;
    private System.Windows.Forms.Panel panel1;
    private CollapsablePanel pnlOAE;
    private CollapsablePanel pnlDxAbr;
    private CollapsablePanel pnlHDispo;
    private CollapsablePanel pnlBehav;
    private CollapsablePanel pnlTymp;
    public HiTrack_4_Win_PL.Controls.LockableDDL lckAudiologist;
    private System.Windows.Forms.Label label6;
    public System.Windows.Forms.ComboBox ddlStage;
    private System.Windows.Forms.Label label5;
    public System.Windows.Forms.DateTimePicker calTestDate;
    private System.Windows.Forms.Label label4;
    private Controls.LockableDDL lckFacility;
    private Label lblFacility;
    private System.Windows.Forms.Button btnSaveAllTop;
    private System.Windows.Forms.Panel pnlSaveBottom;
    private System.Windows.Forms.Label lblHDLeft;
    private System.Windows.Forms.Label lblHDRight;
    private System.Windows.Forms.Button btnSaveBottom;
    private System.ComponentModel.IContainer components = null;

    /// <summary>
    /// The order of steps matters. Controls are built and bound first, then etf's data set and the
    /// panel counts are loaded. The settings manager is created only after that. The session
    /// audiologist is applied last, so it is the selection left on screen after the settings load.
    /// </summary>
    public DiagnosticQuickAdd()
    {
      //
      // Required for Windows Form Designer support
      //
      InitializeComponent();

      // Assumes MainForm.Session.Baby is set; the header title names that baby and the header
      // count is cleared.
      MainForm.htNav.TitleHeader = "Diagnostic Quick Add for " + MainForm.Session.Baby.Name;
      MainForm.htNav.TitleHeaderCount = 0;

      // The index order here matters only for iteration in pnlScroll_SizeChanged.
      collapsablePanelArray = new CollapsablePanel[4];
      collapsablePanelArray[0] = pnlDxAbr;
      collapsablePanelArray[1] = pnlOAE;
      collapsablePanelArray[2] = pnlTymp;
      collapsablePanelArray[3] = pnlBehav;

      // Every entry and disposition control on this form is built with the argument true; these
      // are also named by index.
      DxEntryArray = new DxABREntryCtl[4];
      DxEntryArray[0] = new DxABREntryCtl(true);
      DxEntryArray[1] = new DxABREntryCtl(true);
      DxEntryArray[2] = new DxABREntryCtl(true);
      DxEntryArray[3] = new DxABREntryCtl(true);
      DxEntryArray[0].Name = "DxABREntryCtl0";
      DxEntryArray[1].Name = "DxABREntryCtl1";
      DxEntryArray[2].Name = "DxABREntryCtl2";
      DxEntryArray[3].Name = "DxABREntryCtl3";

      // Each test section wraps its four entries in a FlowLayoutPanel that fills the panel's
      // ContentPane, so the entries wrap onto new rows as the width changes. pnlScroll_SizeChanged
      // then sizes the panel to match.
      FlowLayoutPanel TestFlow1 = new FlowLayoutPanel();
      pnlDxAbr.ContentPane.Controls.Add(TestFlow1);
      TestFlow1.Dock = DockStyle.Fill;

      TestFlow1.Controls.AddRange(DxEntryArray);

      // The alternating R, L, R, L pattern gives two entries per ear, and the same pattern repeats
      // for the OAE, tympanometry and behavioral entries below.
      DxEntryArray[0].ddlEar.SelectedValue = "R";
      DxEntryArray[1].ddlEar.SelectedValue = "L";
      DxEntryArray[2].ddlEar.SelectedValue = "R";
      DxEntryArray[3].ddlEar.SelectedValue = "L";

      OAEEntryArray = new OAEEntryCtl[4];
      OAEEntryArray[0] = new OAEEntryCtl(true);
      OAEEntryArray[1] = new OAEEntryCtl(true);
      OAEEntryArray[2] = new OAEEntryCtl(true);
      OAEEntryArray[3] = new OAEEntryCtl(true);


      FlowLayoutPanel TestFlow2 = new FlowLayoutPanel();
      pnlOAE.ContentPane.Controls.Add(TestFlow2);
      TestFlow2.Dock = DockStyle.Fill;

      TestFlow2.Controls.AddRange(OAEEntryArray);

      OAEEntryArray[0].ddlEar.SelectedValue = "R";
      OAEEntryArray[1].ddlEar.SelectedValue = "L";
      OAEEntryArray[2].ddlEar.SelectedValue = "R";
      OAEEntryArray[3].ddlEar.SelectedValue = "L";

      TympEntryArray = new TympEntryCtl[4];
      TympEntryArray[0] = new TympEntryCtl(true);
      TympEntryArray[1] = new TympEntryCtl(true);
      TympEntryArray[2] = new TympEntryCtl(true);
      TympEntryArray[3] = new TympEntryCtl(true);

      FlowLayoutPanel TestFlow3 = new FlowLayoutPanel();
      pnlTymp.ContentPane.Controls.Add(TestFlow3);
      TestFlow3.Dock = DockStyle.Fill;

      TestFlow3.Controls.AddRange(TympEntryArray);

      TympEntryArray[0].ddlEar.SelectedValue = "R";
      TympEntryArray[1].ddlEar.SelectedValue = "L";
      TympEntryArray[2].ddlEar.SelectedValue = "R";
      TympEntryArray[3].ddlEar.SelectedValue = "L";

      BehavEntryArray = new BehavEntryCtl[4];
      BehavEntryArray[0] = new BehavEntryCtl(true);
      BehavEntryArray[1] = new BehavEntryCtl(true);
      BehavEntryArray[2] = new BehavEntryCtl(true);
      BehavEntryArray[3] = new BehavEntryCtl(true);
      BehavEntryArray[0].Name = "BehavEntryArray0";
      BehavEntryArray[1].Name = "BehavEntryArray1";
      BehavEntryArray[2].Name = "BehavEntryArray2";
      BehavEntryArray[3].Name = "BehavEntryArray3";

      FlowLayoutPanel TestFlow4 = new FlowLayoutPanel();
      this.pnlBehav.ContentPane.Controls.Add(TestFlow4);
      TestFlow4.Dock = DockStyle.Fill;

      TestFlow4.Controls.AddRange(BehavEntryArray);

      BehavEntryArray[0].ddlEar.SelectedValue = "R";
      BehavEntryArray[1].ddlEar.SelectedValue = "L";
      BehavEntryArray[2].ddlEar.SelectedValue = "R";
      BehavEntryArray[3].ddlEar.SelectedValue = "L";


      //The Hearing Dispositions set up are all slightly different from others, add flow has 2, one for each ear, side-by-side
      HdispoEntryArray = new DispositionCtl[2];
      // The disposition controls go straight into the ContentPane without a flow panel, so their
      // positions are set by hand below.
      HdispoEntryArray[0] = new DispositionCtl(true);
      HdispoEntryArray[1] = new DispositionCtl(true);
      HdispoEntryArray[0].Name = "HdispoEntryArray0";
      HdispoEntryArray[1].Name = "HdispoEntryArray1";

      pnlHDispo.ContentPane.Controls.AddRange(HdispoEntryArray);

      // Ear is set before SetupHDEntry runs. It later fills the "ear" field in SaveIndividualHD
      // and the confirmed-date message in SaveHD.
      HdispoEntryArray[0].Ear = "R";
      HdispoEntryArray[1].Ear = "L";
      foreach (DispositionCtl entry in HdispoEntryArray)
      {
        // A foreach iteration variable cannot be passed by ref, so each control is copied to a
        // local first; the local still refers to the same control.
        DispositionCtl d1 = entry;
        SetupHDEntry(ref d1);
      }

      // The left-ear control sits directly right of the right-ear one. For a width of 320 it lands
      // at X = 5 + 320 = 325, and the ear labels above use the same X positions at Y = 10.
      HdispoEntryArray[0].Location = new Point(5, 30);
      HdispoEntryArray[1].Location = new Point(HdispoEntryArray[0].Location.X + HdispoEntryArray[0].Width, 30);

      lblHDRight.Location = new Point(5, 10);
      lblHDLeft.Location = new Point(HdispoEntryArray[0].Location.X + HdispoEntryArray[0].Width, 10);


      // Both business objects are created with the session's connection string, user name and
      // database timeout.
      etf = new EventTestFreq(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
      hd = new HearingDisposition(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);

      //fill the audiologist list			
      DataTable Person = MainForm.Session.Facility.FacilityAudiologists(false);
      // Lists the facility's audiologists, showing FullName and returning id. The list is left
      // unlocked, with locking turned off.
      lckAudiologist.SetParameters(Person, "", Guid.Empty, "FullName", "id");
      lckAudiologist.Locked = false;
      lckAudiologist.LockingAvailable = false;

      //Fill in the stage data
      ddlStage.ValueMember = "code";
      ddlStage.DisplayMember = "description";

      // The stage list comes from the EHDI_Stage table of a data set chosen by the baby's
      // responsible facility, protocol state and protocol. ValueMember and DisplayMember are set
      // before the DataSource is bound.
      DataSet dataSet = etf.getDxTestDDL(MainForm.Session.Baby.ResponsibleFacility.Id, MainForm.Session.Baby.ProtocolState.StateId,
        MainForm.Session.Baby.ProtocolUsed.Id);
      ddlStage.DataSource = dataSet.Tables["EHDI_Stage"];

      //Setup the test date calendar
      CommonFunctions.ApplyCalendarTemplate(ref calTestDate);
      // The picker allows only dates from the start of the baby's birth day up to today;
      // SaveDxQuickAdd checks the same range again.
      calTestDate.MinDate = HiTrack_4.BusinessLayer.Common.StartOfDayForDate(MainForm.Session.Baby.DOB.Date);
      calTestDate.MaxDate = System.DateTime.Today;

      DataTable dt = new DataTable();
      // Clone copies only the schema of the table behind VisibleFacilityList, not its rows.
      dt = MainForm.Session.VisibleFacilityList.Table.Clone();

      // Enumerating the DataView yields only the rows it exposes, so dt holds just the visible
      // facilities rather than the whole underlying table.
      foreach (DataRowView drv in MainForm.Session.VisibleFacilityList)
      {
        dt.ImportRow(drv.Row);
      }

      //facility
      this.lckFacility.SetParameters(dt, "party_name", "id");
      this.lblFacility.Visible = this.lckFacility.Visible = true;
      // Preselects the baby's responsible facility.
      this.lckFacility.SelectedValue = MainForm.Session.Baby.ResponsibleFacility.Id;

      // Both save buttons share one click handler, so the top and bottom buttons behave the same.
      CommonFunctions.ApplyButtonTemplate(ref this.btnSaveAllTop);
      this.btnSaveAllTop.Click += new EventHandler(btnSaveAllTop_Click);

      CommonFunctions.ApplyButtonTemplate(ref this.btnSaveBottom);
      this.btnSaveBottom.Click += new EventHandler(btnSaveAllTop_Click);
 
      // Called before UpdateCounts, which reads etf's BehavCount, DxABRCount, OAECount and
      // TympCount.
      etf.getFreshEventTestFreqDataSet(MainForm.Session.Baby.Id, "D");

      UpdateCounts();
      ColorRequiredFields();
      // manager is created only after every control exists and has its Name set.
      manager = SettingsManagerFactory.CreateSettingsManager(48, this);

      manager.ExcludeControlWhileStoring(lckAudiologist.Name, lckAudiologist.Parent.Name); // may vary with logged in user
      manager.ExcludeControlWhileStoring(lckFacility.Name, lckFacility.Parent.Name);
      manager.ExcludeControlWhileStoring(ddlStage.Name, ddlStage.Parent.Name);
      manager.ExcludeControlWhileStoring(calTestDate.Name, calTestDate.Parent.Name);

      // The exclusions are registered before LoadSettings runs. StoreSettings is called later, at
      // the start of SaveDxQuickAdd.
      manager.LoadSettings();

      lckAudiologist.Focus();

      // Runs after LoadSettings, so when the session has an audiologist, that audiologist is the
      // selection the user sees.
      if (MainForm.Session != null && MainForm.Session.Audiologist != null)
      {
        lckAudiologist.SelectedValue = MainForm.Session.Audiologist.Id;
      }
    }

    /// <summary>
    /// Reads the Required_Field_Color setting, scoped by site, the baby's responsible facility and
    /// the user. It decodes the value into a Color and paints the four shared header fields with
    /// it.
    /// </summary>
    private void ColorRequiredFields()
    {
      Boolean settingFound = false;
      string requiredFieldColor = MainForm.Session.Facility.Settings.RequestSettingValue
        ("Required_Field_Color", MainForm.Session.Site.Id, MainForm.Session.Baby.ResponsibleFacility.Id, Guid.Empty, MainForm.Session.User.Id, ref settingFound);

      Color backColor = HiTrack_4.BusinessLayer.Common.DecodeColorFromParameterValue(requiredFieldColor);

      this.lckFacility.BackColor = backColor;
      this.lckAudiologist.BackColor = backColor;
      this.calTestDate.BackColor = backColor;
      this.ddlStage.BackColor = backColor;
    }

    /// <summary>
    /// Sets each panel title from existing record counts: the four test counts come from etf and
    /// the disposition count comes from HDCount.
    /// </summary>
    private void UpdateCounts()
    {
      this.SetPanelCountText(ref this.pnlBehav, "Behavioral", etf.BehavCount);
      this.SetPanelCountText(ref this.pnlDxAbr, "DxABR", etf.DxABRCount);
      this.SetPanelCountText(ref this.pnlOAE, "OAE", etf.OAECount);
      this.SetPanelCountText(ref this.pnlTymp, "Tympanometry", etf.TympCount);
      this.SetPanelCountText(ref this.pnlHDispo, "Hearing Disposition", HDCount());
    }

    /// <summary>
    /// Indexing hd by baby id returns a DataSet, and the count is the row count of its first table;
    /// for example, two stored dispositions give 2.
    /// </summary>
    private int HDCount()
    {
      DataSet HDData = hd[MainForm.Session.Baby.Id];
      return HDData.Tables[0].Rows.Count;
    }

    /// <summary>
    /// For example, title "OAE" with count 3 gives "OAE (3 already entered)", while a count of 0 or
    /// less leaves the bare title. SaveHD later looks for the "(" to learn whether dispositions
    /// already exist.
    /// </summary>
    private void SetPanelCountText(ref CollapsablePanel x, string title, int count)
    {
      if (count > 0)
        x.Button_Text = title + " (" + count.ToString() + " already entered)";
      else
        x.Button_Text = title;

    }

    /// <summary>
    /// Binds the three loss lists of one disposition control from code tables and fixes the type
    /// and configuration. Any exception is shown in a message box, and the form keeps loading with
    /// that control only partly bound.
    /// </summary>
    private void SetupHDEntry(ref DispositionCtl ctrl)
    {
      //get the look up tables
      try
      {
        CodeTable CT = new CodeTable(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
        Facility FC = new Facility(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);

        //set the display and value members
        System.Windows.Forms.ComboBox ddlDegreeOfLoss = ctrl.ddlDegreeOfLoss;
        DataSet degreeOfLossData = CT.getCodeTableList("Degree_Of_Loss");
        CommonFunctions.SetupDropDownList(ref ddlDegreeOfLoss, ref degreeOfLossData, "CodeType", "description", "code", Guid.Empty.ToString(), "[blank]");
        // DataSource is cleared before the members are set and the new view is assigned.
        ctrl.ddlTypeOfLoss.DataSource = null;
        ctrl.ddlTypeOfLoss.DisplayMember = "description";
        ctrl.ddlTypeOfLoss.ValueMember = "code";
        //the following 2 lines are tricky because the lookup list for the disposition_type column has more than 3 values and our drop down only displays the 3.
        ctrl.ddlTypeOfLoss.DataSourceAsView = new DataView(CT.getCodeTableList("Disposition_Type").Tables["CodeType"]);

        ctrl.ddlConfigurationOfLoss.SetParameters(CT.getCodeTableList("Configuration_Of_Loss").Tables["CodeType"], "[blank]", Guid.Empty, "description", "code");

        // Both lists are disabled, so type of loss keeps the default set below and configuration
        // of loss stays at Guid.Empty, which SaveIndividualHD then stores as DBNull.
        ctrl.ddlTypeOfLoss.Enabled = false;          //THE USER CAN'T CHANGE THIS VALUE
        ctrl.ddlConfigurationOfLoss.Enabled = false;

        ctrl.ddlTypeOfLoss.SelectedValue = new Guid("0DD0BBBB-FA1C-4398-9230-045D3CE59603");   //Default to Hearing Loss
        ctrl.ddlConfigurationOfLoss.SelectedValue = System.Guid.Empty;    //Default blank
      }
      catch (Exception ex)
      {
        MessageBox.Show("There was an error when trying to bind the DDLs: \n\n" + ex, "HearingDispositionForm - SetupDDLs");
      }
    }

    /// <summary>
    /// Only an Item_Saved result leaves the form. The baby list is flagged for reload, and
    /// btnSaveAllTop is disabled so ValidateForm skips its prompt. Navigation then returns to the
    /// baby list; any other result keeps the user on this form.
    /// </summary>
    private void btnSaveAllTop_Click(object sender, EventArgs e)
    {
      if (SaveDxQuickAdd() == SectionStatusResult.Item_Saved)
      {
        MainForm.Session.BabyList.bReloadBabyList = true;
        this.btnSaveAllTop.Enabled = false;
        MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.BabyList);
      }
    }

    //This is the main function for the HD Quickadd form
    private SectionStatusResult SaveDxQuickAdd()
    {
      //Sanity checks...

      manager.StoreSettings();
      // Steps run in a fixed order: header checks, isSavePossible over every entry, SaveHD, the
      // four test sections and then etf.SaveData. Any problem returns Data_Entry_Problems before
      // the later steps run. Settings have already been stored by this point, even when the save
      // stops below.
      string errors = "";
      // Header errors are gathered into one string so the user sees all of them in a single
      // message.
      if (this.calTestDate.Value.Date < MainForm.Session.Baby.DOB.Date)
        errors += "\nTest date cannot be earlier than the baby's date of birth: " + MainForm.Session.Baby.DOB.Date.ToShortDateString() + "!";

      if (this.calTestDate.Value.Date > System.DateTime.Now.Date)
      {
        errors += "\nTest date cannot be later than today's date!";
      }

      // The selected value is cast to Guid, so the list must be bound to Guid values.
      if ((Guid)this.lckAudiologist.SelectedValue == Guid.Empty)
      {
        errors += "\nAudiologist must be selected!";
      }
      else
      {
        // The session audiologist is updated as soon as a valid choice is seen, before the
        // remaining checks, so it changes even when the save stops later.
        MainForm.Session.Audiologist = new PersonContext((Guid)this.lckAudiologist.SelectedValue, this.lckAudiologist.Text);
      }

      if ((Guid)this.ddlStage.SelectedValue == Guid.Empty)
      {
        errors += "\nTest Stage must be selected!";
      }

      if (errors != "")
      {
        MessageBox.Show(errors);
        return SectionStatusResult.Data_Entry_Problems;
      }

      // isSavePossible shows its own message, so nothing more is shown here.
      if (!this.isSavePossible())
        return SectionStatusResult.Data_Entry_Problems;

      //Take care of hearing dispositions
      SectionStatusResult[] SectionSaveResult = new SectionStatusResult[5];
      // Dispositions are handled first, so a problem there returns before any test entry reaches
      // etf.
      SectionSaveResult[0] = SaveHD();
      if (SectionSaveResult[0] == SectionStatusResult.Data_Entry_Problems)
      {
        return SectionStatusResult.Data_Entry_Problems;
      }

      //Save each type of data collected seperately
      SectionSaveResult[1] = SaveDxABR();
      SectionSaveResult[2] = SaveOAE();
      SectionSaveResult[3] = SaveTymp();
      SectionSaveResult[4] = SaveBehav();

      //Look for sections which returned a value of nothing entered
      int NothingEntered = 0;
      // Counts the sections with no input. For example, a single DxABR entry leaves
      // Nothing_Entered in four slots, so the count is 4 rather than 5 and saving continues.
      for (int x = 0; x < SectionSaveResult.Length; x++)
      {
        if (SectionSaveResult[x] == SectionStatusResult.Nothing_Entered)
          NothingEntered++;
      }

      if (NothingEntered == SectionSaveResult.Length)
      {
        MessageBox.Show("No entries have been made.  Expand or hide a data entry section by clicking its header area.");
        return SectionStatusResult.Nothing_Entered;
      }

      bool success = false;
      // SaveData runs after every section has made its inserts through etf. A failure is reported,
      // and the method returns without claiming the entries were saved.
      success = etf.SaveData();
      if (!success)
      {
        MessageBox.Show("An error occurred when saving data to the database.\n" + etf.GetErrorMessages(), "HI*TRACK");
        return SectionStatusResult.Data_Entry_Problems;
      }

      bool UpdateSuccess = false;

      //ITR 10342
      //This is a call to a module level function that updates the protocol status of a 
      //given baby if the hearing_disposition_added flag is true
      if (SectionSaveResult[0] == SectionStatusResult.Item_Saved)
      {
        // The protocol status is updated only when SaveHD returned Item_Saved.
        CommonFunctions.UpdateProtocol(ref UpdateSuccess);
      }
      return SectionStatusResult.Item_Saved;
    }

    /// <summary>
    /// Turns each non-empty DxABR entry into one event test plus its frequency measurements.
    /// Returns Item_Saved if any entry was written and Nothing_Entered otherwise.
    /// </summary>
    private SectionStatusResult SaveDxABR()
    {
      bool atLeastOneSaved = false;
      string DxABRID = "DAF0BBBB-FA1C-4398-9230-045D3CE59604";


      for (int x = 0; x < DxEntryArray.Length; x++)
      {
        if (!DxEntryArray[x].IsEmpty())
        {
          // Each test gets its own key from etf. tempGuid is filled by insertEventTest through ref
          // and becomes the parent key of the measurements below.
          Guid DxABRGuid = etf.GetNextGuid();
          Guid tempGuid = Guid.Empty;
          atLeastOneSaved = true;
          // The scale is passed as the first character of its selected value. Stimulus, conduction
          // and scale all need a selection, because their SelectedValue is converted to a string.
          etf.insertEventTest
            (DxABRGuid, (Guid)this.lckFacility.SelectedValue, this.lckFacility.Text, (Guid)this.ddlStage.SelectedValue, this.ddlStage.Text,
             MainForm.Session.Baby.NurseryLevel, "D", "DxABR", ref tempGuid, new Guid(DxABRID), "DxABR",
             (Guid)lckAudiologist.SelectedValue, lckAudiologist.Text, DxEntryArray[x].ddlEar.SelectedValue.ToString(), DxEntryArray[x].ddlEar.Text,
             Guid.Empty, string.Empty, string.Empty, string.Empty,
             DxEntryArray[x].ddlStimulus.SelectedValue.ToString(), DxEntryArray[x].ddlStimulus.Text,
             DxEntryArray[x].ddlConduction.SelectedValue.ToString(), DxEntryArray[x].ddlConduction.Text,
             -1, string.Empty,
             -1, string.Empty,
             this.calTestDate.Value.Date, MainForm.Session.User.Name.ToString(),
             DxEntryArray[x].ddlScale.SelectedValue.ToString()[0]);


          // FreqCode is indexed by frequency slot, so FrequencyArray may have at most six slots.
          int[] FreqCode = { 250, 500, 1000, 2000, 4000, -999 };
          string[] keys = { "250Hz_id", "500Hz_id", "1000Hz_id", "2000Hz_id", "4000Hz_id", "WaveV_id" };
          for (int y = 0; y < DxEntryArray[x].FrequencyArray.Length; y++)
          {
            if (!DxEntryArray[x].FrequencyArray[y].IsEmpty())
            {
              // Every slot but the last gets type "N"; with six slots, slot 5 is sent as frequency
              // -999 with type "W". An empty dB box is sent as -999. Any other text goes through
              // Convert.ToInt16, which throws on non-numeric text or values outside the short
              // range.
              etf.insertFrequencyMeasurement(
                tempGuid, FreqCode[y], (y < DxEntryArray[x].FrequencyArray.Length - 1 ? "N" : "W"),
                (DxEntryArray[x].FrequencyArray[y].txtDbnhl.Text != string.Empty ? System.Convert.ToInt16(DxEntryArray[x].FrequencyArray[y].txtDbnhl.Text) : (short)-999),
                (Guid)DxEntryArray[x].FrequencyArray[y].ddlResponse.SelectedValue, DxEntryArray[x].FrequencyArray[y].cbMasked.Checked
                );
            }
          }
        }
      }

      if (atLeastOneSaved)
        return SectionStatusResult.Item_Saved;
      else
        return SectionStatusResult.Nothing_Entered;
    }

    /// <summary>
    /// Checks both ears and creates a disposition record for each ear with data. When the panel
    /// title shows no earlier dispositions, it also updates the baby's selected disposition through
    /// MostConclusiveResults.
    /// </summary>
    private SectionStatusResult SaveHD()
    {
      bool secondHDisdifferent = true;

      // SetPanelCountText adds " (" after the title when records exist. For example, "Hearing
      // Disposition (2 already entered)" has "(" at index 20, so the flag turns false; a bare
      // title gives -1.
      if (pnlHDispo.Button_Text.IndexOf("(") > 0)
      {
        secondHDisdifferent = false;  //previous HD was entered, so R and L must have been different
      }

      // A key stays Guid.Empty for an ear with no data, and that empty key is what the update
      // below receives for that ear.
      Guid[] NewHKey = new Guid[2];
      bool[] DataEntered = new bool[2];

      for (int x = 0; x < HdispoEntryArray.Length; x++)
      {
        // The first ear that fails stops the save, and no message is shown here.
        if (!HdispoEntryArray[x].IsOkayToSave(out DataEntered[x]))
          return SectionStatusResult.Data_Entry_Problems;
      }

      // IsOkayToSave reports through DataEntered whether each ear is empty, so nothing is saved
      // only when both ears are empty.
      if (DataEntered[0] && DataEntered[1])
      {
        return SectionStatusResult.Nothing_Entered;
      }

      //Save data to the Hearing Disposition table
      //Create a Hearing Disposition record
      for (int x = 0; x < HdispoEntryArray.Length; x++)
      {
        if (HdispoEntryArray[x].CheckForDataEntered())
        {
          // Only a checked confirmed date is compared. For example, a test date of the 10th with a
          // confirmed date of the 5th is rejected, while the same day passes.
          if (HdispoEntryArray[x].calhtDateConfirmed.Checked)
          {
            if (this.calTestDate.Value.Date > HdispoEntryArray[x].calhtDateConfirmed.Date)
            {
              MessageBox.Show(HdispoEntryArray[x].Ear + " ear confirmed date cannot be before date evaluated.");
              return SectionStatusResult.Data_Entry_Problems;
            }
          }

          // An empty key returned from SaveIndividualHD is taken as failure, and hd.Messages is
          // shown.
          NewHKey[x] = SaveIndividualHD(ref HdispoEntryArray[x]);
          if (NewHKey[x].Equals(Guid.Empty))
          {
            MessageBox.Show("Could not save HD:" + hd.Messages);
            return SectionStatusResult.Data_Entry_Problems;
          }
        }
      }

      //if the hearing dispositions are the same for both ears, or only one is entered
      //important that single HD is done via one call to ...Update_for_Baby_from_This_Data...
      if (secondHDisdifferent)
      {
        // A local copy is needed because the MostConclusiveResults constructor takes Settings by
        // ref, and a property cannot be passed by ref.
        Settings settings = MainForm.Session.Facility.Settings;
        mcr = new MostConclusiveResults(MainForm.Session.DataConnection.ConnectString,
          MainForm.Session.Facility.Id, ref settings, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
        // The current baby is set first. The update then receives the left-ear key (index 1)
        // before the right-ear key (index 0).
        mcr.SetCurrentBaby(MainForm.Session.Baby.Id);

        // Select from the entered data for each ear - works only in case of adding new hearing disposition information for a baby.
        mcr.UpdateSelectedHearingDisposition(MainForm.Session.Baby.Id, NewHKey[1], NewHKey[0], System.Guid.Empty, System.Guid.Empty, System.Guid.Empty);
      }
      return SectionStatusResult.Item_Saved;
    }

    /// <summary>
    /// Builds one disposition record from a control plus the shared audiologist and test date, and
    /// returns the key from hd.CreateHearingDisposition. The caller treats Guid.Empty as failure.
    /// </summary>
    private Guid SaveIndividualHD(ref DispositionCtl CurrentDisposition)
    {
      //put together the configuration of Loss
      object containerForConfigOfLoss = DBNull.Value;
      // A blank configuration, Guid.Empty, is sent as DBNull; any other selection is passed as is.
      if (!CurrentDisposition.ddlConfigurationOfLoss.SelectedValue.Equals(Guid.Empty))
        containerForConfigOfLoss = CurrentDisposition.ddlConfigurationOfLoss.SelectedValue;

      Guid container = Guid.Empty;
      // The two calls differ only in confirmed "Y" with date_confirmed versus "N" without it. Both
      // send the audiologist as confirmed_by_person_id.
      if (CurrentDisposition.calhtDateConfirmed.Checked)
      {
        container = hd.CreateHearingDisposition
          (
            "baby_id", MainForm.Session.Baby.Id, "confirmed", "Y",
            "ear", CurrentDisposition.Ear,
            "confirmed_by_person_id", (Guid)lckAudiologist.SelectedValue,
            "disposition_type", (Guid)CurrentDisposition.ddlTypeOfLoss.SelectedValue,
            "degree_of_loss", (Guid)CurrentDisposition.ddlDegreeOfLoss.SelectedValue,
            "date_confirmed", CurrentDisposition.calhtDateConfirmed.Date.Date,
            "configuration_of_loss", containerForConfigOfLoss,
            "date_evaluated", this.calTestDate.Value.Date
          );
      }
      else
      {
        container = hd.CreateHearingDisposition
          (
            "baby_id", MainForm.Session.Baby.Id, "confirmed", "N",
            "ear", CurrentDisposition.Ear,
            "confirmed_by_person_id", (Guid)lckAudiologist.SelectedValue,
            "disposition_type", (Guid)CurrentDisposition.ddlTypeOfLoss.SelectedValue,
            "degree_of_loss", (Guid)CurrentDisposition.ddlDegreeOfLoss.SelectedValue,
            "configuration_of_loss", containerForConfigOfLoss,
            "date_evaluated", this.calTestDate.Value.Date
          );
      }

      return container;
    }

    /// <summary>
    /// Works like SaveDxABR but writes no frequency measurements; the test type and result come
    /// from each entry's own lists.
    /// </summary>
    private SectionStatusResult SaveOAE()
    {
      bool atLeastOneSaved = false;

      for (int x = 0; x < OAEEntryArray.Length; x++)
      {
        // An entry with no ear selected is skipped even if its other fields hold data.
        if (OAEEntryArray[x].ddlEar.SelectedValue != null && !OAEEntryArray[x].IsEmpty())
        {
          Guid DPOAEGuid = etf.GetNextGuid();
          Guid tempGuid = Guid.Empty;
          atLeastOneSaved = true;

          // A space is passed as the scale character.
          etf.insertEventTest
            (DPOAEGuid, (Guid)this.lckFacility.SelectedValue, this.lckFacility.Text, (Guid)this.ddlStage.SelectedValue, this.ddlStage.Text,
             MainForm.Session.Baby.NurseryLevel, "D", "DPOAE", ref tempGuid, (Guid)OAEEntryArray[x].ddlType.SelectedValue, OAEEntryArray[x].ddlType.Text,
             (Guid)lckAudiologist.SelectedValue, lckAudiologist.Text, OAEEntryArray[x].ddlEar.SelectedValue.ToString(), OAEEntryArray[x].ddlEar.Text,
             (Guid)OAEEntryArray[x].ddlResult.SelectedValue, OAEEntryArray[x].ddlResult.Text, string.Empty, string.Empty, string.Empty, string.Empty,
             string.Empty, string.Empty,
             -1, string.Empty,
             -1, string.Empty,
             this.calTestDate.Value.Date, MainForm.Session.User.Name.ToString(), ' ');
        }
      }

      if (atLeastOneSaved)
        return SectionStatusResult.Item_Saved;
      else
        return SectionStatusResult.Nothing_Entered;
    }

    /// <summary>
    /// Tympanometry entries use a fixed test-type key. The selected type is converted to Int16 and
    /// sent in the slot the other sections fill with -1.
    /// </summary>
    private SectionStatusResult SaveTymp()
    {
      bool atLeastOneSaved = false;

      for (int x = 0; x < TympEntryArray.Length; x++)
      {
        if (!TympEntryArray[x].IsEmpty())
        {
          Guid TympGuid = etf.GetNextGuid();
          Guid tempGuid = Guid.Empty;
          atLeastOneSaved = true;

          // Convert.ToInt16 throws if the type's selected value is not numeric.
          etf.insertEventTest
            (TympGuid, (Guid)this.lckFacility.SelectedValue, this.lckFacility.Text, (Guid)this.ddlStage.SelectedValue, this.ddlStage.Text,
             MainForm.Session.Baby.NurseryLevel, "D", "Tymp", ref tempGuid, new Guid("DAF0BBBB-FA1C-4398-9230-045D3CE59605"), "Tympanometry",
             (Guid)lckAudiologist.SelectedValue, lckAudiologist.Text, TympEntryArray[x].ddlEar.SelectedValue.ToString(), TympEntryArray[x].ddlEar.Text,
             (Guid)TympEntryArray[x].ddlResult.SelectedValue, TympEntryArray[x].ddlResult.Text, string.Empty, string.Empty, string.Empty, string.Empty,
             string.Empty, string.Empty, Convert.ToInt16(TympEntryArray[x].ddlType.SelectedValue), string.Empty,
             -1, string.Empty,
             this.calTestDate.Value.Date, MainForm.Session.User.Name.ToString(), ' ');

        }
      }

      if (atLeastOneSaved)
        return SectionStatusResult.Item_Saved;
      else
        return SectionStatusResult.Nothing_Entered;
    }

    /// <summary>
    /// Saves behavioral entries the same way SaveDxABR does, but with ten measurement slots instead
    /// of six.
    /// </summary>
    private SectionStatusResult SaveBehav()
    {
      string typesOfSound = string.Empty;
      bool atLeastOneSaved = false;

      for (int x = 0; x < BehavEntryArray.Length; x++)
      {
        if (!BehavEntryArray[x].IsEmpty())
        {
          Guid BehavGuid = etf.GetNextGuid();
          Guid tempGuid = Guid.Empty;
          atLeastOneSaved = true;

          etf.insertEventTest
            //basic test information
            (BehavGuid, (Guid)this.lckFacility.SelectedValue, this.lckFacility.Text, (Guid)this.ddlStage.SelectedValue, this.ddlStage.Text,
            //source of data
             MainForm.Session.Baby.NurseryLevel, "D", "Behavioral", ref tempGuid,
             //what did you do and what was the result
             (Guid)BehavEntryArray[x].ddlType.SelectedValue, BehavEntryArray[x].ddlType.Text,
             //where what and who
             (Guid)lckAudiologist.SelectedValue, lckAudiologist.Text, BehavEntryArray[x].ddlEar.SelectedValue.ToString(), BehavEntryArray[x].ddlEar.Text,
             Guid.Empty, string.Empty, string.Empty, string.Empty,
             string.Empty, string.Empty,
             BehavEntryArray[x].ddlConduction.SelectedValue.ToString(), BehavEntryArray[x].ddlConduction.Text,
             -1, string.Empty,
             -1, string.Empty,
             this.calTestDate.Value.Date, MainForm.Session.User.Name.ToString(), ' ');


          //insert new frequency measurements
          int[] FreqCode = { 500, 1000, 2000, 3000, 4000, 6000, 8000, -999, -999, -999 };
          // FreqCode and the switch below are both indexed by slot. Slots 0 to 6 are tones from
          // 500 to 8000 with type "N", and slots 7, 8 and 9 all send -999 and differ only by type.
          // FrequencyArray may have at most ten slots.
          string[] keys = { "0.5Khz_id", "1Khz_id", "2Khz_id", "3Khz_id", "4Khz_id", "6Khz_id", "8Khz_id", "SRT_id", "SD_id", "SAT_id" };

          for (int y = 0; y < BehavEntryArray[x].FrequencyArray.Length; y++)
          {
            // The type is chosen before the empty check, so it is set for skipped slots too but
            // sent only for filled ones.
            switch (y)
            {
              case 7: typesOfSound = "S"; break; //spondee
              case 8: typesOfSound = "A"; break; //affect
              case 9: typesOfSound = "D"; break; //directional
              default: typesOfSound = "N"; break; //need for 0.5 - 8
            }

            if (!BehavEntryArray[x].FrequencyArray[y].IsEmpty())
            {
              // Uses the same dB rule as DxABR: an empty box sends -999, and any other text goes
              // through Convert.ToInt16.
              etf.insertFrequencyMeasurement(tempGuid, FreqCode[y], typesOfSound,
                (BehavEntryArray[x].FrequencyArray[y].txtDbnhl.Text != string.Empty ? System.Convert.ToInt16(BehavEntryArray[x].FrequencyArray[y].txtDbnhl.Text) : (short)-999),
                (Guid)BehavEntryArray[x].FrequencyArray[y].ddlResponse.SelectedValue, BehavEntryArray[x].FrequencyArray[y].cbMasked.Checked);
            }
          }
        }
      }

      if (atLeastOneSaved)
        return SectionStatusResult.Item_Saved;
      else
        return SectionStatusResult.Nothing_Entered;

    }

    /// <summary>
    /// Asks every disposition and test entry for problems and gathers all of them into one message.
    /// Each test line is prefixed with its section and ear, so the user sees every problem at once.
    /// </summary>
    private bool isSavePossible()
    {
      string problemList = string.Empty;
      //ask each panel if it's Okay to Save, this returns a string containing any problems
      bool[] DataEntered = new bool[2];

      for (int x = 0; x < HdispoEntryArray.Length; x++)
      {
        string errors = string.Empty;
        if (!HdispoEntryArray[x].IsOkayToSave(out DataEntered[x], out errors))
        {
          problemList += errors + "\n\n";
        }
      }

      for (int x = 0; x < DxEntryArray.Length; x++)
      {
        string errors = string.Empty;
        if (!DxEntryArray[x].IsReadyToSave(out errors))
        {
          problemList += "DXABR " + DxEntryArray[x].Ear() + " Ear:" + errors + "\n\n";
        }
      }
      for (int x = 0; x < OAEEntryArray.Length; x++)
      {
        string errors = string.Empty;
        if (!OAEEntryArray[x].IsReadyToSave(ref errors))
        {
          problemList += "OAE " + OAEEntryArray[x].Ear() + " Ear:" + errors + "\n\n";
        }
      }
      for (int x = 0; x < TympEntryArray.Length; x++)
      {
        string errors = string.Empty;
        if (!TympEntryArray[x].IsReadyToSave(ref errors))
        {
          problemList += "Tympanometry " + TympEntryArray[x].Ear() + " Ear:" + errors + "\n\n";
        }
      }
      for (int x = 0; x < BehavEntryArray.Length; x++)
      {
        string errors = string.Empty;
        if (!BehavEntryArray[x].IsReadyToSave(ref errors))
        {
          problemList += "Behavioral " + BehavEntryArray[x].Ear() + " Ear:" + errors + "\n\n";
        }
      }


      // A single problem anywhere is enough to show the list and block the save.
      if (problemList.Length > 0)
      {
        MessageBox.Show(problemList, "HI*TRACK");
        return false;
      }

      return true;
    }

    /// <summary>
    /// Disposes the test entry controls explicitly, then the designer components, then the base
    /// form.
    /// </summary>
    protected override void Dispose(bool disposing)
    {
      if (disposing)
      {
        foreach (OAEEntryCtl entry in OAEEntryArray)
          entry.Dispose();
        foreach (DxABREntryCtl entry in DxEntryArray)
          entry.Dispose();
        foreach (TympEntryCtl entry in TympEntryArray)
          entry.Dispose();
        foreach (BehavEntryCtl entry in BehavEntryArray)
          entry.Dispose();

        if (components != null)
        {
          components.Dispose();
        }
      }
      base.Dispose(disposing);
    }


    /// <summary>
    /// Returns true at the first non-empty entry, checking OAE, DxABR, behavioral, tympanometry and
    /// then dispositions in that order.
    /// </summary>
    private bool EntriesMade()
    {
      for (int x = 0; x < OAEEntryArray.Length; x++)
        if (!OAEEntryArray[x].IsEmpty())
          return true;

      for (int x = 0; x < DxEntryArray.Length; x++)
        if (!DxEntryArray[x].IsEmpty())
          return true;

      for (int x = 0; x < BehavEntryArray.Length; x++)
        if (!BehavEntryArray[x].IsEmpty())
          return true;

      for (int x = 0; x < TympEntryArray.Length; x++)
        if (!TympEntryArray[x].IsEmpty())
          return true;

      for (int x = 0; x < HdispoEntryArray.Length; x++)
        if (HdispoEntryArray[x].CheckForDataEntered())
          return true;

      return false;
    }

    /// <summary>
    /// Returns true when the form was already saved (save button disabled), when nothing was
    /// entered, when the user answers No, or when a prompted save returns Item_Saved. Returns false
    /// for any other answer, or when that save hits problems or finds nothing.
    /// </summary>
    public override bool ValidateForm()
    {
      if (this.btnSaveAllTop.Enabled == false)
        return true;
      
      if (this.EntriesMade())
      {
        DialogResult dr = CommonFunctions.ValidationPrompt("diagnostics");
        if (dr == DialogResult.Yes)
        {
          SectionStatusResult ssr = this.SaveDxQuickAdd();
          if (ssr == SectionStatusResult.Data_Entry_Problems || ssr == SectionStatusResult.Nothing_Entered)
            return false;
          else
            return true;
        }
        else if (dr == DialogResult.No)
          return true;
        else
          return false;
      }
      else
        return true;
    }

    /// <summary>
    /// Every section docks to the top of pnlScroll, and docking stacks controls in reverse of the
    /// Add order. So panel1, added last, sits at the top and pnlSaveBottom, added first, at the
    /// bottom, as the Location values show. AcceptButton makes Enter trigger btnSaveAllTop.
    /// </summary>
    private void InitializeComponent()
    {
      System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(DiagnosticQuickAdd));
      this.pnlScroll = new System.Windows.Forms.Panel();
      this.pnlSaveBottom = new System.Windows.Forms.Panel();
      this.btnSaveBottom = new System.Windows.Forms.Button();
      this.pnlBehav = new HiTrack_4_Win_PL.Controls.CollapsablePanel();
      this.pnlTymp = new HiTrack_4_Win_PL.Controls.CollapsablePanel();
      this.pnlOAE = new HiTrack_4_Win_PL.Controls.CollapsablePanel();
      this.pnlDxAbr = new HiTrack_4_Win_PL.Controls.CollapsablePanel();
      this.pnlHDispo = new HiTrack_4_Win_PL.Controls.CollapsablePanel();
      this.panel1 = new System.Windows.Forms.Panel();
      this.btnSaveAllTop = new System.Windows.Forms.Button();
      this.lckFacility = new HiTrack_4_Win_PL.Controls.LockableDDL();
      this.lblFacility = new System.Windows.Forms.Label();
      this.lckAudiologist = new HiTrack_4_Win_PL.Controls.LockableDDL();
      this.label6 = new System.Windows.Forms.Label();
      this.ddlStage = new System.Windows.Forms.ComboBox();
      this.label5 = new System.Windows.Forms.Label();
      this.calTestDate = new System.Windows.Forms.DateTimePicker();
      this.label4 = new System.Windows.Forms.Label();
      this.lblHDRight = new System.Windows.Forms.Label();
      this.lblHDLeft = new System.Windows.Forms.Label();
      this.MainPanel.SuspendLayout();
      this.pnlScroll.SuspendLayout();
      this.pnlSaveBottom.SuspendLayout();
      this.panel1.SuspendLayout();
      this.SuspendLayout();
      // 
      // MainPanel
      // 
      this.MainPanel.AutoScroll = true;
      this.MainPanel.Controls.Add(this.pnlScroll);
      this.MainPanel.Padding = new System.Windows.Forms.Padding(8);
      this.MainPanel.Size = new System.Drawing.Size(807, 754);
      // 
      // pnlScroll
      // 
      this.pnlScroll.AutoScroll = true;
      this.pnlScroll.AutoScrollMinSize = new System.Drawing.Size(5, 0);
      this.pnlScroll.Controls.Add(this.pnlSaveBottom);
      this.pnlScroll.Controls.Add(this.pnlBehav);
      this.pnlScroll.Controls.Add(this.pnlTymp);
      this.pnlScroll.Controls.Add(this.pnlOAE);
      this.pnlScroll.Controls.Add(this.pnlDxAbr);
      this.pnlScroll.Controls.Add(this.pnlHDispo);
      this.pnlScroll.Controls.Add(this.panel1);
      this.pnlScroll.Dock = System.Windows.Forms.DockStyle.Fill;
      this.pnlScroll.Location = new System.Drawing.Point(8, 8);
      this.pnlScroll.Margin = new System.Windows.Forms.Padding(5);
      this.pnlScroll.Name = "pnlScroll";
      this.pnlScroll.Size = new System.Drawing.Size(791, 738);
      this.pnlScroll.TabIndex = 13;
      this.pnlScroll.SizeChanged += new System.EventHandler(this.pnlScroll_SizeChanged);
      // 
      // pnlSaveBottom
      // 
      this.pnlSaveBottom.Controls.Add(this.btnSaveBottom);
      this.pnlSaveBottom.Dock = System.Windows.Forms.DockStyle.Top;
      this.pnlSaveBottom.Location = new System.Drawing.Point(0, 2716);
      this.pnlSaveBottom.Name = "pnlSaveBottom";
      this.pnlSaveBottom.Padding = new System.Windows.Forms.Padding(3);
      this.pnlSaveBottom.Size = new System.Drawing.Size(774, 35);
      this.pnlSaveBottom.TabIndex = 6;
      // 
      // btnSaveBottom
      // 
      this.btnSaveBottom.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
      this.btnSaveBottom.Location = new System.Drawing.Point(637, 7);
      this.btnSaveBottom.Margin = new System.Windows.Forms.Padding(8);
      this.btnSaveBottom.Name = "btnSaveBottom";
      this.btnSaveBottom.Size = new System.Drawing.Size(129, 23);
      this.btnSaveBottom.TabIndex = 21;
      this.btnSaveBottom.Text = "Save All Entries";
      this.btnSaveBottom.UseVisualStyleBackColor = true;
      // 
      // pnlBehav
      // 
      this.pnlBehav.BackColor = System.Drawing.Color.Transparent;
      this.pnlBehav.Button_Text = "Behavorial";
      this.pnlBehav.Dock = System.Windows.Forms.DockStyle.Top;
      this.pnlBehav.IsCollapsed = false;
      this.pnlBehav.Location = new System.Drawing.Point(0, 1670);
      this.pnlBehav.Maximum_Display_Height = 1021;
      this.pnlBehav.Name = "pnlBehav";
      this.pnlBehav.Row_Height = 511;
      this.pnlBehav.Size = new System.Drawing.Size(774, 1046);
      this.pnlBehav.TabIndex = 5;
      // 
      // pnlTymp
      // 
      this.pnlTymp.BackColor = System.Drawing.Color.Transparent;
      this.pnlTymp.Button_Text = "Tympanometry";
      this.pnlTymp.Dock = System.Windows.Forms.DockStyle.Top;
      this.pnlTymp.IsCollapsed = false;
      this.pnlTymp.Location = new System.Drawing.Point(0, 1374);
      this.pnlTymp.Maximum_Display_Height = 271;
      this.pnlTymp.Name = "pnlTymp";
      this.pnlTymp.Row_Height = 152;
      this.pnlTymp.Size = new System.Drawing.Size(774, 296);
      this.pnlTymp.TabIndex = 4;
      // 
      // pnlOAE
      // 
      this.pnlOAE.BackColor = System.Drawing.Color.Transparent;
      this.pnlOAE.Button_Text = "OAE/A-ABR";
      this.pnlOAE.Dock = System.Windows.Forms.DockStyle.Top;
      this.pnlOAE.IsCollapsed = false;
      this.pnlOAE.Location = new System.Drawing.Point(0, 1092);
      this.pnlOAE.Maximum_Display_Height = 257;
      this.pnlOAE.Name = "pnlOAE";
      this.pnlOAE.Row_Height = 145;
      this.pnlOAE.Size = new System.Drawing.Size(774, 282);
      this.pnlOAE.TabIndex = 3;
      // 
      // pnlDxAbr
      // 
      this.pnlDxAbr.BackColor = System.Drawing.Color.Transparent;
      this.pnlDxAbr.Button_Text = "DxABR";
      this.pnlDxAbr.Dock = System.Windows.Forms.DockStyle.Top;
      this.pnlDxAbr.IsCollapsed = false;
      this.pnlDxAbr.Location = new System.Drawing.Point(0, 332);
      this.pnlDxAbr.Maximum_Display_Height = 735;
      this.pnlDxAbr.Name = "pnlDxAbr";
      this.pnlDxAbr.Row_Height = 382;
      this.pnlDxAbr.Size = new System.Drawing.Size(774, 760);
      this.pnlDxAbr.TabIndex = 2;
      // 
      // pnlHDispo
      // 
      this.pnlHDispo.BackColor = System.Drawing.Color.Transparent;
      this.pnlHDispo.Button_Text = "Hearing Disposition";
      this.pnlHDispo.Dock = System.Windows.Forms.DockStyle.Top;
      this.pnlHDispo.IsCollapsed = false;
      this.pnlHDispo.Location = new System.Drawing.Point(0, 104);
      this.pnlHDispo.Maximum_Display_Height = 210;
      this.pnlHDispo.Name = "pnlHDispo";
      this.pnlHDispo.Row_Height = 0;
      this.pnlHDispo.Size = new System.Drawing.Size(774, 228);
      this.pnlHDispo.TabIndex = 1;
      // 
      // panel1
      // 
      this.panel1.Controls.Add(this.btnSaveAllTop);
      this.panel1.Controls.Add(this.lckFacility);
      this.panel1.Controls.Add(this.lblFacility);
      this.panel1.Controls.Add(this.lckAudiologist);
      this.panel1.Controls.Add(this.label6);
      this.panel1.Controls.Add(this.ddlStage);
      this.panel1.Controls.Add(this.label5);
      this.panel1.Controls.Add(this.calTestDate);
      this.panel1.Controls.Add(this.label4);
      this.panel1.Dock = System.Windows.Forms.DockStyle.Top;
      this.panel1.Location = new System.Drawing.Point(0, 0);
      this.panel1.Name = "panel1";
      this.panel1.Size = new System.Drawing.Size(774, 104);
      this.panel1.TabIndex = 0;
      // 
      // btnSaveAllTop
      // 
      this.btnSaveAllTop.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
      this.btnSaveAllTop.Location = new System.Drawing.Point(637, 72);
      this.btnSaveAllTop.Margin = new System.Windows.Forms.Padding(8);
      this.btnSaveAllTop.Name = "btnSaveAllTop";
      this.btnSaveAllTop.Size = new System.Drawing.Size(129, 23);
      this.btnSaveAllTop.TabIndex = 20;
      this.btnSaveAllTop.Text = "Save All Entries";
      this.btnSaveAllTop.UseVisualStyleBackColor = true;
      // 
      // lckFacility
      // 
      this.lckFacility.DisplayMember = "";
      this.lckFacility.Location = new System.Drawing.Point(404, 39);
      this.lckFacility.LockedText = "Value Unavailable";
      this.lckFacility.LockedValue = null;
      this.lckFacility.LockingAvailable = true;
      this.lckFacility.LockMessage = "";
      this.lckFacility.Name = "lckFacility";
      this.lckFacility.SelectedIndex = 0;
      this.lckFacility.SelectedText = "Value Unavailable";
      this.lckFacility.SelectedValue = null;
      this.lckFacility.Size = new System.Drawing.Size(226, 24);
      this.lckFacility.TabIndex = 19;
      this.lckFacility.UnlockMessage = "";
      this.lckFacility.ValueMember = "";
      // 
      // lblFacility
      // 
      this.lblFacility.AutoSize = true;
      this.lblFacility.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
      this.lblFacility.ForeColor = System.Drawing.Color.Black;
      this.lblFacility.Location = new System.Drawing.Point(344, 42);
      this.lblFacility.Name = "lblFacility";
      this.lblFacility.Size = new System.Drawing.Size(61, 16);
      this.lblFacility.TabIndex = 18;
      this.lblFacility.Text = "Facility:";
      this.lblFacility.TextAlign = System.Drawing.ContentAlignment.TopRight;
      // 
      // lckAudiologist
      // 
      this.lckAudiologist.DisplayMember = "";
      this.lckAudiologist.Location = new System.Drawing.Point(119, 7);
      this.lckAudiologist.LockedText = "Value Unavailable";
      this.lckAudiologist.LockedValue = null;
      this.lckAudiologist.LockingAvailable = true;
      this.lckAudiologist.LockMessage = "";
      this.lckAudiologist.Name = "lckAudiologist";
      this.lckAudiologist.SelectedIndex = 0;
      this.lckAudiologist.SelectedText = "Value Unavailable";
      this.lckAudiologist.SelectedValue = null;
      this.lckAudiologist.Size = new System.Drawing.Size(198, 24);
      this.lckAudiologist.TabIndex = 1;
      this.lckAudiologist.UnlockMessage = "";
      this.lckAudiologist.ValueMember = "";
      // 
      // label6
      // 
      this.label6.AutoSize = true;
      this.label6.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
      this.label6.ForeColor = System.Drawing.Color.Black;
      this.label6.Location = new System.Drawing.Point(30, 42);
      this.label6.Name = "label6";
      this.label6.Size = new System.Drawing.Size(85, 16);
      this.label6.TabIndex = 17;
      this.label6.Text = "Test Stage:";
      this.label6.TextAlign = System.Drawing.ContentAlignment.TopRight;
      // 
      // ddlStage
      // 
      this.ddlStage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
      this.ddlStage.Font = new System.Drawing.Font("Arial", 10F);
      this.ddlStage.Location = new System.Drawing.Point(119, 39);
      this.ddlStage.Name = "ddlStage";
      this.ddlStage.Size = new System.Drawing.Size(198, 24);
      this.ddlStage.TabIndex = 14;
      // 
      // label5
      // 
      this.label5.AutoSize = true;
      this.label5.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
      this.label5.ForeColor = System.Drawing.Color.Black;
      this.label5.Location = new System.Drawing.Point(24, 10);
      this.label5.Name = "label5";
      this.label5.Size = new System.Drawing.Size(91, 16);
      this.label5.TabIndex = 16;
      this.label5.Text = "Audiologist:";
      this.label5.TextAlign = System.Drawing.ContentAlignment.TopRight;
      // 
      // calTestDate
      // 
      this.calTestDate.Location = new System.Drawing.Point(404, 9);
      this.calTestDate.Name = "calTestDate";
      this.calTestDate.Size = new System.Drawing.Size(119, 20);
      this.calTestDate.TabIndex = 4;
      // 
      // label4
      // 
      this.label4.AutoSize = true;
      this.label4.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
      this.label4.ForeColor = System.Drawing.Color.Black;
      this.label4.Location = new System.Drawing.Point(328, 10);
      this.label4.Name = "label4";
      this.label4.Size = new System.Drawing.Size(77, 16);
      this.label4.TabIndex = 15;
      this.label4.Text = "Test Date:";
      this.label4.TextAlign = System.Drawing.ContentAlignment.TopRight;
      // 
      // lblHDRight
      // 
      this.lblHDRight.AutoSize = true;
      this.lblHDRight.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
      this.lblHDRight.ForeColor = System.Drawing.Color.Black;
      this.lblHDRight.Location = new System.Drawing.Point(8, 33);
      this.lblHDRight.Name = "lblHDRight";
      this.lblHDRight.Size = new System.Drawing.Size(76, 16);
      this.lblHDRight.TabIndex = 18;
      this.lblHDRight.Text = "Right Ear:";
      this.lblHDRight.TextAlign = System.Drawing.ContentAlignment.TopRight;
      // 
      // lblHDLeft
      // 
      this.lblHDLeft.AutoSize = true;
      this.lblHDLeft.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
      this.lblHDLeft.ForeColor = System.Drawing.Color.Black;
      this.lblHDLeft.Location = new System.Drawing.Point(336, 35);
      this.lblHDLeft.Name = "lblHDLeft";
      this.lblHDLeft.Size = new System.Drawing.Size(66, 16);
      this.lblHDLeft.TabIndex = 19;
      this.lblHDLeft.Text = "Left Ear:";
      this.lblHDLeft.TextAlign = System.Drawing.ContentAlignment.TopRight;
      // 
      // DiagnosticQuickAdd
      // 
      this.AcceptButton = this.btnSaveAllTop;
      this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
      this.AutoScroll = true;
      this.ClientSize = new System.Drawing.Size(827, 764);
      this.Name = "DiagnosticQuickAdd";
      this.MainPanel.ResumeLayout(false);
      this.pnlScroll.ResumeLayout(false);
      this.pnlSaveBottom.ResumeLayout(false);
      this.panel1.ResumeLayout(false);
      this.panel1.PerformLayout();
      this.ResumeLayout(false);

    }

    /// <summary>
    /// Sets each test panel to one, two or four times its Row_Height, chosen by pnlScroll's width
    /// less its right padding. Maximum_Display_Height is always 25 less than that height. Collapsed
    /// panels keep their current height but still get the new maximum.
    /// </summary>
    private void pnlScroll_SizeChanged(object sender, EventArgs e)
    {
      int tempScrollWidth = pnlScroll.Width - pnlScroll.Padding.Right;
      if (tempScrollWidth > 1530)
      {
        foreach (CollapsablePanel panel in this.collapsablePanelArray)
        {
          if (!panel.IsCollapsed)
            panel.Height = panel.Row_Height;
          panel.Maximum_Display_Height = panel.Row_Height - 25;
        }
      }
      else if (tempScrollWidth > 775)
      {
        // For example, at width 1200 OAE and tympanometry get one row height while DxABR and
        // behavioral get two. At 900 all four get two, so DxABR, with Row_Height 382, becomes 764
        // high with a maximum of 739.
        foreach (CollapsablePanel panel in this.collapsablePanelArray)
        {
          if (tempScrollWidth > 1125 && (panel == this.pnlOAE || panel == this.pnlTymp))
          {
            if (!panel.IsCollapsed)
              panel.Height = panel.Row_Height;
            panel.Maximum_Display_Height = panel.Row_Height - 25;
          }
          else
          {
            if (!panel.IsCollapsed)
              panel.Height = panel.Row_Height * 2;
            panel.Maximum_Display_Height = panel.Row_Height * 2 - 25;
          }
        }
      }
      else
      {
        // For example, at width 700 OAE and tympanometry get two row heights and the other two get
        // four; behavioral, with Row_Height 511, becomes 2044 high.
        foreach (CollapsablePanel panel in this.collapsablePanelArray)
        {
          if (tempScrollWidth > 580 && (panel == this.pnlOAE || panel == this.pnlTymp))
          {
            if (!panel.IsCollapsed)
              panel.Height = panel.Row_Height * 2;
            panel.Maximum_Display_Height = panel.Row_Height * 2 - 25;
          }
          else
          {
            if (!panel.IsCollapsed)
              panel.Height = panel.Row_Height * 4;
            panel.Maximum_Display_Height = panel.Row_Height * 4 - 25;
          }
        }
      }
    }

    /// <summary>
    /// Each section save returns one of these. SaveDxQuickAdd stops on Data_Entry_Problems and
    /// reports nothing entered only when all five sections return Nothing_Entered.
    /// </summary>
    private enum SectionStatusResult
    {
      Nothing_Entered,
      Item_Saved,
      Data_Entry_Problems
    }
  }
}
