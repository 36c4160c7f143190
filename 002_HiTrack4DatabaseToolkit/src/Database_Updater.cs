/*
 * Brings a set of live SQL Server databases up to the schema and static data defined by a build
 * script. The constructor strips the database clause from the master connection string, opens a
 * connection to every database in Common.DatabaseNames, and creates an empty "_TEMP" twin for each
 * with its own connection. UpdateDatabases builds the twins from the script, bulk-loads .bcp
 * files, snapshots the catalog of both sides, then walks triggers, data types, tables, functions,
 * views and procedures, changing each live database to match its twin. Every change passes through
 * ProcessDBUExecuteNonQuery or ProcessDBUUpdateQuery, which either run it on the live database or
 * write it to a .sql file in script mode. Failing steps call GenerateError, which fills Messages
 * and the log before the step returns false; Dispose drops the twins and closes the files.
 */
namespace HiTrack_4_Database_Toolkit {
    using System;
    using System.IO;
    using System.Data;
    using HiTrack_4.BusinessLayer;
    using System.Text;
    using System.Diagnostics;
    using System.Collections;
    using System.Collections.Specialized;
    /// <summary>
    /// Intended call order is constructor, one UpdateDatabases call, then Dispose. The class does
    /// not declare IDisposable, so Dispose must be called explicitly and cannot be used with a
    /// using block.
    /// </summary>
    public class Database_Updater {
		#region Queries
		/// <summary>
		/// Lists user tables (type 'U') by name, skipping dtproperties. BuildObjectLists stores the
		/// result as the "tables" list for both sides.
		/// </summary>
		private const string TABLE_INFO_QUERY = "select name " +
			"from sysobjects " +
			"where type='U' " +
			"and name <> 'dtproperties' " +
			"order by name";
		/// <summary>
		/// The text ends with an open "object_id(", so any caller has to append a quoted table name
		/// and "')". indid 0 or 1 selects the heap or clustered-index row, so the group returned is
		/// where the table's data lives.
		/// </summary>
		private const string TABLE_FILEGROUP_QUERY = "SELECT s.groupname " +
			"FROM dbo.sysfilegroups s, dbo.sysindexes i " +
			"WHERE i.groupid = s.groupid  AND i.indid in (0, 1) AND i.id = object_id(";
		/// <summary>
		/// Lists views not shipped with the server, with their owner, in creation order. The add
		/// pass in ProcessViews follows this order, so older views are recreated before newer ones.
		/// </summary>
		private const string VIEW_INFO_QUERY = "select name, " +
			"user_name(o.uid) as owner " +
			"from sysobjects o " +
			"where xtype = 'V' and OBJECTPROPERTY(o.id, N'IsMSShipped') = 0 " +
			"order by crdate ";
		/// <summary>
		/// Same shape as the view query, for stored procedures (xtype 'P'). It feeds the
		/// "storedproc" list.
		/// </summary>
		private const string PROC_INFO_QUERY = "select name, " +
			"user_name(o.uid) as owner " +
			"from sysobjects o " +
			"where xtype = 'P' and OBJECTPROPERTY(o.id, N'IsMSShipped') = 0 " +
			"order by crdate ";
		private const string TRIGGER_INFO_QUERY_2000 =
			"DECLARE @TableName VARCHAR(100)\n" +
			"CREATE TABLE #Temp1 (TABLE_NAME VARCHAR(100))\n" +
			"CREATE TABLE #Temp2 (name VARCHAR(100),owner VARCHAR(100),isupdate INT,isdelete INT,isinsert INT,isafter INT,isinsteadof INT)\n" +
			"SET NOCOUNT ON\n" +
			"INSERT INTO #Temp1 select name from sysobjects where xtype = 'U' order by name\n" +
			"SELECT TOP 1 @TableName = TABLE_NAME FROM #Temp1\n" +
			"WHILE LEN(RTRIM(@TableName)) > 0\n" +
			"BEGIN\n" +
			"INSERT INTO #Temp2 EXEC sp_helptrigger @TableName\n" +
			"DELETE FROM #Temp1 WHERE TABLE_NAME = @TableName\n" +
			"SET @TableName = ' '\n" +
			"SELECT TOP 1 @TableName = TABLE_NAME FROM #Temp1\n" +
			"END\n" +
			"SET NOCOUNT OFF\n" +
			"SELECT #Temp2.name, owner, isupdate, isdelete, isinsert, isafter, isinsteadof, OBJECTPROPERTY(id, 'TriggerUpdateOrder') AS UpdateOrder FROM #Temp2 inner join sysobjects on #Temp2.name COLLATE DATABASE_DEFAULT = sysobjects.name ORDER BY #Temp2.name\n" +
			"DROP TABLE #Temp1\n" +
			"DROP TABLE #Temp2";
		/// <summary>
		/// Identical to the 2000 query except that #Temp2 has an extra trigger_schema column.
		/// INSERT ... EXEC needs the table's column count to match the sp_helptrigger output on
		/// that server version.
		/// </summary>
		private const string TRIGGER_INFO_QUERY_2005 =
			"DECLARE @TableName VARCHAR(100)\n" +
			"CREATE TABLE #Temp1 (TABLE_NAME VARCHAR(100))\n" +
			"CREATE TABLE #Temp2 (name VARCHAR(100),owner VARCHAR(100),isupdate INT,isdelete INT,isinsert INT,isafter INT,isinsteadof INT,trigger_schema VARCHAR(100))\n" +
			"SET NOCOUNT ON\n" +
			"INSERT INTO #Temp1 select name from sysobjects where xtype = 'U' order by name\n" +
			"SELECT TOP 1 @TableName = TABLE_NAME FROM #Temp1\n" +
			"WHILE LEN(RTRIM(@TableName)) > 0\n" +
			"BEGIN\n" +
			"INSERT INTO #Temp2 EXEC sp_helptrigger @TableName\n" +
			"DELETE FROM #Temp1 WHERE TABLE_NAME = @TableName\n" +
			"SET @TableName = ' '\n" +
			"SELECT TOP 1 @TableName = TABLE_NAME FROM #Temp1\n" +
			"END\n" +
			"SET NOCOUNT OFF\n" +
			"SELECT #Temp2.name, owner, isupdate, isdelete, isinsert, isafter, isinsteadof, OBJECTPROPERTY(id, 'TriggerUpdateOrder') AS UpdateOrder FROM #Temp2 inner join sysobjects on #Temp2.name COLLATE DATABASE_DEFAULT = sysobjects.name ORDER BY #Temp2.name\n" +
			"DROP TABLE #Temp1\n" +
			"DROP TABLE #Temp2";
		/// <summary>
		/// Only scalar functions (xtype 'FN') are listed, so other function kinds never reach
		/// ProcessUserDefinedFunctions.
		/// </summary>
		private const string FUNCTION_INFO_QUERY = "select name, " +
			"user_name(o.uid) as owner " +
			"from sysobjects o " +
			"where xtype = 'FN' and OBJECTPROPERTY(o.id, N'IsMSShipped') = 0 " +
			"order by crdate";
		/// <summary>
		/// Pairs each user-defined type (usertype above 199) with the system type sharing its xtype
		/// (usertype below 200). This yields the type name, underlying system type, length and
		/// nullability. EqualizeTableSchema uses these rows to compare the base types behind
		/// differing column type names.
		/// </summary>
		private const string TYPES_INFO_QUERY = "select st.name as Name," +
			"systypes.name as SystemType," +
			"st.length as Length," +
			"st.allownulls as Nullable " +
			"from [systypes] st " +
			"inner join [systypes] on [systypes].xtype = st.xtype " +
			"where [systypes].[name] !=st.[name] " +
			"and st.[usertype]>199 " +
			"and [systypes].[usertype]<200 " +
			"order by st.name";
		#endregion
		/// <summary>
		/// Progress callback. Index and Count are -1 for phase messages; otherwise Index is the
		/// 1-based position within Count, for example 3 of 40 tables.
		/// </summary>
		public event FeedbackDelegate Feedback;
		public delegate void FeedbackDelegate(string Messages, int Index, int Count);
		/// <summary>
		/// Chooses between the two trigger queries and between shelling out to bcp and issuing BULK
		/// INSERT.
		/// </summary>
		private bool IsSQLServer2000 = false;
		/// <summary>
		/// When true, schema and data changes are written to UpdateScriptFile instead of being run
		/// on the live databases. Reads against both sides and "--:" script commands still run
		/// live.
		/// </summary>
		private bool IsUpdateScriptMode = false;
		/// <summary>
		/// Created only in script mode; any use must be guarded by IsUpdateScriptMode.
		/// </summary>
		private StreamWriter UpdateScriptFile;
		private StreamWriter LogFile;
		private StreamReader ScriptFile;
		private DatabaseConnection dcMasterConnection;
		/// <summary>
		/// Maps each name in Common.DatabaseNames to a connection on the live database.
		/// TargetDBConnections maps the same names to the "_TEMP" twin. Both are filled in
		/// InitializeDatabaseConnections and disposed in Dispose.
		/// </summary>
		private Hashtable SourceDBConnections;
		private Hashtable TargetDBConnections;
		/// <summary>
		/// Per-database lists of upper-cased table names taken from "--^" script lines.
		/// EqualizeTableData skips these tables entirely.
		/// </summary>
		private Hashtable TableStaticDataExclusions;
		/// <summary>
		/// Per-database lists of upper-cased table names taken from "--!" script lines. For these
		/// tables EqualizeTableData deletes only rows whose primary key matches an incoming row,
		/// instead of clearing the table.
		/// </summary>
		private Hashtable TableStaticDataRuleExceptions;
		/// <summary>
		/// Text of the most recent error, with details appended when given. It is exposed through
		/// Messages and thrown by the constructor when setup fails.
		/// </summary>
		private string strMessages;
		/// <summary>
		/// The master connection string with its database clause removed. Per-database connections
		/// are built by appending ";database=&lt;name&gt;" or ";database=&lt;name&gt;_TEMP".
		/// </summary>
		private string ConnectionString;
		private string strLogFileFullPath;
		private string strUpdateScriptFileFullPath;
		/// <summary>
		/// Database named by the last USE written to the update script. It stays null until the
		/// first scripted command, so that command always gets a USE line.
		/// </summary>
		private string strLastDBUsed;
		/// <summary>
		/// One DataSet per database, indexed like Common.DatabaseNames. Each holds tables named
		/// tables, views, storedproc, triggers, functions and datatypes. BuildObjectLists fills
		/// them and every Process method reads them.
		/// </summary>
		private DataSet[] SourceObjectLists;
		private DataSet[] TargetObjectLists;
		private string strInstance_Name;
		private string[] strCustomSQLScriptFiles;

