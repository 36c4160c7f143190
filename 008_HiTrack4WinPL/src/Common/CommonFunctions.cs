/*
 * Gathers static helpers shared by the Windows Forms client: required-field setting keys and their
 * display labels, a fixed color and font palette, styling templates for DataGrid, DataGridView,
 * Xceed WPF grids, buttons, calendars and tab controls, and binding helpers for combo boxes,
 * checked lists, text boxes and check boxes. The templates take their colors and fonts from
 * GetHITRACKColor and GetHITRACKFont and attach the shared right-click, print, copy and export
 * handlers. Those handlers find their grid again through the menu's SourceControl or
 * PlacementTarget. Several helpers read the global MainForm.Session for facility, settings, user
 * and baby, so they assume a session already exists. The rest are standalone utilities for files,
 * dates, names, table joins, connection strings and GUIDs that carry a timestamp in their last six
 * bytes.
 */
using System;
using System.Collections;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using System.Data;
using System.IO;
using System.Xml;
using System.Text;
using HiTrack_4_Win_PL.Forms;
using HiTrack_4_Win_PL.Controls;
using Microsoft.VisualBasic;

namespace HiTrack_4_Win_PL.Common
{
	/// <summary>
	/// Every member is static; nothing here keeps instance state, so the public constructor creates
	/// an empty object.
	/// </summary>
	internal class CommonFunctions
	{
		/// <summary>
		/// Read once from the business layer's DATE_NULL when the class is first used, so both
		/// layers compare against the same value.
		/// </summary>
		public static readonly DateTime DATE_NULL = HiTrack_4.BusinessLayer.Common.DATE_NULL;

		public CommonFunctions()
		{
		}

		#region Required Fields Map

		/// <summary>
		/// Groups the setting keys that say whether a field is required; each nested class pairs a
		/// TaskArea with the keys checked for it. getPrettyRequiredFieldNames matches these same
		/// strings to turn returned keys back into labels.
		/// </summary>
		public class RequiredFieldsMap
		{
			public RequiredFieldsMap()
			{
			}

			/// <summary>
			/// Keys for the baby record; NumRequiredFields is 16, matching the sixteen key
			/// constants declared below it.
			/// </summary>
			public class BabyDemographics
			{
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

				public BabyDemographics()
				{
				}
			}

			/// <summary>
			/// Keys for a screening test entry; the six keys match NumRequiredFields.
			/// </summary>
			public class ScreeningTests
			{
				public const int NumRequiredFields = 6;
				public const string TaskArea = "Screening_Test";
				public const string ScreenerName = "Screener_Name_Required";
				public const string TestDate = "Screening_Date_Required";
				public const string TestTime = "Screening_Time_Required";
				public const string TestType = "Screening_Type_Required";
				public const string TestResult = "Screening_Result_Required";
				public const string Facility = "Screening_Facility_Required";

				public ScreeningTests()
				{
				}
			}

			/// <summary>
			/// Keys for a baby's contact person. The last-name value is the same string that
			/// FacilityContact uses, so a returned key alone cannot tell those two areas apart.
			/// </summary>
			public class BabyContact
			{
				public const int NumRequiredFields = 6;
				public const string TaskArea = "Baby_Contact";
				public const string lastName = "Contact_Lastname_Required";
				public const string firstName = "Contact_Firstname_Required";
				public const string address = "Contact_Address_Required";
				public const string city = "Contact_City_Required";
				public const string zip = "Contact_Zip_Required";
				public const string phone = "Contact_Phone_Required";
				public const string state = "Contact_State_Required";

				public BabyContact()
				{
				}
			}

			public class FacilityContact
			{
				public const int NumRequiredFields = 1;
				public const string TaskArea = "Facility_Contact";
				public const string lastName = "Contact_Lastname_Required";

				public FacilityContact()
				{
				}
			}

			public class FacilityContactOrganization
			{
				public const int NumRequiredFields = 1;
				public const string TaskArea = "Facility_Contact_Org";
				public const string lastName = "Facility_Contact_Org_Required";

				public FacilityContactOrganization()
				{
				}
			}

			public class BabyContactOrganization
			{
				public const int NumRequiredFields = 1;
				public const string TaskArea = "Baby_Contact_Organization";
				public const string organization = "Contact_Organization_Required";

				public BabyContactOrganization()
				{
				}
			}

			/// <summary>
			/// Keys for the user's own person record; only the last name is listed.
			/// </summary>
			public class StaticSettings
			{
				public const int NumRequiredFields = 1;
				public const string Task_Area = "User_Person";
				public const string userLastName = "User_Lastname_Required";

				public StaticSettings()
				{
				}
			}
		}

		#endregion

		#region Colors and Fonts

		/// <summary>
		/// Each member selects one case in GetHITRACKColor; the numbers only identify entries and
		/// carry no color data.
		/// </summary>
		public enum HITRACKColors : int
		{
			appbackground = 0,
			formbackground = 1,
			gridheader = 2,
			gridcolor1 = 3,
			gridcolor2 = 4,
			buttoncolor = 5,
			gridbackcolor = 6,
			audcolumn = 7,
			audgridline = 8,
			unselectedtabcolor1 = 9,
			unselectedtabcolor2 = 10,
			unselectedtabtext = 11,
			selectedtabcolor1 = 12,
			selectedtabcolor2 = 13,
			selectedtabtext = 14,
			selectioncolor = 15,
			selectiontextcolor = 16,
			gridtext = 17,
			gridheadertext = 18,
			alldatafilefolder = 19,
			filefolderbackground = 20,
			filefolderheaders = 21,
			gridhovercolor = 22
		}

		/// <summary>
		/// Each member selects one case in GetHITRACKFont, which builds a new Font object for it on
		/// every call.
		/// </summary>
		public enum HITRACKFonts : int
		{
			prompt_text = 0,
			button_text = 1,
			griditem_text = 2,
			gridheader_text = 3,
			listbox_text = 4,
			dropdown_text = 5,
			filefolder_feature = 6,
			filefolder_babyname = 7,
			filefolder_babyinfo_bold = 8,
			filefolder_babyinfo = 9,
			filecabinet_viewall = 10,
			label_text = 11,
			small_read_only = 12,
			data_entry = 13,
			griditem_text_small = 14,
			gridheader_text_small = 15,
			flowchart_title = 16
		}

		#endregion

		#region Startup Common Functions

		/// <summary>
		/// Returns the same 6 by 13 size on every call, independent of the current system font or
		/// DPI.
		/// </summary>
		public static System.Drawing.Size HT4AutoScaleSize()
		{
			return new System.Drawing.Size(6, 13);
		}

		#endregion

		#region Data Grid Related Common Functions

		/// <summary>
		/// Splits width evenly over numOfColumns and gives the leftover, less 4 pixels, to the
		/// first column, so the sizes add up to width minus 4. Example: 3 columns over 100 give 33
		/// each with remainder 1, so column 0 gets 33 + (1 - 4) = 30 and the result is 30, 33, 33,
		/// totalling 96. A numOfColumns of zero throws on the division.
		/// </summary>
		public static int[] ComputeDefaultColumnSizeForGrid(int numOfColumns, int width)
		{
			int[] COLUMNSIZES = new int[numOfColumns];
			int DEFAULT_COL_SIZE = width / numOfColumns;
			// This can be negative: whenever the remainder is below 4, the first column ends
			// narrower than the rest.
			int col1adj = (width % numOfColumns) - 4;
			// Starts at 1 because column 0 is set separately after the loop, with its adjustment.
			for (int i = 1; i < numOfColumns; i++)
			{
				COLUMNSIZES[i] = DEFAULT_COL_SIZE;
			}
			COLUMNSIZES[0] = DEFAULT_COL_SIZE + col1adj;

			return COLUMNSIZES;
		}

		/// <summary>
		/// Widens or narrows each column by the same amount so the total approaches
		/// TotalWidthAvailable minus 4. Example: widths 100 and 50 with 300 available give 300 -
		/// 150 - 4 = 146 extra, split as 73 each, so the result is 173 and 123, totalling 296. The
		/// integer division drops any remainder. A total smaller than the current sum gives a
		/// negative increase and narrows every column.
		/// </summary>
		public static int[] ScaleDefaultColumnSizeForGrid(int[] ColumnWidths, int TotalWidthAvailable)
		{
			int OriginalWidth = 0;
			int PerGridWidthIncrease;
			int[] ncWidths;
			int newWidths;
			int i;

			foreach(int wd in ColumnWidths) OriginalWidth += wd;
			ncWidths = new int[ColumnWidths.Length];
			// The 4 held back matches the deduction made in ComputeDefaultColumnSizeForGrid.
			newWidths = TotalWidthAvailable - OriginalWidth - 4;
			PerGridWidthIncrease = newWidths / ColumnWidths.Length;
			for(i=0; i < ColumnWidths.Length; i++) ncWidths[i] = ColumnWidths[i] + PerGridWidthIncrease;

			return ncWidths;
		}

		/// <summary>
		/// Turns a web-service name into a full URL. A name containing "http" anywhere is returned
		/// as it is; otherwise the WebServiceLocation value from the application config is put in
		/// front and the two strings are joined directly. A missing setting reads as null, and the
		/// concatenation then yields the name alone.
		/// </summary>
		public static string getWSUrl( string wsName )
		{
            string webServiceLocationServer = "";
            webServiceLocationServer = System.Configuration.ConfigurationManager.AppSettings["WebServiceLocation"];
			// The name itself is used as the URL. Without "http" it gets the WebServiceLocation
			// setting's address in front, which ends in a slash.
			string wsURL = wsName;

			if( wsURL == null )
			{
				// Reached only when wsName itself is null, since wsURL is a direct copy of it.
				throw new Exception("Could not find webservice '"+wsName+"'.");
			}

			// IndexOf is case-sensitive here, so a name written with "HTTP" in capitals still gets
			// the root put in front.
			if( wsURL.IndexOf("http") == -1 )
			{
				// if not the full URL, then append the root to it.
				wsURL = webServiceLocationServer + wsURL;
			}

			return wsURL;
		}

		/// <summary>
		/// Any value on or before the lower bound, or on or after the upper bound, counts as no
		/// date; DateTime.MinValue and both bounds themselves return true.
		/// </summary>
		public static bool IsNullDate(DateTime d)
		{
			DateTime tooEarly = new DateTime(1900,1,1);
			DateTime tooLate = new DateTime(2100,1,1);

			if( d <= tooEarly || d >= tooLate )
			{
				return true;
			}
			else
			{
				return false;
			}

		}

		/// <summary>
		/// Adds a forward slash unless the last character is already a forward or back slash; for
		/// example "C:\data" becomes "C:\data/" and "C:\data\" comes back unchanged. The path must
		/// hold at least one character, because the character at Length - 1 is read.
		/// </summary>
		public static string AppendSlash(string Path)
		{
			char[] slash = Path.ToCharArray(Path.Length - 1, 1);
			if (slash[0] != '\\' && slash[0] != '/') return Path + "/";
			else return Path;
		}

		/// <summary>
		/// Selects the first node whose Tag equals tag_value, checking each root and then its whole
		/// subtree before moving to the next root, so a match under an earlier root wins. Tags are
		/// compared with Equals, so a boxed value matches an equal boxed value. When nothing
		/// matches, the tree's current selection is left as it was.
		/// </summary>
		public static void SetSelectedTreeNodeForTag(ref TreeView tree, object tag_value)
		{
			TreeNode trgNode = null;
			TreeNode n;

			// depth first search, sort of

			for(int i=0; i < tree.Nodes.Count; i++)
			{
				n = tree.Nodes[i];

				// A root without a tag is not compared, but its children are still searched below.
				if( n.Tag != null)
				{
					// A match on a root stops the search before its own subtree is searched.
					if( n.Tag.Equals(tag_value) )
					{
						trgNode = n;
						break;
					}
				}

				// recurse down tree until found
				trgNode = FindTreeNodeByTag(ref n, tag_value);
				if( trgNode != null )
				{
					// found
					break;
				}
			}

			if( trgNode != null )
			{
				tree.SelectedNode = trgNode;	
			}
		}

		/// <summary>
		/// Recursive helper: compares each child of parent in order and descends into that child's
		/// subtree before trying the next sibling, returning the first match or null. The node
		/// passed as parent is never compared itself; SetSelectedTreeNodeForTag compares the roots
		/// on its own.
		/// </summary>
		private static TreeNode FindTreeNodeByTag( ref TreeNode parent, object tag_value )
		{
			// will return a TreeNode object that is parent or is a child and has the
			// value tag_value

			TreeNode trgNode = null;
			TreeNode n;

			for(int i=0; i < parent.Nodes.Count; i++)
			{
				n = parent.Nodes[i];

				if( n.Tag != null) 
				{
					if( n.Tag.Equals(tag_value) )
					{
						// found!
						return n;
					}
				}

				trgNode = FindTreeNodeByTag(ref n,tag_value);
				if( trgNode != null ) return trgNode;
			}

			return null;
		}

		/// <summary>
		/// Builds a name from UseDate as four-digit year, month, day, 12-hour hour, minutes,
		/// seconds and four fraction digits joined by hyphens, then an underscore, a non-negative
		/// random int, a dot and the extension. The extension is therefore given without its dot.
		/// </summary>
		public static string UniqueFilename(DateTime UseDate, string Extension)
		{
			// create a filename based in the date entered and then a random number, which
			// should guarantee that we have a unique filename.
			Random rnd = new Random(DateTime.Now.Millisecond);
			return Strings.Format(UseDate, "yyyy-MM-dd-hh-mm-ss-ffff") + "_" + rnd.Next() + "." + Extension;
		}

		/// <summary>
		/// Returns the DataView behind a DataGrid by asking the form's BindingContext for the
		/// grid's CurrencyManager and checking the type of its List. A DataTable source appears
		/// there as its DataView, so it takes the DataView branch; a DataSet source appears as a
		/// DataViewManager. A grid without a data source gets a new empty DataView, and an unknown
		/// list type shows an error box and returns null.
		/// </summary>
		public static DataView GetDataViewForGrid(ref DataGrid HTDataGrid)
		{
			// this will handle all different datatypes...
			// works for my code if it's a data table, data view, or a data set.  Why don't 
			// they all just inherit from one thing!?!
		   
			DataView currentdataview;
			// The grid must already sit on a form, since that form's BindingContext supplies the
			// CurrencyManager.
			Form CurrentForm = HTDataGrid.FindForm();

			if (HTDataGrid.DataSource == null) return new DataView();

			// The BindingContext returns the one CurrencyManager shared by every control on the
			// form bound to the same source, so its List and Position are those the grid shows.
			CurrencyManager cm = (CurrencyManager) CurrentForm.BindingContext[HTDataGrid.DataSource];
			
			Type t = cm.List.GetType();

			switch (t.FullName)
			{
				case "System.Data.DataViewManager":
					DataViewManager dvm = (DataViewManager) cm.List; 
					// The new view is built on the DataSet's first table, whatever DataMember the
					// grid displays.
					currentdataview = dvm.CreateDataView(dvm.DataSet.Tables[0]);
					return currentdataview;

				case "System.Data.DataView":
					currentdataview = (DataView) cm.List;
					return currentdataview;

				default:
					System.Windows.Forms.MessageBox.Show("StateManager error:\n\nCode for properly casting data type " + t.FullName + " is not defined in the switch statement of the DataGridPrinter constructor."
						, "HI*TRACK",System.Windows.Forms.MessageBoxButtons.OK,
						System.Windows.Forms.MessageBoxIcon.Error);
					return null;
			}
		} 

		/// <summary>
		/// Same lookup for a DataGridView with one extra case: when the source is a BindingSource,
		/// the view is taken from the current row's DataRowView. The other cases and the null and
		/// unknown-type results match GetDataViewForGrid.
		/// </summary>
		public static DataView GetDataViewForGridView(ref DataGridView HTDataGrid)
		{
			// this will handle all different datatypes...
			// works for my code if it's a data table, data view, or a data set.  Why don't 
			// they all just inherit from one thing!?!
		   
			DataView currentdataview;
			Form CurrentForm = HTDataGrid.FindForm();

			if (HTDataGrid.DataSource == null) return new DataView();

			CurrencyManager cm = (CurrencyManager) CurrentForm.BindingContext[HTDataGrid.DataSource];
			
			Type t = cm.List.GetType();

			switch (t.FullName)
			{
				case "System.Data.DataViewManager":
					DataViewManager dvm = (DataViewManager) cm.List; 
					currentdataview = dvm.CreateDataView(dvm.DataSet.Tables[0]);
					return currentdataview;

				case "System.Data.DataView":
					currentdataview = (DataView) cm.List;
					return currentdataview;

				case "System.Windows.Forms.BindingSource":
					// With no current row, such as an empty list, there is no DataRowView to read
					// a view from, so a new empty view is returned.
					if (cm.Position == -1) return new DataView();
					DataRowView drv = (DataRowView) cm.Current;
					currentdataview = drv.DataView;
					return currentdataview;

				default:
					System.Windows.Forms.MessageBox.Show("Casting error:\n\nCode for properly casting data type " + t.FullName + " is not defined."
						, "Common.CommonFunctions.GetDataViewForGridView()",System.Windows.Forms.MessageBoxButtons.OK,
						System.Windows.Forms.MessageBoxIcon.Error);
					return null;
			}
		} 

		/// <summary>
		/// The local copy is needed because a ref argument must have exactly the parameter's type;
		/// the DataGrid overload then does the work.
		/// </summary>
		public static DataView GetDataViewForGrid(ref ScrollableDataGrid HTDataGrid)
		{
			DataGrid dg = HTDataGrid;
			return GetDataViewForGrid( ref dg );
		}

		#endregion

		#region Patient Related Common Functions

		/// <summary>
		/// Show baby (or derived class)'s AdvancedPartyDetails data in a form
		/// Create a new form for it so we can re-use the method from anywhere.
		/// </summary>
		public static void ShowAdvancedDetailsForm(Guid party_id, string current_obj_type_desc, string dbconnect, string user_name, short timeout)
		{
			try
			{
				// Loads the party's advanced details through the business layer and shows them
				// read-only in a modal 600 by 400 dialog with an Information column (info_value)
				// and a Date column (info_date). The query uses MainForm.Session.DatabaseTimeout.
				// Any failure while loading or building the form is caught and shown with the full
				// exception text.
				HiTrack_4.BusinessLayer.babyDetail baby_info = new HiTrack_4.BusinessLayer.babyDetail(dbconnect, user_name, timeout);
				DataSet advInfo = baby_info.AdvancedPartyDetails(party_id, MainForm.Session.DatabaseTimeout, "");
				// The table is renamed so its name matches the "AdvDetails" mapping name given to
				// the table style; the DataGrid applies a table style only to a list with that
				// name.
				advInfo.Tables[0].TableName = "AdvDetails";

				Form frmAdvDetails;
				Panel pnlAdvDetails = new Panel();
				DataGrid dgAdvDetails = new DataGrid();
				
				pnlAdvDetails.Dock = DockStyle.Fill;
				pnlAdvDetails.DockPadding.All = 10;

				frmAdvDetails = new Form();
				frmAdvDetails.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.formbackground);
				frmAdvDetails.MinimizeBox = false;
				frmAdvDetails.MaximizeBox = false;
				// The title carries the load time as a short time string, so the dialog shows when
				// its data was fetched.
				frmAdvDetails.Text = "Advanced Details for " + current_obj_type_desc + " (Loaded " + System.DateTime.Now.ToShortTimeString() + ")";
				frmAdvDetails.WindowState = FormWindowState.Normal;
				frmAdvDetails.StartPosition = FormStartPosition.CenterParent;
				frmAdvDetails.Width = 600;
				frmAdvDetails.Height = 400;

				dgAdvDetails.Dock = System.Windows.Forms.DockStyle.Fill;		
				DataGridNoActiveCellColumn[] men = new DataGridNoActiveCellColumn[2];
				men[0] = new DataGridNoActiveCellColumn();
				men[0].HeaderText = "Information";
				men[0].MappingName = "info_value";
				// Widths of 400 and 140 together fit inside the 600-pixel form after the 10-pixel
				// padding on each side.
				men[0].Width = 400;

				men[1] = new DataGridNoActiveCellColumn();
				men[1].HeaderText = "Date";
				men[1].MappingName = "info_date";
				men[1].Width = 140;

				// This overload makes the grid, its table style and each column read-only and
				// gives the grid the four-item shared context menu.
				CommonFunctions.ApplyDataGridTemplate(ref dgAdvDetails, men, "AdvDetails");

				// add stuff to parents
				pnlAdvDetails.Controls.Add(dgAdvDetails);
				frmAdvDetails.Controls.Add(pnlAdvDetails);

				// The data source is set after the table style is in place, so the grid's first
				// display already uses these columns.
				dgAdvDetails.DataSource = advInfo.Tables[0];
				// ShowDialog blocks the caller until the user closes the form.
				frmAdvDetails.ShowDialog();
			}
			catch(Exception exc)
			{
				MessageBox.Show("could not load advanced details: " + exc.ToString());
			}
		}

