// Tests of the SQL Server stand-in (stubs/SqlServer, handing work to MariaDB) through System.Data.SqlClient.
// They need the stand-in started by stubs/SqlServer/start.sh; they work in a scratch database of their own.
using System;
using System.Data;
using System.Data.SqlClient;
using System.IO;
using Xunit;

namespace SqlServer.Tests
{
    public class StandInTests
    {
        /// <summary>
        /// The port, login and password come from TDS_PORT, SQL_LOGIN and SQL_PASSWORD when they
        /// are set. The string ends in a semicolon so that Open can append an Initial Catalog.
        /// </summary>
        static readonly string Server = "Data Source=127.0.0.1," + (Environment.GetEnvironmentVariable("TDS_PORT") ?? "1433")
            + ";User ID=" + (Environment.GetEnvironmentVariable("SQL_LOGIN") ?? "sa") + ";Password=" + (Environment.GetEnvironmentVariable("SQL_PASSWORD") ?? "HiTrack4") + ";";
        /// <summary>
        /// The 'pen' row has this fixed id so tests can look it up, while the 'ink' row gets a
        /// server-made UUID.
        /// </summary>
        static readonly Guid Pen = new Guid("0A1B2C3D-0000-4000-8000-000000000001");
        /// <summary>
        /// Set once per test process after the scratch database is built, and shared by every test.
        /// </summary>
        static bool ready;

        static SqlConnection Open()
        {
            // Tests that call Open at the same time wait here, so only the first one runs the
            // setup.
            lock (typeof(StandInTests))
            {
                if (!ready)
                {
                    using (var c = new SqlConnection(Server + "Initial Catalog=master;"))
                    {
                        c.Open();
                        // These are plain MariaDB statements sent through SqlClient. CREATE OR
                        // REPLACE rebuilds the table once per process, so each run starts with two
                        // rows: pen (qty 3) and ink (qty 5). procItemSelect returns one id's row
                        // and sets total to the count of all rows. procItemFind runs its argument
                        // as the WHERE clause of a prepared statement, and procItemFail raises
                        // error 52225.
                        foreach (var sql in new[] {
                            "CREATE DATABASE IF NOT EXISTS standin_test", "USE standin_test",
                            "CREATE OR REPLACE TABLE item (id CHAR(36) PRIMARY KEY, name VARCHAR(50), qty INT)",
                            "INSERT INTO item VALUES ('" + Pen + "', 'pen', 3), (UUID(), 'ink', 5)",
                            "CREATE OR REPLACE PROCEDURE procItemSelect(IN id CHAR(36), OUT total INT) BEGIN SELECT i.id, i.name, i.qty FROM item i WHERE i.id = id; SET total = (SELECT COUNT(*) FROM item); END",
                            "CREATE OR REPLACE PROCEDURE procItemRename(IN id CHAR(36), IN name VARCHAR(50)) BEGIN UPDATE item i SET i.name = name WHERE i.id = id; END",
                            "CREATE OR REPLACE PROCEDURE procItemFind(IN whereClause VARCHAR(500)) BEGIN SET @s = CONCAT('SELECT name FROM item WHERE ', whereClause); PREPARE st FROM @s; EXECUTE st; DEALLOCATE PREPARE st; END",
                            "CREATE OR REPLACE PROCEDURE procItemFail() BEGIN SIGNAL SQLSTATE '45000' SET MYSQL_ERRNO = 52225, MESSAGE_TEXT = 'row changed by another user'; END" })
                            new SqlCommand(sql, c).ExecuteNonQuery();
                    }
                    // Set only after every statement has succeeded, so a failing setup throws out
                    // of Open and the next call tries again.
                    ready = true;
                }
            }
            // Each call opens a new connection to the scratch database, and the caller disposes
            // it.
            var conn = new SqlConnection(Server + "Initial Catalog=standin_test;");
            conn.Open();
            return conn;
        }

        static SqlCommand Proc(SqlConnection c, string name)
        {
            return new SqlCommand(name, c) { CommandType = CommandType.StoredProcedure };
        }