        /// <summary>
        /// The connection is passed by ref and only used for setup; it stays open for the caller.
        /// </summary>
        public Database_Updater(ref DatabaseConnection MasterConnection, string TempFilePath, string LogFilePath, string[] CustomSQLScriptFiles, bool IsSQLServer2000, bool WriteUpdateScript, string instance_name) {
			this.IsSQLServer2000 = IsSQLServer2000;
			dcMasterConnection = MasterConnection;
			strMessages = string.Empty;
			strInstance_Name = instance_name;
			SourceDBConnections = new Hashtable();
			TargetDBConnections = new Hashtable();
			ConnectionString = MasterConnection.ConnectionString;
			strCustomSQLScriptFiles = CustomSQLScriptFiles;

			// Moves the caller's connection into master before any database-level statements run.
			// It remains there after the constructor returns.
			dcMasterConnection.ExecuteNonQuery("USE MASTER");

			// Make sure directories are set up.
			if (!Directory.Exists(TempFilePath))
				Directory.CreateDirectory(TempFilePath);

			if (!Directory.Exists(LogFilePath))
				Directory.CreateDirectory(LogFilePath);

			// Builds a timestamped log name. Month and day are not zero-padded, and the time's
			// colons become dashes with spaces removed, so the text is valid in a file name. The
			// script file at 134 uses the same stamp.
			strLogFileFullPath = LogFilePath + "\\Database_Update_Log_" + DateTime.Now.Year + "-" + DateTime.Now.Month + "-"
				+ DateTime.Now.Day + "_" + DateTime.Now.ToLongTimeString().Replace(":", "-").Replace(" ", "") + ".txt";
			LogFile = new StreamWriter(strLogFileFullPath);


			if (WriteUpdateScript) {
				IsUpdateScriptMode = true;
				strUpdateScriptFileFullPath = LogFilePath + "\\Database_Update_Script_" + DateTime.Now.Year + "-" + DateTime.Now.Month + "-"
					+ DateTime.Now.Day + "_" + DateTime.Now.ToLongTimeString().Replace(":", "-").Replace(" ", "") + ".sql";
				UpdateScriptFile = new StreamWriter(strUpdateScriptFileFullPath);
			}

			// Every database gets an empty collection up front. BuildTargetDatabases and
			// EqualizeTableData can then cast the lookup straight to StringCollection for any
			// listed database.
			TableStaticDataExclusions = new Hashtable();
			foreach (string db_name in Common.DatabaseNames)
				TableStaticDataExclusions.Add(db_name, new StringCollection());
			TableStaticDataRuleExceptions = new Hashtable();
			foreach (string db_name in Common.DatabaseNames)
				TableStaticDataRuleExceptions.Add(db_name, new StringCollection());

			// Cuts the first "database" clause, through its trailing ';', out of the connection
			// string. Example: "Server=s;Database=X;Integrated Security=SSPI" loses "Database=X;",
			// leaving "Server=s;Integrated Security=SSPI". If the clause is last and has no ';',
			// everything to the end is removed and the ';' before it is trimmed at 157.
			int DBNameLocation = ConnectionString.ToLower().IndexOf("database");
			if (DBNameLocation > -1) {
				int EndDBInfo = ConnectionString.IndexOf(";", DBNameLocation);
				if (EndDBInfo == -1)
					EndDBInfo = ConnectionString.Length;
				else
					EndDBInfo++;

				ConnectionString = ConnectionString.Remove(DBNameLocation, EndDBInfo - DBNameLocation);
			}

			if (ConnectionString.EndsWith(";"))
				ConnectionString = ConnectionString.Substring(0, ConnectionString.Length - 1);

			UpdateFeedback("Initializing Database Connections", -1, -1);
			// A failed setup surfaces as a plain Exception carrying the Messages text, so the
			// caller never receives a half-initialized updater.
			if (!InitializeDatabaseConnections(TempFilePath))
				throw new Exception(strMessages);
			UpdateFeedback("Database Connections Initialized", -1, -1);
		}
		/// <summary>
		/// Refuses to start if the master connection no longer validates. The first loop sets each
		/// live database to MULTI_USER and opens its source connection. The second loop rebuilds
		/// each twin: it drops any existing "_TEMP" database, deletes leftover files, creates the
		/// database in TempFilePath, and adds one filegroup and .ndf file for every non-primary
		/// filegroup of the live database (groupid above 1). Script statements that place objects
		/// ON those filegroups then have somewhere to go. Any exception is reported through
		/// GenerateError and yields false.
		/// </summary>
		private bool InitializeDatabaseConnections(string TempFilePath) {
			DataSet ds = new DataSet();

			if (!dcMasterConnection.ValidateConnection()) {
				strMessages = "Connection to SQL Server is no longer valid." +
					"\n\nPlease make sure your SQL Server is running, then run this tool again.";
				return false;
			}

			try {
				// Set up source connections.
				foreach (string Instance in Common.DatabaseNames) {
					string dbname = Instance;
					
					// WITH ROLLBACK IMMEDIATE rolls back other sessions' open transactions instead
					// of waiting for them to finish.
					dcMasterConnection.ExecuteNonQuery("ALTER DATABASE " + dbname + " SET MULTI_USER WITH ROLLBACK IMMEDIATE");
					
					SourceDBConnections.Add(dbname, new DatabaseConnection(ConnectionString + ";database=" + dbname));
				}


				// Runs only after every source connection exists, because the filegroup query at
				// 204 reads from the live database through its source connection.
				foreach (string Instance in Common.DatabaseNames) {
					string dbname = Instance;

					// Drop any existing TEMP database.
					dcMasterConnection.ExecuteNonQuery(
							"if exists(select 1 FROM master..sysdatabases WHERE name = '" + dbname + "_TEMP')" +
							"BEGIN\nALTER DATABASE " + dbname + "_TEMP SET SINGLE_USER WITH ROLLBACK IMMEDIATE\n" +
							"drop database " + dbname + "_TEMP\nEND");

					// Delete any .mdf and .ldf files in the BCP folder if they exist
					if (File.Exists(TempFilePath + "\\" + dbname + "_TEMP.mdf")) File.Delete(TempFilePath + "\\" + dbname + "_TEMP.mdf");
					// CREATE DATABASE fails when a file with the requested name already exists.
					// The old .mdf and .ldf are therefore removed after the old twin is dropped
					// and before the new one is created.
					if (File.Exists(TempFilePath + "\\" + dbname + "_TEMP_log.ldf")) File.Delete(TempFilePath + "\\" + dbname + "_TEMP_log.ldf");

					// Build a new temp database.

					dcMasterConnection.ExecuteNonQuery("CREATE DATABASE " + dbname + "_TEMP ON (NAME = " + dbname + "_TEMP, " +
						"FILENAME = '" + TempFilePath + "\\" + dbname + "_TEMP.mdf', FILEGROWTH = 1)");

					DatabaseConnection dc = (DatabaseConnection)SourceDBConnections[dbname];
					dc.Fill("SELECT groupid, groupname FROM dbo.sysfilegroups where groupid > 1", ref ds);

					foreach (DataRow dr in ds.Tables[0].Rows) {
						string fgName = dr[1].ToString();
						// The .ndf is named after the filegroup alone and placed in TempFilePath.
						// Any stale file with that name is deleted before ALTER DATABASE adds it.
						if (File.Exists(TempFilePath + "\\" + fgName + ".ndf")) File.Delete(TempFilePath + "\\" + fgName + ".ndf");

						dcMasterConnection.ExecuteNonQuery("ALTER DATABASE [" + dbname + "_TEMP] ADD FILEGROUP [" + fgName + "]");
						dcMasterConnection.ExecuteNonQuery("ALTER DATABASE [" + dbname + "_TEMP] ADD FILE(NAME = N'" + fgName + "', " +
						"FILENAME = '" + TempFilePath + "\\" + fgName + ".ndf', FILEGROWTH = 1) TO FILEGROUP [" + fgName + "]");
					}

					// The target connection is registered under the live name, so both hashtables
					// share keys and the phases can pair them by index into Common.DatabaseNames.
					TargetDBConnections.Add(dbname, new DatabaseConnection(ConnectionString + ";database=" + dbname + "_TEMP"));
				}

				// After this, only the per-database connections are used; the master connection
				// stays the caller's.
			}
			catch (Exception ex) {
				GenerateError("Error Initializing Database Connections", ex.Message);
				return false;
			}

			LogFile.WriteLine("<< HI*TRACK 4 Database Updater Initialized  | " + DateTime.Now.ToShortDateString() + "  " + DateTime.Now.ToLongTimeString() + " >>");

			if (IsUpdateScriptMode)
				LogFile.WriteLine("<< Running in Script Generation Mode.  A SQL Update Script will be written to the Logs folder.  The source database will not be modified. >>");

			// Only the count is logged here; ProcessCustomSQLs runs the files near the end of
			// UpdateDatabases.
			if (strCustomSQLScriptFiles.Length > 0)
				LogFile.WriteLine("<< " + strCustomSQLScriptFiles.Length.ToString() + " custom scripts were detected in the CustomSQL folder. These script files will be applied to the database at the end of the udpate. >>");

			return true;
		}

		/// <summary>
		/// For each database it disposes the source connection first. It then uses the target
		/// connection to switch to master, force the twin to single-user, drop it, and set the live
		/// database back to MULTI_USER. Finally it closes the log and, in script mode, the script
		/// file. All errors land in the empty catch, so Dispose never throws.
		/// </summary>
		public void Dispose() {
			try {
				DatabaseConnection dc;
					for (int i = 0; i < Common.DatabaseNames.Length; i++) {
					dc = (DatabaseConnection)SourceDBConnections[Common.DatabaseNames[i]];
					dc.Dispose();
					dc = (DatabaseConnection)TargetDBConnections[Common.DatabaseNames[i]];

					// A database cannot be dropped while a connection is using it, so this
					// connection leaves the twin before the DROP.
					dc.ExecuteNonQuery("USE MASTER");
					dc.ExecuteNonQuery("ALTER DATABASE " + Common.DatabaseNames[i] + "_TEMP SET SINGLE_USER WITH ROLLBACK IMMEDIATE");
					dc.ExecuteNonQuery("DROP DATABASE " + Common.DatabaseNames[i] + "_TEMP");
					dc.ExecuteNonQuery("ALTER DATABASE " + Common.DatabaseNames[i] + " SET MULTI_USER");
					dc.Dispose();
				}

				LogFile.WriteLine(string.Empty);
				LogFile.WriteLine("<< HI*TRACK 4 Database Updater Shutdown  | " + DateTime.Now.ToShortDateString() + "  " + DateTime.Now.ToLongTimeString() + " >>");
				LogFile.Close();

				if (IsUpdateScriptMode)
					UpdateScriptFile.Close();
			}
			catch {
				// Silence all errors in an effort to make sure temp databases are destroyed.
			}
		}

		/// <summary>
		/// Skipping the call when nobody subscribed avoids invoking a null delegate.
		/// </summary>
		private void UpdateFeedback(string Message, int Index, int Count) {
			if (Feedback != null) 
				Feedback(Message, Index, Count);
		}
		/// <summary>
		/// Sets Messages to the error and logs it. Only when Details is non-blank are the details
		/// added to both and a history entry attempted through UpdateDatabaseHistory(false).
		/// Callers that pass string.Empty therefore record no history entry.
		/// </summary>
		private void GenerateError(string ErrorMessage, string Details) {
			strMessages = ErrorMessage;
			LogFile.WriteLine("!! " + ErrorMessage);
			if (Details.Trim() != string.Empty) {
				strMessages += "\n\nDetails: " + Details;
				LogFile.WriteLine("Details: " + Details);
				UpdateDatabaseHistory(false);
			}
		}
		/// <summary>
		/// Logs a source-only view, procedure or function that the drop passes leave in place.
		/// </summary>
		private void LogUserObjectRetainedMessage(string database, string name, string owner) {
			LogFile.WriteLine("^^ Unused Object Detected But Not Dropped.  DATABASE: " + database + "  View: " + owner + "." + name);
		}
		/// <summary>
		/// Reads the version from the history of the database whose key is hard-coded here, on both
		/// the live and the twin side. Either read may fail and leave 0. A twin version of 0 ends
		/// the method with false and no entry. Script mode writes a history-insert script. Live
		/// mode inserts a success or failure row with both versions and the log path. Any other
		/// exception returns false, so history problems never stop the caller.
		/// </summary>
		private bool UpdateDatabaseHistory(bool Success) {
			try {
				DatabaseConnection dc = (DatabaseConnection)SourceDBConnections["HITRACK_4"];
				Database_History dh = new Database_History(dc.ConnectionString);
				dc = (DatabaseConnection)TargetDBConnections["HITRACK_4"];
				Database_History dh_new = new Database_History(dc.ConnectionString);

				short CurrentDBVersion = 0;
				short NewDBVersion = 0;

				// Not a big deal if the database wasn't able to be found.
				try {
					CurrentDBVersion = dh.GetDatabaseVersion();
				}
				catch { }

				try {
					NewDBVersion = dh_new.GetDatabaseVersion();
				}
				catch { }

				// 0 means the twin's version could not be read, so there is no version to record.
				if (NewDBVersion == 0) return false;

				if (IsUpdateScriptMode) {
					UpdateScriptFile.WriteLine("USE HITRACK_4");
					UpdateScriptFile.WriteLine("GO");

					UpdateScriptFile.WriteLine(dh.GenerateDatabaseHistoryInsertEntryScript("Update",
						"Database was successfully updated from version " + CurrentDBVersion + " to version " + NewDBVersion + ". Details logged at: " + strLogFileFullPath, NewDBVersion));

					UpdateScriptFile.WriteLine("GO");
				}
				else {
					if (Success)
						dh.InsertDatabaseHistoryEntry("Update",
							"Database was successfully updated from version " + CurrentDBVersion + " to version " + NewDBVersion + ". Details logged at: " + strLogFileFullPath, NewDBVersion);
					else
						dh.InsertDatabaseHistoryEntry("Update",
							"Database update FAILED! Attempted to update from version " + CurrentDBVersion + " to version " + NewDBVersion + ". Details logged at: " + strLogFileFullPath);
				}

				return true;
			}
			catch {
				return false;
			}
		}
		/// <summary>
		/// Only the argument is upper-cased. A name matches only when its Common.DatabaseNames
		/// entry is itself upper case, for example "abc" matches "ABC". Returns -1 when nothing
		/// matches.
		/// </summary>
		private int GetDBIndex(string DBName) {
			for (int i = 0; i < Common.DatabaseNames.Length; i++) {
				if (DBName.ToUpper() == Common.DatabaseNames[i])
					return i;
			}
			return -1;
		}
		/// <summary>
		/// Adds a length suffix only for the four character types. For example ("nvarchar", 40)
		/// gives "(40)", while ("int", 10) gives an empty string, so the type keeps its own size.
		/// </summary>
		private string BuildPrecisionString(string DataType, int Precision) {
			switch (DataType.ToUpper()) {
				case "CHAR":
				case "NCHAR":
				case "VARCHAR":
				case "NVARCHAR":
					return "(" + Precision + ")";
			}
			return string.Empty;
		}
		public string Messages {
			get {
				return strMessages;
			}
		}

