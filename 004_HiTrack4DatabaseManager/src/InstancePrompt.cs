/*
 * Shows a drop-down list of instance names and, when the caller asks for it, a check box for
 * installing a new instance instead. The caller fills the list with Bind, optionally calls
 * ShowNewInstanceOption, shows the form, and then reads NewInstanceSelected or SelectedIndex,
 * which is an index into the array passed to Bind.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace HiTrack_4_Database_Manager
{
	/// <summary>
	/// Lets the user pick one of the SQL Server instances found on this computer, or (when offered)
	/// choose to install a new HI*TRACK instance.
	/// </summary>
	public class InstancePrompt : System.Windows.Forms.Form
	{
		private ComboBox ddlInstances;
		private CheckBox chkNewInstance;
		private Button btnOK;

		public InstancePrompt()
		{
			this.Text = "HI*TRACK 4 Database Manager";
			this.FormBorderStyle = FormBorderStyle.FixedDialog;
			this.StartPosition = FormStartPosition.CenterScreen;
			this.MaximizeBox = false;
			this.MinimizeBox = false;
			this.ControlBox = false;
			this.ClientSize = new Size(360, 140);
			this.BackColor = Common.GetHITRACKColor(Common.HITRACKColors.formbackground);

			Label lblTop = new Label();
			lblTop.Text = "Select the database server instance to use:";
			lblTop.Location = new Point(12, 10);
			lblTop.Size = new Size(336, 32);

			ddlInstances = new ComboBox();
			// DropDownList allows only listed names, so SelectedIndex is either a valid index into
			// the bound array or -1.
			ddlInstances.DropDownStyle = ComboBoxStyle.DropDownList;
			ddlInstances.Location = new Point(12, 46);
			ddlInstances.Size = new Size(336, 21);

			chkNewInstance = new CheckBox();
			chkNewInstance.Text = "Install a new HI*TRACK database server instance";
			chkNewInstance.Location = new Point(12, 74);
			chkNewInstance.Size = new Size(336, 22);
			// Hidden until ShowNewInstanceOption(true) is called.
			chkNewInstance.Visible = false;
			chkNewInstance.CheckedChanged += new EventHandler(chkNewInstance_CheckedChanged);

			btnOK = new Button();
			btnOK.Text = "OK";
			btnOK.Location = new Point(258, 104);
			btnOK.Size = new Size(90, 26);
			btnOK.DialogResult = DialogResult.OK;
			Common.ApplyButtonTemplate(ref btnOK);
			this.AcceptButton = btnOK;

			this.Controls.AddRange(new Control[] { lblTop, ddlInstances, chkNewInstance, btnOK });
		}

		/// <summary>
		/// Fills the list with the instance names and selects the first.
		/// </summary>
		public void Bind(string[] InstanceNames)
		{
			ddlInstances.Items.Clear();
			ddlInstances.Items.AddRange(InstanceNames);
			// An empty array leaves nothing selected, and SelectedIndex then reads -1.
			if (ddlInstances.Items.Count > 0)
				ddlInstances.SelectedIndex = 0;
		}

		public void ShowNewInstanceOption(bool Show)
		{
			chkNewInstance.Visible = Show;
			// Unchecking also fires chkNewInstance_CheckedChanged, which enables the list again.
			if (!Show)
				chkNewInstance.Checked = false;
		}

		public bool NewInstanceSelected
		{
			// The box has to be visible as well as checked to count.
			get { return chkNewInstance.Visible && chkNewInstance.Checked; }
		}

		public int SelectedIndex
		{
			get { return ddlInstances.SelectedIndex; }
		}

		private void chkNewInstance_CheckedChanged(object sender, EventArgs e)
		{
			// The list is only greyed out; its selection is kept and still readable through
			// SelectedIndex.
			ddlInstances.Enabled = !chkNewInstance.Checked;
		}
	}
}