        [Fact]
        public void ProcedureFillsDataSetAndReturnsOutput()
        {
            using (var c = Open())
            {
                var cmd = Proc(c, "procItemSelect");
                // Sent as a uniqueidentifier to a CHAR(36) parameter and read back as a Guid.
                cmd.Parameters.Add("@id", SqlDbType.UniqueIdentifier).Value = Pen;
                var total = cmd.Parameters.Add("@total", SqlDbType.Int);
                total.Direction = ParameterDirection.Output;
                var ds = new DataSet();
                new SqlDataAdapter(cmd).Fill(ds);
                Assert.Equal(1, ds.Tables[0].Rows.Count);
                Assert.Equal(Pen, ds.Tables[0].Rows[0]["id"]);
                Assert.Equal(3, ds.Tables[0].Rows[0]["qty"]);
                // The output is read after Fill and counts two rows in all, pen and ink.
                Assert.Equal(2, total.Value);
            }
        }

        [Fact]
        public void ProcedureReportsRowsAffected()
        {
            using (var c = Open())
            {
                var cmd = Proc(c, "procItemRename");
                cmd.Parameters.AddWithValue("@id", Pen);
                cmd.Parameters.AddWithValue("@name", "pen");
                // Renaming pen to its own name still counts 1, so the count is of rows matched,
                // not rows changed.
                Assert.Equal(1, cmd.ExecuteNonQuery());
                // MariaDB gives a CALL only its last statement's count; 0 is left out rather than sent as a false 0
                cmd.Parameters["@id"].Value = Guid.NewGuid();
                Assert.Equal(-1, cmd.ExecuteNonQuery());
            }
        }

        [Fact]
        public void ParameterizedTextCommand()
        {
            using (var c = Open())
            {
                // A text command with T-SQL @ parameters, and pen's qty of 3 is above 1.
                var cmd = new SqlCommand("select name from item where id = @id and qty > @min", c);
                cmd.Parameters.Add("@id", SqlDbType.UniqueIdentifier).Value = Pen;
                cmd.Parameters.Add("@min", SqlDbType.Int).Value = 1;
                Assert.Equal("pen", cmd.ExecuteScalar());
            }
        }

        [Fact]
        public void WhereClauseParameterIsTranslated()
        {
            using (var c = Open())
            {
                var cmd = Proc(c, "procItemFind");
                // The brackets, ISNULL and the dbo. prefix inside the text must be translated, and
                // only ink has a qty above 4.
                cmd.Parameters.Add("@whereClause", SqlDbType.VarChar, 500).Value = "[qty] > 4 AND ISNULL(dbo.item.name, '') <> ''";
                Assert.Equal("ink", cmd.ExecuteScalar());
                // the list filters send GUIDs in braces and dates as ToShortDateString writes them
                cmd.Parameters["@whereClause"].Value = "id = '{" + Pen + "}' AND NOW() > '3/1/2020 12:00:00 AM'";
                // The braced pen id matches pen alone, and NOW() is later than the given date.
                Assert.Equal("pen", cmd.ExecuteScalar());
            }
        }

        [Fact]
        public void RolledBackTransactionLeavesNoRow()
        {
            using (var c = Open())
            {
                // A named transaction at ReadUncommitted, and the insert uses T-SQL NEWID().
                var tx = c.BeginTransaction(IsolationLevel.ReadUncommitted, "UserKnownToFacility");
                new SqlCommand("insert into item (id, name, qty) values (NEWID(), 'tmp', 1)", c, tx).ExecuteNonQuery();
                // Inside the transaction the uncommitted row is seen, and after Rollback a command
                // outside it counts 0.
                Assert.Equal(1L, Convert.ToInt64(new SqlCommand("select count(*) from item where name = 'tmp'", c, tx).ExecuteScalar()));
                tx.Rollback();
                Assert.Equal(0L, Convert.ToInt64(new SqlCommand("select count(*) from item where name = 'tmp'", c).ExecuteScalar()));
            }
        }