		/// <summary>
		/// Runs the phases in a fixed order and stops at the first one returning false, with
		/// Messages holding the reason. The .bcp load and the custom scripts are not checked, so
		/// their failures only show in the log and Messages. A history entry is written last, only
		/// after every checked phase succeeded.
		/// </summary>
		public bool UpdateDatabases(string DatabaseScriptFullPath) {
			// Phase 1 - Build target database from the file provided.
			UpdateFeedback("Building Target Databases", -1, -1);
			if (!BuildTargetDatabases(DatabaseScriptFullPath))
				return false;
			
			// Bulk-loads the .bcp files beside the script into the fixed temp database name passed
			// here. Its result is ignored, so a folder with no .bcp files does not stop the
			// update.
			ProcessBCPFiles("HiTrack_4_TEMP", DatabaseScriptFullPath);

			UpdateFeedback("Target Databases Built Successfully", -1, -1);

			// Phase 2 - Get object lists from both source and target databases.
			UpdateFeedback("Building Object Lists", -1, -1);
			// Must come after the twins are built and before any Process phase, since every phase
			// reads SourceObjectLists and TargetObjectLists.
			if (!BuildObjectLists())
				return false;
			UpdateFeedback("Object Lists Built Successfully", -1, -1);

			// Phase 3 - Start processing database objects.
			// NOTE: The order of this object is of extreme importance in an effort to reduce the processing overhead of this tool!!
			// - Processing dropping columns prior to other screws this up prior, because this could force a tablename_N rename, which is bad!
			// = Processing datatypes prior to new tables is important for the same reason.
	        if (!ProcessDropAllTriggers())
				return false;
			if (!ProcessUserDefinedDataTypes())
				return false;
			if (!ProcessTables())
				return false;
			// Triggers are recreated only after the table phase, so the tables they hang on
			// already have their final shape.
			if (!ProcessAddTriggers())
				return false;
			// Functions go before views and procedures, so a view or procedure that calls a
			// function can be created once that function exists.
			if (!ProcessUserDefinedFunctions())
				return false;
			if (!ProcessViews())
				return false;
			if (!ProcessStoredProcedures())
				return false;
			
			
			ProcessCustomSQLs(); // This isn't a requirement.

			if (!UpdateDatabaseHistory(true))
				return false;

			return true;
		}
		/// <summary>
		/// Splits the build script into batches at lines reading GO and runs each batch on the twin
		/// chosen by the most recent USE line. Lines starting "--%" toggle parsing and lines
		/// starting "--$" toggle renaming database names to their "_TEMP" form. "--^", "--!" and
		/// "--:" lines are directives, handled even while parsing is off. Lines that create, drop
		/// or add files to databases are skipped, because InitializeDatabaseConnections already
		/// built the twins. A bad directive or failing batch returns false through GenerateError.
		/// </summary>
		private bool BuildTargetDatabases(string DatabaseScriptFullPath) {
			string strCurrentLine;
			string strCommandLine = string.Empty;
			bool parsing_enabled = true;
			bool update_temp_index = true;
			// Until the first USE line, batches go over a connection with no database clause, so
			// they run in the login's default database.
			DatabaseConnection dc = new DatabaseConnection(ConnectionString);

			if (!File.Exists(DatabaseScriptFullPath)) {
				strMessages = "Specified Database Script '" + DatabaseScriptFullPath + "' could not be found.";
				return false;
			}

			try {
				ScriptFile = new StreamReader(DatabaseScriptFullPath);
			}
			catch (Exception ex) {
				GenerateError("Could not open Script File.", ex.Message);
				return false;
			}

			while (true) {
				strCurrentLine = ScriptFile.ReadLine();

				if (strCurrentLine == null) {
					break;
				}
				else {
					// Turn parsing on / off
					if (strCurrentLine.StartsWith("--%")) parsing_enabled = !parsing_enabled;
					// Both toggles flip each time their marker appears, so a pair of "--%" lines
					// brackets a region that is not executed. A marker line also reaches the
					// parsing branch when parsing is on, and is then appended to the batch as a
					// SQL comment.
					if (strCurrentLine.StartsWith("--$")) update_temp_index = !update_temp_index;

					if (strCurrentLine.StartsWith("--^")) {
						// Specifies a table name that should be excluded from static data processing.
						// Format: --^<DatabaseName>:<TableName>
						strCurrentLine = strCurrentLine.Replace("--^", "");

						// Exactly one ':' is allowed. "--^Sales:Codes" becomes key "SALES" with
						// table "CODES" added to its exclusion list.
						string[] parts = strCurrentLine.Split(':');
						if (parts.Length != 2) {
							GenerateError("When processing script, an incorrect static data exclusion was specified.  The correct format is: --^<DatabaseName>:<TableName>", string.Empty);
							return false;
						}
	
						StringCollection sc = (StringCollection)TableStaticDataExclusions[parts[0].ToUpper()];
						sc.Add(parts[1].ToUpper());
						LogFile.WriteLine("^^ Table will be excluded from static data processing.  DATABASE: " + parts[0].ToUpper() + "  TABLE: " + parts[1].ToUpper());
					}
					else if (strCurrentLine.StartsWith("--!")) {
						// Specifies a table whose existing static data should be replaced by matching new static data.
						// Format: --!<DatabaseName>:<TableName>
						strCurrentLine = strCurrentLine.Replace("--!", "");

						string[] parts = strCurrentLine.Split(':');
						if (parts.Length != 2) {
							GenerateError("When processing script, an incorrect static data replace target was specified.  The correct format is: --^<DatabaseName>:<TableName>", string.Empty);
							return false;
						}

						StringCollection sc = (StringCollection)TableStaticDataRuleExceptions[parts[0].ToUpper()];
						sc.Add(parts[1].ToUpper());
						LogFile.WriteLine("^^ Table data will be replaced on static data processing.  DATABASE: " + parts[0].ToUpper() + "  TABLE: " + parts[1].ToUpper());
					}
					else if (strCurrentLine.StartsWith("--:")) {
						// Send a command explicitly to the server.
						// Format: --:<DatabaseName>:<Command>

						strCurrentLine = strCurrentLine.Replace("--:", "");
						// Splitting on ':' means the command itself may not contain a colon, or
						// the line is rejected. "--:SALES:UPDATE t SET f = 1" runs the UPDATE at
						// once on the live SALES database, even in script mode and even while
						// parsing is off.
						string[] parts = strCurrentLine.Split(':');
						if (parts.Length != 2) {
							GenerateError("When processing script, an incorrect static data exclusion was specified.  The correct format is: --:<DatabaseName>:<Command>", string.Empty);
							return false;
						}

						// The key check uses the name as written, while the lookup below
						// upper-cases it. The name must therefore already match the case used in
						// Common.DatabaseNames.
						if (!SourceDBConnections.ContainsKey(parts[0])) {
							GenerateError("When processing script, an invalid database was specified.  COMMAND: " + strCurrentLine, string.Empty);
							return false;
						}

						try {
							DatabaseConnection ssdc = (DatabaseConnection)SourceDBConnections[parts[0].ToUpper()];
							ssdc.ExecuteNonQuery(parts[1]);
							LogFile.WriteLine("^^ Command was executed on the source database.  DATABASE: " + parts[0] + "  COMMAND: " + parts[1]);
						}
						catch (Exception e) {
							GenerateError("When processing script, an error occured when executing a command on the source database.  DATABASE: " + parts[0] + "  COMMAND: " + parts[1], e.Message);
							return false;
						}
					}
					else if (parsing_enabled) {
						// Skips CREATE ... DATABASE lines; the twin already exists.
						if (strCurrentLine.ToUpper().StartsWith("CREATE ")
							&& strCurrentLine.ToUpper().IndexOf(" DATABASE ") != -1)
							continue;

						// Skips ADD FILE and ADD FILEGROUP lines, because the matching filegroups
						// were added when the twin was created.
						if (strCurrentLine.ToUpper().IndexOf("ADD ") != -1
							&& (strCurrentLine.ToUpper().IndexOf(" FILEGROUP ") != -1
							|| strCurrentLine.ToUpper().IndexOf(" FILE ") != -1))
							continue;

						if (strCurrentLine.ToUpper().StartsWith("DROP ")
							&& strCurrentLine.ToUpper().IndexOf("DATABASE ") != -1)
							continue;

						if (strCurrentLine.ToUpper().StartsWith("SP_DBREMOVE "))
							continue;

						if (strCurrentLine.ToUpper().IndexOf("SET SINGLE_USER WITH ROLLBACK") != -1)
							continue;

						// Switches the target connection; the USE line itself is never sent. "USE
						// sales" selects the twin registered under "SALES". Text gathered before
						// the USE is not flushed here, so it runs on the new connection at the
						// next GO.
						if (strCurrentLine.ToUpper().StartsWith("USE ")) {
							string strNewDBName = strCurrentLine.Remove(0, strCurrentLine.IndexOf(" ")).Trim().ToUpper();
							if (!TargetDBConnections.ContainsKey(strNewDBName)) {
								GenerateError("When processing script, an unrecognized database name was processed: " + strNewDBName, string.Empty);
								return false;
							}
							dc = (DatabaseConnection)TargetDBConnections[strNewDBName];
							continue;
						}

						// GO runs the pending batch unless it is blank. With renaming on, each
						// database name in the batch is rewritten to its "_TEMP" form, so
						// cross-database references land on the twins.
						if (strCurrentLine.ToUpper().Trim() == "GO") {
							if (strCommandLine.Trim() != string.Empty) {
								if (update_temp_index) {
									foreach (string db_name in Common.DatabaseNames)
										strCommandLine = Common.ReplaceEx(strCommandLine, db_name, db_name + "_TEMP", false);
								}
								try {
									dc.ExecuteNonQuery(strCommandLine.ToString());
									// short delay for SQL to resolve any foreign constraint issues
									dc.ExecuteNonQuery("WAITFOR DELAY '00:00:00.005'");
									// The batch is cleared only after it succeeds; on failure the
									// method returns at once with the error recorded.
									strCommandLine = string.Empty;
								}
								catch (Exception ex) {
									GenerateError("An error occured when creating the target databases.", ex.Message);
									return false;
								}
							}
							continue;
						}

						// The "\n" prefix keeps script lines separate, so a "--" comment cannot
						// swallow the line after it.
						strCommandLine += "\n" + strCurrentLine;
					} // if update is enabled
				} // if current line not null
			} // while

			// This could happen if the last line in the file doesn't terminate with "GO"
			if (strCommandLine.ToString().Trim() != string.Empty) {
				if (update_temp_index) {
					foreach (string db_name in Common.DatabaseNames)
						strCommandLine = Common.ReplaceEx(strCommandLine, db_name, db_name + "_TEMP", false);
				}
				try {
					dc.ExecuteNonQuery(strCommandLine.ToString());
				}
				catch (Exception ex) {
					GenerateError("An error occured when creating the target databases.", ex.Message);
					return false;
				}
			}

			// The reader is closed only on this success path.
			ScriptFile.Close();

			return true;
		}
		/// <summary>
		/// if running against SQL2000 then do it by shelling out to bcp
		/// sql2005 can be done by just executing the BULK INSERT statement
		/// </summary>
		private bool ProcessBCPFiles(string database_name, string ScriptPath)
		{
			// the BCP Folder is in the same folders as the .sql file...get it.
			string BCPFolder = System.IO.Path.GetDirectoryName(ScriptPath) ;
			// Each .bcp file's name, without extension, is the destination table. "Codes.bcp"
			// loads dbo.Codes.
			string tablename = "";

			// Files load oldest first by last-write time. An empty folder returns false before
			// anything runs.
			string [] FilesInFolder = GetFileNamesByOldestModified(BCPFolder,"*.bcp");
			if (FilesInFolder.Length == 0) return false;

			if (IsSQLServer2000)
			{
				string BCPCommand = "";
				
				string localhost_instance_name = "";
				// An empty or "[blank]" instance name targets the default instance on localhost.
				// "SQLEXPRESS" gives "-S localhost\SQLEXPRESS".
				if (strInstance_Name != "" && strInstance_Name != "[blank]") localhost_instance_name = "\\"+ strInstance_Name;

				for (int i = 0; i < FilesInFolder.Length; i++) 
				{
					tablename = System.IO.Path.GetFileNameWithoutExtension(FilesInFolder[i] );
					// -c loads character data, -T uses a trusted connection, and -e writes
					// rejected rows to "<table>_err.txt" in the BCP folder.
					BCPCommand = database_name + ".dbo." + tablename + " in \"" 
						+ FilesInFolder[i] + "\" -c -S localhost" + localhost_instance_name + " -T -e \"" 
						+ BCPFolder + "\\"+ tablename + "_err.txt\"";

					int iExitCode = 0;
					Process bcpProcess = new Process();
					bcpProcess.EnableRaisingEvents = false;
					bcpProcess.StartInfo = new ProcessStartInfo();

					bcpProcess.StartInfo.UseShellExecute = false;
					bcpProcess.StartInfo.RedirectStandardOutput = true;
					bcpProcess.StartInfo.RedirectStandardError = true;
					bcpProcess.StartInfo.FileName = "bcp";
					bcpProcess.StartInfo.Arguments = BCPCommand;
					bcpProcess.Start();
					// Reading both redirected streams asynchronously drains the pipes, so bcp
					// cannot block on a full output buffer while WaitForExit waits.
					bcpProcess.BeginOutputReadLine();
					bcpProcess.BeginErrorReadLine();

					if (bcpProcess != null)
					{
						bcpProcess.WaitForExit();
						iExitCode = bcpProcess.ExitCode;
					}
					if (bcpProcess != null) bcpProcess.Close();

					// A nonzero exit code is logged with the exact command line, but the loop
					// moves on to the next file and the method still returns true.
					if (iExitCode != 0) GenerateError("BCP Returned with a problem","Check :" + tablename + "_err.txt for details.  CMD used: bcp " + BCPCommand);
				}
			} 
			else
			{
				// BULK INSERT names the destination table in full, so any target connection works;
				// the first database's is used. Single quotes in the path are doubled to keep the
				// string literal intact.
				DatabaseConnection dc = (DatabaseConnection)TargetDBConnections[Common.DatabaseNames[0]];
				if (!dc.ValidateConnection()) return false;
				foreach(string str in FilesInFolder) 
				{
					tablename = System.IO.Path.GetFileNameWithoutExtension(str);
					string BCPCommand = "BULK INSERT " + database_name + ".dbo." + tablename + " FROM '" + str.Replace("'", "''") + "'";
					dc.ExecuteNonQuery(BCPCommand);
				}
			}
			return true;
		}
		/// <summary>
		/// Every schema change goes through this switch. In script mode it writes the command
		/// followed by GO, adding "USE &lt;db&gt;" plus GO whenever the database differs from the
		/// last one written. Commands c1 and c2 on A, then c3 on B, produce USE A, GO, c1, GO, c2,
		/// GO, USE B, GO, c3, GO. Otherwise the command runs at once on the given connection.
		/// </summary>
		private void ProcessDBUExecuteNonQuery(ref DatabaseConnection CurrentConnection, string Command) {
			if (IsUpdateScriptMode) {
				if (CurrentConnection.ConnectedDatabase != strLastDBUsed) {
					strLastDBUsed = CurrentConnection.ConnectedDatabase;
					UpdateScriptFile.WriteLine("USE " + strLastDBUsed);
					UpdateScriptFile.WriteLine("GO");
				}
				UpdateScriptFile.WriteLine(Command);
				UpdateScriptFile.WriteLine("GO");
			}
			else {
				CurrentConnection.ExecuteNonQuery(Command);
			}
		}
		/// <summary>
		/// In script mode each row becomes one INSERT listing values in column order. NULL is
		/// written bare, matched numeric types are written as-is, byte arrays become hex literals,
		/// and everything else is quoted with single quotes doubled. A row (5, null, "O'Neil",
		/// bytes 0A FF) gives INSERT INTO T VALUES (5,NULL,'O''Neil',0x0AFF). Int64, decimal and
		/// date values fall through to the quoted branch. Live mode hands the whole table to the
		/// connection's Update.
		/// </summary>
		private void ProcessDBUUpdateQuery(ref DatabaseConnection CurrentConnection, string TableName, ref DataTable dtStaticData) {
			if (IsUpdateScriptMode) {
				foreach (DataRow dr in dtStaticData.Rows) {
					StringBuilder sb = new StringBuilder();
					sb.Append("INSERT INTO " + TableName + " VALUES (");

					for (int i = 0; i < dtStaticData.Columns.Count; i++) {
						if (dr[i] == System.DBNull.Value)
							sb.Append("NULL,");
						else {
							switch (dr[i].GetType().ToString().ToUpper()) {
								case "SYSTEM.BYTE":
								case "SYSTEM.INT16":
								case "SYSTEM.INT32":
								case "SYSTEM.INTEGER":
								case "SYSTEM.DOUBLE":
									sb.Append(dr[i].ToString() + ",");
									break;
								case "SYSTEM.BYTE[]":
									sb.Append("0x" + BitConverter.ToString((byte[])dr[i], 0).Replace("-", string.Empty) + ",");
									break;
								default:
									sb.Append("'" + dr[i].ToString().Replace("'", "''") + "',");
									break;
							}
						}
					}

					// Substring drops the comma after the last value before the closing
					// parenthesis is added.
					UpdateScriptFile.WriteLine(sb.ToString().Substring(0, sb.Length - 1) + ")");
					UpdateScriptFile.WriteLine("GO");
				}
			}
			else {
				CurrentConnection.Update(TableName, dtStaticData);
			}
		}

	  /// <summary>
	  /// Array.Sort(keys, items) sorts the modified times and moves the file names along with them,
	  /// oldest first. Files written at t=3, t=1 and t=2 come back in the order t=1, t=2, t=3.
	  /// Array.Sort is not stable, so files with equal times have no fixed order.
	  /// </summary>
	  private string[] GetFileNamesByOldestModified(string path, string filepattern){
            string [] listFiles = System.IO.Directory.GetFiles(path,filepattern);
            DateTime [] listLastModified = new DateTime[listFiles.Length];
			
            for(int i =0;i<listFiles.Length;i++)
                listLastModified[i] =  (new FileInfo (listFiles[i])).LastWriteTime;

            Array.Sort(listLastModified,listFiles);
            return listFiles;
        }

