/*
 * Runs the database manager's jobs end to end against a live SQL Server: backup and restore of
 * HiTrack_4 and HT4Merge, detach and attach, logins, script updates and index rebuilds. Each test
 * gets a fresh temp folder with a Data subfolder and its own DatabaseConnection, and Dispose
 * releases both. The server's databases are shared by all tests, so any test that takes them away
 * puts them back.
 */
using System;
using System.Collections.Specialized;
using System.Data.SqlClient;
using System.IO;
using HiTrack_4_Database_Toolkit;
using Xunit;

namespace DatabaseToolkit.Tests
{
    /// <summary>
    /// The manager's jobs through the toolkit, against the SQL Server stand-in (stubs/SqlServer/start.sh)
    /// on 127.0.0.1; TDS_PORT, SQL_LOGIN and SQL_PASSWORD as start.sh takes them. Run under Mono
    /// with MONO_IOMAP=all: the toolkit joins its paths with '\'.
    /// </summary>
    public class JobTests : IDisposable
    {
        private readonly string folder = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"));
        private DatabaseConnection dc;

        /// <summary>
        /// An unset variable and an empty one are treated alike, e.g. TDS_PORT set to "" still
        /// yields 1433.
        /// </summary>
        private static string Env(string name, string fallback)
        {
            string value = Environment.GetEnvironmentVariable(name);
            return string.IsNullOrEmpty(value) ? fallback : value;
        }

        private static readonly string Server = "Server=127.0.0.1," + Env("TDS_PORT", "1433") + ";User ID=" + Env("SQL_LOGIN", "sa") + ";Password=" + Env("SQL_PASSWORD", "HiTrack4");

        public JobTests()
        {
            Directory.CreateDirectory(Path.Combine(folder, "Data"));
            dc = new DatabaseConnection(Server);
        }

        public void Dispose()
        {
            dc.Dispose();
            Directory.Delete(folder, true);
        }

        private bool DatabasesPresent()
        {
            bool detached = false;
            return Common.AreHiTrackDatabasesPresentOnServer(ref dc, false, ref detached);
        }

        private string Backup(string password)
        {
            DatabaseBackupAndRestore stack = new DatabaseBackupAndRestore(ref dc, Path.Combine(folder, "Data"), Path.Combine(folder, "Temp"));
            Assert.True(stack.Backup(folder, password), stack.Messages);
            // The folder is new for each test, so the one zip the backup writes there is the only
            // match for the pattern.
            return Directory.GetFiles(folder, "HT4Backup_*.zip")[0];
        }

        [Fact]
        public void Backup_ZipsBothDatabases()
        {
            string zip = Backup("Secret-1");

            string message = string.Empty;
            StringCollection names = Common.ListZipFiles(zip, ref message);
            Assert.True(names.Contains("HITRACK_4.bak"));
            Assert.True(names.Contains("HT4MERGE.bak"));
        }

        [Fact]
        public void Restore_PutsTheBackedUpDatabasesBack()
        {
            string zip = Backup("Secret-1");
            DatabaseBackupAndRestore stack = new DatabaseBackupAndRestore(ref dc, Path.Combine(folder, "Data"), Path.Combine(folder, "Temp"));

            Assert.True(stack.Restore(zip, "Secret-1"), stack.Messages);
            Assert.True(DatabasesPresent());
            Assert.True(Common.AreUsersInHiTrackDatabases(ref dc));
        }

        // A backup whose HiTrack_4 file breaks off in its first table, restored into the folder where the
        // server keeps the database files: the restore fails and the databases it was to replace are back
        [Fact]
        public void Restore_OfADamagedBackupPutsTheDatabasesItReplacedBack()
        {
            // The data folder is taken from where the server keeps HITRACK_4's file, before any
            // backup or damage, so the failed restore works in the very folder that holds the live
            // files.
            string data = Path.GetDirectoryName(Common.GetFilePathOfDatabase(ref dc, "HITRACK_4"));
            string zip = Backup("Secret-1");
            string unzipped = Path.Combine(folder, "Unzipped"), damaged = Path.Combine(folder, "Damaged.zip"), message = string.Empty;
            Directory.CreateDirectory(unzipped);
            Assert.True(Common.UnZip(unzipped, zip, "Secret-1", ref message), message);
            string bak = Path.Combine(unzipped, "HITRACK_4.bak"), text = File.ReadAllText(bak);
            // Keeps the text up to the first CREATE TABLE plus eight more characters. For example,
            // with the keyword at index 100 the file is cut to 120 characters and ends inside the
            // first table's definition.
            File.WriteAllText(bak, text.Substring(0, text.IndexOf("CREATE TABLE") + 20));
            Assert.True(Common.Zip(new[] { bak, Path.Combine(unzipped, "HT4MERGE.bak") }, damaged, "Secret-1", ref message), message);
            DatabaseBackupAndRestore stack = new DatabaseBackupAndRestore(ref dc, data, Path.Combine(folder, "Temp"));
            try
            {
                Assert.False(stack.Restore(damaged, "Secret-1"));
                Assert.True(DatabasesPresent());
                Assert.True(Common.AreUsersInHiTrackDatabases(ref dc));
            }
            finally
            {
                // Runs whether or not the asserts passed. If the databases are still missing, it
                // restores them from the intact zip, so the other tests sharing the server still
                // find them.
                if (!DatabasesPresent())
                    new DatabaseBackupAndRestore(ref dc, data, Path.Combine(folder, "Temp")).Restore(zip, "Secret-1");
            }
        }

