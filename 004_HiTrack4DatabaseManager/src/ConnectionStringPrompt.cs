/*
 * Builds a fixed dialog with a prompt label, one text box and OK and Cancel buttons; the caller
 * shows it and then reads ConnectionString, which returns the trimmed text. Cancel's click handler
 * empties the box first, so an empty ConnectionString after the dialog closes means the user
 * cancelled or typed nothing.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace HiTrack_4_Database_Manager
{
	/// <summary>
	/// Asks for a SQL Server connection string when the Database Manager cannot log in by itself.
	/// Cancel leaves ConnectionString empty.
	/// </summary>
	public class ConnectionStringPrompt : System.Windows.Forms.Form
	{
		private TextBox txtConnectionString;
		private Button btnOK;
		private Button btnCancel;

		public ConnectionStringPrompt()
		{
			this.Text = "HI*TRACK 4 Database Manager";
			this.FormBorderStyle = FormBorderStyle.FixedDialog;
			this.StartPosition = FormStartPosition.CenterScreen;
			this.MaximizeBox = false;
			this.MinimizeBox = false;
			// With the control box hidden there is no title-bar close button, so the dialog is
			// left through OK or Cancel, which Enter and Escape press through AcceptButton and
			// CancelButton.
			this.ControlBox = false;
			this.ClientSize = new Size(640, 130);
			this.BackColor = Common.GetHITRACKColor(Common.HITRACKColors.formbackground);

			Label lblTop = new Label();
			lblTop.Text = "The Database Manager could not log in to the database server. Please enter a connection string for the server (for example: Server=name;User ID=login;Password=password;Persist Security Info=True):";
			lblTop.Location = new Point(12, 10);
			lblTop.Size = new Size(616, 46);

			txtConnectionString = new TextBox();
			txtConnectionString.Location = new Point(12, 60);
			txtConnectionString.Size = new Size(616, 20);

			btnOK = new Button();
			btnOK.Text = "OK";
			btnOK.Location = new Point(442, 94);
			btnOK.Size = new Size(90, 26);
			btnOK.DialogResult = DialogResult.OK;
			Common.ApplyButtonTemplate(ref btnOK);

			btnCancel = new Button();
			btnCancel.Text = "Cancel";
			btnCancel.Location = new Point(538, 94);
			btnCancel.Size = new Size(90, 26);
			btnCancel.DialogResult = DialogResult.Cancel;
			Common.ApplyButtonTemplate(ref btnCancel);
			// Escape goes through this button too, so the box is emptied before the form closes
			// with DialogResult.Cancel.
			btnCancel.Click += new EventHandler(btnCancel_Click);

			this.AcceptButton = btnOK;
			this.CancelButton = btnCancel;
			this.Controls.AddRange(new Control[] { lblTop, txtConnectionString, btnOK, btnCancel });
		}

		public string ConnectionString
		{
			// Trimmed, so spaces typed around the string never reach the connection, and a box
			// holding only spaces reads as empty.
			get { return txtConnectionString.Text.Trim(); }
			set { txtConnectionString.Text = value; }
		}

		private void btnCancel_Click(object sender, EventArgs e)
		{
			txtConnectionString.Text = string.Empty;
		}
	}
}
