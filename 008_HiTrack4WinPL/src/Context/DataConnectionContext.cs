/*
 * Holds the database connection settings for a session: connection string, user, password, data
 * source name and timeout. The connection string can come from the constructor, from assignment or
 * from a UDL file through GetConnectStringFromUDL. IsNTAuthentication and IsLocalDatabase both
 * derive their answer from that string.
 */
using System;
using System.Xml.XPath;
using HiTrack_4_Win_PL.Common;

namespace HiTrack_4_Win_PL.Context
{
    public class DataConnectionContext
	{
		private string mstrConnect;
		private string mstrUser;
		private string mstrPW;
		private string mstrDataSource;
		private short intTimeout;
		public string ConnectString
		{
			get 
			{
				if (mstrConnect != "")
					return mstrConnect;
				else
					return "";
			}
			set{mstrConnect = value;}
		}
		public string UserName
		{
			get {return mstrUser;}
			set {mstrUser = value;}
		}
		public string PW
		{
			get {return mstrPW;}
			set {mstrPW = value;}
		}

		public bool IsNTAuthentication	// if the connection string uses NT authentication, value = true
		{
			// True when "SSPI" appears anywhere after the first character of the connection
			// string.
			get {return mstrConnect.IndexOf("SSPI") > 0;}
		}

		public bool IsLocalDatabase		// if mstrConnect is a local database, then IsLocalDatabase = true
		{
			// The local-database decision is delegated to
			// CommonFunctions.DoesConnectionStringPointToLocalDB.
			get	{return HiTrack_4_Win_PL.Common.CommonFunctions.DoesConnectionStringPointToLocalDB(mstrConnect);}
		}
    
        public string DataSourceName
        {
            get {return mstrDataSource;}
            set {mstrDataSource = value;}
        }

        public short Timeout
		{
			get {return intTimeout;}
			set {intTimeout = value;}
		}

        /// <summary>
        /// Skips two lines, takes the third, drops its first 20 characters and stores the rest as
        /// ConnectString. Any exception, such as a missing file, fewer than three lines or a line
        /// shorter than 20 characters, returns false and leaves ConnectString unchanged.
        /// </summary>
        public bool GetConnectStringFromUDL(string FileName)
        {
            try 
            {
                using (System.IO.StreamReader srdFile = new System.IO.StreamReader(FileName))
                {
                    srdFile.ReadLine();
                    srdFile.ReadLine();
                    string connStr = srdFile.ReadLine();
                    connStr = connStr.Remove(0,20);
                    ConnectString = connStr;
                    return true;
                }
            }
            catch (Exception )
            {
                return false;
            }
        }

        public DataConnectionContext()
		{
		}

		public DataConnectionContext(string strConnectionstring)
		{
			mstrConnect = strConnectionstring;
		}

	}
}
