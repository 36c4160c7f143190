using System;
using System.Data;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Forms;

namespace HiTrack_4_Win_PL.Controls
{
    /// <summary>
    /// The baby basket's "add recommended action" panel: action, status, target and confirmed
    /// dates or ages, who is responsible (a person or an organization) and who recommended it.
    /// The basket reads the fields and calls RecomAction.addRecomAction for every basket baby.
    /// </summary>
    public partial class AddRecomActionCtl : UserControl
    {
        public Guid RecomPersonGuid = Guid.Empty;
        public Guid RespPersonGuid = Guid.Empty;
        public Guid RespPartyGuid = Guid.Empty;

        public AddRecomActionCtl()
        {
            InitializeComponent();
        }

        /// <summary>Person search of the "recommended by" fields, kept after its dialog closes.</summary>
        public FindPersonCtl RecomFindPerson { get; set; }
        /// <summary>Person search of the responsible person fields.</summary>
        public FindPersonCtl RespFindPerson { get; set; }

        /// <summary>Fills the action, status and organization lists of the current facility.</summary>
        public void SetupUI(string parent)
        {
            if (MainForm.Session == null || MainForm.Session.DataConnection == null || MainForm.Session.Facility == null) return;
            RecomAction bl = new RecomAction(MainForm.Session.DataConnection.ConnectString, true, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
            DataSet ddl = bl.getRecomActionDDL(MainForm.Session.Facility.Id);
            ActionDDL.DisplayMember = "description";
            ActionDDL.ValueMember = "code";
            ActionDDL.DataSource = ddl.Tables["ActionType"];
            StatusDDL.SetParameters(ddl.Tables["RecomStatus"], "description", "code");
            StatusDDL.Locked = false;
            RespPersonDDL.DisplayMember = "org_name";
            RespPersonDDL.ValueMember = "org_id";
            RespPersonDDL.DataSource = ddl.Tables["RespOrg"];
            OrganizationRdo.Enabled = ddl.Tables["RespOrg"].Rows.Count > 0;
            for (int months = 0; months <= 36; months++)
            {
                cmboAgeTarget.Items.Add(months.ToString());
                cmboAgeConfirmed.Items.Add(months.ToString());
            }
            RecommendedDatePck.MaxDate = DateTime.Today;
            RecommendedDatePck.Value = DateTime.Today;
            PersonRdo.Checked = true;
            CommonFunctions.ApplyButtonTemplate(ref btnFindResp);
            CommonFunctions.ApplyButtonTemplate(ref btnFindRecom);
        }

        private void RespRdo_CheckedChanged(object sender, EventArgs e)
        {
            RespPersonDDL.Visible = OrganizationRdo.Checked;
            RespPersonLastNameBox.Visible = RespPersonFirstNameBox.Visible = btnFindResp.Visible = PersonRdo.Checked;
        }

        private void chkAge_CheckedChanged(object sender, EventArgs e)
        {
            cmboAgeTarget.Enabled = chkAgeTarget.Checked;
            cmboAgeConfirmed.Enabled = chkAgeConfirmed.Checked;
        }

        /// <summary>Shows the person search for the two name boxes; the chosen person's id is returned.</summary>
        private FindPersonCtl FindPerson(TextBox last, TextBox first, string title, ref Guid person)
        {
            Form popup = new Form();
            FindPersonCtl finder = new FindPersonCtl(ref last, ref first, true, false);
            finder.Dock = DockStyle.Fill;
            popup.Controls.Add(finder);
            popup.Text = title;
            popup.StartPosition = FormStartPosition.CenterParent;
            popup.Width = 750;
            popup.Height = 650;
            popup.ShowDialog();
            if (finder.SelectionMade)
                person = finder.PersonGuid;
            return finder;
        }

        private void btnFindResp_Click(object sender, EventArgs e)
        {
            RespFindPerson = FindPerson(RespPersonLastNameBox, RespPersonFirstNameBox, "Find Responsible Person - Recommended Actions", ref RespPersonGuid);
        }

        private void btnFindRecom_Click(object sender, EventArgs e)
        {
            RecomFindPerson = FindPerson(RecommendedLastNameBox, RecommendedFirstNameBox, "Find Recommending Person - Recommended Actions", ref RecomPersonGuid);
        }
    }
}
