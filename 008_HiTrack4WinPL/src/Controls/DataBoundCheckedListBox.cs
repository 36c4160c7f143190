using System;
using System.Collections;
using System.Data;
using System.Windows.Forms;

namespace HiTrack_4_Win_PL.Controls
{
	/// <summary>
	/// A checked list box filled from a DataTable. The control works on its own copy of the table
	/// given as DataSource: DisplayMember is shown, ValueMember (a Guid) is returned by the
	/// Values/CheckedValues lists, and with Internal checking logic the BooleanMember column sets
	/// and receives the check marks. DataSourceChanged tells the owner the copy has been replaced.
	/// </summary>
	public class DataBoundCheckedListBox : CheckedListBox
	{
		/// <summary>
		/// External: the caller sets the check marks after binding. Internal: BooleanMember does.
		/// </summary>
		public enum CheckingLogic { External, Internal }

		public delegate void DataSourceChangedDelegate();
		public new event DataSourceChangedDelegate DataSourceChanged;

		public delegate void ItemHoverDescriptionDelegate(string Description);
		public event ItemHoverDescriptionDelegate ItemHoverDescription;

		private DataTable table;
		private ArrayList rows = new ArrayList();
		private string booleanMember = string.Empty;
		private string valueForItemHoverDescription = string.Empty;
		private int lastHoverIndex = -1;

		public DataBoundCheckedListBox()
		{
			this.MouseMove += new MouseEventHandler(DataBoundCheckedListBox_MouseMove);
		}

		public new DataTable DataSource
		{
			get { return table; }
			set
			{
				table = (value == null) ? null : value.Copy();
				if (table != null && DataSourceChanged != null)
					DataSourceChanged();
			}
		}

		/// <summary>
		/// Column holding each row's checked state (bool, "Y"/"N" or 1/0).
		/// </summary>
		public string BooleanMember
		{
			get { return booleanMember; }
			set { booleanMember = value; }
		}

		/// <summary>
		/// Column whose text is raised through ItemHoverDescription for the item under the mouse.
		/// </summary>
		public string ValueForItemHoverDescription
		{
			get { return valueForItemHoverDescription; }
			set { valueForItemHoverDescription = value; }
		}

		/// <summary>
		/// Fills the list from DataSource; deleted rows are left out.
		/// </summary>
		public void BindData(CheckingLogic logic)
		{
			this.BeginUpdate();
			this.Items.Clear();
			rows.Clear();
			if (table != null)
			{
				foreach (DataRowView row in new DataView(table))
				{
					rows.Add(row);
					int index = this.Items.Add(this.GetItemText(row));
					if (logic == CheckingLogic.Internal && booleanMember != string.Empty)
						this.SetItemChecked(index, IsTrue(row[booleanMember]));
				}
			}
			this.EndUpdate();
		}

		private static bool IsTrue(object value)
		{
			if (value == null || value == DBNull.Value) return false;
			if (value is bool) return (bool)value;
			string text = value.ToString().Trim().ToUpper();
			return text == "Y" || text == "1" || text == "TRUE";
		}

		private DataRowView RowAt(int index)
		{
			return (DataRowView)rows[index];
		}

		private static Guid ToGuid(object value)
		{
			if (value is Guid) return (Guid)value;
			if (value == null || value == DBNull.Value) return Guid.Empty;
			return new Guid(value.ToString());
		}

		private Guid[] ValuesWhere(int state)
		{
			ArrayList list = new ArrayList();
			for (int i = 0; i < this.Items.Count; i++)
			{
				if (state < 0 || this.GetItemChecked(i) == (state == 1))
					list.Add(ToGuid(RowAt(i)[this.ValueMember]));
			}
			return (Guid[])list.ToArray(typeof(Guid));
		}

		private string[] TextsWhere(int state)
		{
			ArrayList list = new ArrayList();
			for (int i = 0; i < this.Items.Count; i++)
			{
				if (state < 0 || this.GetItemChecked(i) == (state == 1))
					list.Add(this.GetItemText(this.Items[i]));
			}
			return (string[])list.ToArray(typeof(string));
		}

		/// <summary>Value of every item, in list order.</summary>
		public Guid[] Values { get { return ValuesWhere(-1); } }
		public Guid[] CheckedValues { get { return ValuesWhere(1); } }
		public Guid[] UnCheckedValues { get { return ValuesWhere(0); } }

		/// <summary>Display text of every item, in list order.</summary>
		public string[] TextContents { get { return TextsWhere(-1); } }
		public string[] CheckedTextContents { get { return TextsWhere(1); } }
		public string CheckedTextContentsCSV { get { return string.Join(", ", CheckedTextContents); } }

		/// <summary>
		/// Index of the item whose value (or, failing that, display text) equals value; -1 if none.
		/// </summary>
		public int IndexOfValue(object value)
		{
			string text = Convert.ToString(value);
			for (int i = 0; i < this.Items.Count; i++)
			{
				if (Convert.ToString(RowAt(i)[this.ValueMember]) == text || this.GetItemText(this.Items[i]) == text)
					return i;
			}
			return -1;
		}

		public bool IsValueSelected(Guid value)
		{
			return Array.IndexOf(CheckedValues, value) >= 0;
		}

		/// <summary>
		/// "column in ('id1','id2')" for the checked values; no value checked matches nothing.
		/// </summary>
		public string GenerateWhereClause(string column)
		{
			Guid[] values = CheckedValues;
			if (values.Length == 0)
				return column + " in (NULL)";
			string[] quoted = new string[values.Length];
			for (int i = 0; i < values.Length; i++)
				quoted[i] = "'" + values[i].ToString() + "'";
			return column + " in (" + string.Join(",", quoted) + ")";
		}

		/// <summary>
		/// Writes the check marks into BooleanMember and returns a copy of the table: the caller's
		/// data set clears and refills what it holds, and the box's own rows must stay in place.
		/// </summary>
		public DataTable RefreshDataSetWithChanges()
		{
			if (table != null && booleanMember != string.Empty)
			{
				bool isBool = table.Columns[booleanMember].DataType == typeof(bool);
				for (int i = 0; i < this.Items.Count; i++)
				{
					bool check = this.GetItemChecked(i);
					RowAt(i)[booleanMember] = isBool ? (object)check : (check ? "Y" : "N");
				}
			}
			return table == null ? null : table.Copy();
		}

		private void DataBoundCheckedListBox_MouseMove(object sender, MouseEventArgs e)
		{
			if (ItemHoverDescription == null || valueForItemHoverDescription == string.Empty)
				return;
			int index = this.IndexFromPoint(e.X, e.Y);
			if (index == lastHoverIndex)
				return;
			lastHoverIndex = index;
			if (index >= 0 && index < this.Items.Count)
				ItemHoverDescription(Convert.ToString(RowAt(index)[valueForItemHoverDescription]));
			else
				ItemHoverDescription(string.Empty);
		}
	}
}
