using System;
using System.Drawing;
using System.Collections;
using System.ComponentModel;
using System.Windows.Forms;
using System.Data;
using System.Data.SqlClient;

using HiTrack_4.BusinessLayer;
using HiTrack_4.BusinessLayer.Exceptions;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Controls.RiskIndicators;
using HiTrack_4_Win_PL.Controls;
namespace HiTrack_4_Win_PL.Forms
{

	/// <summary>
	/// Summary description for RiskIndicatorForm.
	/// </summary>
	public class RiskIndicatorForm : HiTrack_4_Win_PL.Forms.TemplateForm
	{
		#region VariableList


        private System.Windows.Forms.Button SaveBtn;
        private System.Windows.Forms.TabControl RiskIndicatorGrpTab;
        private System.Windows.Forms.Panel GroupDisplayPanel;
        private System.Windows.Forms.Panel HistoryDisplayPanel;

        //The database objects
        private HiTrack_4.BusinessLayer.RiskIndicators HTRiskIndicators;
        private string change_user_name;
        private Guid baby_id;
        private string baby_name;
        private Guid facility_id;

        //The Data Access Layer objects
        private System.Data.DataSet[] HTRiskIndDataSet;
        private Guid[] RiskIndGroupIds;
        private RiskIndicatorEntry[][] RiskIndicatorEntriesForBaby;

        private System.Windows.Forms.Label NoRecordsPresentLbl;
        private System.Guid[] eval_id;

        private string Header_Message_Indicators;
        private string Header_Message_History;

        //History Data
        private RiskHistoryEntry[,] RiskHistoryValues;
        private int current_tabpage_index;

        private System.Windows.Forms.TabPage tbpOtherRisks;
        private Panel pnlOtherIndicators;
        private int selected_tabpage_index;
        private HiTrack_4_Win_PL.Controls.NotesControl ctlBabyNotes;

		#endregion
		
        #region ClassConstructors
        /// <summary>
        /// Constructor
        /// </summary>
		public RiskIndicatorForm()
		{

            //Required for Win Form Designer
			InitializeComponent();

            InitializeDataBaseResources();
            change_user_name = MainForm.Session.User.Name;
            baby_id = MainForm.Session.Baby.Id;
            baby_name = MainForm.Session.Baby.Name;
            facility_id = MainForm.Session.Baby.ResponsibleFacility.Id;
            ctlBabyNotes = new NotesControl();
            ctlBabyNotes.Dock = System.Windows.Forms.DockStyle.Fill;
            pnlOtherIndicators.Controls.Add(ctlBabyNotes);


            bool exists = false;
            string auto_fill;
            auto_fill = MainForm.Session.Facility.Settings.RequestSettingValue ("Automatic_Risk_Indicators", MainForm.Session.Site.Id
                        , MainForm.Session.Baby.ResponsibleFacility.Id, System.Guid.Empty
                        , MainForm.Session.User.Id, ref exists);
            // Only the exact value "Y" turns on auto fill. A missing setting or any other value
            // skips it. The auto risks are saved before the groups are loaded, so the loaded rows
            // already include them.
            if (auto_fill == "Y")
                ProcessAutoRisks ();

            // Tab pages for the risk groups must be built before the history tab, so the group
            // tabs and the Other Indicators tab take the first indices and the history tab is
            // always appended after them.
            if (!CreateTabPagesForRiskIndGroups())
                throw new DBNonExistantRowException("No Risk Indicator Groups defined");
            CreateHistoryTabPage();

            Header_Message_Indicators = "JCIH Risk Indicators for " + this.baby_name;
            Header_Message_History = "Risk Indicator History for " + this.baby_name;
            SetUpUI();
            RefreshHeaderOnScreen(Header_Message_Indicators);

            this.Resize += new EventHandler(RiskIndicatorForm_Resize);
		}


        /// <summary>
        /// Set the visual properties of various user interface objects
        /// </summary>
        private void SetUpUI()
        {

            CommonFunctions.ApplyTabControlTemplate(ref RiskIndicatorGrpTab);
            ApplyTabTemplate(ref tbpOtherRisks);
            tbpOtherRisks.Tag = "IsOtherRisks";

            SetGroupDisplayPanel();

            GroupDisplayPanel.Visible = true;

            ShowSaveButton();
        }

        /// <summary>
        /// Refresh the header display on the screen
        /// </summary>
        /// <param name="display_message"></param>
        private void RefreshHeaderOnScreen(string display_message)
        {
            
            MainForm.htNav.TitleHeader  = display_message;
            MainForm.htNav.TitleHeaderCount = 0;
        }


        /// <summary>
        /// Sets up the header that appears when the form is currently in the group display mode
        /// </summary>
        private void SetGroupDisplayPanel()
        {
            this.Width -= 50;
            
            GroupDisplayPanel.Visible = false;
            GroupDisplayPanel.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.formbackground);

