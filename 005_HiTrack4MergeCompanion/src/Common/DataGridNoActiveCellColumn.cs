/*
 * A DataGrid text column that never opens a cell editor: when the grid would edit one of its
 * cells, it selects that row instead.
 */
using System.Drawing;

using System.Windows.Forms;


namespace HiTrack_4_MergeCompanion.Common

{
	public class DataGridNoActiveCellColumn: System.Windows.Forms.DataGridTextBoxColumn 

	{

        #region Overridden Functions

        protected override void Edit(CurrencyManager source, int rowNum, System.Drawing.Rectangle bounds, bool readOnly, string instantText, bool cellIsVisible)

		{

			// Only the row directly above is unselected, so any other selected rows stay selected.
			if (rowNum > 0)

				this.DataGridTableStyle.DataGrid.UnSelect(rowNum-1);



			this.DataGridTableStyle.DataGrid.Select(rowNum);

		}

		#endregion

	}

}
