/*
 * These tests drive the program's settings screens (facility merge sources, medical people,
 * facility assignment, user groups, users, nurseries, facility settings and letter usage) against
 * the database named by TestDb.ConnectionString. Private controls and event handlers are reached
 * by reflection through Field and Call, and handlers run with a null sender as a click would run
 * them. Most tests fill in the shared static MainForm.Session connection string and user before
 * they build a screen. Many show the screen on a throwaway Form and pump Application.DoEvents so
 * layout and binding finish before any assertion. Rows a test stores are removed again in a
 * finally block.
 */
using System;
using System.Collections;
using System.Data;
using System.Data.SqlClient;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Controls;
using HiTrack_4_Win_PL.Controls.Setup;
using HiTrack_4_Win_PL.Forms;
using Xunit;

namespace WinPL.Tests
{
    /// <summary>
    /// Settings pages on screen: a facility's Merge Sources grid after a Save, the Medical
    /// People list after a person is saved, a person's Facility Assignment, a new user group in
    /// Users, and the Users grid after a save.
    /// </summary>
    public class SettingsScreenTests
    {
        // A screen's own control, and its event handler called as a click calls it (the baby screens' tests too).
        internal static object Field(object owner, string name)
        {
            // GetField with NonPublic|Instance searches only the runtime type's own non-public
            // fields, so a misspelled name or a field declared on a base class gives null.
            // GetValue then throws a NullReferenceException and the test fails there.
            return owner.GetType().GetField(name, BindingFlags.NonPublic | BindingFlags.Instance).GetValue(owner);
        }

        /// <summary>
        /// Runs a private (object, EventArgs) handler as the control would raise it. The sender is
        /// null and e defaults to EventArgs.Empty, so the handler must not read the sender.
        /// Anything the handler throws reaches the test wrapped in a TargetInvocationException.
        /// </summary>
        internal static object Call(object owner, string name, EventArgs e = null)
        {
            return owner.GetType().GetMethod(name, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(owner, new object[] { null, e ?? EventArgs.Empty });
        }

        // A facility's Merge Sources page, shown on the form.
        private static FacilityMaint MergeSourcesPage(Form form, Guid facility)
        {
            // The merge sources for the facility are loaded before the page is docked or shown.
            FacilityMaint page = new FacilityMaint();
            page.ShowMergeSourcesForFacilityExternal(facility, "Main Facility");
            page.Dock = DockStyle.Fill;
            // A 900 x 700 form gives the docked page room to lay out its grid, so VisibleRowCount
            // later counts more than a row or two.
            form.Size = new System.Drawing.Size(900, 700);
            form.Controls.Add(page);
            form.Show();
            // Pumps the messages that Show posted so the grid is bound and laid out before the
            // caller looks at it.
            Application.DoEvents();
            return page;
        }

        private static void DeleteMergeSources(Guid facility, string name)
        {
            // Loads every equipment row of the facility and deletes each one whose EquipmentName
            // matches. The name is pasted into a DataTable.Select filter, which holds here because
            // test names are "Ward " plus hex digits and contain no quote.
            Equipment sources = new Equipment(TestDb.ConnectionString, "admin", 60);
            sources.LoadData(facility);
            string message = "";
            // Select returns every match, so the two rows that AMergeSourceWithoutAPathShowsNone
            // stores under one name are both deleted.
            foreach (DataRow saved in sources.MyDataSet().Tables["Equipment"].Select("EquipmentName = '" + name + "'"))
                sources.DeleteEquipment((int)saved["ID"], ref message);
        }

