using System;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using System.Data;
using System.Xml;
using System.Text;
using System.Collections;
using System.Text.RegularExpressions;
using System.Reflection;
using System.Net;

namespace HiTrack_4_MergeCompanion.Common
{
    /// <summary>
    /// Summary description for CommonFunctions.
    /// </summary>
	internal class CommonFunctions
	{       
		#region Required Fields Maps

		/// <summary>
		/// This class maps the required fields to the tasks they belong to
		/// </summary>
		public class RequiredFieldsMap
		{
			#region Baby_Demographics

			/// <summary>
			/// Required Fields for Baby_Demographics task
			/// </summary>
			public class BabyDemographics
			{
				/// <summary>
				/// NumRequiredFields equals the number of field constants in each class, 16 here. A
				/// field string is shown to the user only if getPrettyRequiredFieldNames has a case
				/// for it.
				/// </summary>
				public const int NumRequiredFields = 16;
				public const string TaskArea = "Baby_Demographics";
				public const string birthFacility = "Baby_BirthHosp_Required";
				public const string medicalId = "Baby_MedicalID_Required";
				public const string birthDate = "Baby_DOB_Required";
				public const string lastName = "Baby_Lastname_Required";
				public const string firstName = "Baby_Firstname_Required";
				public const string birthTime = "Baby_Birthtime_Required";
				public const string birthWeight = "Baby_Birthweight_Required";
				public const string altId = "Baby_Alternate_ID_Required";
				public const string middleName = "Baby_Middlename_Required";
				public const string birthOrder = "Baby_Birth_Order_Required";
				public const string nursery = "Baby_Nursery_Required";
				public const string primaryCareProvider = "Baby_Physician_Required";
				public const string gender = "Baby_Gender_Required";
				public const string race = "Baby_Race_Required";
				public const string gestAge = "Baby_Gest_Age_Required";
				public const string icuDays = "Baby_ICU_Days_Required";
			}

			#endregion
		
			#region Screening_Test

			/// <summary>
			/// Required Fields for Screening_Test task
			/// </summary>
			public  class ScreeningTests
			{
				public const int NumRequiredFields = 6;
				public const string TaskArea	= "Screening_Test";
				public const string ScreenerName = "Screener_Name_Required";
				public const string TestDate	= "Screening_Date_Required";
				public const string TestTime	= "Screening_Time_Required";
				public const string TestType	= "Screening_Type_Required";
				public const string TestResult	= "Screening_Result_Required";
				/// <summary>
				/// getPrettyRequiredFieldNames has no case for this string, so it never appears in
				/// the list shown.
				/// </summary>
				public const string Facility	= "Screening_Facility_Required";
			}
		
			#endregion
		
			#region Baby_Contact

			/// <summary>
			/// Required Fields for Baby_Contact task
			/// </summary>
			public  class BabyContact
			{
				public const int NumRequiredFields = 6;  
				public const string TaskArea	= "Baby_Contact";
				public const string lastName 	= "Contact_Lastname_Required";
				public const string firstName = "Contact_Firstname_Required";
				public const string address 	= "Contact_Address_Required";
				public const string city 			= "Contact_City_Required";
				public const string zip 			= "Contact_Zip_Required";
				public const string phone 		= "Contact_Phone_Required";
			}

			#endregion
		
			#region Facility_Contact

			/// <summary>
			/// Required Fields for Facility_Contact task.
			/// </summary>
			public  class FacilityContact
			{
				public const int NumRequiredFields = 1;
				public const string TaskArea	= "Facility_Contact";
				/// <summary>
				/// This is the same string as BabyContact.lastName, so the two tasks' missing last
				/// names cannot be told apart by name.
				/// </summary>
				public const string lastName 	= "Contact_Lastname_Required";
			}	

			#endregion
									
			#region Facility_Contact_Org

			/// <summary>
			/// Required Fields for Facility_Contact_Org task.
			/// </summary>
			[Obsolete ("This task area has been removed, not actively used.")]
			public  class FacilityContactOrganization
			{
				public const int NumRequiredFields = 1;
				public const string TaskArea	= "Facility_Contact_Org";
				/// <summary>
				/// getPrettyRequiredFieldNames has no case for this string.
				/// </summary>
				public const string lastName	= "Facility_Contact_Org_Required";
			}	

			#endregion

			#region Baby_Contact Org

			/// <summary>
			/// Required Fields for Baby_Contact_Organization task.
			/// </summary>
			public  class BabyContactOrganization
			{
				public const int NumRequiredFields = 1;
				public const string TaskArea	= "Baby_Contact_Organization";
				public const string organization	= "Contact_Organization_Required";
			}	

			#endregion

			#region Static_Settings

			/// <summary>
			/// Required Fields for Static_Settings task.
			/// </summary>
			public  class StaticSettings
			{
				public const int NumRequiredFields = 1;
				/// <summary>
				/// This class names its constant Task_Area, and its value differs from the class
				/// name.
				/// </summary>
				public const string Task_Area	= "User_Person";
				public const string userLastName	= "User_Lastname_Required";
			}	

			#endregion

		}

		#endregion	

		#region Enums

		public enum HITRACKColors
		{
		    appbackground = 0,
		    formbackground,
		    gridheader,
		    gridcolor1,
		    gridcolor2,
		    buttoncolor,
		    gridbackcolor,
		    audcolumn,
		    audgridline,
		    unselectedtabcolor1,
		    unselectedtabcolor2,
		    unselectedtabtext,
		    selectedtabcolor1,
		    selectedtabcolor2,
		    selectedtabtext,
		    selectioncolor,
		    selectiontextcolor,
		    gridtext,
		    gridheadertext,
		    alldatafilefolder,
		    filefolderbackground,
		    filefolderheaders,
		}
		
		public enum HITRACKFonts
		{
		    prompt_text = 0,
		    button_text,
		    griditem_text,
		    gridheader_text,
		    listbox_text,
		    dropdown_text,
		    filefolder_feature,
		    filefolder_babyname,
		    filefolder_babyinfo_bold,
		    filefolder_babyinfo,
		    filecabinet_viewall,
		    label_text,
		    small_read_only,
		    data_entry,
		}

		#endregion

		/// <summary>
		/// Return the AutoScaleSize for HI*TRACK 4 forms.
		/// A central function is used so that all forms sharing this scale factor can be changed in one place.
		/// </summary>
		/// <returns>new Size(6,13)</returns>
		public static Size HT4AutoScaleSize()
		{ return new Size(6,13); }

		/// <summary>
		/// Utility function to return an Integer array to be used for the Mapping Name Column sizes for a custom HITrack DataGrid when no size has been specified
		/// </summary>
		/// <param name="numOfColumns">number of columns</param>
		/// <param name="width">width</param>
		/// <returns>integer array</returns>
		public static int[] ComputeDefaultColumnSizeForGrid(int numOfColumns, int width)
		{
			int[] arrColumnSize;
			int intColumnSizeNum, intStaticWidth, intTotalWidth;

			arrColumnSize = new int[numOfColumns];
			intColumnSizeNum = width / numOfColumns;
			intTotalWidth = width;
	
			// The first column takes the division remainder less 4, so the columns always total
			// width minus 4. For example, width 500 with 3 columns gives 166 each with remainder
			// 2, so [164, 166, 166], totalling 496. numOfColumns 0 throws DivideByZeroException.
			intStaticWidth = (intTotalWidth % numOfColumns) - 4;
	
	
			for (int i = 1; i < numOfColumns ; ++i ) {			
				arrColumnSize[i] = intColumnSizeNum;
			}
			arrColumnSize[0] = intColumnSizeNum + intStaticWidth;
			return arrColumnSize;

		}

		/// <summary>
		/// Calculates new Column Widths for datagrids' data columns based on new total datagrids width available
		/// </summary>
		/// <param name="ColumnWidths">original array of column widths</param>
		/// <param name="TotalWidthAvailable">new total column width available</param>
		/// <returns>recalculated</returns>
		public static int[] ScaleDefaultColumnSizeForGrid(int[] ColumnWidths, int TotalWidthAvailable) {			
				
			int intCurrentGridDataWidth = 0;
			foreach (int intColWidth in ColumnWidths) {
				intCurrentGridDataWidth += intColWidth;
			}

			int[] arrNewColSizes = new int[ColumnWidths.Length];
			// The spare width left after the 4-pixel allowance is split evenly, and the remainder
			// is dropped. For example, [100,100,100] into 400 leaves 96, which is 32 each, giving
			// [132,132,132]. A smaller total makes the share negative and shrinks every column. An
			// empty array throws DivideByZeroException.
			int intAvailableColumnWidth = TotalWidthAvailable - intCurrentGridDataWidth - 4;
			int intAdditionalColWidth = intAvailableColumnWidth / ColumnWidths.Length;
	
			for (int i = 0 ; i < ColumnWidths.Length ; i++ ) {			
				arrNewColSizes[i] =  ColumnWidths[i] + intAdditionalColWidth;
			}	
	
			return arrNewColSizes;
		}

		/// <summary>
		/// Utility function to return wether a date is null
		/// </summary>
		/// <param name="d">date being examined</param>
		/// <returns>true if the date is a Null date (on or before 1/1/1900, or on or after 1/1/2100), else false</returns>
		public static bool IsNullDate(DateTime d)
		{
			// Both limits count as null, so the 1900 base and DateTime.MinValue are null dates.
			return d <= new DateTime(1900,1,1) || d >= new DateTime(2100,1,1);
		}

		/// <summary>
		/// Accepts either slash as the ending, but adds a forward slash. An empty Path throws
		/// because the start index becomes -1.
		/// </summary>
		public static string AppendSlash(string Path)
		{
			char[] arrPathEnd;

			//Check the last character to make sure that it ends with a slash
			arrPathEnd = Path.ToCharArray(Path.Length-1,1);
			
			if (arrPathEnd[0] != '\\' && arrPathEnd[0] != '/') {
				return Path + "/";
			} else {
				return Path;
			}
		}

