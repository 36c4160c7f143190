/*
 * Holds the column layout for the Edit Letters grid and static helpers used by the letter forms.
 * The static constructor builds the Letters folder path under the application's startup directory
 * and tries to create the folder, so Letter_Temp is set before any member of LetterUtilities is
 * used. Two helpers build the Individual Diagnostic Crystal report and show it in a supplied
 * viewer form. Others toggle a check-box cell in a DataGrid, build text and bool column styles
 * from parallel arrays, and fill the two signature combo boxes from a facility contact table.
 */
using System;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;

namespace HiTrack_4_Win_PL.Common.Letters
{
	/// <summary>
	/// for datagrid constants on Edit Letters Form
	/// </summary>
	public class LetterUsageConstants
	{
		/// <summary>
		/// Display_Names, Mapping_Names and WIDTHS are parallel arrays read by the same index in
		/// ApplyDataGridStyle. Index 0 is the 400-pixel description text column and index 1 the
		/// 100-pixel use check box, so the arrays must keep the same length.
		/// </summary>
		public static readonly string[] Display_Names = {"Description", "Use?"};
		public static readonly string[] Mapping_Names = {"description", "use"};

		public static readonly int[] WIDTHS = {400, 100};
		/// <summary>
		/// Column indices that ApplyDataGridStyle renders as check boxes instead of read-only text;
		/// only column 1 here, matching USE_INDEX.
		/// </summary>
		public static readonly int[] BOOL_INDICES = {1};

		public static readonly int USE_INDEX = 1;
	}

	/// <summary>
	/// functions used to aid print processing of primary form names
	/// </summary>
	public class LetterUtilities
	{
		/// <summary>
		/// One-letter party codes passed to the letter generator; PendingLetterProcessor turns them
		/// into char with Convert.ToChar, which needs each to be exactly one character.
		/// </summary>
		public const string BABY = "B";
		public const string FACILITY = "F";

		/// <summary>
		/// Ends with a directory separator so file names can be appended by plain concatenation, as
		/// PendingLetterProcessor does.
		/// </summary>
		public static readonly string Letter_Temp;

		public const string ARCHIVE_FILE_NAME = "Letter_Copy_Archive_File";

		public const string WORD_DOT_FILE = "HitrackLetterTemplate.dot";

		static LetterUtilities()
		{
			string app_dir = Application.StartupPath;
			// For a startup path C:\App this gives C:\App\Letters\ with the trailing separator.
			Letter_Temp = System.IO.Path.Combine(app_dir, "Letters") + System.IO.Path.DirectorySeparatorChar;
			VerifyLetterDirectories();
		}
		/// <summary>
		/// Public so callers can re-create the folder if it was removed after the static
		/// constructor ran; it does nothing when the folder exists.
		/// </summary>
		public static void VerifyLetterDirectories()
		{
			if (System.IO.Directory.Exists(Letter_Temp) == false) {
				CreateDirectory(Letter_Temp);
			}
		}

		private static void CreateDirectory(string path)
		{
			// Only IOException is caught; the user is told letter generation will fail until the
			// folder exists, and other exception types are not caught here.
			try {
				System.IO.Directory.CreateDirectory(path);
			}
			catch (System.IO.IOException e) {
				MessageBox.Show("HI*TRACK tried to create a letters subdirectory, but was unable to do so.\n\n" +
					"Any attempts to generate letters will fail until the directory is created.\n\n" +
					"The error message was: " + e.Message, "HI*TRACK");
			}
		}

		/// <summary>
		/// Loads Individual Diagnostic data for one baby at one facility and adds the standard
		/// header. It then stamps the version text and shows the report in reportform, modally when
		/// show_dialog is true. The last argument to IndividualDxReport is false here and true in
		/// the baby-basket variant below.
		/// </summary>
		public static void RequestIndividualDxReport(Guid baby_id, Guid facility_id, string facility_name,
			ref EventTestFreq BL, 
			ref HiTrack_4_Win_PL.Forms.ReportDisplayForm reportform, string connect_string,
			bool show_dialog, Guid user_id)
		{
			HiTrack_4_Reports.IndividualDx report = new HiTrack_4_Reports.IndividualDx();
			HiTrack_4_Reports.DsIndividualDx ds = HiTrack_4_Reports.ReportCommon.IndividualDxReport(
				baby_id, facility_id, connect_string, user_id, false);

			//     place basic (nonfiltered) header data (shape of data, not data itself)
			//     into a custom dataset (given various subroutines for specific filter text segments
			System.Data.DataSet criteriaDS = new System.Data.DataSet();
			// Empty criteria and advanced-criteria tables, since this report has no filters but
			// the header routine takes both sets.
			criteriaDS.Tables.Add("criteria");
			System.Data.DataSet advCriteriaDS = new System.Data.DataSet();
			advCriteriaDS.Tables.Add("advCriteria");

			HiTrack_4_Reports.ReportCommon.winGenerateReportHeader(ds, "Individual Diagnostic Report", 
				facility_name, "", criteriaDS, advCriteriaDS);

			//	4.0 include program name in report
			report = new HiTrack_4_Reports.IndividualDx();
			CrystalDecisions.CrystalReports.Engine.TextObject HTVersionInfo;
			// Relies on the report layout having a TextObject named HTVersionInfo in Section2.
			HTVersionInfo = (CrystalDecisions.CrystalReports.Engine.TextObject)report.Section2.ReportObjects["HTVersionInfo"];
			HTVersionInfo.Text = "HI*TRACK Version 4.6.4";

			// The data source is set before the report is handed to the viewer on the form.
			report.SetDataSource(ds);
			report.Refresh();
			reportform.SetReportWindowTitle("Individual Diagnostic Report - Generated on " +
				System.DateTime.Now.ToShortDateString() + " " + System.DateTime.Now.ToShortTimeString());
			reportform.crystalReportViewer1.ReportSource = report;

			if (show_dialog)
				reportform.ShowDialog();
			else
				reportform.Show();
		}

