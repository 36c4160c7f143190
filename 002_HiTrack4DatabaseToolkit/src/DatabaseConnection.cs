using System.Data;
using System.Data.OleDb;
using System.Data.SqlClient;

namespace HiTrack_4_Database_Toolkit
{
    /// <summary>
    /// Represents an object that can perform database operations on a SQL Server database.
    /// </summary>
    public class DatabaseConnection
    {
        private SqlConnection DBConnection;
        private SqlDataAdapter daLookup;
        private SqlCommand cmdLookup;
        private string m_ConnectionString;

        #region Constructors

        /// <summary>
        /// Creates an instance of the 'DatabaseConnection' object.
        /// </summary>
        /// <param name="DatabaseConnectionString">The database connection string used to connect to the SQL Server.</param>
        public DatabaseConnection(string DatabaseConnectionString)
        {
            Initialize(DatabaseConnectionString);
        }

        #endregion

        #region Helper Functions

        private void Initialize(string DatabaseConnectionString)
        {
            DatabaseConnectionString += ";Pooling=false;";

            DBConnection = new SqlConnection(DatabaseConnectionString);
            daLookup = new SqlDataAdapter();
            cmdLookup = new SqlCommand();

            cmdLookup.CommandType = CommandType.Text;
            cmdLookup.CommandTimeout = 300;

            // Open the database,
            DBConnection.Open();

            // Refeed the DataAdapter, just in case we were re-initializing
            cmdLookup.Connection = DBConnection;
            daLookup.SelectCommand = cmdLookup;

            m_ConnectionString = DatabaseConnectionString;
        }

        #endregion

        #region Public Methods

        /// <summary>
        /// Performs a query to fill the specified DataSet object.
        /// </summary>
        /// <param name="CommandText">The SQL Server query.</param>
        /// <param name="DataSetToFill">The data set to be filled.</param>
        public void Fill(string CommandText, ref DataSet DataSetToFill)
        {
            DataSetToFill = new DataSet();
            cmdLookup.CommandText = CommandText;
            daLookup.Fill(DataSetToFill);
        }

        /// <summary>
        /// Throws a command to the current database server that does not return a result.
        /// </summary>
        /// <param name="CommandText">The SQL Server command.</param>
        public void ExecuteNonQuery(string CommandText)
        {
            cmdLookup.CommandText = CommandText;
            cmdLookup.ExecuteNonQuery();
        }

        /// <summary>
        /// Updates a database table with the specified data.
        /// </summary>
        /// <param name="TableToUpdate">The table to update.</param>
        /// <param name="NewData">The new data to use in the update that.</param>
        public void Update(string TableToUpdate, DataTable NewData)
        {
            DataSet dsUpdatedData = new DataSet();

            daLookup.SelectCommand = new SqlCommand("SELECT * FROM " + TableToUpdate, DBConnection);
            try
            {
            SqlCommandBuilder sqlCommandBuilder = new SqlCommandBuilder(daLookup);

            daLookup.Fill(dsUpdatedData);

            dsUpdatedData.Tables[0].Rows.Clear();

            foreach ( DataRow dr in NewData.Rows )
            {
                DataRow drNew = dsUpdatedData.Tables[0].NewRow();
                drNew.ItemArray = dr.ItemArray;
                dsUpdatedData.Tables[0].Rows.Add(drNew);
            }

            daLookup.Update(dsUpdatedData.Tables[0]);
            }
            finally
            {
            daLookup.SelectCommand = cmdLookup;
            }
        }

        /// <summary>
        /// Checks the current connection, by checking if the master database is present.
        /// </summary>
        /// <returns>True on success.  False on failure.</returns>
        public bool ValidateConnection()
        {
            DataSet dsValidate = new DataSet();

            try
            {
                if ( DBConnection.State != ConnectionState.Open )
                    Initialize(m_ConnectionString);

                Fill("sp_MShasdbaccess", ref dsValidate);

                if ( dsValidate.Tables[0].Select("dbname='master'").Length == 0 )
                    return false; // Connected user doesnt have master access
            }
            catch
            {
                return false;
            }

            return true;
        }

        /// <summary>
        /// Closes the connection to the server.
        /// </summary>
        public void Dispose()
        {
            DBConnection.Close();
            daLookup.Dispose();
            cmdLookup.Dispose();
            DBConnection.Close();
        }

        #endregion

        #region Properties

        /// <summary>
        /// Gets the currently connected database.
        /// </summary>
        public string ConnectedDatabase
        {
            get { return DBConnection.Database; }
        }

        /// <summary>
        /// Gets the SQL connection string currently in use.
        /// </summary>
        public string ConnectionString
        {
            get { return m_ConnectionString; }
        }

        /// <summary>
        /// Gets or sets the command timeout in seconds.
        /// </summary>
        public int Timeout
        {
            get { return cmdLookup.CommandTimeout; }
            set { cmdLookup.CommandTimeout = value; }
        } 

        #endregion

    }
}