		#region Tree Functions

		/// <summary>
		/// Searches depth-first in node order and selects the first node whose Tag equals
		/// tag_value; boxed values compare by value. With no match, the current selection is kept.
		/// </summary>
		public static void SetSelectedTreeNodeForTag(ref TreeView tree, object tag_value)
		{
			TreeNode node, found_node=null;
			for(int i=0;i<tree.Nodes.Count;i++)
			{
				node = tree.Nodes[i];
				if(node.Tag != null && node.Tag.Equals(tag_value))
				{
					found_node = node;
					break;
				}
				else
				{
					found_node = FindTreeNodeByTag(ref node, tag_value);
					if(found_node != null)
						break;
				}
			}
			
			if(found_node != null)
				tree.SelectedNode = found_node;
		}

		private static TreeNode FindTreeNodeByTag(ref TreeNode parent, object tag_value)
		{
			TreeNode found_node = null, node;
			for(int i=0;i<parent.Nodes.Count;i++)
			{
				node = parent.Nodes[i];
				
				if(node.Tag != null && node.Tag.Equals(tag_value))
				{
					return node;
				}

				found_node = FindTreeNodeByTag(ref node, tag_value);
				if(found_node != null)
					return found_node;
			}

			return null;
		}

		#endregion

        #region Filename Functions

        /// <summary>
		/// function to create a unique filename based on a date and a random number
		/// </summary>
		/// <param name="UseDate">date to embed in the file name</param>
		/// <param name="Extension">Type of file i.e. doc, lbl, xml, etc.</param>
		/// <returns>correctly formatted unique file name</returns>
		public static string UniqueFilename(DateTime UseDate, string Extension)
		{
            Random r;
            DateTime d = DateTime.Now;
		    // The seed is the current millisecond, 0 to 999, and the first Next() from a given
		    // seed is always the same. The suffix therefore takes at most 1000 values, and two
		    // calls in the same millisecond get the same one.
		    r = new Random(d.Millisecond);
		    
		    // The stamp comes from UseDate, not the current time. hh is the 12-hour hour with no
		    // AM/PM marker, so 1 AM and 1 PM format alike.
		    return Microsoft.VisualBasic.Strings.Format(UseDate, "yyyy-MM-dd-hh-mm-ss-ffff")+"_" + r.Next() + "."  + Extension;            
		}

		#endregion