        // Main Facility's page, Add, a name and a path, Save: the new source is in the grid, which
        // takes a click.
        [Fact]
        public void ASavedMergeSourceIsShownInTheGrid()
        {
            Display.Ensure();
            MainForm.Session.DataConnection.ConnectString = TestDb.ConnectionString;
            MainForm.Session.User.Name = "admin";
            // The Main Facility's id, the same one UnusedLetters uses as @f.
            Guid facility = new Guid("115A570F-AA48-547A-B5AE-B920032BB189");
            // Eight hex digits from a new Guid, giving names such as "Ward 3f2a9c1b". Each run
            // gets its own name, so rows left over from an earlier run cannot match.
            string name = "Ward " + Guid.NewGuid().ToString("N").Substring(0, 8);
            // The folder has to exist on disk, because it is what the page's folder picker holds
            // as the source's path.
            string folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), name)).FullName;
            try
            {
                using (Form form = new Form())
                {
                    FacilityMaint page = MergeSourcesPage(form, facility);

                    // Add is pressed first, so the name and path typed next belong to a new source
                    // and not to whichever row is selected.
                    Call(page, "btnAdd_Click");
                    ((TextBox)Field(page, "txtSourceName")).Text = name;
                    ((FolderDialog)Field(page, "fdMergeSourcePath")).Path = folder;
                    Call(page, "btnSaveMS_Click");
                    // Lets the grid process the rebinding that the save triggers before it is
                    // read.
                    Application.DoEvents();

                    DataGrid grid = (DataGrid)Field(page, "dgdMergeSources");
                    // The grid's CurrencyManager lists the rows in the order the grid shows them,
                    // so an index found in List is a grid row index.
                    CurrencyManager shown = (CurrencyManager)grid.BindingContext[grid.DataSource];
                    int row = 0;
                    // If the name is never listed, row runs past the end of List and the indexer
                    // throws, which fails the test rather than looping for ever.
                    while (!name.Equals(((DataRowView)shown.List[row])["EquipmentName"]))
                        row++;
                    // The row must lie within the rows the grid shows from the top. For example,
                    // with 10 rows visible, a new source listed at index 12 would fail.
                    Assert.True(row < grid.VisibleRowCount);
                    grid.Focus();
                }
            }
            finally
            {
                DeleteMergeSources(facility, name);
                // Directory.Delete without recursion needs the folder to be empty; nothing is
                // written into it here.
                Directory.Delete(folder);
            }
        }

        // Main Facility's Merge Sources, a source with a path picked, then one stored without a
        // path: the path box is emptied, so a Save does not give it the first source's path.
        [Fact]
        public void AMergeSourceWithoutAPathShowsNone()
        {
            Display.Ensure();
            MainForm.Session.DataConnection.ConnectString = TestDb.ConnectionString;
            MainForm.Session.User.Name = "admin";
            Guid facility = new Guid("115A570F-AA48-547A-B5AE-B920032BB189");
            string name = "Ward " + Guid.NewGuid().ToString("N").Substring(0, 8);
            using (SqlConnection cn = new SqlConnection(TestDb.ConnectionString))
            {
                cn.Open();
                // Two rows share the name: the first has a path, the second a NULL File_Location.
                // The order matters, because the grid is later moved from the first to the second.
                foreach (object path in new object[] { Path.GetTempPath(), DBNull.Value })
                    using (SqlCommand cmd = new SqlCommand("INSERT INTO Equipment (ID, Equipment_Type, EquipmentName, File_Location) SELECT MAX(ID) + 1, 80, @name, @path FROM Equipment; " +
                        "INSERT INTO Equipment_Used_At_Facility (equip_id, facility_id) SELECT MAX(ID), @facility FROM Equipment", cn))
                    {
                        cmd.Parameters.AddWithValue("@name", name);
                        cmd.Parameters.AddWithValue("@path", path);
                        cmd.Parameters.AddWithValue("@facility", facility);
                        cmd.ExecuteNonQuery();
                    }
            }
            try
            {
                using (Form form = new Form())
                {
                    FacilityMaint page = MergeSourcesPage(form, facility);

                    DataGrid grid = (DataGrid)Field(page, "dgdMergeSources");
                    // Here the grid's DataSource is used directly as a DataView; its rows are
                    // indexed in the same order the grid's CurrentRowIndex counts them.
                    DataView shown = (DataView)grid.DataSource;
                    // The first pass selects the row that has a path, which puts a path in the
                    // picker. The second pass selects the row with no path. IsNull(...) !=
                    // withPath picks the row with a path when withPath is true, and the NULL one
                    // when it is false.
                    foreach (bool withPath in new bool[] { true, false })
                        for (int row = 0; row < shown.Count; row++)
                            if (name.Equals(shown[row]["EquipmentName"]) && shown[row].Row.IsNull("File_Location") != withPath)
                                grid.CurrentRowIndex = row;
                    // After the move the picker must be empty, not still hold the temporary path
                    // from the first row.
                    Assert.Equal(string.Empty, ((FolderDialog)Field(page, "fdMergeSourcePath")).Path);
                }
            }
            finally
            {
                DeleteMergeSources(facility, name);
            }
        }

        // A person's Facility Assignment: Main Facility unchecked, another checked, Save: the
        // person is known to the other facility alone.
        [Fact]
        public void APersonMovedToAnotherFacilityIsKnownToItAlone()
        {
            Display.Ensure();
            MainForm.Session.DataConnection.ConnectString = TestDb.ConnectionString;
            MainForm.Session.User.Name = "admin";
            Guid main = new Guid("115A570F-AA48-547A-B5AE-B920032BB189"), other = Guid.NewGuid();
            // The new facility's columns are passed by name in a Hashtable. It gets a fresh id and
            // a party name of "F " plus its 32 hex digits, so it is unique on each run.
            Hashtable fields = new Hashtable();
            fields["id"] = other;
            fields["party_name"] = "F " + other.ToString("N");
            fields["facility_type"] = new Guid("FFF0BBBB-FA1C-4398-9230-045D3CE59601");
            fields["visibility"] = (short)1;
            // alt_id and aggregate_site_id are given DBNull.Value, not left out of the table.
            fields["alt_id"] = fields["aggregate_site_id"] = DBNull.Value;
            fields["change_user_id"] = "admin";
            new Facility(TestDb.ConnectionString, "admin", 60).AddFacility(fields);
            MedicalPersons people = new MedicalPersons(TestDb.ConnectionString, 60);
            Guid person = Guid.NewGuid();
            // The person starts out known to Main Facility only.
            people.AddPersonKnownToFacility(person, main, Guid.Empty, "admin");
            FacilityAssignment assignment = new FacilityAssignment();
            // LoadData comes before loading the person's assignment, so the facility list exists
            // when the person's checks are applied to it. No window is shown for this control.
            assignment.LoadData();
            assignment.LoadFacilityAssignmentForParty(person);

            assignment.SetFacilityAssignment(main, false);
            assignment.SetFacilityAssignment(other, true);
            // The person's assignment is saved with false and Guid.Empty as its other two
            // arguments.
            assignment.SaveFacilityAssignmentForParty(person, false, Guid.Empty);

            // Assert.Equal compares the sequences element by element. A leftover Main Facility
            // row, or a second row for the new facility, therefore makes the lists differ.
            Assert.Equal(new[] { other }, people.KnownToFacilities(person).Rows.Cast<DataRow>().Select(r => (Guid)r["facility_id"]));
        }

        // Medical People, Add Person: no part of City or State lies under the Facility Assignment
        // box (placed by the page's first layout), so a click anywhere on them lands in them.
        [Fact]
        public void CityAndStateLieClearOfTheFacilityBox()
        {
            Display.Ensure();
            MedicalPerson page = new MedicalPerson();
            // No form is shown. Only the layout done by SetupUI is checked.
            page.SetupUI();
            PersonDetails details = (PersonDetails)Field(page, "contact_person");
            Control facilities = (Control)Field(page, "fa_medperson");
            foreach (string name in new[] { "txtCity", "txtState" })
            {
                Control box = (Control)Field(details, name);
                // The box's bounds are relative to the details control, so they are shifted by
                // details' Left and Top into the container's coordinates, where facilities.Bounds
                // is measured. The name is the assertion's message, so a failure says which box
                // overlaps.
                Assert.False(facilities.Bounds.IntersectsWith(new System.Drawing.Rectangle(details.Left + box.Left, details.Top + box.Top, box.Width, box.Height)), name);
            }
        }

        // Medical People, "Lee [" typed in Search, Audiologist picked: the one audiologist whose
        // name holds it is listed.
        [Fact]
        public void ASearchWithABracketListsTheNameThatHoldsIt()
        {
            Display.Ensure();
            MedicalPerson page = new MedicalPerson();
            page.SetupUI();
            // A hand-made table replaces the database lookup. It has two rows that both start with
            // "Lee", and only the first contains "Lee [".
            DataTable audiologists = new DataTable("MedicalPersons");
            audiologists.Columns.Add("fullName");
            audiologists.Columns.Add("organization");
            audiologists.Columns.Add("visibility", typeof(int));
            audiologists.Rows.Add("Lee [Jr], Ann", "", 1);
            audiologists.Rows.Add("Lee, Bob", "", 1);
            // The table is placed in slot 1 of the page's private tables array, which matches
            // SelectedIndex 1 below. The other slots stay null.
            page.GetType().GetField("tables", BindingFlags.NonPublic | BindingFlags.Instance).SetValue(page, new DataTable[] { null, audiologists, null, null });
            using (Form form = new Form())
            {
                form.Controls.Add(page);
                form.Show();
                ((TextBox)Field(page, "txtSearch")).Text = "Lee [";
                ((ComboBox)Field(page, "ddlPersonType")).SelectedIndex = 1;
                // The handler is called explicitly after both the text and the type are set, so
                // the listing is rebuilt with both in place.
                Call(page, "ddlPersonType_SelectedIndexChanged");
                // Exactly one row is expected: "Lee [Jr], Ann" contains the text, while "Lee, Bob"
                // only shares its prefix.
                Assert.Equal(1, ((CurrencyManager)Field(page, "manager")).Count);
            }
        }

        // Medical People selects the saved person by scrolling to it; both people fit the list.
        [Fact]
        public void TheOtherPeopleStayInSightWhenTheSavedOneIsSelected()
        {
            Display.Ensure();
            DataTable people = new DataTable("MedicalPersons");
            people.Columns.Add("FullName");
            people.Rows.Add("Sara Screenone");
            people.Rows.Add("Sam Screentwo");
            using (Form form = new Form())
            {
                ScrollableDataGrid grid = new ScrollableDataGrid();
                grid.ReadOnly = true;
                grid.Dock = DockStyle.Fill;
                form.Controls.Add(grid);
                form.Show();
                // The data source is bound after the form is shown, and then DoEvents lets the
                // grid lay out its rows.
                grid.DataSource = new DataView(people);
                Application.DoEvents();

                // Scrolls to the last of the two rows, the way the list selects a person after a
                // save.
                grid.ScrollToRow(1);

                // A count of 2 means the first row was not scrolled out of view to bring row 1
                // into sight.
                Assert.Equal(2, grid.VisibleRowCount);
            }
        }

        private static void SignIn()
        {
            Display.Ensure();
            MainForm.Session.DataConnection.ConnectString = TestDb.ConnectionString;
            MainForm.Session.User.Name = "admin";
            // Besides the connection and user, this also loads the facility's Settings into the
            // session, which the users and groups tests need.
            MainForm.Session.Facility.Settings = new Settings(TestDb.ConnectionString, "admin", 60);
            MainForm.Session.Facility.Settings.LoadData();
        }

        // User Groups, a name, Add: Users opened next offers the new group.
        [Fact]
        public void AnAddedUserGroupIsOfferedInUsers()
        {
            SignIn();
            // "G " plus eight hex digits, so the description filter below matches only this run's
            // group.
            string name = "G " + Guid.NewGuid().ToString("N").Substring(0, 8);
            GroupsCtl groups = new GroupsCtl();
            // The groups control is loaded before the name is typed and Add is pressed.
            groups.LoadGroupsCtl();
            ((TextBox)Field(groups, "txtName")).Text = name;
            Call(groups, "btnAdd_Click");
            try
            {
                UsersCtl users = new UsersCtl();
                // A new UsersCtl is built after the Add, so its group list is read fresh.
                users.LoadData();
                // Assert.Single requires exactly one group with that description among the Users
                // screen's choices.
                Assert.Single(((LockableDDL)Field(users, "lckGroup")).DataSource.Select("description = '" + name + "'"));
            }
            finally
            {
                // The group deleted is whatever the groups combo has selected after Add. If
                // nothing is selected, the cast of SelectedValue to Guid throws.
                new UserMaintainence(TestDb.ConnectionString, "admin", 60).DeleteUserGroup((Guid)((ComboBox)Field(groups, "cboGroups")).SelectedValue);
            }
        }

        // Users, loaded and shown on the form.
        private static UsersCtl UsersPage(Form form)
        {
            UsersCtl page = new UsersCtl();
            page.Dock = DockStyle.Fill;
            // A 1000 x 800 form leaves the users grid room for its rows.
            form.Size = new System.Drawing.Size(1000, 800);
            form.Controls.Add(page);
            // Data is loaded after the page joins the form but before the form is shown.
            page.LoadData();
            form.Show();
            Application.DoEvents();
            return page;
        }

        // Users after a user's save (which reloads the settings the list shows, as after any
        // save but the first, and lists the users again): a click on the new row makes it the
        // one Edit opens.
        [Fact]
        public void TheClickedUserIsTheOneEditedAfterASave()
        {
            SignIn();
            UserMaintainence bl = new UserMaintainence(TestDb.ConnectionString, "admin", 60);
            Guid user = Guid.NewGuid();
            using (Form form = new Form())
            {
                UsersCtl page = UsersPage(form);
                // The user is created after the page has loaded, so it is missing from the grid
                // until the reload below.
                bl.CreateUser(user, "u" + user.ToString("N").Substring(0, 8), "Passw0rd!", DateTime.Today.AddYears(1), true, Guid.Empty, new Guid[0]);
                try
                {
                    // The settings are reloaded first and the grid relisted second, the same order
                    // a save follows.
                    MainForm.Session.Facility.Settings.LoadData();
                    page.PopulateUserGrid();
                    Application.DoEvents();

                    DataGrid grid = (DataGrid)Field(page, "dataGridUsers");
                    // The page's own CurrencyManager field is read, so the row index comes from
                    // the list the page binds to.
                    CurrencyManager shown = (CurrencyManager)Field(page, "HTCurrencyManager");
                    int row = 0;
                    while (!user.Equals(((DataRowView)shown.List[row])["id"]))
                        row++;
                    // Setting CurrentCell acts as a click on the found row. The assertion checks
                    // that the page's CurrencyManager moved to that same user.
                    grid.CurrentCell = new DataGridCell(row, 0);
                    Assert.Equal(user, ((DataRowView)shown.Current)["id"]);
                }
                finally
                {
                    // Deleted in finally, so a failed assertion still removes the user.
                    bl.DeleteUser(user);
                }
            }
        }

        // Users, the lockout box changed, a user opened with Edit and changed, the screen left
        // and its lockout change saved: the user's change is still asked about, and Cancel stays.
        [Fact]
        public void LeavingUsersAfterSavingTheLockoutStillAsksAboutTheEditedUser()
        {
            BabyScreenTests.OpenBaby();
            // The wait cursor is set on the main window: its Form part is made.
            typeof(Form).GetConstructor(Type.EmptyTypes).Invoke(MainForm.htNav.MainForm, null);
            // The current lockout flag is read so the test can flip it, and put it back in
            // finally.
            bool lockout = HiTrack_4.BusinessLayer.Common.AccountLockoutEnabled(TestDb.ConnectionString);
            bool asked = false;
            // A WinForms Timer ticks on the UI thread through the message loop. A modal dialog's
            // own loop therefore fires it while ShowDialog blocks the test.
            Timer answer = new Timer { Interval = 200 };
            answer.Tick += delegate
            {
                // The list of modal forms is copied first, because setting DialogResult closes a
                // form while the loop runs.
                foreach (Form f in Application.OpenForms.Cast<Form>().Where(f => f.Modal).ToList())
                {
                    asked |= f.Text == "HI*TRACK Unsaved Changes";
                    // The unsaved-changes dialog gets Cancel and every other modal form gets Yes.
                    // Setting DialogResult on a modal form ends its ShowDialog.
                    f.DialogResult = f.Text == "HI*TRACK Unsaved Changes" ? DialogResult.Cancel : DialogResult.Yes;
                }
            };
            try
            {
                using (Form form = new Form())
                {
                    UsersCtl page = UsersPage(form);
                    ((CheckBox)Field(page, "chkLockAccountsAfter")).Checked = !lockout;
                    Call(page, "btnEdit_Click");
                    ((TextBox)Field(page.ctrlDemographics, "txtCity")).Text += "x";
                    // The timer starts just before ValidateSelf, so only the dialogs raised on
                    // leaving are answered.
                    answer.Start();

                    // ValidateSelf is the private check made when leaving the screen. False means
                    // leaving was refused, which matches the Cancel given to the unsaved-changes
                    // question.
                    Assert.False((bool)typeof(UsersCtl).GetMethod("ValidateSelf", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(page, null));
                    Assert.True(asked);
                }
            }
            finally
            {
                answer.Dispose();
                Settings settings = MainForm.Session.Facility.Settings;
                // The flag is stored back as "Y" or "N", from the value read before the test.
                HiTrack_4.BusinessLayer.Common.SaveLockoutParameterSetting(ref settings, lockout ? "Y" : "N");
            }
        }

        // Nurseries: a hidden level whose description is corrected stays hidden.
        [Fact]
        public void AnEditedHiddenNurseryStaysHidden()
        {
            Display.Ensure();
            MainForm.Session.DataConnection.ConnectString = TestDb.ConnectionString;
            MainForm.Session.User.Name = "admin";
            CodeTable codes = new CodeTable(TestDb.ConnectionString, "admin", 60);
            Guid code = codes.GetNextGuid();
            string name = "Ward " + code.ToString("N").Substring(0, 8);
            // A nursery row is stored directly with a fresh code, a unique description and a date
            // of 1 January 1900. The test name and the final assertion treat it as hidden, with
            // visibility 0.
            codes.codeTableInsert(code, "", name, new DateTime(1900, 1, 1), 0, CodeTableMaint.NURSERY_TABLE);
            try
            {
                using (Form form = new Form())
                {
                    CodeTableMaint page = new CodeTableMaint();
                    form.Controls.Add(page);
                    form.Show();
                    // InitControl runs after the form is shown.
                    page.InitControl(true);
                    DataGridView grid = (DataGridView)Field(page, "dgvEntries");
                    // First throws if the new row is not listed. The selection is made on the
                    // description cell, so the page edits that row.
                    grid.CurrentCell = grid.Rows.Cast<DataGridViewRow>().First(r => name.Equals(r.Cells["description"].Value)).Cells["description"];
                    ((TextBox)Field(page, "txtDescription")).Text = name + " II";
                    Call(page, "btnSave_Click");
                }
                // Read back from the database after the form is disposed, so the check does not
                // depend on what the page still holds.
                DataRow saved = codes.getFullCodeTableList(CodeTableMaint.NURSERY_TABLE).Tables[CodeTable.DAC_TABLE_NAME].Rows.Cast<DataRow>().First(r => (Guid)r["code"] == code);
                Assert.Equal(name + " II", saved["description"]);
                // Convert.ToInt32 accepts whichever integer type the visibility column comes back
                // as.
                Assert.Equal(0, Convert.ToInt32(saved["visibility"]));
            }
            finally
            {
                codes.codeTableDelete(code, CodeTableMaint.NURSERY_TABLE);
            }
        }

        // Settings, the facility's Other page, Baby Minimum DOB a month ahead, Save: refused, and
        // the stored minimum stays as it was.
        [Fact]
        public void AFutureMinimumBirthDateIsNotStored()
        {
            BabyScreenTests.OpenBaby();
            // The facility the session opened with, from OpenBaby.
            Guid facility = MainForm.Session.Facility.Id;
            // a new setting's id is taken on a connection made from the settings' string
            Settings settings = MainForm.Session.Facility.Settings = new Settings(TestDb.ConnectionString + ";Persist Security Info=True", "admin", 60);
            settings.LoadData();
            // All the facility's parameters, with "F" as the second argument. They are filtered by
            // the section list and "P" on the next line.
            DataTable all = settings.GetSettingsDataSet(facility, "F").Tables["NiceParameters"];
            HiTrack_4_Win_PL.Controls.Settings.GenericSettingsListDisplay page = new HiTrack_4_Win_PL.Controls.Settings.GenericSettingsListDisplay("Other");
            page.LoadData(settings.FilterExistingNiceParametersDataTable(ref all, "Advanced Settings|Baby Demographics|Baby List", "P"), "F");
            bool none = false;
            // The value stored before the test, which must still be there after the refused save.
            string stored = settings.RequestSettingValue("Baby_Minimum_DOB", Guid.Empty, facility, Guid.Empty, Guid.Empty, ref none);
            Timer ok = new Timer { Interval = 200 };
            // Each tick answers OK to the first modal form it finds, then stops looking, so the
            // refusal message does not block Save.
            ok.Tick += delegate { foreach (Form open in Application.OpenForms) if (open.Modal) { open.DialogResult = DialogResult.OK; return; } };
            try
            {
                ok.Start();
                object list = Field(page, "settingsList1");
                // Walks the page's private setting entries to find the one described as "Baby
                // Minimum DOB" and puts a date one month ahead into its picker.
                foreach (Control entry in (Array)Field(list, "AllSettingsEntries"))
                    if ((string)entry.GetType().GetProperty("ShortDescription").GetValue(entry) == "Baby Minimum DOB")
                        ((DateTimePicker)Field(entry, "EntryControl")).Value = DateTime.Today.AddMonths(1);
                Call(page, "btnSave_Click");

                // A new Settings object reads the stored values again, so nothing cached in the
                // page's Settings can hide a write.
                Settings reread = new Settings(TestDb.ConnectionString, "admin", 60);
                reread.LoadData();
                Assert.Equal(stored, reread.RequestSettingValue("Baby_Minimum_DOB", Guid.Empty, facility, Guid.Empty, Guid.Empty, ref none));
            }
            finally
            {
                // The timer is stopped but not disposed.
                ok.Stop();
                // a minimum stored by the page is taken out again
                using (SqlConnection cn = new SqlConnection(TestDb.ConnectionString))
                using (SqlCommand cmd = new SqlCommand("DELETE FROM Setting WHERE parameter_code = 'C8A0DAF6-E375-5868-AF6E-9A217164C6DA' AND obj_id = @facility AND obj_type = 'F' AND value = @future", cn))
                {
                    cmd.Parameters.AddWithValue("@facility", facility);
                    // Today plus one month in the current culture's short date form, so only a row
                    // holding that exact text is removed.
                    cmd.Parameters.AddWithValue("@future", DateTime.Today.AddMonths(1).ToShortDateString());
                    cn.Open();
                    cmd.ExecuteNonQuery();
                }
            }
        }

        // Settings, Letters: Main Facility uses every letter, so the first box is drawn ticked
        // as the second is.
        [Fact]
        public void TheLetterUsageGridShowsTheFirstLetterTicked()
        {
            BabyScreenTests.OpenBaby();
            HiTrack_4_Win_PL.Controls.Settings.LetterUsage page = new HiTrack_4_Win_PL.Controls.Settings.LetterUsage();
            // The page loads its data before it joins a form.
            page.LoadData();
            using (Form form = new Form())
            {
                page.Dock = DockStyle.Fill;
                form.Size = new System.Drawing.Size(700, 500);
                form.Controls.Add(page);
                form.Show();
                Application.DoEvents();
                DataGrid grid = (DataGrid)Field(page, "dgdletterusage");
                using (System.Drawing.Bitmap shot = new System.Drawing.Bitmap(grid.Width, grid.Height))
                {
                    // DrawToBitmap renders the grid at the bitmap's origin, so GetCellBounds
                    // coordinates, which are relative to the grid, index the same pixels.
                    grid.DrawToBitmap(shot, new System.Drawing.Rectangle(0, 0, grid.Width, grid.Height));
                    // Counts the pixels with brightness below 0.3 in column 1 of a row. A drawn
                    // tick adds dark pixels, so an unticked box would give a smaller count than a
                    // ticked one.
                    Func<int, int> dark = row =>
                    {
                        System.Drawing.Rectangle cell = grid.GetCellBounds(row, 1);
                        int n = 0;
                        for (int x = cell.Left; x < cell.Right; x++)
                            for (int y = cell.Top; y < cell.Bottom; y++)
                                if (shot.GetPixel(x, y).GetBrightness() < 0.3) n++;
                        return n;
                    };
                    // Rows 0 and 1 must render the same number of dark pixels in the tick column.
                    Assert.Equal(dark(1), dark(0));
                }
            }
        }

        // Settings, Letters, the list sorted by a click on its Description header, the first
        // letter shown unticked, Save: that letter is the one Main Facility no longer uses.
        [Fact]
        public void TheLetterUntickedInASortedListIsTheOneLeftUnused()
        {
            BabyScreenTests.OpenBaby();
            HiTrack_4_Win_PL.Controls.Settings.LetterUsage page = new HiTrack_4_Win_PL.Controls.Settings.LetterUsage();
            page.LoadData();
            try
            {
                using (Form form = new Form())
                {
                    page.Dock = DockStyle.Fill;
                    form.Size = new System.Drawing.Size(700, 500);
                    form.Controls.Add(page);
                    form.Show();
                    Application.DoEvents();
                    DataGrid grid = (DataGrid)Field(page, "dgdletterusage");
                    System.Drawing.Rectangle first = grid.GetCellBounds(0, 0);
                    // The press lands 5 pixels right of cell (0,0)'s left edge and 5 pixels above
                    // its top, which is on the column 0 header. OnMouseDown is protected on
                    // Control, and invoking it through reflection dispatches to the grid's
                    // override.
                    typeof(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(grid, new object[] { new MouseEventArgs(MouseButtons.Left, 1, first.Left + 5, first.Top - 5, 0) });
                    grid.CurrentCell = new DataGridCell(0, 1);
                    // With the current cell on row 0's tick column, the page's click handler
                    // toggles that letter.
                    Call(page, "dgdletterusage_Click");
                    // List[0] is the first row in sorted order, so the id is that of the letter
                    // shown first, not the first in load order.
                    Guid unticked = (Guid)((DataRowView)((CurrencyManager)grid.BindingContext[grid.DataSource]).List[0])["id"];

                    // SaveData must report success, and afterwards exactly that letter must lack a
                    // usage row for Main Facility.
                    Assert.True(page.SaveData());
                    Assert.Equal(new[] { unticked }, UnusedLetters("SELECT id FROM letter WHERE id NOT IN (SELECT letter_id FROM letter_usage WHERE facility_id = @f)"));
                }
            }
            finally
            {
                // Puts a usage row back for every letter that has none. The statement returns no
                // rows, so UnusedLetters returns an empty array, which is not used.
                UnusedLetters("INSERT INTO letter_usage (letter_id, facility_id, change_datetime, change_user_id) SELECT id, @f, GETDATE(), 'admin' FROM letter WHERE id NOT IN (SELECT letter_id FROM letter_usage WHERE facility_id = @f)");
            }
        }

        // Main Facility's letters that a statement on letter and letter_usage reads.
        private static Guid[] UnusedLetters(string sql)
        {
            // Runs the statement with @f bound to the Main Facility and returns the first column
            // of each row as a Guid. Guid is parsed from ToString, so the column may be either a
            // uniqueidentifier or text.
            using (System.Data.SqlClient.SqlConnection cn = new System.Data.SqlClient.SqlConnection(TestDb.ConnectionString))
            using (System.Data.SqlClient.SqlCommand cmd = new System.Data.SqlClient.SqlCommand(sql, cn))
            {
                cmd.Parameters.AddWithValue("@f", new Guid("115A570F-AA48-547A-B5AE-B920032BB189"));
                cn.Open();
                using (System.Data.SqlClient.SqlDataReader reader = cmd.ExecuteReader())
                {
                    System.Collections.Generic.List<Guid> ids = new System.Collections.Generic.List<Guid>();
                    while (reader.Read())
                        ids.Add(new Guid(reader[0].ToString()));
                    // A statement that returns no rows gives an empty array.
                    return ids.ToArray();
                }
            }
        }
    }
}
