/*
 * Lets the user build a custom report. Columns move from the available table into the selected
 * table, up to three sort lists are rebuilt from the selected rows, and the general and advanced
 * criteria controls supply the filter. Generating joins those filters through
 * ReportLauncherWhere.Combine and sends the selected ids, their first or recent rules and a sort
 * on col1..col8 to the generator, then binds the returned table to the grid. Saving writes the
 * whole screen to XML through DSUserDefinedReport, and loading a saved id maps it back. The
 * position of each row in dtSelected is shared state: it fixes the result column, the sort list
 * index and the saved column number. The baby basket methods read baby ids back from whatever
 * table the grid shows.
 */
using System;
using System.Collections;
using System.Data;
using System.Windows.Forms;
using HiTrack_4_Reports;
using HiTrack_4_Win_PL.Common;

namespace HiTrack_4_Win_PL.Forms
{
    /// <summary>
    /// User defined report: the user picks up to eight columns (elements), up to three sort
    /// columns and the general and advanced criteria, generates the report into the grid, and
    /// saves the definition under a name. Opened with the id of a saved report it loads that
    /// definition. The babies of the result can be added to the baby basket.
    /// </summary>
    public partial class ReportLauncherUserDefinedReportForm : ReportLaucherBaseForm
    {
        /// <summary>
        /// Created once in the constructor with the session connection and facility criteria. Every
        /// load, generate and save goes through it, and reportExtraCondition1 also receives it as
        /// its IReport.
        /// </summary>
        private UserDefinedReportGenerator generator;
        /// <summary>
        /// Guid.Empty until a definition is loaded or saved. btnSave_Click passes it to SaveUDR and
        /// stores the id that comes back, so repeated saves reuse that id.
        /// </summary>
        private Guid reportID = Guid.Empty;
        private DataTable dtAvailable;
        /// <summary>
        /// Row order matters: row n becomes result column col{n}, sort list entry n and saved
        /// col_number n.
        /// </summary>
        private DataTable dtSelected;
        private DataSet dsReportDDL;
        /// <summary>
        /// Set in the constructor after initializeVariables, so showPanelAdvCriteria does not
        /// initialize the advanced criteria control a second time.
        /// </summary>
        private bool isAdvCriteriaSetUp = false;

        public ReportLauncherUserDefinedReportForm()
        {
            InitializeComponent();

            CommonFunctions.ApplyButtonTemplate(ref btnAddElement);
            CommonFunctions.ApplyButtonTemplate(ref btnRemoveElement);
            CommonFunctions.ApplyButtonTemplate(ref btnReport);
            CommonFunctions.ApplyButtonTemplate(ref btnSave);
            CommonFunctions.ApplyButtonTemplate(ref btnCancel);

            MainForm.htNav.TitleHeader = "User Defined Report";
            MainForm.htNav.TitleHeaderCount = 0;

            // The advanced criteria panel starts hidden near the top left. showPanelAdvCriteria
            // and showPanelCriteria swap it with the general criteria panel.
            panelAdvCriteria.Visible = false;
            panelAdvCriteria.Location = new System.Drawing.Point(24, 24);

            // The generator must exist before reportExtraCondition1.initializeVariables, which
            // receives it as an IReport.
            generator = new UserDefinedReportGenerator(MainForm.Session.DataConnection.ConnectString);
            generator.SetUpCriteria(MainForm.Session.Facility.Id, MainForm.Session.User.Id, MainForm.Session.Facility.FacilityDoctors);

            reportExtraConditionGrid1.SetParentForm(this);
            // ReportElement.m_Elements is static, so elements left by an earlier report form would
            // otherwise still be present when this form's criteria controls start.
            if (HiTrack_4_Win_PL.Controls.ReportCondition.ReportElement.m_Elements != null)
            {
                HiTrack_4_Win_PL.Controls.ReportCondition.ReportElement.m_Elements.Clear();
                HiTrack_4_Win_PL.Controls.ReportCondition.ReportElement.m_Elements = null;
            }
            dsReportDDL = HiTrack_4_Reports.ReportCommon.getReportDDL(MainForm.Session.DataConnection.ConnectString);
            reportGeneralCondition1.loadDDLData(ref dsReportDDL);
            IReport report = generator;
            reportExtraCondition1.initializeVariables(ref report);
            isAdvCriteriaSetUp = true;

            // Both list boxes bind straight to these tables, so rows added to or deleted from
            // dtSelected show in lstSelected without further code.
            dtAvailable = generator.GetAvailableElementsDataTable();
            dtSelected = generator.GetSelectedElementsDataTable();
            lstAvailable.DataSource = dtAvailable;
            lstAvailable.DisplayMember = "display_column";
            lstAvailable.ValueMember = "id";
            lstSelected.DataSource = dtSelected;
            lstSelected.DisplayMember = "display_column";
            lstSelected.ValueMember = "id";
            // Index 0, Recent, becomes DESC and index 1, First, becomes ASC in
            // btnAddElement_Click.
            ddlSelectionRule.Items.AddRange(new object[] { "Recent", "First" });
            ddlSelectionRule.SelectedIndex = 0;
            BindSortDDLs();
        }

