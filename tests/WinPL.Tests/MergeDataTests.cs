using System;
using System.Collections;
using System.Data;
using System.Data.SqlClient;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Text;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Controls;
using HiTrack_4_Win_PL.Forms;
using Xunit;
using static WinPL.Tests.SettingsScreenTests;

namespace WinPL.Tests
{
    /// <summary>
    /// Merge → Merge Data with screening equipment files (data model 30): a batch waiting to be
    /// resolved, Resolve... as the screen's first action, and the pending browser's jobs on it.
    /// </summary>
    public class MergeDataTests
    {
        private static readonly string Main = TestDb.ConnectionString + ";Persist Security Info=True";
        private static readonly string Merge = Main.Replace("Initial Catalog=HiTrack_4", "Initial Catalog=HT4Merge");
        private static readonly Guid Facility = new Guid("115A570F-AA48-547A-B5AE-B920032BB189"), Protocol = new Guid("ABABABAB-FA1C-4398-9230-045D31321600");
        private const short Level = (short)Merger.MergeLevel.Screening_Equipment_Merge;
        private static readonly string Folder = Path.Combine(Path.GetTempPath(), "ht4-mergedata-tests") + "/";

        // A file of one baby (its MRN, last name, birth day) with a test of the type given, imported and merged.
        private static Guid ImportAndMerge(string mrn, string last, string born, string type, out Merger.BatchStatus status, string ears = "L")
        {
            Directory.CreateDirectory(Folder);
            string name = "s" + Guid.NewGuid().ToString("N").Substring(0, 8) + ".xml", msg = "";
            File.WriteAllText(Folder + name, "<Screenings>" + string.Concat(ears.Select(ear => "<Screening><MRN>" + mrn + "</MRN><LastName>" + last + "</LastName><FirstName>Ann</FirstName><Gender>F</Gender><BirthDate>" + born
                + "T08:30:00</BirthDate><TestType>" + type + "</TestType><Ear>" + ear + "</Ear><Result>Pass</Result><TestDate>" + born + "T09:00:00</TestDate><TestID>" + name + (ear == 'L' ? "" : "R") + "</TestID></Screening>")) + "</Screenings>");
            DataTranslator importer = new DataTranslator(Main, Merge, Facility, Folder + "import.log", Facility);
            importer.SetSessionVariables(new Guid("B7CC33E8-1D38-53AB-8357-F456BE15A8C6"), "admin", 60);
            Assert.True(importer.LoadTranslationRules(30, (short)importer.GetCurrentStrategyForDataModel(30), ref msg), msg);
            Guid batch = Guid.Empty;
            Assert.True(importer.ImportData(Folder, name, 0, Level, ref msg, ref batch, name), msg);
            Merger m = new Merger(Main, Merge, Facility, Protocol, Folder + "merge.log", Level, "admin");
            Assert.True(m.InitDBObjects(ref msg), msg);
            m.ClearCurrentMergeProcess();
            status = m.ExecuteBatchMerge(batch, false, false, (Merger.MergeLevel)Level, ref msg);
            return batch;
        }

        // A baby already merged, and a file with its MRN and birth day under another last name: a medium match, waiting.
        private static Guid WaitingBaby(string last, string ears = "L")
        {
            Merger.BatchStatus status;
            string born = new DateTime(1990, 1, 1).AddDays(new Random().Next(0, 9000)).ToString("yyyy-MM-dd");
            ImportAndMerge(last, last, born, "TEOAE", out status);
            Guid batch = ImportAndMerge(last, last + "x", born, "TEOAE", out status, ears);
            Assert.Equal(Merger.BatchStatus.WaitingForManualResolution, status);
            return batch;
        }

        private static object Scalar(string sql, string last)
        {
            using (SqlConnection cn = new SqlConnection(Merge))
            using (SqlCommand cmd = new SqlCommand(sql, cn))
            {
                cmd.Parameters.AddWithValue("@p0", last);
                cn.Open();
                return cmd.ExecuteScalar();
            }
        }

        // Signed in at Main Facility, Merge → Merge Data, the batch chosen, Resolve...
        private static MergeData Resolve(Guid batch)
        {
            BabyScreenTests.OpenBaby();
            // the wait cursor goes on the main window: its window part made
            typeof(Form).GetConstructor(Type.EmptyTypes).Invoke(MainForm.htNav.MainForm, null);
            MainForm.Session.DataConnection.ConnectString = Main;
            MainForm.Session.MergeDataConnection.ConnectString = Merge;
            MainForm.Session.Protocol.Id = Protocol;
            MergeData form = new MergeData();
            form.Show();
            DataGridView grid = (DataGridView)Field(form, "grdBatches");
            grid.CurrentCell = grid.Rows.Cast<DataGridViewRow>().Single(r => (Guid)((DataRowView)r.DataBoundItem)["id"] == batch).Cells["start_datetime"];
            Call(form, "btnResolveBatch_Click");
            return form;
        }

