using System;
using System.Collections.Generic;
using System.Data;
using System.Data.OleDb;

namespace HiTrack_4_Database_Toolkit
{
    /// <summary>
    /// Represents an object that can change database logins for the Application Users, admin, and monitor
    /// database logins.
    /// </summary>
    public class DatabaseLogin
    {
        #region Properties

        private string m_ConnectionString;
        private string m_Messages;

        private DatabaseConnection dcMasterConnection;
        
        #endregion

        #region Constructors

        /// <summary>
        /// Creates an instance of the 'DatabaseLogin' class using a connection string.  Can be used to change database
        /// logins for the Admin, Application Users, or Monitor database logins.
        /// </summary>
        /// <param name="DatabaseConnectionString">The connection string to a SQL Server.</param>
        public DatabaseLogin(string DatabaseConnectionString)
        {
            int strLocation = DatabaseConnectionString.ToLower().IndexOf("database"); 

            if ( strLocation > -1 )
            {
                int nextSemiColon = DatabaseConnectionString.IndexOf(";", strLocation);

                if ( nextSemiColon == -1 )
                    nextSemiColon = DatabaseConnectionString.Length;
                else
                    nextSemiColon++;

                DatabaseConnectionString = DatabaseConnectionString.Remove(strLocation, nextSemiColon - strLocation);
            }

            if ( DatabaseConnectionString.EndsWith(";") )
                DatabaseConnectionString = DatabaseConnectionString.Substring(0, DatabaseConnectionString.Length - 1);

            m_ConnectionString = DatabaseConnectionString;
            m_Messages = string.Empty;
            dcMasterConnection = new DatabaseConnection(m_ConnectionString);

            if ( dcMasterConnection.ValidateConnection() )
                dcMasterConnection.ExecuteNonQuery("USE MASTER");
        }

        /// <summary>
        /// Creates an instance of the 'DatabaseLogin' class using a database connection.  Can be used to change database
        /// logins for the Admin, Application Users, or Monitor database logins.
        /// </summary>
        /// <param name="dcConnection">A connection to a SQL Server.</param>
        public DatabaseLogin(ref DatabaseConnection dcConnection)
        {
            if ( dcConnection.ValidateConnection() )
                dcMasterConnection = dcConnection;
            else
                dcMasterConnection = new DatabaseConnection(dcConnection.ConnectionString);

            m_ConnectionString = dcConnection.ConnectionString;
            m_Messages = string.Empty;
        }

        #endregion

        #region Public Methods

        /// <summary>
        /// Checks for the existence of a database login.
        /// </summary>
        /// <param name="Username">The username of the database login to validate.</param>
        /// <returns>True on success.  False on failure.</returns>
        public bool CheckDatabaseLoginExists(string Username)
        {
            string sqlCommand = string.Empty;
            DataSet dsCheckLogin = new DataSet();

            try
            {
                sqlCommand = "select log.name from master.dbo.syslogins AS log where log.name = '" + EscapeQuotes(Username) + "'";
                dcMasterConnection.Fill(sqlCommand, ref dsCheckLogin);

                if ( dsCheckLogin.Tables[0].Rows.Count == 0 ) // Login doesnt exist.. so update it
                    return false;
            }
            catch ( Exception ex )
            {
                GenerateError("An error occured when checking the database for a Database login. LOGIN: " + Username
                    + "  COMMAND: " + sqlCommand, ex.Message );
                return false;
            }

            return true;
        }

        /// <summary>
        /// Updates or Inserts a database login, and assigns it rights to the HI*TRACK databases.
        /// </summary>
        /// <param name="Username">The username of the database login.</param>
        /// <param name="Password">The password for the database login.</param>
        /// <param name="IsSQLServer2000">True if the server is a SQL Server 2000 instance.</param>
        /// <returns>True on success.  False on failure.</returns>
        public bool RecreateLoginOnHiTrackDBs(string Username, string Password, bool IsSQLServer2000)
        {
            string sqlCommand = string.Empty;

            RemoveDatabaseLogin(Username);

            try
            {
                sqlCommand = "USE MASTER";
                dcMasterConnection.ExecuteNonQuery(sqlCommand);

                if ( IsSQLServer2000 )
                    sqlCommand = "exec sp_addlogin '" + EscapeQuotes(Username) + "', '" + EscapeQuotes(Password) + "', '" + Common.DatabaseNames[0] + "', NULL, NULL, NULL";
                else
                    sqlCommand = "CREATE LOGIN " + QuoteIdentifier(Username) + " WITH PASSWORD='" + EscapeQuotes(Password) + "', DEFAULT_DATABASE=" + Common.DatabaseNames[0] + ", CHECK_POLICY=OFF";

                dcMasterConnection.ExecuteNonQuery(sqlCommand);
            }
            catch ( Exception ex )
            {
                GenerateError("An error occured when creating the login.  LOGIN: " + Username, ex.Message);
                return false;
            }

            return AssignLoginToHiTrackDBs(Username);
        }

