/*
 * Checks the toolkit's Common helpers without a server: how the logical file names in a backup map
 * to data file names, how any connection string is pointed at HITRACK_4, and how backup zips are
 * written and read with a password. xUnit builds a new instance for each test, so each test gets
 * its own empty folder under the temp path. The constructor makes that folder and Dispose deletes
 * it with everything in it.
 */
using System;
using System.Collections.Specialized;
using System.Data.SqlClient;
using System.IO;
using HiTrack_4_Database_Toolkit;
using Xunit;

namespace DatabaseToolkit.Tests
{
    public class CommonRulesTests : IDisposable
    {
        private readonly string folder = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"));

        public CommonRulesTests() { Directory.CreateDirectory(folder); }

        public void Dispose() { Directory.Delete(folder, true); }

        /// <summary>
        /// Logical names differ in case from the files they map to, e.g. HITRACK4_LOG gives
        /// HiTrack_4_Log.ldf, and the merge log maps to an .ndf file rather than an .ldf.
        /// </summary>
        [Theory]
        [InlineData("HiTrack_4", "HiTrack_4.mdf")]
        [InlineData("HITRACK4_LOG", "HiTrack_4_Log.ldf")]
        [InlineData("Letter_Copy_File", "Letter_Copy_File_Data.ndf")]
        [InlineData("HT4Merge", "HT4Merge.mdf")]
        [InlineData("HT4MERGE_LOG", "HT4Merge_Log.ndf")]
        [InlineData("HiTrack35_Dat", "HiTrack35.mdf")]
        [InlineData("HITRACK35_LOG", "HiTrack35_1.ldf")]
        public void LogicalNamesOfABackup_GiveTheDataFilesTheyAreRestoredTo(string logical, string file)
        {
            Assert.Equal(file, Common.GetDatabaseFileName(logical));
        }

        [Fact]
        public void AnUnknownLogicalName_StopsTheRestore()
        {
            // Any exception type passes; only its message is checked, and it must name the unknown
            // logical name in single quotes.
            Exception e = Assert.ThrowsAny<Exception>(() => Common.GetDatabaseFileName("Payroll"));
            Assert.Contains("'Payroll'", e.Message);
        }

        [Fact]
        public void TheCatalogOfAConnectionString_IsReplacedByHiTrack4()
        {
            SqlConnectionStringBuilder replaced = new SqlConnectionStringBuilder(Common.GetHiTrack_4DBSpecificStringFromAnyConnectionString("Server=x;Initial Catalog=master;Pooling=false;"));
            Assert.Equal("HITRACK_4", replaced.InitialCatalog);
            Assert.Equal("x", replaced.DataSource);
            Assert.False(replaced.Pooling);
            // Even when the input names no catalog, HITRACK_4 is still set; the asserts above show
            // that an existing catalog is replaced while the server and pooling keys are kept.
            Assert.Equal("HITRACK_4", new SqlConnectionStringBuilder(Common.GetHiTrack_4DBSpecificStringFromAnyConnectionString("Server=x")).InitialCatalog);
        }

        [Fact]
        public void ABackupZip_WithAPassword_ListsAndUnzipsItsFiles()
        {
            string bak = Path.Combine(folder, "HITRACK_4.bak");
            File.WriteAllText(bak, "backup rows");
            string zip = Path.Combine(folder, "HT4Backup.zip");
            string message = string.Empty;

            Assert.True(Common.Zip(new string[] { bak }, zip, "Secret-1", ref message), message);
            StringCollection names = Common.ListZipFiles(zip, ref message);
            Assert.Equal(new[] { "HITRACK_4.bak" }, new[] { names[0] });

            string target = Path.Combine(folder, "out");
            Directory.CreateDirectory(target);
            Assert.True(Common.UnZip(target, zip, "Secret-1", ref message), message);
            Assert.Equal("backup rows", File.ReadAllText(Path.Combine(target, "HITRACK_4.bak")));
        }

        [Fact]
        public void ABackupZip_WithTheWrongPassword_DoesNotUnzip()
        {
            string bak = Path.Combine(folder, "HITRACK_4.bak");
            File.WriteAllText(bak, "backup rows");
            string zip = Path.Combine(folder, "HT4Backup.zip");
            string message = string.Empty;
            Common.Zip(new string[] { bak }, zip, "Secret-1", ref message);

            // A wrong password makes UnZip return false and fill in the message, rather than
            // throw.
            Assert.False(Common.UnZip(Path.Combine(folder, "out"), zip, "wrong", ref message));
            Assert.StartsWith("An error occurred when unzipping files.", message);
        }
    }
}