		#endregion

		/// <summary>
		/// Passing -1 means every column gets the computed default width.
		/// </summary>
		public static void ShowDatatableInForm(DataTable source, string title)
		{
			ShowDatatableInForm(source, title, -1);
		}

		/// <summary>
		/// Shows any DataTable in a modal 600 by 400 dialog with one read-only column per table
		/// column, headed and mapped by the column name. A column_width above 10 is used for every
		/// column; otherwise each gets the form width divided by the column count, minus 30.
		/// Example: four columns with no width given get 600 / 4 - 30 = 120 pixels each.
		/// </summary>
		public static void ShowDatatableInForm(DataTable source, string title, int column_width)
		{
			// will pop up a form and display the datatable passed, use similar to ShowAdvancedDetailsForm
			try
			{
				Form frmDisplay;
				Panel pnlDisplay = new Panel();
				DataGrid dgDisplay = new DataGrid();
				
				pnlDisplay.Dock = DockStyle.Fill;
				pnlDisplay.DockPadding.All = 10;

				frmDisplay = new Form();
				frmDisplay.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.formbackground);
				frmDisplay.MinimizeBox = false;
				frmDisplay.MaximizeBox = false;
				frmDisplay.Text = title;
				frmDisplay.WindowState = FormWindowState.Normal;
				frmDisplay.StartPosition = FormStartPosition.CenterParent;
				frmDisplay.Width = 600;
				frmDisplay.Height = 400;

				dgDisplay.Dock = System.Windows.Forms.DockStyle.Fill;		
				// A table without columns makes this array empty; the division below then throws
				// and the catch shows the error box.
				DataGridNoActiveCellColumn[] men = new DataGridNoActiveCellColumn[source.Columns.Count];

				int default_width = 0;
				default_width = frmDisplay.Width / men.Length;
				for (int x=0; x < men.Length; x++)
				{
					men[x] = new DataGridNoActiveCellColumn();
					men[x].HeaderText = source.Columns[x].ColumnName;
					men[x].MappingName = source.Columns[x].ColumnName;
					if ( column_width > 10 ) 
						men[x].Width =  column_width;
					else
						men[x].Width = default_width-30;
				}

				// The style is mapped to source.TableName, which must match the name of the list
				// the grid binds to for these column styles to apply.
				CommonFunctions.ApplyDataGridTemplate(ref dgDisplay, men, source.TableName);

				// add stuff to parents
				pnlDisplay.Controls.Add(dgDisplay);
				frmDisplay.Controls.Add(pnlDisplay);

				dgDisplay.DataSource = source;
				frmDisplay.ShowDialog();
			}
			catch(Exception exc)
			{
				MessageBox.Show("could not load data table form, details: " + exc.ToString());
			}
		}

		#region Other stuff

		/// <summary>
		/// Encodes the current sort as "ColumnName:Ascending" or "ColumnName:Descending", using the
		/// column's Name rather than its header text. A null grid or an unsorted grid gives an
		/// empty string. SetSortOnDataGridView reads this same format back.
		/// </summary>
		public static string GetSortFromDataGridView(ref DataGridView HTDataGridView)
		{
			if (HTDataGridView == null || HTDataGridView.SortedColumn == null) return string.Empty;
			else return HTDataGridView.SortedColumn.Name.ToString() + ":" + HTDataGridView.SortOrder.ToString();
		}

		/// <summary>
		/// Restores a sort saved by GetSortFromDataGridView. Any second part other than exactly
		/// "Ascending" sorts descending. A missing column, a string without a colon, or a grid that
		/// cannot be sorted throws inside the try and is ignored, leaving the grid's sort as it
		/// was.
		/// </summary>
		public static void SetSortOnDataGridView(ref DataGridView HTDataGridView, string SortString)
		{
			if (SortString == string.Empty) return;

			try
			{
				string[] sortparts = SortString.Split(':');
				HTDataGridView.Sort(HTDataGridView.Columns[sortparts[0]], (sortparts[1] == "Ascending" ? ListSortDirection.Ascending : ListSortDirection.Descending));
			}
			catch {}
		}

		/// <summary>
		/// Selects the combo item whose text_field value matches strTargetTextValue, ignoring case
		/// and any newlines in the target. Each item is selected in turn while searching, so the
		/// control raises its selection-change events for every item, and the last matching item
		/// wins. With no match the optional default, or -1, is selected and false is returned; any
		/// exception also returns false.
		/// </summary>
		public static bool SetDDLIndexForText(ref ComboBox wcControl, string text_field, string strTargetTextValue, params int[] defaultIndex)
		{
			if (defaultIndex == null) defaultIndex[0] = -1;
			try
			{
				int i, def;
				if (defaultIndex.Length > 0) 
				{
					def = defaultIndex[0];
				}
				else
				{
					def = -1;
				}


				// Only the target loses its newlines; item values are upper-cased but otherwise
				// compared as stored.
				strTargetTextValue = System.Text.RegularExpressions.Regex.Replace(strTargetTextValue, "\n", "").ToUpper();
				
				for(i = 0; i < wcControl.Items.Count; i++)
				{
					wcControl.SelectedIndex = i;
					// Items must be DataRowView objects, so the combo has to be bound to a
					// DataView or DataTable.
					DataRowView r = (DataRowView) wcControl.SelectedItem;
					if (r[text_field].ToString().ToUpper() == strTargetTextValue) def = i;
				}

				wcControl.SelectedIndex = def;

				if (def == -1) 
				{
					return false;
				}
				else
				{
					return true;
				}
			}
			catch (Exception caught)
			{
				Console.WriteLine("HI*TRACK Exception: ", caught);
				return false;
			}		
		}

		/// <summary>
		/// Selects the first item whose value_field equals oTargetValue by upper-cased string
		/// comparison. When nothing matches, a defaultIndex of 0 or below falls back to -1, so item
		/// 0 cannot serve as that fallback. A DBNull target skips the search, selects defaultIndex
		/// directly, 0 included, and returns true.
		/// </summary>
		public static bool SetDDLIndexForValue(ref System.Windows.Forms.ComboBox wcControl, string value_field, object oTargetValue, int defaultIndex)
		{
			try 
			{
				int i, def;

				if (defaultIndex > 0) 
				{
					def = defaultIndex;
				}
				else
				{
					def = -1;
				}

				// A null oTargetValue throws in Equals, and the catch then returns false.
				if (!oTargetValue.Equals(System.DBNull.Value))
				{
					// Values are compared through their string forms, so a Guid target matches a
					// column holding the Guid or its text in either case.
					string strTargetValue = oTargetValue.ToString().ToUpper();
					for(i = 0; i < wcControl.Items.Count; i++)
					{
						DataRowView r = (DataRowView) wcControl.Items[i];

						if (r[value_field].ToString().ToUpper() == strTargetValue) 
						{
							def = i;
							break;
						}
					}
					
					wcControl.SelectedIndex = def;

					if (def == -1) 
					{
						return false;
					}
					else
					{
						return true;
					}
				}
				else
				{
					wcControl.SelectedIndex = defaultIndex;
					return true;
				}
			}
			catch (Exception caught)
			{
				Console.WriteLine("HI*TRACK Exception: ", caught);
				return false;
			}		
			
		}
		
		/// <summary>
		/// Selects the combo item for the row's itemName value by matching it against lookupfield;
		/// a null column selects the first supplied default index directly. At least one default
		/// index must be passed, because defaultIndex[0] is read on both paths.
		/// </summary>
		public static void SetDDLIndexFromDataRow(ref ComboBox wcControl, ref DataRow row, string lookupfield, string itemName, params int[] defaultIndex)
		{
			if (defaultIndex == null) defaultIndex[0] = -1;

			if (row.IsNull(itemName)) wcControl.SelectedIndex = defaultIndex[0];
			else SetDDLIndexForValue(ref wcControl, lookupfield, row[itemName], defaultIndex[0]);
		}


		/// <summary>
		/// Copies the row's itemName value into the text box as its string form, or the first
		/// default value when the column is null; a default must be supplied for that case.
		/// </summary>
		public static void SetTextBoxFromDataRow (ref TextBox wcControl, ref DataRow row, string itemName, params string[] defaultValue)
		{
			if (defaultValue == null) defaultValue[0] = "";
			if (row.IsNull(itemName)) wcControl.Text = defaultValue[0];
			else wcControl.Text = row[itemName].ToString();

		}

		/// <summary>
		/// The column is read as a string: "Y" checks the box and any other text clears it; a null
		/// column uses the first default.
		/// </summary>
		public static void SetCheckBoxFromDataRow(ref CheckBox wcControl, ref DataRow row, string itemName, params bool[] defaultValue)
		{
			if (defaultValue == null) defaultValue[0] = false;

			if (row.IsNull(itemName)) wcControl.Checked = defaultValue[0];
			else wcControl.Checked = ((string) row[itemName] == "Y" ? true : false);
		}

		// The lists offer only entries shown for new data entry; a held code they leave out is listed
		// while its entry is open (RejectChanges takes it out again), so it is shown and Save keeps it.
		public static void SelectHeld(ComboBox ddl, object code, object description)
		{
			// The list must be bound directly to a DataTable with a "code" column; Rows.Add fills
			// code and description into its first two columns by position.
			DataTable codes = (DataTable)ddl.DataSource;
			codes.RejectChanges();
			// The code goes between single quotes in the filter expression, so it is matched as
			// text; an existing row with that code prevents a second one.
			if (codes.Select("code = '" + code + "'").Length == 0) codes.Rows.Add(code, description);
			// SelectedValue selects the row only when ValueMember points at the code column.
			ddl.SelectedValue = code;
		}

		/// <summary>
		/// Works on an unbound Items list holding strings; the target is cast to string first, so a
		/// non-string value throws.
		/// </summary>
		public static void RemoveDDLItemForValue(ref System.Windows.Forms.ComboBox wcControl, object oTargetValue)
		{
				wcControl.Items.Remove((string) oTargetValue);
		}
		public static void SetDataGridIndexForValue(ref System.Windows.Forms.DataGrid wcControl, object oTargetValue)
		{		
		}

		/// <summary>
		/// Writes the DataSet as XML to strFileNamePath in UTF-16 (Encoding.Unicode), replacing any
		/// existing file; a null DataSet writes nothing and leaves any existing file untouched.
		/// </summary>
		public static void WriteDataSetToFile(DataSet thisDataSet, string strFileNamePath)
		{
			if (thisDataSet == null) return;
		
			FileStream write_stream = new FileStream(strFileNamePath, FileMode.Create);
			XmlTextWriter writer = new XmlTextWriter(write_stream,System.Text.Encoding.Unicode); 
			thisDataSet.WriteXml(writer);		    
			// Closing the writer also closes the FileStream beneath it.
			writer.Close(); 
		}

		/// <summary>
		/// Returns the arguments as an object[] typed as object, so a caller can build an array
		/// inline.
		/// </summary>
		public static object CreateArray(params object[] ParamArray)
		{
			return ParamArray;
		}
		
		/// <summary>
		/// Writes one byte per character, keeping only the low 8 bits of each char, so characters
		/// above 255 are altered. FileMode.CreateNew throws when the file already exists.
		/// </summary>
		public static void WriteDataToFile(string Data, string FileNamePath)
		{
			byte[] buffer = new byte[Data.Length];

			for (long i=0; i < Data.Length; i++)
			{
				buffer[i] = (byte) Data.ToCharArray()[i];
			}

			// Open a FileStream for writing
			Stream fileOut = new FileStream(FileNamePath, FileMode.CreateNew);			
			fileOut.Write(buffer, 0, buffer.Length);
			fileOut.Close();
		}

	
		/// <summary>
		/// Validates that a datetime entered by the user resolves to a real date and is not before the date of birth.
		/// For example, events can't occur before the child was born!
		/// </summary>
		/// <param name="dateEntered">The datetime that was entered</param>
		/// <param name="birthdate">The baby's birthdate</param>
		/// <param name="dateTypeForMsg">A message verbiage things like "Discharge date must be later than birth"</param>
		/// <returns></returns>
		public static bool CheckForValidDate(object dateEntered, object birthdate, string dateTypeForMsg)
		{
			// The entered value may not lie after today and may not lie before the birthdate; both
			// checks compare dates only, so times of day are ignored.
			DateTime tooEarly = System.DateTime.Today.Date;
			DateTime early = System.DateTime.MinValue;
			DateTime late = System.DateTime.MinValue;

			// Null or empty input leaves DateTime.MinValue. An empty entered date therefore passes
			// the first check but fails the second whenever a birthdate is given, and an empty
			// birthdate lets every entered date through the second check. Text that does not parse
			// as a date throws from Convert.ToDateTime.
			if (dateEntered != null && dateEntered.ToString() != string.Empty) early = Convert.ToDateTime(dateEntered);
			if (birthdate != null && birthdate.ToString() != string.Empty) late = Convert.ToDateTime(birthdate);

			if (early.Date > tooEarly)
			{
				MessageBox.Show("You cannot enter a date later than today's date!", "Date Message", MessageBoxButtons.OK, MessageBoxIcon.Warning);
				return false;
			}
			else if (early.Date < late.Date)
			{
				// The birthdate appears in the message as two-digit day, abbreviated month and
				// four-digit year.
				MessageBox.Show(dateTypeForMsg + " cannot be earlier than child's birthdate (" + late.ToString("dd MMM yyyy") + ")!", "Date Message", MessageBoxButtons.OK, MessageBoxIcon.Warning);
				return false;
			}
			else return true;

		}

		/// <summary>
		/// Shows a warning and returns false when the entered value lies after the start of today;
		/// null or empty input becomes DateTime.MinValue and passes.
		/// </summary>
		public static bool CheckForFutureDate(object dateEntered, string dateTypeForMsg)
		{
			DateTime today = System.DateTime.Today.Date;
			DateTime date = System.DateTime.MinValue;

			if (dateEntered != null && dateEntered.ToString() != string.Empty) date = Convert.ToDateTime(dateEntered);
			// today has no time part, so the span is negative for any entered value later than
			// midnight today.
			TimeSpan diff = today - date;

			if (diff.Ticks < 0)
			{
				MainForm.ShowUserWaitUI(false);
				MessageBox.Show(dateTypeForMsg + " cannot be a future date!", "Date Message", MessageBoxButtons.OK, MessageBoxIcon.Warning);
				return false;
			}
			else return true;

		}

		/// <summary>
		/// Formats as the day without a leading zero, a three-letter English month and the
		/// four-digit year, independent of the current culture; for example day 5 of month 3 gives
		/// "5 Mar" followed by a space and the year.
		/// </summary>
		public static string formatDate(DateTime d)
		{
			string dateString = d.Day.ToString() + " "; // add day,  like 29

			// add month, like Jan:
			switch(d.Month)
			{
				case 1: dateString += "Jan" ; break;
				case 2: dateString += "Feb" ; break;
				case 3: dateString += "Mar" ; break;
				case 4: dateString += "Apr" ; break;
				case 5: dateString += "May" ; break;
				case 6: dateString += "Jun" ; break;
				case 7: dateString += "Jul" ; break;
				case 8: dateString += "Aug" ; break;
				case 9: dateString += "Sep" ; break;
				case 10: dateString += "Oct" ; break;
				case 11: dateString += "Nov" ; break;
				case 12: dateString += "Dec" ; break;
				default: Console.Write("Common.cs - formatDate: Invalid Month"); break;
			}
			dateString = dateString + " " + d.Year.ToString(); // finish by adding year

			return dateString;

		}

		/// <summary>
		/// Writes the bytes unchanged; like the string overload it never overwrites, because
		/// CreateNew throws when the file exists.
		/// </summary>
		public static void WriteDataToFile(byte[] Data, string FileNamePath)
		{
			// Open a FileStream for writing
			Stream fileOut = new FileStream(FileNamePath, FileMode.CreateNew);			
			fileOut.Write(Data, 0, Data.Length);
			fileOut.Close();
		}
		#endregion

		#region DataBinding Common Functions

		/// <summary>
		/// Binds the list to a new DataView over the named table, so sorting or filtering through
		/// the list leaves the table's DefaultView alone.
		/// </summary>
		public static void SetupCheckedListBox(ref CheckedListBox chkList, ref DataSet ds, string data_member, string text_field, string value_field)
		{
			DataView dv = new DataView(ds.Tables[data_member]);	// pull the data from the set

			// apply data-bindings
			chkList.DataSource = dv;
			chkList.DisplayMember = text_field;	// fields to display/lookup
			chkList.ValueMember = value_field;

		}

		/// <summary>
		/// Binds the custom list straight to the named table, then calls the control's BindData
		/// with External checking once DataSource and both members are set.
		/// </summary>
		public static void SetupCheckedListBox(ref DataBoundCheckedListBox chkList, ref DataSet ds, string data_member, string text_field, string value_field)
		{
			// apply data-bindings
			chkList.DataSource = ds.Tables[data_member];
			chkList.DisplayMember = text_field;	// fields to display/lookup
			chkList.ValueMember = value_field;

			chkList.BindData(DataBoundCheckedListBox.CheckingLogic.External);
		}

		/// <summary>
		/// Binds a combo to a copy of data_source's table, optionally with a blank first row,
		/// keeping the source view's RowFilter, Sort and RowStateFilter on the new view. Because
		/// the table is copied, the blank row never reaches the caller's table. A non-empty
		/// defaultID must be Guid text; it is parsed and selected through SetDDLIndexForValue.
		/// </summary>
		public static void SetupDropDownList(ref ComboBox ddl, DataView data_source, string text_field, string value_field, 
			string defaultID, string strBlankEntry)
		{

			//Copy the DataTable
			DataTable dtSelect = data_source.Table.Copy();
			// add a blank entry?
			DataRow newrow;
			if (strBlankEntry != null && strBlankEntry != "")
			{
				newrow = dtSelect.NewRow();
				newrow[text_field] = strBlankEntry;	// only need to fill in the item name...
				// set value to null or "n"
				if(value_field != null && value_field != "")
				{
				    // The blank row's value is Guid.Empty in a Guid column and DBNull for any
				    // other column type.
				    if(dtSelect.Columns[value_field].DataType == Type.GetType("System.Guid")) newrow[value_field] = Guid.Empty;
				    else newrow[value_field] = System.DBNull.Value;
				}
				// The copied table must have a "visibility" column, or this assignment throws; 1
				// is written only on the blank row.
				newrow["visibility"] = 1;
				// Position 0 puts the blank row first in the table, but the copied Sort can still
				// move it in the view.
				dtSelect.Rows.InsertAt(newrow,0);
			}
            
			//Copy the DefaultView (respect filters, etc)
		    DataView dv = new DataView(dtSelect, data_source.RowFilter, data_source.Sort, data_source.RowStateFilter);
		
			// apply bindings
			ddl.DataSource = dv;
			ddl.DisplayMember = text_field;	// fields to display/lookup
			if (value_field != null  && 	// allow blank item names for se tups with no underlying value
				value_field != "")
			{
				ddl.ValueMember = value_field;
			}

			// index to selected value
			if (defaultID != null &&		// null means don't even try; use this for setups where we set things later
				defaultID != "") SetDDLIndexForValue(ref ddl, value_field, new Guid(defaultID) , -1);  // set index to selected value
		}

		/// <summary>
		/// Same binding as the DataView overload but on the DataSet's own table: the blank row is
		/// inserted into the caller's table, so a second call on the same table adds another blank
		/// row, and no "visibility" value is set. The new DataView carries no filter or sort.
		/// </summary>
		public static void SetupDropDownList(ref ComboBox ddl, ref DataSet ds, string data_member, string text_field, string value_field, 
			string defaultID, string strBlankEntry)
		{
			// add a blank entry?
			DataRow newrow;
			if (strBlankEntry != null && strBlankEntry != "")
			{
				newrow = ds.Tables[data_member].NewRow();
				newrow[text_field] = strBlankEntry;	// only need to fill in the item name...
				// set value to null or "n"
				if(value_field != null && value_field != "")
				{
                    if(ds.Tables[data_member].Columns[value_field].DataType == Type.GetType("System.Guid")) newrow[value_field] = Guid.Empty;
                    else newrow[value_field] = System.DBNull.Value;
				}
				ds.Tables[data_member].Rows.InsertAt(newrow,0);
			}
            
			DataView dv = new DataView(ds.Tables[data_member]);	// pull the data from the set

			// apply bindings
			ddl.DataSource = dv;
			ddl.DisplayMember = text_field;	// fields to display/lookup
			if (value_field != null  && 	// allow blank item names for se tups with no underlying value
				value_field != "")
			{
				ddl.ValueMember = value_field;
			}

			// index to selected value
			if (defaultID != null &&		// null means don't even try; use this for setups where we set things later
				defaultID != "") SetDDLIndexForValue(ref ddl, value_field, new Guid(defaultID) , -1);  // set index to selected value
		}


		#endregion

		#region Data Strip/Validation Features
		/// <summary>
		/// Removes every match of regex_str[0] from s; when no pattern is given, the default
		/// whitelist pattern is used. A call with s alone binds to the one-argument Strip overload,
		/// which only trims, so the default pattern is reached only when null or an empty array is
		/// passed explicitly.
		/// </summary>
		public static string Strip(string s, params string[] regex_str)
		{
			// by default use the following whitelist

			if (regex_str == null || regex_str.Length == 0)
			{
				regex_str = new string[1];
				// The default pattern removes anything that is not whitespace, a word character,
				// '.', an apostrophe, '@', '_' or '-'. Only regex_str[0] is ever
				// used.
				regex_str[0] = @"[^\s\w\.\'@_-]";
			}

			return System.Text.RegularExpressions.Regex.Replace(s, regex_str[0], "" );
		}

		/// <summary>
		/// A name counts as valid when, after trimming, it is empty, or it has no character from
		/// Path.GetInvalidFileNameChars and also passes isValidName. Because isValidName allows
		/// only letters, spaces, apostrophes and accented characters, any name with a digit, dot,
		/// hyphen or underscore is rejected: "report.txt" returns false while "My Report" returns
		/// true.
		/// </summary>
		public static bool IsFileNameValid(string name)
		{
			// check that it has no invalid path chars or name chars in it

			bool valid = true;
			string ntrim = name.Trim();

			if( ntrim != string.Empty )
			{
				valid = ( ntrim.IndexOfAny(Path.GetInvalidFileNameChars()) == -1 );

				if( valid )
				{
					valid = ( isValidName( ntrim ) );
				}
			}

			return valid;
		}

		/// <summary>
		/// Trims s; null comes back as null and an empty string as empty.
		/// </summary>
		public static string Strip(string s)
		{
			// returns a non-null stripped value

			string value = s;

			bool canTrim = s != null && s != string.Empty;
			if( canTrim )
			{
				value = s.Trim();
			}

			return value;
		}

		/// <summary>
		/// Empty or whitespace-only input becomes null after trimming; null stays null.
		/// </summary>
		public static string StripAndReturnNullIfEmpty(string s)
		{
			string value = Strip(s);

			if( value == string.Empty )
			{
				return null;
			}

			return value;
		}

		/// <summary>
		/// Replaces '&lt;' with "&amp;lt" and '&gt;' with "&amp;gt", without the closing semicolon
		/// of the usual entities; for example "a&lt;b&gt;" becomes "a&amp;ltb&amp;gt". A null
		/// string throws.
		/// </summary>
		public static string SafeEncodeHTML(string strSource)
		{
			// should be used for text entries that might contain embedded HTML characters

			return strSource.Replace("<", "&lt").Replace(">","&gt");
		}

		/// <summary>
		/// Turns every "&amp;lt" and "&amp;gt" back into '&lt;' and '&gt;', including any that were
		/// in the text before encoding, so text that already held those sequences does not survive
		/// a round trip unchanged.
		/// </summary>
		public static string SafeDecodeHTML(string strSource)
		{
			// reverses SafeEncodeHTML
			return strSource.Replace("&lt", "<").Replace("&gt",">"); 
		}

		/// <summary>
		/// Compares the first eight hexadecimal digits of the GUID's text form, upper-cased, with a
		/// fixed prefix; the other 24 digits are ignored.
		/// </summary>
		public static bool isStatusCode(Guid code)
		{
			if (code.ToString().Substring(0,8).ToUpper() == "AD105D1A") return true;
			else return false;
		}

		#endregion

		/// <summary>
		/// Builds a relative MainPage.aspx address with the session's protocol state id and name
		/// and the selected baby's id as query values.
		/// </summary>
		public static string GetBabyListReturnURL(ref HiTrack_4_Win_PL.Context.SessionContext sc, bool blnCurrentBabyMoved)
		{
			string strReturnURL = "MainPage.aspx?ListStateCode=" + sc.ProtocolState.StateId.ToString() + "&ListStateName=" + sc.ProtocolState.StateName;

			strReturnURL += "&SelectedBaby=" + sc.Baby.Id.ToString();	// should always be the same now;

			return strReturnURL;
		}

		/// <summary>
		/// Sets imageURL on the first row of the "Summary" table to imagePath followed by
		/// "Summary.jpg", so imagePath must end with its own separator and the table must already
		/// hold a row.
		/// </summary>
		public static void setReportSummaryImageLocation(string imagePath, ref DataSet ds)
		{
			ds.Tables["Summary"].Rows[0]["imageURL"] = imagePath + "Summary.jpg";
		}

		/// <summary>
		/// Gets the fields that must be specified before a task can be selected
		/// </summary>
		/// <returns>null if all required fields are specified, otherwise a
		/// delimited string of the fields that must be specified.</returns>
		public static string checkRequiredFields( string taskArea, Guid siteId, Guid facilityId, Guid grpId, Guid usrId, Hashtable flds, ref HiTrack_4_Win_PL.Context.SessionContext sc )
		{
            // The validator is built on each call from the current session's facility settings and
            // connection string, so settings changed in the session take effect on the next check.
            HiTrack_4.BusinessLayer.Settings tmpSettings = MainForm.Session.Facility.Settings;
            HiTrack_4.BusinessLayer.FieldValidator fieldValidator = new HiTrack_4.BusinessLayer.FieldValidator(MainForm.Session.DataConnection.ConnectString, ref tmpSettings);
            return fieldValidator.checkRequiredFields(taskArea, siteId, facilityId, grpId, usrId, flds);
		}

        public static string getRequiredFields(string taskArea, Guid siteId, Guid facilityId, Guid grpId, Guid usrId, Hashtable flds, ref HiTrack_4_Win_PL.Context.SessionContext sc)
        {
            HiTrack_4.BusinessLayer.Settings tmpSettings = MainForm.Session.Facility.Settings;
            HiTrack_4.BusinessLayer.FieldValidator fieldValidator = new HiTrack_4.BusinessLayer.FieldValidator(MainForm.Session.DataConnection.ConnectString, ref tmpSettings);
            // Passing AllRequiredFields as the list type is the only difference from
            // checkRequiredFields.
            return fieldValidator.getRequiredFields(taskArea, siteId, facilityId, grpId, usrId, flds, HiTrack_4.BusinessLayer.FieldValidator.TypeOfRequiredFields.AllRequiredFields);
        }

		/// <summary>
		/// Get a prettier version of the required fields list
		/// </summary>
		/// <param name="missingFields"></param>
		/// <returns></returns>
		public static string getPrettyRequiredFieldNames( string missingFields )
		{
			string[] fld = null;
			string tmp = "";

			// Splits on '|'; each key matched below adds its label and a trailing '|', which
			// TrimEnd removes at the end. Empty input gives an empty string.
			fld = missingFields.Split('|');

			for( int i = 0; i <= fld.Length-1; i++ )
			{
				// Keys without a case here are dropped silently, so the output can hold fewer
				// entries than the input. Example: "Baby_DOB_Required|Contact_Zip_Required"
				// becomes "Birth-Date|Zip".
				switch( fld[i] )
				{
					case CommonFunctions.RequiredFieldsMap.BabyDemographics.birthFacility:
						tmp = tmp + "Birth Facility" + "|";
						break;
					case CommonFunctions.RequiredFieldsMap.BabyDemographics.medicalId:
						tmp = tmp + "Medical ID" + "|";
						break;
					case CommonFunctions.RequiredFieldsMap.BabyDemographics.birthDate:
						tmp = tmp + "Birth-Date" + "|";
						break;
					case CommonFunctions.RequiredFieldsMap.BabyDemographics.lastName:
						tmp = tmp + "Baby last" + "|";
						break;
					case CommonFunctions.RequiredFieldsMap.BabyDemographics.firstName:
						tmp = tmp + "Baby first" + "|";
						break;
					case CommonFunctions.RequiredFieldsMap.BabyDemographics.birthTime:
						tmp = tmp + "Time" + "|";
						break;
					case CommonFunctions.RequiredFieldsMap.BabyDemographics.birthWeight:
						tmp = tmp + "Weight" + "|";
						break;
					case CommonFunctions.RequiredFieldsMap.BabyDemographics.altId:
						tmp = tmp + "Alt. ID" + "|";
						break;
					case CommonFunctions.RequiredFieldsMap.BabyDemographics.middleName:
						tmp = tmp + "Middle" + "|";
						break;
					case CommonFunctions.RequiredFieldsMap.BabyDemographics.birthOrder:
						tmp = tmp + "Order" + "|";
						break;
					case CommonFunctions.RequiredFieldsMap.BabyDemographics.nursery:
						tmp = tmp + "Nursery" + "|";
						break;
					case CommonFunctions.RequiredFieldsMap.BabyDemographics.primaryCareProvider:
						tmp = tmp + "Physician" + "|";
						break;
					case CommonFunctions.RequiredFieldsMap.BabyDemographics.gender:
						tmp = tmp + "Gender" + "|";
						break;
					case CommonFunctions.RequiredFieldsMap.BabyDemographics.race:
						tmp = tmp + "Race" + "|";
						break;
					case CommonFunctions.RequiredFieldsMap.BabyDemographics.gestAge:
						tmp = tmp + "Gestational Age" + "|";
						break;
					case CommonFunctions.RequiredFieldsMap.BabyDemographics.icuDays:
						tmp = tmp + "ICU Days" + "|";
						break;
					case CommonFunctions.RequiredFieldsMap.BabyContact.firstName:
						tmp = tmp + "Contact first name" + "|";
						break;
					// This string is also FacilityContact.lastName, so that area's key gets the
					// same label.
					case CommonFunctions.RequiredFieldsMap.BabyContact.lastName:
						tmp = tmp + "Contact last name" + "|";
						break;
					case CommonFunctions.RequiredFieldsMap.BabyContact.address:
						tmp = tmp + "Address" + "|";
						break;
					case CommonFunctions.RequiredFieldsMap.BabyContact.city:
						tmp = tmp + "City" + "|";
						break;
					case CommonFunctions.RequiredFieldsMap.BabyContact.zip:
						tmp = tmp + "Zip" + "|";
						break;
					case CommonFunctions.RequiredFieldsMap.BabyContact.state:
						tmp = tmp + "State" + "|";
						break;
					case CommonFunctions.RequiredFieldsMap.BabyContact.phone:
						tmp = tmp + "Phone number" + "|";
						break;
					case CommonFunctions.RequiredFieldsMap.BabyContactOrganization.organization:
						tmp = tmp + "Organization" + "|";
						break;
					case CommonFunctions.RequiredFieldsMap.ScreeningTests.ScreenerName:
						tmp = tmp + "Screener" + "|";
						break;
					case CommonFunctions.RequiredFieldsMap.ScreeningTests.TestDate:
						tmp = tmp + "Date" + "|";
						break;
					// Birth time and test time both become "Time", so the output alone does not
					// show which area such an entry came from.
					case CommonFunctions.RequiredFieldsMap.ScreeningTests.TestTime:
						tmp = tmp + "Time" + "|";
						break;
					case CommonFunctions.RequiredFieldsMap.ScreeningTests.TestType:
						tmp = tmp + "Type" + "|";
						break;
					case CommonFunctions.RequiredFieldsMap.ScreeningTests.TestResult:
						tmp = tmp + "Result" + "|";
						break;
					case CommonFunctions.RequiredFieldsMap.StaticSettings.userLastName:
						tmp = tmp + "Last name" + "|";
						break;
				}
			}

			return tmp.TrimEnd('|');
		}

		/// <summary>
		/// Displays the missing required fields in a message box
		/// </summary>
		/// <param name="flds"></param>
		public static void showRequiredFieldsMessage( string flds )
		{
			// The list is shown exactly as given, so '|' separators from
			// getPrettyRequiredFieldNames stay visible unless the caller replaces them.
			MessageBox.Show("The following fields must be entered:\n\n" + flds );
		}

		/// <summary>
		/// Checks if the user has the right rights (what a concept!)
		/// </summary>
		/// <param name="usr"></param>
		/// <param name="rights"></param>
		/// <returns>true if they can, false otherwise</returns>
		public static bool authorized( ref HiTrack_4_Win_PL.Context.UserContext usr, params string[] rights )
		{
			// Every listed right must be in usr.AccessRights; one missing right makes the result
			// false, and an empty rights list returns true. The loop continues after a miss, which
			// does not change the outcome.
			bool auth = true;

			for( int i = 0; i < rights.Length; i++ )
			{
				if( usr.AccessRights.Contains( rights[i] ) == false )
				{
					auth = false;
				}
			}

			return auth;
		}

		/// <summary>
		/// Validates that a string consists of only characters that are legal for the name
		/// of a patient in the database
		/// </summary>
		/// <param name="strName">The string to be checked</param>
		/// <returns>True of the string can be legally used as a name.</returns>
		public static bool isValidName(string strName)
		{
			// Allows only space, apostrophe, ASCII letters and character codes 162 to 254; digits,
			// hyphens, dots and anything above 254, which covers most non-Latin scripts, fail. An
			// empty string is valid because the loop never runs.
			bool valid = true;

			for(int i=0; i < strName.Length; i++)
			{
				// Reads the character's UTF-16 code unit as an int.
				int charCode = (Int32) strName.Substring(i, 1).ToCharArray()[0];

				if (!( (charCode == 32) || // space
					(charCode == 39) || // apostrophe
					( (charCode >= 65) && (charCode <= 90) ) || // A-Z
					( (charCode >= 97) && (charCode <= 122) ) || // a-z
					( (charCode >= 162) && (charCode <= 254) ) )) // accent characters
				{
					valid = false;
				}
			}

			return valid;
		}

		/// <summary>
		/// Keeps space, apostrophe, hyphen, dot, digits, ASCII letters and codes 162 to 254 and
		/// writes '_' for every other character, so the length never changes. Example: "a/b:1.txt"
		/// becomes "a_b_1.txt".
		/// </summary>
		public static string GetValidFileName(string strFileName)
		{
			int charCode;
			string validFileName = string.Empty;

			for(int i=0; i < strFileName.Length; i++)
			{
				charCode = (Int32) strFileName[i];

				if ((charCode == 32) || // space
				    (charCode == 39) || // apostrophe
					(charCode >= 45 && charCode <= 46) ||  // - .
					(charCode >= 48 && charCode <= 57) || // 0 - 9
					(charCode >= 65 && charCode <= 90) || // A to Z
					(charCode >= 97 && charCode <= 122) || // a to z
					(charCode >= 162 && charCode <= 254) // international accent characters
					)
					validFileName += strFileName[i];
				else
					validFileName += '_';
			}

			return validFileName;
		}

		public static void CopyDataRow(ref DataRow drwSource, ref DataRow drwDestination, params short[] intStopAtColumnNumber)
		{
			if (intStopAtColumnNumber == null || intStopAtColumnNumber.Length == 0) intStopAtColumnNumber = new short[] { -1 };

			if (drwSource.Table.TableName != drwDestination.Table.TableName)
				throw new Exception("Cannot copy data row because they have different table structures");


			// The loop covers every column. Passing a stop column
			// ends the copy before that index. The tables only need the same TableName, not the
			// same schema.
			for (short i=0; i < drwDestination.Table.Columns.Count; i++)
			{
				// A stop value of -1 or anything at or beyond the column range never matches, so
				// all columns are copied.
				if (i == intStopAtColumnNumber[0]) return;
                
				// Values are assigned by column index, so column i of the source fills column i of
				// the destination; a source with fewer columns throws when its missing index is
				// read.
				drwDestination[i] = drwSource[i];

			}
		}

		/// <summary>
		/// Runs the facility's appointment check and on success stores the returned count in
		/// Facility.AppointmentsToday; on failure the engine's messages are appended to strMessage.
		/// When the Show_Appointments_Indicator setting is "N", the count passed by reference
		/// starts at -1 rather than 0. The broken-appointment day count comes from the settings
		/// through the business layer and is converted to short.
		/// </summary>
		public static bool ProcessAppointments(ref string strMessage)
		{
            HiTrack_4.BusinessLayer.Settings mySettings = MainForm.Session.Facility.Settings;
			int intAppointmentsTodayCount = 0;
			bool userSetting = false;

            // The setting is looked up for the current facility and user, with the other two key
            // slots given as Guid.Empty; userSetting is filled in by the call.
            if ( mySettings.RequestSettingValue("Show_Appointments_Indicator", Guid.Empty, MainForm.Session.Facility.Id, Guid.Empty, MainForm.Session.User.Id, ref userSetting) == "N")
            {
                intAppointmentsTodayCount = -1;
            }

			bool success = MainForm.Session.Facility.ProtocolEngine.AppointmentCheck(
                MainForm.Session.Facility.Id,
                Convert.ToInt16(HiTrack_4.BusinessLayer.Common.GetBrokenAppointmentDaysParameter(ref mySettings)),
                ref intAppointmentsTodayCount);
			
			if (!success) strMessage += MainForm.Session.Facility.ProtocolEngine.Messages;
			else MainForm.Session.Facility.AppointmentsToday = intAppointmentsTodayCount;

			return success;
		}

		/// <summary>
		/// Runs the protocol update with automatic transitions enabled.
		/// </summary>
		public static void UpdateProtocol(ref bool blnTransitionsOccurred)
		{
			CommonFunctions.UpdateProtocol(ref blnTransitionsOccurred, true);
		}

		/// <summary>
		/// Asks the current baby to update its protocol state through the facility's protocol
		/// engine; on failure an error box appears only when the engine reports errors. Whenever
		/// blnTransitionsOccurred comes back true, whether the update succeeded or not, the
		/// header's file cabinet is refreshed.
		/// </summary>
		internal static void UpdateProtocol(ref bool blnTransitionsOccurred, bool bTakeAutoTransitions)
		{
			string msgs = "";
			HiTrack_4.BusinessLayer.BabyTransitions myTransition = MainForm.Session.Facility.ProtocolEngine;
            DataSet ds = new DataSet();

			if (MainForm.Session.Baby.UpdateBabyProtocolState(bTakeAutoTransitions, ref myTransition, ref msgs, ref blnTransitionsOccurred, ref ds))
			{
				// protocol engine success
			}
			else
			{
				// protocol engine failure
				if (myTransition.ErrorsExist) MessageBox.Show("An error occurred when processing Common.UpdateProtocol.\n\nDetails: " + myTransition.Messages);
			}

			if (blnTransitionsOccurred) MainForm.htNav.MainForm.frmHeader.RefereshFileCabinet();
			
			return;
		}

		/// <summary>
		/// Maps each palette entry to a fixed color; some entries share one, such as formbackground
		/// and gridcolor2 at 255, 241, 225, and appbackground with selectedtabcolor2. The XAML in
		/// XceedGridApplyTemplate writes several of these same values as hex literals, so changing
		/// a color here does not reach the Xceed grids.
		/// </summary>
		public static Color GetHITRACKColor(HITRACKColors MyColor)
		{
			switch (MyColor)
			{
				case HITRACKColors.appbackground:
				case HITRACKColors.selectedtabcolor2: 
					return Color.FromArgb(248,226,210);

				case HITRACKColors.formbackground:		// force same color as form background, 0xFFF1E1
				case HITRACKColors.gridcolor2: 
					return Color.FromArgb(255,241,225);	// 0xFFF1E1

				case HITRACKColors.gridheader: 
					return Color.FromArgb(235,208,181);	//0xEBD0B5

				case HITRACKColors.gridcolor1: 
				case HITRACKColors.buttoncolor: 
					return Color.FromArgb(242, 230, 211);	//0xF2E6D3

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
					return Color.FromArgb(108, 116, 120);

				case HITRACKColors.filefolderheaders: 
					return Color.FromArgb(58,46,178);

				case HITRACKColors.filefolderbackground: 
					return Color.FromArgb(255,251,223);

				case HITRACKColors.gridhovercolor:
					return Color.FromArgb(192, 192, 192);
			
				// Reached only for a number outside the enum, such as a cast integer; the box
				// names it and white is returned.
				default:
					MessageBox.Show("GetHITRACKColor: Invalid color " + MyColor.ToString() + "requested!", "Common.cs");
					return Color.White;
			}
		}

		/// <summary>
		/// Returns a new Font on each call, in Arial except filecabinet_viewall, which uses Arial
		/// Black; the caller owns the font. button_text is sized in pixels (10.75) while the rest
		/// are in points, including the last two cases, whose constructor defaults to points.
		/// </summary>
		public static Font GetHITRACKFont(HITRACKFonts FontType)
		{
			switch (FontType)
			{
				case HITRACKFonts.prompt_text:
				case HITRACKFonts.gridheader_text:
					return new Font("Arial",10,FontStyle.Bold,GraphicsUnit.Point, 0);

				case HITRACKFonts.gridheader_text_small:
					return new Font("Arial",8,FontStyle.Bold,GraphicsUnit.Point, 0);

				case HITRACKFonts.data_entry:
					return new Font("Arial",10,FontStyle.Regular,GraphicsUnit.Point, 0);

				case HITRACKFonts.button_text:
					return new Font("Arial", 10.75f, FontStyle.Regular, GraphicsUnit.Pixel); 

				case HITRACKFonts.griditem_text:
					return new Font("Arial",10,FontStyle.Regular,GraphicsUnit.Point, 0);

				case HITRACKFonts.griditem_text_small:
					return new Font("Arial",8,FontStyle.Regular,GraphicsUnit.Point, 0);

				case HITRACKFonts.listbox_text:
				case HITRACKFonts.dropdown_text:
					return new Font("Arial",9,FontStyle.Regular,GraphicsUnit.Point, 0);

				case HITRACKFonts.filefolder_babyname:
					return new Font("Arial",12,FontStyle.Bold,GraphicsUnit.Point, 0);

				case HITRACKFonts.filefolder_feature:
				case HITRACKFonts.label_text:
					return new Font("Arial",10,FontStyle.Bold,GraphicsUnit.Point, 0);

                case HITRACKFonts.filefolder_babyinfo:
                case HITRACKFonts.small_read_only:
					return new Font("Arial",8,FontStyle.Regular,GraphicsUnit.Point, 0);

				case HITRACKFonts.filefolder_babyinfo_bold:
					return new Font("Arial",8,FontStyle.Bold,GraphicsUnit.Point, 0);

				case HITRACKFonts.filecabinet_viewall:
					return new Font("Arial Black", 12, FontStyle.Italic);

				case HITRACKFonts.flowchart_title:
					return new Font("Arial", 12, FontStyle.Bold);
			
				// Reached only for values outside the enum; the fallback matches prompt_text's
				// 10-point bold.
				default:
					MessageBox.Show("GetHITRACKFont: Invalid font type " + FontType + "requested!", "Common.cs");
					return new Font("Arial",10,FontStyle.Bold,GraphicsUnit.Point, 0);
			}
		}

		/// <summary>
		/// Inner-joins two tables on the given column lists and returns a new table named "Join".
		/// Copies of both go into a temporary DataSet linked by a DataRelation, and each parent row
		/// is combined with each of its child rows; parent rows without a child are left out.
		/// Output columns are First's followed by Second's, with "_Second" appended to a Second
		/// name already taken. Example: First(id, name) and Second(id, score) joined on id give id,
		/// name, id_Second, score.
		/// </summary>
		public static DataTable DataTableJoin(DataTable First, DataTable Second, DataColumn[] FJC, DataColumn[] SJC)
		{
			//Create Empty Table
			DataTable table = new DataTable("Join");
			using(DataSet ds = new DataSet()) 
			{
				//Use a DataSet to leverage DataRelation

				//Add a copy of each table
				ds.Tables.AddRange(new DataTable[]{First.Copy(), Second.Copy()});

				//Determine Parent And Child Columns
				DataColumn[] parentcolumns = new DataColumn[FJC.Length];
				int i;

				for (i = 0; i < parentcolumns.Length; i++)
				{
					// Columns are looked up in the copies by name because the DataRelation must
					// use columns of tables in its own DataSet, not those of the tables passed in.
					parentcolumns[i] = ds.Tables[0].Columns[FJC[i].ColumnName];
				}

				DataColumn[] childcolumns = new DataColumn[SJC.Length];
				for (i = 0; i < childcolumns.Length; i++)
				{
					childcolumns[i] = ds.Tables[1].Columns[SJC[i].ColumnName];
				}
				
				//Create DataRelation
				DataRelation relation = new DataRelation(string.Empty, parentcolumns, childcolumns, false);
				ds.Relations.Add(relation);

				//Create Columns For Return Table
				for (i = 0; i < First.Columns.Count; i++)
				{
					table.Columns.Add(First.Columns[i].ColumnName, First.Columns[i].DataType);
				}

				for (i = 0; i < Second.Columns.Count; i++)
				{
					if (!table.Columns.Contains(Second.Columns[i].ColumnName))
						table.Columns.Add(Second.Columns[i].ColumnName, Second.Columns[i].DataType);
					else
						table.Columns.Add(Second.Columns[i].ColumnName + "_Second", Second.Columns[i].DataType);
					
				}

				//Navigate Each Table And Create New Rows
				table.BeginLoadData();
                foreach (DataRow parentrow in ds.Tables[0].Rows)
				{
					DataRow[] childrows = parentrow.GetChildRows(relation);
					if (childrows != null && childrows.Length > 0)
					{
						// Values are placed by position, parent values first, which matches the
						// column order built above: all of First's columns, then all of Second's.
						object[] parentarray = parentrow.ItemArray;
						foreach (DataRow childrow in childrows)
						{
							object[] childarray = childrow.ItemArray;
							object[] joinarray = new object[parentarray.Length + childarray.Length];
							Array.Copy(parentarray, 0, joinarray, 0, parentarray.Length);
							Array.Copy(childarray, 0, joinarray, parentarray.Length, childarray.Length);
							// The result has no primary key, so LoadDataRow always adds a new row;
							// true accepts it, leaving it Unchanged.
							table.LoadDataRow(joinarray, true);
						}
					}

				}
				// EndLoadData turns constraint checks and index maintenance back on after the bulk
				// load that BeginLoadData started.
				table.EndLoadData();
			}


			return table;
		}

		/// <summary>
		/// Wraps the single columns into one-element arrays; the columns may belong to the original
		/// tables, since only their names are used.
		/// </summary>
		public static DataTable DataTableJoin(DataTable First, DataTable Second, DataColumn FJC, DataColumn SJC)
		{
			return DataTableJoin(First,Second,new DataColumn[]{FJC},new DataColumn[]{SJC});
		}

		/// <summary>
		/// Looks the columns up by name; a missing name gives a null column, which fails when its
		/// ColumnName is read in the array overload.
		/// </summary>
		public static DataTable DataTableJoin(DataTable First, DataTable Second, string FJC, string SJC)
		{
			return DataTableJoin(First,Second,new DataColumn[]{First.Columns[FJC]},new DataColumn[]{Second.Columns[SJC]});
		}

		#region DataGrid Table Style Setup

		/// <summary>
		/// Busy-waits on the current thread for the given number of milliseconds.
		/// </summary>
		/// <param name="Value"></param>
		public static void Pause(long Value)
		{
			// Spins the CPU on the calling thread until Value milliseconds of TickCount have
			// passed; on a UI thread the window neither repaints nor responds meanwhile.
			long curTicks = System.Environment.TickCount;

			do {} while (System.Environment.TickCount < curTicks + Value);
		}

		/// <summary>
		/// Styles a button with the palette's button color, button font, 20-pixel height and grid
		/// text color, and hooks a paint handler that draws a 2-pixel black border. Each call adds
		/// the handler again, so a button styled twice draws its border twice on each paint.
		/// </summary>
		public static void ApplyButtonTemplate(ref Button HTButton)
		{
			HTButton.Paint += new PaintEventHandler(HTButtonPaintHandler);	// add new handler to do our special border
			HTButton.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.buttoncolor);
			HTButton.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.button_text);
			HTButton.Height = 20;
			HTButton.ForeColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.gridtext);
		}

		public static void ApplyLabelTemplate(ref Label htlabel)
		{
			htlabel.ForeColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.gridtext);
			htlabel.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.label_text);
		}

		public static void ApplyHeaderLabelTemplate(ref Label htlabel)
		{
			htlabel.ForeColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.gridtext);
			htlabel.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.gridheader_text);
		}

		/// <summary>
		/// The sender is cast to Button, so this handler fits only Button.Paint; the border is
		/// drawn on a rectangle the size of the whole button, on top of its normal face.
		/// </summary>
		public static void HTButtonPaintHandler(object sender, PaintEventArgs pe)
		{
			Button s = (Button) sender;
			int lineThickness = 2;
			Color lineStyle = Color.Black;
			Rectangle newRectangle = new Rectangle(new Point(0,0), s.Size);

			ControlPaint.DrawBorder(pe.Graphics, newRectangle, lineStyle, lineThickness, 
				ButtonBorderStyle.Solid,
				lineStyle, lineThickness, ButtonBorderStyle.Solid,
				lineStyle, lineThickness, ButtonBorderStyle.Solid,
				lineStyle, lineThickness, ButtonBorderStyle.Solid);
		}

		/// <summary>
		/// Limits choices to years 1970 through 2999, shows the short date format in the list-box
		/// font and fixes the control at 88 by 20; the drop-down calendar's title uses the grid
		/// header color and its month area the form background.
		/// </summary>
		public static void ApplyCalendarTemplate(ref DateTimePicker HTCalendar)
		{
			HTCalendar.MinDate = new DateTime(1970,1,1);
			HTCalendar.MaxDate = new DateTime(2999,12,31);
			HTCalendar.CalendarTitleBackColor = GetHITRACKColor(HITRACKColors.gridheader);
			HTCalendar.CalendarTitleForeColor = Color.Black;
			HTCalendar.CalendarTrailingForeColor = Color.FromArgb(124,124,124);
			HTCalendar.CalendarMonthBackground = GetHITRACKColor(HITRACKColors.formbackground);
			HTCalendar.Format = DateTimePickerFormat.Short;
			HTCalendar.Font = GetHITRACKFont(HITRACKFonts.listbox_text);
			HTCalendar.CalendarFont = new System.Drawing.Font("Arial", 10, FontStyle.Bold,GraphicsUnit.Point, 0);
			HTCalendar.Size = new System.Drawing.Size(88,20);
		}

		/// <summary>
		/// Replaces whatever the WPF host held with a new Xceed DataGridControl parsed from XAML
		/// and hands it back through the ref parameter, overwriting the caller's old grid
		/// reference. The XAML adds styles for scrollbars, alternating row shading, row hover,
		/// selection colors, header and cell fonts and optional cell tooltips. The code then sets
		/// grouping, a five-item context menu and a Tableflow view with animations and row resizing
		/// turned off.
		/// </summary>
		public static void XceedGridApplyTemplate(ref System.Windows.Forms.Integration.ElementHost WPFContainer,
											  ref Xceed.Wpf.DataGrid.DataGridControl HTDataGridView, 
											  bool EnableGroupBy, 
											  bool EnableToolTips)
		{	// WPF COLORS ARE SCARY!!!!

			// The default namespace and the x prefix both map to the Xceed schema, y to XAML and z
			// to WPF presentation, so WPF types take z: and XAML keywords such as Key and Type
			// take y:.
			string XAMLString = "<DataGridControl xmlns=\"http://schemas.xceed.com/wpf/xaml/datagrid\" xmlns:x=\"http://schemas.xceed.com/wpf/xaml/datagrid\" xmlns:y=\"http://schemas.microsoft.com/winfx/2006/xaml\" xmlns:z=\"http://schemas.microsoft.com/winfx/2006/xaml/presentation\" xmlns:xcdg=\"http://schemas.xceed.com/wpf/xaml/datagrid\">";
			XAMLString = XAMLString + "<DataGridControl.Resources>";

			// Apply styles
			XAMLString = XAMLString + "<z:Style TargetType=\"z:ScrollBar\">";	// scrollbar backgrounds
			XAMLString = XAMLString + "<z:Setter Property=\"Background\">";
			XAMLString = XAMLString + "<z:Setter.Value><z:SolidColorBrush Color=\"White\" Opacity=\"1.0\"/></z:Setter.Value>";
			XAMLString = XAMLString + "</z:Setter>";
			XAMLString = XAMLString + "</z:Style>";

			// create alternating shading for rows
			XAMLString = XAMLString + "<xcdg:IndexToOddConverter y:Key=\"rowIndexConverter\"/>";	// need to define for smart rows

			XAMLString = XAMLString + "<z:Style TargetType=\"{y:Type xcdg:DataRow}\">";			// smart rows
			XAMLString = XAMLString + "<z:Style.Triggers>";

			// The trigger fires when rowIndexConverter returns true for the row's item index and
			// paints that row 242, 230, 211, the same value as gridcolor1.
			XAMLString = XAMLString + "<z:DataTrigger xmlns=\"http://schemas.microsoft.com/winfx/2006/xaml/presentation\" Binding=\"{Binding RelativeSource={RelativeSource Self}, Path=(xcdg:DataGridVirtualizingPanel.ItemIndex), Converter={StaticResource rowIndexConverter}}\" Value=\"True\"><z:Setter Property=\"Background\"><z:Setter.Value><z:SolidColorBrush Color=\"#f2e6d3\" Opacity=\"1.0\"/></z:Setter.Value></z:Setter></z:DataTrigger>";

			// A row under the mouse turns silver, the same 192, 192, 192 as gridhovercolor.
			XAMLString = XAMLString + "<z:Trigger Property=\"IsMouseOver\" Value=\"True\"><z:Setter Property=\"Background\" Value=\"Silver\" /></z:Trigger>";

			XAMLString = XAMLString + "</z:Style.Triggers>";

			// setters (not under a trigger)
			XAMLString = XAMLString + "<z:Setter Property=\"Foreground\">";
			XAMLString = XAMLString + "<z:Setter.Value><z:SolidColorBrush Color=\"Black\" Opacity=\"1.0\"/></z:Setter.Value>";
			XAMLString = XAMLString + "</z:Setter>";
			XAMLString = XAMLString + "<z:Setter Property=\"SelectionBackground\">";
			XAMLString = XAMLString + "<z:Setter.Value><z:SolidColorBrush Color=\"#d2d2ff\" Opacity=\"1.0\"/></z:Setter.Value>";
			XAMLString = XAMLString + "</z:Setter>";
			XAMLString = XAMLString + "<z:Setter Property=\"SelectionForeground\">";
			XAMLString = XAMLString + "<z:Setter.Value><z:SolidColorBrush Color=\"Black\" Opacity=\"1.0\"/></z:Setter.Value>";
			XAMLString = XAMLString + "</z:Setter>";
			XAMLString = XAMLString + "<z:Setter Property=\"BorderBrush\">";
			XAMLString = XAMLString + "<z:Setter.Value><z:SolidColorBrush Color=\"White\" Opacity=\"1.0\"/></z:Setter.Value>";
			XAMLString = XAMLString + "</z:Setter>";
			XAMLString = XAMLString + "<z:Setter Property=\"BorderThickness\" Value=\"1\" />";
			XAMLString = XAMLString + "<z:Setter Property=\"FontSize\" Value=\"12\" />";
			XAMLString = XAMLString + "<z:Setter Property=\"FontFamily\" Value=\"Arial\" />";
			XAMLString = XAMLString + "<z:Setter Property=\"VerticalContentAlignment\" Value=\"Center\" />";
			XAMLString = XAMLString + "<z:Setter Property=\"Height\" Value=\"100\" />";

			XAMLString = XAMLString + "</z:Style>";

			// column headers
			XAMLString = XAMLString + "<z:Style TargetType=\"{y:Type xcdg:ColumnManagerCell}\">";
			XAMLString = XAMLString + "<z:Setter Property=\"Background\" Value=\"#ebd0b5\" />";
			XAMLString = XAMLString + "<z:Setter Property=\"Foreground\" Value=\"Black\" />";
			XAMLString = XAMLString + "<z:Setter Property=\"FontSize\" Value=\"12\" />";
			XAMLString = XAMLString + "<z:Setter Property=\"FontFamily\" Value=\"Arial\" />";
			XAMLString = XAMLString + "<z:Setter Property=\"FontWeight\" Value=\"Bold\" />";
			XAMLString = XAMLString + "<z:Setter xmlns=\"http://schemas.microsoft.com/winfx/2006/xaml/presentation\" Property=\"ToolTip\" Value=\"Left-click to sort by column. Drag to reorder columns. Right-click to hide or show columns.\"/>";
			XAMLString = XAMLString + "</z:Style>";

			XAMLString = XAMLString + "<z:Style TargetType=\"{y:Type xcdg:DataCell}\">";
			XAMLString = XAMLString + "<z:Setter Property=\"FontSize\" Value=\"12\" />";
			XAMLString = XAMLString + "<z:Setter Property=\"FontFamily\" Value=\"Arial\" />";
			XAMLString = XAMLString + "<z:Setter Property=\"Foreground\" Value=\"Black\" />";
			XAMLString = XAMLString + "<z:Setter Property=\"VerticalContentAlignment\" Value=\"Center\" />";

			// When enabled, each data cell's tooltip is bound to the cell's own content, so long
			// values can be read in full.
			if (EnableToolTips)
			{
				XAMLString = XAMLString + "<z:Setter xmlns=\"http://schemas.microsoft.com/winfx/2006/xaml/presentation\" Property=\"ToolTip\" Value=\"{Binding RelativeSource={RelativeSource Self}, Path=Content}\"/>";
			}
			XAMLString = XAMLString + "</z:Style>";

			// Close out the XAML string
			XAMLString = XAMLString + "</DataGridControl.Resources>";
			XAMLString = XAMLString + "</DataGridControl>";

			// Take the string, read it in as a View, cast it to the designer view type we're going to use
			System.IO.StringReader str = new System.IO.StringReader(XAMLString);
			// The parsed root is the DataGridControl itself; it becomes the host's child and is
			// then read back as the grid.
			WPFContainer.Child = (System.Windows.UIElement) System.Windows.Markup.XamlReader.Load(new System.Xml.XmlTextReader(str));
			HTDataGridView = (Xceed.Wpf.DataGrid.DataGridControl) WPFContainer.Child;

			HTDataGridView.AutoCreateDetailConfigurations = true;
			HTDataGridView.AllowDrag = true;
			HTDataGridView.NavigationBehavior = Xceed.Wpf.DataGrid.NavigationBehavior.CellOnly;
			HTDataGridView.ItemScrollingBehavior = Xceed.Wpf.DataGrid.ItemScrollingBehavior.Deferred;

			// set the color of the empty grid area...when we run out of rows
			HTDataGridView.Background = new System.Windows.Media.SolidColorBrush(System.Windows.Media.Color.FromRgb(255, 241, 225));	// 0xFFF1E1

			// kill the group by
			if (!EnableGroupBy)
			{
				// With grouping disabled, a style that collapses the group-by panel is put in the
				// grid's resources, so the panel takes no space.
				System.Windows.Style gbstyle = new System.Windows.Style(typeof(Xceed.Wpf.DataGrid.HierarchicalGroupByControl));
				gbstyle.Setters.Add(new System.Windows.Setter(System.Windows.UIElement.VisibilityProperty,
					System.Windows.Visibility.Collapsed));

				HTDataGridView.Resources[typeof(Xceed.Wpf.DataGrid.HierarchicalGroupByControl)] = gbstyle;
			}

			// now add the context menus
			HTDataGridView.ContextMenu = new System.Windows.Controls.ContextMenu();

			// set up copy-to-clipboard option
			System.Windows.Controls.Label copyRow = new System.Windows.Controls.Label();
			// Menu entries are plain Labels whose PreviewMouseDown runs the handler; the handlers
			// take the label's Parent as the menu and its PlacementTarget as the grid, so each
			// label must sit directly in the menu.
			copyRow.Content = "Copy Selected Row";
			copyRow.PreviewMouseDown += new System.Windows.Input.MouseButtonEventHandler(Xceed_CopyRow);
			HTDataGridView.ContextMenu.Items.Add(copyRow);

			// go on with the rest of the options
			System.Windows.Controls.Label print = new System.Windows.Controls.Label();
			print.Content = "Print";
			print.PreviewMouseDown += new System.Windows.Input.MouseButtonEventHandler(Xceed_Print);
			HTDataGridView.ContextMenu.Items.Add(print);

			System.Windows.Controls.Label SaveAsXML = new System.Windows.Controls.Label();
			SaveAsXML.Content = "Save As XML File";
			SaveAsXML.PreviewMouseDown += new System.Windows.Input.MouseButtonEventHandler(Xceed_SaveAsXML);
			HTDataGridView.ContextMenu.Items.Add(SaveAsXML);

			System.Windows.Controls.Label SaveAsCSV = new System.Windows.Controls.Label();
			SaveAsCSV.Content = "Save As CSV File";
			SaveAsCSV.PreviewMouseDown += new System.Windows.Input.MouseButtonEventHandler(Xceed_SaveAsCSV);
			HTDataGridView.ContextMenu.Items.Add(SaveAsCSV);				

			System.Windows.Controls.Label SaveAsExcel = new System.Windows.Controls.Label();
			SaveAsExcel.Content = "Save As Excel File";
			SaveAsExcel.PreviewMouseDown += new System.Windows.Input.MouseButtonEventHandler(Xceed_SaveAsExcel);
			HTDataGridView.ContextMenu.Items.Add(SaveAsExcel);				

			// Select a view type and customize it
			Xceed.Wpf.DataGrid.Views.TableflowView MainView = new Xceed.Wpf.DataGrid.Views.TableflowView();
			Xceed.Wpf.DataGrid.ThemePack.Office2007BlackTheme MainTheme = new Xceed.Wpf.DataGrid.ThemePack.Office2007BlackTheme();

			MainView.Theme = MainTheme;										// Covers things like header fonts/colors, etc
			MainView.AllowColumnChooser = true;
			MainView.ColumnChooserSortOrder = Xceed.Wpf.DataGrid.Views.ColumnChooserSortOrder.VisiblePosition;
			MainView.ShowFixedColumnSplitter = true;
			MainView.RowFadeInAnimationDuration = 0;
			MainView.ScrollingAnimationDuration = 0;
			MainView.ShowRowSelectorPane = false;
			MainView.ShowScrollTip = false;
			MainView.IsDeferredLoadingEnabled = false;
			MainView.AllowRowResize = false;
			// For exact dot.net grid replication
			MainView.OverridesDefaultStyle = true;
			MainView.VerticalGridLineBrush = new System.Windows.Media.SolidColorBrush(System.Windows.Media.Color.FromRgb(0, 0, 0));
			MainView.VerticalGridLineThickness = 1;

			HTDataGridView.View = MainView;

			return;
			
		}

		/// <summary>
		/// Adds a column whose editor, always shown, holds one RadioButton per entry of
		/// RadioButtonDataValues, with color, font size, font family and caption taken from the
		/// arrays at the same index. Each button's IsChecked is bound through RadioButtonConverter
		/// with its data value as parameter, and its GroupName is derived from the row through
		/// idConverter. A column with the same FieldName is removed first, so calling again
		/// replaces it.
		/// </summary>
		public static void XceedGridAddDataBoundRadioButtonColumn(ref Xceed.Wpf.DataGrid.DataGridControl CurrentGrid, 
                                                                string ColumnFieldName, 
                                                                string ColumnTitle, 
                                                                int ColumnIndex, 
                                                                string[] RadioButtonDataValues,
                                                                string[] RadioButtonVisibleValues,
                                                                string[] RadioButtonColors,
                                                                int[] RadioButtonFontSize,
                                                                string[] RadioButtonFontFamily)
		{
			// Make sure the lengths all match up...otherwise we're in trouble
			if ((RadioButtonDataValues.Length != RadioButtonColors.Length) && (RadioButtonColors.Length != RadioButtonFontFamily.Length) &&
				(RadioButtonFontFamily.Length != RadioButtonFontSize.Length) && (RadioButtonFontSize.Length != RadioButtonVisibleValues.Length))
			{
				System.Windows.Forms.MessageBox.Show("Error initializing Grid RadioButtons: parameter arrays all need to be the same length.\n\nThis is a programming bug!", "HI*TRACK 4", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
			}
			else
			{
				// generate the column
				string NewColumn = "<xcdg:Column xmlns=\"http://schemas.microsoft.com/winfx/2006/xaml/presentation\" xmlns:xcdg=\"http://schemas.xceed.com/wpf/xaml/datagrid\" xmlns:x=\"http://schemas.microsoft.com/winfx/2006/xaml\" xmlns:local=\"clr-namespace:HiTrack_4_Win_PL.Common.XceedGridSupport;assembly=HiTrack_4_Win_PL\" CellEditorDisplayConditions=\"Always\" FieldName=\"" + ColumnFieldName + "\" Title=\"" + ColumnTitle + "\" x:Name=\"" + ColumnFieldName + "\"><xcdg:Column.CellEditor><xcdg:CellEditor><xcdg:CellEditor.EditTemplate><DataTemplate x:Name=\"raddatatemplate\"><DockPanel HorizontalAlignment=\"Center\"><DockPanel.Resources><local:IDConverter x:Key=\"idConverter\"/><local:RadioButtonConverter x:Key=\"RadioButtonConverter\"/></DockPanel.Resources>";
				// Data values are written into x:Name as "rad" plus the value and into
				// ConverterParameter unquoted, so they must be text legal in both places, such as
				// plain digits or letters.
				for(int i = 0; i < RadioButtonDataValues.Length; i++)
				{
					NewColumn = NewColumn + "<RadioButton Margin=\"3\" x:Name=\"rad" + RadioButtonDataValues[i] + "\" GroupName=\"{Binding RelativeSource={RelativeSource AncestorType=xcdg:DataRow}, Converter={StaticResource idConverter}}\" IsChecked=\"{xcdg:CellEditorBinding Converter={StaticResource RadioButtonConverter},ConverterParameter=" + RadioButtonDataValues[i] + "}\" Foreground=\"" + RadioButtonColors[i] + "\" FontSize=\"" + RadioButtonFontSize[i] + "\" FontFamily=\"" + RadioButtonFontFamily[i] + "\" Content=\"" + RadioButtonVisibleValues[i] + "\"></RadioButton>";
				}
				NewColumn = NewColumn + "</DockPanel></DataTemplate></xcdg:CellEditor.EditTemplate></xcdg:CellEditor></xcdg:Column.CellEditor></xcdg:Column>";

				// cast it to a column
				Xceed.Wpf.DataGrid.Column ReturnColumn;
				// XamlReader.Parse needs every namespace declared in the string itself, which is
				// why the local prefix names this assembly's XceedGridSupport namespace.
				ReturnColumn = (Xceed.Wpf.DataGrid.Column) System.Windows.Markup.XamlReader.Parse(NewColumn);

				// assign properties
				ReturnColumn.VisiblePosition = ColumnIndex;
				ReturnColumn.Title = ColumnTitle;
				ReturnColumn.FieldName = ColumnFieldName;


				// remove irritating exception if a column will be added twice
				for (int i= 0; i < CurrentGrid.Columns.Count; i++)
				{
					// FieldName is compared exactly, so a name differing only in case counts as
					// another column.
					if (CurrentGrid.Columns[i].FieldName == ColumnFieldName)
					{
						CurrentGrid.Columns.RemoveAt(i);
						break;
					}
				}
                
				CurrentGrid.Columns.Add(ReturnColumn);

			}
		}

		/// <summary>
		/// Adds a display column that shows each field value as a disabled, centered CheckBox bound
		/// to the cell value, replacing any column with the same FieldName. Users cannot toggle
		/// these boxes; XceedGridSetAllCheckBoxesToValue changes the values in bulk.
		/// </summary>
		public static void XceedGridAddDataBoundCheckBoxColumn(ref Xceed.Wpf.DataGrid.DataGridControl CurrentGrid,
															 string ColumnFieldName, 
															 string ColumnTitle, 
															 int ColumnIndex)
		{
			string NewColumn = "<xcdg:Column xmlns=\"http://schemas.microsoft.com/winfx/2006/xaml/presentation\" xmlns:xcdg=\"http://schemas.xceed.com/wpf/xaml/datagrid\" xmlns:x=\"http://schemas.microsoft.com/winfx/2006/xaml\" xmlns:local=\"clr-namespace:HiTrack_4_Win_PL.Common.XceedGridSupport;assembly=HiTrack_4_Win_PL\" FieldName=\"" + ColumnFieldName + "\" Title=\"" + ColumnTitle + "\" x:Name=\"" + ColumnFieldName + "\"><xcdg:Column.CellContentTemplate><DataTemplate x:Name=\"chkdatatemplate\"><WrapPanel HorizontalAlignment=\"Center\"><CheckBox x:Name=\"chk" + ColumnFieldName + "\" IsEnabled=\"false\" IsChecked=\"{Binding Path=.}\"></CheckBox></WrapPanel></DataTemplate></xcdg:Column.CellContentTemplate></xcdg:Column>";

			// cast it to a column
			Xceed.Wpf.DataGrid.Column ReturnColumn;
			ReturnColumn = (Xceed.Wpf.DataGrid.Column) System.Windows.Markup.XamlReader.Parse(NewColumn);

			// assign properties
			ReturnColumn.VisiblePosition = ColumnIndex;
			ReturnColumn.Title = ColumnTitle;
			ReturnColumn.FieldName = ColumnFieldName;

			// remove irritating exception if a column will be added twice
			for (int i= 0; i < CurrentGrid.Columns.Count; i++)
			{
				if (CurrentGrid.Columns[i].FieldName == ColumnFieldName)
				{
					CurrentGrid.Columns.RemoveAt(i);
					break;
				}
			}

			CurrentGrid.Columns.Add(ReturnColumn);
		}

		/// <summary>
		/// Ends any edit, sets RadioButtonColumn of every row in the grid's collection view to
		/// NewValue, and restores the vertical scroll position afterwards. ItemsSource must be a
		/// DataGridCollectionView over DataRowViews; when the template has no "PART_ScrollViewer",
		/// nothing is changed.
		/// </summary>
		public static void XceedGridSetAllRadioButtonsToValue(ref Xceed.Wpf.DataGrid.DataGridControl CurrentGrid, 
															string RadioButtonColumn,
															int NewValue)
		{
			CurrentGrid.EndEdit();		// just in case we're in the middle of an edit

			// "hack" for stupid Xceed grid scrolling--this needs to hit the scrollbar in the render thread!
			System.Windows.Controls.ScrollViewer gridsv = (System.Windows.Controls.ScrollViewer) CurrentGrid.Template.FindName("PART_ScrollViewer", CurrentGrid);
			if (gridsv == null) return;

			double currVerticalOffset = gridsv.VerticalOffset;
			Xceed.Wpf.DataGrid.DataGridCollectionView view = (Xceed.Wpf.DataGrid.DataGridCollectionView) CurrentGrid.ItemsSource;

			for(int i=0; i < view.Count; i++)
			{
				System.Data.DataRowView mr = (System.Data.DataRowView) view.GetItemAt(i);
				// Writing -1 first makes the value change even in rows that already held NewValue,
				// so every row raises a change for the final assignment.
				mr[RadioButtonColumn] = -1;
				mr[RadioButtonColumn] = NewValue;
			}

			gridsv.ScrollToVerticalOffset(currVerticalOffset);
		}

		/// <summary>
		/// Same bulk update for a check box column, without ending edits first and without the -1
		/// step; when no scroll viewer is found, nothing is changed.
		/// </summary>
		public static void XceedGridSetAllCheckBoxesToValue(ref Xceed.Wpf.DataGrid.DataGridControl CurrentGrid, 
			string CheckBoxColumn, 
			bool NewValue)
		{
			// "hack" for stupid Xceed grid scrolling--this needs to hit the scrollbar in the render thread!
			System.Windows.Controls.ScrollViewer gridsv = (System.Windows.Controls.ScrollViewer) CurrentGrid.Template.FindName("PART_ScrollViewer", CurrentGrid);
			if (gridsv == null) return;
			double currVerticalOffset = gridsv.VerticalOffset;	// keep the scrollviewer locked

			Xceed.Wpf.DataGrid.DataGridCollectionView view = (Xceed.Wpf.DataGrid.DataGridCollectionView) CurrentGrid.ItemsSource;

			for(int i=0; i < view.Count; i++)
			{
				System.Data.DataRowView mr = (System.Data.DataRowView) view.GetItemAt(i);
				mr[CheckBoxColumn] = NewValue;
			}

			gridsv.ScrollToVerticalOffset(currVerticalOffset);
		}
  
		/// <summary>
		/// Applies titles, widths, positions and permissions to the grid's columns. A column whose
		/// FieldName matches an entry of FieldNames, ignoring case, takes that entry's visible name
		/// and width, is placed at the entry's index and uses the first-column filter and sort
		/// flags when it is entry 0. Every other column keeps its field name as title and uses
		/// UnmappedColumnWidth and UnmappedColumnsVisible. A second pass checks each entry exists
		/// and reapplies its position.
		/// </summary>
		public static void XceedGridApplyColumnProperties(ref Xceed.Wpf.DataGrid.DataGridControl CurrentGrid, 
														 string[] FieldNames, 
														string[] VisibleNames,
														int[] ColumnWidths, 
														int UnmappedColumnWidth,
														bool UnmappedColumnsVisible,
														bool ReadOnly,
														bool AllowGrouping,
														bool AllowAutoFiltering,
														bool AllowSorting,
														bool AllowAutoFilterOnFirstMappedColumn,
														bool AllowSortingOnFirstMappedColumn)
		{
			bool ColumnMapped;

			// do all the modifications and try to find a match based on the field name
			for (int i=0; i < CurrentGrid.Columns.Count; i++)
			{
				ColumnMapped = false;

				for (int j=0; j < FieldNames.Length; j++)
				{
					// FieldNames, VisibleNames and ColumnWidths are read at the same index j, so
					// the other two arrays must be at least as long as FieldNames.
					if (CurrentGrid.Columns[i].FieldName.ToLower() != FieldNames[j].ToLower()) continue;
					else
					{

						Xceed.Wpf.DataGrid.Column GridCol = (Xceed.Wpf.DataGrid.Column) CurrentGrid.Columns[i];

						GridCol.Title = VisibleNames[j];
						GridCol.Width = (Xceed.Wpf.DataGrid.ColumnWidth) ColumnWidths[j];
						// ReadOnly is applied only to mapped columns; unmapped ones keep their
						// previous ReadOnly setting.
						GridCol.ReadOnly = ReadOnly;
						GridCol.VisiblePosition = j;
						GridCol.Visible = true;
						GridCol.AllowGroup = AllowGrouping;
						
						// allow auto-filter/sort on first mapped field?
						if (j == 0)
						{
							GridCol.AllowAutoFilter = AllowAutoFilterOnFirstMappedColumn;
							GridCol.AllowSort = AllowSortingOnFirstMappedColumn;
						}
						else
						{
							GridCol.AllowAutoFilter = AllowAutoFiltering;
							GridCol.AllowSort = AllowSorting;
						}
				
						ColumnMapped = true;
						break;
					}
				}

				if (!ColumnMapped)
				{
					Xceed.Wpf.DataGrid.Column GridCol = (Xceed.Wpf.DataGrid.Column) CurrentGrid.Columns[i];

					GridCol.Title = CurrentGrid.Columns[i].FieldName;
					GridCol.AllowAutoFilter = AllowAutoFiltering;
					GridCol.AllowSort = AllowSorting;
					GridCol.AllowGroup = AllowGrouping;
					GridCol.Visible = UnmappedColumnsVisible;
					GridCol.Width = (Xceed.Wpf.DataGrid.ColumnWidth) UnmappedColumnWidth;
				}
			}

			// check validity of field labels and then set ordering as passed in
			// Reorder the fields if our methods failed...someone forgot to add a field
			for (int k=0; k < FieldNames.Length; k++)
			{
				// The lookup uses the field name as given; a name not found shows an error box and
				// stops, leaving the later entries' positions as the first pass set them.
				Xceed.Wpf.DataGrid.Column GridCol = (Xceed.Wpf.DataGrid.Column) CurrentGrid.Columns[FieldNames[k]];	// because a value was passed in rather than int
				if (GridCol == null) 
				{
					System.Windows.Forms.MessageBox.Show("Column '" + FieldNames[k].ToString() + "' was not mapped.  This is a programming bug!", "HI*TRACK 4", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
					return;
				}

				if (GridCol.VisiblePosition != k) GridCol.VisiblePosition = k;
			}
		}

		/// <summary>
		/// Styles a DataGrid with the palette colors and fonts and installs a new table style
		/// holding the given column styles, replacing all existing table styles. GridMappingName
		/// must equal the bound list's name, for a DataTable its TableName, for the columns to
		/// apply. A null grid or an empty column array returns false and changes nothing. The grid
		/// stays editable, its menu lacks Copy, and each call adds the mouse-down and double-click
		/// handlers again.
		/// </summary>
		public static bool ApplyDataGridTemplate(ref DataGrid HTDataGrid, DataGridColumnStyle[] HTGridColumns, string GridMappingName)
		{
			if (HTDataGrid == null || HTGridColumns.Length <= 0 ) return false;
			else
			{
				// Instantiate a grid table style and a context-menu-holder to hang stuff off of
				DataGridTableStyle HTTableStyle = new DataGridTableStyle();
				HTDataGrid.CaptionVisible = false;
				HTDataGrid.Font = CommonFunctions.GetHITRACKFont(HITRACKFonts.griditem_text);
				HTDataGrid.BackgroundColor = CommonFunctions.GetHITRACKColor(HITRACKColors.gridbackcolor);
				HTDataGrid.ContextMenu = new ContextMenu();

				// Trap all the events for the context menu...does the data grid have any others we care about?!?
				HTDataGrid.ContextMenu.MenuItems.Add(new MenuItem("Print", new EventHandler(ContextPrint_Clicked)));
				HTDataGrid.ContextMenu.MenuItems.Add(new MenuItem("Save As XML...", new EventHandler(SaveAsXML_Clicked)));
				HTDataGrid.ContextMenu.MenuItems.Add(new MenuItem("Save As CSV...", new EventHandler(SaveAsCSV_Clicked)));
	
				HTTableStyle.RowHeadersVisible = false;
				
				HTTableStyle.HeaderBackColor = GetHITRACKColor(HITRACKColors.gridheader);
				// Rows alternate between gridcolor1 for the first row and gridcolor2 for the next.
				HTTableStyle.BackColor = GetHITRACKColor(HITRACKColors.gridcolor1);
				HTTableStyle.AlternatingBackColor = GetHITRACKColor(HITRACKColors.gridcolor2);
				HTTableStyle.GridLineColor = Color.White;
				HTTableStyle.HeaderFont = CommonFunctions.GetHITRACKFont(HITRACKFonts.gridheader_text);
				HTTableStyle.HeaderForeColor = GetHITRACKColor(HITRACKColors.gridheadertext);
				HTTableStyle.SelectionBackColor = GetHITRACKColor(HITRACKColors.selectioncolor);
				HTTableStyle.SelectionForeColor = GetHITRACKColor(HITRACKColors.selectiontextcolor);
				HTTableStyle.ForeColor = GetHITRACKColor(HITRACKColors.gridtext);

				HTTableStyle.GridColumnStyles.AddRange(HTGridColumns);
				HTTableStyle.MappingName = GridMappingName;

				// Attach our standard mouse handler
				HTDataGrid.MouseDown += new MouseEventHandler(HTDataGrid_MouseDown);
				HTDataGrid.DoubleClick += new EventHandler(HTDataGrid_DoubleClick);

				HTDataGrid.TableStyles.Clear();
				HTDataGrid.TableStyles.Add(HTTableStyle);
				return true;
			}
		}

		/// <summary>
		/// Same styling for DataGridNoActiveCellColumn columns, but the grid, the table style and
		/// every column are made read-only, and the menu from CommonGridContextMenuHandlers adds
		/// Copy Selected Row to Print and the two Save items.
		/// </summary>
		public static bool ApplyDataGridTemplate(ref DataGrid HTDataGrid, DataGridNoActiveCellColumn[] HTGridColumns, string GridMappingName)
		{
			if (HTDataGrid == null || HTGridColumns.Length <= 0 ) return false;
			else
			{
				// Instantiate a grid table style and a context-menu-holder to hang stuff off of
				DataGridTableStyle HTTableStyle = new DataGridTableStyle();
				HTDataGrid.CaptionVisible = false;
				HTDataGrid.Font = CommonFunctions.GetHITRACKFont(HITRACKFonts.griditem_text);
				HTDataGrid.BackgroundColor = CommonFunctions.GetHITRACKColor(HITRACKColors.gridbackcolor);
				HTDataGrid.ReadOnly = true;
				HTDataGrid.ContextMenu = CommonGridContextMenuHandlers();
	
				HTTableStyle.ReadOnly = true;
				HTTableStyle.RowHeadersVisible = false;
				
				HTTableStyle.HeaderBackColor = GetHITRACKColor(HITRACKColors.gridheader);
				HTTableStyle.BackColor = GetHITRACKColor(HITRACKColors.gridcolor1);
				HTTableStyle.AlternatingBackColor = GetHITRACKColor(HITRACKColors.gridcolor2);
				HTTableStyle.GridLineColor = Color.White;
				HTTableStyle.HeaderFont = CommonFunctions.GetHITRACKFont(HITRACKFonts.gridheader_text);
				HTTableStyle.HeaderForeColor = GetHITRACKColor(HITRACKColors.gridheadertext);
				HTTableStyle.SelectionBackColor = GetHITRACKColor(HITRACKColors.selectioncolor);
				HTTableStyle.SelectionForeColor = GetHITRACKColor(HITRACKColors.selectiontextcolor);
				HTTableStyle.ForeColor = GetHITRACKColor(HITRACKColors.gridtext);

				for (int x=0; x < HTGridColumns.Length; x++)
				{
					// The caller's column objects are changed in place, so its array ends up
					// read-only as well.
					HTGridColumns[x].ReadOnly = true;
				}
				HTTableStyle.GridColumnStyles.AddRange(HTGridColumns);
				HTTableStyle.MappingName = GridMappingName;

				// Attach our standard mouse handler
				HTDataGrid.MouseDown += new MouseEventHandler(HTDataGrid_MouseDown);
				HTDataGrid.DoubleClick += new EventHandler(HTDataGrid_DoubleClick);

				HTDataGrid.TableStyles.Clear();
				HTDataGrid.TableStyles.Add(HTTableStyle);
				return true;
			}
		}

		/// <summary>
		/// DataGridView template with the small 8-point fonts: turns off column auto-generation and
		/// row headers, sets header and row styles, and appends the given columns to any already in
		/// the grid. Only the mouse-down handler is attached, and again on each call.
		/// </summary>
		public static bool ApplyDataGridViewTemplateSmall(ref DataGridView HTDataGridView, ref DataGridViewTextBoxColumn[] GridViewColumns)
		{
			if (HTDataGridView == null || GridViewColumns.Length <= 0 ) return false;
			else
			{
				HTDataGridView.AutoGenerateColumns = false;
				HTDataGridView.Font = CommonFunctions.GetHITRACKFont(HITRACKFonts.griditem_text_small);
				HTDataGridView.BackgroundColor = CommonFunctions.GetHITRACKColor(HITRACKColors.gridbackcolor);
				HTDataGridView.RowHeadersVisible = false;
				HTDataGridView.ForeColor = GetHITRACKColor(HITRACKColors.gridtext);
				HTDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing;
				HTDataGridView.ContextMenu = new ContextMenu();
				HTDataGridView.ContextMenu.MenuItems.Add(new MenuItem("Print", new EventHandler(ContextPrint_Clicked)));
				HTDataGridView.ContextMenu.MenuItems.Add(new MenuItem("Save As XML...", new EventHandler(SaveAsXML_Clicked)));
				HTDataGridView.ContextMenu.MenuItems.Add(new MenuItem("Save As CSV...", new EventHandler(SaveAsCSV_Clicked)));
				// Header visual styles are turned off so the custom header colors are drawn
				// instead of the system theme.
				HTDataGridView.EnableHeadersVisualStyles = false;
				
				DataGridViewCellStyle cHeaderStyle = new DataGridViewCellStyle();
				cHeaderStyle.BackColor = GetHITRACKColor(HITRACKColors.gridheader);
				cHeaderStyle.Font = CommonFunctions.GetHITRACKFont(HITRACKFonts.gridheader_text_small);
				cHeaderStyle.ForeColor = GetHITRACKColor(HITRACKColors.gridheadertext);
				cHeaderStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter;
				HTDataGridView.ColumnHeadersDefaultCellStyle = cHeaderStyle;

				DataGridViewCellStyle cRowStyle = new DataGridViewCellStyle();
				// Rows use gridcolor2 and alternating rows gridcolor1, the reverse of the DataGrid
				// templates, where the first row gets gridcolor1.
				cRowStyle.BackColor = GetHITRACKColor(HITRACKColors.gridcolor2);
				cRowStyle.SelectionBackColor = GetHITRACKColor(HITRACKColors.selectioncolor);
				cRowStyle.SelectionForeColor = GetHITRACKColor(HITRACKColors.selectiontextcolor);
				HTDataGridView.RowsDefaultCellStyle = cRowStyle;

				DataGridViewCellStyle cRowAltStyle = new DataGridViewCellStyle();
				cRowAltStyle.BackColor = GetHITRACKColor(HITRACKColors.gridcolor1);
				HTDataGridView.AlternatingRowsDefaultCellStyle = cRowAltStyle;
				
				foreach(DataGridViewTextBoxColumn col in GridViewColumns) HTDataGridView.Columns.Add(col);

				HTDataGridView.MouseDown += new MouseEventHandler(HTDataGrid_MouseDown);
				return true;
			}
		}

		/// <summary>
		/// Full-size DataGridView template: like the small version but with 10-point fonts, and it
		/// clears existing columns first, so the grid ends with exactly GridViewColumns. Each call
		/// attaches another mouse-down handler.
		/// </summary>
		public static bool ApplyDataGridViewTemplate(ref DataGridView HTDataGridView, ref DataGridViewTextBoxColumn[] GridViewColumns)
		{
			if (HTDataGridView == null || GridViewColumns.Length <= 0 ) return false;
			else
			{
				HTDataGridView.AutoGenerateColumns = false;
				HTDataGridView.Font = CommonFunctions.GetHITRACKFont(HITRACKFonts.griditem_text);
				HTDataGridView.BackgroundColor = CommonFunctions.GetHITRACKColor(HITRACKColors.gridbackcolor);
				HTDataGridView.RowHeadersVisible = false;
				HTDataGridView.ForeColor = GetHITRACKColor(HITRACKColors.gridtext);
				HTDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing;
				HTDataGridView.ContextMenu = CommonGridContextMenuHandlers();
				HTDataGridView.ContextMenu = new ContextMenu();
				HTDataGridView.ContextMenu.MenuItems.Add(new MenuItem("Print", new EventHandler(ContextPrint_Clicked)));
				HTDataGridView.ContextMenu.MenuItems.Add(new MenuItem("Save As XML...", new EventHandler(SaveAsXML_Clicked)));
				HTDataGridView.ContextMenu.MenuItems.Add(new MenuItem("Save As CSV...", new EventHandler(SaveAsCSV_Clicked)));
				HTDataGridView.EnableHeadersVisualStyles = false;
				
				DataGridViewCellStyle cHeaderStyle = new DataGridViewCellStyle();
				cHeaderStyle.BackColor = GetHITRACKColor(HITRACKColors.gridheader);
				cHeaderStyle.Font = CommonFunctions.GetHITRACKFont(HITRACKFonts.gridheader_text);
				cHeaderStyle.ForeColor = GetHITRACKColor(HITRACKColors.gridheadertext);
				cHeaderStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter;
				HTDataGridView.ColumnHeadersDefaultCellStyle = cHeaderStyle;

				DataGridViewCellStyle cRowStyle = new DataGridViewCellStyle();
				cRowStyle.BackColor = GetHITRACKColor(HITRACKColors.gridcolor2);
				cRowStyle.SelectionBackColor = GetHITRACKColor(HITRACKColors.selectioncolor);
				cRowStyle.SelectionForeColor = GetHITRACKColor(HITRACKColors.selectiontextcolor);
				HTDataGridView.RowsDefaultCellStyle = cRowStyle;

				DataGridViewCellStyle cRowAltStyle = new DataGridViewCellStyle();
				cRowAltStyle.BackColor = GetHITRACKColor(HITRACKColors.gridcolor1);
				HTDataGridView.AlternatingRowsDefaultCellStyle = cRowAltStyle;
				
				HTDataGridView.Columns.Clear();

				foreach(DataGridViewTextBoxColumn col in GridViewColumns) HTDataGridView.Columns.Add(col);

				HTDataGridView.MouseDown += new MouseEventHandler(HTDataGrid_MouseDown);
				return true;
			}
		}

		/// <summary>
		/// Builds a new four-item menu on each call, so grids never share one ContextMenu; the
		/// handlers find their grid through the menu's SourceControl.
		/// </summary>
		private static ContextMenu CommonGridContextMenuHandlers()
		{
			ContextMenu contextMenu = new ContextMenu();

			contextMenu.MenuItems.Add(new MenuItem("Copy Selected Row", new EventHandler(ContextCopyRow_Clicked)));
			contextMenu.MenuItems.Add(new MenuItem("Print Grid", new EventHandler(ContextPrint_Clicked)));
			contextMenu.MenuItems.Add(new MenuItem("Save As XML...", new EventHandler(SaveAsXML_Clicked)));
			contextMenu.MenuItems.Add(new MenuItem("Save As CSV...", new EventHandler(SaveAsCSV_Clicked)));

			return contextMenu;
		}

		/// <summary>
		/// Styles the grid and a caller-built table style. The style is changed in place but not
		/// added to the grid's TableStyles here, so the caller must add it, with its own
		/// MappingName and columns, for it to take effect. A null grid or style returns false.
		/// </summary>
		public static bool ApplyDataGridTemplate(ref DataGrid HTDataGrid, ref DataGridTableStyle HTTableStyle)
		{
			if (HTDataGrid == null || HTTableStyle == null) return false;
			else
			{
				HTDataGrid.CaptionVisible = false;
				HTDataGrid.Font = CommonFunctions.GetHITRACKFont(HITRACKFonts.griditem_text);
				HTDataGrid.BackgroundColor = CommonFunctions.GetHITRACKColor(HITRACKColors.gridbackcolor);
				HTDataGrid.ReadOnly = true;
				HTDataGrid.ContextMenu = CommonGridContextMenuHandlers();
	
				HTTableStyle.ReadOnly = true;
				HTTableStyle.RowHeadersVisible = false;
				
				HTTableStyle.HeaderBackColor = GetHITRACKColor(HITRACKColors.gridheader);
				HTTableStyle.BackColor = GetHITRACKColor(HITRACKColors.gridcolor1);
				HTTableStyle.AlternatingBackColor = GetHITRACKColor(HITRACKColors.gridcolor2);
				HTTableStyle.GridLineColor = Color.White;
				HTTableStyle.HeaderFont = CommonFunctions.GetHITRACKFont(HITRACKFonts.gridheader_text);
				HTTableStyle.HeaderForeColor = GetHITRACKColor(HITRACKColors.gridheadertext);
				HTTableStyle.SelectionBackColor = GetHITRACKColor(HITRACKColors.selectioncolor);
				HTTableStyle.SelectionForeColor = GetHITRACKColor(HITRACKColors.selectiontextcolor);
				HTTableStyle.ForeColor = GetHITRACKColor(HITRACKColors.gridtext);

				// Attach our standard mouse handler
				HTDataGrid.MouseDown += new MouseEventHandler(HTDataGrid_MouseDown);
				HTDataGrid.DoubleClick += new EventHandler(HTDataGrid_DoubleClick);


				return true;
			}
		}

		public static void ApplyCheckedListBoxTemplate(ref DataBoundCheckedListBox box)
		{
			// apply font
			box.Font = GetHITRACKFont(HITRACKFonts.listbox_text);
			// A single click toggles an item's check box instead of first selecting the item.
			box.CheckOnClick = true;
			box.BackColor = GetHITRACKColor(HITRACKColors.formbackground);
		}

		/// <summary>
		/// Reads a string value from HKEY_LOCAL_MACHINE. A key path starting with a backslash loses
		/// its first two characters; if the key is still not found, it is retried with a backslash
		/// in front. Returns string.Empty when no key is found and null when the key exists but the
		/// value is missing or not a string.
		/// </summary>
		public static string GetRegistryValueFromLocalMachine(string RegKeyPath, string KeyValue)
		{
			// abstraction to hide the fact we have a caller of this method that passes
			// "\\" delineated key paths as well as "/"-delinieated key paths
			string Value = string.Empty;

			if (RegKeyPath.StartsWith("\\"))
				RegKeyPath = RegKeyPath.Substring(2,RegKeyPath.Length-2);

			Microsoft.Win32.RegistryKey regEntry = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(RegKeyPath);

			if (regEntry == null)
				regEntry = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("\\"+RegKeyPath);

			if (regEntry != null)
				Value = regEntry.GetValue(KeyValue) as string;

			return Value;
		}

		#endregion

		#region Tab Control Setup

		/// <summary>
		/// Switches the control to owner drawing so TabControl_DrawItem paints every tab header,
		/// and gives each existing page the form background. Pages added later keep their own
		/// color, and each call adds the draw handler again.
		/// </summary>
		public static void ApplyTabControlTemplate(ref TabControl MyTabControl)
		{
			MyTabControl.DrawMode = TabDrawMode.OwnerDrawFixed;
			MyTabControl.DrawItem += new DrawItemEventHandler(TabControl_DrawItem);

			for (short tabsbackround=0; tabsbackround < MyTabControl.TabCount; tabsbackround++)
			{
				MyTabControl.TabPages[tabsbackround].BackColor = GetHITRACKColor(HITRACKColors.formbackground);
			}
		}

		/// <summary>
		/// The local copy is needed because a ref argument must have exactly the parameter's type.
		/// </summary>
		public static void ApplyTabControlTemplate(ref TabControlEx MyTabControl)
		{
			TabControl passedtabcontrol = MyTabControl;
			ApplyTabControlTemplate(ref passedtabcontrol);
		}

		/// <summary>
		/// Paints one tab header per call: a 35-degree gradient from white to the app background
		/// when selected, or between two greys otherwise, with the title centered. Selected tabs
		/// use Arial 8 in dark blue, others the 8-point filefolder_babyinfo font in black. Every
		/// call also repaints the strip to the right of the last tab with a form-to-app background
		/// gradient.
		/// </summary>
		private static void TabControl_DrawItem(System.Object sender, System.Windows.Forms.DrawItemEventArgs e)
		{			
			System.Windows.Forms.TabControl tabC = (System.Windows.Forms.TabControl) sender;			
			
			SizeF headsize;
			headsize = new SizeF();

			// Centering is based on the size measured with the event's font, although the text is
			// drawn with the fonts chosen below.
			headsize = e.Graphics.MeasureString(tabC.TabPages[e.Index].Text, e.Font, e.Bounds.Width, StringFormat.GenericTypographic);

			// Example: a tab 100 wide and 20 high whose text measures 60 by 14 gives tabx = 20 and
			// taby = 3; the text is then drawn one pixel lower.
			float tabx = (e.Bounds.Width - headsize.Width) / 2;
			// When (height - text height) / 2 + 2 is not positive, the text is taller than the tab
			// by 4 pixels or more and taby falls back to half the height minus 7.
			float taby = (e.Bounds.Height - headsize.Height) / 2+2 > 0 ? (e.Bounds.Height - headsize.Height) / 2: e.Bounds.Height/2-7;
			
			Rectangle b = new Rectangle(e.Bounds.Left, e.Bounds.Top, e.Bounds.Width+1, e.Bounds.Height);

			Font f;

			if (e.Index == tabC.SelectedIndex)
			{				
				e.Graphics.FillRectangle(new System.Drawing.Drawing2D.LinearGradientBrush(b, GetHITRACKColor(HITRACKColors.selectedtabcolor1),
					GetHITRACKColor(HITRACKColors.selectedtabcolor2), 35f), b);

				f = new Font("Arial", 8);
				

				e.Graphics.DrawString(tabC.TabPages[e.Index].Text, f, 
					new SolidBrush(GetHITRACKColor(HITRACKColors.selectedtabtext)), e.Bounds.Left + tabx, e.Bounds.Top + taby + 1, StringFormat.GenericTypographic);
			}
			else
			{
				
				e.Graphics.FillRectangle(new System.Drawing.Drawing2D.LinearGradientBrush(b, GetHITRACKColor(HITRACKColors.unselectedtabcolor1),
					GetHITRACKColor(HITRACKColors.unselectedtabcolor2), 35f), b);

				f = CommonFunctions.GetHITRACKFont(HITRACKFonts.filefolder_babyinfo);
				e.Graphics.DrawString(tabC.TabPages[e.Index].Text, f, 
					new SolidBrush(GetHITRACKColor(HITRACKColors.unselectedtabtext)), e.Bounds.Left + tabx, e.Bounds.Top + taby + 1, StringFormat.GenericTypographic);
			}

			// now, the empty space after the last tab
			b = tabC.GetTabRect(tabC.TabCount-1);
			// The filler starts at the right edge of the last tab and runs to the control's client
			// width, at the tab row's height.
			Rectangle c = new Rectangle(b.X+b.Width, b.Y, tabC.ClientRectangle.Width-b.X-b.Width, b.Height );

			e.Graphics.FillRectangle(new System.Drawing.Drawing2D.LinearGradientBrush(c, GetHITRACKColor(HITRACKColors.formbackground),
					GetHITRACKColor(HITRACKColors.appbackground), 35f), c);
		}

		#endregion

		#region Datagrid Context Menu Handlers
		/// <summary>
		/// This event derives the relevant information from a context menu such as copy, print, export...
		/// </summary>
		public static void HTDataGrid_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			// Only right-clicks act. The switch uses the sender's short type name, so a grid type
			// not listed falls to the error box.
			if (!(e.Button == System.Windows.Forms.MouseButtons.Right)) return;
			
			string SenderType = sender.GetType().Name;

			switch(SenderType)
			{
				case "DataGrid":
				case "ScrollableDataGrid":
					
					DataGrid dg = (DataGrid) sender;
					// The menu opens at the click point in grid coordinates, and only while the
					// grid is visible.
					if (dg.Visible == true) dg.ContextMenu.Show(dg, new Point(e.X, e.Y));
					break;

				case "DataGridView":
					
					DataGridView dgv = (DataGridView) sender;
					if (dgv.Visible == true) dgv.ContextMenu.Show(dgv, new Point(e.X, e.Y));
					break;
				default:
					MessageBox.Show("Unrecognized sender type: " + SenderType, "HI*TRACK Common Data Grid Click Event Handler"
					 , MessageBoxButtons.OK, MessageBoxIcon.Error);
					break;
			}
		}

		/// <summary>
		/// Prints the grid behind the clicked menu item through DataGridPrinterForm, titled with
		/// MainForm.htNav.TitleHeader plus the record count in brackets when above zero, and with a
		/// "Facility:" line. A DataGridView is first turned into a DataGridTableStyle of text
		/// columns copying width, header text and DataPropertyName. Nothing opens when the grid has
		/// no data source or the printer form is not ready.
		/// </summary>
		public static void ContextPrint_Clicked(object sender, System.EventArgs e)
		{
			// cast the menu item to a menu object
			ArrayList PrintArray = new ArrayList();
			string pageheader = string.Empty;
			PrintArray.Add("Facility: " + MainForm.Session.Facility.Name);
			MenuItem ClickedMenuItem = (MenuItem) sender;
			// The item's parent is the ContextMenu, whose SourceControl is the grid that was
			// right-clicked.
			ContextMenu  ret_menu = (ContextMenu) ClickedMenuItem.Parent;

			// add record count to the page header info
			if (MainForm.htNav.TitleHeaderCount > 0) pageheader = " (" + MainForm.htNav.TitleHeaderCount + ")";
			else pageheader = string.Empty;

			string SenderType = ret_menu.SourceControl.GetType().Name;

			DataGridPrinterForm DataGridPrinter = null;

			switch(SenderType)
			{
				case "DataGrid":
				case "ScrollableDataGrid":
					
					// print DataGrids
					DataGrid dg = (DataGrid) ret_menu.SourceControl;
					if (dg.DataSource != null)
					{
						CurrencyManager cm = (CurrencyManager) dg.BindingContext[dg.DataSource];
						// Uses the grid's first table style, so a DataGrid printed this way needs
						// one, such as the style ApplyDataGridTemplate installs.
						DataGridPrinter = new DataGridPrinterForm(ref cm, dg.TableStyles[0], MainForm.htNav.TitleHeader + pageheader, PrintArray);
					}
					break;

				case "DataGridView":
					
					//clone select GridView properties
					DataGridView j = (DataGridView) ret_menu.SourceControl;
					if (j.DataSource == null) break;
					DataGridTableStyle tab = new DataGridTableStyle();
					foreach(DataGridViewColumn col in j.Columns)
					{				
						DataGridTextBoxColumn textcol = new DataGridTextBoxColumn();
						textcol.Width = col.Width;
						textcol.HeaderText = col.HeaderText;
						// DataPropertyName becomes the mapping name, so each printed column
						// follows its bound field.
						textcol.MappingName = col.DataPropertyName;
						tab.GridColumnStyles.Add(textcol);
					}
					CurrencyManager cm2 = (CurrencyManager) j.BindingContext[j.DataSource];
					DataGridPrinter = new DataGridPrinterForm(ref cm2, tab, MainForm.htNav.TitleHeader + pageheader, PrintArray);
					
					break;

				default:
					MessageBox.Show("Unrecognized sender type: " + SenderType, "HI*TRACK Common Data Grid Print Event Handler"
					 , MessageBoxButtons.OK, MessageBoxIcon.Error);
					break;
			}

			if (DataGridPrinter != null)
			{
				if (DataGridPrinter.IsReady)
				{
					DataGridPrinter.Size = new System.Drawing.Size(800, 600);
					DataGridPrinter.ShowDialog();
				}
			}
		}
		
		/// <summary>
		/// Saves the grid's data as XML through a save dialog. The source's type name decides how
		/// the table is found: a DataView exports its whole underlying table, ignoring the view's
		/// filter and sort; a DataSet is written as it is; a BindingSource exports the table behind
		/// its current row; anything else is taken as a DataTable. Grids without a data source
		/// return before the dialog opens.
		/// </summary>
		public static void SaveAsXML_Clicked(object sender, System.EventArgs e)
		{
			// get information about grid, save dialog box
			SaveFileDialog saveAsXML = new SaveFileDialog();
			string columnoutput = string.Empty;
			DataTable outtable = new DataTable();

			saveAsXML.DefaultExt = "xml";
			saveAsXML.Filter = "XML files|*.xml|All files|*.*";
			saveAsXML.Title = "Save As XML File";

			// get the source
			MenuItem ClickedMenuItem = (MenuItem) sender;
			ContextMenu  ret_menu = (ContextMenu) ClickedMenuItem.Parent;
			
			DataSet ds = null;

			object source  = null;
			string sourceType = string.Empty;
			string SenderType = ret_menu.SourceControl.GetType().Name;

			switch(SenderType)
			{
				case "DataGrid":
				case "ScrollableDataGrid":
					
					DataGrid dg = (DataGrid) ret_menu.SourceControl;
					if (dg.DataSource == null) return;
					source  = dg.DataSource;
					sourceType = dg.DataSource.GetType().Name;
					break;

				case "DataGridView":
					DataGridView dgv = (DataGridView) ret_menu.SourceControl;
					if (dgv.DataSource == null) return;
					source  = dgv.DataSource;
					sourceType = dgv.DataSource.GetType().Name;
					
					break;

				default:
					MessageBox.Show("Unrecognized sender type: " + SenderType, "HI*TRACK Common Data Grid XML Export Event Handler"
					 , MessageBoxButtons.OK, MessageBoxIcon.Error);
					break;
			}
						
			if (sourceType == "System.Data.DataView" || sourceType == "DataView")
			{
				DataView dv = (DataView) source;
				outtable = dv.Table;
			}
			else if (sourceType.IndexOf("DataSet") > -1) {
				ds = (DataSet) source;
			}
			else if (sourceType.IndexOf("BindingSource") > -1) {
				BindingSource bs = (BindingSource) source;
				DataRowView rw = (DataRowView) bs.Current;
				outtable = rw.DataView.Table;
			}
			else
			{
				outtable = (DataTable) source;
			}

			if (ds == null)
			{		
				ds = new DataSet("HiTrack_4_Data_Set");
				// The table is copied because a DataTable can belong to only one DataSet, and the
				// original may already be in one.
				ds.Tables.Add(outtable.Copy());
			}

			if (saveAsXML.ShowDialog() == DialogResult.OK) ds.WriteXml(saveAsXML.FileName);				// save it
		}

		/// <summary>
		/// Same source handling as SaveAsXML_Clicked, but the DataSet is written through the
		/// business layer's WriteDataSetToCSV.
		/// </summary>
		public static void SaveAsCSV_Clicked(object sender, System.EventArgs e)
		{
			// get information about grid, save dialog box
			SaveFileDialog saveAsCSV = new SaveFileDialog();
			string columnoutput = string.Empty;
			DataTable outtable = new DataTable();

			saveAsCSV.DefaultExt = "csv";
			saveAsCSV.Filter = "CSV files|*.csv|All files|*.*";
			saveAsCSV.Title = "Save As Comma Seperated Values";

			// get the source
			MenuItem ClickedMenuItem = (MenuItem) sender;
			ContextMenu  ret_menu = (ContextMenu) ClickedMenuItem.Parent;
			
			DataSet ds = null;

			object source  = null;
			string sourceType = string.Empty;
			string SenderType = ret_menu.SourceControl.GetType().Name;

			switch(SenderType)
			{
				case "DataGrid":
				case "ScrollableDataGrid":
					
					DataGrid dg = (DataGrid) ret_menu.SourceControl;
					if (dg.DataSource == null) return;
					source  = dg.DataSource;
					sourceType = dg.DataSource.GetType().Name;
					break;

				case "DataGridView":
					DataGridView dgv = (DataGridView) ret_menu.SourceControl;
					if (dgv.DataSource == null) return;
					source  = dgv.DataSource;
					sourceType = dgv.DataSource.GetType().Name;
					
					break;

				default:
					MessageBox.Show("Unrecognized sender type: " + SenderType, "HI*TRACK Common Data Grid XML Export Event Handler"
					 , MessageBoxButtons.OK, MessageBoxIcon.Error);
					break;
			}


			if (sourceType == "System.Data.DataView" || sourceType == "DataView")
			{
				DataView dv = (DataView) source;
				outtable = dv.Table;
			}
			else if (sourceType.IndexOf("DataSet") > -1) {
				ds = (DataSet) source;
			}
			else if (sourceType.IndexOf("BindingSource") > -1) {
				BindingSource bs = (BindingSource) source;
				DataRowView rw = (DataRowView) bs.Current;
				outtable = rw.DataView.Table;
			}
			else
			{
				outtable = (DataTable) source;
			}

			if (ds == null)
			{		
				ds = new DataSet("HiTrack_4_Data_Set");
				ds.Tables.Add(outtable.Copy());
			}

			if (saveAsCSV.ShowDialog() == DialogResult.OK) HiTrack_4.BusinessLayer.Common.WriteDataSetToCSV(ref ds, saveAsCSV.FileName, "",true);				// save it
		}

		public static void HTDataGrid_DoubleClick(object sender, System.EventArgs e)
		{
			// this fixes an unhandled exception if they use your grid to select things, but then
			// double-click to hit their original "next" key.
			DataGrid thisGrid = (DataGrid) sender;
			// Reselecting is skipped when CurrentRowIndex is -1 or not below VisibleRowCount;
			// errors from UnSelect or Select are swallowed.
			if (thisGrid.CurrentRowIndex < thisGrid.VisibleRowCount &&
				thisGrid.CurrentRowIndex >= 0)
			{
				try
				{
					// Unselecting and then selecting the current row leaves it highlighted after
					// the double-click.
					thisGrid.UnSelect(thisGrid.CurrentRowIndex);
					thisGrid.Select(thisGrid.CurrentRowIndex); 
                }
				catch {}
			}
		}

		/// <summary>
		/// This code will copy the selected row from a grid as a tab delimited set
		/// that Excel will recognize from the Windows clipboard.  It goes through
		/// the process of first clearing the clipboard before the copy because not doing
		/// so can cause this method to fail.  If the first attempt fails, it is
		/// tried a second time.
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		public static void ContextCopyRow_Clicked(object sender, System.EventArgs e)
		{
			// set the source
			MenuItem ClickedMenuItem = (MenuItem) sender;
			ContextMenu  ret_menu = (ContextMenu) ClickedMenuItem.Parent;
			
			// The grid comes from the menu's SourceControl; a grid without a data source leaves cm
			// null and the user is told copying is not supported.
			string SenderType = ret_menu.SourceControl.GetType().Name;
			CurrencyManager cm = null;

			// figure out our source
			switch(SenderType)
			{
				case "DataGrid":
				case "ScrollableDataGrid":
					DataGrid dg = (DataGrid) ret_menu.SourceControl;
					if (dg.DataSource != null) 
					{
						cm = (CurrencyManager) dg.BindingContext[dg.DataSource];

					}
					break;

				case "DataGridView":
					DataGridView dgv = (DataGridView) ret_menu.SourceControl;
					if (dgv.DataSource != null) 
					{
						cm = (CurrencyManager) dgv.BindingContext[dgv.DataSource];
					}
					
					break;
				default:
					MessageBox.Show("Unrecognized sender type: " + SenderType, "HI*TRACK Common Data Grid Print Event Handler"
						, MessageBoxButtons.OK, MessageBoxIcon.Error);
					break;
			}

			// no datasource?
			if (cm == null)
			{
				MessageBox.Show("This grid does not support copying.\nPlease try 'Save as XML' instead.");
			}
			else if (cm.Count > 0)
			{
				string sb = "";
				// The current item is tested by full type name; any other item type leaves the
				// text empty, and the empty string is still put on the clipboard.
				if (cm.Current.GetType().ToString() == "System.Data.DataRowView")
				{
					DataRowView thisDataRowView = (DataRowView) cm.Current;
					DataRow thisDataRow = thisDataRowView.Row;
					sb = HiTrack_4.BusinessLayer.Common.GetPastableDataRow(ref thisDataRow, false);
				}
				else if (cm.Current.GetType().ToString() == "System.Data.DataRow")
				{	
					DataRow thisDataRow = (DataRow) cm.Current;
					sb = HiTrack_4.BusinessLayer.Common.GetPastableDataRow(ref thisDataRow, false);
				}
				
				string text = sb;

				try
				{
					// The true argument keeps the text on the clipboard after the application
					// exits.
					System.Windows.Forms.Clipboard.SetDataObject(string.Empty, true);
					System.Windows.Forms.Clipboard.SetDataObject(text, true);
				}
				catch (Exception)
				{
					try
					{
						// try again
						System.Windows.Forms.Clipboard.SetDataObject(string.Empty, true);
						System.Windows.Forms.Clipboard.SetDataObject(text, true);
					}
					catch (Exception wme)
					{
						MessageBox.Show(text + "could not be copied:\n" + wme.Message);
					}
				}

			}

		}
		#endregion

		#region XceedGrid Event Handlers
		/// <summary>
		/// Copies the selected row of the grid to the clipboard.
		/// </summary>
		public static void Xceed_CopyRow(object sender, System.Windows.Input.MouseButtonEventArgs e)
		{
			// set the source
			System.Windows.Controls.Label ClickedMenuItem = (System.Windows.Controls.Label) sender;
			// Each menu entry is a Label placed directly in the ContextMenu, so Parent is the menu
			// and PlacementTarget the grid it was opened on.
			System.Windows.Controls.ContextMenu ret_menu = (System.Windows.Controls.ContextMenu) ClickedMenuItem.Parent;
			Xceed.Wpf.DataGrid.DataGridControl SourceGrid = (Xceed.Wpf.DataGrid.DataGridControl) ret_menu.PlacementTarget;

			// SelectedItem is null when no row is selected, and the method then does nothing;
			// otherwise it must be a DataRowView.
			System.Data.DataRowView DataRow = (System.Data.DataRowView) SourceGrid.SelectedItem;

			if (DataRow == null) return;

			string sb = "";
			System.Data.DataRow dr = DataRow.Row;
			sb = HiTrack_4.BusinessLayer.Common.GetPastableDataRow(ref dr, false);

			string text = sb;

			try
			{
				System.Windows.Forms.Clipboard.SetDataObject(string.Empty, true);
				System.Windows.Forms.Clipboard.SetDataObject(text, true);
			}
			catch (Exception)
			{
				try
				{
					// try again
					System.Windows.Forms.Clipboard.SetDataObject(string.Empty, true);
					System.Windows.Forms.Clipboard.SetDataObject(text, true);
				}
				catch (Exception wme)
				{
					MessageBox.Show(text + "could not be copied:\n" + wme.Message);
				}
			}

		}

		/// <summary>
		/// Exports the whole grid through Xceed's ExportToCsv to the file picked in a save dialog;
		/// any failure in the dialog or the export shows an error box.
		/// </summary>
		public static void Xceed_SaveAsCSV(object sender, System.Windows.Input.MouseButtonEventArgs e)
		{
			// get information about grid, save dialog box
			System.Windows.Controls.Label ClickedMenuItem = (System.Windows.Controls.Label) sender;
			System.Windows.Controls.ContextMenu ret_menu = (System.Windows.Controls.ContextMenu) ClickedMenuItem.Parent;
			Xceed.Wpf.DataGrid.DataGridControl SourceGrid = (Xceed.Wpf.DataGrid.DataGridControl) ret_menu.PlacementTarget;

			SaveFileDialog saveAsCSV = new SaveFileDialog();
			string columnoutput = string.Empty;
			DataTable outtable = new DataTable();

			saveAsCSV.DefaultExt = "csv";
			saveAsCSV.Filter = "CSV files|*.csv|All files|*.*";
			saveAsCSV.Title = "Save As Comma Seperated Values";

			try
			{
				if (saveAsCSV.ShowDialog() == System.Windows.Forms.DialogResult.OK) SourceGrid.ExportToCsv(saveAsCSV.FileName);				// save it
			}
			catch (Exception exc)
			{
				MessageBox.Show("An error occurred when saving the file.\n\nDetails: " + exc.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
			}
	
		}

		/// <summary>
		/// Same as Xceed_SaveAsCSV but through ExportToExcel, with .xls as the default extension.
		/// </summary>
		public static void Xceed_SaveAsExcel(object sender, System.Windows.Input.MouseButtonEventArgs e)
		{
			// get information about grid, save dialog box
			System.Windows.Controls.Label ClickedMenuItem = (System.Windows.Controls.Label) sender;
			System.Windows.Controls.ContextMenu ret_menu = (System.Windows.Controls.ContextMenu) ClickedMenuItem.Parent;
			Xceed.Wpf.DataGrid.DataGridControl SourceGrid = (Xceed.Wpf.DataGrid.DataGridControl) ret_menu.PlacementTarget;

			SaveFileDialog saveAsCSV = new SaveFileDialog();
			string columnoutput = string.Empty;
			DataTable outtable = new DataTable();

			saveAsCSV.DefaultExt = "xls";
			saveAsCSV.Filter = "Excel files|*.xls|All files|*.*";
			saveAsCSV.Title = "Save As Excel file";


			try
			{
				if (saveAsCSV.ShowDialog() == System.Windows.Forms.DialogResult.OK) SourceGrid.ExportToExcel(saveAsCSV.FileName);				// save it
			}
			catch (Exception exc)
			{
				MessageBox.Show("An error occurred when saving the file.\n\nDetails: " + exc.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
			}
	
		}

		/// <summary>
		/// Writes the full DataTable behind the grid as XML, not just the visible or filtered rows.
		/// ItemsSource must be a DataGridCollectionView over a DataView; otherwise a cast throws
		/// and the error box appears.
		/// </summary>
		public static void Xceed_SaveAsXML(object sender, System.Windows.Input.MouseButtonEventArgs e)
		{
			// get information about grid, save dialog box
			System.Windows.Controls.Label ClickedMenuItem = (System.Windows.Controls.Label) sender;
			System.Windows.Controls.ContextMenu ret_menu = (System.Windows.Controls.ContextMenu) ClickedMenuItem.Parent;
			Xceed.Wpf.DataGrid.DataGridControl SourceGrid = (Xceed.Wpf.DataGrid.DataGridControl) ret_menu.PlacementTarget;

			SaveFileDialog saveAsCSV = new SaveFileDialog();
			string columnoutput = string.Empty;
			DataTable outtable = new DataTable();

			saveAsCSV.DefaultExt = "xml";
			saveAsCSV.Filter = "XML files|*.xml|All files|*.*";
			saveAsCSV.Title = "Save As XML";


			try
			{
				if (saveAsCSV.ShowDialog() == System.Windows.Forms.DialogResult.OK) 
				{
					Xceed.Wpf.DataGrid.DataGridCollectionView CollView = (Xceed.Wpf.DataGrid.DataGridCollectionView) SourceGrid.ItemsSource;
					// SourceCollection is the DataView the collection view was built on; its Table
					// holds every row regardless of the view's filter.
					System.Data.DataView CurrView = (System.Data.DataView) CollView.SourceCollection;

					CurrView.Table.WriteXml(saveAsCSV.FileName);				// save it
				}

			}
			catch (Exception exc)
			{
				MessageBox.Show("An error occurred when saving the file.\n\nDetails: " + exc.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
			}
	
		}

		/// <summary>
		/// Shows Xceed's print preview with a three-line page header, a fixed product line, the
		/// navigation title and today's short date, and a bold centered page-number footer. The
		/// grid comes either from a context-menu Label or from the sender being the grid itself.
		/// </summary>
		public static void Xceed_Print(object sender, System.Windows.Input.MouseButtonEventArgs e)
		{
			// two cases for sender, one is via the menu object and the other is via keystrokes
			Xceed.Wpf.DataGrid.DataGridControl SourceGrid = null;

			// Full type names are compared as strings, so a subclass of Label or DataGridControl
			// matches neither branch.
			if (sender.GetType().ToString() == "System.Windows.Controls.Label")
			{
				// ok;  via menu
				System.Windows.Controls.Label ClickedMenuItem = (System.Windows.Controls.Label) sender;
				System.Windows.Controls.ContextMenu ret_menu = (System.Windows.Controls.ContextMenu) ClickedMenuItem.Parent;
				SourceGrid = (Xceed.Wpf.DataGrid.DataGridControl) ret_menu.PlacementTarget;
			}

			if (sender.GetType().ToString() == "Xceed.Wpf.DataGrid.DataGridControl")
			{
				SourceGrid = (Xceed.Wpf.DataGrid.DataGridControl) sender;
			}

			System.Windows.DataTemplate pageHeaderTemplate;
			System.Windows.DataTemplate pageFooterTemplate;
			Xceed.Wpf.DataGrid.Views.PrintTableView PrintView = new Xceed.Wpf.DataGrid.Views.PrintTableView();

			// The title header is inserted inside a single-quoted XAML attribute, so it is
			// XML-escaped first.
			pageHeaderTemplate = (System.Windows.DataTemplate) System.Windows.Markup.XamlReader.Parse("<DataTemplate xmlns='http://schemas.microsoft.com/winfx/2006/xaml/presentation'  xmlns:x='http://schemas.microsoft.com/winfx/2006/xaml'><StackPanel><TextBlock FontSize='12' FontFamily='Arial' Text='HI*TRACK Version 4.6.4'></TextBlock><TextBlock FontSize='12' FontFamily='Arial' Text='"+ System.Security.SecurityElement.Escape(MainForm.htNav.TitleHeader) +"'></TextBlock><TextBlock FontSize='10' FontFamily='Arial' Text='Generated on: " + System.DateTime.Now.ToShortDateString() + "'></TextBlock></StackPanel></DataTemplate>");
			// ViewBinding CurrentPageNumber is updated by the print view for each page, so every
			// footer shows its own number.
			pageFooterTemplate = (System.Windows.DataTemplate) System.Windows.Markup.XamlReader.Parse("<DataTemplate xmlns='http://schemas.microsoft.com/winfx/2006/xaml/presentation'  xmlns:x='http://schemas.microsoft.com/winfx/2006/xaml' xmlns:xcdg='http://schemas.xceed.com/wpf/xaml/datagrid'><TextBlock Text='{xcdg:ViewBinding CurrentPageNumber}' HorizontalAlignment='Center' FontWeight='Bold' FontSize='9' /></DataTemplate>");

			PrintView.PageHeaders.Add(pageHeaderTemplate);
			PrintView.PageFooters.Add(pageFooterTemplate);
			SourceGrid.PrintView = PrintView;
			SourceGrid.ShowPrintPreviewWindow("HI*TRACK 4 Print Preview");
		}
		#endregion

		#region Other Methods
		/// <summary>
		/// Returns a cell value from a datarow as a string without having to worry if it's null.
		/// </summary>
		/// <param name="dr"></param>
		/// <param name="field"></param>
		/// <returns></returns>
		public static string NullValueString(ref DataRow dr, string field)
		{
			// Example: an int 42 gives "42", a string comes back as it is, and DBNull gives "".
			// The column name must exist, or IsNull throws.
			if (dr.IsNull(field) == false)
			{
				// there is a value; we need a string
				if (dr[field] is string)
				{
					// quick case
					return (string) dr[field];
				}
				else
				{
					// get another string representation of the value, which we need b/c
					// the return type needs to be a string.
					return dr[field].ToString();
				}
			}
			else
			{
				return "";
			}
		}
		
		/// <summary>
		/// Sets the height of the first rowcount rows of a DataGrid through reflection, since
		/// the DataGrid sizes its rows itself and offers no public way to change them.
		/// </summary>
		/// <param name="dg"></param>
		/// <param name="height"></param>
		/// <param name="rowcount"></param>
		public static void ChangeDataGridRowHeight(ref DataGrid dg, int height, int rowcount)
		{			
			// Grab the datagridrows
			System.Reflection.MethodInfo GetDataGridRows = dg.GetType().BaseType.GetMethod("get_DataGridRows"
				, System.Reflection.BindingFlags.IgnoreCase |
				System.Reflection.BindingFlags.Instance |
				System.Reflection.BindingFlags.Static |
				System.Reflection.BindingFlags.Public |
				System.Reflection.BindingFlags.NonPublic |
				System.Reflection.BindingFlags.FlattenHierarchy);
			
			// The base type is tried first so a DataGrid subclass reaches DataGrid's internal
			// getter; for a plain DataGrid the base lookup finds nothing and the grid's own type
			// is used.
			if (GetDataGridRows == null)
			{			
				//  Try this one
				GetDataGridRows = dg.GetType().GetMethod("get_DataGridRows"
					, System.Reflection.BindingFlags.IgnoreCase |
					System.Reflection.BindingFlags.Instance |
					System.Reflection.BindingFlags.Static |
					System.Reflection.BindingFlags.Public |
					System.Reflection.BindingFlags.NonPublic |
					System.Reflection.BindingFlags.FlattenHierarchy);
			}


			Array dgRowsArray = (Array) GetDataGridRows.Invoke(dg, null);
			System.Collections.ArrayList rows = new System.Collections.ArrayList();

			// Only entries whose type name ends in DataGridRelationshipRow are kept; rows of other
			// internal types are skipped.
			foreach(object o in dgRowsArray)
				if (o.ToString().EndsWith("DataGridRelationshipRow"))
					rows.Add(o);

			// rowcount must not exceed the number of rows collected; each row's Height is set
			// through reflection.
			for(int i = 0; i < rowcount; i++)
			{
				System.Reflection.PropertyInfo propInfo = rows[i].GetType().GetProperty("Height");
				propInfo.SetValue(rows[i], height, null);
			}
		}

		/// <summary>
		/// Reorders the table in place: a sorted copy of its rows is taken, the table is emptied,
		/// and the rows are imported back in ascending order of ColumnToSortOn. ImportRow keeps
		/// each row's RowState and original values, so pending changes survive, and the table
		/// object stays the same, so bindings to it remain. Rows already marked deleted are not in
		/// the Select result and are gone afterwards.
		/// </summary>
		public static void ResortDataTableIntoAlphabeticalOrder(ref DataTable SourceDataTable,
																string ColumnToSortOn)
		{
			DataTable AlphaTable = SourceDataTable.Copy();
			DataRow[] AlphaArray = AlphaTable.Select(string.Empty, ColumnToSortOn + " ASC");

			SourceDataTable.Rows.Clear();

			foreach(DataRow newrow in AlphaArray) SourceDataTable.ImportRow(newrow);

			return;
		}

		/// <summary>
		/// Returns Yes, No or Cancel as picked; the caller decides what saving means.
		/// </summary>
		public static DialogResult ValidationPrompt(string items_changed_desc)
		{
			return MessageBox.Show("You have made changes to " + items_changed_desc + " that have not been saved yet. Do you want to save these changes?\n\n\nYES: Save changes and proceed to the next screen.\n\nNO: Discard changes and proceed to the next screen.\n\nCANCEL: Stay on this screen.", "HI*TRACK Unsaved Changes", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question);
		}

		/// <summary>
		/// Returns true only for Yes.
		/// </summary>
		public static bool ValidationPromptWithoutCancel(string items_changed_desc)
		{
			return MessageBox.Show("You have made changes to " + items_changed_desc + " that have not been saved yet. Do you want to save these changes before proceeding?\n\n\nYES: Save changes and proceed.\n\nNO: Discard changes and proceed.", "HI*TRACK - Unsaved Changes", MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes;
		}

		/// <summary>
		/// Looks the id up in MainForm.Session.FacilityList by its "id" column and returns its
		/// party_name; no match or more than one match shows a message and returns an empty string.
		/// </summary>
		public static string GetFacilityNameFromID(Guid ID)
		{
			if (MainForm.Session == null) 
			{
				MessageBox.Show("Session has not been initialized.","HiTrack_4_Win_PL:Common.cs:CommonFunctions.GetFacilityNameFromID()");
			}

			// find the facility name from our list of accessible facilities
			DataRow[] fac = MainForm.Session.FacilityList.Select("id = '" + ID.ToString() + "'");

			if (fac.Length == 0)
			{
				MessageBox.Show("ID " + ID.ToString() + " does not match to a facility in the Session. A facility name will not be returned."
					,"HiTrack_4_Win_PL:Common.cs:CommonFunctions.GetFacilityNameFromID()");
				return string.Empty;
			}
			else if (fac.Length > 1)
			{
				MessageBox.Show("ID " + ID.ToString() + " matches more than one facility in the Session. A facility name will not be returned"
					,"HiTrack_4_Win_PL:Common.cs:CommonFunctions.GetFacilityNameFromID()");
				return string.Empty;
			}


			return fac[0]["party_name"].ToString();
		}		
		#endregion

		#region Connection Profiles Related Methods

		public static bool DoesConnectionStringPointToLocalDB(string ConnectionString)
		{
			bool isLocalConnection = false;
			int DataSourceLocation = -1;

			// Lower-casing lets the "data source" search ignore case; the server name then stays
			// lower-case for the comparisons and the DNS lookup.
			ConnectionString = ConnectionString.ToLower();
			DataSourceLocation = ConnectionString.IndexOf("data source");

			if (DataSourceLocation == -1) return false;		// invalid connection string

			// find portion of the string with the remote host name or IP address, note
			// that it could be a named instance or have an instance port number appended to it
			string serverName = ConnectionString.Substring(DataSourceLocation);
			// This finds the first '=' after "data source" and reads up to the first ';' after
			// that point. A data source given as the last item with no trailing ';' is read to
			// the end of the string.
			DataSourceLocation = serverName.IndexOf("=") + 1;
			int DataSourceEnd = serverName.IndexOf(";");
			if (DataSourceEnd == -1) DataSourceEnd = serverName.Length;
			serverName = serverName.Substring(DataSourceLocation, DataSourceEnd - DataSourceLocation);

			// strip off the named instance, if it's specified
			if (serverName.IndexOf("\\") != -1) serverName = serverName.Substring(0, serverName.IndexOf("\\"));

			// strip off the port, if it's specified
			if (serverName.IndexOf(",") != -1) serverName = serverName.Substring(0, serverName.IndexOf(","));

			// strip off the protocol, if it's specified
			if (serverName.IndexOf(":") != -1) serverName = serverName.Substring(0, serverName.IndexOf(":"));

			// check for obvious host name equivalence
			if (serverName.ToLower() == "localhost" ||
				serverName.ToLower() == "(local)" ||
				serverName.ToLower() == "127.0.0.1") isLocalConnection = true;

			// check for ip address / hostname equivalence
			if (!isLocalConnection)
			{
				try
				{
					System.Net.IPHostEntry localhost, serverhost;
					// Any exception from either DNS lookup reaches the catch below, which returns
					// false.
					localhost = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName());
					serverhost = System.Net.Dns.GetHostEntry(serverName);
			
					foreach (System.Net.IPAddress localip in localhost.AddressList)
					{
						foreach (System.Net.IPAddress serverip in serverhost.AddressList)
						{
							if (localip.ToString() == serverip.ToString())
							{
								isLocalConnection = true;
								// This break leaves only the inner loop; the outer loop keeps
								// running, but the result is already true.
								break;
							}
						}
					}
				}
				catch		// wasn't on the network
				{
					return false;
				}
			}

			return isLocalConnection;
		}

		/// <summary>
		/// How a file, folder or link is opened with the desktop's program for it. Mono's
		/// Process.Start tries to run a file itself ("Access denied") and no longer hands a link
		/// to the browser, so on Unix xdg-open is handed it.
		/// </summary>
		public static System.Diagnostics.ProcessStartInfo DesktopStartInfo(string path)
		{
			// On Unix the path is wrapped in double quotes as the single argument to xdg-open;
			// elsewhere the path itself is what gets started.
			if (Environment.OSVersion.Platform == PlatformID.Unix)
				return new System.Diagnostics.ProcessStartInfo("xdg-open", "\"" + path + "\"");
			return new System.Diagnostics.ProcessStartInfo(path);
		}

		public static System.Diagnostics.Process OpenOnDesktop(string path)
		{
			// Process.Start can return null when no new process is started, so callers must allow
			// for that.
			return System.Diagnostics.Process.Start(DesktopStartInfo(path));
		}

		/// <summary>
		/// This method does nothing if the path passed is invalid, partial or not found.
		/// It just opens paths, no guarantees on success!
		/// </summary>
		/// <param name="path"></param>
		public static void SafeBrowsePath(string path)
		{
			// Only paths longer than two characters with no '.' after the first character are
			// opened, so "C:\Reports" opens while "C:\report.pdf" or a link containing a dot is
			// ignored without notice. Errors from starting are shown to the user.
			if (path.Length > 2 && path.IndexOf(".") < 1)
			{
				try
				{
					OpenOnDesktop(path);
				}
				catch (Exception exc)
				{
					MessageBox.Show("Could not open path:" + Environment.NewLine + exc.Message);
				}
			}
		}

		/// <summary>
		/// Reads the profile file line by line, decrypting each line through the business layer's
		/// DecryptText, and returns the connection string of the first line starting with '*',
		/// passing back its friendly name as well. A read error shows a warning; no marked line or
		/// an error gives an empty string. The reader is closed in finally on every path.
		/// </summary>
		public static string GetSelectedConnectionString(string cpfilepath, ref string selectedfriendlyname)
		{

			string s;
			StreamReader sr = null;
			int index = 0;

			try
			{
				sr = new StreamReader(cpfilepath);

				s=HiTrack_4.BusinessLayer.Common.DecryptText(sr.ReadLine(), "");
				while (s!=null)
				{
					if (s.StartsWith("*"))	// it's the selected item
					{
						// Example: a decrypted line "*Main=[abc]" has '=' at index 5, giving
						// friendly name "Main" (characters 1 to 4) and connection string "abc",
						// one character dropped on each side of the value.
						index = s.IndexOf('=');

						// get the friendly name
						selectedfriendlyname = s.Substring(1, index - 1);
						
						// get the connection string
						return s.Substring(index + 2, s.Length - index - 3);
					}

					s = HiTrack_4.BusinessLayer.Common.DecryptText(sr.ReadLine(), "");
				}

			}
			catch (Exception ex)
			{
				MessageBox.Show("Exception while trying to read a profile: " + ex.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
			}
			finally
			{
				if (sr != null) sr.Close();
			}
	
			return "";
		}
		#endregion

		#region TimeStamp Guid Related Methods
		/// <summary>
		/// Creates a random GUID whose last 6 bytes are replaced with a timestamp:
		/// 2 bytes = low part of the number of days since 1/1/1900
		/// 4 bytes = time since local midnight, in units of 3.333333 milliseconds
		/// </summary>
		/// <returns></returns>
		public static Guid NewTimeStampGuid() 
		{
			byte[] baGUID = new byte[16];
			
			// get a random GUID as the starting point
			baGUID = System.Guid.NewGuid().ToByteArray() ;
			
			// start date pt for the day count
			DateTime dtSince = new DateTime(1900, 01, 01);
			// Local time is used, so both the day count and the time of day follow the local
			// clock.
			DateTime dtNow = System.DateTime.Now;       
			
			// Determine total ticks between then and now
			System.TimeSpan tsSince = new TimeSpan(dtNow.Ticks - dtSince.Ticks);
			// The time since local midnight is at most about 86,400,000 ms; divided by 3.333333
			// that stays near 25,920,003, which fits in four bytes.
			System.TimeSpan tsMidnight = new TimeSpan(dtNow.Ticks - (new DateTime(dtNow.Year, dtNow.Month, dtNow.Day).Ticks));
			// The day count keeps only its low two bytes when copied below, so counts above 65,535
			// wrap around.
			byte[] daysAsBytes = BitConverter.GetBytes(tsSince.Days);
			byte[] millsAsBytes = BitConverter.GetBytes((long) (tsMidnight.TotalMilliseconds / 3.333333));
			
			// On a little-endian machine, reversing the BitConverter bytes puts the most
			// significant byte first, so the last bytes of each array are the low-order ones
			// copied below.
			Array.Reverse(millsAsBytes);
			Array.Reverse(daysAsBytes);
			
			// replace last 6 bytes of GUID with our days and milliseconds
			Array.Copy(daysAsBytes, daysAsBytes.Length-2, baGUID, baGUID.Length-6, 2);
			// The days land in bytes 10 and 11 and the time units in bytes 12 to 15, both most
			// significant first; bytes 0 to 9 keep their random values. Example: 45,000 days is
			// 0xAFC8, stored as AF then C8.
			Array.Copy(millsAsBytes, millsAsBytes.Length-4, baGUID, baGUID.Length-4, 4);
			
			// return generated GUID
			return new Guid(baGUID);
			
		}
		 
		/// <summary>
		/// Decodes the date from a timestamp GUID created by NewTimeStampGuid.
		/// </summary>
		/// <param name="guid"></param>
		/// <returns></returns>
		public static DateTime GetDateFromTimeStampGuid(Guid guid)
		{
			// start date pt for the day count
			DateTime dtSince = new DateTime(1900, 01, 01);

			// get individual copy of bytes relative to GUID, reverse them as well
			// since the methods above reversed them first
			byte[] baguidDays = new byte[4] ;
			byte[] baguidMilliseconds = new byte[4] ;
			byte[] baguidAnything  = guid.ToByteArray();
			
			// The two day bytes go into the upper half of a four-byte array, so after reversal
			// they form the low 16 bits of a little-endian int; bytes AF C8 give 45,000.
			Array.Copy(baguidAnything, baguidAnything.Length - 6 , baguidDays, 2, 2);
			Array.Copy(baguidAnything,  baguidAnything.Length - 4 , baguidMilliseconds, 0, 4);
			
			Array.Reverse(baguidDays);
			Array.Reverse(baguidMilliseconds);
			
			 // convert ToInt32
			int iDays = BitConverter.ToInt32(baguidDays, 0); 
			// The time count is multiplied back by 3.333333 below; the truncation made when
			// encoding means the decoded time can be up to about 3.3 ms earlier than the original.
			int iMilliseconds = BitConverter.ToInt32(baguidMilliseconds, 0); 

			// calc out the correct date
			DateTime dtRestored = dtSince.AddDays(iDays);
			// The decoded value carries no time zone and reads as the local clock time
			// NewTimeStampGuid used; a GUID not made by NewTimeStampGuid still decodes, to an
			// arbitrary date.
			dtRestored = dtRestored.AddMilliseconds(iMilliseconds * 3.333333);

			return dtRestored;
		}
		#endregion
	}
}