        /// <summary>
        /// Opens a saved user defined report.
        /// </summary>
        public ReportLauncherUserDefinedReportForm(Guid userDefinedReportID) : this()
        {
            // The chained constructor has already built the generator and bound the lists that
            // SetUIFromUDRDefinition fills.
            reportID = userDefinedReportID;
            if (reportID != Guid.Empty)
            {
                try
                {
                    SetUIFromUDRDefinition(generator.LoadUDR(MainForm.Session.User.Id, MainForm.Session.Facility.Id, reportID));
                }
                catch (Exception ex)
                {
                    MessageBox.Show("Report Not Loaded. " + ex.Message, "HI*TRACK");
                    // Forgets the id so a later save passes Guid.Empty rather than the id of the
                    // definition that failed to load.
                    reportID = Guid.Empty;
                }
            }
        }

        #region Elements and sorting

        private void btnAddElement_Click(object sender, EventArgs e)
        {
            if (lstAvailable.SelectedIndex < 0) return;
            // The limit is checked against dtSelected before any row is built.
            if (dtSelected.Rows.Count >= UserDefinedReportGenerator.MAX_ELEMENTS_TO_INCLUDE)
            {
                MessageBox.Show("A maximum of " + UserDefinedReportGenerator.MAX_ELEMENTS_TO_INCLUDE + " columns can be selected for this report.", "HI*TRACK");
                return;
            }
            DataRow available = ((DataRowView)lstAvailable.SelectedItem).Row;
            // An element marked "*" holds several values per baby; the rule picks the first or
            // the most recent one.
            string rule = "";
            if (available["requires_selection_rule"].ToString() == "*")
                rule = ddlSelectionRule.SelectedIndex == 1 ? "ASC" : "DESC";
            AddSelected(available["id"].ToString(), rule);
        }

        private void AddSelected(string elementID, string rule)
        {
            // Single quotes are doubled so the id can sit inside the filter literal. An id that is
            // no longer in the available table is skipped without a message, which also drops such
            // columns when a saved definition is loaded.
            DataRow[] found = dtAvailable.Select("id = '" + elementID.Replace("'", "''") + "'");
            if (found.Length == 0) return;
            DataRow row = dtSelected.NewRow();
            // Copies only the columns both tables share that are not computed by an expression in
            // the available table.
            foreach (DataColumn col in dtSelected.Columns)
                if (dtAvailable.Columns.Contains(col.ColumnName) && dtAvailable.Columns[col.ColumnName].Expression == "")
                    row[col.ColumnName] = found[0][col.ColumnName];
            row["selection_rule"] = rule;
            // Example: description "Test Date" with rule ASC shows as "Test Date (First)", with
            // DESC as "Test Date (Recent)", and with an empty rule unchanged.
            row["display_column"] = found[0]["description"].ToString() + (rule == "ASC" ? " (First)" : rule == "DESC" ? " (Recent)" : "");
            dtSelected.Rows.Add(row);
            BindSortDDLs();
        }

