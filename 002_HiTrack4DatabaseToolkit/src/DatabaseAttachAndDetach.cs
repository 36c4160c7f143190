/*
 * Attaches SQL Server database files and detaches databases by sending T-SQL through a
 * DatabaseConnection that the caller supplies and that is switched to master on construction.
 * AttachFile builds a CREATE DATABASE ... FOR ATTACH command. When that fails, it reads the first
 * line of the server's error text and retries after adding a secondary data file from the primary
 * file's folder or deleting an existing log file. DetachDatabase forces other sessions off before
 * detaching. SQL errors are not thrown: each method returns false and leaves the text in Messages.
 */
using System;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.IO;

namespace HiTrack_4_Database_Toolkit
{
    /// <summary>
    /// Represents an object that can attach and detach HI*TRACK 4.x SQL Server databases.
    /// </summary>
    public class DatabaseAttachAndDetach
    {
        /// <summary>
        /// Last error text built by GenerateError; it starts empty and is not cleared by a later
        /// successful call.
        /// </summary>
        private string m_Messages;
        private DatabaseConnection dcMasterConnection;

        #region Constructors

        /// <summary>
        /// Creates an instance of the 'DatabaseAttachAndDetach' class.
        /// </summary>
        /// <param name="MasterConnection">A connection to the SQL Server's master database.</param>
        public DatabaseAttachAndDetach(ref DatabaseConnection MasterConnection)
        {
            m_Messages = string.Empty;
            // The same DatabaseConnection object the caller holds is kept, so the USE MASTER below
            // also changes the caller's current database.
            dcMasterConnection = MasterConnection;
            dcMasterConnection.ExecuteNonQuery("USE MASTER");
        }

        #endregion

        #region Public Methods

