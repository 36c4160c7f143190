// A stand-in for the DataGridViewAutoFilter library: a column header cell that filters the grid's
// BindingSource to one value of its column, chosen from a menu of the column's values.
using System;
using System.Collections.Generic;
using System.Windows.Forms;

namespace DataGridViewAutoFilter
{
	/// <summary>
	/// Header cell with a value filter. Clicking the header opens a menu of "(All)" and the column's
	/// distinct values; choosing a value sets the BindingSource filter to rows holding it. Filters
	/// of several columns combine with AND.
	/// </summary>
	public class DataGridViewAutoFilterColumnHeaderCell : DataGridViewColumnHeaderCell
	{
		private string filterValue;

		public DataGridViewAutoFilterColumnHeaderCell(DataGridViewColumnHeaderCell oldHeaderCell)
		{
			this.ContextMenuStrip = oldHeaderCell.ContextMenuStrip;
			this.ErrorText = oldHeaderCell.ErrorText;
			this.Tag = oldHeaderCell.Tag;
			this.ToolTipText = oldHeaderCell.ToolTipText;
			this.Value = oldHeaderCell.Value;
			this.ValueType = oldHeaderCell.ValueType;
			if (oldHeaderCell.HasStyle)
				this.Style = oldHeaderCell.Style;
		}

		public DataGridViewAutoFilterColumnHeaderCell()
		{
		}

		/// <summary>Clears every column filter of the grid's BindingSource.</summary>
		public static void RemoveFilter(ref DataGridView dataGridView)
		{
			BindingSource source = dataGridView.DataSource as BindingSource;
			if (source == null)
				return;
			foreach (DataGridViewColumn column in dataGridView.Columns)
			{
				DataGridViewAutoFilterColumnHeaderCell cell = column.HeaderCell as DataGridViewAutoFilterColumnHeaderCell;
				if (cell != null)
					cell.filterValue = null;
			}
			source.RemoveFilter();
		}

		protected override void OnMouseDown(DataGridViewCellMouseEventArgs e)
		{
			base.OnMouseDown(e);
			if (e.Button != MouseButtons.Left || this.DataGridView == null || this.OwningColumn == null)
				return;
			BindingSource source = this.DataGridView.DataSource as BindingSource;
			if (source == null || string.IsNullOrEmpty(this.OwningColumn.DataPropertyName))
				return;

			ContextMenuStrip menu = new ContextMenuStrip();
			menu.Items.Add("(All)").Tag = null;
			foreach (string value in DistinctValues(source, this.OwningColumn.DataPropertyName))
				menu.Items.Add(value).Tag = value;
			menu.ItemClicked += delegate(object sender, ToolStripItemClickedEventArgs args)
			{
				filterValue = (string)args.ClickedItem.Tag;
				ApplyFilters(this.DataGridView, source);
			};
			System.Drawing.Rectangle bounds = this.DataGridView.GetCellDisplayRectangle(this.ColumnIndex, -1, true);
			menu.Show(this.DataGridView, bounds.Left, bounds.Bottom);
		}

		private static List<string> DistinctValues(BindingSource source, string property)
		{
			// The values come from the whole list, not only the rows the current filter shows.
			System.Data.DataView view = source.List as System.Data.DataView;
			List<string> values = new List<string>();
			if (view == null || !view.Table.Columns.Contains(property))
				return values;
			foreach (System.Data.DataRow row in view.Table.Rows)
			{
				if (row.RowState == System.Data.DataRowState.Deleted)
					continue;
				string value = Convert.ToString(row[property]);
				if (!values.Contains(value))
					values.Add(value);
			}
			values.Sort();
			return values;
		}

		private static void ApplyFilters(DataGridView grid, BindingSource source)
		{
			List<string> parts = new List<string>();
			foreach (DataGridViewColumn column in grid.Columns)
			{
				DataGridViewAutoFilterColumnHeaderCell cell = column.HeaderCell as DataGridViewAutoFilterColumnHeaderCell;
				if (cell == null || cell.filterValue == null)
					continue;
				string name = "[" + column.DataPropertyName.Replace("]", "\\]") + "]";
				parts.Add(cell.filterValue.Length == 0
					? "(" + name + " IS NULL OR Convert(" + name + ", 'System.String') = '')"
					: "Convert(" + name + ", 'System.String') = '" + cell.filterValue.Replace("'", "''") + "'");
			}
			if (parts.Count == 0)
				source.RemoveFilter();
			else
				source.Filter = string.Join(" AND ", parts.ToArray());
		}
	}

	/// <summary>Holder the owning form keeps for its column filters.</summary>
	public class DataGridColumnFilters
	{
	}
}
