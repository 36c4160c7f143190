using System;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Forms;

namespace HiTrack_4_Win_PL.Controls.Settings
{
    /// <summary>
    /// User settings page where the signed-in user changes his own password, through the
    /// shared ChangePassword control.
    /// </summary>
    public partial class UserPassword : UserControl
    {
        private UserMaintainence BLUsers;

        public UserPassword()
        {
            InitializeComponent();

            BLUsers = new UserMaintainence(MainForm.Session.DataConnection.ConnectString, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
            changePassword1.Initialize(ref BLUsers, MainForm.Session.User.Name, MainForm.Session.User.Id, false);
            changePassword1.PasswordChanged += new ChangePassword.PasswordChangedHandler(changePassword1_PasswordChanged);
        }

        private void changePassword1_PasswordChanged()
        {
            MessageBox.Show("Your password has been changed.", "HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Information);
            // Clears the boxes for another change.
            changePassword1.Initialize(ref BLUsers, MainForm.Session.User.Name, MainForm.Session.User.Id, false);
        }
    }
}
