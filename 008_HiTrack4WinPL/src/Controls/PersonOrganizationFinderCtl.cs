/*
 * Lets the user pick an assignee: anyone, a person found through a search popup, or an
 * organization chosen from a drop-down. SetupUI runs after construction and reads the MainForm
 * session to load drop-down data through RecomAction. For the "ReportLauncherNeedDx" parent it
 * also moves the controls into a single row and binds the organization list. The three radio
 * handlers switch which inputs are visible or enabled. getGuids later turns the checked radio and
 * any stored selection into a person or party Guid for the caller.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Forms;
using System.Runtime.InteropServices;

namespace HiTrack_4_Win_PL.Controls
{
    public partial class PersonOrganizationFinderCtl : UserControl
    {
        /// <summary>
        /// Created in SetupUI from the session connection; used there to fetch the drop-down
        /// DataSet.
        /// </summary>
        RecomAction RecomActionBL;
        /// <summary>
        /// Holds the tables from getRecomActionDDL; only the "RespOrg" table is read here.
        /// </summary>
        DataSet HTDataSet;

        public PersonOrganizationFinderCtl()
        {
            InitializeComponent();
            StrForPopUp = "Find Person";
        }

        public void SetupUI(string parent)
        {
            RecomActionBL = new RecomAction(MainForm.Session.DataConnection.ConnectString, true, MainForm.Session.User.Name, MainForm.Session.DatabaseTimeout);
            HTDataSet = RecomActionBL.getRecomActionDDL(MainForm.Session.Facility.Id);

            personGuid = Guid.Empty;
            // Anyone shares flowLayoutPanel1 with Person, so checking it unchecks Person, and
            // AnyoneRdo_CheckedChanged then disables the inputs. This happens for every parent,
            // even while Anyone stays hidden.
            AnyoneRdo.Checked = true;
            personNameLbl.Location = new Point(30, 64);
            personDDL.Location = new Point(80, 64);

            CommonFunctions.ApplyButtonTemplate(ref personFindBtn);

            personDDL.Font = CommonFunctions.GetHITRACKFont(CommonFunctions.HITRACKFonts.dropdown_text);
            personDDL.Height = 23;

            // Only this parent string gets the compact layout and the organization list. A null
            // parent throws NullReferenceException here.
            if (parent.Equals("ReportLauncherNeedDx"))
            {
                this.Size = thisSize;
                flowLayoutPanel1.Location = flowLayoutPanel1P;
                personNameLbl.Location = personNameLblP;
                personDDL.Location = personDDLP;
                personLastNameLbl.Location = personLastNameLblP;
                personLastNameBox.Location = personLastNameBoxP;
                personLastNameBox.Width = personLastNameBoxW;
                personFirstNameLbl.Location = personFirstNameLblP;
                personFirstNameBox.Location = personFirstNameBoxP;
                personFirstNameBox.Width = personFirstNameBoxW;
                personFindBtn.Location = personFindBtnP;
                personFindBtn.Width = personFindBtnW;

                AnyoneRdo.Visible = true;
                AnyoneRdo.Checked = true;

                descriptionLbl.Visible = true;
                descriptionLbl.Text = "Referred To:";

                personDDL.DisplayMember = "org_name";
                personDDL.ValueMember = "org_id";
                // getGuids casts SelectedValue to Guid, so org_id must hold Guid values or that
                // cast throws.
                personDDL.SetParameters(HTDataSet.Tables["RespOrg"], "org_name", "org_id");
                personDDL.Locked = false;
                // With no organizations to choose from, the Organization option cannot be picked.
                if (HTDataSet.Tables["RespOrg"].Rows.Count == 0) OrganizationRdo.Enabled = false;
            }
        }
        /// <summary>
        /// These layout values are read only by the ReportLauncherNeedDx branch. The name label and
        /// last-name label share (12, 39), which works because only one of them shows at a time.
        /// </summary>
        private Size thisSize = new Size(618, 61);
        private Point flowLayoutPanel1P = new Point(8, 0);

        private Point personNameLblP = new Point(12, 39);
        private Point personDDLP = new Point(88, 37);

        private Point personLastNameLblP = new Point(12, 39);
        private Point personLastNameBoxP = new Point(88, 37);
        private int personLastNameBoxW = 124;

        private Point personFirstNameLblP = new Point(221, 39);
        private Point personFirstNameBoxP = new Point(299, 37);
        private int personFirstNameBoxW = 124;

        private Point personFindBtnP = new Point(431, 37);
        private int personFindBtnW = 75;

        /// <summary>
        /// Reacts only when the button becomes checked. When it is unchecked, the newly checked
        /// radio's handler sets the visible state instead.
        /// </summary>
        private void OrganizationRdo_CheckedChanged(object sender, EventArgs e)
        {
            if ( OrganizationRdo.Checked )
            {
                personNameLbl.Visible = true;
                personDDL.Visible = true;
                personDDL.Enabled = true;
                personFirstNameLbl.Visible = false;
                personFirstNameBox.Visible = false;
                personLastNameLbl.Visible = false;
                personLastNameBox.Visible = false;
                personFindBtn.Visible = false;                
            }            
        }

        private void PersonRdo_CheckedChanged(object sender, EventArgs e)
        {
            if ( PersonRdo.Checked )
            {
                personNameLbl.Visible = false;
                personDDL.Visible = false;
                personFirstNameBox.Enabled = true;
                personLastNameBox.Enabled = true;
                personFirstNameLbl.Visible = true;
                personFirstNameBox.Visible = true;
                personLastNameLbl.Visible = true;
                personLastNameBox.Visible = true;
                personFindBtn.Visible = true;
                personFindBtn.Enabled = true;
            }
        }

        /// <summary>
        /// Anyone changes no visibility, so the controls of the previous mode stay shown but
        /// disabled.
        /// </summary>
        private void AnyoneRdo_CheckedChanged(object sender, EventArgs e)
        {
            if (AnyoneRdo.Checked)
            {
                personDDL.Enabled = false;
                personFindBtn.Enabled = false;
                personFirstNameBox.Enabled = false;
                personLastNameBox.Enabled = false;
            }
        }

        /// <summary>
        /// The name boxes go to FindPersonCtl by ref so the search can fill them. ShowDialog blocks
        /// until the popup closes, and only then is the selection read.
        /// </summary>
        private void personFindBtn_Click(object sender, EventArgs e)
        {
            Boolean wrapintoView = false;

            Form popup = new Form();

            findPerson = new FindPersonCtl(ref personLastNameBox, ref personFirstNameBox, true, wrapintoView);
            findPerson.Dock = DockStyle.Fill;
            popup.Controls.Add(findPerson);
            popup.BackColor = CommonFunctions.GetHITRACKColor(CommonFunctions.HITRACKColors.formbackground);
            popup.MinimizeBox = false;
            popup.MaximizeBox = false;
            popup.ControlBox = false;

            popup.Icon = null;
            popup.Text = "Find Responsible Person - Recommended Actions";
            popup.WindowState = FormWindowState.Normal;
            popup.StartPosition = FormStartPosition.CenterParent;
            popup.Width = 750;
            popup.Height = 650;
            popup.ShowDialog();

            // A cancelled search leaves personGuid and PersonGuidBox as they were.
            if (findPerson != null && findPerson.SelectionMade)
            {
                PersonGuidBox.Text = findPerson.PersonGuid.ToString();
                personGuid = findPerson.PersonGuid;
            }
        }

        /// <summary>
        /// Checks run in order: Organization with a selected value, then Person, else both empty.
        /// If Organization is checked but nothing is selected, both Guids are cleared. In Person
        /// mode with personGuid empty and any of the three boxes blank, refPersonGuid is left
        /// unchanged, so the caller keeps its prior value.
        /// </summary>
        public void getGuids(ref Guid refPersonGuid, ref Guid refPartyGuid )
        {
            if ( OrganizationRdo.Checked && personDDL.SelectedValue != null )
            {
                refPartyGuid = ( Guid ) personDDL.SelectedValue;
                refPersonGuid = Guid.Empty;
            }
            else if ( PersonRdo.Checked )
            {
                refPartyGuid = Guid.Empty;
                if (personGuid != Guid.Empty)
                    refPersonGuid = personGuid;
                else if ( PersonGuidBox.Text != "" && personFirstNameBox.Text != "" && personLastNameBox.Text != "" )
                    refPersonGuid = new Guid(PersonGuidBox.Text);
            }
            else
                refPersonGuid = refPartyGuid = Guid.Empty;           
        }

        /// <summary>
        /// Replaced by a new FindPersonCtl on each Find click.
        /// </summary>
        public FindPersonCtl findPerson { get; set; }
        public string StrForPopUp { get; set; }
        /// <summary>
        /// Reset to Empty by SetupUI and set by a successful search; in Person mode getGuids
        /// prefers it over PersonGuidBox.
        /// </summary>
        public Guid personGuid = Guid.Empty;
    }
}