		/// <summary>
		/// Same flow as RequestIndividualDxReport but with Guid.Empty as the baby and true as the
		/// last argument, and the form is always shown modelessly.
		/// </summary>
		public static void RequestIndividualDxReportForBabyBasket(Guid facility_id, string facility_name,
			Guid user_id, 
			ref EventTestFreq BL, 
			ref HiTrack_4_Win_PL.Forms.ReportDisplayForm reportform, string connect_string)
		{
			HiTrack_4_Reports.IndividualDx report = new HiTrack_4_Reports.IndividualDx();
			HiTrack_4_Reports.DsIndividualDx ds = HiTrack_4_Reports.ReportCommon.IndividualDxReport(
				System.Guid.Empty, facility_id, connect_string, user_id, true);

			//     place basic (nonfiltered) header data (shape of data, not data itself)
			//     into a custom dataset (given various subroutines for specific filter text segments
			System.Data.DataSet criteriaDS = new System.Data.DataSet();
			criteriaDS.Tables.Add("criteria");
			System.Data.DataSet advCriteriaDS = new System.Data.DataSet();
			advCriteriaDS.Tables.Add("advCriteria");

			HiTrack_4_Reports.ReportCommon.winGenerateReportHeader(ds, "Individual Diagnostic Report", 
				facility_name, "", criteriaDS, advCriteriaDS);

			//	4.0 include program name in report
			report = new HiTrack_4_Reports.IndividualDx();
			CrystalDecisions.CrystalReports.Engine.TextObject HTVersionInfo;
			HTVersionInfo = (CrystalDecisions.CrystalReports.Engine.TextObject)report.Section2.ReportObjects["HTVersionInfo"];
			HTVersionInfo.Text = "HI*TRACK Version 4.6.4";

			report.SetDataSource(ds);
			report.Refresh();
			reportform.SetReportWindowTitle("Individual Diagnostic Report - Generated on " +
				System.DateTime.Now.ToShortDateString() + " " + System.DateTime.Now.ToShortTimeString());
			reportform.crystalReportViewer1.ReportSource = report;

			reportform.Show();
		}

		/// <param name="checkbox_col_num">usually 1, since most setups have first item is text, second a checkbox</param>
		public static void ProcessClickForSingleCheckBox(ref DataGrid grid, int checkbox_col_num)
		{
			// Toggles the check box under the current cell only when it is in checkbox_col_num;
			// clicks in other columns change nothing. A DBNull cell counts as unchecked, so the
			// first click sets it to true.
			try	{
				int col_num = grid.CurrentCell.ColumnNumber;
				int row_num = grid.CurrentCell.RowNumber;
				if (col_num == checkbox_col_num)	{
					bool curr_checked_yet = false;
					object boxproxy;	
					boxproxy = grid[row_num, col_num];
					if(boxproxy == System.DBNull.Value){
						curr_checked_yet = false;
					}
					else{
						curr_checked_yet = (bool)boxproxy;
					}
					grid[row_num, col_num] = !curr_checked_yet;
				}
			}
			catch (InvalidCastException e)	{
				// If the cell holds a value that is not a bool, the cast fails, the cell is left
				// as it was and the user is asked to click again.
				MessageBox.Show("Click Again on the check box:" + e.Message);
			}
		}
		/// <summary>
		/// Linear membership test; an empty array gives false.
		/// </summary>
		private static bool isCellIn(int cell_num, int[] cell_nums)
		{
			bool contains = false;
			foreach(int test in cell_nums){
				if(test == cell_num){
					contains = true;
					break;
				}
			}
			return contains;
		}
		
