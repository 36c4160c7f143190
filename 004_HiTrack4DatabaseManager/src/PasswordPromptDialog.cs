/*
 * A user control, not a form: it sits on a hosting form and closes that form by setting
 * ParentForm.DialogResult from its OK and Cancel buttons. LayoutControls stacks the description,
 * the password box, the confirmation box when EnforcePassword is on, and the buttons, then sizes
 * itself and its parent; the AllowCancel, EnforcePassword and UseSmallHeight setters rerun it. OK
 * runs the static CheckPassword with the current Windows user name and keeps the host open with a
 * warning whenever a reason comes back. Reset clears earlier entries and the canceled flag between
 * showings.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace HiTrack_4_Database_Manager
{
	/// <summary>
	/// Password entry control hosted by MainForm's password window. With EnforcePassword the password
	/// must be typed twice and meet the criteria MainForm's prompt lists (six characters, three of the
	/// four character kinds, not the Windows user name); AllowBlankPassword lets an empty entry pass.
	/// </summary>
	public class PasswordPromptDialog : System.Windows.Forms.UserControl
	{
		/// <summary>
		/// Public, so code outside this control can reach the OK button.
		/// </summary>
		public System.Windows.Forms.Button btnOK;
		private System.Windows.Forms.Button btnCancel;
		private System.Windows.Forms.Label lblDescription;
		private System.Windows.Forms.Label lblPassword;
		private System.Windows.Forms.Label lblConfirm;
		private System.Windows.Forms.TextBox txtPassword;
		private System.Windows.Forms.TextBox txtConfirm;

		/// <summary>
		/// Set only by the Cancel button and cleared by OK and by Reset.
		/// </summary>
		private bool m_DialogWasCanceled = false;
		private bool m_AllowBlankPassword = false;
		private bool m_EnforcePassword = false;
		/// <summary>
		/// Shrinks the description from 236 to 60 pixels high.
		/// </summary>
		private bool m_UseSmallHeight = false;
		/// <summary>
		/// True by default; when false, Cancel is hidden and OK moves into its right-hand place.
		/// </summary>
		private bool m_AllowCancel = true;

		public PasswordPromptDialog()
		{
			this.lblDescription = new Label();
			this.lblPassword = new Label();
			this.lblConfirm = new Label();
			this.txtPassword = new TextBox();
			this.txtConfirm = new TextBox();
			this.btnOK = new Button();
			this.btnCancel = new Button();

			this.lblDescription.Location = new Point(8, 8);
			this.lblDescription.Size = new Size(384, 236);
			this.lblPassword.Text = "Password:";
			this.lblPassword.Size = new Size(110, 20);
			this.lblConfirm.Text = "Confirm Password:";
			this.lblConfirm.Size = new Size(110, 20);
			this.txtPassword.PasswordChar = '*';
			this.txtPassword.Size = new Size(270, 20);
			this.txtConfirm.PasswordChar = '*';
			this.txtConfirm.Size = new Size(270, 20);
			this.btnOK.Text = "OK";
			this.btnOK.Size = new Size(90, 26);
			this.btnCancel.Text = "Cancel";
			this.btnCancel.Size = new Size(90, 26);

			Common.ApplyButtonTemplate(ref this.btnOK);
			Common.ApplyButtonTemplate(ref this.btnCancel);
			this.BackColor = Common.GetHITRACKColor(Common.HITRACKColors.formbackground);

			this.btnOK.Click += new EventHandler(btnOK_Click);
			this.btnCancel.Click += new EventHandler(btnCancel_Click);

			this.Controls.AddRange(new Control[] { lblDescription, lblPassword, txtPassword, lblConfirm, txtConfirm, btnOK, btnCancel });
			this.Width = 400;
			LayoutControls();
		}

		private void LayoutControls()
		{
			// With the full description, y starts at 8 + 236 + 8 = 252; the password row brings it
			// to 280 and the confirm row to 308, so the buttons sit at 312 and the control is 348
			// high.
			this.lblDescription.Height = m_UseSmallHeight ? 60 : 236;
			int y = this.lblDescription.Bottom + 8;

			this.lblPassword.Location = new Point(8, y + 3);
			this.txtPassword.Location = new Point(122, y);
			y += 28;

			this.lblConfirm.Visible = m_EnforcePassword;
			this.txtConfirm.Visible = m_EnforcePassword;
			if (m_EnforcePassword)
			{
				this.lblConfirm.Location = new Point(8, y + 3);
				this.txtConfirm.Location = new Point(122, y);
				y += 28;
			}

			this.btnCancel.Visible = m_AllowCancel;
			// OK takes the right-hand slot at 302 when there is no Cancel, and otherwise sits at
			// 202, left of it.
			this.btnOK.Location = new Point(m_AllowCancel ? 202 : 302, y + 4);
			this.btnCancel.Location = new Point(302, y + 4);
			// The parent is resized only if this control is already on it when a setter runs;
			// setting the options before adding the control leaves the host's height alone.
			this.Height = y + 40;

			// The hosting window is sized from this control
			if (this.Parent != null)
				this.Parent.Height = this.Height + 32;
		}

		/// <summary>
		/// Clears the entries and the canceled flag.
		/// </summary>
		public void Reset()
		{
			this.txtPassword.Text = string.Empty;
			this.txtConfirm.Text = string.Empty;
			this.m_DialogWasCanceled = false;
			// Puts the cursor in the password box, ready for typing.
			this.txtPassword.Select();
		}

		public string Description
		{
			get { return this.lblDescription.Text; }
			set { this.lblDescription.Text = value; }
		}

		public bool AllowCancel
		{
			get { return m_AllowCancel; }
			set { m_AllowCancel = value; LayoutControls(); }
		}

		public bool DialogWasCanceled
		{
			get { return m_DialogWasCanceled; }
		}

		public string Password
		{
			get { return this.txtPassword.Text; }
		}

		public bool AllowBlankPassword
		{
			get { return m_AllowBlankPassword; }
			// Unlike the other option setters, this one triggers no layout, because it only
			// affects validation.
			set { m_AllowBlankPassword = value; }
		}

		public bool EnforcePassword
		{
			get { return m_EnforcePassword; }
			set { m_EnforcePassword = value; LayoutControls(); }
		}

		public bool UseSmallHeight
		{
			get { return m_UseSmallHeight; }
			set { m_UseSmallHeight = value; LayoutControls(); }
		}

		/// <summary>
		/// Returns an empty string when the password may be used, otherwise the reason it may not.
		/// </summary>
		public static string CheckPassword(string Password, string Confirmation, bool AllowBlank, bool Enforce, string WindowsUserName)
		{
			// Blank is tested first, so with AllowBlank a blank password passes even when Enforce
			// is on and the confirmation box holds text.
			if (Password == string.Empty)
				return AllowBlank ? string.Empty : "Please enter a password.";

			// Without Enforce any non-empty password passes, and the confirmation is never
			// compared.
			if (!Enforce)
				return string.Empty;

			if (Password != Confirmation)
				return "The passwords do not match.";

			if (Password.Length < 6)
				return "The password must be at least six characters in length.";

			// Case-insensitive substring test: for user name abc, the password 1xABC!z is refused;
			// an empty WindowsUserName skips the test.
			if (WindowsUserName != string.Empty && Password.ToUpper().IndexOf(WindowsUserName.ToUpper()) > -1)
				return "The password must not contain the username used to login to Windows.";

			// Abcdef1 has upper, lower and digit, 3 kinds, and passes; abcdef!! has lower and
			// other, 2 kinds, and fails. Letters outside A-Z and a-z count as the fourth kind.
			int iKinds = 0;
			if (System.Text.RegularExpressions.Regex.IsMatch(Password, "[A-Z]")) iKinds++;
			if (System.Text.RegularExpressions.Regex.IsMatch(Password, "[a-z]")) iKinds++;
			if (System.Text.RegularExpressions.Regex.IsMatch(Password, "[0-9]")) iKinds++;
			if (System.Text.RegularExpressions.Regex.IsMatch(Password, "[^A-Za-z0-9]")) iKinds++;

			if (iKinds < 3)
				return "The password must contain characters from three of the four categories listed.";

			return string.Empty;
		}

		private void btnOK_Click(object sender, EventArgs e)
		{
			// Environment.UserName supplies the Windows user name for the containment test.
			string strProblem = CheckPassword(this.txtPassword.Text, this.txtConfirm.Text, m_AllowBlankPassword, m_EnforcePassword, Environment.UserName);

			if (strProblem != string.Empty)
			{
				// A failed check keeps the host open with the entries as typed.
				MessageBox.Show(strProblem, this.ParentForm != null ? this.ParentForm.Text : string.Empty, MessageBoxButtons.OK, MessageBoxIcon.Warning);
				return;
			}

			m_DialogWasCanceled = false;
			// With a host, setting its DialogResult closes it when it is shown modally; with none,
			// only the flag changes.
			if (this.ParentForm != null)
				this.ParentForm.DialogResult = DialogResult.OK;
		}

		private void btnCancel_Click(object sender, EventArgs e)
		{
			m_DialogWasCanceled = true;
			if (this.ParentForm != null)
				this.ParentForm.DialogResult = DialogResult.Cancel;
		}
	}
}