        private void btnRemoveElement_Click(object sender, EventArgs e)
        {
            if (lstSelected.SelectedIndex < 0) return;
            ((DataRowView)lstSelected.SelectedItem).Row.Delete();
            // Delete only marks a row that was accepted earlier. AcceptChanges removes it from
            // Rows, so the positions used by the sort lists and column numbers close up.
            dtSelected.AcceptChanges();
            BindSortDDLs();
        }

        /// <summary>
        /// The sort lists offer the selected columns, with a blank first entry for no sort.
        /// </summary>
        private void BindSortDDLs()
        {
            foreach (ComboBox ddl in new ComboBox[] { ddlSort1, ddlSort2, ddlSort3 })
            {
                // Each list keeps its earlier choice by display text if that column is still
                // selected, otherwise it falls back to the blank entry. Removing a column
                // therefore clears any sort that used it.
                object previous = ddl.SelectedItem;
                ddl.Items.Clear();
                ddl.Items.Add("");
                foreach (DataRow dr in dtSelected.Rows)
                    ddl.Items.Add(dr["display_column"].ToString());
                ddl.SelectedItem = (previous != null && ddl.Items.Contains(previous)) ? previous : "";
            }
        }

        /// <summary>
        /// SQL sort on the result columns (col1..col8, dates converted) and its text.
        /// </summary>
        private string[] sortClause()
        {
            string sortNumbers = "", sortText = "";
            ComboBox[] ddls = { ddlSort1, ddlSort2, ddlSort3 };
            CheckBox[] ascending = { cbxAscending1, cbxAscending2, cbxAscending3 };
            for (int i = 0; i < ddls.Length; i++)
            {
                // Index 0 is the blank entry, so index n names the nth selected column, which is
                // result column col{n}.
                if (ddls[i].SelectedIndex <= 0) continue;
                string column = "col" + ddls[i].SelectedIndex.ToString();
                string ascendText = ascending[i].Checked ? " ASC," : " DESC,";
                // Columns whose display text contains "date" in any letter case are converted and
                // sorted as datetime.
                sortNumbers += (ddls[i].Text.ToLower().Contains("date") ? "convert(datetime," + column + ")" : column) + ascendText;
                sortText += ddls[i].Text + ascendText;
            }
            // Element 0 is the SQL order and element 1 the readable text, each without its
            // trailing comma; both are empty when no sort is chosen. Example: ddlSort1 on the
            // second column "Test Date" with ascending checked, and ddlSort2 on the first column
            // unchecked, give "convert(datetime,col2) ASC,col1 DESC".
            return new string[] { sortNumbers.TrimEnd(','), sortText.TrimEnd(',') };
        }

        #endregion

        #region Definition

