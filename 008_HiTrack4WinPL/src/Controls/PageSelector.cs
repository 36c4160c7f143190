/*
 * Page chooser with first, previous, next and last buttons around a "Page n of m" label. Every
 * assignment to Value clamps the page, refreshes the label and buttons through ShowPage, and
 * raises eValueChanged; the buttons do nothing but assign Value. MinimumPage and MaximumPage only
 * refresh the display and leave Value as it is.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace HiTrack_4_Win_PL.Controls
{
	/// <summary>
	/// Page chooser for print previews: first, previous, "Page n of m", next and last. Every
	/// change of Value, by the buttons or by code, raises eValueChanged with the new page.
	/// </summary>
	public class PageSelector : UserControl
	{
		public delegate void ValueChanged(int NewValue);
		public event ValueChanged eValueChanged;

		private Button btnFirst;
		private Button btnPrevious;
		private Label lblPage;
		private Button btnNext;
		private Button btnLast;
		/// <summary>
		/// All three start at 0, so until the bounds are set the label reads "Page 0 of 0" and
		/// every button is disabled.
		/// </summary>
		private int minimumPage;
		private int maximumPage;
		private int pageValue;

		public PageSelector()
		{
			InitializeComponent();
		}

		private Button NewButton(string text, int x, EventHandler click)
		{
			Button button = new Button();
			button.Text = text;
			button.Location = new Point(x, 0);
			button.Size = new Size(30, 24);
			button.Click += click;
			this.Controls.Add(button);
			return button;
		}

		private void InitializeComponent()
		{
			this.SuspendLayout();
			this.btnFirst = NewButton("|<", 0, new EventHandler(btnFirst_Click));
			this.btnPrevious = NewButton("<", 32, new EventHandler(btnPrevious_Click));
			this.lblPage = new Label();
			this.lblPage.Location = new Point(64, 0);
			this.lblPage.Size = new Size(100, 24);
			this.lblPage.TextAlign = ContentAlignment.MiddleCenter;
			this.Controls.Add(this.lblPage);
			this.btnNext = NewButton(">", 166, new EventHandler(btnNext_Click));
			this.btnLast = NewButton(">|", 198, new EventHandler(btnLast_Click));
			this.Name = "PageSelector";
			this.Size = new Size(228, 26);
			this.ResumeLayout(false);
			ShowPage();
		}

		public int MinimumPage
		{
			get { return minimumPage; }
			set { minimumPage = value; ShowPage(); }
		}

		public int MaximumPage
		{
			get { return maximumPage; }
			set { maximumPage = value; ShowPage(); }
		}

		/// <summary>The shown page, kept within MinimumPage..MaximumPage.</summary>
		public int Value
		{
			get { return pageValue; }
			set
			{
				// The upper bound is applied first and the lower second, so the minimum wins if
				// the bounds cross. With 1..5, setting 7 gives 5 and setting 0 gives 1.
				if (value > maximumPage) value = maximumPage;
				if (value < minimumPage) value = minimumPage;
				pageValue = value;
				ShowPage();
				// Raised even when the clamped value equals the old one, for example when Last is
				// pressed on the last page by code.
				if (eValueChanged != null)
					eValueChanged(pageValue);
			}
		}

		private void ShowPage()
		{
			lblPage.Text = "Page " + pageValue + " of " + maximumPage;
			btnFirst.Enabled = btnPrevious.Enabled = pageValue > minimumPage;
			btnNext.Enabled = btnLast.Enabled = pageValue < maximumPage;
		}

		private void btnFirst_Click(object sender, EventArgs e) { this.Value = minimumPage; }
		private void btnPrevious_Click(object sender, EventArgs e) { this.Value = pageValue - 1; }
		private void btnNext_Click(object sender, EventArgs e) { this.Value = pageValue + 1; }
		private void btnLast_Click(object sender, EventArgs e) { this.Value = maximumPage; }
	}
}