		/// <summary>
		/// Get the DataView for the given DataGrid.  Depending on the type of DataSource you have set, this function does the right
		/// thing to retrieve it automatically.  Note that this function cannot be used with the HTDataGrid control.
		/// </summary>
		/// <param name="HTDataGrid">The DataGrid to process.</param>
		/// <returns>The DataView corresponding the the DataGrid.</returns>
		public static DataView GetDataViewForGrid(ref DataGrid HTDataGrid)
		{
			DataView HTDataView = null;
			// The grid must sit on a form, because the CurrencyManager comes from that form's
			// BindingContext.
			Form iForm = HTDataGrid.FindForm();
			CurrencyManager cm;
			Type t;

			// With no data source this returns an empty DataView. Only the unsupported-type path
			// below returns null.
			if(HTDataGrid.DataSource == null)
				return new DataView();
			
			//Review the second example of http://support.microsoft.com/?kbid=311144 for more details about this code
			cm = (CurrencyManager) iForm.BindingContext[HTDataGrid.DataSource];
			t = cm.List.GetType();
			switch(t.FullName)
			{
				case "System.Data.DataViewManager":
					DataViewManager dvm = (DataViewManager) cm.List;
					// The view is built on the first table of the DataSet, whatever DataMember the
					// grid shows.
					HTDataView = dvm.CreateDataView(dvm.DataSet.Tables[0]);
					break;

				case "System.Data.DataView":
					HTDataView = (DataView) cm.List;
					break;

				default:
					MessageBox.Show("StateManager error:" 
						+ "\n\nCode for properly casting data type " + t.FullName
						+ " is not defined in the switch statement of the DataGridPrinter constructor.", 
						"HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
				return null;
			}

			return HTDataView;
		}

		/// <summary>
		/// Same as GetDataViewForGrid(ref DataGrid HTDataGrid)
		/// </summary>
		/// <param name="HTDataGrid">The DataGrid to process.</param>
		/// <returns>The DataView corresponding the the DataGrid.</returns>
		public static DataView GetDataViewForGrid(ref ScrollableDataGrid HTDataGrid)
		{
			// A ref argument must match the parameter type exactly, hence the DataGrid local.
			DataGrid dataGrid = HTDataGrid;
			return GetDataViewForGrid(ref dataGrid);
		}

		#region DropDownList Functions

		/// <summary>
		/// Function to Set dropdown selection based on passed in text_field and a strTargetValue.
		/// </summary>
		/// <param name="wcControl">ComboBox control whose intIndex will be set to the desired selected item.</param>
		/// <param name="text_field">From the DataView, which column to reference.</param>
		/// <param name="strTargetTextValue">The value to search for in the designated column.  The correct intIndex is set so that this value is automatically selected in the ComboBox control.</param>
		/// <param name="defaultIndex">If strTargetValue does not appear in the column specified, selected intIndex is set to -1 (not selected) or this value if it is specified.</param>
		/// <returns>true if strTargetTextValue was found, else false</returns>
		public static bool SetDDLIndexForText(ref ComboBox wcControl, string text_field, string strTargetTextValue, params int[] defaultIndex)
		{
			// Calling with no default yields an empty array, not null; the Length check below
			// turns both cases into -1.
			if (defaultIndex == null) {
				defaultIndex = new int[] { -1 };
			}

			try
			{
				int intIndex;
				int intSelectedIndex;

				// Validate that there is a parameter that is non-negative
				if (defaultIndex.Length > 0) {
					intSelectedIndex = defaultIndex[0];
				}
				else {
					intSelectedIndex = -1;
				}

				// Only the target has newlines removed. Both sides are upper-cased, so matching
				// ignores case.
				strTargetTextValue = Regex.Replace(strTargetTextValue, "\n", "");
				strTargetTextValue = strTargetTextValue.ToUpper();

				for (intIndex = 0; intIndex < wcControl.Items.Count; intIndex++) {
					// Each item is selected in turn to read its DataRowView, so
					// SelectedIndexChanged fires once per item. There is no break, so the last
					// match wins. A non-DataRowView item makes the cast throw, and false is
					// returned.
					wcControl.SelectedIndex		= intIndex;
					DataRowView HTDataRowView	= (DataRowView) wcControl.SelectedItem;
					if (HTDataRowView[text_field].ToString().ToUpper() == strTargetTextValue) {
						intSelectedIndex = intIndex;
					}
				}

				// Set index as determined.  If nothing was specified, this will be the default index passed in (if 
				// called) or -1
				wcControl.SelectedIndex = intSelectedIndex;
				// A default index of 0 or more also returns true, so true does not prove the text
				// matched.
				if (intSelectedIndex == -1) {
					return false;
				} else {
					return true;
				}
			}
			catch (Exception e)
			{
				System.Console.WriteLine("HI*TRACK Exception: ", e);
				return false;
			}
		}

		/// <summary>
		/// Sets the index of the database control to the one that it compares in its lookup column 
		/// with the value passed in in the DataView
		/// </summary>
		/// <param name="wcControl">a database control, usually a dropdown list</param>
		/// <param name="value_field">the column of the DDL control's DataTable to compare against</param>
		/// <param name="oTargetValue">the value you hope to find in the DDL control's DataTable</param>
		/// <param name="defaultIndex">index to use if the value is not found, or if the value is DBNull</param>
		/// <returns>true if targetValue was found, else false</returns>
		public static bool SetDDLIndexForValue(ref ComboBox wcControl, string value_field, Object oTargetValue, int defaultIndex)
		{
			try
			{
				int intIndex;
				int intSelectedIndex;

				// A default of 0 is treated as -1 here, while the DBNull path below uses
				// defaultIndex as given.
				if(defaultIndex > 0)
					intSelectedIndex = defaultIndex;
				else
					intSelectedIndex = -1;

				// A null oTargetValue throws here and the catch returns false.
				if (!oTargetValue.Equals(DBNull.Value))
				{
					string strTargetValue = oTargetValue.ToString().ToUpper();

					for(intIndex = 0; intIndex < wcControl.Items.Count; intIndex ++) {
						DataRowView HTDataRowView	= (DataRowView) wcControl.Items[intIndex];
						if(HTDataRowView[value_field].ToString().ToUpper() == strTargetValue) {
							intSelectedIndex = intIndex;
							// The first match wins, unlike SetDDLIndexForText.
							break;
						} 
					}

					// Set index as determined.  If nothing was specified, this will be the default index passed in (if 
					// called) or -1
					wcControl.SelectedIndex = intSelectedIndex;
					if (intSelectedIndex == -1) {
						return false;
					} else {
						return true;
					}
				}

				// DBNull selects defaultIndex and reports true.
				wcControl.SelectedIndex = defaultIndex;
				return true;
			}
			catch (Exception e)
			{
				System.Console.WriteLine("HI*TRACK Exception: ", e);
				return false;
			}
		}

		/// <summary>
		/// Overloaded function to set the selected index of a ComboBox (DropDownList) based on a value passed into a field in a DataRow.
		/// </summary>
		/// <param name="wcControl">ComboBox (DropDownList) which will have its selected index set.</param>
		/// <param name="row">The row that the value will be pulled from.  Note that this row will be set to a reference to a DataRow inside of a DataTable, so changes to it will be reflected in wcControl.</param>
		/// <param name="lookupfield">the column in the dataset/lookup table to search for a matching value in</param>
		/// <param name="itemName">the name of the field in the DataRow.  This column will be referenced for its value, and then the SetDDLIndexForValue function will be called to select the corresponding value in wcControl.</param>
		/// <param name="defaultIndex">If itemName is Null, the index will be set to this value.  If it is not specified, the index will be set to -1 (meaning nothing is selected).</param>
		public static void SetDDLIndexFromDataRow(ref ComboBox wcControl, ref DataRow row, string lookupfield, string itemName, params int[] defaultIndex)
		{
			if (defaultIndex == null || defaultIndex.Length == 0) {
				defaultIndex = new int[] { -1 };
			}

			// Get value from DataRow, and then call SetDDLIndexForValue
			if (row.IsNull(itemName)) {
				wcControl.SelectedIndex = defaultIndex[0];
			} else {
				SetDDLIndexForValue(ref wcControl, lookupfield, row[itemName], defaultIndex[0]);
			}
		}

		/// <summary>
		/// Overloaded function to set a MS TextBox control value based on a column in a dataset.
		/// </summary>
		/// <param name="wcControl">TextBox to be set</param>
		/// <param name="row">DataRow containing the column</param>
		/// <param name="itemName">name of the column to be examined</param>
		/// <param name="defaultValue">value to be set to wcControl if the column is null</param>
		public static void SetTextBoxFromDataRow(ref TextBox wcControl, ref DataRow row, string itemName, params string[] defaultValue)
		{
			if (defaultValue == null || defaultValue.Length == 0) {
				defaultValue = new string[] { "" };
			}

			// Get value from DataRow and set it to the TextBox Value
			// If its null, then use the default value
			if (row.IsNull(itemName)) {
				wcControl.Text = defaultValue[0];
			} else {
				wcControl.Text = row[itemName].ToString();
			}
		}

		/// <summary>
		/// Overloaded function to set a MS CheckBox control value based on a column in a dataset.
		/// </summary>
		/// <param name="wcControl">CheckBox to be set</param>
		/// <param name="row">DataRow containing the column</param>
		/// <param name="itemName">name of the column to be examined</param>
		/// <param name="defaultValue">value to be set to wcControl if the column is null</param>
		public static void SetCheckBoxFromDataRow(ref CheckBox wcControl, ref DataRow row, string itemName, params bool[] defaultValue)
		{
			if (defaultValue == null || defaultValue.Length == 0) {
				defaultValue = new bool[] { false };
			}

			// Get value from DataRow and set it to the CheckBox Value
			// If its null, then use the default value
			if (row.IsNull(itemName)) {
				wcControl.Checked = defaultValue[0];
			} else {
				// Only the exact string "Y" checks the box. A non-string column value throws
				// InvalidCastException.
				wcControl.Checked = ((string) row[itemName] == "Y") ? true : false;
			}
		}

		#endregion

		#region Database Controls Functions

		/// <summary>
		/// Remove the item from the dropdown list which has a display value of oTargetValue
		/// </summary>
		/// <param name="wcControl">controls for which to find a match with targetValue</param>
		/// <param name="oTargetValue">the value for which to look for a match</param>
		public static void RemoveDDLItemForValue(ref ComboBox wcControl, object oTargetValue)
		{
			// Removes the first equal string. When DataSource is set, the Items collection cannot
			// be changed and this throws.
			wcControl.Items.Remove((string) oTargetValue);
		}
		
		public static void SetDataGridIndexForValue(ref DataGrid wcControl, object oTargetValue)
		{
		    ;
		}
		#endregion

		#region File Functions

		public static void WriteDataSetToFile(System.Data.DataSet thisDataSet, string strFileNamePath)
		{
			if (thisDataSet == null) {
				return;
			}

			// FileMode.Create overwrites an existing file. The XML is written as UTF-16, and
			// closing the writer also closes the stream.
			FileStream thisFileStream = new FileStream(strFileNamePath, FileMode.Create);

			XmlTextWriter thisXMLWriter = new XmlTextWriter(thisFileStream, System.Text.Encoding.Unicode);
			thisDataSet.WriteXml(thisXMLWriter);
			thisXMLWriter.Close();
		}

		/// <summary>
		/// Returns the params array itself, or the very array passed in.
		/// </summary>
		public static object CreateArray(params object[] ParamArray)
		{
			return ParamArray;
		}

		public static void WriteDataToFile(string Data, string FileNamePath)
		{
			// One byte is written per char, its low 8 bits, so chars above 255 lose their high
			// byte. CreateNew throws IOException if the file exists.
			byte[] bytArray = new byte[Data.Length];
			for (long i = 0; i < Data.Length; i++)
			{
				bytArray[i] = (byte)Data.ToCharArray()[i];
			}

			Stream thisStream = new FileStream(FileNamePath, FileMode.CreateNew);
			thisStream.Write(bytArray, 0, bytArray.Length);
			thisStream.Close();
		}

		#endregion

		/// <summary>
		/// Test a user entered date for birth date problem
		/// </summary>
		/// <param name="dateEntered">the date entered by the user</param>
		/// <param name="birthdate">the patient's birthdate</param>
		/// <param name="dateTypeForMsg">a string to identify the type of date for a correct message</param>
		/// <returns>false if the date is later than today or before the birthdate, else true</returns>
		public static bool CheckForValidDate (object dateEntered, object birthdate, string dateTypeForMsg)
		{
			DateTime todaysDate = DateTime.Today.Date;
			DateTime dtDateEntered = DateTime.MinValue;
			DateTime dtBirthdate = DateTime.MinValue;

			// A null or empty value leaves DateTime.MinValue. An empty birthdate therefore
			// disables the second check, while an empty entered date with a known birthdate is
			// rejected as earlier than the birth.
			if (dateEntered != null && dateEntered.ToString() != String.Empty)
				dtDateEntered = Convert.ToDateTime(dateEntered);

			if (birthdate != null && birthdate.ToString() != String.Empty)
				dtBirthdate = Convert.ToDateTime(birthdate);

			// Dates are compared by calendar day only, so today itself passes.
			if (dtDateEntered.Date > todaysDate) {
				MessageBox.Show("You cannot enter a date later than today's date!", "Date Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
				return false;
			}

			if (dtDateEntered.Date < dtBirthdate.Date) {
				MessageBox.Show(dateTypeForMsg + " cannot be earlier than child's birthdate (" + dtBirthdate.ToString("dd MMM yyyy") + ")!", "Date Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
				return false;
			}

			return true;
		}

		/// <summary>
		/// Format a datetime into a user friendly string
		/// </summary>
		/// <param name="date">the DateTime value requiring formatting</param>
		/// <returns>string formatted d MMM yyyy</returns>
		public static string formatDate(DateTime date) 
		{
			string returnDate;
			returnDate = date.Day.ToString() + " ";
			// Month names are fixed English, whatever the current culture. The day has no leading
			// zero, so the 5th of March starts "5 Mar".
			switch (date.Month) 
			{
				case 1:  returnDate += "Jan";
					break;
				case 2:  returnDate += "Feb";
					break;
				case 3:  returnDate += "Mar";
					break;
				case 4:  returnDate += "Apr";
					break;
				case 5:  returnDate += "May";
					break;
				case 6:  returnDate += "Jun";
					break;
				case 7:  returnDate += "Jul";
					break;
				case 8:  returnDate += "Aug";
					break;
				case 9:  returnDate += "Sep";
					break;
				case 10: returnDate += "Oct";
					break;
				case 11: returnDate += "Nov";
					break;
				case 12: returnDate += "Dec";
					break;
				default: 
					Console.Write("Common.cs - formatDate: Invalid Month");
					break;
			}
			returnDate = returnDate + " " + date.Year.ToString();
			return returnDate;
		}

		public static void WriteDataToFile(Byte[] Data, string FileNamePath)
		{
			// CreateNew throws IOException if the file exists.
			Stream thisStream = new FileStream(FileNamePath, FileMode.CreateNew);
			thisStream.Write(Data, 0, Data.Length);
			thisStream.Close();
		}

		#region CheckedListBox Functions

		public static void SetupCheckedListBox(ref CheckedListBox chkList, ref DataSet ds, string data_member, string text_field, string value_field)
		{
			DataView dvData_Source = new DataView(ds.Tables[data_member]);
			chkList.DataSource = dvData_Source;
			chkList.DisplayMember = text_field;
			chkList.ValueMember = value_field;
		}

		#endregion

		#region DropDownList Functions

		/// <summary>
		/// Dynamically populate a drop down list based on a DataView datasource
		/// </summary>
		/// <param name="ddl">reference to the DropDownList to be populated</param>
		/// <param name="data_source">reference to the DataView object that contains the desired data</param>
		/// <param name="text_field">the name of the column in data_source whose values you wish to display in the DDL</param>
		/// <param name="value_field">the name of the column in data_source whose values you wish to store in the DDL</param>
		/// <param name="defaultID">blank for no selection, otherwise the Guid of the item in the data_source to be selected</param>
		/// <param name="strBlankEntry">name of the 'blank' row in value_field that is inserted as a first item to the ddl.  Should be null or empty ("") to reference an empty row in value_field</param>
		public static void SetupDropDownList(ref ComboBox ddl, DataView data_source, string text_field, string value_field, string defaultID, string strBlankEntry)
		{
			//Copy data_source before we modify it
			DataTable modified_source = data_source.Table.Copy();
			
			// Create and add a blank row to the beginning of the collection if one is specified
			// I must clone the data_source object so that I am changing it only in this function
			if(strBlankEntry != null && strBlankEntry != "") {
				// The copy keeps the blank row out of the caller's table. The table must have a
				// column named visibility, and the blank row gets 1 there.
				DataRow dr						=	modified_source.NewRow();
				dr[text_field] = strBlankEntry;
				
				// A Guid value column gets Guid.Empty; any other type gets DBNull.
				if(value_field != null && value_field != "")
				{
					//set value field to empty both for Guid(empty) and other columns
					if(modified_source.Columns[value_field].DataType == System.Type.GetType("System.Guid"))
						dr[value_field] = Guid.Empty;
					else
						dr[value_field] = System.DBNull.Value;
				}

				// Turn off automatic inserting of new line
				// This does not effect the visibility column in the database
				dr["visibility"] = 1;
		
				// Insert it at the top
				modified_source.Rows.InsertAt(dr, 0);
			}

			// The new view keeps the source's RowFilter, Sort and RowStateFilter, so a sort can
			// move the blank row off the top and a filter can hide it.
			DataView new_dv = new DataView(modified_source, data_source.RowFilter, data_source.Sort, data_source.RowStateFilter);
			ddl.DataSource					=	new_dv;
			ddl.DisplayMember				=	text_field;
			
			
			if(value_field != null && value_field != "")
				ddl.ValueMember					=	value_field;

			// defaultID must parse as a Guid or new Guid throws FormatException. If no row has
			// that id, nothing is selected.
			if (defaultID != null && defaultID != "")
				SetDDLIndexForValue(ref ddl, value_field, new Guid(defaultID), -1);
		}

		/// <summary>
		/// Dynamically populate a drop down list based on a DataSet and a specified DataMember
		/// </summary>
		/// <param name="ddl">reference to the DropDownList to be populated</param>
		/// <param name="ds">reference to the DataSet that contains the data member desired</param>
		/// <param name="data_member">the name of the Data Member within the Data Set to be used to populate the ddl</param>
		/// <param name="text_field">the name of the column in data_member whose values you wish to display in the DDL</param>
		/// <param name="value_field">the name of the column in data_member whose values you wish to store in the DDL</param>
		/// <param name="defaultID">blank for no selection, otherwise the Guid of the item in the data_member to be selected</param>
		/// <param name="strBlankEntry">name of the 'blank' row in value_field that is inserted as a first item to the ddl.  Should be null or empty ("") to reference an empty row in value_field</param>
		public static void SetupDropDownList(ref ComboBox ddl, ref DataSet ds, string data_member, string text_field, string value_field, string defaultID, string strBlankEntry)
		{
			//Copy the data member before we modify it
			DataTable modified_source = ds.Tables[data_member].Copy();

			// Create and add a blank row to the beginning of the collection if one is specified
			// Note that since we are getting an empty entry, the DDL will contain the number of rows specified in the dataset +1
			if(strBlankEntry != null && strBlankEntry != "") {
				// The copy keeps the blank row out of the caller's table, so each call shows one.
				// No visibility value is set, and the view has no filter or sort.
				DataRow dr						=	modified_source.NewRow();
				dr[text_field] = strBlankEntry;
				
				if(value_field != null && value_field != "")
				{
					//set value field to empty both for Guid(empty) and other columns
					if(ds.Tables[data_member].Columns[value_field].DataType == System.Type.GetType("System.Guid"))
						dr[value_field] = Guid.Empty;
					else
						dr[value_field] = System.DBNull.Value;
				}

				modified_source.Rows.InsertAt(dr, 0);
			}

			DataView new_dv = new DataView(modified_source);
			ddl.DataSource					=	new_dv;
			ddl.DisplayMember				=	text_field;
			
			if(value_field != null && value_field != "")
				ddl.ValueMember					=	value_field;

			if (defaultID != null && defaultID != "")
				SetDDLIndexForValue(ref ddl, value_field, new Guid(defaultID), -1);
		}

		#endregion

		/// <summary>
		/// Strip the string of invalid characters for a file name.
		/// </summary>
		/// <returns>A valid filename system string.</returns>
		public static string Strip(string s, params string[] regex_str)
		{
			// Only regex_str[0] is used. The default class keeps whitespace, word characters,
			// '.', apostrophe, '@', '_' and '-', and removes everything else.
			if(regex_str == null || regex_str.Length == 0)
				regex_str = new string[] {@"[^\s\w\.\'@_-]"};
			return Regex.Replace(s, regex_str[0], String.Empty);
		}

		/// <summary>
		/// Check wheter a file name is valid via checking against both system API, Invalid chars, and checking
		/// against pattern (i.e. requiring unicode or not, letting hyphens and single quotes, whatever)
		/// Also trims the string before saying it is valid
		/// </summary>
		/// <param name="name">name to validate as a file name</param>
		/// <returns>true if the name is valid, else false</returns>
		public static bool IsFileNameValid(string name)
		{
			bool IsValid = true;
			string nameTrimmed = name.Trim();

			// An empty or all-blank name skips both checks and counts as valid. A null name throws
			// on Trim.
			if (nameTrimmed != String.Empty)
			{
				// Is any character invalid?
				IsValid = nameTrimmed.IndexOfAny(Path.GetInvalidFileNameChars())==-1;

				// if is valid so far, then check against validname, that disallows all, but unicode names with some valid // chars
				if (IsValid)
					IsValid = isValidName(nameTrimmed);
			}

			return IsValid;
		}

		/// <summary>
		/// Wrapper function to make life easier when editing and when a string might be empty. This function checks if the 
		/// string is empty, handles it, and returns you an empty string.
		/// </summary>
		/// <returns>Trimmed(s) if valid, else the original string is returned</returns>
		public static string Strip(string s)
		{
			string newStr = s;
			// Null and empty come back unchanged, so the result can still be null.
			bool wasStringClean = s!=null && s!=String.Empty;

			// Perform the strip only if the string is clean (i.e. something)
			if (wasStringClean)
			    newStr = s.Trim();

			return newStr;
		}

		/// <summary>
		/// Strip and return if null if it is ends up being empty/nothing/()/""
		/// </summary>
		/// <returns>Trimmed(s) if valid, else the original string is returned</returns>
		public static string StripAndReturnNullIfEmpty(string s)
		{
			// A whitespace-only string trims to empty and becomes null.
			string newStr = Strip (s);

			// Perform the strip only if the string is clean (i.e. something)
			if (newStr==String.Empty)
				return null;
			else
				return newStr;
		}

		/// <summary>
		/// Replace tags characters with the htmlsafe version of them.
		/// </summary>
		/// <param name="strSource">The String to encode</param>
		/// <returns></returns>
		public static string SafeEncodeHTML(string strSource)
		{
			// The entities have no trailing semicolon and '&' is left alone, so SafeDecodeHTML
			// also turns any "&lt" or "&gt" already in the text into tag characters.
			return (strSource.Replace("<", "&lt").Replace(">", "&gt"));
		}

		/// <summary>
		/// Replace the htmlsafe version of tag characters with the tag characters.
		/// </summary>
		/// <param name="strSource">The String to decode</param>
		/// <returns></returns>
		public static string SafeDecodeHTML(string strSource)
		{
			return (strSource.Replace("&lt", "<").Replace("&gt", ">"));
		}

		public static bool isStatusCode(Guid code)
		{
			// ToString writes lowercase hex, so ToUpper is needed before comparing the first 8
			// digits.
			if (code.ToString().Substring(0,8).ToUpper() == "AD105D1A")
				return true;

			return false;
		}

		/// <summary>
		/// This function takes the passed in image url and uses that value at a 
		/// place where it will be used as a value for the summary images
		/// </summary>
		/// <param name="imagePath">This is the storage place where the image is stored.  It can be relative or absolute path.</param>
		public static void setReportSummaryImageLocation (string imagePath, ref System.Data.DataSet ds) 
		{
			// imagePath is joined by concatenation, so it must already end with a separator. The
			// Summary table needs at least one row.
			ds.Tables["Summary"].Rows[0]["imageURL"] = imagePath + "Summary.jpg";
		}

		/// <summary>
		/// This function returns the column names in a pretty format
		/// These are the names sent to us by the Utility function for validation
		/// </summary>
		/// <param name="missingFields">The missing fields.</param>
		/// <returns>Pretty print of missing required fields</returns>
		public static string getPrettyRequiredFieldNames(string missingFields) 
		{
			string prettyNames = "";
			// Input and output both use '|' as the separator. Names with no case are dropped
			// silently, and duplicates are kept. Birth time and screening time both show as
			// "Time", and Contact_Lastname_Required shows as "Contact last name" for both contact
			// tasks.
			string [] arrMissingFields=missingFields.Split ('|');
			for (int i=0;i<=arrMissingFields.Length-1;i++)
			{
				switch (arrMissingFields[i])
				{
						#region Baby_Demographics Task
					case "Baby_BirthHosp_Required":
						prettyNames += "Birth Facility|";	break;
					case "Baby_MedicalID_Required":
						prettyNames += "Medical ID|";	break;
					case "Baby_DOB_Required":
						prettyNames += "Birth-Date|";	break;
					case "Baby_Lastname_Required":
						prettyNames += "Baby last|";	break;
					case "Baby_Firstname_Required":
						prettyNames += "Baby first|";	break;
					case "Baby_Birthtime_Required":
						prettyNames += "Time|";	break;
					case "Baby_Birthweight_Required":
						prettyNames += "Weight|";	break;
					case "Baby_Alternate_ID_Required":
						prettyNames += "Alt. ID|";	break;
					case "Baby_Middlename_Required":
						prettyNames += "Middle|";	break;
					case "Baby_Birth_Order_Required":
						prettyNames += "Order|";	break;
					case "Baby_Nursery_Required":
						prettyNames += "Nursery|";	break;
					case "Baby_Physician_Required":
						prettyNames += "Physician|";	break;
					case "Baby_Gender_Required":
						prettyNames += "Gender|";	break;
					case "Baby_Race_Required":
						prettyNames += "Race|";	break;
					case "Baby_Gest_Age_Required":
						prettyNames += "Gestational Age|";	break;
					case "Baby_ICU_Days_Required":
						prettyNames += "ICU Days|";	break;
			
						#endregion
			
						#region Baby_Contact Task
					case "Contact_Firstname_Required":
						prettyNames += "Contact first name|";	break;
					case "Contact_Lastname_Required":
						prettyNames += "Contact last name|";	break;
					case "Contact_Address_Required":
						prettyNames += "Address|";	break;
					case "Contact_City_Required":
						prettyNames += "City|";	break;
					case "Contact_Zip_Required":
						prettyNames += "Zip|";	break;
					case "Contact_Phone_Required":
						prettyNames += "Phone number|";	break;
						#endregion

						#region Facility_Contact Org
					case "Contact_Organization_Required":
						prettyNames += "Organization|";	break;
						#endregion

						#region Screeing Test Task
					case "Screener_Name_Required":
						prettyNames += "Screener|";	break;
					case "Screening_Date_Required":
						prettyNames += "Date|";	break;
					case "Screening_Time_Required":
						prettyNames += "Time|";	break;
					case "Screening_Type_Required":
						prettyNames += "Type|";	break;
					case "Screening_Result_Required":
						prettyNames += "Result|";	break;
				
						#endregion

						#region Static_Settings Task
					case "User_Lastname_Required":
						prettyNames += "Last name|";	break;
					
						#endregion
				}
			}
			// An empty input gives "".
			return prettyNames.TrimEnd('|');
		}
		
		/// <summary>
		/// This is a static function to show message box for missing required fields
		/// for usability.
		/// </summary>
		/// <param name="flds">fields need to be displayed</param>
		public static void showRequiredFieldsMessage (string flds) 
		{
			MessageBox.Show ("The following fields must be entered:\n\n" + flds);
		}

		/// <summary>
		/// This is a public static function to check whether the passed in value is a valid (name)
		/// </summary>
		/// <returns> a boolean true/false </returns>
		/// <param name="strName" Type="String" >Generic string to be checked whether it can be used as a valid name
		/// This is used to check a generic string but has been implameted with a specific set of defaults </param>
		
		public static bool isValidName (String strName) 
		{
			bool result=true;

			// The loop stops before the last character, so that character is never tested and a
			// one-character name always passes. Accepted are space, apostrophe, A–Z, a–z and codes
			// 162–254; digits and other punctuation make the name invalid.
			for (int i=0;i<strName.Length-1;i++) 
			{
				int charAscii=(int) Convert.ToChar (strName.Substring (i,1));

				switch (charAscii) 
				{
					case 32:
					case 39:
					continue;
				}

				if (charAscii < 65 || charAscii > 90) 
				{
					if (charAscii < 97 || charAscii > 122)  //Is it a regular alphabet
					{
						if (charAscii < 162 || charAscii > 254) //Is it a non alpha numeri
						{
							result=false; //if not regualr alphabet or non alpha, not a valid name
						}
					}
				}
			}
			return result;
		}

		/// <summary>
		/// This function returns only white listed characters which are valid to be
		/// allowed across any cross-platform filename.
		/// Characters that are not white listed are replaced with underscores.
		/// </summary>
		/// <returns>The proper filename to be given to the program</returns>
		/// <param name="strFileName">The original name of the file to check</param>
		public static string GetValidFileName (String strFileName) 
		{
			int intChar;
			string validFileName = String.Empty;
			for (int i=0 ; i<strFileName.Length ; i++)
			{
				intChar = (int)strFileName[i];
				
				// Keeps space, apostrophe, '-', '.', digits, ASCII letters and codes 162–254. Each
				// other character becomes '_', so the length is unchanged. For example,
				// "a/b:c.txt" becomes "a_b_c.txt".
				switch (intChar)
				{
					case  32:	// Space
						validFileName += strFileName[i];
						break;
					case  39:	// Single Quote
						validFileName += strFileName[i];
						break;
					default:
						if ((intChar < 45 || intChar > 46) && (intChar < 48 || intChar > 57) && (intChar < 65 || intChar > 90) && 
							(intChar < 97 || intChar > 122) && (intChar < 162 || intChar > 254))   
						{
							// 0 - 31 are nonprinting charaters that have special meaning like new line
							// 33 - 44 = punctuation
							// 45 = Hyphen
							// 46 = Period
							// 47 = /
							// 48-57 = numbers 0 - 9
							// 58 - 64 = punctuation
							// 65 - 90 = A-Z
							// 91-96 = punctuation
							// 97-122 = a-z
							// 162 - 254 Foreign
							validFileName += '_';
						} else {
							validFileName += strFileName[i];
						}
						break;
				}
			}
			
			return validFileName;
		}

		/// <summary>
		/// This is a utility function to call the framework to copy a data row
		/// </summary>
		/// <param name="drwSource">source data row</param>
		/// <param name="drwDestination">destination data row</param>
		/// <param name="intStopAtColumnNumber">stop at a deisred column (blank to copy whole row)</param>
		public static void CopyDataRow (ref DataRow drwSource, ref DataRow drwDestination, params short[] intStopAtColumnNumber) 
		{
			if (intStopAtColumnNumber == null || intStopAtColumnNumber.Length == 0)
				intStopAtColumnNumber = new short[] { -1 };

			// Only table names are compared, not columns, and values are copied by index.
			if (drwSource.Table.TableName != drwDestination.Table.TableName)
				throw new Exception("Cannot copy data row because they have different table structures");

			// A stop index ends the copy before that column, and the default -1 never matches,
			// so the whole row is copied.
			for (short i=0;i<drwDestination.Table.Columns.Count;i++) 
			{
				if (i == intStopAtColumnNumber[0])
					break;
				drwDestination[i] = drwSource[i];
			}
		}

		/// <summary>
		/// Fetch a color for static usage by application
		/// </summary>
		/// <param name="MyColor">Generic color to fetch</param>
		/// <returns>System.Drawing.Color</returns>
		public static Color GetHITRACKColor (HITRACKColors MyColor)
		{
			// Every HITRACKColors member has a case. A new member needs one too, or it falls to
			// the default, which shows a message and returns white.
			switch (MyColor)
			{
				case HITRACKColors.appbackground:
				case HITRACKColors.selectedtabcolor2:
					return Color.FromArgb(248,226,210);
				case HITRACKColors.formbackground:
				case HITRACKColors.gridcolor2:
					return Color.FromArgb(255,241,225);
				case HITRACKColors.gridheader:
					return Color.FromArgb(235,208,181);
				case HITRACKColors.gridcolor1:
				case HITRACKColors.buttoncolor:
					return Color.FromArgb(242,230,211);
				case HITRACKColors.gridbackcolor:
					return Color.FromArgb(168,176,192);
				case HITRACKColors.audcolumn:
					return Color.FromArgb(255,251,240);
				case HITRACKColors.audgridline:
					return Color.FromArgb(55,55,55);
				case HITRACKColors.unselectedtabcolor1:
					return Color.FromArgb(195,199,202);
				case HITRACKColors.unselectedtabcolor2:
					return Color.FromArgb(239,239,239);
				case HITRACKColors.selectedtabcolor1:
					return Color.White;
				case HITRACKColors.selectedtabtext:
					return Color.DarkBlue;
				case HITRACKColors.unselectedtabtext:
					return Color.Black;
				case HITRACKColors.selectioncolor:
					return Color.FromArgb(210,210,255);
				case HITRACKColors.selectiontextcolor:
					return Color.FromArgb(0,0,0);
				case HITRACKColors.gridheadertext:
					return Color.FromArgb(0,0,0);
				case HITRACKColors.gridtext:
					return Color.FromArgb(0,0,0);
				case HITRACKColors.alldatafilefolder:
					return Color.FromArgb(108,116,120);
				case HITRACKColors.filefolderheaders:
					return Color.FromArgb(58,46,178);
				case HITRACKColors.filefolderbackground:
                    return Color.FromArgb(255, 251, 223);
				default:
					MessageBox.Show("GetHITRACKColor: Invalid color " + MyColor + "requested!", "Common.cs");
					return Color.White;
			}
		}

		public static Font GetHITRACKFont (HITRACKFonts FontType)
		{
			// Each call creates a new Font owned by the caller. button_text is sized in pixels;
			// the others are in points.
			switch (FontType)
			{
				case HITRACKFonts.prompt_text:
				case HITRACKFonts.gridheader_text:

					return new Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point, ((Byte)(0)));
				case HITRACKFonts.data_entry:
					return new Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point, ((Byte)(0)));
				case HITRACKFonts.button_text:
					return new Font("Arial", 10.75f, FontStyle.Regular, GraphicsUnit.Pixel);
				case HITRACKFonts.griditem_text:
					return new Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point, ((Byte)(0)));
				case HITRACKFonts.listbox_text:
				case HITRACKFonts.dropdown_text:
					return new Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point, ((Byte)(0)));
				case HITRACKFonts.filefolder_babyname:
					return new Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point, ((Byte)(0)));
				case HITRACKFonts.filefolder_feature:
				case HITRACKFonts.label_text:
					return new Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point, ((Byte)(0)));
				case HITRACKFonts.filefolder_babyinfo:
				case HITRACKFonts.small_read_only:
					return new Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point, ((Byte)(0)));
				case HITRACKFonts.filefolder_babyinfo_bold:
					return new Font("Arial", 8, FontStyle.Bold, GraphicsUnit.Point, ((Byte)(0)));
				case HITRACKFonts.filecabinet_viewall:
					return new Font("Arial Black", 12, FontStyle.Italic);
				default:
					MessageBox.Show("GetHITRACKFont: Invalid font type " + FontType + "requested!", "Common.cs");
					return new Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point, ((Byte)(0)));
			}
		}

		/// <summary>
		/// Joins two data tables on the given columns. Each row of the first table is combined with
		/// every related row of the second table; columns of the second table whose names already
		/// exist get the suffix "_Second".
		/// </summary>
		/// <returns>datatable</returns>
		public static DataTable DataTableJoin (System.Data.DataTable First, System.Data.DataTable Second, System.Data.DataColumn[] FJC, System.Data.DataColumn[] SJC)
		{

			// The tables are copied into a new DataSet because a DataTable can belong to only one
			// DataSet and the relation needs both in the same one. The caller's tables are left
			// untouched.
			using( DataSet dataset = new System.Data.DataSet())
			{
				//Validate the DataTables
				dataset.Tables.AddRange(new DataTable[]{First.Copy(),Second.Copy()});
				DataColumn[] FJCColumns = new DataColumn[FJC.Length];

				for(int i = 0; i < FJCColumns.Length; i++)
				{
					// Join columns are looked up by name in the copies, so the passed DataColumn
					// objects only supply names.
					FJCColumns[i] = dataset.Tables[0].Columns[FJC[i].ColumnName];
				}

				DataColumn[] SJCColumns = new DataColumn[SJC.Length];
				for(int i = 0; i < SJCColumns.Length; i++)
				{
					SJCColumns[i] = dataset.Tables[1].Columns[SJC[i].ColumnName];
				}

				// createConstraints is false, so the parent columns need not be unique and no
				// foreign key is enforced. The paired columns must still have matching types, or
				// DataRelation throws.
				DataRelation relation = new DataRelation(string.Empty,FJCColumns,SJCColumns, false);
				dataset.Relations.Add(relation);

				DataTable JointTable = new DataTable("Join");

				//Create Columns in JointTable first the master
				for (int i = 0; i < First.Columns.Count; i++)
					JointTable.Columns.Add(First.Columns[i].ColumnName, First.Columns[i].DataType);
			
				//And Child
				for (int i = 0; i < Second.Columns.Count; i++)
				{
					// The join columns of both tables appear in the result. A clashing name gets
					// "_Second", and if that name is also taken, Columns.Add throws.
					if(!JointTable.Columns.Contains(Second.Columns[i].ColumnName))
						JointTable.Columns.Add(Second.Columns[i].ColumnName, Second.Columns[i].DataType);
					else
						JointTable.Columns.Add(Second.Columns[i].ColumnName + "_Second", Second.Columns[i].DataType);
				} 
				
				//Now that columns are created we will use start bulk loading the data as I assume that being small
				//all of it should come in comfortably
				JointTable.BeginLoadData();
				foreach(DataRow parentRow in dataset.Tables[0].Rows)
				{
					// This is an inner join. A parent row with no children is left out, and a
					// parent with three children yields three rows. For example, 2 parent rows
					// where one matches 3 children and the other none give 3 result rows.
					DataRow[] childRows = parentRow.GetChildRows(relation);
				
					//Process the data in this row only if there is data in corresponding SecondTable
					if(childRows != null &&	childRows.Length >0 )
					{
						//store the masterRow's values in local array
						object[] masterRow = parentRow.ItemArray;

						//Now for each connected row from slave, store locally
						foreach (DataRow childRow in childRows)
						{
							object[] slaveRow = childRow.ItemArray;

							//merge into one row that has columns both of master and child
							object[] newRow = new object[masterRow.Length + slaveRow.Length];

							//Master row values go first in the new row and
							//the second row's values follow
							Array.Copy(masterRow,0, newRow,0,masterRow.Length);
							// Values are placed by position. This lines up only because the result
							// columns were added in the same order: all of First, then all of
							// Second.
							Array.Copy(slaveRow,0, newRow, masterRow.Length,slaveRow.Length);

							//Load it for staging
							JointTable.LoadDataRow(newRow, true);
						}
					
					}
				}

				//"Consume" all the data
				JointTable.EndLoadData();

				// JointTable is not part of the DataSet being disposed, so it stays usable after
				// return.
				return JointTable;
			}
		}
		
		/// <summary>
		/// Commonly used dataTable joiner when a single column is sent.
		/// </summary>
		/// <returns>datatable</returns>
		public static DataTable DataTableJoin(System.Data.DataTable First, System.Data.DataTable Second, System.Data.DataColumn FJC, System.Data.DataColumn SJC)
		{
			return(DataTableJoin(First, Second, new DataColumn[]{FJC}, new DataColumn[]{SJC}));
		}
		/// <summary>
		/// Commonly used dataTable joiner when quick string collapsed sends straight string
		/// </summary>
		/// <returns>datatable</returns>
		public static DataTable DataTableJoin(System.Data.DataTable First, System.Data.DataTable Second, string FJC, string SJC)
		{
			return(DataTableJoin(First, Second, new DataColumn[]{First.Columns[FJC]}, new DataColumn[]{Second.Columns[SJC]}));
		}

		/// <summary>
		/// Loses control in milli-seconds
		/// </summary>
		/// <param name="Value">Value in MilliSeconds</param>
		public static void Pause(long Value)
		{
			long Elapsed = Environment.TickCount;
 			// Busy-waits on Environment.TickCount. On the UI thread, no messages are processed
 			// until it returns.
 			do
			{
				// Empty loop.
			} while(Environment.TickCount < Elapsed + Value);
		}

		#region Template Functions

		/// <summary>
		/// Apply BodyText template to designated button control.
		/// </summary>
		/// <param name="HTButton"></param>
		/// <example>HTButton.ApplyButtonTemplate();</example>
		public static void ApplyButtonTemplate(ref Button HTButton)
		{
			// Each call adds another Paint handler, so applying the template twice draws the
			// border twice.
			HTButton.Paint					+=	 new PaintEventHandler(HTButtonPaintHandler);
			HTButton.BackColor				=	GetHITRACKColor(HITRACKColors.buttoncolor);
			HTButton.Font					=	GetHITRACKFont(HITRACKFonts.button_text);
			HTButton.Height					=	20;
			HTButton.ForeColor				= GetHITRACKColor(HITRACKColors.gridtext);
		}

		/// <summary>
		/// Apply BodyText template to designated label control.
		/// </summary>
		/// <param name="htlabel"></param>
		public static void ApplyLabelTemplate(ref Label htlabel)
		{
			htlabel.ForeColor				= GetHITRACKColor(HITRACKColors.gridtext);
			htlabel.Font					=	GetHITRACKFont(HITRACKFonts.label_text);
		}

		/// <summary>
		/// Apply header template to designated label control.
		/// </summary>
		/// <param name="htlabel"></param>
		public static void ApplyHeaderLabelTemplate(ref Label htlabel)
		{
			htlabel.ForeColor				= GetHITRACKColor(HITRACKColors.gridtext);
			htlabel.Font					=	GetHITRACKFont(HITRACKFonts.gridheader_text);
		}

		/// <summary>
		/// Paint handler for HITRACK BodyText buttons.
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="pe"></param>
		public static void HTButtonPaintHandler(object sender, PaintEventArgs pe)
		{
			Button HTButtonSender			=	(Button) sender;
			int Border						=	2;
			Color BorderColor				=	Color.Black;

			// Draw a a border around all four sides
			Rectangle			rectangle	=	new Rectangle(new Point(0,0),HTButtonSender.Size);
			ControlPaint.DrawBorder(
				pe.Graphics, rectangle,
				BorderColor, Border, ButtonBorderStyle.Solid,
				BorderColor, Border, ButtonBorderStyle.Solid,
				BorderColor, Border, ButtonBorderStyle.Solid,
				BorderColor, Border, ButtonBorderStyle.Solid);
		}

		/// <summary>
		/// Apply BodyText template to designated calendar control.
		/// </summary>
		/// <param name="HTCalendar"></param>
		public static void ApplyCalendarTemplate(ref DateTimePicker HTCalendar)
		{
			// Dates before 1970, including the 1900 null dates of IsNullDate, cannot be shown or
			// picked.
			HTCalendar.MinDate				=	new DateTime(1970,1,1);
			HTCalendar.MaxDate				=	new DateTime(2999,12,31);
			HTCalendar.CalendarTitleBackColor =	GetHITRACKColor(HITRACKColors.gridheader);
			HTCalendar.CalendarTitleForeColor =	Color.Black;
			HTCalendar.CalendarTrailingForeColor	=	Color.FromArgb(124,124,124);
			HTCalendar.CalendarMonthBackground =	GetHITRACKColor(HITRACKColors.formbackground);
			HTCalendar.Format				=	DateTimePickerFormat.Short;
			HTCalendar.Font					=	GetHITRACKFont(HITRACKFonts.listbox_text);
			HTCalendar.CalendarFont			=	new Font("Arial",10,FontStyle.Bold,GraphicsUnit.Point, ((Byte)(0)));
			HTCalendar.Size					=	new System.Drawing.Size(88, 20);
		}

		/// <summary>
		/// Apply BodyText template to designated DataGrid control.
		/// </summary>
		/// <param name="HTDataGrid"></param>
		/// <param name="HTGridColumns"></param>
		/// <param name="GridMappingName"></param>
		public static bool ApplyDataGridTemplate(ref DataGrid HTDataGrid, DataGridColumnStyle []HTGridColumns, string GridMappingName)
		{
			// A null HTGridColumns throws here.
			if (HTDataGrid == null || HTGridColumns.Length <= 0) {
				return false;
			}

			DataGridTableStyle HTTableStyle = new DataGridTableStyle();

			// HTDataGrid
			HTDataGrid.CaptionVisible		=	false;
			HTDataGrid.Font					=	GetHITRACKFont(HITRACKFonts.griditem_text);
			HTDataGrid.BackgroundColor		=	GetHITRACKColor(HITRACKColors.gridbackcolor);
			
			// HTTableStyle
			HTTableStyle.RowHeadersVisible = false;
			HTTableStyle.HeaderBackColor		=	GetHITRACKColor(HITRACKColors.gridheader);
			HTTableStyle.BackColor			=	GetHITRACKColor(HITRACKColors.gridcolor1);
			HTTableStyle.AlternatingBackColor =	GetHITRACKColor(HITRACKColors.gridcolor2);
			HTTableStyle.GridLineColor		=	Color.White;
			HTTableStyle.HeaderFont			=	GetHITRACKFont(HITRACKFonts.gridheader_text);
			HTTableStyle.HeaderForeColor	=	GetHITRACKColor(HITRACKColors.gridheadertext);
			HTTableStyle.SelectionBackColor =	GetHITRACKColor(HITRACKColors.selectioncolor);
			HTTableStyle.SelectionForeColor =	GetHITRACKColor(HITRACKColors.selectiontextcolor);
			HTTableStyle.ForeColor			=	GetHITRACKColor(HITRACKColors.gridtext);
			HTTableStyle.GridColumnStyles.AddRange(HTGridColumns);
			// MappingName must equal the name of the bound table or list for this style to apply.
			HTTableStyle.MappingName		=	GridMappingName;
			
			// After clearing, this is the grid's only table style.
			HTDataGrid.TableStyles.Clear();
			HTDataGrid.TableStyles.Add(HTTableStyle);
			return true;
		}

		/// <summary>
		/// Apply BodyText template to designated DataGrid control.
		/// </summary>
		/// <param name="HTDataGrid"></param>
		/// <param name="HTGridColumns"></param>
		/// <param name="GridMappingName"></param>
		public static bool ApplyDataGridTemplate(ref DataGrid HTDataGrid, DataGridNoActiveCellColumn []HTGridColumns, string GridMappingName)
		{
			if (HTDataGrid == null || HTGridColumns.Length <= 0) {
				return false;
			}

			DataGridTableStyle HTTableStyle = new DataGridTableStyle();

			// HTDataGrid
			HTDataGrid.CaptionVisible		=	false;
			HTDataGrid.Font					=	GetHITRACKFont(HITRACKFonts.griditem_text);
			HTDataGrid.BackgroundColor		=	GetHITRACKColor(HITRACKColors.gridbackcolor);
			HTDataGrid.ReadOnly				=	true;
			
			// HTTableStyle
			HTTableStyle.ReadOnly			=	true;
			HTTableStyle.RowHeadersVisible	=	false;
			HTTableStyle.HeaderBackColor	=	GetHITRACKColor(HITRACKColors.gridheader);
			HTTableStyle.BackColor			=	GetHITRACKColor(HITRACKColors.gridcolor1);
			HTTableStyle.AlternatingBackColor =	GetHITRACKColor(HITRACKColors.gridcolor2);
			HTTableStyle.GridLineColor		=	Color.White;
			HTTableStyle.HeaderFont			=	GetHITRACKFont(HITRACKFonts.gridheader_text);
			HTTableStyle.HeaderForeColor	=	GetHITRACKColor(HITRACKColors.gridheadertext);
			HTTableStyle.SelectionBackColor =	GetHITRACKColor(HITRACKColors.selectioncolor);
			HTTableStyle.SelectionForeColor =	GetHITRACKColor(HITRACKColors.selectiontextcolor);
			HTTableStyle.ForeColor			=	GetHITRACKColor(HITRACKColors.gridtext);

			for (int i = 0; i < HTGridColumns.Length; i++)
				HTGridColumns[i].ReadOnly = true;
			
			HTTableStyle.GridColumnStyles.AddRange(HTGridColumns);
			HTTableStyle.MappingName		=	GridMappingName;
			
			HTDataGrid.TableStyles.Clear();
			HTDataGrid.TableStyles.Add(HTTableStyle);
			return true;
		}

		/// <summary>
		/// Apply BodyText template to designated DataGrid control.
		/// </summary>
		/// <param name="HTDataGrid"></param>
		/// <param name="HTTableStyle"></param>
		public static bool ApplyDataGridTemplate(ref DataGrid HTDataGrid, ref DataGridTableStyle HTTableStyle)
		{
			// The style is only formatted here; it is not added to the grid's TableStyles.
			if (HTDataGrid == null || HTTableStyle == null) {
				return false;
			}

			// HTDataGrid
			HTDataGrid.CaptionVisible		=	false;
			HTDataGrid.Font					=	GetHITRACKFont(HITRACKFonts.griditem_text);
			HTDataGrid.BackgroundColor		=	GetHITRACKColor(HITRACKColors.gridbackcolor);
			HTDataGrid.ReadOnly				=	true;
			
			// HTTableStyle
			HTTableStyle.ReadOnly			=	true;
			HTTableStyle.RowHeadersVisible	=	false;
			
			HTTableStyle.HeaderBackColor	=	GetHITRACKColor(HITRACKColors.gridheader);
			HTTableStyle.BackColor			=	GetHITRACKColor(HITRACKColors.gridcolor1);
			HTTableStyle.AlternatingBackColor =	GetHITRACKColor(HITRACKColors.gridcolor2);
			HTTableStyle.GridLineColor		=	Color.White;
			HTTableStyle.HeaderFont			=	GetHITRACKFont(HITRACKFonts.gridheader_text);
			HTTableStyle.HeaderForeColor	=	GetHITRACKColor(HITRACKColors.gridheadertext);
			HTTableStyle.SelectionBackColor =	GetHITRACKColor(HITRACKColors.selectioncolor);
			HTTableStyle.SelectionForeColor =	GetHITRACKColor(HITRACKColors.selectiontextcolor);
			HTTableStyle.ForeColor			=	GetHITRACKColor(HITRACKColors.gridtext);
			return true;
		}

		/// <summary>
		/// Value will be returned from the required registry path of LocalMachine. 
		/// Only returned value is Underlying value of the corresponding given key.
		/// Written specifically for configvar.xml file data fetch.
		/// returns empty string (String.Empty) if the key is not found.
		/// </summary>
		/// <param name="RegKeyPath">RegistryKeyPath to look for</param>
		/// <param name="KeyValue">Value to look for</param>
		public static string GetRegistryValueFromLocalMachine(string RegKeyPath, string KeyValue)
		{
			string returnValue = String.Empty;

			// Leading backslashes are removed.
			if(RegKeyPath.StartsWith("\\")){
				RegKeyPath = RegKeyPath.TrimStart('\\');
			}
			Microsoft.Win32.RegistryKey aKey;

			aKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(@RegKeyPath);
			if(aKey == null){
				// If the key is not found, the lookup is retried with a leading backslash.
				aKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(@"\" + RegKeyPath);
			}
			if (aKey != null){
				// A missing value, or one not stored as a string, gives null; a missing key gives
				// String.Empty.
				returnValue = aKey.GetValue(KeyValue) as string;
			}
			return(returnValue);
		}

		/// <summary>
		/// A generic utility Function to avoid Null Object error when using DataRow which does not have a value.
		/// </summary>
		/// <param name="dr">DataRow which should not have value to be fetched</param>
		/// <param name="field">Value to ideally fetch and return</param>
		/// <returns>value or null string if found null through "IsNull" Framework function</returns>
		public static string NullValueString(ref System.Data.DataRow dr,string field)
		{
			// DBNull gives "", and any other value gives its ToString.
			if ( !dr.IsNull(field) ) 
				if (dr[field] is string) 
					return ((string)dr[field]);
				else
					return dr[field].ToString();
			else
				return("");			
		}


		/// <summary>
		/// Changes the height of the first rows of a DataGrid. The rows are fetched through reflection
		/// from the DataGrid itself (not the tableStyle), and only the DataGridRelationshipRow objects are changed.
		/// </summary>
		/// <param name="dg">target datagrid</param>
		/// <param name="height">height to change to</param>
		/// <param name="rowcount">number of rows to change</param>
		public static void ChangeDataGridRowHeight( ref System.Windows.Forms.DataGrid dg, int height, int rowcount){
			// DataGridRows is a non-public DataGrid property reached through its getter. The base
			// type is tried first so that a subclass of DataGrid finds it.
			MethodInfo miDataGetRows = dg.GetType().BaseType.GetMethod("get_DataGridRows",
				BindingFlags.Static     | BindingFlags.Instance   | BindingFlags.Public
				| BindingFlags.NonPublic  | BindingFlags.FlattenHierarchy | BindingFlags.IgnoreCase);
			if(miDataGetRows == null){
				miDataGetRows = dg.GetType().GetMethod("get_DataGridRows",
					BindingFlags.Static     | BindingFlags.Instance   | BindingFlags.Public
					| BindingFlags.NonPublic  | BindingFlags.FlattenHierarchy | BindingFlags.IgnoreCase);
			}
			Array RowTitles = (Array)miDataGetRows.Invoke(dg,null);

			System.Collections.ArrayList DGRSummaryProp = new System.Collections.ArrayList();

			foreach(object RowType in RowTitles){
				//check and see if this is a datagridrelationshiprow, strictly, no inheritance
				if(RowType.ToString().EndsWith("DataGridRelationshipRow")){
					DGRSummaryProp.Add(RowType);
				}
			}

			// rowcount must not exceed the number of rows collected, or indexing throws
			// ArgumentOutOfRangeException.
			for(int i=0 ; i<rowcount ; i++ )
			{
				PropertyInfo pi = DGRSummaryProp[i].GetType().GetProperty("Height");
				pi.SetValue(DGRSummaryProp[i],height,null);
			}
		}

		#endregion

		/// <summary>
		/// Sorts the rows of a data table in place, ascending on the given column.
		/// </summary>
		/// <param name="SourceDataTable">generic datatable</param>
		/// <param name="ColumnToSortOn">generic field to be sorted on</param>
		public static void ResortDataTableIntoAlphabeticalOrder(ref System.Data.DataTable SourceDataTable, string ColumnToSortOn){
			// The copy is needed because Rows.Clear detaches the original rows, which are removed
			// rather than marked deleted. ImportRow brings each row back in sorted order with its
			// row state. The sort follows the column's type, so numbers sort numerically.
			DataTable clone = SourceDataTable.Copy();
			DataRow[] sortedRow = clone.Select(string.Empty,ColumnToSortOn + " ASC");
			SourceDataTable.Rows.Clear();
			foreach(DataRow drRow in sortedRow)
				SourceDataTable.ImportRow(drRow);
		}


		/// <summary>
		/// returns user response for whether or not he wants to save changes.
		/// </summary>
		public static bool GetUserResponseOnSaving(string items_changed_desc) {
			// Yes returns true and No returns false; there is no Cancel choice.
			return MessageBox.Show("You have made changes to " + items_changed_desc + " that have not been saved yet.\n\nDo you want to save these changes before proceeding?\n\nAnswer 'Yes' to save changes and proceed.\nAnswer 'No' to discard changes and proceed.", "HI*TRACK - " + items_changed_desc, MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes;
		}

		/// <summary>
		/// Checks whether the data source of a connection string points to the local computer, either by name
		/// (localhost, (local), 127.0.0.1) or by comparing the IP addresses of this computer with those of the server.
		/// </summary>
		public static bool DoesConnectionStringPointToLocalDB(string ConnectionString){
			bool result = false;

			int connSearchIndex = -1;
			
			// The string is lowercased first, so the keyword search and name tests ignore case.
			// Only "data source" is looked for; a string using "server=" returns false.
			ConnectionString = ConnectionString.ToLower();

			connSearchIndex = ConnectionString.IndexOf("data source");
			if(connSearchIndex == -1)
			{
				return false;
			}

			string NWServerStr = ConnectionString.Substring(connSearchIndex);

			connSearchIndex = NWServerStr.IndexOf("=") + 1;
			// The value runs to the first ';' after "data source", or to the end if none follows.
			// For example, "Data Source=MyPc\SQLEXPRESS,1433;" ends up as "mypc" after the strips
			// below.
			int connEndIndex = NWServerStr.IndexOf(";");
			if (connEndIndex == -1)
				connEndIndex = NWServerStr.Length;
			NWServerStr = NWServerStr.Substring(connSearchIndex,connEndIndex - connSearchIndex);

			// strip an instance name
			if( NWServerStr.IndexOf("\\") != -1)
			{
				NWServerStr = NWServerStr.Substring(0,NWServerStr.IndexOf("\\"));
			}

			// strip a port given with a comma
			if( NWServerStr.IndexOf(",") != -1)
			{
				NWServerStr = NWServerStr.Substring(0,NWServerStr.IndexOf(","));
			}

			// strip a port given with a colon
			if( NWServerStr.IndexOf(":") != -1)
			{
				NWServerStr = NWServerStr.Substring(0,NWServerStr.IndexOf(":"));
			}
			// "." is not in this list, so it goes on to the DNS comparison.
			if (NWServerStr.ToLower() == "localhost" || NWServerStr.ToLower() == "(local)" || NWServerStr.ToLower() == "127.0.0.1")  //we don't care about computer name
				result = true;

			if (!result)
			{
				try
				{
					IPHostEntry ipHostCurrentComputer = Dns.GetHostEntry(Dns.GetHostName());//local computer
					// Any DNS failure returns false. Sharing any one address counts as local, and
					// break leaves only the inner loop.
					IPHostEntry ipHostSqlComputer = Dns.GetHostEntry(NWServerStr);	//Sql computer - network name is computer name of server we are connecting to

					foreach (IPAddress currAddr in ipHostCurrentComputer.AddressList) 
					{
						foreach (IPAddress sqlAddr in ipHostSqlComputer.AddressList) 
						{
							if (currAddr.ToString() == sqlAddr.ToString())
							{
								result = true;
								break;
							}
						}
					}
				}
				catch
				{
					return false;
				}
			}
			return result;
		}

		/// <summary>
		/// Opens the given folder path with the shell.
		/// </summary>
		/// <param name="path"></param>
		public static void SafeBrowsePath(string path)
		{
			//Folder path is being passed in, it is not a request to browse a file.
			if (path!=null)
			{
				// Only paths longer than 2 characters with no '.' after the first position are
				// opened, so a folder name with a dot is silently ignored.
				if(path.Length > 2 && path.IndexOf(".") < 1)
				{
					try 
					{ 
						System.Diagnostics.Process.Start(path); 
					}
					catch ( Exception e ) 
					{ 
						MessageBox.Show ("Could not open path:" + Environment.NewLine + e.Message);
					}
				}
			}
		}

		public static void RenameAndTimeStamp(string strSourceFilePathName)
		{
			// Every '.' in the file name is replaced; the folder part is kept as it is. For
			// example, "C:\x\data.xml"
			// becomes "C:\x\data_xml_", then the stamp, then ".old". hh is the 12-hour hour. Copy
			// throws if the name already exists, as with a second call in the same second.
			string strTargetFilePathName = Path.Combine(Path.GetDirectoryName(strSourceFilePathName), Path.GetFileName(strSourceFilePathName).Replace(".","_")) + "_" + Microsoft.VisualBasic.Strings.Format(System.DateTime.Now, "yyyy-MM-dd-hh-mm-ss") + ".old";
			System.IO.File.Copy(strSourceFilePathName, strTargetFilePathName);

			// The source is deleted only after the copy is found on disk.
			if ( System.IO.File.Exists (strTargetFilePathName) )
			{
				System.IO.File.Delete(strSourceFilePathName);
			}
		}

		/// <summary>
		/// Generate a guid with an embedded time stamp.
		/// The last 6 bytes of a new guid are replaced with the days since 1/1/1900 and the time since midnight.
		/// </summary>
		/// <returns></returns>
		public static System.Guid NewTimeStampGuid ()
		{
			// Starts from a random guid. Only its last 6 bytes are overwritten below, so the first
			// 10 bytes stay random.
			byte[] miasmesFeu = Guid.NewGuid().ToByteArray();
			
			DateTime utcBase = new DateTime(1900, 1, 1); // Just a constant to count days from, keeping range small

			DateTime instantNow = System.DateTime.Now;		
			
			// Local time is used, so both the stamp and the date read back are local, not UTC.
			TimeSpan tsNow = new TimeSpan(instantNow.Ticks - utcBase.Ticks); 
			
			TimeSpan tsMidnight = new TimeSpan(instantNow.Ticks - new DateTime (instantNow.Year, instantNow.Month, instantNow.Day).Ticks);
			
			//Convert to byte arrays
			byte[] arrDaysSinceUTCBase = BitConverter.GetBytes(tsNow.Days);
			// Time of day is stored as milliseconds divided by 3.333333, truncated. Noon is
			// 43,200,000 ms, giving 12,960,001. The largest value in a day is about 25,920,000,
			// well inside the 4 bytes kept.
			byte[] arrMillisTiksMidnight = BitConverter.GetBytes((long)(tsMidnight.TotalMilliseconds / 3.333333));
			 
			//Reverse them so that the highest order of info is in the front
			Array.Reverse(arrDaysSinceUTCBase);
			// BitConverter gives little-endian bytes on Windows, so after the reverse the
			// low-order bytes sit at the end of each array, where the copies below take them.
			Array.Reverse(arrMillisTiksMidnight);
			
			//Copy the last 2 bytes of the day count and the last 4 bytes of the time count into the guid
			Array.Copy(arrDaysSinceUTCBase, arrDaysSinceUTCBase.Length-2, miasmesFeu, miasmesFeu.Length-6, 2);
			// Only the low 16 bits of the day count survive, so the stamp covers 0 to 65,535 days
			// from the base. The last 8 bytes of a guid keep their array order in its string form,
			// so these 6 bytes are the last 12 hex digits, with the day count first.
			Array.Copy(arrMillisTiksMidnight, arrMillisTiksMidnight.Length-4, miasmesFeu, miasmesFeu.Length-4, 4);
			
			return new Guid(miasmesFeu);
		}
		
		/// <summary>
		/// Get the date embedded in a guid.  This function is dependent on the NewTimeStampGuid function.
		/// </summary>
		/// <param name="guid">Guid generated with NewTimeStampGuid</param>
		public static DateTime GetDateFromTimeStampGuid (Guid guid)
		{
			DateTime utcBase = new DateTime(1900, 1, 1);
			byte[] word1 = new byte[4];
			byte[] word2 = new byte[4];
			byte[] barr = guid.ToByteArray();
			// This reverses NewTimeStampGuid. The 2 day bytes go to the end of word1 and the 4
			// time bytes fill word2. Reversing puts both back in little-endian order for
			// BitConverter, and word1 can hold at most 65,535.
			Array.Copy(barr, barr.Length -6, word1, 2, 2);
			Array.Copy(barr, barr.Length -4, word2, 0, 4);
			Array.Reverse(word1);
			Array.Reverse(word2);
			// seconds holds the day count, and millisecs holds the stored time units, not
			// milliseconds.
			int seconds = BitConverter.ToInt32(word1, 0);
			int millisecs = BitConverter.ToInt32(word2, 0);
			DateTime resultDate = utcBase.AddDays(seconds);
			// Multiplying back does not restore the truncated part. 12,960,001 × 3.333333 is
			// 43,199,999.1 ms, so noon reads back just under a millisecond early. A guid not made
			// by NewTimeStampGuid still yields some date.
			resultDate = resultDate.AddMilliseconds(millisecs * 3.333333);
			return resultDate;
		}
	}
}