            CommonFunctions.ApplyButtonTemplate(ref SaveBtn);

            // This runs after the tab pages are built, so GetDefaultTabPage can index into
            // RiskIndicatorEntriesForBaby when it repositions the Save button for tab 0.
            this.RiskIndicatorGrpTab.SelectedTab  = GetDefaultTabPage();
            
        }


        private TabPage GetDefaultTabPage()
        {
            // Both indices are reset together. The SelectedIndexChanged handler ignores a
            // selection equal to current_tabpage_index, so selecting tab 0 here does not trigger
            // the change prompt.
            current_tabpage_index = selected_tabpage_index = 0;
            RePositionSaveAndHistoryButtons(0);
            return RiskIndicatorGrpTab.TabPages[current_tabpage_index];
        }
        /// <summary>
        /// Creates the risk indicators business object
        /// </summary>
        private void InitializeDataBaseResources()
        {
			string connectString = MainForm.Session.DataConnection.ConnectString;
            HTRiskIndicators = new HiTrack_4.BusinessLayer.RiskIndicators(connectString,MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);

        }

        private bool CreateTabPagesForRiskIndGroups()
        {
            RiskIndicatorGroupDataset dataset = HTRiskIndicators.GetRiskIndicatorGroups(facility_id);

            //retrieve the datatable containing all the risk indicator classes that are available
            DataTable curtable = dataset.Risk_Indicator_Group;

            int rows = curtable.Rows.Count;
            bool isEmpty = (rows == 0);

            // Every per-group array is sized to the number of groups, and one index is shared
            // across all of them: tab page index i, group i, eval_id[i] and HTRiskIndDataSet[i]
            // all refer to the same group.
            RiskIndicatorEntriesForBaby = new RiskIndicatorEntry [rows][];
            eval_id = new System.Guid[rows];
            HTRiskIndDataSet = new DataSet [rows];

            if (!isEmpty)
            {
                // RiskIndGroupIds is only allocated when groups exist. With no groups it keeps any
                // earlier array, and the caller throws.
                RiskIndGroupIds = new Guid[rows];
                //for each class for which risk indicator tests are to be conducted, create a tab page and display the 
                //entries pertaining to that particular risk class
                for (int i = 0; i < rows; i++)
                {
                    DataRow currowRow = curtable.Rows[i];
                    CreateRiskGroupTabPage(currowRow, i);
                }
            }
            // After a save, PromptAndPerformUserPreferenceOnEntryChanges rebuilds the tabs, and
            // this restores the tab the user was moving to instead of tab 0.
            RiskIndicatorGrpTab.SelectedIndex = selected_tabpage_index;
            return !isEmpty;
        }

        private void CreateRiskGroupTabPage(DataRow curRow, int index)
        {

            //set the group id and create a tab page for it
            ref Guid currentGroupId = ref RiskIndGroupIds[index];
            currentGroupId = (System.Guid) curRow["id"];
            string Text = curRow["label"].ToString();
            TabPage page = new TabPage(Text);
            page.Tag = "IsRiskGroup";

            ApplyTabTemplate(ref page);

            //set up the labels for displaying the column names next to the questions
            Label[] labels = CreateDisplayLabels();

            //add the labels to the tab page
            page.Controls.AddRange(labels);

            //create the risk indicator objects for the current babyand add it to the array 
            //of risk indicator objects for the baby
            RiskIndicatorEntriesForBaby[index] = CreateAndDisplayRiskIndicatorValues(index);

            //add the tab page for the current risk indicator code to the RiskIndicatorGrpTab
            if (RiskIndicatorGrpTab.TabPages.Count != 0)
                RiskIndicatorGrpTab.TabPages.Remove(this.tbpOtherRisks); //make sure tbpOtherRisks stays last
            // The Other Indicators page is removed and added again after each group page. It
            // therefore always stays the last page, and group page i keeps tab index i, which
            // BindRiskIndicatorEntriesToTabPage depends on.
            RiskIndicatorGrpTab.TabPages.Add(page);
            RiskIndicatorGrpTab.TabPages.Add(this.tbpOtherRisks);

            //bind the entry objects to the tabpages
            BindRiskIndicatorEntriesToTabPage(index);
         
        }

