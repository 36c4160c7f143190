/*
 * Drives the baby screens and entry controls of the Windows client against the test database, with
 * the signed-in state written straight onto MainForm's static Session. Every test starts with
 * OpenBaby, which sets up that session and a Navigator over a MainForm whose constructor never
 * ran. Non-public controls and handlers are reached through Field and Call from
 * SettingsScreenTests. Message boxes and questions are answered by a WinForms Timer, whose ticks
 * still run while a modal dialog's message loop blocks the test. The timer is stopped in a finally
 * block beside the database cleanup.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Reflection;
using System.Runtime.Serialization;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL;
using HiTrack_4_Win_PL.Controls;
using HiTrack_4_Win_PL.Controls.Diagnostics;
using HiTrack_4_Win_PL.Forms;
using Xunit;
using static WinPL.Tests.SettingsScreenTests;

namespace WinPL.Tests
{
    /// <summary>
    /// A baby's screens: an entry saved and opened again shows what was chosen and saves again; a
    /// hearing disposition is saved only with a degree of loss.
    /// </summary>
    public class BabyScreenTests
    {
        // Signed in at Main Facility on a baby of its own; the screens' header has no window here.
        internal static Guid OpenBaby()
        {
            Display.Ensure();
            // The session points at the test database before Settings and the protocol engine are
            // made from the same string.
            MainForm.Session.DataConnection.ConnectString = TestDb.ConnectionString;
            MainForm.Session.User.Name = "admin";
            // This fixed facility id is the signed-in facility, and later tests reuse it as the
            // baby's responsible and birth facility.
            MainForm.Session.Facility.Id = new Guid("115A570F-AA48-547A-B5AE-B920032BB189");
            MainForm.Session.Facility.Settings = new Settings(TestDb.ConnectionString, "admin", 60);
            MainForm.Session.Facility.Settings.LoadData();
            MainForm.Session.Facility.InitializeProtocolEngine(TestDb.ConnectionString, "admin", 60);
            // Allocated without its constructor, so no window exists. SuppressFinalize keeps the
            // finalizer that Form inherits from Component from running on this half-built object.
            object main = FormatterServices.GetUninitializedObject(typeof(MainForm));
            GC.SuppressFinalize(main);
            // Navigator's constructor is non-public and takes the main form, and the result goes
            // into the static htNav.
            MainForm.htNav = (Navigator)Activator.CreateInstance(typeof(Navigator), BindingFlags.NonPublic | BindingFlags.Instance, null, new object[] { main }, null);
            // Only a fresh id: no baby row is written here, so tests that need one insert it
            // themselves.
            return MainForm.Session.Baby.Id = Guid.NewGuid();
        }

        /// <summary>
        /// The table name is pasted into the SQL, and only the tests' own fixed names are passed;
        /// the baby id goes in as a parameter.
        /// </summary>
        private static void Delete(string table, Guid baby)
        {
            using (SqlConnection cn = new SqlConnection(TestDb.ConnectionString))
            using (SqlCommand cmd = new SqlCommand("DELETE FROM " + table + " WHERE baby_id = @baby", cn))
            {
                cmd.Parameters.AddWithValue("@baby", baby);
                cn.Open();
                cmd.ExecuteNonQuery();
            }
        }

        // Diagnostics, DxABR, Edit: the test keeps its stimulus as a letter (C, T).
        [Fact]
        public void AnEditedABRTestShowsItsStimulus()
        {
            OpenBaby();
            DxABREntryCtl entry = new DxABREntryCtl();
            DataTable tests = new DataTable();
            foreach (string column in new string[] { "ear", "conduction", "screener_id", "Tester_FullName", "stage_code", "click_vs_tone", "scale" })
                tests.Columns.Add(column);
            tests.Columns.Add("test_date", typeof(DateTime));
            // click_vs_tone holds "T", which must show as Tone Burst, and the other columns are
            // empty or null.
            tests.Rows.Add("R", "A", null, "", null, "T", "n", DateTime.Today);

            entry.Bind(tests.DefaultView[0]);

            Assert.Equal("Tone Burst", entry.ddlStimulus.Text);
        }

        // Diagnostics, Tympanometry, Edit: the test opens on its probe frequency, which a Save writes back.
        [Fact]
        public void AnEditedTympanometryTestShowsItsFrequency()
        {
            OpenBaby();
            TympEntryCtl entry = new TympEntryCtl();
            DataTable tests = new DataTable();
            tests.Columns.Add("ear");
            tests.Columns.Add("Tester_FullName");
            tests.Columns.Add("tymp_probe_frequency", typeof(int));
            tests.Columns.Add("test_date", typeof(DateTime));
            foreach (string column in new string[] { "screener_id", "result", "stage_code" })
                tests.Columns.Add(column, typeof(Guid));
            // The probe frequency is 1000 as an int, the screener is null, and the result and
            // stage are the empty Guid.
            tests.Rows.Add("R", "", 1000, DateTime.Today, null, Guid.Empty, Guid.Empty);

            entry.Bind(tests.DefaultView[0]);

            // Comparing against a boxed value passes only if the list's value is the int 1000, not
            // text.
            Assert.Equal(1000, entry.ddlType.SelectedValue);
        }

        // Diagnostics, OAE and Tympanometry, Edit of a test whose result the baby's lists no
        // longer offer: the result is shown blank, not as the list's last result.
        [Fact]
        public void AnEditedTestWithAnUnlistedResultShowsNoResult()
        {
            OpenBaby();
            MainForm.Session.Baby.ResponsibleFacility.Id = MainForm.Session.Facility.Id;
            MainForm.Session.Baby.ProtocolUsed.Id = new Guid("ABABABAB-FA1C-4398-9230-045D31321600");
            MainForm.Session.Baby.ProtocolState.StateId = new Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643");
            DataTable tests = new DataTable();
            foreach (string column in new string[] { "ear", "Tester_FullName" })
                tests.Columns.Add(column);
            tests.Columns.Add("tymp_probe_frequency", typeof(int));
            tests.Columns.Add("test_date", typeof(DateTime));
            foreach (string column in new string[] { "screener_id", "result", "stage_code", "test_type" })
                tests.Columns.Add(column, typeof(Guid));
            // The result is a new random Guid that no result list can hold, and the same row is
            // bound to both controls.
            tests.Rows.Add("R", "", 1000, DateTime.Today, null, Guid.NewGuid(), Guid.Empty, new Guid("DAF0BBBB-FA1C-4398-9230-045D3CE59699"));

            OAEEntryCtl oae = new OAEEntryCtl();
            oae.Bind(tests.DefaultView[0]);
            TympEntryCtl tymp = new TympEntryCtl();
            tymp.Bind(tests.DefaultView[0]);

            // Each list has more than one entry, so index 0 is the blank chosen over real results,
            // not the only item.
            Assert.True(oae.ddlResult.Items.Count > 1 && tymp.ddlResult.Items.Count > 1);
            Assert.Equal(0, oae.ddlResult.SelectedIndex);
            Assert.Equal(0, tymp.ddlResult.SelectedIndex);
        }

        // Amplification: a right ear's entry, opened again and saved, stays on the right ear.
        [Fact]
        public void AnEditedAmplificationEntryIsSavedAgain()
        {
            Guid baby = OpenBaby();
            try
            {
                using (AmplificationForm form = new AmplificationForm())
                {
                    // Shown first so the form's controls and bindings exist before their values
                    // are set.
                    form.Show();
                    ComboBox ear = (ComboBox)Field(form, "ddlEar");
                    AddAmplificationControl entry = (AddAmplificationControl)Field(form, "ampEntry");
                    // Index 1 of the ear list is the right ear, which shows as Right and is stored
                    // as "R".
                    ear.SelectedIndex = 1;
                    entry.AmplificationTypeDDL.SelectedIndex = 1;
                    entry.DateFitted.Checked = true;
                    Call(form, "btnSave_Click", EventArgs.Empty);
                    // Lets queued window messages run before the grid is used.
                    Application.DoEvents();

                    // Row 0 is the only saved entry of this new baby.
                    Call(form, "grdAmplification_CellDoubleClick", new DataGridViewCellEventArgs(0, 0));
                    Assert.Equal("Right", ear.Text);
                    Call(form, "btnSave_Click", EventArgs.Empty);
                }
                AmplificationDataSet saved = new AmplificationDataSet(TestDb.ConnectionString);
                // Read back from the database, not from the form.
                saved.Fill(new System.Collections.Hashtable { { "babyID", baby } }, "Amplification");
                Assert.Equal("R", saved.Tables["Amplification"].Rows[0]["ear"]);
            }
            finally
            {
                // Runs even when an assertion has failed, so the next run starts without this
                // baby's rows.
                Delete("Amplification", baby);
            }
        }

        // A held code its list leaves out (Pick Lists, "Showed" unticked, or obsoleted in Settings): the
        // entry opened shows it, so Save keeps it; New offers it no more.
        private static void AHeldCodeIsShownUntilNew(string codeTable, bool obsoleted, Func<Form> open, Func<Form, DataTable> entries,
            Action<DataRow, Guid> fill, string doubleClick, Func<Form, ComboBox> box)
        {
            CodeTable codes = new CodeTable(TestDb.ConnectionString, "admin", 60);
            Guid code = Guid.NewGuid();
            // The description is unique per run, taken from the first 8 hex digits of the id.
            // Obsoleted codes get today's date and flag 1, and others get a fixed early date and
            // 0.
            codes.codeTableInsert(code, "", "Held " + code.ToString("N").Substring(0, 8), obsoleted ? DateTime.Today : new DateTime(1900, 1, 1), (short)(obsoleted ? 1 : 0), codeTable);
            try
            {
                using (Form form = open())
                {
                    form.Show();
                    // The row is built on the table behind the form's grid and then filled by the
                    // caller with the held code.
                    DataRow held = entries(form).NewRow();
                    held["id"] = Guid.NewGuid();
                    fill(held, code);
                    entries(form).Rows.Add(held);
                    // The new baby has no other entries, so row 0 is the held one.
                    Call(form, doubleClick, new DataGridViewCellEventArgs(0, 0));
                    // Equal<object> compares the boxed Guid with SelectedValue.
                    Assert.Equal<object>(code, box(form).SelectedValue);
                    Call(form, "btnNew_Click");
                    // Select filters the list's code column, quoting the Guid as text.
                    Assert.Empty(((DataTable)box(form).DataSource).Select("code = '" + code + "'"));
                }
            }
            finally
            {
                // The code is removed even if the form fails.
                codes.codeTableDelete(code, codeTable);
            }
        }

        // EI Services, an entry whose service is no longer shown.
        [Fact]
        public void AnEIEntryShowsItsUnshownService()
        {
            Guid baby = OpenBaby();
            MainForm.Session.Baby.DOB = DateTime.Today.AddMonths(-1);
            AHeldCodeIsShownUntilNew("Service_Type", false, () => new EIServicesForm(),
                form => ((DataSet)Field(form, "dsEnrollment")).Tables["Enrollment"],
                (held, code) =>
                {
                    // with_party_id and status get one shared new Guid.
                    held["with_party_id"] = held["status"] = Guid.NewGuid();
                    held["baby_id"] = baby;
                    held["service"] = code;
                    held["ServiceDesc"] = "Unshown";
                    held["StatusDesc"] = held["private_fund"] = "";
                    held["date_enrolled"] = DateTime.Today;
                }, "grdEnrollment_CellDoubleClick", form => (ComboBox)Field(form, "ddlService"));
        }

        // Hearing Disposition, a disposition whose type of loss is no longer shown.
        [Fact]
        public void ADispositionShowsItsUnshownTypeOfLoss()
        {
            Guid baby = OpenBaby();
            AHeldCodeIsShownUntilNew("Disposition_Type", false, () => new HearingDispositionForm(),
                form => (DataTable)((DataGridView)Field(form, "grdHistory")).DataSource,
                (held, code) =>
                {
                    held["baby_id"] = baby;
                    held["ear"] = "L";
                    held["confirmed"] = "N";
                    // The held code goes in disposition_type, with ear L, not confirmed, and the
                    // empty Guid as degree of loss.
                    held["disposition_type"] = code;
                    held["degree_of_loss"] = Guid.Empty;
                    held["Disposition_Type_description"] = "Unshown";
                }, "grdHistory_CellDoubleClick", form => (ComboBox)Field(form, "ddlTypeOfLoss"));
        }

        // Amplification, an entry whose type is obsoleted.
        [Fact]
        public void AnAmplificationEntryShowsItsObsoletedType()
        {
            Guid baby = OpenBaby();
            // The only caller that obsoletes its code, while the other two pass false.
            AHeldCodeIsShownUntilNew("Amplification_Type", true, () => new AmplificationForm(),
                form => ((DataSet)Field(form, "dsAmplification")).Tables["Amplification"],
                (held, code) =>
                {
                    held["baby_id"] = baby;
                    held["ear"] = "L";
                    held["type"] = code;
                    held["type_desc"] = "Obsoleted";
                }, "grdAmplification_CellDoubleClick", form => ((AddAmplificationControl)Field(form, "ampEntry")).AmplificationTypeDDL);
        }

        // Hearing Disposition, Save with Degree of Loss left [blank]: the program says it cannot be
        // blank (the disposition's data set takes no row without one) and stores nothing.
        [Fact]
        public void ADispositionNeedsADegreeOfLoss()
        {
            Guid baby = OpenBaby();
            // A WinForms Timer ticks on this thread, so it still fires while the message box's
            // modal loop runs, and each tick closes the first modal form it finds.
            Timer ok = new Timer();
            ok.Interval = 200;
            ok.Tick += delegate { foreach (Form open in Application.OpenForms) if (open.Modal) { open.Close(); return; } };
            try
            {
                ok.Start();
                // The form is never shown and nothing is chosen, so Degree of Loss is [blank] when
                // Save runs.
                using (HearingDispositionForm form = new HearingDispositionForm())
                    Call(form, "btnSave_Click", EventArgs.Empty);
                // Read back through the business object for this baby, and no row is expected.
                Assert.Equal(0, new HearingDisposition(TestDb.ConnectionString, "admin", 60)[baby].Tables["Hearing_Disposition"].Rows.Count);
            }
            finally
            {
                // Stopped before cleanup so the timer cannot close a dialog belonging to a later
                // test.
                ok.Stop();
                Delete("Hearing_Disposition", baby);
            }
        }

        // Diagnostics, Behavioral, two tests of a baby: the second in the list opened with Edit,
        // saved with a level that is no number (refused, OK), then saved with a good level: the
        // second test takes it and the first keeps its own.
        [Fact]
        public void ARetriedBehavioralEditSavesTheTestThatWasOpened()
        {
            OpenBaby();
            Guid facility = MainForm.Session.Facility.Id, needInpatient = new Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643");
            MainForm.Session.Baby.ResponsibleFacility.Id = facility;
            MainForm.Session.Baby.ProtocolUsed.Id = new Guid("ABABABAB-FA1C-4398-9230-045D31321600");
            // The baby is put in the Need Inpatient state id, which is also passed twice to the
            // insert below.
            MainForm.Session.Baby.ProtocolState.StateId = needInpatient;
            MainForm.Session.Baby.DOB = new DateTime(2026, 3, 4);
            DataTable facilities = new DataTable();
            facilities.Columns.Add("id", typeof(Guid));
            facilities.Columns.Add("party_name");
            facilities.Columns.Add("visibility", typeof(int));
            facilities.Rows.Add(facility, "Main Facility", 1);
            MainForm.Session.FacilityList = facilities;
            babyDetail bd = new babyDetail(TestDb.ConnectionString, "admin", 60);
            // GetNextGuid gives the id, which also becomes the session baby's id.
            Guid baby = MainForm.Session.Baby.Id = bd.GetNextGuid();
            // Unlike OpenBaby's bare id, a baby row is inserted here, and babyDelete removes it at
            // the end.
            bd.BabyDetailInsert(baby, "Behav", "Ann", "", "B" + baby.ToString("N").Substring(0, 10), needInpatient, facility, Guid.Empty, -1, "", 'N', 'N', 38, "", 3200, 'N', -1, facility,
                MainForm.Session.Baby.DOB, 'N', "", "", "", 'F', "admin", MainForm.Session.Baby.ProtocolUsed.Id, needInpatient, new Guid("AD105D1A-B10F-ACE0-0000-000000000001"), DateTime.Now);
            Timer ok = new Timer { Interval = 200 };
            // Setting DialogResult on a modal form closes it, so this answers each message with
            // OK.
            ok.Tick += delegate { foreach (Form open in Application.OpenForms) if (open.Modal) { open.DialogResult = DialogResult.OK; return; } };
            try
            {
                ok.Start();
                using (Form form = new Form { Size = new System.Drawing.Size(1000, 800) })
                {
                    BehavCtl page = new BehavCtl { Dock = DockStyle.Fill };
                    form.Controls.Add(page);
                    form.Show();
                    Application.DoEvents();
                    // Two tests are added, with levels 20 then 40, in entries[0]'s first
                    // frequency, which is the 0.5KHz_db_level column.
                    foreach (string level in new string[] { "20", "40" })
                    {
                        Call(page, "btnAdd_Click");
                        BehavEntryCtl[] entries = (BehavEntryCtl[])Field(page, "BehavEntryArray");
                        // entries[1]'s ear is set to "Blank", and only entries[0] is filled in.
                        entries[1].ddlEar.SelectedValue = "Blank";
                        entries[0].ddlType.SelectedIndex = entries[0].ddlStage.SelectedIndex = entries[0].ddlConduction.SelectedIndex = 1;
                        entries[0].lckAudiologist.SelectedIndex = 1;
                        entries[0].FrequencyArray[0].txtDbnhl.Text = level;
                        entries[0].FrequencyArray[0].ddlResponse.SelectedIndex = 1;
                        // Each save must succeed before the next Add.
                        Assert.True(page.SaveChanges());
                    }
                    DataGrid grid = (DataGrid)Field(page, "dgMainGrid");
                    // Row 1, the second test in the grid's order, becomes current.
                    grid.CurrentCell = new DataGridCell(1, 0);
                    Application.DoEvents();
                    // The id of the row the page takes as selected is read before Edit.
                    string opened = ((DataRowView)Field(page, "vwCurrentSelectedRow"))["test_id"].ToString();
                    Call(page, "btnEdit_Click");
                    TextBox level0 = ((BehavEntryCtl[])Field(page, "BehavEntryArray"))[0].FrequencyArray[0].txtDbnhl;
                    // The grid's order need not match the order of adding, so the other test's
                    // level is whichever one the editor does not show.
                    string kept = level0.Text == "20" ? "40" : "20";
                    // Not a number, so Save is refused and the timer answers the message with OK.
                    level0.Text = "x";
                    page.btnSave_Click(null, EventArgs.Empty);
                    level0.Text = "60";
                    // The retried Save must still target the opened test.
                    page.btnSave_Click(null, EventArgs.Empty);

                    // After both saves, the grid's table is read rather than the database.
                    DataTable saved = ((DataTable)grid.DataSource);
                    Assert.Equal("60", saved.Select("test_id = '" + opened + "'")[0]["0.5KHz_db_level"].ToString());
                    // The other test keeps 20 or 40, as worked out above.
                    Assert.Equal(kept, saved.Select("test_id <> '" + opened + "'")[0]["0.5KHz_db_level"].ToString());
                }
            }
            finally
            {
                ok.Stop();
                // Removes the baby inserted above, pass or fail.
                new babyList(TestDb.ConnectionString, "admin", 60).babyDelete(baby);
            }
        }

        // Baby list, quick add screening of a baby in Need Inpatient Screening, AABR Refer in both
        // ears, Add: the list is asked to reload, so it shows the baby's results and folder as saved.
        [Fact]
        public void AQuickAddedScreeningReloadsTheBabyList()
        {
            Guid baby = OpenBaby();
            MainForm.Session.Baby.ResponsibleFacility.Id = MainForm.Session.Facility.Id;
            MainForm.Session.Baby.ProtocolUsed.Id = new Guid("ABABABAB-FA1C-4398-9230-045D31321600");
            MainForm.Session.Baby.ProtocolState.StateId = new Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643");
            // Cleared first, so the final assert shows that Add set it.
            MainForm.Session.BabyList.bReloadBabyList = false;
            try
            {
                using (Form form = new Form())
                {
                    QuickAddCtl entry = new QuickAddCtl();
                    form.Controls.Add(entry);
                    form.Show();
                    entry.Bind();
                    ((ComboBox)Field(entry, "ddlStage")).SelectedIndex = 1;
                    ((ComboBox)Field(entry, "ddlType")).Text = "AABR";
                    ((ComboBox)Field(entry, "ddlRightResult")).Text = ((ComboBox)Field(entry, "ddlLeftResult")).Text = "Refer";
                    ((LockableDDL)Field(entry, "lckScreener")).SelectedIndex = 1;
                    Call(entry, "btnAdd_Click");
                }
                Assert.True(MainForm.Session.BabyList.bReloadBabyList);
            }
            finally
            {
                // Cleanup by the session baby's id, pass or fail.
                new babyList(TestDb.ConnectionString, "admin", 60).babyDelete(baby);
            }
        }

        // Tracking History and Options of a baby that missed its inpatient screening, Reset & Clear
        // Tracking Options, Escape on the question: the baby keeps its folder and history, as on No.
        [Fact]
        public void EscapeOnTheResetQuestionKeepsTheTrackingHistory()
        {
            OpenBaby();
            Guid needInpatient = new Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643"), inProgress = new Guid("AD105D1A-B10F-ACE0-0000-000000000001");
            Guid facility = MainForm.Session.Facility.Id, protocol = MainForm.Session.Baby.ProtocolUsed.Id = new Guid("ABABABAB-FA1C-4398-9230-045D31321600");
            babyDetail bd = new babyDetail(TestDb.ConnectionString, "admin", 60);
            Guid baby = MainForm.Session.Baby.Id = bd.GetNextGuid();
            // Inserted with the same state and status ids that the engine is given next.
            bd.BabyDetailInsert(baby, "Esc", "Ann", "", "E" + baby.ToString("N").Substring(0, 10), needInpatient, facility, Guid.Empty, -1, "", 'N', 'N', 38, "", 3200, 'N', -1, facility,
                new DateTime(2026, 3, 4), 'N', "", "", "", 'F', "admin", protocol, needInpatient, inProgress, DateTime.Now);
            // the note of the cleared history is saved on a connection made from the engine's string
            MainForm.Session.Facility.InitializeProtocolEngine(TestDb.ConnectionString + ";Persist Security Info=True", "admin", 60);
            BabyTransitions pe = MainForm.Session.Facility.ProtocolEngine;
            // The engine is pointed at this baby, and then a manual transition with the note
            // "missed" gives it its history.
            pe.SetCurrentBaby(baby, needInpatient, inProgress);
            pe.TakeManualTransition(new Guid("BBBBBBBB-FA1C-4398-9230-045D3CE596A5"), "missed", false, "", "", "", new DateTime(1900, 1, 1));
            // The session takes the state that the engine reports after the transition.
            MainForm.Session.Baby.ProtocolState.StateId = pe.GetCurrentBabyState();
            MainForm.Session.Baby.TrackingStatus.TrackingStatusCode = inProgress;
            Timer escape = new Timer();
            escape.Interval = 300;
            // The keydown goes through PreProcessMessage, the form's own key handling, as a
            // pressed Escape would.
            escape.Tick += delegate { foreach (Form open in Application.OpenForms) if (open.Modal) { Message key = Message.Create(open.Handle, 0x100 /* WM_KEYDOWN */, (IntPtr)Keys.Escape, IntPtr.Zero); open.PreProcessMessage(ref key); return; } };
            try
            {
                escape.Start();
                // The reset handler blocks on its question until the timer's Escape closes it.
                using (TrackingOptionsForm form = new TrackingOptionsForm())
                    Call(form, "resetTrckngOptions_Click", EventArgs.Empty);
                using (SqlConnection cn = new SqlConnection(TestDb.ConnectionString))
                using (SqlCommand cmd = new SqlCommand("SELECT COUNT(*) FROM State_History_Record WHERE baby_id = @baby", cn))
                {
                    cmd.Parameters.AddWithValue("@baby", baby);
                    cn.Open();
                    // One record is left, so the history is kept.
                    Assert.Equal(1, Convert.ToInt32(cmd.ExecuteScalar()));
                }
            }
            finally
            {
                escape.Stop();
                new babyList(TestDb.ConnectionString, "admin", 60).babyDelete(baby);
            }
        }

        // Baby list, a baby picked, a click on the Birth Date header: the rows sort and the picked
        // baby, the one the program acts on, stays highlighted.
        [Fact]
        public void ASortedBabyListKeepsThePickedBabyHighlighted()
        {
            OpenBaby();
            // the main window's header and side panel, which the list fills
            typeof(Form).GetConstructor(Type.EmptyTypes).Invoke(MainForm.htNav.MainForm, null);
            // Form's own constructor has already run on the uninitialized MainForm through
            // ConstructorInfo.Invoke, which gives it a form's state without MainForm's
            // constructor. It is then made an MDI container, and InitAllForms is called.
            MainForm.htNav.MainForm.IsMdiContainer = true;
            MainForm.htNav.MainForm.InitAllForms();
            MainForm.Session.Facility.Name = "Main Facility";
            MainForm.Session.LoadFacilityList();
            Guid needInpatient = new Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643"), inProgress = new Guid("AD105D1A-B10F-ACE0-0000-000000000001");
            Guid facility = MainForm.Session.Facility.Id, protocol = new Guid("ABABABAB-FA1C-4398-9230-045D31321600");
            babyDetail bd = new babyDetail(TestDb.ConnectionString, "admin", 60);
            // The picked baby is "Aasort", born 1 day ago, and older is "Zzsort", born 9 days ago.
            Guid picked = bd.GetNextGuid(), older = bd.GetNextGuid();
            foreach (Guid baby in new Guid[] { picked, older })
                bd.BabyDetailInsert(baby, baby == picked ? "Aasort" : "Zzsort", "Ann", "", "S" + baby.ToString("N").Substring(0, 10), needInpatient, facility, Guid.Empty, -1, "", 'N', 'N', 38, "", 3200, 'N', -1, facility,
                    DateTime.Today.AddDays(baby == picked ? -1 : -9), 'N', "", "", "", 'F', "admin", protocol, needInpatient, inProgress, DateTime.Now);
            try
            {
                using (BabyListForm form = new BabyListForm())
                {
                    form.Show();
                    Application.DoEvents();
                    form.SetSelectedBabyById(picked);
                    // The list's grid is the first child of the WPFContainer control.
                    DataGridView rows = (DataGridView)((Control)Field(form, "WPFContainer")).Controls[0];
                    // Sorting by ascending birth date puts older before picked, so the highlight
                    // must follow the baby rather than stay on a row index.
                    rows.Sort(rows.Columns["birth_datetime"], System.ComponentModel.ListSortDirection.Ascending);
                    Application.DoEvents();
                    Assert.Equal(MainForm.Session.Baby.Id, ((DataRowView)rows.SelectedRows[0].DataBoundItem)["id"]);
                }
            }
            finally
            {
                foreach (Guid baby in new Guid[] { picked, older })
                    new babyList(TestDb.ConnectionString, "admin", 60).babyDelete(baby);
            }
        }

        // Record Overview of a baby another user deleted: the screen leaves it to the link, which
        // says so and returns to the list.
        [Fact]
        public void ADeletedBabysOverviewIsLeftToTheLink()
        {
            OpenBaby();
            // The session baby's id is fresh, so no baby row exists and building the form throws.
            Assert.Throws<HiTrack_4.BusinessLayer.Exceptions.DBNonExistantRowException>(() => new BabyPictureForm());
        }

        // A baby's Notes, the second of two notes picked and the list focused, the Delete key: the
        // Delete button's question, Yes, and the note left takes a click.
        [Fact]
        public void TheDeleteKeyAsksBeforeANoteLeaves()
        {
            // type is stored as each note's obj_type and is passed again when the notes control
            // loads.
            Guid baby = OpenBaby(), type = new Guid("12121212-FA1C-4398-9230-045D3CE59602");
            DataTable rights = new DataTable();
            rights.Columns.Add("id", typeof(Guid));
            rights.Columns.Add("description");
            rights.Rows.Add(Guid.NewGuid(), "Edit Existing Records");
            // The rights hold only one row, described "Edit Existing Records", with a random id.
            MainForm.Session.User.setAccessRights(rights);
            using (SqlConnection cn = new SqlConnection(TestDb.ConnectionString))
            {
                cn.Open();
                // Two notes whose creation dates are a day apart.
                for (int i = 0; i < 2; i++)
                    using (SqlCommand cmd = new SqlCommand("INSERT INTO Property (id, obj_id, for_party_id, obj_type, property_name, value, date_created) VALUES (@id, @baby, @baby, @type, 'Baby', 'note', @at)", cn))
                    {
                        cmd.Parameters.AddWithValue("@id", Guid.NewGuid());
                        cmd.Parameters.AddWithValue("@baby", baby);
                        cmd.Parameters.AddWithValue("@type", type);
                        cmd.Parameters.AddWithValue("@at", new DateTime(2020, 1, 1).AddDays(i));
                        cmd.ExecuteNonQuery();
                    }
            }
            using (Form form = new Form { Size = new System.Drawing.Size(900, 800) })
            {
                NotesControl notes = new NotesControl { Dock = DockStyle.Fill };
                form.Controls.Add(notes);
                form.Show();
                notes.LoadDataFromDatabase(baby, type, Guid.Empty);
                DataGrid grid = (DataGrid)Field(notes, "property_grid");
                Assert.Equal(1, ContactEntryTests.DeleteKeyOnTheSecondRowThenClickTheFirst(grid));
                Assert.Equal(1, ((DataTable)grid.DataSource).Rows.Count);
            }
        }
    }
}
