/*
 * Exercises two internal helpers of the merge companion's CommonFunctions class, found by name in
 * MainForm's assembly and invoked by reflection. xUnit builds a new instance of the class for each
 * test, so the constructor gives every test its own empty temp folder, and Dispose deletes it
 * along with whatever the helper wrote there. The wrappers rethrow the inner exception, so a
 * failing helper surfaces as its own exception rather than as TargetInvocationException.
 */
using System;
using System.Data;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using HiTrack_4_MergeCompanion;
using Xunit;

namespace MergeCompanion.Tests
{
    public class CommonFunctionsTests : IDisposable
    {
        /// <summary>
        /// Format "N" gives 32 hex digits with no hyphens or dots, so the folder adds no dot of its
        /// own to the paths the stamping tests build.
        /// </summary>
        private readonly string folder = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"));

        public CommonFunctionsTests() { Directory.CreateDirectory(folder); }

        /// <summary>
        /// The recursive delete also removes the .old copies and the v1.2 subfolder.
        /// </summary>
        public void Dispose() { Directory.Delete(folder, true); }

        // CommonFunctions is internal to the companion
        private static void RenameAndTimeStamp(string path)
        {
            // RenameAndTimeStamp is static, so it is invoked with a null target, and the lookup is
            // by name alone.
            MethodInfo m = typeof(MainForm).Assembly.GetType("HiTrack_4_MergeCompanion.Common.CommonFunctions").GetMethod("RenameAndTimeStamp");
            try { m.Invoke(null, new object[] { path }); }
            catch (TargetInvocationException e) { throw e.InnerException; }
        }

        // The data set overload of SetupDropDownList, with "[blank]" as its first entry
        private static void SetupDropDownList(ComboBox ddl, DataSet ds)
        {
            // The overload is chosen by exact signature: ref ComboBox, ref DataSet, then five
            // strings. A ref argument passed through Invoke sits in the object array, and anything
            // the method assigns back stays in that array, which the wrapper never reads.
            MethodInfo m = typeof(MainForm).Assembly.GetType("HiTrack_4_MergeCompanion.Common.CommonFunctions").GetMethod("SetupDropDownList",
                new Type[] { typeof(ComboBox).MakeByRefType(), typeof(DataSet).MakeByRefType(), typeof(string), typeof(string), typeof(string), typeof(string), typeof(string) });
            // The first three strings name the table and the display and value columns that the
            // test builds.
            try { m.Invoke(null, new object[] { ddl, ds, "Facility", "party_name", "id", "", "[blank]" }); }
            catch (TargetInvocationException e) { throw e.InnerException; }
        }

        [Fact]
        public void SetupDropDownList_SameDataSetTwice_ListsOneBlankAndLeavesTheTable()
        {
            WinPL.Tests.Display.Ensure();
            DataSet ds = new DataSet();
            DataTable facilities = ds.Tables.Add("Facility");
            facilities.Columns.Add("id", typeof(Guid));
            facilities.Columns.Add("party_name", typeof(string));
            facilities.Rows.Add(Guid.NewGuid(), "Main Facility");
            using (ComboBox ddl = new ComboBox())
            {
                // A ComboBox outside any form has no BindingContext, and a bound list needs one
                // before Items reflects its DataSource.
                ddl.BindingContext = new BindingContext();
                SetupDropDownList(ddl, ds);
                SetupDropDownList(ddl, ds);
                // One blank entry plus one facility gives 2, so the second call on the same data
                // set must not add a second blank.
                Assert.Equal(2, ddl.Items.Count);
            }
            // The blank entry must not be left behind as a row in the caller's table.
            Assert.Equal("Main Facility", Assert.Single(facilities.Rows.Cast<DataRow>())["party_name"]);
        }

        [Fact]
        public void RenameAndTimeStamp_CopiesToStampedOldFileAndDeletesTheUpload()
        {
            string source = Path.Combine(folder, "merge.dat");
            File.WriteAllText(source, "rows");
            DateTime before = DateTime.Now;

            RenameAndTimeStamp(source);

            Assert.False(File.Exists(source));
            string[] old = Directory.GetFiles(folder);
            Assert.Single(old);
            string name = Path.GetFileName(old[0]);
            // dots become underscores, then _yyyy-MM-dd-hh-mm-ss (12-hour clock) and .old
            Assert.Matches(@"^merge_dat_\d{4}-\d{2}-\d{2}-\d{2}-\d{2}-\d{2}\.old$", name);
            // The name is compared only to the hour, in the same 12-hour hh format, so the seconds
            // that pass during the copy do not matter.
            Assert.StartsWith("merge_dat_" + before.ToString("yyyy-MM-dd-hh"), name);
            // The content is the same, so the .old file is a copy of the upload.
            Assert.Equal("rows", File.ReadAllText(old[0]));
        }

        [Fact]
        public void RenameAndTimeStamp_DotInFolderName_StampsTheFileInItsFolder()
        {
            string dotted = Path.Combine(folder, "v1.2");
            Directory.CreateDirectory(dotted);
            string source = Path.Combine(dotted, "merge.dat");
            File.WriteAllText(source, "rows");

            // only the file name's dots are replaced, so the copy lands beside the upload
            RenameAndTimeStamp(source);
            Assert.False(File.Exists(source));
            // If the dots of the whole path were replaced, the copy would go to a v1_2 path, and
            // this folder would not hold exactly one file.
            Assert.Matches(@"^merge_dat_.*\.old$", Path.GetFileName(Assert.Single(Directory.GetFiles(dotted))));
        }
    }
}
