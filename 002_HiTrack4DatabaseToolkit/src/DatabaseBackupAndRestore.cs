/*
 * Backs up every database in Common.DatabaseNames to .bak files in a temporary folder. It packs
 * them into one password-protected zip named after the current time and records the backup in a
 * history table. Restore checks the archive's contents, unzips it into the temporary folder and
 * detaches any HI*TRACK databases present. It then moves existing data files aside with a ".old"
 * suffix and restores each .bak with MOVE clauses into the data folder. If a restore step fails,
 * PutBackOriginalDatabases drops what is there, moves the ".old" files back and reattaches them.
 * The master connection is shared with the caller and with the DatabaseAttachAndDetach used for
 * detaching, and failures return false with text left in Messages.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.IO;
using System.IO.Compression;
using System.Collections.Specialized;
using HiTrack_4.BusinessLayer;

namespace HiTrack_4_Database_Toolkit
{
    /// <summary>
    /// Represents an object that is used to perform a backup or a restore of the HI*TRACK 4.x database.
    /// </summary>
    public class DatabaseBackupAndRestore
    {
        /// <summary>
        /// Folder that restored data files are moved into and where ".old" copies are kept; it can
        /// be changed through RestoreDestination.
        /// </summary>
        private string m_DataFolderPath;
        /// <summary>
        /// Folder that holds .bak files between steps; the constructor creates it if it is missing.
        /// </summary>
        private string m_TempFolderPath;
        private string m_Messages;

        private DatabaseConnection dcMasterConnection;

        #region Events

        /// <summary>
        /// Handler signature that takes a disk number and returns a bool; Common_ZipSpanEvent
        /// forwards to it.
        /// </summary>
        public delegate bool ZipSpanDelegate(int DiskNumber);
        public event ZipSpanDelegate ZipSpanEvent;

        #endregion

        #region Constructors

        /// <summary>
        /// Creates an instance of the 'DatabaseBackupAndRestore' class.
        /// </summary>
        /// <param name="MasterConnection">A connection to the MASTER SQL Server database.</param>
        /// <param name="DataFolderPath">The full path to the SQL SERVER data file directory.</param>
        /// <param name="TempFolderPath">The full path to a temporary file directory.</param>
        public DatabaseBackupAndRestore(ref DatabaseConnection MasterConnection, string DataFolderPath, string TempFolderPath)
        {
            m_DataFolderPath = DataFolderPath;
            m_TempFolderPath = TempFolderPath;
            m_Messages = string.Empty;
            dcMasterConnection = MasterConnection;
            // 60 * 60 = 3600 seconds, replacing the 300 that DatabaseConnection sets, so long
            // BACKUP and RESTORE commands get up to an hour; the change applies to the caller's
            // connection object too.
            dcMasterConnection.Timeout = 60 * 60; // an hour
            dcMasterConnection.ExecuteNonQuery("USE MASTER");

            if ( !Directory.Exists(m_TempFolderPath) )
                Directory.CreateDirectory(m_TempFolderPath);
        }

        #endregion

        #region Public Methods

        /// <summary>
        /// Backs up the HI*TRACK 4.x database.
        /// </summary>
        /// <param name="PathForBackupFile">The full path to the destination backup file.</param>
        /// <param name="PasswordForBackupFile">The password for the backup file.</param>
        /// <returns>True on success.  False on failure.</returns>
        public bool Backup(string PathForBackupFile, string PasswordForBackupFile)
        {
            string sqlCommand = string.Empty;
            // One slot per database, filled in the same order as Common.DatabaseNames.
            string[] localBackupFiles = new string[Common.DatabaseNames.Length];

            if ( !ValidateInitialization() )
            {
                // ValidateInitialization also reopens a closed connection, so false means the
                // connection could not be reopened, lacks master access, or the temporary folder
                // is gone.
                GenerateError("Initialization Failed!  Bad Database Connection or Application Path.  CONN-STRING: " + dcMasterConnection.ConnectionString +
                              "  APP-PATH: " + m_TempFolderPath, string.Empty );

                return false;
            }

            #region Save to history table
            string connectionString;
            Database_History backupHist;

            connectionString = dcMasterConnection.ConnectionString;

            connectionString = Common.GetHiTrack_4DBSpecificStringFromAnyConnectionString(connectionString);

            backupHist = new Database_History(connectionString);

            string destination = PathForBackupFile;
            // PathForBackupFile is treated as a folder and a file name is added to it. Month and
            // day are not zero-padded, and the culture's long time loses its colons and spaces; in
            // an en-US culture, 2:05:09 PM becomes 2-05-09PM.
            PathForBackupFile = destination + "\\HT4Backup_" + DateTime.Now.Year + "-" + DateTime.Now.Month + "-" + DateTime.Now.Day + "_" +
                DateTime.Now.ToLongTimeString().Replace(":", "-").Replace(" ", "") + ".zip";

            // The entry is written before any backup runs, so it exists even if a later step
            // fails.
            backupHist.InsertDatabaseHistoryEntry("Backup", "Database was backed up to file: '" + PathForBackupFile + "'.");
            #endregion

            #region Create BAK Files
            for (int i = 0; i < Common.DatabaseNames.Length; i++)
            {
                try
                {
                    localBackupFiles[i] = m_TempFolderPath + "\\" + Common.DatabaseNames[i] + ".bak";
                    // WITH INIT overwrites earlier backup sets in the .bak file, so each file
                    // holds only this run's backup.
                    sqlCommand = "BACKUP DATABASE [" + Common.DatabaseNames[i] + "] TO DISK = '" + localBackupFiles[i] + "' WITH INIT";

                    dcMasterConnection.ExecuteNonQuery(sqlCommand);
                }
                catch ( Exception ex )
                {
                    GenerateError("An error occurred when backing up a database.  DATABASE: " + Common.DatabaseNames[i] + "  COMMAND: " + sqlCommand, ex.Message);

                    return false;
                }
            } 
            #endregion

            #region Zip Files
            string strZipError = string.Empty;

            // The zip helper's error goes in as Details with a blank ErrorMessage, so it is
            // appended to whatever Messages already holds.
            if ( !Common.Zip(localBackupFiles, PathForBackupFile, PasswordForBackupFile, ref strZipError) )
            {
                GenerateError(string.Empty, strZipError);
                return false;
            }
            #endregion

            // The temporary .bak files are removed only after the zip has been written.
            foreach ( string localBackupFile in localBackupFiles )
                File.Delete(localBackupFile);

            return true;
        }

        /// <summary>
        /// Restores the HI*TRACK 4.x database.
        /// </summary>
        /// <param name="FullPathToBackupFile">The full path to the backup file.</param>
        /// <param name="PasswordForBackupFile">The password used when backing up the file.</param>
        /// <returns>True on success.  False on failure.</returns>
        public bool Restore(string FullPathToBackupFile, string PasswordForBackupFile)
        {
            string sqlCommand = string.Empty;

            if ( !ValidateInitialization() )
            {
                GenerateError("Initialization Failed!  Bad Database Connection or Application Path.  CONN-STRING: " + dcMasterConnection.ConnectionString +
                              "  APP-PATH: " + m_TempFolderPath, string.Empty );

                return false;
            }

            // GetBackupType writes its own error for an unrecognized file; passing Messages as
            // Details nests that text under this message.
            if ( GetBackupType(FullPathToBackupFile) != Common.BackupTypes.Series4X )
            {
                GenerateError("The specified file is not a HI*TRACK 4 backup file.", Messages);

                return false;
            }

            #region Unzip File
            string strZipError = string.Empty;
            if ( !Common.UnZip(m_TempFolderPath, FullPathToBackupFile, PasswordForBackupFile, ref strZipError) )
            {
                GenerateError("Could not Unzip files.", strZipError);

                return false;
            }
            #endregion

            StringCollection databasesToRestoreList = new StringCollection();
            // If the first name's .bak came out of the zip, the archive is taken to hold the full
            // set; otherwise the two names below are restored, matching the ht4backup.bak check in
            // GetBackupType.
            if ( File.Exists(m_TempFolderPath + "\\" + Common.DatabaseNames[0] + ".bak") )
                databasesToRestoreList.AddRange(Common.DatabaseNames); // This zip contains HI*TRACK BAK files
            else
            {
                databasesToRestoreList.Add("ht4backup");
                databasesToRestoreList.Add("ht4mergebackup");
            }

            // Built on the same connection object, so its constructor's USE MASTER applies to this
            // connection as well.
            DatabaseAttachAndDetach dad = new DatabaseAttachAndDetach(ref dcMasterConnection);

            #region Detach any existing HI*TRACK databases
            bool blHasOldVersionBeenDropped = false;
            StringCollection detachedDatabases = new StringCollection();
            StringCollection keptFiles = new StringCollection();

            if ( Common.AreHiTrackDatabasesPresentOnServer(ref dcMasterConnection, false, ref blHasOldVersionBeenDropped) )
            {
                // Only databases that detached are recorded, so a rollback reattaches just those.
                foreach ( string strDBName in Common.DatabaseNames )
                    if ( dad.DetachDatabase(strDBName) )
                        detachedDatabases.Add(strDBName);
            } 
            #endregion

            #region Restore all databases
            for (int i = 0; i < databasesToRestoreList.Count;  i++)
            {
                string fullLocalRestoreFilename = m_TempFolderPath + "\\" + databasesToRestoreList[i] + ".bak";

                try
                {
                    DataSet dsRestoreFiles = new DataSet();

                    // FILELISTONLY returns one row per file in the backup, including its
                    // LogicalName, without restoring anything.
                    sqlCommand = "RESTORE FILELISTONLY FROM DISK = '" + fullLocalRestoreFilename + "'";
                    dcMasterConnection.Fill(sqlCommand, ref dsRestoreFiles);

                    if ( dsRestoreFiles.Tables.Count == 0 )
                    {
                        GenerateError("An error occurred when querying the database backup file - Backup file is empty.  DATABASE: " + Common.DatabaseNames[i] +
                                      "  FILENAME: " + fullLocalRestoreFilename + "  COMMAND: " + sqlCommand, string.Empty);

                        PutBackOriginalDatabases(dad, detachedDatabases, keptFiles);

                        // Set database to MULTI_USR mode
                        sqlCommand = "ALTER DATABASE " + Common.DatabaseNames[i] + " SET MULTI_USER";
                        dcMasterConnection.ExecuteNonQuery(sqlCommand);
                        return false;
                    }

                    // The target database name comes from Common.DatabaseNames at the same index
                    // as the .bak file; REPLACE lets the restore overwrite a database of that
                    // name.
                    sqlCommand = "RESTORE DATABASE [" + Common.DatabaseNames[i] + "] FROM DISK = '" + fullLocalRestoreFilename + "' WITH REPLACE";

                    foreach ( DataRow dr in dsRestoreFiles.Tables[0].Rows )
                    {
                        // Each logical file gets a MOVE clause into the data folder under the name
                        // Common.GetDatabaseFileName returns. For example, two rows produce "...
                        // WITH REPLACE,MOVE 'a' TO 'D:\Data\x',MOVE 'b' TO 'D:\Data\y'".
                        string dbFileName = Common.GetDatabaseFileName( dr["LogicalName"].ToString() );

                        sqlCommand += ",MOVE '" + EscapeQuotes(dr["LogicalName"].ToString()) + "' TO '" + EscapeQuotes(m_DataFolderPath + "\\" + dbFileName) + "'";
                        try
                        {
                            // The existing file is kept aside until the restore has succeeded
                            if ( File.Exists( m_DataFolderPath + "\\" + dbFileName ) )
                            {
                                // A ".old" file left by an earlier run is deleted first, because
                                // File.Move throws when the destination already exists.
                                File.Delete( m_DataFolderPath + "\\" + dbFileName + ".old" );
                                File.Move( m_DataFolderPath + "\\" + dbFileName, m_DataFolderPath + "\\" + dbFileName + ".old" );
                                // The original path is recorded so a rollback can move the ".old"
                                // file back and a finished restore can delete it.
                                keptFiles.Add( m_DataFolderPath + "\\" + dbFileName );
                            }
                        }
                        catch ( Exception ex )
                        {
                            GenerateError("An error occurred when deleting the existing database files. Try deleting them manually and then try the restore operation again.", ex.Message);
                            PutBackOriginalDatabases(dad, detachedDatabases, keptFiles);

                            return false;
                        }
                    }
                }
                catch ( Exception ex )
                {
                    GenerateError("An error occurred when querying the database backup file.  DATABASE: " + Common.DatabaseNames[i] +
                                  "  FILENAME: " + fullLocalRestoreFilename + "  COMMAND: " + sqlCommand, ex.Message);
                    // The put-back runs before MULTI_USER is set; a failure of that MULTI_USER
                    // command is ignored, so the original error stays in Messages.
                    PutBackOriginalDatabases(dad, detachedDatabases, keptFiles);

                    try
                    {
                        // Set database to MULTI_USR mode
                        sqlCommand = "ALTER DATABASE " + Common.DatabaseNames[i] + " SET MULTI_USER";
                        dcMasterConnection.ExecuteNonQuery(sqlCommand);
                    }
                    catch
                    {
                    }

                    return false;
                }

                try
                {
                    // The restore runs only after every file listed in this backup has been moved
                    // aside.
                    dcMasterConnection.ExecuteNonQuery(sqlCommand);
                }
                catch ( Exception ex )
                {
                    GenerateError("An error occurred when restoring a database.\n\nDATABASE: " + Common.DatabaseNames[i] +
                                  "\n\nFILENAME: " + fullLocalRestoreFilename + "\n\nCOMMAND: " + sqlCommand, ex.Message );
                    PutBackOriginalDatabases(dad, detachedDatabases, keptFiles);

                    try
                    {
                        // Set database to MULTI_USR mode
                        sqlCommand = "ALTER DATABASE " + Common.DatabaseNames[i] + " SET MULTI_USER";
                        dcMasterConnection.ExecuteNonQuery(sqlCommand);
                    }
                    catch
                    {
                    }

                    return false;
                }

                // Each .bak is deleted as soon as its database restores; after a failure it stays
                // in the temporary folder.
                File.Delete( fullLocalRestoreFilename );
            } 

            // The ".old" copies are deleted only after every database has restored.
            foreach ( string keptFile in keptFiles )
                File.Delete( keptFile + ".old" );
            #endregion

            #region Save to history table
            // History logging has its own try with an empty catch, so a failed history write does
            // not turn a finished restore into false.
            try
            {
                string connectionString = dcMasterConnection.ConnectionString;

                connectionString = Common.GetHiTrack_4DBSpecificStringFromAnyConnectionString(connectionString);

                Database_History restoreHist = new Database_History(connectionString);

                restoreHist.InsertDatabaseHistoryEntry("Restore", "Database was restored from file: '" + FullPathToBackupFile + "'.");
            }
            catch
            {
            }
            #endregion

            return true;
        }

        /// <summary>
        /// Gets the backup type of a specified backup file.
        /// </summary>
        /// <param name="FullPathToBackupFile">The full path to the backup file.</param>
        /// <returns>A value from the Common.BackupTypes enumeration.</returns>
        public Common.BackupTypes GetBackupType(string FullPathToBackupFile)
        {
            string strZipError = string.Empty;

            if ( !ValidateInitialization() )
            {
                GenerateError("Initialization Failed!  Bad Database Connection or Application Path.  CONN-STRING: " + dcMasterConnection.ConnectionString +
                              "  APP-PATH: " + m_TempFolderPath, string.Empty );

                return Common.BackupTypes.NA;
            }

            // Errors from reading the archive go into strZipError and are reported only when no
            // known file name is found.
            StringCollection zippedFiles = Common.ListZipFiles(FullPathToBackupFile, ref strZipError);

            Common.BackupTypes backupType = Common.BackupTypes.NA;
            // The first entry that matches a known name decides the type; names are compared in
            // lower case, so HITRACK.BAK counts as Enterprise35.
            foreach ( string filename in zippedFiles )
            {
                if ( filename.ToLower() == "hitrack.bak" ) // Enterprise
                {
                    backupType = Common.BackupTypes.Enterprise35;
                    break;
                }
                else if ( filename.ToLower() == "hitrack.mdb" ) // Desktop
                {
                    backupType = Common.BackupTypes.Desktop35;
                    break;
                }
                else if ( filename.ToLower() == Common.DatabaseNames[0].ToLower() + ".bak" || filename.ToLower() == "ht4backup.bak" ) // Series4X
                {
                    backupType = Common.BackupTypes.Series4X;
                    break;
                }
            }

            if ( backupType == Common.BackupTypes.NA )
            {
                if ( strZipError.Trim() == string.Empty )
                    strZipError = "The specified file is not a HI*TRACK backup file.";

                GenerateError("An error occurred.", strZipError );
            }

            return backupType;
        }

        #endregion

        #region Helper Functions

        private bool ValidateInitialization()
        {
            // DatabaseConnection.ValidateConnection reopens a closed connection and checks that
            // the login can access master.
            return ( ( dcMasterConnection.ValidateConnection() ) && Directory.Exists(m_TempFolderPath) );
        }

        private static string EscapeQuotes(string Value)
        {
            // Doubles single quotes for use inside a T-SQL string literal; null is returned
            // unchanged.
            return Value == null ? Value : Value.Replace("'", "''");
        }

        /// <summary>
        /// Puts the databases that a failed restore detached back on the server, from their kept files.
        /// </summary>
        private void PutBackOriginalDatabases(DatabaseAttachAndDetach dad, StringCollection DetachedDatabases, StringCollection KeptFiles)
        {
            // Any exception in the outer try ends the remaining put-back steps without a report.
            try
            {
                foreach ( string strDBName in DetachedDatabases )
                {
                    try
                    {
                        // Dropping first removes whatever database now holds the name, such as a
                        // partly restored one, before the kept files are moved back and attached
                        // under it; a failed drop is ignored.
                        dcMasterConnection.ExecuteNonQuery("DROP DATABASE [" + strDBName + "]");
                    }
                    catch
                    {
                    }
                }

                // Each ".old" file is renamed back to its original path; this has to come before
                // attaching, which opens those paths.
                foreach ( string keptFile in KeptFiles )
                    File.Move( keptFile + ".old", keptFile );

                // Only the primary data file path is passed; AttachFile's own retries handle a
                // reported secondary file or an existing log file.
                foreach ( string strDBName in DetachedDatabases )
                    dad.AttachFile( m_DataFolderPath + "\\" + Common.GetDatabaseFileName(strDBName), strDBName );
            }
            catch
            {
            }

            // Both lists are cleared even after a failure, so calling this again does nothing.
            DetachedDatabases.Clear();
            KeptFiles.Clear();
        }

        private void GenerateError(string ErrorMessage, string Details)
        {
            // A blank ErrorMessage keeps the previous text and appends Details to it; a non-blank
            // one replaces the text.
            if ( ErrorMessage.Trim() != string.Empty ) 
                m_Messages = ErrorMessage + "\n\nDetails: ";

            if ( Details.Trim() != string.Empty )
                m_Messages += Details;
        }

        #endregion

        #region Helper Events

        private bool Common_ZipSpanEvent(int DiskNumber)
        {
            if ( ZipSpanEvent == null )
            {
                // Throws when nothing is subscribed to ZipSpanEvent, rather than returning a
                // value.
                throw new Exception("No handler was assigned for the ZipSpan event!");
            }

            return ZipSpanEvent(DiskNumber);
        } 

        #endregion

        #region Properties

        /// <summary>
        /// Gets the last error message, if any.
        /// </summary>
        public string Messages
        {
            get { return m_Messages; }
        }

        /// <summary>
        /// Gets or sets the destination for restored files.
        /// </summary>
        public string RestoreDestination
        {
            get { return m_DataFolderPath; }
            // Setting this before Restore changes where MOVE clauses point and where ".old" files
            // are made; PutBackOriginalDatabases reattaches from the same folder.
            set { m_DataFolderPath = value; }
        }

        #endregion
    }
}
