/*
 * Pages a condition's filter element list through five fixed ReportElement rows. setup picks the
 * working condition, ShowPage loads the rows for m_Page, and SaveElements writes them back before
 * a page change or OK. Close hands the result to the hosting launcher.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using HiTrack_4_Reports.Reports;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Forms;

namespace HiTrack_4_Win_PL.Controls.ReportCondition
{
	/// <summary>
	/// Edits one advanced selection criterion of a report launcher: a name and its filter elements,
	/// five ReportElement rows per page. OK hands the condition to the launcher's
	/// refreshAdvCriteria (the criteria grid); Cancel hands back the condition as it was.
	/// Either way the launcher's main criteria panel is shown again.
	/// </summary>
	public class ReportExtraCondition : UserControl
	{
		private const int ELEMENTS_PER_PAGE = 5;

		private Label lblTitle;
		private Label lblName;
		private TextBox tbName;
		private ReportElement[] elements;
		private Button btnPrevious;
		private Label lblPageNumber;
		private Button btnNext;
		private Button btnOK;
		private Button btnCancel;

		private string m_Mode = "new";
		/// <summary>
		/// The condition passed to setup, which Cancel returns; null when starting new.
		/// </summary>
		private FilterCondition m_Original;
		private FilterCondition m_Condition;
		private int m_Page;

		public ReportExtraCondition()
		{
			InitializeComponent();
			CommonFunctions.ApplyButtonTemplate(ref btnOK);
			CommonFunctions.ApplyButtonTemplate(ref btnCancel);
		}

		private void InitializeComponent()
		{
			this.SuspendLayout();
			this.lblTitle = new Label();
			this.lblTitle.Font = new Font("Arial", 10F, FontStyle.Bold);
			this.lblTitle.Location = new Point(8, 8);
			this.lblTitle.Size = new Size(400, 20);
			this.lblTitle.Text = "Advanced Selection Criteria";
			this.Controls.Add(this.lblTitle);

			this.lblName = new Label();
			this.lblName.Font = new Font("Arial", 10F);
			this.lblName.Location = new Point(8, 40);
			this.lblName.Size = new Size(60, 20);
			this.lblName.Text = "Name:";
			this.Controls.Add(this.lblName);

			this.tbName = new TextBox();
			this.tbName.Font = new Font("Arial", 10F);
			this.tbName.Location = new Point(72, 38);
			this.tbName.Name = "tbName";
			this.tbName.Size = new Size(300, 22);
			this.Controls.Add(this.tbName);

			this.elements = new ReportElement[ELEMENTS_PER_PAGE];
			for (int i = 0; i < ELEMENTS_PER_PAGE; i++)
			{
				this.elements[i] = new ReportElement();
				this.elements[i].Name = "ReportElement" + (i + 1);
				this.elements[i].Location = new Point(8, 72 + i * 60);
				this.elements[i].Size = new Size(600, 56);
				this.Controls.Add(this.elements[i]);
			}

			int y = 72 + ELEMENTS_PER_PAGE * 60 + 8;
			this.btnPrevious = new Button();
			this.btnPrevious.Location = new Point(8, y);
			this.btnPrevious.Size = new Size(80, 24);
			this.btnPrevious.Text = "Previous";
			this.btnPrevious.Click += new EventHandler(btnPrevious_Click);
			this.Controls.Add(this.btnPrevious);

			this.lblPageNumber = new Label();
			this.lblPageNumber.Location = new Point(96, y);
			this.lblPageNumber.Size = new Size(60, 24);
			this.lblPageNumber.TextAlign = ContentAlignment.MiddleCenter;
			this.Controls.Add(this.lblPageNumber);

			this.btnNext = new Button();
			this.btnNext.Location = new Point(164, y);
			this.btnNext.Size = new Size(80, 24);
			this.btnNext.Text = "Next";
			this.btnNext.Click += new EventHandler(btnNext_Click);
			this.Controls.Add(this.btnNext);

			this.btnOK = new Button();
			this.btnOK.Location = new Point(480, y);
			this.btnOK.Text = "OK";
			this.btnOK.Click += new EventHandler(btnOK_Click);
			this.Controls.Add(this.btnOK);

			this.btnCancel = new Button();
			this.btnCancel.Location = new Point(576, y);
			this.btnCancel.Text = "Cancel";
			this.btnCancel.Click += new EventHandler(btnCancel_Click);
			this.Controls.Add(this.btnCancel);

			this.Name = "ReportExtraCondition";
			this.Size = new Size(672, 592);
			this.ResumeLayout(false);
		}

		/// <summary>
		/// Gives every element row the report's filterable fields.
		/// </summary>
		public void initializeVariables(ref HiTrack_4_Reports.IReport MyReportObj)
		{
			foreach (ReportElement element in elements)
				element.initializeVariables(ref MyReportObj);
		}

		/// <summary>
		/// Opens the editor: mode "new" starts an empty condition, "edit" a copy of condition.
		/// </summary>
		public void setup(string mode, FilterCondition condition)
		{
			m_Mode = mode;
			m_Original = condition;
			if (condition == null)
			{
				m_Condition = new FilterCondition();
				m_Condition.Name = "Condition";
			}
			else
				m_Condition = condition.Copy();
			tbName.Text = m_Condition.Name;
			m_Page = 0;
			ShowPage();
		}

		private void ShowPage()
		{
			// Pads the list with nulls to the end of the current page, so each row has a slot. For
			// example, 3 elements on page 0 pad to 5, and Next to page 1 pads to 10.
			while (m_Condition.arrFilterElements.Count < (m_Page + 1) * ELEMENTS_PER_PAGE)
				m_Condition.arrFilterElements.Add(null);
			for (int i = 0; i < ELEMENTS_PER_PAGE; i++)
			{
				// A padded slot gives the row a null element.
				elements[i].Clear();
				elements[i].Element = (FilterElement)m_Condition.arrFilterElements[m_Page * ELEMENTS_PER_PAGE + i];
				elements[i].update();
			}
			lblPageNumber.Text = (m_Page + 1).ToString();
			btnPrevious.Enabled = m_Page > 0;
		}

		private void SaveElements()
		{
			// Without this write-back, paging or OK would lose the current page's edits.
			for (int i = 0; i < ELEMENTS_PER_PAGE; i++)
				m_Condition.arrFilterElements[m_Page * ELEMENTS_PER_PAGE + i] = elements[i].Element;
		}

		private void btnPrevious_Click(object sender, EventArgs e)
		{
			SaveElements();
			if (m_Page > 0) m_Page--;
			ShowPage();
		}

		private void btnNext_Click(object sender, EventArgs e)
		{
			SaveElements();
			m_Page++;
			ShowPage();
		}

		private void btnOK_Click(object sender, EventArgs e)
		{
			SaveElements();
			m_Condition.Compact();
			m_Condition.Name = tbName.Text;
			Close(m_Condition);
		}

		private void btnCancel_Click(object sender, EventArgs e)
		{
			// With no original, a new empty condition goes back instead of null.
			Close(m_Original == null ? new FilterCondition() : m_Original);
		}

		private void Close(FilterCondition result)
		{
			// Outside a ReportLaucherBaseForm nothing happens, and the editor stays shown.
			ReportLaucherBaseForm launcher = this.FindForm() as ReportLaucherBaseForm;
			if (launcher == null)
				return;
			launcher.refreshAdvCriteria(m_Mode, result);
			launcher.showPanelCriteria();
		}
	}
}