        // The message boxes the job shows, each closed as it opens (or answered as given).
        internal static int MessageBoxes(Action job, DialogResult answer = DialogResult.None)
        {
            int shown = 0;
            Timer timer = new Timer { Interval = 200 };
            timer.Tick += delegate
            {
                foreach (Form f in Application.OpenForms.Cast<Form>().Where(f => !(f is MergeData) && f.Modal).ToArray()) { shown++; if (answer == DialogResult.None) f.Close(); else f.DialogResult = answer; }
            };
            timer.Start();
            try { job(); } finally { timer.Dispose(); }
            return shown;
        }

        private static void Handle(MergeData form, string handler, params object[] args)
        {
            typeof(MergeData).GetMethod(handler, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(form, args);
        }

        [Fact]
        public void ResolveAsTheScreensFirstActionOpensThePendingTree()
        {
            using (MergeData form = Resolve(WaitingBaby("R" + Guid.NewGuid().ToString("N").Substring(0, 9))))
                Assert.NotEmpty(((TreeView)Field(Field(form, "pendingDataBrowse1"), "tvwPending")).Nodes);
        }

        // A user without Add New Records and Edit Existing Records (the tests' user has no rights):
        // Merge Data offers neither the import nor Clear History.
        [Fact]
        public void AUserWithoutAddAndEditRightsNeitherImportsNorClearsHistory()
        {
            BabyScreenTests.OpenBaby();
            MainForm.Session.DataConnection.ConnectString = Main;
            MainForm.Session.MergeDataConnection.ConnectString = Merge;
            MainForm.Session.Protocol.Id = Protocol;
            using (MergeData form = new MergeData())
            {
                form.Show();
                Assert.False(((GroupBox)Field(form, "gbxImport")).Visible || ((Button)Field(form, "btnClearHistory")).Visible);
            }
        }

        // Resolve..., the waiting baby, Use Incoming ticked on its first field (last name) alone, Use
        // This Candidate: merged into the candidate with no failure message, the candidate taking the
        // file's last name.
        [Fact]
        public void ATickedFirstFieldOverwritesTheCandidate()
        {
            string last = "T" + Guid.NewGuid().ToString("N").Substring(0, 9);
            using (MergeData form = Resolve(WaitingBaby(last)))
            {
                PendingDataBrowse browse = (PendingDataBrowse)Field(form, "pendingDataBrowse1");
                TreeView tree = (TreeView)Field(browse, "tvwPending");
                tree.SelectedNode = tree.Nodes[0].Nodes[0].Nodes.Cast<TreeNode>().Single(n => n.Text.StartsWith(last + "x"));
                typeof(PendingDataBrowse).GetMethod("UpdateFinalOverwriteResult", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(browse, new object[] { 0 });
                Assert.Equal(0, MessageBoxes(() => Call(browse, "btnUseThisCand2_Click")));
            }
            using (SqlConnection cn = new SqlConnection(Main))
            using (SqlCommand cmd = new SqlCommand("select count(*) from Baby where last_name = @p0", cn))
            {
                cmd.Parameters.AddWithValue("@p0", last + "x");
                cn.Open();
                Assert.Equal(1, Convert.ToInt32(cmd.ExecuteScalar()));
            }
        }

        // Resolve..., the waiting baby, Add as a New Record: added without a failure message, and the
        // browser shows the batch's rows still waiting.
        [Fact]
        public void ForceNewAddsTheBabyAndShowsTheBatchsWaitingRows()
        {
            string last = "F" + Guid.NewGuid().ToString("N").Substring(0, 9);
            using (MergeData form = Resolve(WaitingBaby(last)))
            {
                PendingDataBrowse browse = (PendingDataBrowse)Field(form, "pendingDataBrowse1");
                Merger m = (Merger)Field(form, "merger");
                typeof(PendingDataBrowse).GetField("MergeRow", BindingFlags.NonPublic | BindingFlags.Instance).SetValue(browse, m.GetMergeDataSet.Tables["Baby"].Select("last_name = '" + last + "x'").Single());
                typeof(PendingDataBrowse).GetField("MergeView", BindingFlags.NonPublic | BindingFlags.Instance).SetValue(browse, m.Merge_ViewDataRow(3));
                Assert.Equal(0, MessageBoxes(() => Call(browse, "btnForceNew_Click")));
                Assert.True(browse.Visible);
            }
            Assert.Equal(3, Convert.ToInt32(Scalar("select merge_status from Baby where last_name = @p0", last + "x")));
        }

        // Resolve..., the test with an unknown type, chosen again, a click on its type: the type's row is the grid's current one.
        [Fact]
        public void ATestsTypeCanBeChosenAgainForCorrection()
        {
            string last = "G" + Guid.NewGuid().ToString("N").Substring(0, 9);
            Merger.BatchStatus status;
            using (MergeData form = Resolve(ImportAndMerge(last, last, "1996-06-06", "X" + last, out status)))
            {
                PendingDataBrowse browse = (PendingDataBrowse)Field(form, "pendingDataBrowse1");
                TreeView tree = (TreeView)Field(browse, "tvwPending");
                TreeNode test = tree.Nodes[0].Nodes[0].Nodes.Cast<TreeNode>().Single(n => n.Text.Contains("X" + last));
                tree.SelectedNode = test;
                tree.SelectedNode = test.Parent;
                tree.SelectedNode = test;
                DataGrid grid = (DataGrid)Field(browse, "dgdImportedRow");
                int row = -1;
                MessageBoxes(() => { grid.CurrentCell = new DataGridCell(3, 0); row = grid.CurrentRowIndex; });
                Assert.Equal(3, row);
            }
        }

        // A test whose type the code tables lack waits with Unknown Codes; Resolve..., the test, its
        // type corrected, Save: the staged test has the type typed.
        [Fact]
        public void SaveKeepsATestsCorrectedType()
        {
            string last = "S" + Guid.NewGuid().ToString("N").Substring(0, 9), type = "X" + last;
            Merger.BatchStatus status;
            Guid batch = ImportAndMerge(last, last, "1995-05-05", type, out status);
            using (MergeData form = Resolve(batch))
            {
                DataRow test = ((Merger)Field(form, "merger")).GetMergeDataSet.Tables["Test"].Select("test_type = '" + type + "'").Single();
                DataTable fields = new DataTable();
                foreach (string column in new string[] { "field_name", "field_value", "original_value" }) fields.Columns.Add(column);
                fields.Rows.Add("test type", "TEOAE", type);
                MessageBoxes(() => Handle(form, "pendingDataBrowse1_SaveManual_Clicked", test, fields, 8));
            }
            Assert.Equal(1, Convert.ToInt32(Scalar("select count(*) from Test where test_type = 'TEOAE' and batch_id = @p0", batch.ToString())));
        }

        // Resolve..., the category view, the second of the baby's two tests picked, then the baby's
        // category of one row: a click on that row picks it.
        [Fact]
        public void TheOnlyRowOfACategoryTakesAClickAfterTheSecondRowOfAnother()
        {
            using (MergeData form = Resolve(WaitingBaby("V" + Guid.NewGuid().ToString("N").Substring(0, 9), "LR")))
            {
                DataGrid grid;
                Action<string, int> click = CategoryView(form, out grid);
                click("Test: Imported (2)", 1);
                click("Baby: Waiting", 0);
                Assert.Equal(0, grid.CurrentRowIndex);
            }
        }

        // "Organize Pending Records by Baby" unticked: a click on the category whose name starts
        // as given, then on the row given in its list.
        private static Action<string, int> CategoryView(MergeData form, out DataGrid list)
        {
            PendingDataBrowse browse = (PendingDataBrowse)Field(form, "pendingDataBrowse1");
            ((CheckBox)Field(browse, "chkDependantDataView")).Checked = false;
            TreeView tree = (TreeView)Field(browse, "tvwPending");
            DataGrid grid = list = (DataGrid)Field(browse, "dgPreviewPending");
            MethodInfo down = typeof(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic | BindingFlags.Instance);
            TreeNode[] all = tree.Nodes.Cast<TreeNode>().SelectMany(n => n.Nodes.Cast<TreeNode>()).ToArray();
            return (category, row) =>
            {
                tree.SelectedNode = all.Single(n => n.Text.StartsWith(category));
                Rectangle cell = grid.GetCellBounds(row, 0);
                MessageBoxes(() => down.Invoke(grid, new object[] { new MouseEventArgs(MouseButtons.Left, 1, cell.X + 2, cell.Y + 2, 0) }));
            };
        }

        // Resolve..., the category view, the baby's only row discarded: a click into the emptied
        // list, then a click on the test's row picks it.
        [Fact]
        public void TheEmptiedListTakesAClickAndAnotherCategorysRowIsPicked()
        {
            string last = "E" + Guid.NewGuid().ToString("N").Substring(0, 9);
            using (MergeData form = Resolve(WaitingBaby(last)))
            {
                DataGrid grid;
                Action<string, int> click = CategoryView(form, out grid);
                click("Baby: Waiting", 0);
                MessageBoxes(() => Handle(form, "pendingDataBrowse1_DeleteRow_Clicked", ((Merger)Field(form, "merger")).GetMergeDataSet.Tables["Baby"].Select("last_name = '" + last + "x'").Single(), 3));
                typeof(Control).GetMethod("OnEnter", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(grid, new object[] { EventArgs.Empty });
                click("Test: ", 0);
                Assert.Equal(0, grid.CurrentRowIndex);
            }
        }
}
}
