/*
 * Draws a grid text cell with an image at its left edge, chosen per row by a caller-supplied
 * delegate, then has the base column draw the text in the remaining width.
 */
using System.Drawing;
using System.Windows.Forms;

namespace HiTrack_4_MergeCompanion.Common {
	public class DataGridIconTextColumn : DataGridTextBoxColumn {
		private ImageList _icons;
		private delegateGetIconIndexForRow _getIconIndex;

		public DataGridIconTextColumn( ImageList Icons, delegateGetIconIndexForRow getIconIndex) : base() {
			_icons = Icons;
			_getIconIndex = getIconIndex;
		}

		protected override void Paint( Graphics g, Rectangle bounds, CurrencyManager source, int rowNum, Brush backBrush, Brush foreBrush, bool alignToRight) {
            try {
                int index;
                Rectangle ri;

                // The delegate turns the row number into an index into the image list.
                index = _getIconIndex(rowNum);
                Image ig = _icons.Images[index];

                //Draw the icon, as a mini-rectangle next to the text
                ri = new Rectangle(bounds.X, bounds.Y, ig.Size.Width, bounds.Height);
                g.FillRectangle(backBrush, ri);
                g.DrawImage(ig, ri);

                //Now draw the text next to the icon mini-rectangle
                bounds.X = bounds.X + ri.Width;
                // A 100-wide cell with a 16-wide image leaves 84 for text, starting 16 to the
                // right.
                bounds.Width = bounds.Width - ri.Width;
                base.Paint(g, bounds, source, rowNum, backBrush, foreBrush, alignToRight);
            } catch {
                // Any failure, such as a bad index, is swallowed and stops painting for that row.
                ;
            }
		}
	}
}
