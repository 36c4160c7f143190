/*
 * Keeps snapshots of grid and checked list box data so they can be stored and compared, plus a set
 * of flags for control kinds to skip. A grid snapshot holds a DataTable, a Hashtable of column
 * widths keyed by column mapping or data property name, and a sort string. Its constructors fill
 * these from a DataGridTableStyle, from a DataGridView, or with no widths at all. Table and width
 * comparison is handed to Comparer, and IsEqualComplete checks data and sort before calling
 * IsEqualBasic.
 */
using System;
using System.Data;
using System.Collections;
using System.Windows.Forms;
namespace HiTrack_4_Win_PL.Common
{
	#region DataGridStorageElement
	[Serializable()]
	//holds the dataview and grid properties for saving and loading between forms or dataloads
	public class DataGridStorageElement
	{
		private DataTable	m_datasource = null;
		private Hashtable	column_widths = null;
		private string		m_Sort = null;

		/// <summary>
		/// A null source becomes an empty DataTable, so Source is never null after this
		/// constructor; style must not be null because its column styles are read.
		/// </summary>
		public DataGridStorageElement(DataTable source, DataGridTableStyle style, string Sort)
		{
			if (source == null)
				m_datasource = new DataTable();
			else
				m_datasource = source;

			StoreWidthsForColumns(style);
			m_Sort = Sort;
		}

		public DataGridStorageElement(DataTable source, string Sort)
		{
			m_datasource = source;
			column_widths = new Hashtable();
			m_Sort = Sort;
		}

		/// <summary>
		/// Widths are keyed by DataPropertyName, so two columns sharing one make Hashtable.Add
		/// throw. Only the sorted column's name is kept, not its direction, and an unsorted grid
		/// gives an empty sort string.
		/// </summary>
		public DataGridStorageElement(DataTable source, DataGridView grid)
		{
			m_datasource = source;
			column_widths = new Hashtable();
			foreach(DataGridViewColumn c in grid.Columns)
			{
				column_widths.Add(c.DataPropertyName,c.Width);
			}
			if(grid.SortedColumn != null)
			{
				m_Sort = grid.SortedColumn.DataPropertyName;
			}else
				m_Sort = "";
		}
		public DataTable Source { get { return m_datasource; } }

		public String Sort { get { return m_Sort; } set { m_Sort = value; } }

		private void StoreWidthsForColumns(DataGridTableStyle style)
		{
			column_widths = new Hashtable();
			foreach (DataGridColumnStyle c in style.GridColumnStyles)
			{
				column_widths.Add(c.MappingName,c.Width);
			}
		}

		public Hashtable ColumnWidths { get { return column_widths; } }

		/// <summary>
		/// A null element counts as equal only when this snapshot has no table or no rows.
		/// Otherwise the tables and sort must match, and only then are widths checked through
		/// IsEqualBasic.
		/// </summary>
		public bool IsEqualComplete(DataGridStorageElement element)
		{
			if((m_datasource == null || m_datasource.Rows.Count == 0) && element == null)
				return true;
			else if (element == null)
				return false;
			bool RetVal = Comparer.AreTablesEqual(element.Source,m_datasource) && element.m_Sort == m_Sort;
			if(RetVal)
			{
				RetVal = IsEqualBasic(element);
			}
			return RetVal;
		}

		/// <summary>
		/// Compares only column widths and sort, not table contents; a null element is never equal.
		/// </summary>
		public bool IsEqualBasic(DataGridStorageElement element)
		{
			if (element == null)
				return false;
			bool RetVal = Comparer.AreColumnWidthsEqual(element.ColumnWidths,column_widths) && element.m_Sort == m_Sort;
			return RetVal;
		}
	}
	
	#endregion
	#region DBCheckedListBoxStorageElement
	[Serializable()]
	public class DBCheckedListBoxStorageElement
	{
		private DataTable	m_datasource = null;

		public DBCheckedListBoxStorageElement(DataTable source)
		{
			m_datasource = Converter.GetDataTableFromDataSource(source);
		}
		public DataTable Source { get { return m_datasource; } }

		/// <summary>
		/// Compares only the tables; element must not be null, because its Source is read directly.
		/// </summary>
		public bool IsEqual(DBCheckedListBoxStorageElement element)
		{
			bool RetVal = Comparer.AreTablesEqual(element.Source,m_datasource);
			return RetVal;
		}
	}
	#endregion

	#region IgnoreControlTypeRequest

	public class IgnoreControlTypeRequest
	{
		private bool m_ignoreDataGrid;
		private bool m_ignoreTabControl;
		private bool m_ignoreCheckboxes;
		private bool m_ignoreDropDowns;
		private bool m_ignoreRadioButtons;
		private bool m_ignoreTextBoxes;

		/// <summary>
		/// All flags start false, so by default no control kind is ignored.
		/// </summary>
		public IgnoreControlTypeRequest()
		{
			m_ignoreDataGrid = false;
			m_ignoreTabControl = false;
			m_ignoreCheckboxes = false;
			m_ignoreDropDowns = false;
			m_ignoreRadioButtons = false;
			m_ignoreTextBoxes = false;
		}

		public IgnoreControlTypeRequest(bool IgnoreDataGrids,bool IgnoreTabControls,bool IgnoreCheckboxes,bool IgnoreDropDowns,bool IgnoreRadioButtons,bool IgnoreTextBoxes)
		{
			m_ignoreDataGrid = IgnoreDataGrids;
			m_ignoreTabControl = IgnoreTabControls;
			m_ignoreCheckboxes = IgnoreCheckboxes;
			m_ignoreDropDowns = IgnoreDropDowns;
			m_ignoreRadioButtons = IgnoreRadioButtons;
			m_ignoreTextBoxes = IgnoreTextBoxes;
		}

		public bool IgnoreDataGrid	{ get { return m_ignoreDataGrid; } set {m_ignoreDataGrid = value;}}
		public bool IgnoreTabControl	{ get { return m_ignoreTabControl; } set {m_ignoreTabControl = value;}}
		public bool IgnoreCheckboxes	{ get { return m_ignoreCheckboxes; } set {m_ignoreCheckboxes = value;}}
		public bool IgnoreDropDowns		{ get { return m_ignoreDropDowns; } set {m_ignoreDropDowns = value;}}
		public bool IgnoreRadioButtons	{ get { return m_ignoreRadioButtons; } set {m_ignoreRadioButtons = value;}}
		public bool IgnoreTextBoxes		{ get { return m_ignoreTextBoxes; } set {m_ignoreTextBoxes = value;}}
	}
	#endregion
}