        /// <summary>
        /// Attaches a specified database into the SQL Server instance.
        /// </summary>
        /// <param name="FullPathToFile">The full path to the MDF database data file.</param>
        /// <param name="DatabaseName">The name of the database when attached to SQL Server.</param>
        /// <returns>True on success.  False on failure.</returns>
        public bool AttachFile(string FullPathToFile, string DatabaseName)
        {
            string sqlCommand = string.Empty;

            // 'create database HT4TEST on primary (filename = 'C:\HT4TEST_data.mdf'), (filename = 'C:\HT4TEST_log.ldf') for attach'
            try
            {
                // Only the primary data file is named; the server finds the other files from the
                // paths recorded in it. For example, "HT4TEST" and "C:\HT4TEST_data.mdf" give
                // create database [HT4TEST] on primary (filename = N'C:\HT4TEST_data.mdf') for
                // attach.
                sqlCommand = "create database " + QuoteIdentifier(DatabaseName) + " on primary (filename = " + QuoteLiteral(FullPathToFile) + ") for attach";
                dcMasterConnection.ExecuteNonQuery(sqlCommand);
            }
            catch ( Exception ex )
            {
                // Only the first line of the server's message is matched against the known cases
                // below.
                string[] errorParts = ex.Message.Split('\n');
                string errorMessage = errorParts[0];

                #region Error Correction
                ///////////////////////////////////
                // Attempt to trap known problems:
                ///////////////////////////////////

                // A Secondary data file name is not in the same directory
                int endIndex;
                // Case: the server reports a wrong path for a secondary .ndf file. The file name
                // is the text after the message's last backslash up to "ndf", and it is looked for
                // beside the .mdf. For example, "...\Old\HT4_2.ndf' may be incorrect." with
                // FullPathToFile "C:\Data\HT4.mdf" gives "C:\Data\HT4_2.ndf".
                endIndex = errorMessage.ToLower().IndexOf(".ndf' may be incorrect.");

	            if (endIndex != -1)
	            {
		            endIndex = errorMessage.LastIndexOf(@"\") + 1;
		            string badFileName = errorMessage.Substring(endIndex, errorMessage.ToLower().LastIndexOf("ndf") + 3 - endIndex);
		            endIndex = (FullPathToFile.LastIndexOf(@"\") + 1);
		            string actualFileName = FullPathToFile.Remove(endIndex, FullPathToFile.Length - endIndex) + badFileName;
		            // The extra file clause goes just before " for attach"; sqlCommand keeps it,
		            // so later retries in this method build on it.
		            sqlCommand = sqlCommand.Insert(sqlCommand.LastIndexOf(" for attach"), ", (filename = " + QuoteLiteral(actualFileName) + ")");
		            try
		            {
			            dcMasterConnection.ExecuteNonQuery(sqlCommand);
			            return true;
		            }
		            catch ( Exception innerEx )
		            {
                        errorParts = innerEx.Message.Split('\n');
                        // A failed retry replaces errorMessage, so the following checks test the
                        // newer error rather than the first one.
                        errorMessage = errorParts[0];
		            }
	            }

	            // A Secondary data file could not be found
                endIndex = errorMessage.ToLower().IndexOf(".ndf");
                // Case: a secondary .ndf file cannot be found; it is handled the same way as the
                // case above, using the newest error text.
                if (errorMessage.ToLower().IndexOf(".ndf") != -1 && errorMessage.ToLower().IndexOf("system cannot find the file specified.") != -1)
	            {
		            endIndex = errorMessage.LastIndexOf(@"\") + 1;
		            string badFileName = errorMessage.Substring(endIndex, errorMessage.ToLower().LastIndexOf("ndf") + 3 - endIndex);
		            endIndex = (FullPathToFile.LastIndexOf(@"\") + 1);
		            string actualFileName = FullPathToFile.Remove(endIndex, FullPathToFile.Length - endIndex) + badFileName;
		            sqlCommand = sqlCommand.Insert(sqlCommand.LastIndexOf(" for attach"), ", (filename = " + QuoteLiteral(actualFileName) + ")");
		            try
		            {
			            dcMasterConnection.ExecuteNonQuery(sqlCommand);
			            return true;
		            }
		            catch ( Exception innerEx )
		            {
                        errorParts = innerEx.Message.Split('\n');
				            errorMessage = errorParts[0];
			            }
	            }

	            // There is an LDF file already present
                endIndex = errorMessage.ToLower().IndexOf(".ldf' because it already exists.");
	            // Case: the log file named in the message already exists on disk.
	            if (endIndex != -1)
	            {
		            // Cutting at endIndex + 5 keeps ".ldf'" including its closing quote; the next
		            // two lines keep what lies between the first quote and that closing quote. For
		            // example, "Cannot create file 'C:\Data\HT4_log.ldf' because it already
		            // exists." gives C:\Data\HT4_log.ldf.
		            string badLDFFileName = errorMessage.Substring(0, endIndex + 5);
                    endIndex = badLDFFileName.IndexOf("'") + 1;
                    badLDFFileName = badLDFFileName.Substring(endIndex, badLDFFileName.Length - endIndex - 1);

                    // The file is deleted through the local file system, then the unchanged
                    // command is sent again.
                    File.Delete(badLDFFileName);

                    try
                    {
                        dcMasterConnection.ExecuteNonQuery(sqlCommand);
                        return true;
                    }
                    catch ( Exception innerEx )
                    {
                        errorParts = innerEx.Message.Split('\n');
				            errorMessage = errorParts[0];
                    }
	            }

	            ////////////////////////////////////
                #endregion

                GenerateError("An error occurred when attaching a database.  DATABASE: " + DatabaseName, errorMessage);

                // Reached when no case matched or every retry failed; the reported details are the
                // latest error's first line.
                return false;
            }

            return true;
        }

        /// <summary>
        /// Detaches a database from the SQL Server instance.
        /// </summary>
        /// <param name="DatabaseName">The name of the database in the SQL Server instance.</param>
        public bool DetachDatabase(string DatabaseName)
        {
            string sqlCommand = string.Empty;

            try
            {
                // SINGLE_USER WITH ROLLBACK IMMEDIATE rolls back and disconnects other sessions so
                // they cannot block the detach; MULTI_USER is set again before detaching.
                sqlCommand = "ALTER DATABASE " + QuoteIdentifier(DatabaseName) + " SET SINGLE_USER WITH ROLLBACK IMMEDIATE";
                dcMasterConnection.ExecuteNonQuery(sqlCommand);
                sqlCommand = "ALTER DATABASE " + QuoteIdentifier(DatabaseName) + " SET MULTI_USER";
                dcMasterConnection.ExecuteNonQuery(sqlCommand);
            }
            catch ( Exception ex )
            {
                GenerateError("An error occurred when preparing a database for detaching.  DATABASE: " + DatabaseName + "  COMMAND: " + sqlCommand, ex.Message );

                return false;
            }

            try
            {
                // The second argument 'true' is sp_detach_db's skip-checks flag, so statistics are
                // not updated before the detach.
                sqlCommand = "sp_detach_db " + QuoteLiteral(DatabaseName) + ", 'true'";
                dcMasterConnection.ExecuteNonQuery(sqlCommand);
            }
            catch ( Exception ex )
            {
                GenerateError("An error occurred when detaching a database.  DATABASE: " + DatabaseName + "  COMMAND: " + sqlCommand, ex.Message );

                return false;
            }

            return true;
        } 

        #endregion

        #region Helper Functions

        private static string QuoteIdentifier(string name)
        {
            // Wraps a name in brackets and doubles any "]", so a]b becomes [a]]b].
            return "[" + name.Replace("]", "]]") + "]";
        }

        private static string QuoteLiteral(string value)
        {
            // Makes a Unicode string literal and doubles single quotes, so O'Neil becomes
            // N'O''Neil'.
            return "N'" + value.Replace("'", "''") + "'";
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

        #region Properties

        /// <summary>
        /// Gets the last generated error message.
        /// </summary>
        public string Messages
        {
            get { return m_Messages; }
        }

        #endregion

    }
}