        /// <summary>
        /// Creates the tab page containing the history view
        /// </summary>
        private void CreateHistoryTabPage()
        {
            DataSet history_source = HTRiskIndicators.GetAssessmentHistory(baby_id);
            // The Assessments table always holds a frozen_date column that is not shown. More than
            // one column means there is real history to display; otherwise no history tab is
            // created.
            if (history_source.Tables["Assessments"].Columns.Count > 1)
            {
                TabPage page = new TabPage("Historical");
                ApplyTabTemplate(ref page);
                page.AutoScroll = true;
                page.Tag = "IsHistorical";
                page.Controls.Add(HistoryDisplayPanel);
                RiskIndicatorGrpTab.TabPages.Add(page);
                HistoryDisplayPanel.Location = new Point(5, 5);
                HistoryDisplayPanel.Visible = true;
                DisplayHistoryRecordsPresentView(history_source);
            }
        }
        /// <summary>
        /// Bind the derived RiskIndicatorEntry objects of each tabpage to the respective 
        /// created tab pages
        /// </summary>
        private void BindRiskIndicatorEntriesToTabPage(int page_index)
        {

            //create a panel and attach it to the tab page
            Panel panel = new Panel();
            // This assumes the group has at least one entry. An empty group would throw here on
            // element [0].
            panel.Location = new Point(RiskIndicatorEntriesForBaby[page_index][0].Location.X, RiskIndicatorEntriesForBaby[page_index][0].Location.Y);
            panel.BorderStyle = BorderStyle.Fixed3D;
            panel.Name = "pnlTabPage" + page_index.ToString();

            int initialPositionY = RiskIndicatorEntriesForBaby[page_index][0].Location.Y;
            // Entry positions are made relative to the first entry, so they can be placed inside
            // the panel. For example, entries at Y 26 and 50 move to Y 0 and 24.
            for (int child = 0; child < RiskIndicatorEntriesForBaby[page_index].Length; child++ )
                RiskIndicatorEntriesForBaby[page_index][child].Location = new Point(0, (RiskIndicatorEntriesForBaby[page_index][child].Location.Y - initialPositionY));
            // The panel height reaches the bottom edge of the last entry plus a 4 pixel margin.
            panel.Size = new Size(RiskIndicatorEntriesForBaby[page_index][0].Width, (RiskIndicatorEntriesForBaby[page_index][RiskIndicatorEntriesForBaby[page_index].Length - 1].Location.Y + RiskIndicatorEntriesForBaby[page_index][RiskIndicatorEntriesForBaby[page_index].Length - 1].Height + 4));


            // The page is looked up by index, which is only correct because group page i is at tab
            // index i while the tabs are being built.
            TabPage page = RiskIndicatorGrpTab.TabPages[page_index];
            page.Controls.Add(panel);

            //add the risk indicator entry objects to the panel so that it appears as though they are
            //children of the tab page itself
            panel.Controls.AddRange(RiskIndicatorEntriesForBaby[page_index]);

        }

        /// <summary>
        /// Clears the existing risk indicator entries from the tab page
        /// </summary>
        private void ClearRiskIndicatorEntriesFromTabPage(int page_index)
        {
            TabPage page = RiskIndicatorGrpTab.TabPages[page_index];
            RiskIndicatorEntry[] entries = RiskIndicatorEntriesForBaby[page_index];
           
            //go through each entry and remove it from the control collection of the tab page
            foreach (RiskIndicatorEntry entry in entries)
                page.Controls.Remove(entry);
        }