        private bool Present(string database)
        {
            System.Data.DataSet ds = new System.Data.DataSet();
            // Counts the rows with exactly this name, so the result is true only while the
            // database is attached to the server.
            dc.Fill("SELECT NAME FROM master.dbo.sysdatabases WHERE NAME = '" + database + "'", ref ds);
            return ds.Tables[0].Rows.Count == 1;
        }

        [Fact]
        public void DetachThenAttach_TakesTheMergeDatabaseOffTheServerAndBackFromItsFile()
        {
            // The file path is read while the database is still attached; after the detach, the
            // file must remain on disk for AttachFile to bring it back.
            string mdf = Common.GetFilePathOfDatabase(ref dc, "HT4MERGE");
            DatabaseAttachAndDetach dad = new DatabaseAttachAndDetach(ref dc);

            Assert.True(dad.DetachDatabase("HT4MERGE"), dad.Messages);
            Assert.False(Present("HT4MERGE"));
            Assert.True(File.Exists(mdf));

            Assert.True(dad.AttachFile(mdf, "HT4Merge"), dad.Messages);
            Assert.True(DatabasesPresent());
        }

        [Fact]
        public void CreateAndRemoveLogin_TheLoginCanSignInBetween()
        {
            DatabaseLogin login = new DatabaseLogin(dc.ConnectionString);

            Assert.True(login.RecreateLoginOnHiTrackDBs("hitrack4", "Login-Pw1", false), login.Messages);
            Assert.True(login.CheckDatabaseLoginExists("hitrack4"));
            // Opening a connection as the new login proves its password and its access to
            // HiTrack_4. Pooling is off, so no pooled connection stays signed in as the login when
            // it is removed.
            using (SqlConnection asLogin = new SqlConnection("Server=127.0.0.1," + Env("TDS_PORT", "1433") + ";User ID=hitrack4;Password=Login-Pw1;Initial Catalog=HiTrack_4;Pooling=false"))
                asLogin.Open();

            Assert.True(login.RemoveDatabaseLogin("hitrack4"), login.Messages);
            Assert.False(login.CheckDatabaseLoginExists("hitrack4"));
        }

        [Fact]
        public void Update_BuildsTheScriptsDatabasesAndLeavesTheConnectionOpenWithItsUsers()
        {
            // CREATEHT4.sql, as the build writes it beside the Database Manager
            string script = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../004_HiTrack4DatabaseManager/src/bin/Debug/CREATEHT4.sql"));
            Database_Updater updater = new Database_Updater(ref dc, Path.Combine(folder, "Temp"), Path.Combine(folder, "Logs"), new string[0], false, false, "");
            bool updated = updater.UpdateDatabases(script);
            updater.Dispose();

            Assert.True(updated, updater.Messages);
            Assert.True(Common.AreUsersInHiTrackDatabases(ref dc));
        }

        // A release that adds a table with a char column: the column keeps its length
        [Fact]
        public void Update_AddsANewTableWithItsCharColumnLength()
        {
            string script = Path.Combine(folder, "CREATEHT4.sql");
            File.Copy(Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../004_HiTrack4DatabaseManager/src/bin/Debug/CREATEHT4.sql")), script);
            // The appended batch creates a HITRACK_4 table that the copied release script lacks,
            // so the update has a table the databases don't yet have.
            File.AppendAllText(script, "USE HITRACK_4\nGO\nCREATE TABLE Release_Code (code char(5) NULL)\nGO\n");
            Database_Updater updater = new Database_Updater(ref dc, Path.Combine(folder, "Temp"), Path.Combine(folder, "Logs"), new string[0], false, false, "");
            // This second connection has HiTrack_4 as its catalog, because sp_columns looks up
            // tables only in the current database.
            DatabaseConnection ht4 = new DatabaseConnection(Server + ";Initial Catalog=HiTrack_4");
            try
            {
                Assert.True(updater.UpdateDatabases(script), updater.Messages);
                System.Data.DataSet ds = new System.Data.DataSet();
                ht4.Fill("exec sp_columns Release_Code", ref ds);
                // For a char column, sp_columns reports the declared length in PRECISION, so
                // char(5) must read 5.
                Assert.Equal("5", ds.Tables[0].Rows[0]["PRECISION"].ToString());
            }
            finally
            {
                updater.Dispose();
                // Dropping the table afterwards keeps later updates from finding it already in the
                // database.
                ht4.ExecuteNonQuery("DROP TABLE Release_Code");
                ht4.Dispose();
            }
        }

        [Fact]
        public void RebuildIndexes_RunsWithoutErrors()
        {
            // An empty string means no errors were reported; otherwise the returned text shows up
            // in the assert's failure.
            Assert.Equal(string.Empty, Common.RebuildIndexes(dc.ConnectionString, false));
        }
    }
}