        /// <summary>
        /// Removes a database login from the SQL Server instance and all of its databases.
        /// </summary>
        /// <param name="Username">The username of the database login to remove.</param>
        /// <returns>True on success.  False on failure.</returns>
        public bool RemoveDatabaseLogin(string Username)
        {
            string sqlCommand = string.Empty;
            DataSet dsCheckLogin = new DataSet();

            // Delete Users associated with this login
            foreach ( string dbName in Common.ListOfAllDatabases(ref dcMasterConnection) )
            {
                try
                {
                    sqlCommand = "USE " + dbName;
                    dcMasterConnection.ExecuteNonQuery(sqlCommand);

                    sqlCommand = "select * from sysusers";
                    dcMasterConnection.Fill(sqlCommand, ref dsCheckLogin);

                    if ( dsCheckLogin.Tables[0].Select("name='" + EscapeQuotes(Username) + "'").Length > 0 ) // Associated User exists.. so DELETE it
                    {
                        sqlCommand = "exec sp_revokedbaccess '" + EscapeQuotes(Username) + "'";
                        dcMasterConnection.ExecuteNonQuery(sqlCommand);
                    }
                }
                catch
                {
                }
            }

            // Delete Login
            try
            {
                sqlCommand = "exec sp_droplogin '" + EscapeQuotes(Username) + "'";
                dcMasterConnection.ExecuteNonQuery(sqlCommand);
            }
            catch
            {
                return false;
            }

            return true;
        }

        /// <summary>
        /// Assigns a database login to the HI*TRACK databases.
        /// </summary>
        /// <param name="Username">The username of the database login.</param>
        /// <returns>True on success.  False on failure.</returns>
        public bool AssignLoginToHiTrackDBs(string Username)
        {
            string sqlCommand = string.Empty;
            DataSet dsCheckLogin = new DataSet();
            foreach ( string dbName in Common.DatabaseNames )
            {
                try
                {
                    sqlCommand = "USE " + dbName;
                    dcMasterConnection.ExecuteNonQuery(sqlCommand);

                    sqlCommand = "select * from sysusers";
                    dcMasterConnection.Fill(sqlCommand, ref dsCheckLogin);

                    if ( dsCheckLogin.Tables[0].Select("name='" + EscapeQuotes(Username) + "'").Length > 0 ) // Associated User exists.. so RE-create it
                    {
                        // Delete User
                        sqlCommand = "exec sp_revokedbaccess '" + EscapeQuotes(Username) + "'";
                        dcMasterConnection.ExecuteNonQuery(sqlCommand);
                    }

                    sqlCommand = "exec sp_grantdbaccess '" + EscapeQuotes(Username) + "', '" + EscapeQuotes(Username) + "'";
                    dcMasterConnection.ExecuteNonQuery(sqlCommand);

                    sqlCommand = "exec sp_addrolemember 'db_owner', '" + EscapeQuotes(Username) + "'";
                    dcMasterConnection.ExecuteNonQuery(sqlCommand);
                }
                catch ( Exception ex )
                {
                    GenerateError("An error occured when assigning database rights.  DATABASE: " + dbName + "  LOGIN: " + Username +
                        "  COMMAND: " + sqlCommand, ex.Message);
                    return false;
                }
            }

            return true;
        }
        #endregion

        #region Helper functions

        private void GenerateError(string ErrorMessage, string Details)
        {
            if ( ErrorMessage.Trim() != string.Empty )
                m_Messages = ErrorMessage + "\n\nDetails: ";

            if ( Details.Trim() != string.Empty )
                m_Messages += Details;
        }

        private static string EscapeQuotes(string Value)
        {
            return Value == null ? Value : Value.Replace("'", "''");
        }

        private static string QuoteIdentifier(string Value)
        {
            return "[" + (Value == null ? string.Empty : Value.Replace("]", "]]")) + "]";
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