        /// <summary>
        /// Creates the label objects for the particular group
        /// </summary>
        /// <returns></returns>
        private Label[] CreateDisplayLabels()
        {
            Label[] labels = new Label[RiskIndicatorEntry.DISPLAY_COL_NAMES.Length];
            int y = 5;
            for (int i = 0; i < labels.Length; i++)
            {
                labels[i] = new Label();
                labels[i].Text = RiskIndicatorEntry.DISPLAY_COL_NAMES[i];
                // The current second is appended to the name so that labels made on different
                // pages or on a rebuild are less likely to share a name. Names can still repeat
                // within the same second.
                labels[i].Name = RiskIndicatorEntry.DISPLAY_COL_NAMES[i] + i.ToString() + System.DateTime.Now.Second.ToString();
                //Set up the location and alignment properties
                labels[i].Location = new Point(RiskIndicatorEntry.DISPLAY_CONTROL_LOCATION[i], y);
                labels[i].TextAlign = System.Drawing.ContentAlignment.MiddleCenter;

                //Set the display properties - font face and color
                labels[i].ForeColor = System.Drawing.Color.Black;
                labels[i].Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);
                labels[i].AutoSize = true;
            }
            return labels;
        }

        private void ApplyTabTemplate(ref TabPage page)
        {
            page.ForeColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.buttoncolor);
            page.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.formbackground);
            page.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.prompt_text);
        }


        /// <summary>
        /// First prepares and loads the group of risk indicators for the baby, then creates a set of risk indicator objects, performs formatting on the same
        /// and returns the array of risk indicators. Also sets the alignment properties of each RiskIndicator in the returned array.
        /// </summary>
        /// <param name="index">The index of the risk indicator group</param>
        /// <returns></returns>
        private RiskIndicatorEntry[] CreateAndDisplayRiskIndicatorValues(int index)
        {
            Guid rag_id = RiskIndGroupIds[index];

            Hashtable htTemp = new Hashtable();
            htTemp.Add("baby_id",baby_id);
            htTemp.Add("change_user_id",change_user_name);

            // A non-empty evaluation id is stored for this group. Otherwise eval_id[index] keeps
            // its default empty Guid and is passed on as-is.
            Guid evalid = HTRiskIndicators.GetRiskEval(baby_id, htTemp);
            if (evalid != System.Guid.Empty)
                eval_id [index] = evalid;

            //sets up the risk group
            HTRiskIndDataSet[index] = HTRiskIndicators.SetupRiskGroup(rag_id, eval_id[index], baby_id);

            DataTable curTable = HTRiskIndDataSet[index].Tables[0];

            //get the number of records in the group
            int cnt = curTable.Rows.Count;

            //get the number of records that have been assigned values before
            int existing_count = curTable.Select("is_new=0").Length;

            //create the number of risk indicator objects required and add them to the array
            bool exists = false;
            bool CBposted = false;

            string auto_fill;
            auto_fill = MainForm.Session.Facility.Settings.RequestSettingValue ("Automatic_Risk_Indicators", MainForm.Session.Site.Id
                        , MainForm.Session.Baby.ResponsibleFacility.Id, System.Guid.Empty
                        , MainForm.Session.User.Id, ref exists);

            // Rights are checked per group. If any row has been saved before, edit rights apply;
            // otherwise add rights apply. The result decides whether the entries are editable.
            if (existing_count > 0)
                CBposted = MainForm.Session.User.AccessRights.Contains("Edit Existing Records");
            else
                 CBposted = MainForm.Session.User.AccessRights.Contains("Add New Records");

            RiskIndicatorEntry[] RiskIndEntries = new RiskIndicatorEntry[cnt];

            // Entries stack downward from (20, 26) with a 2 pixel gap, each one below the bottom
            // of the entry before it.
            int x_position = 20, y_position = 26;

            //create the risk indicator entries
            for (int i = 0; i < cnt; i++)
            {
                DataRow Row = curTable.Rows[i];

                RiskIndEntries[i] = new RiskIndicatorEntry(Row, auto_fill, CBposted);
                RiskIndEntries[i].Location = new Point(x_position, y_position);
                y_position += RiskIndEntries[i].Height + 2;
            }

            //return the array of risk indicator entry objects 
            return RiskIndEntries;
        }


        /// <summary>
        /// Saves the automatically filled risks for the baby
        /// </summary>
        private void ProcessAutoRisks()
        {
            if (HTRiskIndicators == null)
                return;
            HTRiskIndicators.SaveAutoFillRisks(baby_id, change_user_name, true);
        }
        
        /// <summary>
        /// Dynamically repositions the save and history button depending on the current indicator display
        /// </summary>
        /// <param name="tab_page_index"></param>
        private void RePositionSaveAndHistoryButtons(int tab_page_index)
        {
            int pos_save_btn_x = 606, pos_save_btn_y = 60;
            if (RiskIndicatorGrpTab.TabPages[tab_page_index].Tag.ToString() == "IsRiskGroup")
            {
                // The Save button sits 60 pixels below the bottom edge of the last entry on the
                // page. It is hidden on the Other Indicators and Historical pages.
                int visisbleYPositionMax = RiskIndicatorEntriesForBaby[tab_page_index][RiskIndicatorEntriesForBaby[tab_page_index].Length - 1].Location.Y + RiskIndicatorEntriesForBaby[tab_page_index][RiskIndicatorEntriesForBaby[tab_page_index].Length - 1].Height + pos_save_btn_y;
                SaveBtn.Location = new Point(pos_save_btn_x, visisbleYPositionMax);
                ShowSaveButton();
                return;
            }            
            SaveBtn.Visible = false;
        }

        /// <summary>
        /// Shows the save button depending on the access rights of the user for new or existing records
        /// </summary>
        private void ShowSaveButton()
        {
            int existing_count = 0;
            // Unlike the per-group check, this one counts saved rows across all groups, so one
            // saved row anywhere means edit rights are needed.
            foreach (DataSet dataset in HTRiskIndDataSet)
            {
                DataTable curTable = dataset.Tables[0];
                existing_count += curTable.Select("is_new=0").Length;
            }

            if (existing_count > 0)
                SaveBtn.Visible = MainForm.Session.User.AccessRights.Contains("Edit Existing Records");
            else
                SaveBtn.Visible = MainForm.Session.User.AccessRights.Contains("Add New Records");
        }
        
        protected override void Dispose( bool disposing )
        {
			if( disposing )
			{
				if (components != null) 
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

        #endregion
        #region WinForms Designer Generated Code

        /// <summary>
        /// Validates the form and returns a Boolean value in accordance to the same
        /// </summary>
        /// <returns></returns>
        public override bool ValidateForm()
        {

            bool ColumnChanged = false;

            if (!ctlBabyNotes.Validation())
                return false;

            if (RiskIndicatorEntriesForBaby != null)
            {
                int groupIndex = 0;
                // groupIndex is declared outside the loop. The outer loop stops once a change is
                // found, so groupIndex is one past the changed group here.
                for (; groupIndex < RiskIndicatorEntriesForBaby.Length && !ColumnChanged; ++groupIndex)
                {
                    for (int i = 0; i < RiskIndicatorEntriesForBaby[groupIndex].Length; ++i)
                        if (RiskIndicatorEntriesForBaby[groupIndex][i].Changed)
                        {
                            ColumnChanged = true;
                            break;
                        }
                }
                if (ColumnChanged)
                {
                    // groupIndex minus 1 selects the group tab that changed.
                    RiskIndicatorGrpTab.SelectedIndex = groupIndex-1;
                    DialogResult Dres = CommonFunctions.ValidationPrompt("risk indicators");
                    if (Dres == System.Windows.Forms.DialogResult.Yes)
                    {
                        Save();
                        return true;
                    }
                    else if (Dres == System.Windows.Forms.DialogResult.No)
                        return true;
                    // Any result other than Yes or No, such as Cancel, stops the form from
                    // closing.
                    return false;
                }
            }
            return true;
        }


		
		#region Windows Form Designer generated code


////////////////////////////////////////////////


		private System.ComponentModel.IContainer components = null;

		private void InitializeComponent()
		{
			this.GroupDisplayPanel = new System.Windows.Forms.Panel();
			this.SaveBtn = new System.Windows.Forms.Button();
			this.RiskIndicatorGrpTab = new System.Windows.Forms.TabControl();
			this.tbpOtherRisks = new System.Windows.Forms.TabPage();
			this.pnlOtherIndicators = new System.Windows.Forms.Panel();
			this.HistoryDisplayPanel = new System.Windows.Forms.Panel();
			this.NoRecordsPresentLbl = new System.Windows.Forms.Label();
			this.MainPanel.SuspendLayout();
			this.GroupDisplayPanel.SuspendLayout();
			this.RiskIndicatorGrpTab.SuspendLayout();
			this.tbpOtherRisks.SuspendLayout();
			this.HistoryDisplayPanel.SuspendLayout();
			this.SuspendLayout();
			// 
			// MainPanel
			// 
			this.MainPanel.AutoScroll = true;
			this.MainPanel.Controls.Add(this.GroupDisplayPanel);
			// 
			// GroupDisplayPanel
			// 
			this.GroupDisplayPanel.Controls.Add(this.SaveBtn);
			this.GroupDisplayPanel.Controls.Add(this.RiskIndicatorGrpTab);
			this.GroupDisplayPanel.Location = new System.Drawing.Point(8, 8);
			this.GroupDisplayPanel.Name = "GroupDisplayPanel";
			this.GroupDisplayPanel.Size = new System.Drawing.Size(616, 376);
			this.GroupDisplayPanel.TabIndex = 0;
			// 
			// SaveBtn
			// 
			this.SaveBtn.Location = new System.Drawing.Point(192, 344);
			this.SaveBtn.Name = "SaveBtn";
			this.SaveBtn.Size = new System.Drawing.Size(75, 23);
			this.SaveBtn.TabIndex = 1;
			this.SaveBtn.Text = "Save";
			this.SaveBtn.Click += new System.EventHandler(this.SaveBtn_Click);
			// 
			// RiskIndicatorGrpTab
			// 
			this.RiskIndicatorGrpTab.Controls.Add(this.tbpOtherRisks);
			this.RiskIndicatorGrpTab.Dock = System.Windows.Forms.DockStyle.Fill;
			this.RiskIndicatorGrpTab.HotTrack = true;
			this.RiskIndicatorGrpTab.ItemSize = new System.Drawing.Size(0, 20);
			this.RiskIndicatorGrpTab.Location = new System.Drawing.Point(0, 0);
			this.RiskIndicatorGrpTab.Name = "RiskIndicatorGrpTab";
			this.RiskIndicatorGrpTab.Padding = new System.Drawing.Point(0, 0);
			this.RiskIndicatorGrpTab.SelectedIndex = 0;
			this.RiskIndicatorGrpTab.Size = new System.Drawing.Size(616, 376);
			this.RiskIndicatorGrpTab.TabIndex = 0;
			this.RiskIndicatorGrpTab.SelectedIndexChanged += new System.EventHandler(this.RiskIndicatorGrpTab_SelectedIndexChanged);
			// 
			// tbpOtherRisks
			// 
			this.tbpOtherRisks.Controls.Add(this.pnlOtherIndicators);
			this.tbpOtherRisks.Location = new System.Drawing.Point(4, 24);
			this.tbpOtherRisks.Name = "tbpOtherRisks";
			this.tbpOtherRisks.Size = new System.Drawing.Size(608, 348);
			this.tbpOtherRisks.TabIndex = 0;
			this.tbpOtherRisks.Text = "Other Indicators";
			this.tbpOtherRisks.UseVisualStyleBackColor = true;
			// 
			// pnlOtherIndicators
			// 
			this.pnlOtherIndicators.Dock = System.Windows.Forms.DockStyle.Fill;
			this.pnlOtherIndicators.Location = new System.Drawing.Point(0, 0);
			this.pnlOtherIndicators.Name = "pnlOtherIndicators";
			this.pnlOtherIndicators.Padding = new System.Windows.Forms.Padding(5);
			this.pnlOtherIndicators.Size = new System.Drawing.Size(608, 348);
			this.pnlOtherIndicators.TabIndex = 2;
			// 
			// HistoryDisplayPanel
			// 
			this.HistoryDisplayPanel.Controls.Add(this.NoRecordsPresentLbl);
			this.HistoryDisplayPanel.Location = new System.Drawing.Point(10, 416);
			this.HistoryDisplayPanel.Name = "HistoryDisplayPanel";
			this.HistoryDisplayPanel.Size = new System.Drawing.Size(616, 192);
			this.HistoryDisplayPanel.TabIndex = 1;
			// 
			// NoRecordsPresentLbl
			// 
			this.NoRecordsPresentLbl.AutoSize = true;
			this.NoRecordsPresentLbl.Location = new System.Drawing.Point(192, 16);
			this.NoRecordsPresentLbl.Name = "NoRecordsPresentLbl";
			this.NoRecordsPresentLbl.Size = new System.Drawing.Size(101, 14);
			this.NoRecordsPresentLbl.TabIndex = 1;
			this.NoRecordsPresentLbl.Text = "No History Records";
			this.NoRecordsPresentLbl.Visible = false;
			// 
			// RiskIndicatorForm
			// 
			this.AcceptButton = this.SaveBtn;
			this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
			this.ClientSize = new System.Drawing.Size(1024, 768);
			this.Name = "RiskIndicatorForm";
			this.MainPanel.ResumeLayout(false);
			this.GroupDisplayPanel.ResumeLayout(false);
			this.RiskIndicatorGrpTab.ResumeLayout(false);
			this.tbpOtherRisks.ResumeLayout(false);
			this.HistoryDisplayPanel.ResumeLayout(false);
			this.HistoryDisplayPanel.PerformLayout();
			this.ResumeLayout(false);

		}

#endregion

////////////////////////////////////////////

        #region EventProcessingRegion
        

        /// <summary>
        /// Performs the save operation and returns to the babylist view
        /// </summary>
        private void Save()
        {
            //save the entries for both the group display and history display panes
            bool ProtocolTransition = true;
            int tabPageIndex;

            // The save only covers the group on the selected tab. It relies on every tab change
            // having prompted for unsaved edits on the tab being left.
            tabPageIndex = RiskIndicatorGrpTab.SelectedIndex;
            //the save button is now situtated independently
            SaveValuesToDataBase(tabPageIndex, ref ProtocolTransition);

            //if the save operation is successfully completed, we return back to the baby list view
            if (ProtocolTransition)
            {
                MainForm.Session.BabyList.bReloadBabyList = true;
                ReturnToBabyListView();
            }
        }
//Handles the click event of the Save button
        private void SaveBtn_Click(object sender, System.EventArgs e)
        {
            Save(); //Same as the Form Save
        }

        /// <summary>
        /// Displays the label denoting that there are no records for the baby on the group display
        /// panel. This is used to prevent the label positions from overlapping the name
        /// of the baby which appears at the top.
        /// </summary>
        private void DisplayHistoryRecordsAbsentView()
        {
            NoRecordsPresentLbl.Location = new Point(10, 10);
            NoRecordsPresentLbl.Visible = true;
        }

        /// <summary>
        /// Displays the label denoting that there are records for the baby on the group display
        /// panel. This is used to prevent the label positions from overlapping the name
        /// of the baby which appears at the top.
        /// </summary>
        private void DisplayHistoryRecordsPresentView(DataSet source)
        {

            if (!IsHistoryInformationForBabyCached())
            {
                CreateAndDisplayHistoryInfo(source);
               
            }
        }

        private void CreateAndDisplayHistoryInfo(DataSet source)
        {
            NoRecordsPresentLbl.Visible = false;
            //now iterate through each row and display all entries for each class
            DataTable curtable = source.Tables["Assessments"];

            int recordNo = curtable.Rows.Count;
            int colCount = curtable.Columns.Count;
            // One slot fewer than the column count, because frozen_date is left out of the
            // display.
            string[] colNames = new String [colCount - 1];

            int index = 0;
            foreach (DataColumn col in curtable.Columns)
                if (String.Compare(col.ColumnName, "frozen_date") != 0)
                {
                    colNames[index] = col.ColumnName;
                    ++index;
                }

            // The panel is 88 pixels wide per column, frozen_date included. For example, 5 columns
            // give a width of 440.
            int pnlWidth = curtable.Columns.Count * 88;
            HistoryDisplayPanel.Width = pnlWidth;
            RiskHistoryValues = new RiskHistoryEntry[recordNo, colCount];

            int x;
            int y = 20;
            for (int row = 0; row < recordNo; ++row)
            {
                // Cells overlap by 10 pixels horizontally, and rows are spaced by the height of
                // the first cell plus 10.
                x = 1;
                for (int col = 0; col < colNames.Length; ++col)
                {
                    string colname = colNames[col];
                    string value = curtable.Rows[row][colname].ToString();
                    RiskHistoryValues[row, col] = new RiskHistoryEntry(colname, value);
                    RiskHistoryValues[row, col].Location = new Point(x, y);

                    x += RiskHistoryValues[row, col].Width -10;
                    HistoryDisplayPanel.Controls.Add(RiskHistoryValues[row, col]);
                }
                y += RiskHistoryValues[row, 0].Height+10;
            }
        }

        private bool IsHistoryInformationForBabyCached()
        {
            return (RiskHistoryValues != null);
        }


        private void RiskIndicatorGrpTab_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            // This ignores re-entrant events raised by NavigateToTabPage, which resets the
            // selection to the current tab, and a selection of -1.
            if (RiskIndicatorGrpTab.SelectedIndex == current_tabpage_index || RiskIndicatorGrpTab.SelectedIndex < 0)
                return;

            selected_tabpage_index = RiskIndicatorGrpTab.SelectedIndex;

            //1.- We save the input that was provided on the current group page if it has been updated

            //we only check whether the current tabpage has changed provided it is a pure risk group tab
            //and not the history tab nor the OtherRisks Tab

            if (RiskIndicatorGrpTab.TabPages[current_tabpage_index].Tag.ToString() == "IsRiskGroup")
            {
                if (HasEntriesOnTabPageChanged(current_tabpage_index))
                {
                    // The selection is moved back to the page that changed so the prompt is shown
                    // over it. Because the index equals current_tabpage_index, that event returns
                    // early.
                    NavigateToTabPage(current_tabpage_index); //this is necessary because the focus initially is with the new TabPage
                    PromptAndPerformUserPreferenceOnEntryChanges();
                }
            }
            //2.- Now navigate to the selected tab page
            NavigateToTabPage(selected_tabpage_index);
            current_tabpage_index = selected_tabpage_index; //update the current tabpage index with the value corr. to the selected index

            if (RiskIndicatorGrpTab.TabPages[selected_tabpage_index].Tag.ToString() == "IsOtherRisks")
            {
                // The notes are reloaded from the database every time the Other Indicators tab is
                // opened.
                this.ctlBabyNotes.LoadDataFromDatabase(MainForm.Session.Baby.Id, new Guid("12121212-FA1C-4398-9230-045D3CE59602"), System.Guid.Empty);
                ctlBabyNotes.Property_Name_Filter = "OtherRisk";
            }

            //3.- Now set the save button under the new page location
            RePositionSaveAndHistoryButtons(selected_tabpage_index);

        }


///Checks whether entries on a Risk Indicator tab page have changed
        private bool HasEntriesOnTabPageChanged(int TabPageIndex)
        {
            if (RiskIndicatorGrpTab.TabPages[TabPageIndex].Tag.ToString() != "IsRiskGroup")
                return false;

            RiskIndicatorEntry[] entries = RiskIndicatorEntriesForBaby[TabPageIndex];
            bool changed = false;

            for (int i = 0; (i < entries.Length) && (!changed); i++)
            {
                changed = entries[i].Changed;
            }
            return changed;
        }


        /// <summary>
        /// Navigate to the desired risk group tab page represented by the corresponding code
        /// </summary>
        private void NavigateToTabPage(int desired_page_index)
        {
            RiskIndicatorGrpTab.SelectedIndex = desired_page_index;
        }

        private void PromptAndPerformUserPreferenceOnEntryChanges()
        {
            if (CommonUtilityMethods.GetConfirmationFromUser("Do you want to Save Changes?"))
            {
                bool ProtocolTransition = false;
                // A transition flag of false is passed in, and the save does not return to the
                // baby list here. The result flag is not used.
                SaveValuesToDataBase(current_tabpage_index, ref ProtocolTransition);

                //refresh the tab page collection and reset the tabpage selection to zero
                // The selection moves while the pages are removed and added, so the handler is
                // detached until the tabs are rebuilt.
                this.RiskIndicatorGrpTab.SelectedIndexChanged -= new System.EventHandler(this.RiskIndicatorGrpTab_SelectedIndexChanged);
                this.RiskIndicatorGrpTab.Controls.Clear();
                if (!CreateTabPagesForRiskIndGroups())
                    throw new DBNonExistantRowException("No Risk Indicator Groups defined");
                CreateHistoryTabPage();
                this.RiskIndicatorGrpTab.SelectedIndexChanged += new System.EventHandler(this.RiskIndicatorGrpTab_SelectedIndexChanged);
            }
            else
            {
                RollBackAllChanges(current_tabpage_index);
            }
        }

        private void ReturnToBabyListView()
        {
            //redirected to the main form
            MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.BabyList);   
        }

        /// <summary>
        /// Updates the values of the Risk Group for the current tab page index to the database
        /// </summary>
        /// <param name="rowIndex"></param>
        /// <param name="TransitionTaken"></param>
        private void SaveValuesToDataBase(int rowIndex, ref bool TransitionTaken)
        {
            //currently, we can have a mixture of items being edited as well as those which have already 
            //had a value and are being updated here, we cannot tell apart the sets here, so
            //all the records are updated.
            bool HasRiskYesEntries = false;

            // rowIndex is a tab page index and is only valid for group pages. The Other Indicators
            // and Historical pages have no entry in these arrays.
            Guid rag_id = RiskIndGroupIds[rowIndex];
            RiskIndicatorEntry[] RiskIndEntries = RiskIndicatorEntriesForBaby[rowIndex];
            DataTable curTable = HTRiskIndDataSet[rowIndex].Tables[0];

            for (int i = 0; i < RiskIndEntries.Length; i++)
            {
                ////We enter the resultand the details column values at the cell level
                ////If the corresponding Yes and No radio buttons have been touched 
                ////after an actual editing session
                ////The additional check for editing ensures that the values are entered
                ////for a record only if it is first edited at least once.
                if (!HasRiskYesEntries)
                    if (RiskIndEntries[i].IsRiskYes)
                        HasRiskYesEntries = true;

                // The rows are assumed to be in the same order as the entries, since both were
                // created from curTable.Rows in the same order.
                curTable.Rows[i]["result"] = RiskIndEntries[i].Result;
                curTable.Rows[i]["details"] = RiskIndEntries[i].Details;

                // The user name is only filled in on rows that have none yet, so an existing
                // change_user_id is kept.
                if (IsInvalidString(curTable.Rows[i]["change_user_id"].ToString()))
                {
                    curTable.Rows[i]["change_user_id"] = change_user_name;
                }

                //all the records are not new from here on
                curTable.Rows[i]["is_new"] = false;
            }

            //update the results to the database
            HTRiskIndicators.UpdateRiskResults(HTRiskIndDataSet[rowIndex], eval_id[rowIndex], rag_id, baby_id);

            //commit the changes for the particular tabpage after it has been written to the database
            CommitAllChanges(rowIndex); //commit all the changes as of now in case of success

            //toggle the protocol
            CommonFunctions.UpdateProtocol(ref TransitionTaken);

            //Update all the objects of MainForm to conform to the changes
            MainForm.Session.Baby.HasRisks = HasRiskYesEntries;
            MainForm.htNav.MainForm.frmAction.FileFolderRefresh();
        }

        private void CommitAllChanges(int tab_page_index)
        {
            RiskIndicatorEntry[] entries = RiskIndicatorEntriesForBaby[tab_page_index];
            foreach (RiskIndicatorEntry entry in entries)
            {
                entry.Commit();
            }
        }

        private void RollBackAllChanges(int tab_page_index)
        {
            RiskIndicatorEntry[] entries = RiskIndicatorEntriesForBaby[tab_page_index];
            foreach (RiskIndicatorEntry entry in entries)
            {
                entry.RollBack();
            }
        }

        private bool IsInvalidString(string name)
        {
            return ((name == "") || (name == string.Empty)) || (name == null);
        }

        private void RiskIndicatorForm_Resize(object sender, System.EventArgs e)
        {
            // The group panel follows the form size, with margins of 25 pixels in height and 35 in
            // width, and the history panel is 50 pixels shorter than the tab control.
            GroupDisplayPanel.Height = this.ClientRectangle.Height - 25;
            GroupDisplayPanel.Width = this.ClientRectangle.Width - 35;
            HistoryDisplayPanel.Height = RiskIndicatorGrpTab.Height-50;
        }
        #endregion
	}
        #endregion
}