        private string GetUDRDefinitionFromUI()
        {
            DSUserDefinedReport udr = new DSUserDefinedReport();
            // The options, dates and three facility Guids are written as named rows that
            // SetUIFromUDRDefinition looks up by the same names.
            udr.ReportOptions.AddReportOptionsRow("Title", txtReportName.Text.Trim());
            udr.ReportOptions.AddReportOptionsRow("Date Option", reportGeneralCondition1.DateFilterOption);
            udr.ReportOptions.AddReportOptionsRow("Test Type Option", reportGeneralCondition1.TestTypeFilterOption);
            udr.DateCriteria.AddDateCriteriaRow("Start Date", reportGeneralCondition1.StartDateForProcessing);
            udr.DateCriteria.AddDateCriteriaRow("End Date", reportGeneralCondition1.EndDateForProcessing);
            udr.GuidCriteria.AddGuidCriteriaRow("Birth Facility", reportGeneralCondition1.BirthFacility);
            udr.GuidCriteria.AddGuidCriteriaRow("IP Facility", reportGeneralCondition1.IPScreeningSite);
            udr.GuidCriteria.AddGuidCriteriaRow("Nursery", reportGeneralCondition1.Nursery);

            ComboBox[] ddls = { ddlSort1, ddlSort2, ddlSort3 };
            CheckBox[] ascending = { cbxAscending1, cbxAscending2, cbxAscending3 };
            for (int i = 0; i < ddls.Length; i++)
            {
                // Always writes three sort rows numbered 1 to 3. An unused list gets an empty
                // column id; otherwise the list index minus one picks the selected row.
                string col = ddls[i].SelectedIndex > 0 ? dtSelected.Rows[ddls[i].SelectedIndex - 1]["id"].ToString() : "";
                udr.SortCriteria.AddSortCriteriaRow(col, (short)(i + 1), ascending[i].Checked ? "Y" : "N");
            }

            // Columns are numbered from 1 in dtSelected order, the order that loading restores.
            short number = 1;
            foreach (DataRow dr in dtSelected.Rows)
                udr.ColumnSelection.AddColumnSelectionRow(dr["id"].ToString(), number++, dr["selection_rule"].ToString());

            DataTable adv = reportExtraConditionGrid1.AdvancedCriteriaData;
            // The advanced criteria travel inside the same XML under the table name advCriteria,
            // which SetUIFromUDRDefinition checks for.
            adv.TableName = "advCriteria";
            ((DataSet)udr).Tables.Add(adv);
            return udr.GetXml();
        }

        private void SetUIFromUDRDefinition(DSUserDefinedReport udr)
        {
            DataSet ds = udr;
            DataRow[] rows = ds.Tables["ReportOptions"].Select("option_name='Title'");
            // Each option is applied only when exactly one row matches. A missing or duplicated
            // row leaves the control as it is.
            if (rows.Length == 1) txtReportName.Text = rows[0]["option_value"].ToString();
            rows = ds.Tables["ReportOptions"].Select("option_name='Date Option'");
            if (rows.Length == 1) reportGeneralCondition1.DateFilterOption = rows[0]["option_value"].ToString();
            rows = ds.Tables["ReportOptions"].Select("option_name='Test Type Option'");
            if (rows.Length == 1) reportGeneralCondition1.TestTypeFilterOption = rows[0]["option_value"].ToString();
            rows = ds.Tables["DateCriteria"].Select("element_name='Start Date'");
            if (rows.Length == 1) reportGeneralCondition1.StartDateForProcessing = (DateTime)rows[0]["date_value"];
            rows = ds.Tables["DateCriteria"].Select("element_name='End Date'");
            if (rows.Length == 1) reportGeneralCondition1.EndDateForProcessing = (DateTime)rows[0]["date_value"];
            foreach (DataRow dr in ds.Tables["GuidCriteria"].Rows)
            {
                switch (dr["element_name"].ToString())
                {
                    case "Birth Facility": reportGeneralCondition1.BirthFacility = (Guid)dr["guid_value"]; break;
                    case "IP Facility": reportGeneralCondition1.IPScreeningSite = (Guid)dr["guid_value"]; break;
                    case "Nursery": reportGeneralCondition1.Nursery = (Guid)dr["guid_value"]; break;
                }
            }

            // Rows are rebuilt through AddSelected in col_number order, so display texts and sort
            // lists are regenerated and unknown ids are dropped.
            dtSelected.Rows.Clear();
            foreach (DataRow dr in ds.Tables["ColumnSelection"].Select("", "col_number"))
                AddSelected(dr["col_name"].ToString(), dr["selection_rule"].ToString());

            ComboBox[] ddls = { ddlSort1, ddlSort2, ddlSort3 };
            CheckBox[] ascending = { cbxAscending1, cbxAscending2, cbxAscending3 };
            // Sort rows are read in sort_order, and at most three are used.
            DataRow[] sorts = ds.Tables["SortCriteria"].Select("", "sort_order");
            for (int i = 0; i < sorts.Length && i < ddls.Length; i++)
            {
                // The list is set to the position of the matching id in dtSelected plus one for
                // the blank entry. An id that is not found leaves that list unchanged, while the
                // ascending box is set regardless.
                for (int j = 0; j < dtSelected.Rows.Count; j++)
                    if (dtSelected.Rows[j]["id"].ToString() == sorts[i]["col_name"].ToString())
                        ddls[i].SelectedIndex = j + 1;
                ascending[i].Checked = sorts[i]["ascending"].ToString() == "Y";
            }

            // Definitions without an advCriteria table leave the grid's criteria as they are. A
            // copy is assigned so the grid's table does not belong to the loaded dataset.
            if (ds.Tables.Contains("advCriteria"))
                reportExtraConditionGrid1.AdvancedCriteriaData = ds.Tables["advCriteria"].Copy();
        }

