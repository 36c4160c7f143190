using System;
using System.Data;
using System.Drawing;
using System.Reflection;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Controls;
using HiTrack_4_Win_PL.Controls.Contact;
using HiTrack_4_Win_PL.Forms;
using Xunit;

namespace WinPL.Tests
{
    /// <summary>
    /// Contact entry (Contact Info, a baby's primary contact, a facility group's contact): the
    /// person's fields and the role lists that the save hands to the business layer.
    /// </summary>
    public class ContactEntryTests
    {
        // Contact Info, Demographics and Facility Groups give the entry 704 x 224 or so.
        [Fact]
        public void EveryFieldLiesInsideTheSpaceItsHostsGive()
        {
            Display.Ensure();
            PersonDetails details = new PersonDetails();
            details.Size = new Size(704, 224);
            foreach (Control c in details.Controls)
                Assert.True(c.Right <= 704 && c.Bottom <= 224, c.Name + " " + c.Bounds);
        }

        // A contact entered without a system role is saved with no system use type, as the person
        // search's Other People and the transfer file's plain persons take it.
        [Fact]
        public void ANewContactIsSavedWithoutASystemUseType()
        {
            Display.Ensure();
            Assert.Equal(DBNull.Value, new PersonDetails().GetPersonFields()["system_use_type"]);
        }

        // Medical People, Physician, Add Organization: the save takes the organization's fields and
        // the role's list shows it.
        [Fact]
        public void AnAddedOrganizationIsSavedAndListed()
        {
            Display.Ensure();
            MainForm.Session.User.Name = "admin";
            Guid physician = new Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59641"), facility = Guid.NewGuid();
            PersonDetails details = new PersonDetails();
            details.entry_type = DATA_ENTRY_TYPE.ORGANIZATION;
            details.SystemUseType = physician;
            ((TextBox)typeof(PersonDetails).GetField("txtOrganization", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(details)).Text = "Lakeside Pediatrics";
            PartyInfo parties = new PartyInfo(TestDb.ConnectionString, "admin", 60);
            Guid id = parties.AddParty(details.GetPartyFields(), facility);
            try
            {
                DataTable listed = new MedicalPersons(TestDb.ConnectionString, 60).getMedicalPersons(physician, facility).Tables["MedicalPersons"];
                Assert.Equal("Lakeside Pediatrics", listed.Rows[0]["FullName"]);
            }
            finally
            {
                parties.DeleteParty(id);
            }
        }

        // The save swaps the boxes' tables into the contacts' data set, which the list's reload
        // then clears; the boxes still on screen must keep their roles.
        [Fact]
        public void RolesStayReadableAfterTheSavedTablesAreReloaded()
        {
            Display.Ensure();
            DataTable roles = new DataTable("RoleGroup1");
            roles.Columns.Add("contact_role_type", typeof(Guid));
            roles.Columns.Add("description");
            roles.Columns.Add("selected");
            roles.Rows.Add(Guid.NewGuid(), "Head Nurse", "Y");
            roles.Rows.Add(Guid.NewGuid(), "Employee", "N");
            DataBoundCheckedListBox box = new DataBoundCheckedListBox();
            box.ValueMember = "contact_role_type";
            box.DisplayMember = "description";
            box.BooleanMember = "selected";
            box.DataSource = roles;
            box.BindData(DataBoundCheckedListBox.CheckingLogic.Internal);
            DataSet contacts = new DataSet();

            contacts.Tables.Add(box.RefreshDataSetWithChanges());
            contacts.Tables["RoleGroup1"].Clear();

            Assert.Equal(new[] { "Head Nurse" }, box.CheckedTextContents);
        }

        // A baby's Contacts, the second of two contacts picked, the Delete key: the Delete button's
        // question, Yes, and the contact left takes a click.
        [Fact]
        public void TheDeleteKeyAsksBeforeAContactLeaves()
        {
            Guid baby = BabyScreenTests.OpenBaby();
            DataTable rights = new DataTable();
            rights.Columns.Add("id", typeof(Guid));
            rights.Columns.Add("description");
            rights.Rows.Add(Guid.NewGuid(), "Edit Existing Records");
            MainForm.Session.User.setAccessRights(rights);
            Contacts contacts = new Contacts(TestDb.ConnectionString, baby, "B", "A");
            contacts.SetSessionVariables("admin", 60);
            contacts.LoadData(baby);
            string msg = "";
            foreach (string role in new[] { "CAAABBBB-FA1C-4398-9230-045D3CE59641", "CAAABBBB-FA1C-4398-9230-045D3CE59644" })
                Assert.True(contacts.AddContactRole(Guid.NewGuid(), new Guid(role), ref msg), msg);
            using (Form form = new Form { Size = new Size(800, 700) })
            {
                ContactControl control = new ContactControl { Dock = DockStyle.Fill };
                form.Controls.Add(control);
                form.Show();
                control.LoadData(RELATION_MODE.BABY, baby);
                DataGrid grid = (DataGrid)SettingsScreenTests.Field(control, "contacts_grid");
                Assert.Equal(1, DeleteKeyOnTheSecondRowThenClickTheFirst(grid));
                Assert.Equal(1, ((DataView)grid.DataSource).Count);
            }
        }

        // Picks a grid's second row, presses the Delete key, answers Yes to each question and clicks
        // the first row; gives how many questions were asked.
        internal static int DeleteKeyOnTheSecondRowThenClickTheFirst(DataGrid grid)
        {
            MethodInfo down = typeof(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic | BindingFlags.Instance);
            Action<int> click = row => { Rectangle cell = grid.GetCellBounds(row, 0); down.Invoke(grid, new object[] { new MouseEventArgs(MouseButtons.Left, 1, cell.X + 2, cell.Y + 2, 0) }); };
            click(1);
            object[] key = { Message.Create(grid.Handle, 0x100, (IntPtr)Keys.Delete, IntPtr.Zero) };
            Message m = (Message)key[0];
            int asked = MergeDataTests.MessageBoxes(() =>
            {
                if (grid.PreProcessControlMessage(ref m) == PreProcessControlState.MessageNeeded)
                    typeof(Control).GetMethod("WndProc", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(grid, key);
            }, DialogResult.Yes);
            click(0);
            return asked;
        }
    }
}