        [Fact]
        public void TranslatesTSqlBatch()
        {
            using (var c = Open())
            {
                // One batch carries SET NOCOUNT ON, TOP, + for concatenation, brackets, dbo., WITH
                // (NOLOCK), ISNULL and GETDATE(). Ink is the only row with a qty above 4, so the
                // result is 'ink x'.
                var sql = "SET NOCOUNT ON SELECT TOP 1 [name] + ' x' AS n FROM dbo.[item] WITH (NOLOCK) WHERE ISNULL(qty, 0) > 4 AND GETDATE() > '2000-01-01' ORDER BY [name]";
                Assert.Equal("ink x", new SqlCommand(sql, c).ExecuteScalar());
            }
        }

        // NEWID() is random to its last part, as a facility's merge log is named by its id's last five characters
        [Fact]
        public void NewIdsDifferInTheirLastPart()
        {
            using (var c = Open())
            using (var r = new SqlCommand("SELECT NEWID(), NEWID()", c).ExecuteReader())
            {
                r.Read();
                // In the 36-character form the last group follows four groups and four hyphens
                // (8+4+4+4+4 = 24), so Substring(24) compares the final 12 hex digits.
                Assert.NotEqual(r.GetGuid(0).ToString().Substring(24), r.GetGuid(1).ToString().Substring(24));
            }
        }

        // The manual merge's candidates and their results: two SELECTs run together, as T-SQL allows.
        [Fact]
        public void SelectsRunTogetherGiveTwoResults()
        {
            using (var c = Open())
            {
                var ds = new DataSet();
                // The two SELECTs have no separator between them, and Fill names the results Table
                // and Table1.
                new SqlDataAdapter("select name from item where qty > 0 order by name select count(*) from item", c).Fill(ds);
                Assert.Equal(2, ds.Tables.Count);
            }
        }

        [Fact]
        public void CommandBuilderGetsKeyAndBaseTable()
        {
            using (var c = Open())
            {
                var da = new SqlDataAdapter("SELECT * FROM item", c);
                // The builder takes the key (id) and the base table from the SELECT's metadata to
                // make the UPDATE that da.Update runs.
                new SqlCommandBuilder(da);
                var t = new DataTable();
                da.Fill(t);
                // Ink goes from 5 to 6 and stays that way for later tests in this process, and it
                // is still the only row above 4.
                t.Select("name = 'ink'")[0]["qty"] = 6;
                Assert.Equal(1, da.Update(t));
                Assert.Equal(6, new SqlCommand("select qty from item where name = 'ink'", c).ExecuteScalar());
            }
        }

        [Fact]
        public void BackupRestoresIntoAnotherDatabase()
        {
            // A fixed file in the temp folder, and WITH INIT overwrites any earlier backup.
            string file = Path.Combine(Path.GetTempPath(), "standin_test.bak");
            using (var c = Open())
            {
                new SqlCommand("BACKUP DATABASE [standin_test] TO DISK = '" + file + "' WITH INIT", c).ExecuteNonQuery();
                new SqlCommand("RESTORE DATABASE [standin_copy] FROM DISK = '" + file + "' WITH REPLACE", c).ExecuteNonQuery();
                Assert.Equal(1, new SqlCommand("SELECT count(*) FROM master.dbo.sysdatabases WHERE name = 'standin_copy'", c).ExecuteScalar());
                // The copy holds both rows of item.
                Assert.Equal(2, new SqlCommand("SELECT count(*) FROM [standin_copy].[dbo].[item]", c).ExecuteScalar());
            }
        }

        [Fact]
        public void ErrorKeepsItsNumber()
        {
            using (var c = Open())
            {
                var e = Assert.Throws<SqlException>(() => Proc(c, "procItemFail").ExecuteNonQuery());
                // SIGNAL's MYSQL_ERRNO arrives as SqlException.Number, and its MESSAGE_TEXT
                // arrives in Message.
                Assert.Equal(52225, e.Number);
                Assert.Contains("another user", e.Message);
            }
        }
    }
}