        #endregion

        public override void showPanelCriteria()
        {
            panelAdvCriteria.Visible = false;
            panelCriteria.Visible = true;
        }

        public override void showPanelAdvCriteria(string mode, HiTrack_4_Reports.Reports.FilterCondition condition)
        {
            panelCriteria.Visible = false;
            panelAdvCriteria.Visible = true;
            // Initializes only if the constructor has not already done so.
            if (!isAdvCriteriaSetUp)
            {
                IReport report = generator;
                reportExtraCondition1.initializeVariables(ref report);
                isAdvCriteriaSetUp = true;
            }
            reportExtraCondition1.setup(mode, condition);
        }

        public override void refreshAdvCriteria(string mode, HiTrack_4_Reports.Reports.FilterCondition condition)
        {
            reportExtraConditionGrid1.refreshGrid(mode, condition);
        }

        private void btnReport_Click(object sender, EventArgs e)
        {
            // The duplicate check compares list indices and ignores blank entries. Example:
            // ddlSort1 and ddlSort3 both at index 2 stop the report; ddlSort2 and ddlSort3 both at
            // 0 do not.
            if ((ddlSort1.SelectedIndex > 0 && (ddlSort1.SelectedIndex == ddlSort2.SelectedIndex || ddlSort1.SelectedIndex == ddlSort3.SelectedIndex))
                || (ddlSort2.SelectedIndex > 0 && ddlSort2.SelectedIndex == ddlSort3.SelectedIndex))
            {
                MessageBox.Show("A column has been specified more than once in the Sort By list. Columns in the Sort By list must be unique.", "HI*TRACK");
                return;
            }
            if (dtSelected.Rows.Count < UserDefinedReportGenerator.MIN_ELEMENTS_TO_INCLUDE)
            {
                MessageBox.Show("Please select at least one column, and a maximum of 8 columns for this report", "HI*TRACK");
                return;
            }
            // Further checks belong to the general criteria control; a false result stops here.
            if (!reportGeneralCondition1.IsOKToGenerateReport()) return;

            string elements = "", functions = "";
            foreach (DataRow dr in dtSelected.Rows)
            {
                // Ids and rules are comma-joined in the same row order, and an empty rule is sent
                // as DESC. Example: row A with no rule and row B with ASC give "A,B" and
                // "DESC,ASC".
                elements += (elements == "" ? "" : ",") + dr["id"].ToString();
                functions += (functions == "" ? "" : ",") + (dr["selection_rule"].ToString() == "ASC" ? "ASC" : "DESC");
            }

            try
            {
                MainForm.ShowUserWaitUI(true);
                // The filter is the general and advanced where clauses, joined and restricted to
                // the facility by ReportLauncherWhere.Combine. Only the SQL half of sortClause is
                // sent.
                UserDefinedReportGenerationRequest request = new UserDefinedReportGenerationRequest(
                    ReportLauncherWhere.Combine(reportGeneralCondition1.GeneralConditionWhereClause(), reportExtraConditionGrid1.ExtraConditionWhereClause()),
                    sortClause()[0], elements, functions);
                DataTable result = generator.GenerateReport(request);
                grdResults.DataSource = result;
                MainForm.ShowUserWaitUI(false);
                // An empty result still replaces the grid's contents before the message appears.
                if (!generator.ResultsPresentInReportData)
                    MessageBox.Show("No data retrieved with the current search criteria. Please try changing your criteria.", "HI*TRACK");
            }
            catch (HiTrack_4_Reports.Exceptions.QueryTooComplex)
            {
                // Each catch turns the wait UI off, since the exception skipped the call inside
                // the try block.
                MainForm.ShowUserWaitUI(false);
                MessageBox.Show("The criteria you have selected is too complex.\nPlease try simplifying your criteria.");
            }
            catch (Exception ex)
            {
                MainForm.ShowUserWaitUI(false);
                MessageBox.Show("An unexpected error occurred when generating the report.\n\nDetails:\n" + ex.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
        }

        private void btnSave_Click(object sender, EventArgs e)
        {
            if (dtSelected.Rows.Count < UserDefinedReportGenerator.MIN_ELEMENTS_TO_INCLUDE)
            {
                MessageBox.Show("Please select at least one column, and a maximum of 8 columns for this report", "HI*TRACK");
                return;
            }
            if (txtReportName.Text.Trim() == "")
            {
                MessageBox.Show("Please enter a name for this report.", "HI*TRACK");
                return;
            }
            try
            {
                // The returned id replaces reportID so later saves go to the same definition.
                reportID = generator.SaveUDR(MainForm.Session.User.Id, MainForm.Session.Facility.Id, reportID, GetUDRDefinitionFromUI(), txtReportName.Text.Trim());
                MessageBox.Show("Report saved.", "HI*TRACK");
            }
            catch (Exception ex)
            {
                MessageBox.Show("HI*TRACK was unable to save the report.\n\nDetails:\n" + ex.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.Reports);
        }

        #region Baby basket

        /// <summary>
        /// Name of the result column holding the baby id, or null.
        /// </summary>
        private string BabyIDColumn()
        {
            DataTable dt = grdResults.DataSource as DataTable;
            if (dt == null) return null;
            // id takes precedence over baby_id when both exist. null means the grid holds no
            // DataTable or neither column is present.
            if (dt.Columns.Contains("id")) return "id";
            if (dt.Columns.Contains("baby_id")) return "baby_id";
            return null;
        }

        /// <summary>
        /// Every baby of the generated report (baby basket, add all).
        /// </summary>
        public ArrayList GetAllBabyIDsFromUDR()
        {
            ArrayList ids = new ArrayList();
            string column = BabyIDColumn();
            if (column == null) return ids;
            foreach (DataRow dr in ((DataTable)grdResults.DataSource).Rows)
            {
                Guid id;
                // Skips null cells and text that is not a Guid, and adds each baby once even if it
                // appears in several rows.
                if (dr[column] != DBNull.Value && Guid.TryParse(dr[column].ToString(), out id) && !ids.Contains(id))
                    ids.Add(id);
            }
            return ids;
        }

        /// <summary>
        /// The baby of the current result row (baby basket, add selected); Guid.Empty if none.
        /// </summary>
        public Guid GetSelectedBabyIDFromUDR()
        {
            string column = BabyIDColumn();
            Guid id = Guid.Empty;
            if (column != null && grdResults.CurrentRow != null)
            {
                DataRowView drv = grdResults.CurrentRow.DataBoundItem as DataRowView;
                // TryParse leaves id as Guid.Empty when the text is not a Guid, so every failure
                // path returns Guid.Empty.
                if (drv != null && drv[column] != DBNull.Value) Guid.TryParse(drv[column].ToString(), out id);
            }
            return id;
        }

        #endregion
    }
}
