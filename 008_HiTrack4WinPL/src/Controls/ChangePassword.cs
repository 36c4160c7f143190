/*
 * A user control that lets the user set a new password for the account given to Initialize. The
 * host must call Initialize before any save, since that call supplies the business-layer object
 * and the user's Guid. Typing in the new-password box re-runs the strength check, which switches
 * the Change button on or off. Change, Return, or the host's Validate call run
 * SaveChangedPassword, which checks that both boxes match, saves through
 * UserMaintainence.ChangeUserPassword and then raises PasswordChanged. Cancel or Escape raises
 * PasswordChangeCanceled.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Common;
using System.Security.Principal;

namespace HiTrack_4_Win_PL.Controls
{
    public class ChangePassword : System.Windows.Forms.UserControl
    {
        private System.Windows.Forms.Panel pnlChgPwd;
        private System.Windows.Forms.GroupBox grpBoxChangePwd;
        private System.Windows.Forms.Button btnChange;
        private System.Windows.Forms.Button btnCancelChgPwd;
        private System.Windows.Forms.Label lblUsernameValue;
        private System.Windows.Forms.TextBox txtConfirmPwd;
        private System.Windows.Forms.Label lblUser;
        private System.Windows.Forms.TextBox txtNewPwd;
        private System.Windows.Forms.Label lblConfirmPwd;
        private System.Windows.Forms.Label lblNewPwd;
        private System.Windows.Forms.Label lblStatus;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.Label lblDescription;
        /// <summary>
        /// Set only by Initialize, and never created here; SaveChangedPassword refuses to save
        /// while it is null.
        /// </summary>
        private HiTrack_4.BusinessLayer.UserMaintainence HTBLUsers;
        public delegate void PasswordChangedHandler();
        /// <summary>
        /// Raised only after ChangeUserPassword returns without an exception and the success
        /// message has been shown.
        /// </summary>
        public event PasswordChangedHandler PasswordChanged;
        public delegate void PasswordChangeCanceledHandler();
        /// <summary>
        /// Raised by the Cancel button, or by Escape while that button is visible.
        /// </summary>
        public event PasswordChangeCanceledHandler PasswordChangeCanceled;

        /// <summary>
        /// Shown in lblUsernameValue only; the strength check uses the current Windows identity
        /// name instead.
        /// </summary>
        private string m_Username = string.Empty;
        /// <summary>
        /// Guid.Empty means Initialize has not been called, and SaveChangedPassword blocks the save
        /// in that case.
        /// </summary>
        private Guid m_UserID = Guid.Empty;

        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.Container components = null;

        public ChangePassword()
        {
            // This call is required by the Windows.Forms Designer.
            InitializeComponent();

            // Set up the UI
            SetupUI();
        }

        /// <summary>
        /// Lets the host save on leaving the panel. With both boxes empty it returns true and saves
        /// nothing. If either box has text, a strong password runs the full save and a weak one
        /// saves nothing; false means nothing was saved.
        /// </summary>
        public bool Validate()
        {
            // The && short-circuits, so a weak password never reaches SaveChangedPassword and no
            // message is shown. The check uses the Windows login name, which is the name the
            // password must not contain.
            if (txtConfirmPwd.Text != string.Empty || txtNewPwd.Text != string.Empty)
                return HiTrack_4.BusinessLayer.Common.IsPasswordStrong(txtNewPwd.Text, WindowsIdentity.GetCurrent().Name.ToString())
                    && SaveChangedPassword();
            else
                return true;
        }
        /// <summary>
        /// Can be called again to reuse the control for another user; it clears both boxes each
        /// time. The ref is never reassigned, so the caller's variable does not change.
        /// </summary>
        public void Initialize(ref HiTrack_4.BusinessLayer.UserMaintainence BLUsers, string Username, Guid UserID, bool CancelAllowed)
        {
            HTBLUsers = BLUsers;
            m_Username = Username;
            m_UserID = UserID;
            lblUsernameValue.Text = Username;
            // When cancel is not allowed, Escape is ignored as well, because KeyboardShortcuts
            // checks this visibility.
            btnCancelChgPwd.Visible = CancelAllowed;
            txtConfirmPwd.Text = string.Empty;
            txtNewPwd.Text = string.Empty;
            lblDescription.Text = "In order to safeguard your data, the password must meet the following criteria:\n\n" +
                                                        "1. Not contain the username used to login to Windows\n" +
                                                        "2. Be at least eight characters in length\n" +
                                                        "3. Contain characters from three of the following categories:\n" +
                                                        "   A. English uppercase characters (A through Z)\n" +
                                                        "   B. English lowercase characters (a through z)\n" +
                                                        "   C. Base 10 digits (0 through 9)\n" +
                                                        "   D. Non-alphabetic characters (for example, !, $, #, %)";

        }

        /// <summary>
        /// Sets up the User interface
        /// </summary>
        private void SetupUI()
        {
            // The buttons are passed by ref so the shared helper can style the designer-created
            // instances.
            CommonFunctions.ApplyButtonTemplate(ref btnChange);
            CommonFunctions.ApplyButtonTemplate(ref btnCancelChgPwd);
            txtNewPwd.Text = string.Empty;
            txtConfirmPwd.Text = string.Empty;
        }

        /// <summary>
        /// When both boxes are empty or hold only spaces this returns false without a message. The
        /// exact text is compared and saved, so "abc " and "abc" do not match.
        /// </summary>
        private bool ValidateChangePassword()
        {
            // Ordinal string comparison: case and spaces count, so "Abc" and "abc" do not match.
            if (txtNewPwd.Text != txtConfirmPwd.Text)
            {
                MessageBox.Show("New and confirm passwords are different.\n\n" +
                    "Please make necessary changes.",
                    "Change Password", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return false;
            }
            else if (txtNewPwd.Text.Trim().Length == 0)
                return false;

            return true;
        }

        /// <summary>
        /// Validates the entered passwords and saves the new password for the user.
        /// </summary>
        private bool SaveChangedPassword()
        {
            // No user is specified
            if (m_UserID == Guid.Empty || HTBLUsers == null)
            {
                MessageBox.Show("An error occurred when saving the password.\n\n" +
                    "Initialize function was not called on the ChangePassword control.\n\n" +
                    "This is a programming bug!", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return false;
            }

            bool bPasswordSaved = false;
            try
            {
                // When ValidateChangePassword fails, it has already shown any message needed, so
                // this method just returns false.
                if (ValidateChangePassword())
                {
                    // The untrimmed text of the new-password box is what gets saved.
                    HTBLUsers.ChangeUserPassword(m_UserID, txtNewPwd.Text);
                    bPasswordSaved = true;
                }
                else
                {
                    return false;
                }
            }
            catch (HiTrack_4.BusinessLayer.Exceptions.UserDoesNotExist odne)
            {
                MessageBox.Show(odne.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return false;
            }
            catch (HiTrack_4.BusinessLayer.Exceptions.PasswordDoesNotMatch odne)
            {
                MessageBox.Show(odne.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return false;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return false;
            }

            if (bPasswordSaved)
            {
                MessageBox.Show("The password was changed successfully.", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Information);

                // Call the event informing all that this password changed
                if (PasswordChanged != null)
                    PasswordChanged();
            }

            // Reached only after a save, because every failure path above returns false first. A
            // true result from Validate therefore always means the password was stored.
            return true;
        }

        private void KeyboardShortcuts(KeyEventArgs e)
        {
            // The Enabled check lets Return save only when the last strength check on the new
            // password passed.
            if (e.KeyCode == Keys.Return && btnChange.Enabled)
                SaveChangedPassword();

            if (e.KeyCode == Keys.Escape && btnCancelChgPwd.Visible)
                btnCancelChgPwd_Click(null, null);
        }

        /// <summary>
        /// Called with null arguments from KeyboardShortcuts, so the handler must not use sender or
        /// e.
        /// </summary>
        private void btnCancelChgPwd_Click(object sender, System.EventArgs e)
        {
            if (PasswordChangeCanceled != null)
                PasswordChangeCanceled();
        }

        private void btnChange_Click(object sender, System.EventArgs e)
        {
            SaveChangedPassword();
        }

        private void txtNewPwd_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            KeyboardShortcuts(e);
        }

        private void txtConfirmPwd_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            KeyboardShortcuts(e);
        }

        private void txtNewPwd_TextChanged(object sender, System.EventArgs e)
        {
            // Runs on every change to the new-password box, so the label and the Change button
            // always follow its current text. The confirm box is not checked until a save.
            if (HiTrack_4.BusinessLayer.Common.IsPasswordStrong(txtNewPwd.Text, WindowsIdentity.GetCurrent().Name.ToString()))
            {
                lblStatus.Text = "Strong";
                lblStatus.BackColor = System.Drawing.Color.LightGreen;
                btnChange.Enabled = true;
            }
            else
            {
                lblStatus.Text = "Weak";
                lblStatus.BackColor = System.Drawing.Color.Red;
                btnChange.Enabled = false;
            }
        }

        private void ChangePassword_Enter(object sender, System.EventArgs e)
        {
            // While focus is inside this control, the form's Enter and Escape map to Change and
            // Cancel. ParentForm is null when the control is not on a form, and nothing is set
            // then.
            if (this.ParentForm != null)
            {
                this.ParentForm.AcceptButton = btnChange;
                this.ParentForm.CancelButton = btnCancelChgPwd;
            }
        }

        private void ChangePassword_Leave(object sender, System.EventArgs e)
        {
            if (this.ParentForm != null)
            {
                // Cleared on leave so that Enter and Escape on other parts of the form no longer
                // press these buttons.
                this.ParentForm.AcceptButton = null;
                this.ParentForm.CancelButton = null;
            }
        }

        #region designer code

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            // Only managed components are freed, and only when disposing is true. The base class
            // then disposes the child controls.
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Component Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify 
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.pnlChgPwd = new System.Windows.Forms.Panel();
            this.grpBoxChangePwd = new System.Windows.Forms.GroupBox();
            this.lblStatus = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            this.btnChange = new System.Windows.Forms.Button();
            this.btnCancelChgPwd = new System.Windows.Forms.Button();
            this.lblUsernameValue = new System.Windows.Forms.Label();
            this.txtConfirmPwd = new System.Windows.Forms.TextBox();
            this.lblUser = new System.Windows.Forms.Label();
            this.txtNewPwd = new System.Windows.Forms.TextBox();
            this.lblConfirmPwd = new System.Windows.Forms.Label();
            this.lblNewPwd = new System.Windows.Forms.Label();
            this.lblDescription = new System.Windows.Forms.Label();
            this.pnlChgPwd.SuspendLayout();
            this.grpBoxChangePwd.SuspendLayout();
            this.SuspendLayout();
            // 
            // pnlChgPwd
            // 
            this.pnlChgPwd.Controls.Add(this.grpBoxChangePwd);
            this.pnlChgPwd.Location = new System.Drawing.Point(3, 3);
            this.pnlChgPwd.Name = "pnlChgPwd";
            this.pnlChgPwd.Size = new System.Drawing.Size(370, 345);
            this.pnlChgPwd.TabIndex = 7;
            // 
            // grpBoxChangePwd
            // 
            this.grpBoxChangePwd.Controls.Add(this.lblStatus);
            this.grpBoxChangePwd.Controls.Add(this.label1);
            this.grpBoxChangePwd.Controls.Add(this.btnChange);
            this.grpBoxChangePwd.Controls.Add(this.btnCancelChgPwd);
            this.grpBoxChangePwd.Controls.Add(this.lblUsernameValue);
            this.grpBoxChangePwd.Controls.Add(this.txtConfirmPwd);
            this.grpBoxChangePwd.Controls.Add(this.lblUser);
            this.grpBoxChangePwd.Controls.Add(this.txtNewPwd);
            this.grpBoxChangePwd.Controls.Add(this.lblConfirmPwd);
            this.grpBoxChangePwd.Controls.Add(this.lblNewPwd);
            this.grpBoxChangePwd.Controls.Add(this.lblDescription);
            this.grpBoxChangePwd.Dock = System.Windows.Forms.DockStyle.Fill;
            this.grpBoxChangePwd.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.grpBoxChangePwd.ForeColor = System.Drawing.Color.Black;
            this.grpBoxChangePwd.Location = new System.Drawing.Point(0, 0);
            this.grpBoxChangePwd.Name = "grpBoxChangePwd";
            this.grpBoxChangePwd.Size = new System.Drawing.Size(370, 345);
            this.grpBoxChangePwd.TabIndex = 10;
            this.grpBoxChangePwd.TabStop = false;
            this.grpBoxChangePwd.Text = " Change Password";
            // 
            // lblStatus
            // 
            this.lblStatus.AutoSize = true;
            this.lblStatus.BackColor = System.Drawing.Color.Red;
            this.lblStatus.ForeColor = System.Drawing.Color.Black;
            this.lblStatus.Location = new System.Drawing.Point(243, 288);
            this.lblStatus.Name = "lblStatus";
            this.lblStatus.Size = new System.Drawing.Size(37, 14);
            this.lblStatus.TabIndex = 12;
            this.lblStatus.Text = "Weak";
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.ForeColor = System.Drawing.Color.Black;
            this.label1.Location = new System.Drawing.Point(115, 288);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(117, 14);
            this.label1.TabIndex = 11;
            this.label1.Text = "Password Strength:";
            // 
            // btnChange
            // 
            this.btnChange.Enabled = false;
            this.btnChange.Location = new System.Drawing.Point(120, 312);
            this.btnChange.Name = "btnChange";
            this.btnChange.Size = new System.Drawing.Size(75, 23);
            this.btnChange.TabIndex = 6;
            this.btnChange.Text = "Change";
            this.btnChange.Click += new System.EventHandler(this.btnChange_Click);
            // 
            // btnCancelChgPwd
            // 
            this.btnCancelChgPwd.Location = new System.Drawing.Point(210, 312);
            this.btnCancelChgPwd.Name = "btnCancelChgPwd";
            this.btnCancelChgPwd.Size = new System.Drawing.Size(75, 23);
            this.btnCancelChgPwd.TabIndex = 7;
            this.btnCancelChgPwd.Text = "Cancel";
            this.btnCancelChgPwd.Click += new System.EventHandler(this.btnCancelChgPwd_Click);
            // 
            // lblUsernameValue
            // 
            this.lblUsernameValue.AutoSize = true;
            this.lblUsernameValue.Font = new System.Drawing.Font("Arial", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.lblUsernameValue.ForeColor = System.Drawing.Color.Black;
            this.lblUsernameValue.Location = new System.Drawing.Point(117, 197);
            this.lblUsernameValue.Name = "lblUsernameValue";
            this.lblUsernameValue.Size = new System.Drawing.Size(0, 18);
            this.lblUsernameValue.TabIndex = 9;
            this.lblUsernameValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // txtConfirmPwd
            // 
            this.txtConfirmPwd.Font = new System.Drawing.Font("Arial", 10F);
            this.txtConfirmPwd.Location = new System.Drawing.Point(118, 256);
            this.txtConfirmPwd.MaxLength = 128;
            this.txtConfirmPwd.Name = "txtConfirmPwd";
            this.txtConfirmPwd.PasswordChar = '*';
            this.txtConfirmPwd.Size = new System.Drawing.Size(164, 23);
            this.txtConfirmPwd.TabIndex = 5;
            this.txtConfirmPwd.KeyDown += new System.Windows.Forms.KeyEventHandler(this.txtConfirmPwd_KeyDown);
            // 
            // lblUser
            // 
            this.lblUser.AutoSize = true;
            this.lblUser.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.lblUser.ForeColor = System.Drawing.Color.Black;
            this.lblUser.Location = new System.Drawing.Point(36, 199);
            this.lblUser.Name = "lblUser";
            this.lblUser.Size = new System.Drawing.Size(83, 16);
            this.lblUser.TabIndex = 8;
            this.lblUser.Text = "Username:";
            this.lblUser.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // txtNewPwd
            // 
            this.txtNewPwd.Font = new System.Drawing.Font("Arial", 10F);
            this.txtNewPwd.Location = new System.Drawing.Point(118, 224);
            this.txtNewPwd.MaxLength = 128;
            this.txtNewPwd.Name = "txtNewPwd";
            this.txtNewPwd.PasswordChar = '*';
            this.txtNewPwd.Size = new System.Drawing.Size(164, 23);
            this.txtNewPwd.TabIndex = 4;
            this.txtNewPwd.TextChanged += new System.EventHandler(this.txtNewPwd_TextChanged);
            this.txtNewPwd.KeyDown += new System.Windows.Forms.KeyEventHandler(this.txtNewPwd_KeyDown);
            // 
            // lblConfirmPwd
            // 
            this.lblConfirmPwd.AutoSize = true;
            this.lblConfirmPwd.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.lblConfirmPwd.ForeColor = System.Drawing.Color.Black;
            this.lblConfirmPwd.Location = new System.Drawing.Point(52, 259);
            this.lblConfirmPwd.Name = "lblConfirmPwd";
            this.lblConfirmPwd.Size = new System.Drawing.Size(67, 16);
            this.lblConfirmPwd.TabIndex = 2;
            this.lblConfirmPwd.Text = "Confirm:";
            // 
            // lblNewPwd
            // 
            this.lblNewPwd.AutoSize = true;
            this.lblNewPwd.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
            this.lblNewPwd.ForeColor = System.Drawing.Color.Black;
            this.lblNewPwd.Location = new System.Drawing.Point(77, 227);
            this.lblNewPwd.Name = "lblNewPwd";
            this.lblNewPwd.Size = new System.Drawing.Size(42, 16);
            this.lblNewPwd.TabIndex = 1;
            this.lblNewPwd.Text = "New:";
            // 
            // lblDescription
            // 
            this.lblDescription.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.lblDescription.ForeColor = System.Drawing.Color.Black;
            this.lblDescription.Location = new System.Drawing.Point(12, 16);
            this.lblDescription.Name = "lblDescription";
            this.lblDescription.Size = new System.Drawing.Size(347, 168);
            this.lblDescription.TabIndex = 10;
            // 
            // ChangePassword
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(241)), ((System.Byte)(225)));
            this.Controls.Add(this.pnlChgPwd);
            this.Name = "ChangePassword";
            this.Size = new System.Drawing.Size(377, 350);
            this.Enter += new System.EventHandler(this.ChangePassword_Enter);
            this.Leave += new System.EventHandler(this.ChangePassword_Leave);
            this.pnlChgPwd.ResumeLayout(false);
            this.grpBoxChangePwd.ResumeLayout(false);
            this.grpBoxChangePwd.PerformLayout();
            this.ResumeLayout(false);

        }

        #endregion /* designer */
        #endregion /* designer */
    }
}