		/// <summary>
		/// For every database, runs each catalog query against the live database and the twin. Each
		/// result is renamed to its list name and a copy is added to that side's DataSet. The copy
		/// is required because a DataTable can belong to only one DataSet, and ds is refilled by
		/// the next query. The method replaces both arrays completely, so a second call, as
		/// ProcessTables makes, refreshes all databases.
		/// </summary>
		private bool BuildObjectLists() {
			DatabaseConnection src = null;
			DatabaseConnection tar = null;
			DataSet ds = new DataSet();

			SourceObjectLists = new DataSet[Common.DatabaseNames.Length];
			TargetObjectLists = new DataSet[Common.DatabaseNames.Length];

			for (int i = 0; i < Common.DatabaseNames.Length; i++) {
				try {
					src = (DatabaseConnection)SourceDBConnections[Common.DatabaseNames[i]];
					tar = (DatabaseConnection)TargetDBConnections[Common.DatabaseNames[i]];

					SourceObjectLists[i] = new DataSet(Common.DatabaseNames[i]);
					TargetObjectLists[i] = new DataSet(Common.DatabaseNames[i]);

					src.Fill(TABLE_INFO_QUERY, ref ds);
					ds.Tables[0].TableName = "tables";
					SourceObjectLists[i].Tables.Add(ds.Tables[0].Copy());
					tar.Fill(TABLE_INFO_QUERY, ref ds);
					ds.Tables[0].TableName = "tables";
					TargetObjectLists[i].Tables.Add(ds.Tables[0].Copy());
					src.Fill(VIEW_INFO_QUERY, ref ds);
					ds.Tables[0].TableName = "views";
					SourceObjectLists[i].Tables.Add(ds.Tables[0].Copy());
					tar.Fill(VIEW_INFO_QUERY, ref ds);
					ds.Tables[0].TableName = "views";
					TargetObjectLists[i].Tables.Add(ds.Tables[0].Copy());
					src.Fill(PROC_INFO_QUERY, ref ds);
					ds.Tables[0].TableName = "storedproc";
					SourceObjectLists[i].Tables.Add(ds.Tables[0].Copy());
					tar.Fill(PROC_INFO_QUERY, ref ds);
					ds.Tables[0].TableName = "storedproc";
					TargetObjectLists[i].Tables.Add(ds.Tables[0].Copy());
					// The 2005 query is used for anything not flagged as SQL Server 2000.
					string query = IsSQLServer2000 ? TRIGGER_INFO_QUERY_2000 : TRIGGER_INFO_QUERY_2005;
					src.Fill(query, ref ds);
					ds.Tables[0].TableName = "triggers";
					SourceObjectLists[i].Tables.Add(ds.Tables[0].Copy());
					tar.Fill(query, ref ds);
					ds.Tables[0].TableName = "triggers";
					TargetObjectLists[i].Tables.Add(ds.Tables[0].Copy());

					src.Fill(FUNCTION_INFO_QUERY, ref ds);
					ds.Tables[0].TableName = "functions";
					SourceObjectLists[i].Tables.Add(ds.Tables[0].Copy());
					tar.Fill(FUNCTION_INFO_QUERY, ref ds);
					ds.Tables[0].TableName = "functions";
					TargetObjectLists[i].Tables.Add(ds.Tables[0].Copy());

					src.Fill(TYPES_INFO_QUERY, ref ds);
					ds.Tables[0].TableName = "datatypes";
					SourceObjectLists[i].Tables.Add(ds.Tables[0].Copy());
					tar.Fill(TYPES_INFO_QUERY, ref ds);
					ds.Tables[0].TableName = "datatypes";
					TargetObjectLists[i].Tables.Add(ds.Tables[0].Copy());
				}
				catch (Exception ex) {
					GenerateError("An error occured when building the object list datasets.", ex.Message);
					return false;
				}
			}
			return true;
		}
		/// <summary>
		/// Adds to the live database every user-defined type that exists in the twin but not by
		/// name in the live database. Types found only in the live database, or on both sides with
		/// different definitions, are left alone. Runs before tables, so new columns can use the
		/// added types.
		/// </summary>
		private bool ProcessUserDefinedDataTypes() {
            DatabaseConnection src = null;
			DatabaseConnection tar = null;
			DataTable DataTypesToProcess = new DataTable();

			LogFile.WriteLine(string.Empty);
			LogFile.WriteLine("<< Processing User-Defined Data Types >>");
			for (int j = 0; j < Common.DatabaseNames.Length; j++) {
				src = (DatabaseConnection)SourceDBConnections[Common.DatabaseNames[j]];
				tar = (DatabaseConnection)TargetDBConnections[Common.DatabaseNames[j]];
				foreach (DataRow dr_tar_type in this.TargetObjectLists[j].Tables["datatypes"].Rows) {
					DataRow[] drSource = SourceObjectLists[j].Tables["datatypes"].Select("name='" + dr_tar_type["name"] + "'");
					if (drSource.Length == 0) {
						if (!AddUserDefinedDataTypeToDatabase(dr_tar_type["name"].ToString(), ref src, ref tar))
							return false;
					}
				}
			}

			return true;
		}
		/// <summary>
		/// Makes three passes over each database's twin tables. The first creates missing tables,
		/// or, for tables on both sides, drops their constraints and equalizes columns and static
		/// data. The second recreates local constraints and indexes from the twin's definitions.
		/// The third recreates foreign keys. Tables found only in the live database are not
		/// touched.
		/// </summary>
		private bool ProcessTables() {
			DatabaseConnection src = null;
			DatabaseConnection tar = null;
			DataSet ds = new DataSet();
			DataRow[] drSource;
			DataTable TablesToProcess = new DataTable();

			int iTableCount = -1;
			for (int j = 0; j < Common.DatabaseNames.Length; j++) {
				src = (DatabaseConnection)SourceDBConnections[Common.DatabaseNames[j]];
				tar = (DatabaseConnection)TargetDBConnections[Common.DatabaseNames[j]];
				TablesToProcess = SourceObjectLists[j].Tables["tables"].Copy();
				iTableCount = TargetObjectLists[j].Tables["tables"].Rows.Count;

				LogFile.WriteLine(string.Empty);
				LogFile.WriteLine("<< Processing Tables for Database '" + Common.DatabaseNames[j] + "' >>");

				// Equalize any columns and static data that is missing, and drop any extraneous items.
				for (int i = 0; i < iTableCount; i++) {
					string currentTableName = TargetObjectLists[j].Tables["tables"].Rows[i]["name"].ToString();
					UpdateFeedback("Equalizing Schema On Table: ", i + 1, iTableCount);
					drSource = SourceObjectLists[j].Tables["tables"].Select("name='" + currentTableName + "'");
					if (drSource.Length == 0) {
						if (!AddTableToDatabase(currentTableName, ref src, ref tar))
							return false;
					}
					else {
						// Matched tables are removed from the copied list, so afterwards it holds
						// only the tables absent from the twin.
						TablesToProcess.Rows.Remove(TablesToProcess.Select("name='" + currentTableName + "'")[0]);
						// Constraints are dropped before columns change, because ALTER COLUMN
						// fails on a column a constraint depends on. The later passes recreate
						// them from the twin.
						if (!DropConstraintsOnTable(currentTableName, ref src))
							return false;
						if (!EqualizeTableSchema(currentTableName, j, ref src, ref tar))
							return false;
						if (!EqualizeTableData(currentTableName, ref src, ref tar))
							return false;
					}
				}

				// The first pass may have created tables or renamed live ones to "<name>_N", so
				// the lists and the table count are refreshed before the index and constraint
				// passes. In script mode nothing was executed, so the refreshed live list is
				// unchanged.
				if (!BuildObjectLists())
					return false;
				iTableCount = TargetObjectLists[j].Tables["tables"].Rows.Count;
					
				// Equalize any of the indexes + constraintsure equalized.
				for (int i = 0; i < iTableCount; i++) {
					string currentTableName = TargetObjectLists[j].Tables["tables"].Rows[i]["name"].ToString();
					UpdateFeedback("Equalizing Constraints + Indexes On Table: ", i + 1, iTableCount);
					if (!EqualizeLocalTableConstraints(currentTableName, ref src, ref tar))
						return false;
					if (!EqualizeTableIndexes(currentTableName, ref src, ref tar))
						return false;
				}

				// Foreign keys come in a separate, final loop, after every table's primary and
				// unique keys in this database are back in place. A foreign key cannot be added
				// until the key it references exists.
				for (int i = 0; i < iTableCount; i++) {
					string currentTableName = TargetObjectLists[j].Tables["tables"].Rows[i]["name"].ToString();
					UpdateFeedback("Equalizing Foreign Constraints On Table: ", i + 1, iTableCount);
					if (!EqualizeForeignTableConstraints(currentTableName, ref src, ref tar))
						return false;
				}

			}
			return true;
		}
        /// <summary>
        /// Drops every trigger listed for the live database, whether or not the twin has one of the
        /// same name. ProcessAddTriggers later recreates the twin's triggers, so live-only triggers
        /// do not return. The first failure stops the method and names the database and trigger.
        /// </summary>
        private bool ProcessDropAllTriggers(){
                DatabaseConnection src = null;
                string name = string.Empty;
                for (int j = 0; j < Common.DatabaseNames.Length; j++){

                    src = (DatabaseConnection)SourceDBConnections[Common.DatabaseNames[j]];

                    try{
                        foreach (DataRow dr in SourceObjectLists[j].Tables["triggers"].Rows)
                        {
							name = dr["name"].ToString();
							ProcessDBUExecuteNonQuery(ref src, "DROP TRIGGER " + name);
                        }
                    }
					catch (Exception ex){
						GenerateError("An error occured when dropping a trigger.  DATABASE: " + src.ConnectedDatabase + "  TRIGGER: " + name, ex.Message);
						return false;
					}
                }
                return true;
            }
		/// <summary>
		/// For each trigger in the twin, sp_helptext returns its definition as rows, joined here
		/// as-is. The text has "_TEMP" database names mapped back to the live names and is run on
		/// the live database. A second statement then restores the firing order through
		/// sp_settriggerorder. Either failure ends the method with the command in the error.
		/// </summary>
		private bool ProcessAddTriggers() {
			DataSet ds = new DataSet();
			DatabaseConnection src, tar;
			string strCurrentText = string.Empty;

			LogFile.WriteLine(string.Empty);
			LogFile.WriteLine("<< Processing Triggers >>");

			for (int j = 0; j < Common.DatabaseNames.Length; j++) {
				src = (DatabaseConnection)SourceDBConnections[Common.DatabaseNames[j]];
				tar = (DatabaseConnection)TargetDBConnections[Common.DatabaseNames[j]];

                foreach (DataRow dr in TargetObjectLists[j].Tables["triggers"].Rows) { //Adding triggers

					try {
						strCurrentText = string.Empty;
						tar.Fill("sp_helptext " + dr["name"].ToString(), ref ds);
						foreach (DataRow triggerLine in ds.Tables[0].Rows) strCurrentText += triggerLine[0].ToString();
						foreach (string db_name in Common.DatabaseNames) {
							strCurrentText = Common.ReplaceEx(strCurrentText, db_name + "_TEMP", db_name, false);
						}

						ProcessDBUExecuteNonQuery(ref src, strCurrentText);
					}
					catch (Exception ex) {
						GenerateError("An error occured when adding a trigger.  DATABASE: " + Common.DatabaseNames[j] + "  TRIGGER: " + dr["name"] + "  COMMAND: " + strCurrentText, ex.Message);
						return false;
					}
	
					try {
						//sp_settriggerorder ‘name_of_the_trigger_procedure’, ‘First/Last/None’, ‘INSERT/UPDATE/DELETE’
						strCurrentText = "exec sp_settriggerorder '"+dr["name"] + "', ";
						// A null UpdateOrder maps to 'None', 1 to 'First' and 2 to 'Last'; any
						// other value adds nothing. The event is the first flag set among update,
						// delete and insert. UpdateOrder 1 with isupdate 1 gives exec
						// sp_settriggerorder 'trg', 'First', 'UPDATE'.
						if (dr["UpdateOrder"] == System.DBNull.Value) strCurrentText += "'None'";
						else switch((int)dr["UpdateOrder"]) {
									case 1 :
										strCurrentText += "'First'";
										break;
									case 2 :
										strCurrentText += "'Last'";
										break;
									}

						strCurrentText += ", ";
						if ((int)dr["isupdate"] == 1) strCurrentText += "'UPDATE'";
						   					else if ((int)dr["isdelete"] == 1) strCurrentText += "'DELETE'";
											else if ((int)dr["isinsert"] == 1) strCurrentText += "'INSERT'";

						foreach (string db_name in Common.DatabaseNames) {
							strCurrentText = Common.ReplaceEx(strCurrentText, db_name + "_TEMP", db_name, false); 
						}
						ProcessDBUExecuteNonQuery(ref src, strCurrentText);
					}
					catch (Exception ex) {
						GenerateError("An error occured when setting trigger order.  DATABASE: " + Common.DatabaseNames[j] + "  TRIGGER: " + dr["name"] + "  COMMAND: " + strCurrentText + "  TRIGGER ORDER: " + dr["UpdateOrder"].ToString(), ex.Message);
						return false;
					}
				
				}
			}
			return true;
		}
		/// <summary>
		/// The drop pass removes each live view that also exists in the twin with the same name and
		/// owner, and logs live-only views as kept. The add pass recreates every twin view from its
		/// sp_helptext text in creation order. Views present on both sides are always dropped and
		/// recreated rather than compared.
		/// </summary>
		private bool ProcessViews() {
			UpdateFeedback("Processing Views", -1, -1);
			DataSet ds = new DataSet();
			DatabaseConnection src, tar;
			string strCurrentText = string.Empty;

			LogFile.WriteLine(string.Empty);
			LogFile.WriteLine("<< Processing Views >>");
			for (int j = 0; j < Common.DatabaseNames.Length; j++) {
				src = (DatabaseConnection)SourceDBConnections[Common.DatabaseNames[j]];
				tar = (DatabaseConnection)TargetDBConnections[Common.DatabaseNames[j]];

                foreach (DataRow dr in SourceObjectLists[j].Tables["views"].Rows) //removing
                {//Views must first be dropped. Checks that Name and Owner are in source. If Not, Dropped them
					try {
						// The filter is built from raw name and owner values, and both must match
						// for the view to be replaced.
						if (this.TargetObjectLists[j].Tables["views"].Select("name = '" + dr["name"] + "' and owner = '" + dr["owner"] + "'").Length > 0)
							ProcessDBUExecuteNonQuery(ref src, "DROP VIEW " + dr["owner"] + "." + dr["name"].ToString());
						else LogUserObjectRetainedMessage(Common.DatabaseNames[j], (string)dr["name"], (string)dr["owner"]);
					}
					catch (Exception ex) {
						GenerateError("An error occured when dropping a view.  DATABASE: " + Common.DatabaseNames[j] + "  VIEW: " + dr["name"], ex.Message);
						return false;
					}
				}

                foreach (DataRow dr in TargetObjectLists[j].Tables["views"].Rows) //Adding
                {//Views are removed first and must be added back in by retrieving text from DB and writing out to sql file
                 //If any of these steps fail, when add the information as new sql statements, generates an Exception.
					try {
						strCurrentText = string.Empty;
						//look for definition from sql
						tar.Fill("sp_helptext " + dr["name"].ToString(), ref ds);
						foreach (DataRow viewLine in ds.Tables[0].Rows) strCurrentText += viewLine[0].ToString();
						// Maps twin references back to live ones, so "SALES_TEMP.dbo.X" in the
						// definition becomes "SALES.dbo.X" before it runs.
						foreach (string db_name in Common.DatabaseNames) strCurrentText = Common.ReplaceEx(strCurrentText, db_name + "_TEMP", db_name, false);
						ProcessDBUExecuteNonQuery(ref src, strCurrentText);
					}
					catch (Exception ex) {
						GenerateError("An error occured when adding a view.  DATABASE: " + Common.DatabaseNames[j] + "  VIEW: " + dr["name"] + "  COMMAND: " + strCurrentText, ex.Message);
						return false;
					}
				}
			}
			return true;
		}
		/// <summary>
		/// Same drop-then-recreate scheme as ProcessViews, applied to stored procedures. Procedures
		/// present on both sides are recreated from the twin's text, and live-only procedures are
		/// logged and kept.
		/// </summary>
		private bool ProcessStoredProcedures() {
			UpdateFeedback("Processing Stored Procedures", -1, -1);
			DataSet ds = new DataSet();
			DatabaseConnection src, tar;
			string strCurrentText = string.Empty;

			LogFile.WriteLine(string.Empty);
			LogFile.WriteLine("<< Processing Stored Procedures >>");
			for (int j = 0; j < Common.DatabaseNames.Length; j++) {
				src = (DatabaseConnection)SourceDBConnections[Common.DatabaseNames[j]];
				tar = (DatabaseConnection)TargetDBConnections[Common.DatabaseNames[j]];

                    foreach (DataRow dr in SourceObjectLists[j].Tables["storedproc"].Rows) //removing
                    {//Proc must first be dropped. Checks that Name and Owner are in source. If Not, Dropped them
                        try {
                            if (this.TargetObjectLists[j].Tables["storedproc"].Select("name = '" + dr["name"] + "' and owner = '" + dr["owner"] + "'").Length > 0)
                                ProcessDBUExecuteNonQuery(ref src, "DROP PROC " + dr["owner"] + "." + dr["name"].ToString());
                            else LogUserObjectRetainedMessage(Common.DatabaseNames[j], (string)dr["name"], (string)dr["owner"]);
                        }
                        catch (Exception ex) {
                            GenerateError("An error occured when dropping a stored procedure.  DATABASE: " + Common.DatabaseNames[j] + "  PROCEDURE: " + dr["name"], ex.Message);
                            return false;
                        }
                    }

				foreach (DataRow dr in TargetObjectLists[j].Tables["storedproc"].Rows) { //Adding
                    //Procedures are removed first and must be added back in by retrieving text from DB and writing out to sql file
                    //If any of these steps fail, when add the information as new sql statements, generates an Exception.
					try {
						strCurrentText = string.Empty;
						//look for definition from sql
						tar.Fill("sp_helptext " + dr["name"].ToString(), ref ds);
                        foreach (DataRow functionLine in ds.Tables[0].Rows) strCurrentText += functionLine[0].ToString();
						foreach (string db_name in Common.DatabaseNames) strCurrentText = Common.ReplaceEx(strCurrentText, db_name + "_TEMP", db_name, false);
						ProcessDBUExecuteNonQuery(ref src, strCurrentText);
					}
					catch (Exception ex) {
						GenerateError("An error occured when adding a stored procedure.  DATABASE: " + Common.DatabaseNames[j] + "  PROCEDURE: " + dr["name"] + "  COMMAND: " + strCurrentText, ex.Message);
						return false;
					}
				}
			}
			return true;
		}
        /// <summary>
        /// Same drop-then-recreate scheme as ProcessViews, applied to scalar functions. It runs
        /// before views and procedures in UpdateDatabases.
        /// </summary>
        private bool ProcessUserDefinedFunctions(){
			UpdateFeedback("Processing User-Defined Functions", -1, -1);
			DataSet ds = new DataSet();
			DatabaseConnection src, tar;
			string strCurrentText = string.Empty;

			LogFile.WriteLine(string.Empty);
			LogFile.WriteLine("<< Processing User-Defined Functions >>");
            for (int j = 0; j < Common.DatabaseNames.Length; j++)//each database
            {
				src = (DatabaseConnection)SourceDBConnections[Common.DatabaseNames[j]];
				tar = (DatabaseConnection)TargetDBConnections[Common.DatabaseNames[j]];

                foreach (DataRow dr in SourceObjectLists[j].Tables["functions"].Rows) //removing
                {//For each Function found in Source. Function must first be dropped. 
                 //Checks that the Name and Owner are both in Source. If Not, Dropped them
					try {
						if (this.TargetObjectLists[j].Tables["functions"].Select("name = '" + dr["name"] + "' and owner = '" + dr["owner"] + "'").Length > 0)
							ProcessDBUExecuteNonQuery(ref src, "DROP FUNCTION " + dr["owner"] + "." + dr["name"].ToString());
						else LogUserObjectRetainedMessage(Common.DatabaseNames[j], (string)dr["name"], (string)dr["owner"]);
					}
					catch (Exception ex) {
						GenerateError("An error occured when dropping a user defined function.  DATABASE: " + Common.DatabaseNames[j] + "  UDF: " + dr["name"], ex.Message);
						return false;
					}
				}

				foreach (DataRow dr in TargetObjectLists[j].Tables["functions"].Rows) { //Adding
                    //Functions are removed first and must be added back in by retrieving text from DB and writing out to sql file
                    //If any of these steps fail, when add the information as new sql statements, generates an Exception.
					try {
						strCurrentText = string.Empty;
						//look for definition from sql
						tar.Fill("sp_helptext " + dr["name"].ToString(), ref ds);
						foreach (DataRow functionLine in ds.Tables[0].Rows) strCurrentText += functionLine[0].ToString();
						foreach (string db_name in Common.DatabaseNames) strCurrentText = Common.ReplaceEx(strCurrentText, db_name + "_TEMP", db_name, false);
						ProcessDBUExecuteNonQuery(ref src, strCurrentText);
					}
					catch (Exception ex) {
						GenerateError("An error occured when adding a user defined functions.  DATABASE: " + Common.DatabaseNames[j] + "  UDF: " + dr["name"] + "  COMMAND: " + strCurrentText, ex.Message);
						return false;
					}
				}
			}
			return true;
		}
		/// <summary>
		/// Runs every custom script file against the first database's live connection, or writes
		/// them to the update script in script mode. Files go in Array.Sort's default string order,
		/// so "01_a.sql" precedes "02_b.sql". Each file is split into batches at GO lines. A
		/// failing file stops at its failing batch, and the remaining files still run. All failures
		/// are gathered into one error at the end.
		/// </summary>
		private bool ProcessCustomSQLs() {
			DatabaseConnection src = (DatabaseConnection)SourceDBConnections[Common.DatabaseNames[0]];
			UpdateFeedback("Processing Custom SQL Files", -1, -1);
			LogFile.WriteLine(string.Empty);
			LogFile.WriteLine("<< Processing Custom SQL Files >>");

			string strErrors = string.Empty;
			Array.Sort(strCustomSQLScriptFiles);

			foreach (string strFile in strCustomSQLScriptFiles) {
				try {
					if (IsUpdateScriptMode) LogFile.WriteLine("-- Adding custom script " + strFile);
					else LogFile.WriteLine("-- Executing " + strFile);

					StreamReader sr = new StreamReader(strFile);
					StringBuilder sbCommand = new StringBuilder();

					string strLine;
					while (true) {
						strLine = sr.ReadLine();

						if (strLine == null) {
							break;
						}
						if (strLine.Trim().ToUpper() == "GO") {
							ProcessDBUExecuteNonQuery(ref src, sbCommand.ToString());
							sbCommand = new StringBuilder();
						}
						else
							sbCommand.AppendLine(strLine);
					}

					// Sends the last batch of a file that does not end with GO.
					if (sbCommand.Length > 0)
						ProcessDBUExecuteNonQuery(ref src, sbCommand.ToString());

					sr.Close();
				}
				catch (Exception ex) {
					// Errors are collected per file, not reported at once, so one bad file does
					// not block the rest.
					strErrors += strFile + ": " + ex.Message + "\n\n";
				}
			}

			if (strErrors != string.Empty) {
				// Got to modify messages here...because all others are going to be "multi" leveled errors.
				GenerateError("Errors occurred when executing Custom SQL script files. Check the Database Updater log for details.", strErrors);
				return false;
			}

			return true;
		}
		/// <summary>
		/// Compares the sp_columns output for one table on both sides and changes the live table
		/// toward the twin. Columns only in the twin are queued in AddColumns. Columns on both
		/// sides get type, precision and nullability checks. Unmatched live columns with the same
		/// type, precision and nullability as a queued column are renamed to it. Remaining queued
		/// columns are added when nullable or identity. Changes that cannot be made in place, such
		/// as a base-type change or NULL to NOT NULL, rename the live table and recreate it from
		/// the twin, which ends work on this table.
		/// </summary>
		private bool EqualizeTableSchema(string TableName, int DBIndex, ref DatabaseConnection dcSourceConnection, ref DatabaseConnection dcTargetConnection) {
			string strCurrentCommand = string.Empty;
			DataSet ds = new DataSet();
			DataRow NewRow;
			DataRow[] SourceColumns;
			DataTable SourceData = new DataTable();
			DataTable TargetData = new DataTable();
			DataTable SourceDataRemainder = new DataTable();
			DataTable AddColumns = new DataTable();

			dcSourceConnection.Fill("exec sp_columns " + TableName, ref ds);
			SourceData = ds.Tables[0].Copy();
			dcTargetConnection.Fill("exec sp_columns " + TableName, ref ds);
			TargetData = ds.Tables[0].Copy();

			// Make a copy of the source data table.
			SourceDataRemainder = SourceData.Copy();
			// Clone copies the twin's column layout without rows, so queued columns keep every
			// sp_columns field.
			AddColumns = TargetData.Clone();

			for (int i = 0; i < TargetData.Rows.Count; i++) {
				SourceColumns = SourceData.Select("COLUMN_NAME='" + TargetData.Rows[i]["COLUMN_NAME"] + "'");
				if (SourceColumns.Length == 0) {
					// Column Needs to be added.
					NewRow = AddColumns.NewRow();
					NewRow.ItemArray = TargetData.Rows[i].ItemArray;
					AddColumns.Rows.Add(NewRow);
				}
				else {
					// Remove the current column from the list of columns pending processing.
					SourceDataRemainder.Rows.Remove(SourceDataRemainder.Select("COLUMN_NAME='" + TargetData.Rows[i]["COLUMN_NAME"] + "'")[0]);

					// Equalize schema
					string strColumnName = SourceColumns[0]["COLUMN_NAME"].ToString();

					if (SourceColumns[0]["TYPE_NAME"].ToString().ToUpper().Trim() != TargetData.Rows[i]["TYPE_NAME"].ToString().ToUpper().Trim()) {

						// These pairs count as compatible, and the precision check below settles
						// them: both varchar-like (NVARCHAR contains VARCHAR), uniqueidentifier to
						// a varchar type, and types whose names contain ID_DT and CODE_DT in
						// either direction.
						if ((SourceColumns[0]["TYPE_NAME"].ToString().ToUpper().Trim().IndexOf("VARCHAR") >= 0 && TargetData.Rows[i]["TYPE_NAME"].ToString().ToUpper().Trim().IndexOf("VARCHAR") >= 0) ||
							(SourceColumns[0]["TYPE_NAME"].ToString().ToUpper().Trim().IndexOf("UNIQUEIDENTIFIER") >= 0 && TargetData.Rows[i]["TYPE_NAME"].ToString().ToUpper().Trim().IndexOf("VARCHAR") >= 0) ||
							(SourceColumns[0]["TYPE_NAME"].ToString().ToUpper().Trim().IndexOf("ID_DT") >= 0 && TargetData.Rows[i]["TYPE_NAME"].ToString().ToUpper().Trim().IndexOf("CODE_DT") >= 0) ||
							(SourceColumns[0]["TYPE_NAME"].ToString().ToUpper().Trim().IndexOf("CODE_DT") >= 0 && TargetData.Rows[i]["TYPE_NAME"].ToString().ToUpper().Trim().IndexOf("ID_DT") >= 0)) {
							// do nothing, they will be taken care of in the precision check below.
						}
						else {
							// Column Type needs to be changed.
							DataRow[] drOldType = SourceObjectLists[DBIndex].Tables["datatypes"].Select("Name='" + SourceColumns[0]["TYPE_NAME"].ToString() + "'");
							DataRow[] drNewType = TargetObjectLists[DBIndex].Tables["datatypes"].Select("Name='" + TargetData.Rows[i]["TYPE_NAME"].ToString() + "'");

							string strOldType = string.Empty;
							string strOldLength = string.Empty;
							string strOldNullable = string.Empty;
							string strNewType = string.Empty;
							string strNewLength = string.Empty;
							string strNewNullable = string.Empty;

							// For a user-defined type, the base type, length and nullability come
							// from the "datatypes" list. Otherwise the column's own type and
							// precision are used.
							if (drOldType.Length > 0) {
								strOldType = drOldType[0]["SystemType"].ToString().ToUpper().Trim();
								strOldLength = drOldType[0]["Length"].ToString().ToUpper().Trim();
								strOldNullable = drOldType[0]["Nullable"].ToString().ToUpper().Trim() == "1" ? "YES" : "NO";
							}
							else {
								strOldType = SourceColumns[0]["TYPE_NAME"].ToString().ToUpper().Trim();
								strOldLength = SourceColumns[0]["PRECISION"].ToString().ToUpper().Trim();
								strOldNullable = SourceColumns[0]["NULLABLE"].ToString().ToUpper().Trim();
							}

							if (drNewType.Length > 0) {
								strNewType = drNewType[0]["SystemType"].ToString().ToUpper().Trim();
								strNewLength = drNewType[0]["Length"].ToString().ToUpper().Trim();
								strNewNullable = drNewType[0]["Nullable"].ToString().ToUpper().Trim() == "1" ? "YES" : "NO";
							}
							else {
								strNewType = TargetData.Rows[i]["TYPE_NAME"].ToString().ToUpper().Trim();
								strNewLength = TargetData.Rows[i]["PRECISION"].ToString().ToUpper().Trim();
								strNewNullable = TargetData.Rows[i]["IS_NULLABLE"].ToString().ToUpper().Trim();
							}

							// Investigate Cases that are NOT allowed
							if (strOldType != strNewType) {
								LogFile.WriteLine("## Column Data Type needs to change from '" + SourceColumns[0]["TYPE_NAME"].ToString() + "' to '" + TargetData.Rows[i]["TYPE_NAME"].ToString() + "'. This table will be renamed, and replaced by the target table.  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + TableName + "  COLUMN '" + strColumnName + "'");
								return RenameTableFromDatabase(TableName, ref dcSourceConnection) && AddTableToDatabase(TableName, ref dcSourceConnection, ref dcTargetConnection);
							}
							else if (Convert.ToInt16(strNewLength) >= Convert.ToInt16(strOldLength)) {
								if (strOldNullable == "YES" && strNewNullable == "NO") {
									LogFile.WriteLine("##  Nullability needs to change from 'NULL' to 'NOT NULL'. This table will be renamed, and replaced by the target table.  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + TableName + "  COLUMN: " + strColumnName);
									return RenameTableFromDatabase(TableName, ref dcSourceConnection) && AddTableToDatabase(TableName, ref dcSourceConnection, ref dcTargetConnection);
								}
								LogFile.WriteLine("-- Column Data Type will be changed from '" + strOldType + "' to '" + strNewType + "'. DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + TableName + "  COLUMN: " + strColumnName);
								strCurrentCommand = "ALTER TABLE " + TableName + " ALTER COLUMN " + strColumnName + " " + TargetData.Rows[i]["TYPE_NAME"] + "";
								if (SourceColumns[0]["IS_NULLABLE"].ToString().ToUpper() == "YES")
									strCurrentCommand += " null";
								else
									strCurrentCommand += " not null";
								ProcessDBUExecuteNonQuery(ref dcSourceConnection, strCurrentCommand);
								strCurrentCommand = string.Empty;
								continue;
							}
						}
					}

					// Only increases are applied; a smaller twin precision leaves the column as it
					// is. Values outside the Int16 range throw and are reported as an error.
					if (SourceColumns[0]["PRECISION"].ToString().ToUpper().Trim() != TargetData.Rows[i]["PRECISION"].ToString().ToUpper().Trim()) {
						// Alter Column Precision
						try {
							int iOldCount = Convert.ToInt16(SourceColumns[0]["PRECISION"].ToString().Replace("{", "").Replace("}", ""));
							int iNewCount = Convert.ToInt16(TargetData.Rows[i]["PRECISION"].ToString().Replace("{", "").Replace("}", ""));

							if (iNewCount > iOldCount) {
								LogFile.WriteLine("-- Column precision will be increased from '" + iOldCount + "' to '" + iNewCount + ".  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + TableName + "  COLUMN: " + strColumnName);
								// The live type name gets the twin's precision. A varchar column
								// going from 50 to 100 gives "ALTER TABLE T ALTER COLUMN c
								// varchar(100)" followed by the live null or not null.
								strCurrentCommand = "ALTER TABLE " + TableName + " ALTER COLUMN " + strColumnName + " " + SourceColumns[0]["TYPE_NAME"] + "(" + TargetData.Rows[i]["PRECISION"] + ") ";
								if (SourceColumns[0]["IS_NULLABLE"].ToString().ToUpper() == "YES")
									strCurrentCommand += " null";
								else
									strCurrentCommand += " not null";
								ProcessDBUExecuteNonQuery(ref dcSourceConnection, strCurrentCommand);
								strCurrentCommand = string.Empty;
							}
						}
						catch (Exception ex) {
							GenerateError("An error occured when changing the precision on a column.  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + TableName + "  COLUMN: " + strColumnName, ex.Message);
							return false;
						}
					}

					// In sp_columns, NULLABLE is 1 for nullable and 0 otherwise. Going from 0 to 1
					// is done in place; going from 1 to 0 rebuilds the table.
					if (SourceColumns[0]["NULLABLE"].ToString().ToUpper().Trim() != TargetData.Rows[i]["NULLABLE"].ToString().ToUpper().Trim()) {
						// Alter Nullability of column.
						try {
							int iOldValue = Convert.ToInt16(SourceColumns[0]["NULLABLE"].ToString().Replace("{", "").Replace("}", ""));
							int iNewValue = Convert.ToInt16(TargetData.Rows[i]["NULLABLE"].ToString().Replace("{", "").Replace("}", ""));

							if (iNewValue > iOldValue) {
								// Allow nullability to be set to null.
								LogFile.WriteLine("-- Nullability will be changed from 'NOT NULL' to 'NULL'.  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + TableName + "  COLUMN: " + strColumnName);
								// BuildPrecisionString adds a length only for char, nchar,
								// varchar and nvarchar.
								strCurrentCommand = "ALTER TABLE " + TableName + " ALTER COLUMN " + strColumnName + " " + SourceColumns[0]["TYPE_NAME"] + BuildPrecisionString(SourceColumns[0]["TYPE_NAME"].ToString(), (int)SourceColumns[0]["PRECISION"]) +
									" NULL";
								ProcessDBUExecuteNonQuery(ref dcSourceConnection, strCurrentCommand);
								strCurrentCommand = string.Empty;
							}
							else {
								LogFile.WriteLine("##  Nullability needs to change from 'NULL' to 'NOT NULL'. This table will be renamed, and replaced by the target table.  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + TableName + "  COLUMN: " + strColumnName);
								// Don't Allow Nullability to get turned from Null to Not Null.
								return RenameTableFromDatabase(TableName, ref dcSourceConnection) && AddTableToDatabase(TableName, ref dcSourceConnection, ref dcTargetConnection);
							}
						}
						catch (Exception ex) {
							GenerateError("An error occured when changing the nullability on a column.  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + TableName + "  COLUMN: " + strColumnName, ex.Message);
							return false;
						}
					}
				}
			} // Check for Column Value Changes

			// Handle Column Renames next.
			foreach (DataRow dr in SourceDataRemainder.Rows) {
				// Treats a live column with no twin partner as renamed when a queued column has
				// the same TYPE_NAME, PRECISION and NULLABLE, taking the first match. For example,
				// live "Desc varchar(50) null" and twin-only "Description varchar(50) null" become
				// sp_rename Desc to Description. The renamed column then leaves AddColumns, so it
				// is not added as well.
				SourceColumns = AddColumns.Select("TYPE_NAME='" + dr["TYPE_NAME"] + "' and PRECISION=" + dr["PRECISION"] + " and NULLABLE=" + dr["NULLABLE"]);
				if (SourceColumns.Length > 0) {
					// The remaining columns may contain one that should be renamed instead of added.
					// Do any rewrites / changes now
					try {
						LogFile.WriteLine("-- Column will be renamed from '" + dr["COLUMN_NAME"].ToString() + "' to '" + SourceColumns[0]["COLUMN_NAME"] + "'.  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + TableName + "  COLUMN: " + SourceColumns[0]["COLUMN_NAME"]);
						strCurrentCommand = "exec sp_rename '" + TableName + ".[" + dr["COLUMN_NAME"].ToString() +
							"]', '" + SourceColumns[0]["COLUMN_NAME"] + "', 'COLUMN'";
						ProcessDBUExecuteNonQuery(ref dcSourceConnection, strCurrentCommand);
						strCurrentCommand = string.Empty;
						AddColumns.Rows.Remove(SourceColumns[0]);
					}
					catch (Exception ex) {
						GenerateError("An error occured when renaming a column.  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + TableName + "  COLUMN: " + SourceColumns[0]["COLUMN_NAME"], ex.Message);
						return false;
					}
				}
			}
			SourceDataRemainder.Clear();

			foreach (DataRow dr in AddColumns.Rows) {
				// Nullable columns can be added to a table that already has rows, because existing
				// rows simply receive NULL.
				if (dr["IS_NULLABLE"].ToString().ToUpper() == "YES") {
					// Add Columns only if they are nullable.
					try {
						LogFile.WriteLine("++ Column will be added.  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + TableName + "  COLUMN: " + dr["COLUMN_NAME"]);
						strCurrentCommand = "ALTER TABLE " + TableName + " ADD " + dr["COLUMN_NAME"] + " " + dr["TYPE_NAME"]; ;
						if (dr["TYPE_NAME"].ToString().ToUpper() == "VARCHAR" || dr["TYPE_NAME"].ToString().ToUpper() == "NVARCHAR" || dr["TYPE_NAME"].ToString().ToUpper() == "CHAR")
							strCurrentCommand += "(" + dr["PRECISION"] + ")";
						strCurrentCommand += " null";
						ProcessDBUExecuteNonQuery(ref dcSourceConnection, strCurrentCommand);
						strCurrentCommand = string.Empty;
					}
					catch (Exception ex) {
						GenerateError("An error occured when adding a column.  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + TableName + "  COLUMN: " + dr["COLUMN_NAME"], ex.Message);
						return false;
					}
				}
				else {
					// Have to manually check for identity columns.
					if (dr["TYPE_NAME"].ToString().ToUpper().Contains("IDENTITY")) {
						try {
							LogFile.WriteLine("++ Column will be added.  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + TableName + "  COLUMN: " + dr["COLUMN_NAME"]);

							string strBaseType = dr["TYPE_NAME"].ToString().ToUpper().Substring(0, dr["TYPE_NAME"].ToString().IndexOf(' '));

							DataSet dsSeedValue = new DataSet();
							dcTargetConnection.Fill("select ident_incr(table_name) from information_schema.tables where table_name='" + TableName + "'", ref dsSeedValue);

							strCurrentCommand = "ALTER TABLE " + TableName + " ADD " + dr["COLUMN_NAME"] + " " + strBaseType + " IDENTITY(1, " + dsSeedValue.Tables[0].Rows[0][0].ToString() + ")";
							ProcessDBUExecuteNonQuery(ref dcSourceConnection, strCurrentCommand);
							strCurrentCommand = string.Empty;
						}
						catch (Exception ex) {
							GenerateError("An error occured when adding an identity column.  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + TableName + "  COLUMN: " + dr["COLUMN_NAME"], ex.Message);
							return false;
						}
					}
					else {
						// A NOT NULL column without a default cannot be added to a table holding
						// rows, so the table is rebuilt instead.
						LogFile.WriteLine("## New column needs to be added, but the Nullability is specified as 'NOT NULL'. This table will be renamed, and replaced by the target table.  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + TableName + "  COLUMN: " + dr["COLUMN_NAME"]);
						return RenameTableFromDatabase(TableName, ref dcSourceConnection) && AddTableToDatabase(TableName, ref dcSourceConnection, ref dcTargetConnection);
					}
				}
			}

			foreach (DataRow dr in SourceDataRemainder.Rows) {
				try {
					LogFile.WriteLine("## Unused Column will be dropped.  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + TableName + "  COLUMN: " + dr["COLUMN_NAME"]);
					strCurrentCommand = "ALTER TABLE " + TableName + "DROP COLUMN " + dr["COLUMN_NAME"];
					ProcessDBUExecuteNonQuery(ref dcSourceConnection, strCurrentCommand);
					strCurrentCommand = string.Empty;
					SourceDataRemainder.Rows.Remove(dr);
				}
				catch (Exception ex) {
					GenerateError("An error occured when dropping a column.  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + TableName + "  COLUMN: " + dr["COLUMN_NAME"], ex.Message);
					return false;
				}
			}
			return true;
		}
		/// <summary>
		/// Reads the twin's sp_helpconstraint output, where the second result set lists the table's
		/// constraints. Each row is recreated on the live table according to the first word of its
		/// type: primary key, unique, check or default. All are added WITH NOCHECK, so existing
		/// rows are not validated. In script mode each statement is guarded by an existence check
		/// on the constraint name. Fewer than two result sets means the table has no constraints.
		/// </summary>
		private bool EqualizeLocalTableConstraints(string TableName, ref DatabaseConnection dcSourceConnection, ref DatabaseConnection dcTargetConnection) {
			DataSet ds = new DataSet();
			DataSet ds2 = new DataSet();
			string sqlStatement = string.Empty;
			string strConstraintKeys = string.Empty;
			string strConstraintDef = string.Empty;
			string strConstraintDelete = string.Empty;
			string strConstraintUpdate = string.Empty;
			string strConstraintType = string.Empty;

			try {
				dcTargetConnection.Fill("sp_helpconstraint " + TableName, ref ds);
				if (ds.Tables.Count < 2) return true;
				for (int i = 0; i < ds.Tables[1].Rows.Count; i++) {
					strConstraintType = ds.Tables[1].Rows[i]["CONSTRAINT_TYPE"].ToString();
					// Keeps the first word of the type: "PRIMARY KEY (clustered)" becomes
					// "PRIMARY". A blank type that holds a space becomes an empty word and lands
					// in the empty case.
					strConstraintType = strConstraintType.Substring(0, strConstraintType.IndexOf(" ")).Trim();
					switch (strConstraintType) {
						case "PRIMARY" :
							strConstraintKeys = ds.Tables[1].Rows[i]["CONSTRAINT_KEYS"].ToString();
							strConstraintDelete = ds.Tables[1].Rows[i]["DELETE_ACTION"].ToString();
							strConstraintUpdate = ds.Tables[1].Rows[i]["UPDATE_ACTION"].ToString();
							if (IsUpdateScriptMode) sqlStatement = "if not exists(select 1 from sysobjects where name = '" + ds.Tables[1].Rows[i]["CONSTRAINT_NAME"].ToString() + "')ALTER TABLE " + TableName + " WITH NOCHECK ADD CONSTRAINT " + ds.Tables[1].Rows[i]["CONSTRAINT_NAME"].ToString() + " PRIMARY KEY ";
							else sqlStatement = "ALTER TABLE " + TableName + " WITH NOCHECK ADD CONSTRAINT " 
											  + ds.Tables[1].Rows[i]["CONSTRAINT_NAME"].ToString() + " PRIMARY KEY ";
							strConstraintDef = ds.Tables[1].Rows[i]["CONSTRAINT_TYPE"].ToString();
							// Takes the text inside the parentheses, upper-cased with dashes
							// removed. "(clustered)" gives CLUSTERED and "(non-clustered)" gives
							// NONCLUSTERED.
							sqlStatement += " " + strConstraintDef.Substring(strConstraintDef.IndexOf("(") + 1, strConstraintDef.IndexOf(")") - strConstraintDef.IndexOf("(") - 1).ToUpper().Replace("-", "");
							sqlStatement += " (" + strConstraintKeys + ") ";
							if (strConstraintDelete != "(n/a)") sqlStatement += " ON DELETE " + strConstraintDelete;
							if (strConstraintUpdate != "(n/a)") sqlStatement += " ON UPDATE " + strConstraintUpdate;
							// The twin table's data filegroup. When it is not PRIMARY, the key is
							// placed ON that group.
							dcTargetConnection.Fill("SELECT s.groupname " +
                                    "FROM dbo.sysfilegroups s, dbo.sysindexes i " +
                                    "WHERE i.groupid = s.groupid  AND i.indid in (0, 1) AND i.id = object_id('" + TableName + "')", ref ds2);
							if (ds2.Tables[0].Rows[0][0].ToString() != "PRIMARY") //Based on the table filegroup id. It will fail otherwise.
								sqlStatement += " ON " + ds2.Tables[0].Rows[0][0].ToString();
							ProcessDBUExecuteNonQuery(ref dcSourceConnection, sqlStatement);
							break;
						case "UNIQUE" :
							strConstraintKeys = ds.Tables[1].Rows[i]["CONSTRAINT_KEYS"].ToString();
							strConstraintDelete = ds.Tables[1].Rows[i]["DELETE_ACTION"].ToString();
							strConstraintUpdate = ds.Tables[1].Rows[i]["UPDATE_ACTION"].ToString();
							if (IsUpdateScriptMode) sqlStatement = "if not exists(select 1 from sysobjects where name = '" + ds.Tables[1].Rows[i]["CONSTRAINT_NAME"].ToString() + "')ALTER TABLE " + TableName + " WITH NOCHECK ADD CONSTRAINT " + ds.Tables[1].Rows[i]["CONSTRAINT_NAME"].ToString() + " UNIQUE ";
							else sqlStatement = "ALTER TABLE " + TableName + " WITH NOCHECK ADD CONSTRAINT " 
											  + ds.Tables[1].Rows[i]["CONSTRAINT_NAME"].ToString() + " UNIQUE ";
							strConstraintDef = ds.Tables[1].Rows[i]["CONSTRAINT_TYPE"].ToString();
							sqlStatement += " " + strConstraintDef.Substring(strConstraintDef.IndexOf("(") + 1, strConstraintDef.IndexOf(")") - strConstraintDef.IndexOf("(") - 1).ToUpper().Replace("-", "");
							sqlStatement += " (" + strConstraintKeys + ") ";
							if (strConstraintDelete != "(n/a)") sqlStatement += " ON DELETE " + strConstraintDelete;
							if (strConstraintUpdate != "(n/a)") sqlStatement += " ON UPDATE " + strConstraintUpdate;
							dcTargetConnection.Fill("SELECT s.groupname " +
								"FROM dbo.sysfilegroups s, dbo.sysindexes i " +
								"WHERE i.groupid = s.groupid  AND i.indid in (0, 1) AND i.id = object_id('" + TableName + "')", ref ds2);
							if (ds2.Tables[0].Rows[0][0].ToString() != "PRIMARY") //Based on the table filegroup id. It will fail otherwise.
								sqlStatement += " ON " + ds2.Tables[0].Rows[0][0].ToString();
							ProcessDBUExecuteNonQuery(ref dcSourceConnection, sqlStatement);
							break;
						case "CHECK" :
							strConstraintDef = ds.Tables[1].Rows[i]["CONSTRAINT_TYPE"].ToString();
							strConstraintDef = strConstraintDef.Remove(0, strConstraintDef.IndexOf("column ") + 7);
							strConstraintKeys = ds.Tables[1].Rows[i]["CONSTRAINT_KEYS"].ToString();
							// For CHECK rows, CONSTRAINT_KEYS holds the whole expression, for
							// example "([Qty] > 0)", which follows the CHECK keyword.
							if (IsUpdateScriptMode) sqlStatement = "if not exists(select 1 from sysobjects where name = '" + ds.Tables[1].Rows[i]["CONSTRAINT_NAME"].ToString() + "')ALTER TABLE " + TableName + " WITH NOCHECK ADD CONSTRAINT " + ds.Tables[1].Rows[i]["CONSTRAINT_NAME"].ToString() + " CHECK " + strConstraintKeys;
							else sqlStatement = "ALTER TABLE " + TableName + " WITH NOCHECK ADD CONSTRAINT " 
											  + ds.Tables[1].Rows[i]["CONSTRAINT_NAME"].ToString() + " CHECK " + strConstraintKeys;
							ProcessDBUExecuteNonQuery(ref dcSourceConnection, sqlStatement);
							break;
						case "DEFAULT" :
							strConstraintDef = ds.Tables[1].Rows[i]["CONSTRAINT_TYPE"].ToString();
							// "DEFAULT on column Status" becomes "Status", and CONSTRAINT_KEYS
							// holds the value. The result is "... DEFAULT (0) FOR Status".
							strConstraintDef = strConstraintDef.Remove(0, strConstraintDef.IndexOf("column ") + 7);
							strConstraintKeys = ds.Tables[1].Rows[i]["CONSTRAINT_KEYS"].ToString();
							if (IsUpdateScriptMode) sqlStatement = "if not exists(select 1 from sysobjects where name = '" + ds.Tables[1].Rows[i]["CONSTRAINT_NAME"].ToString() + "')ALTER TABLE " + TableName + " WITH NOCHECK ADD CONSTRAINT " + ds.Tables[1].Rows[i]["CONSTRAINT_NAME"].ToString() + " DEFAULT " + strConstraintKeys + " FOR " + strConstraintDef;
							else sqlStatement = "ALTER TABLE " + TableName + " WITH NOCHECK ADD CONSTRAINT " 
											  + ds.Tables[1].Rows[i]["CONSTRAINT_NAME"].ToString() + " DEFAULT " + strConstraintKeys + " FOR " + strConstraintDef;
							ProcessDBUExecuteNonQuery(ref dcSourceConnection, sqlStatement);
							break;
						// Blank continuation rows and foreign keys are skipped;
						// EqualizeForeignTableConstraints adds foreign keys in a later pass.
						case "" :
						case "FOREIGN" :
							break;
						default :
							GenerateError("The constraint type was not recoginized when adding local constraints to a table.  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + TableName + "  ConstType: " + strConstraintType, string.Empty);
							return false;
					}
				}
			}
			catch (Exception ex) {
				GenerateError("An error occured when adding a local constraint.  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + TableName + "  Command: " + sqlStatement, ex.Message);
				return false;
			}
			return true;
		}
		/// <summary>
		/// Recreates only the twin's foreign keys on the live table. Other constraint types were
		/// handled by EqualizeLocalTableConstraints. An error whose message contains " conflict "
		/// is logged and the constraint is skipped, and any other error fails the method.
		/// </summary>
		private bool EqualizeForeignTableConstraints(string TableName, ref DatabaseConnection dcSourceConnection, ref DatabaseConnection dcTargetConnection) {
			DataSet ds = new DataSet();
			string sqlStatement = string.Empty;
			string strConstraintType = string.Empty;
			string strConstraintKeys = string.Empty;
			string strConstraintTargetKeys = string.Empty;
			string strConstraintDelete = string.Empty;
			string strConstraintUpdate = string.Empty;

			try {
				dcTargetConnection.Fill("sp_helpconstraint " + TableName, ref ds);
				if (ds.Tables.Count < 2) return true;
				for (int i = 0; i < ds.Tables[1].Rows.Count; i++) {
					strConstraintType = ds.Tables[1].Rows[i]["CONSTRAINT_TYPE"].ToString();
					strConstraintType = strConstraintType.Substring(0, strConstraintType.IndexOf(" ")).Trim();
					switch (strConstraintType) {
						case "" :
						case "PRIMARY" :
						case "CHECK" :
						case "DEFAULT" :
						case "UNIQUE" :
							break;
						case "FOREIGN" :
							strConstraintKeys = ds.Tables[1].Rows[i]["CONSTRAINT_KEYS"].ToString();
							// sp_helpconstraint puts the referencing columns on the FOREIGN row
							// and the "REFERENCES ..." text in CONSTRAINT_KEYS of the row right
							// after it.
							strConstraintTargetKeys = ds.Tables[1].Rows[i + 1]["CONSTRAINT_KEYS"].ToString();
							strConstraintDelete = ds.Tables[1].Rows[i]["DELETE_ACTION"].ToString();
							strConstraintUpdate = ds.Tables[1].Rows[i]["UPDATE_ACTION"].ToString();
							// Removes the database part after "REFERENCES ". In "REFERENCES
							// SALES_TEMP.dbo.Orders (OrderID)" the space sits at 10 and the first
							// '.' at 21, so Remove(11, 11) leaves "REFERENCES dbo.Orders
							// (OrderID)".
							strConstraintTargetKeys = strConstraintTargetKeys.Remove(strConstraintTargetKeys.IndexOf(" ") + 1, strConstraintTargetKeys.IndexOf(".") - strConstraintTargetKeys.IndexOf(" "));
							if (IsUpdateScriptMode) sqlStatement = "if not exists(select 1 from sysobjects where name = '" + ds.Tables[1].Rows[i]["CONSTRAINT_NAME"].ToString() + "')ALTER TABLE " + TableName + " WITH NOCHECK ADD CONSTRAINT " + ds.Tables[1].Rows[i]["CONSTRAINT_NAME"].ToString() + " FOREIGN KEY (" + strConstraintKeys + ") " + strConstraintTargetKeys;
							else sqlStatement = "ALTER TABLE " + TableName + " WITH NOCHECK ADD CONSTRAINT " 
											   + ds.Tables[1].Rows[i]["CONSTRAINT_NAME"].ToString() + " FOREIGN KEY (" + strConstraintKeys + ") "
											   + strConstraintTargetKeys;
							if (strConstraintDelete != "(n/a)") sqlStatement += " ON DELETE " + strConstraintDelete;
							if (strConstraintUpdate != "(n/a)") sqlStatement += " ON UPDATE " + strConstraintUpdate;
							// A conflict on one key is logged and the loop continues with the next
							// constraint. Other errors are rethrown to the outer handler.
							try {
								ProcessDBUExecuteNonQuery(ref dcSourceConnection, sqlStatement);
							}
							catch (Exception fkEx) {
								if (fkEx.Message.IndexOf(" conflict ") == -1)
									throw;
								LogFile.WriteLine("!! A conflict occured when adding a foreign key constraint.  The constraint will not be created; the conflict will have to be manually resolved.    DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + TableName + "  Command: " + sqlStatement + "  Details: " + fkEx.Message);
							}
							break;
						default :
							GenerateError("The constraint type was not recoginized when adding foreign constraints to a table.  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + TableName + "  ConstType: " + strConstraintType, string.Empty);
							return false;
					}
                }
			}
			catch (Exception ex) {
				// A conflict reaching this handler is also non-fatal, but it ends processing of
				// this table's remaining constraints and returns true.
				if (ex.Message.IndexOf(" conflict ") != -1) {
					LogFile.WriteLine("!! A conflict occured when adding a foreign key constraint.  The constraint will not be created; the conflict will have to be manually resolved.    DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + TableName + "  Command: " + sqlStatement + "  Details: " + ex.Message);
					return true;
				}
                    
				GenerateError("An error occured when adding a foreign constraint.  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + TableName + "  Command: " + sqlStatement, ex.Message);
				return false;
			}
			return true;
		}
		/// <summary>
		/// Matches indexes by description plus key list. A match with a different name is renamed
		/// on the live table. A twin index with no match is created, after dropping any live index
		/// that already uses its name. Live indexes left unmatched are only logged, never dropped.
		/// </summary>
		private bool EqualizeTableIndexes(string TableName, ref DatabaseConnection dcSourceConnection, ref DatabaseConnection dcTargetConnection) {
			DataSet dsIndex = new DataSet();
			DataRow[] SourceIndexes;
			DataTable SourceIndexData = new DataTable();
			DataTable TargetIndexData = new DataTable();
			DataTable SourceIndexDataRemainder = new DataTable();
			string sqlStatement = string.Empty;
			string strIndexDescription = string.Empty;

			try {
				dcTargetConnection.Fill("exec sp_helpindex " + TableName, ref dsIndex);
				if (dsIndex.Tables.Count > 0)
					TargetIndexData = dsIndex.Tables[0].Copy();

				// Try to get any indexes from SOURCE to adjust with.  Might not be there.
				try {
					// A fresh DataSet keeps the twin's result from being read as the live one.
					// Errors from sp_helpindex are swallowed, so an empty live side falls back to
					// an empty copy of the twin's layout.
					dsIndex = new DataSet();
					dcSourceConnection.Fill("exec sp_helpindex " + TableName, ref dsIndex);
				}
				catch { }

				if (dsIndex.Tables.Count > 0) {
					SourceIndexData = dsIndex.Tables[0].Copy();
					SourceIndexDataRemainder = dsIndex.Tables[0].Copy();
				}
				else {
					SourceIndexData = TargetIndexData.Clone();
					SourceIndexDataRemainder = TargetIndexData.Clone();
				}

				foreach (DataRow dr in TargetIndexData.Rows) {
					SourceIndexes = SourceIndexData.Select("index_description = '" + dr["INDEX_DESCRIPTION"].ToString() + "' AND index_keys = '" + dr["INDEX_KEYS"].ToString() + "'");
					if (SourceIndexes.Length > 0) {
						SourceIndexDataRemainder.Rows.Remove(SourceIndexDataRemainder.Select("index_description = '" + dr["INDEX_DESCRIPTION"].ToString() + "' AND index_keys = '" + dr["INDEX_KEYS"].ToString() + "'")[0]);
						
						// Rename the index if it doesn't match.
						if (SourceIndexes[0]["INDEX_NAME"].ToString().ToUpper().Trim() != dr["INDEX_NAME"].ToString().ToUpper().Trim()) {
							string strIndexRename = dr["INDEX_NAME"].ToString();

							// When the wanted name is already taken on the live table, the
							// smallest free numeric suffix is appended. If IX_A and IX_A1 exist,
							// the rename goes to IX_A2.
							if (SourceIndexData.Select("INDEX_NAME='" + strIndexRename + "'").Length > 0) {
								int iLvl = 1;
								while (true) {
									if (SourceIndexData.Select("INDEX_NAME='" + strIndexRename + iLvl + "'").Length > 0) {
										iLvl++;
									}
									else {
										strIndexRename += iLvl;
										break;
									}
								}
							}

							LogFile.WriteLine("-- Index will be renamed from '" + SourceIndexes[0]["INDEX_NAME"] + "' to '" + strIndexRename + "'.  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + TableName + "  INDEX: " + dr["INDEX_NAME"].ToString());
							sqlStatement = "EXEC SP_RENAME N'" + TableName + "." + SourceIndexes[0]["INDEX_NAME"] + "', N'" + strIndexRename + "', N'INDEX'";
							ProcessDBUExecuteNonQuery(ref dcSourceConnection, sqlStatement);
						}
					}
					else {
						// Rebuild the index if it is just missing from the source.
						if (SourceIndexData.Select("INDEX_NAME='" + dr["INDEX_NAME"].ToString() + "'").Length > 0) {
							// Just the description changed, the name is still there...so must drop the index first.
							SourceIndexDataRemainder.Rows.Remove(SourceIndexDataRemainder.Select("INDEX_NAME='" + dr["INDEX_NAME"].ToString() + "'")[0]);
							LogFile.WriteLine("-- Index target will change.  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + TableName + "  INDEX: " + dr["INDEX_NAME"].ToString());

							if (IsUpdateScriptMode)
								sqlStatement = "if exists(select 1 from sysindexes where name = '" + dr["INDEX_NAME"] + "')DROP INDEX [" + TableName + "].[" + dr["INDEX_NAME"] + "]";
							else
								sqlStatement = "DROP INDEX [" + TableName + "].[" + dr["INDEX_NAME"] + "]";

							ProcessDBUExecuteNonQuery(ref dcSourceConnection, sqlStatement);
						}
						else LogFile.WriteLine("++ Adding Index.  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + TableName + "  INDEX: " + dr["INDEX_NAME"].ToString());


						strIndexDescription = dr["INDEX_DESCRIPTION"].ToString();
						if (IsUpdateScriptMode)
							sqlStatement = "if not exists(select 1 from sysindexes where name = '" + dr["INDEX_NAME"].ToString() + "')CREATE ";
						else sqlStatement = "CREATE ";

						// Reads the sp_helpindex description text. "unique" adds UNIQUE, and the
						// absence of "nonclustered" adds CLUSTERED. "clustered, unique, primary
						// key located on PRIMARY" gives CREATE UNIQUE CLUSTERED INDEX.
						if (strIndexDescription.IndexOf("unique") != -1) sqlStatement += "UNIQUE ";
						if (strIndexDescription.IndexOf("nonclustered") == -1) sqlStatement += "CLUSTERED ";
						sqlStatement += "INDEX [" + dr["INDEX_NAME"].ToString() + "] ON [dbo].[" + TableName + "] (";
						// Each key is trimmed and bracketed. "OrderID, LineNo" becomes
						// "[OrderID],[LineNo]", and the last comma is then replaced by ") ON
						// [PRIMARY]".
						string[] strIndexColumns = dr["INDEX_KEYS"].ToString().Split(',');
						foreach (string strCol in strIndexColumns) sqlStatement += "[" + strCol.Trim() + "],";
						sqlStatement = sqlStatement.Substring(0, sqlStatement.Length - 1) + ") ON [PRIMARY]";
						ProcessDBUExecuteNonQuery(ref dcSourceConnection, sqlStatement);
					}
				}

				foreach (DataRow dr in SourceIndexDataRemainder.Rows) {
					LogFile.WriteLine("## Extra Unused Index.  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + TableName + "  INDEX: " + dr["INDEX_NAME"]);
				}
			}
			catch (Exception ex) {
				GenerateError("An error occured when processing indexes.  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + TableName + "  COMMAND: " + sqlStatement, ex.Message);
				return false;
			}
			return true;
		}
		/// <summary>
		/// Copies the twin table's rows into the live table unless the table is excluded by a "--^"
		/// line. An empty twin table leaves the live data untouched. By default all live rows are
		/// deleted first. For "--!" tables, only live rows whose primary key matches a twin row are
		/// deleted, so other live rows survive. The twin rows are then inserted through
		/// ProcessDBUUpdateQuery.
		/// </summary>
		private bool EqualizeTableData(string TableName, ref DatabaseConnection dcSourceConnection, ref DatabaseConnection dcTargetConnection) {
			DataSet ds = new DataSet();
			StringCollection scTableStaticDataExclusion;
			string sqlStatement = string.Empty;

			scTableStaticDataExclusion = (StringCollection)TableStaticDataExclusions[dcSourceConnection.ConnectedDatabase.ToUpper()];
			if (scTableStaticDataExclusion.Contains(TableName.ToUpper()))
				return true;

			try {
				dcTargetConnection.Fill("SELECT * FROM " + TableName, ref ds);
				if (ds.Tables[0].Rows.Count > 0) {
					// The copy is taken because ds is refilled with the sp_pkeys result below.
					DataTable dtStaticData = ds.Tables[0].Copy();

					StringCollection scTableStaticDataReplace;
					scTableStaticDataReplace = (StringCollection)TableStaticDataRuleExceptions[dcSourceConnection.ConnectedDatabase.ToUpper()];
					if (!scTableStaticDataReplace.Contains(TableName.ToUpper())) {

						LogFile.WriteLine("|| Static data present on target table. All existing data will deleted; and the new static data will be written.  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + TableName);
						sqlStatement = string.Format("DELETE FROM {0}", TableName);
						ProcessDBUExecuteNonQuery(ref dcSourceConnection, sqlStatement);
					}
					else {
						LogFile.WriteLine("|| Static data present on target table. Existing static data will be replaced with matching new static data.  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + TableName);
						dcTargetConnection.Fill("exec sp_pkeys " + TableName, ref ds);
						foreach (DataRow dr in dtStaticData.Rows) {
							sqlStatement = "DELETE FROM " + TableName + " WHERE ";
							foreach (DataRow drPK in ds.Tables[0].Rows) {
								// Each key column adds "col='value' AND ", with values quoted and
								// single quotes doubled. The trailing " AND " (5 characters) is
								// cut at 1601. Keys (Code, Lang) with a row ("A'1", "en") give
								// DELETE FROM T WHERE Code='A''1' AND Lang='en'.
								sqlStatement += drPK["COLUMN_NAME"] + "='" + (dr[drPK["COLUMN_NAME"].ToString()].ToString().Replace("'", "''")) + "' AND ";
							}
							sqlStatement = sqlStatement.Remove(sqlStatement.Length - 5, 5);
							ProcessDBUExecuteNonQuery(ref dcSourceConnection, sqlStatement);
						}
					}

					ProcessDBUUpdateQuery(ref dcSourceConnection, TableName, ref dtStaticData);
				}
			}
			catch (Exception ex) {
				GenerateError("An error occured when equalizing table data.  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + TableName, ex.Message);
				return false;
			}
			return true;
		}
		/// <summary>
		/// Recreates a twin type on the live database with sp_addtype, using sp_help's
		/// Storage_type, Prec and Nullable. A varchar type of precision 10 that is not nullable
		/// gives exec sp_addtype Code_DT, 'varchar(10)', 'not null'. Only varchar and char get a
		/// length.
		/// </summary>
		private bool AddUserDefinedDataTypeToDatabase(string TypeName, ref DatabaseConnection dcSourceConnection, ref DatabaseConnection dcTargetConnection) {
			string strCommand = string.Empty;
			DataSet ds = new DataSet();
			try {
				dcTargetConnection.Fill("exec sp_help " + TypeName, ref ds);

				string strBaseType = ds.Tables[0].Rows[0]["Storage_type"].ToString();

				strCommand = "exec sp_addtype " + TypeName + ", '" + strBaseType;

				if (strBaseType.ToUpper() == "VARCHAR" || strBaseType.ToUpper() == "CHAR")
					strCommand += "(" + ds.Tables[0].Rows[0]["Prec"] + ")";

				strCommand += "', ";
				if (ds.Tables[0].Rows[0]["Nullable"].ToString().ToUpper() == "YES")
					strCommand += "'null'";
				else
					strCommand += "'not null'";

				ProcessDBUExecuteNonQuery(ref dcSourceConnection, strCommand);
				LogFile.WriteLine("++ User-Defined Data Type will be added.  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TYPE: " + TypeName);
			}
			catch (Exception ex) {
				GenerateError("An error occured when adding a user-defined data type.  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TYPE: " + TypeName, ex.Message);
				return false;
			}
			return true;
		}
		/// <summary>
		/// Runs each string as its own command through ProcessDBUExecuteNonQuery. It stops at the
		/// first failure and reports that command.
		/// </summary>
		private bool AddTriggersToDatabase(StringCollection TriggersToAdd, ref DatabaseConnection dcSourceConnection) {
			string strCurrentCommand = string.Empty;

			try {
				foreach (string strTriggerLine in TriggersToAdd) {
					strCurrentCommand = strTriggerLine;
					ProcessDBUExecuteNonQuery(ref dcSourceConnection, strCurrentCommand);
				}
			}
			catch (Exception ex) {
				GenerateError("An error occured when adding a trigger.  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  COMMAND: " + strCurrentCommand, ex.Message);
				return false;
			}
			return true;
		}
		/// <summary>
		/// Builds a CREATE TABLE from the twin's sp_columns rows, for example "CREATE TABLE T (Id
		/// int identity not null, Name varchar(30) null)", then copies any twin rows across. No
		/// keys, defaults or indexes are added here. ProcessTables recreates those in its later
		/// passes.
		/// </summary>
		private bool AddTableToDatabase(string TableName, ref DatabaseConnection dcSourceConnection, ref DatabaseConnection dcTargetConnection) {
			string strCurrentCommand = string.Empty;
			DataSet ds = new DataSet();

			try {
				dcTargetConnection.Fill("exec sp_columns " + TableName, ref ds);
				strCurrentCommand = "CREATE TABLE " + TableName + " (";
				foreach (DataRow dr in ds.Tables[0].Rows) {
					string strTypeName = dr["TYPE_NAME"].ToString();
					strCurrentCommand += dr["COLUMN_NAME"].ToString() + " " + strTypeName;
					// Only char, nchar, varchar and nvarchar get a length, so other types keep
					// their default length.
					strCurrentCommand += BuildPrecisionString(strTypeName, (int)dr["PRECISION"]);
					if (dr["IS_NULLABLE"].ToString().ToUpper() == "YES")
						strCurrentCommand += " null, ";
					else
						strCurrentCommand += " not null, ";
				}
				// Removes the separator after the last column before the closing parenthesis.
				if (strCurrentCommand.EndsWith(", "))
					strCurrentCommand = strCurrentCommand.Substring(0, strCurrentCommand.Length - 2);
				strCurrentCommand += ")";

				ProcessDBUExecuteNonQuery(ref dcSourceConnection, strCurrentCommand);

				LogFile.WriteLine("++ Table will be added.  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + TableName);

				// See if there is any static data on the target...if so port it over too.
				dcTargetConnection.Fill("select * from " + TableName, ref ds);
				if (ds.Tables[0].Rows.Count > 0) {
					DataTable dtStaticData = ds.Tables[0];
					ProcessDBUUpdateQuery(ref dcSourceConnection, TableName, ref dtStaticData);
					LogFile.WriteLine("++ Static Data was inserted for new table.  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + TableName);
				}
			}
			catch (Exception ex) {
				GenerateError("An error occured when adding a table.  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + TableName, ex.Message);
				return false;
			}
			return true;
		}
		/// <summary>
		/// First, it drops foreign keys in other tables that reference this table, from the third
		/// result set of sp_helpconstraint. Those must go before this table's primary key can be
		/// dropped. It then re-reads the constraints and drops every named constraint on the table
		/// itself. Blank names belong to continuation rows and are skipped.
		/// </summary>
		private bool DropConstraintsOnTable(string TableName, ref DatabaseConnection dcSourceConnection) {
			DataSet ds = new DataSet();
			string strFKTableName = string.Empty;
			string strFKName = string.Empty;
			string strCommand = string.Empty;
			DataRow ThisRow;

			try {
				dcSourceConnection.Fill("sp_helpconstraint " + TableName, ref ds);
				if (ds.Tables.Count > 2) {
					foreach (DataRow dr in ds.Tables[2].Rows) {
						ThisRow = dr;
						strFKTableName = ThisRow[0].ToString();
						int iTemp = strFKTableName.LastIndexOf(".") + 1;
						// Entries read like "SALES.dbo.OrderLines: FK_Lines_Orders". The text
						// between the last '.' and the ':' is the table, OrderLines, and the
						// trimmed text after the ':' is the key name.
						strFKTableName = strFKTableName.Substring(iTemp, strFKTableName.IndexOf(":") - iTemp);
						strFKName = ThisRow[0].ToString();
						strFKName = strFKName.Remove(0, strFKName.IndexOf(":") + 1).Trim();
						if (IsUpdateScriptMode) strCommand = "if exists(select 1 from sysobjects where name = '" + strFKName + "')ALTER TABLE " + strFKTableName + " DROP CONSTRAINT " + strFKName;
						else strCommand = "ALTER TABLE " + strFKTableName + " DROP CONSTRAINT " + strFKName;
						ProcessDBUExecuteNonQuery(ref dcSourceConnection, strCommand);
					}
				}
			}
			catch (Exception ex) {
				GenerateError("An error occured when dropping a foreign key constraint.  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + strFKTableName + "  FKName: " + strFKName + "  COMMAND: " + strCommand, ex.Message);
				return false;
			}

			try {
				// Re-reads sp_helpconstraint so the second phase works from the table's state
				// after the referencing keys were dropped.
				dcSourceConnection.Fill("sp_helpconstraint " + TableName, ref ds);
				if (ds.Tables.Count > 1) {
					foreach (DataRow dr in ds.Tables[1].Rows) {
						ThisRow = dr;
						if (ThisRow["CONSTRAINT_NAME"].ToString().Trim() != string.Empty) {
							if (IsUpdateScriptMode) strCommand = "if exists(select 1 from sysobjects where name = '" + ThisRow["CONSTRAINT_NAME"] + "')ALTER TABLE " + TableName + " DROP CONSTRAINT " + ThisRow["CONSTRAINT_NAME"];
							else strCommand = "ALTER TABLE " + TableName + " DROP CONSTRAINT " + ThisRow["CONSTRAINT_NAME"];
							ProcessDBUExecuteNonQuery(ref dcSourceConnection, strCommand);
						}
					}
				}
			}
			catch (Exception ex) {
				GenerateError("An error occured when dropping a local table constraint.  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + TableName + "  COMMAND: " + strCommand, ex.Message);
				return false;
			}

			return true;
		}
		/// <summary>
		/// Drops the table's constraints, then renames it to the first free "&lt;name&gt;_N" with N
		/// starting at 1. If Orders_1 already exists, Orders becomes Orders_2. In script mode the
		/// rename is only written, so the probe sees the live names unchanged.
		/// </summary>
		private bool RenameTableFromDatabase(string TableName, ref DatabaseConnection dcSourceConnection) {
			DataSet ds = new DataSet();

			if (!DropConstraintsOnTable(TableName, ref dcSourceConnection))
				return false;

			try {
				int j = 1;
				while (true) {
					dcSourceConnection.Fill("select 1 from sysobjects where xtype = 'U' and name = '" + TableName + "_" + j + "'", ref ds);
					if (ds.Tables[0].Rows.Count > 0) {
						j++;
					}
					else {
						ProcessDBUExecuteNonQuery(ref dcSourceConnection, "exec sp_rename '" + TableName + "', '" + TableName + "_" + j + "', 'OBJECT'");
						break;
					}
				}
			}
			catch (Exception ex) {
				GenerateError("An error occured when renaming a table.  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + TableName, ex.Message);
				return false;
			}
			return true;
		}
		/// <summary>
		/// Constraints, including foreign keys in other tables that reference this one, are dropped
		/// first, because DROP TABLE fails while the table is referenced.
		/// </summary>
		private bool DropTableFromDatabase(string TableName, ref DatabaseConnection dcSourceConnection) {
			if (!DropConstraintsOnTable(TableName, ref dcSourceConnection))
				return false;

			try {
				ProcessDBUExecuteNonQuery(ref dcSourceConnection, "DROP TABLE " + TableName);
			}
			catch (Exception ex) {
				GenerateError("An error occured when dropping a table.  DATABASE: " + dcSourceConnection.ConnectedDatabase + "  TABLE: " + TableName, ex.Message);
				return false;
			}
			return true;
		}
	}
}
