/*
 * Offers three ways to start a database that has no users: restore a backup, use the demo
 * database, or create the first administrator in the blank database. Launch resets the result,
 * then either goes straight to the backup file picker (RestoreOnly) or shows the form modally.
 * btnOK_Click turns the checked radio button into ReturnState, picking the backup file or creating
 * the administrator on the way. The caller reads ReturnState and BackupPath after Launch returns,
 * and the connection handed to Launch is kept for CreateAdministrator.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using HiTrack_4_Database_Toolkit;

namespace HiTrack_4_Database_Manager
{
	/// <summary>
	/// Asks how a database without HI*TRACK users is to be started: restore a backup, use the demo
	/// database, or keep the blank database and create its first administrator. For the Restore button
	/// only the backup file is asked for.
	/// </summary>
	public class FirstStartForm : System.Windows.Forms.Form
	{
		/// <summary>
		/// None means no choice was completed, Restore comes with BackupPath set, Demo needs
		/// nothing more, and FirstStart means the administrator already exists in the database.
		/// </summary>
		public enum ReturnTypes
		{
			None,
			Restore,
			Demo,
			FirstStart
		}

		private ReturnTypes m_ReturnState = ReturnTypes.None;
		private string m_BackupPath = string.Empty;
		/// <summary>
		/// Set by Launch and read only by CreateAdministrator, so Launch must run before OK is
		/// pressed with the new-database option.
		/// </summary>
		private DatabaseConnection dcConnection;

		private RadioButton rbRestore;
		private RadioButton rbDemo;
		private RadioButton rbFirstStart;
		private Label lblUsername;
		private Label lblPassword;
		private Label lblConfirm;
		private TextBox txtUsername;
		private TextBox txtPassword;
		private TextBox txtConfirm;
		private Button btnOK;

		public FirstStartForm()
		{
			this.Text = "HI*TRACK 4 Database Manager";
			this.FormBorderStyle = FormBorderStyle.FixedDialog;
			this.StartPosition = FormStartPosition.CenterScreen;
			this.MaximizeBox = false;
			this.MinimizeBox = false;
			this.ControlBox = false;
			this.ShowInTaskbar = false;
			this.ClientSize = new Size(420, 250);
			this.BackColor = Common.GetHITRACKColor(Common.HITRACKColors.formbackground);

			Label lblTop = new Label();
			lblTop.Text = "The HI*TRACK 4 database has no users yet. How do you want to start?";
			lblTop.Location = new Point(12, 10);
			lblTop.Size = new Size(396, 32);

			rbRestore = new RadioButton();
			rbRestore.Text = "Restore a HI*TRACK 4 database backup";
			rbRestore.Location = new Point(12, 46);
			rbRestore.Size = new Size(396, 22);

			rbDemo = new RadioButton();
			rbDemo.Text = "Use the HI*TRACK Demo database";
			rbDemo.Location = new Point(12, 70);
			rbDemo.Size = new Size(396, 22);

			rbFirstStart = new RadioButton();
			rbFirstStart.Text = "Start a new database with this administrator:";
			rbFirstStart.Location = new Point(12, 94);
			rbFirstStart.Size = new Size(396, 22);
			// The new-database option starts checked, so the account boxes start enabled;
			// rbFirstStart_CheckedChanged keeps them in step after that.
			rbFirstStart.Checked = true;

			lblUsername = new Label(); lblUsername.Text = "Username:"; lblUsername.Location = new Point(36, 125); lblUsername.Size = new Size(110, 20);
			lblPassword = new Label(); lblPassword.Text = "Password:"; lblPassword.Location = new Point(36, 151); lblPassword.Size = new Size(110, 20);
			lblConfirm = new Label(); lblConfirm.Text = "Confirm Password:"; lblConfirm.Location = new Point(36, 177); lblConfirm.Size = new Size(110, 20);
			txtUsername = new TextBox(); txtUsername.Location = new Point(150, 122); txtUsername.Size = new Size(250, 20);
			txtPassword = new TextBox(); txtPassword.Location = new Point(150, 148); txtPassword.Size = new Size(250, 20); txtPassword.PasswordChar = '*';
			txtConfirm = new TextBox(); txtConfirm.Location = new Point(150, 174); txtConfirm.Size = new Size(250, 20); txtConfirm.PasswordChar = '*';

			btnOK = new Button();
			btnOK.Text = "OK";
			btnOK.Location = new Point(310, 212);
			btnOK.Size = new Size(90, 26);
			Common.ApplyButtonTemplate(ref btnOK);
			btnOK.Click += new EventHandler(btnOK_Click);
			this.AcceptButton = btnOK;

			rbFirstStart.CheckedChanged += new EventHandler(rbFirstStart_CheckedChanged);

			this.Controls.AddRange(new Control[] { lblTop, rbRestore, rbDemo, rbFirstStart, lblUsername, txtUsername, lblPassword, txtPassword, lblConfirm, txtConfirm, btnOK });
		}

		/// <summary>
		/// Shows the choice (or, with RestoreOnly, only the backup file prompt) and sets ReturnState and BackupPath.
		/// </summary>
		public void Launch(DatabaseConnection Connection, ref DatabaseBackupAndRestore RestoreObject, bool RestoreOnly)
		{
			this.dcConnection = Connection;
			// Both results are cleared on each call, so nothing from an earlier launch of the same
			// form carries into this one.
			this.m_ReturnState = ReturnTypes.None;
			this.m_BackupPath = string.Empty;

			if (RestoreOnly)
			{
				// RestoreOnly skips the form altogether: picking a file gives Restore, while
				// cancelling the picker leaves None and an empty BackupPath.
				if (SelectBackupFile())
					this.m_ReturnState = ReturnTypes.Restore;
				return;
			}

			// The password boxes are emptied for each showing; the username is kept.
			this.txtPassword.Text = string.Empty;
			this.txtConfirm.Text = string.Empty;
			// Blocks until btnOK_Click sets DialogResult; with no control box and no CancelButton,
			// OK is the only button that closes the form.
			this.ShowDialog();
		}

		public ReturnTypes ReturnState
		{
			get { return m_ReturnState; }
		}

		public string BackupPath
		{
			get { return m_BackupPath; }
		}

		/// <summary>
		/// Stores the chosen .zip path and returns true, or returns false and leaves m_BackupPath
		/// unchanged when the user cancels.
		/// </summary>
		private bool SelectBackupFile()
		{
			OpenFileDialog dlgOpen = new OpenFileDialog();
			dlgOpen.Filter = "HI*TRACK 4 Backup Files (*.zip)|*.zip";
			dlgOpen.Title = "Select the HI*TRACK 4 backup file to restore";

			if (dlgOpen.ShowDialog() != DialogResult.OK)
				return false;

			this.m_BackupPath = dlgOpen.FileName;
			return true;
		}

		private void rbFirstStart_CheckedChanged(object sender, EventArgs e)
		{
			// Only the three text boxes follow the option; their labels stay enabled.
			txtUsername.Enabled = txtPassword.Enabled = txtConfirm.Enabled = rbFirstStart.Checked;
		}

		private void btnOK_Click(object sender, EventArgs e)
		{
			if (rbRestore.Checked)
			{
				// Cancelling the picker returns without setting DialogResult, so the form stays
				// open for another choice.
				if (!SelectBackupFile())
					return;
				m_ReturnState = ReturnTypes.Restore;
			}
			else if (rbDemo.Checked)
			{
				m_ReturnState = ReturnTypes.Demo;
			}
			else
			{
				// Only the two password boxes are compared here; the username and password go on
				// to CreateAdministrator without further checks.
				if (txtPassword.Text != txtConfirm.Text)
				{
					MessageBox.Show("The passwords do not match.", this.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning);
					return;
				}

				try
				{
					CreateAdministrator(txtUsername.Text.Trim(), txtPassword.Text);
				}
				catch (Exception Ex)
				{
					// A failure shows the exception's message and keeps the form open with
					// ReturnState unchanged.
					MessageBox.Show("The administrator could not be created.\n\nDetails: " + Ex.Message, this.Text, MessageBoxButtons.OK, MessageBoxIcon.Error);
					return;
				}
				m_ReturnState = ReturnTypes.FirstStart;
			}

			// Setting DialogResult closes the modal form and lets ShowDialog in Launch return.
			this.DialogResult = DialogResult.OK;
		}

		/// <summary>
		/// Creates the first HI*TRACK user and puts it in the Administrators user group.
		/// </summary>
		private void CreateAdministrator(string Username, string Password)
		{
			// The business layer is given the string that the toolkit derives from the manager's
			// own connection string.
			string strConnection = HiTrack_4_Database_Toolkit.Common.GetHiTrack_4DBSpecificStringFromAnyConnectionString(this.dcConnection.ConnectionString);
			HiTrack_4.BusinessLayer.UserMaintainence oUsers = new HiTrack_4.BusinessLayer.UserMaintainence(strConnection, "db_manager", 90);
			// The id is made here so that the same value identifies the user in both calls below.
			Guid gidUser = Guid.NewGuid();

			oUsers.CreateUser(gidUser, Username, Password, new DateTime(1900, 1, 1), true, Guid.Empty, new Guid[0]);
			// Runs only after CreateUser has returned, and puts the user into the group identified
			// by the fixed Administrators id.
			oUsers.AddHTUserToUserGroup(gidUser, new Guid(HiTrack_4.StaticData.UserGroup.Administrators));
		}
	}
}
