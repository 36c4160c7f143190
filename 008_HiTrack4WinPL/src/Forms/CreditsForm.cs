using System;
using System.IO;
using System.Windows.Forms;
using HiTrack_4_Win_PL.Common;

namespace HiTrack_4_Win_PL.Forms
{
    /// <summary>
    /// About screen: program name, version, copyright and build date. Shown as a dialog from the
    /// login screen and as the current screen from the logo.
    /// </summary>
    public partial class CreditsForm : TemplateForm
    {
        public CreditsForm()
        {
            InitializeComponent();
            CommonFunctions.ApplyButtonTemplate(ref btnClose);

            lblVersion.Text = "Version " + MainForm.VersionCode;
            lblBuildDate.Text = "Build Date: " + File.GetLastWriteTime(Application.ExecutablePath).ToString();
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            // As a dialog (login screen) the form closes; as the current screen it returns to the
            // baby list.
            if (this.Modal)
                this.Close();
            else
                MainForm.htNav.ChangeCurrentForm(Navigator.NavigationAction.BabyList);
        }
    }
}