		/// <summary>
		/// Builds one column style per entry of mapping_names, so display_names and widths need at
		/// least as many entries. Columns whose index is in bool_column_indices become check boxes
		/// that disallow null, and all others become read-only text boxes. The styles are applied
		/// through CommonFunctions.ApplyDataGridTemplate with source_mapping_name as the table
		/// mapping.
		/// </summary>
		public static void ApplyDataGridStyle(ref DataGrid grid, 
			string[] display_names, string[] mapping_names, int[] widths, 
			string source_mapping_name, int[] bool_column_indices)
		{
			DataGridColumnStyle[] columns = new DataGridColumnStyle[mapping_names.Length];

			for (int c = 0; c < columns.Length; c++) {
				if(isCellIn(c, bool_column_indices)){
					columns[c] = new DataGridBoolColumn();
					((DataGridBoolColumn)columns[c]).AllowNull = false;
				}
				else{
					columns[c] = new DataGridTextBoxColumn();
					columns[c].ReadOnly = true;
				}

				columns[c].HeaderText  = display_names[c];
				columns[c].MappingName = mapping_names[c];
				// The archive-date column, the same name as LetterHistoryConstants.ARCHIVE_DATE,
				// shows "(not gen'd)" where its value is null.
				if(mapping_names[c]=="Letter_Copy_Generated_On"){
					columns[c].NullText = "(not gen'd)";
				}
				columns[c].Width = widths[c];
			}

			CommonFunctions.ApplyDataGridTemplate(ref grid, columns, source_mapping_name);
		}

		/// <summary>
		/// The second box gets a copy of the contact table with an extra "[none]" row whose
		/// PersonID is Guid.Empty, so it can be left blank without adding that row to the first
		/// box's list.
		/// </summary>
		public static void SetupSignatureDropDowns(System.Data.DataTable dsFacilityContactList, ref ComboBox ddlFirstSig,
			ref ComboBox ddlSecondSig, bool RTFMode)
		{
			System.Data.DataTable tmpFirst = dsFacilityContactList;
			System.Data.DataTable tmpSecond = tmpFirst.Copy();
			System.Data.DataRow newrow = tmpSecond.NewRow();
			newrow["PersonID"]   = System.Guid.Empty;
			newrow["FullName"] = "[none]";
			tmpSecond.Rows.Add(newrow);

			ddlFirstSig.DataSource = tmpFirst;
			ddlSecondSig.DataSource = tmpSecond;

			string strEwdfacfam = "";
			// Contacts whose contact_role_type equals this value are preferred for the first
			// signature.
			strEwdfacfam = "CAAABBBB-FA1C-4398-9230-045D3CE59657";
			// With several contacts, the first contact holding the preferred role becomes the
			// first signature and the first other contact returned by Select the second. In
			// RTFMode the second is set to "[none]" instead. Without a preferred contact, the
			// first row is used and the second is "[none]". Example: contacts A and B where B
			// holds the role give first = B and second = A.
			if(tmpFirst.Rows.Count >1  && tmpFirst.Rows.Count >0)   {
				System.Data.DataRow[] preferred = tmpFirst.Select("contact_role_type='" + strEwdfacfam + "'");
				if(preferred.Length > 0){
					System.Guid current = (System.Guid) preferred[0]["PersonID"];
					CommonFunctions.SetDDLIndexForValue(ref ddlFirstSig, "PersonID", current, 0);

					preferred = tmpFirst.Select("PersonID <>'" + current.ToString() + "'");
					if(preferred.Length > 0 && RTFMode == false){
						System.Guid other = (System.Guid) preferred[0]["PersonID"];
						CommonFunctions.SetDDLIndexForValue(ref ddlSecondSig, "PersonID", other, 0);	
					}
					else{
						CommonFunctions.SetDDLIndexForValue(ref ddlSecondSig, "PersonID", System.Guid.Empty, 0);	
					}
				}
				else{
					System.Guid current = (System.Guid) tmpFirst.Rows[0]["PersonID"];
					CommonFunctions.SetDDLIndexForValue(ref ddlFirstSig, "PersonID", current, 0);
					CommonFunctions.SetDDLIndexForValue(ref ddlSecondSig, "PersonID", System.Guid.Empty, 0);
				}
			}
			else if(tmpFirst.Rows.Count == 1){
				System.Guid current = (System.Guid) tmpFirst.Rows[0]["PersonID"];
				CommonFunctions.SetDDLIndexForValue(ref ddlFirstSig, "PersonID", current, 0);
				CommonFunctions.SetDDLIndexForValue(ref ddlSecondSig, "PersonID", System.Guid.Empty, 0);
			}
			// The second signature box is disabled in RTF mode, matching the "[none]" choice
			// above.
			ddlSecondSig.Enabled = !RTFMode;
		}
	}
}
