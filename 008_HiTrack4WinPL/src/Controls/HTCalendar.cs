using System;
using System.Windows.Forms;
using HiTrack_4_Win_PL.Common;

namespace HiTrack_4_Win_PL.Controls
{
	/// <summary>
	/// Date entry with a check box. Unchecked means "no date": Date then returns NO_DATE_CHECKED
	/// (1/1/1900). With MustEnterDate the check box is hidden and a date is always given.
	/// </summary>
	public class HTCalendar : UserControl
	{
		/// <summary>
		/// The value Date returns while no date is checked.
		/// </summary>
		public static readonly DateTime NO_DATE_CHECKED = new DateTime(1900, 1, 1);

		public delegate void CheckedChangedDelegate();
		public event CheckedChangedDelegate CheckedChanged;

		private DateTimePicker dtpDate;
		private bool mustEnterDate = true;
		private bool lastChecked;

		public HTCalendar()
		{
			InitializeComponent();
			lastChecked = this.Checked;
		}

		private void InitializeComponent()
		{
			this.dtpDate = new DateTimePicker();
			this.SuspendLayout();
			CommonFunctions.ApplyCalendarTemplate(ref this.dtpDate);
			this.dtpDate.Dock = DockStyle.Fill;
			this.dtpDate.Name = "dtpDate";
			this.dtpDate.ShowCheckBox = false;
			this.dtpDate.TabIndex = 0;
			this.dtpDate.ValueChanged += new EventHandler(dtpDate_ValueChanged);
			this.Controls.Add(this.dtpDate);
			this.Name = "HTCalendar";
			this.Size = new System.Drawing.Size(112, 20);
			this.ResumeLayout(false);
		}

		/// <summary>
		/// True hides the check box, so a date must always be given.
		/// </summary>
		public bool MustEnterDate
		{
			get { return mustEnterDate; }
			set
			{
				mustEnterDate = value;
				dtpDate.ShowCheckBox = !value;
				RaiseIfCheckedChanged();
			}
		}

		public bool Checked
		{
			get { return mustEnterDate || dtpDate.Checked; }
			set
			{
				dtpDate.Checked = value;
				RaiseIfCheckedChanged();
			}
		}

		/// <summary>
		/// The chosen date without time, or NO_DATE_CHECKED when unchecked. Setting a date outside
		/// MinDate..MaxDate keeps it at the nearest bound; setting NO_DATE_CHECKED unchecks it
		/// (unless a date must be entered) and leaves the shown date as it is.
		/// </summary>
		public DateTime Date
		{
			get { return this.Checked ? dtpDate.Value.Date : NO_DATE_CHECKED; }
			set
			{
				if (value == NO_DATE_CHECKED)
				{
					if (!mustEnterDate) Checked = false;
					return;
				}
				if (value < dtpDate.MinDate) value = dtpDate.MinDate;
				if (value > dtpDate.MaxDate) value = dtpDate.MaxDate;
				dtpDate.Value = value;
			}
		}

		public DateTime MinDate
		{
			get { return dtpDate.MinDate; }
			set { dtpDate.MinDate = value; }
		}

		public DateTime MaxDate
		{
			get { return dtpDate.MaxDate; }
			set { dtpDate.MaxDate = value; }
		}

		private void dtpDate_ValueChanged(object sender, EventArgs e)
		{
			RaiseIfCheckedChanged();
			this.OnTextChanged(EventArgs.Empty);
		}

		private void RaiseIfCheckedChanged()
		{
			if (this.Checked == lastChecked)
				return;
			lastChecked = this.Checked;
			if (CheckedChanged != null)
				CheckedChanged();
		}
	}
}
