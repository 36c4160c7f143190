using System;
using System.Collections.Generic;
using System.Collections.Specialized;
using	System.Data;
using	System.Data.SqlClient;
using Ionic.Zip;

namespace HiTrack_4_Database_Toolkit
{
	public class Common
	{
		/// <summary>
		/// Database backup type enumerated values
		/// </summary>
		public enum BackupTypes
		{
			NA = 0,						//	Backup and Detach not chosen (Attach NOT available)
			Desktop35 = 1,		//	HI*TRACK 3.5 Desktop
			Enterprise35 = 2,	//	HI*TRACK 3.5 Enterprise
			Series4X = 3			//	HI*TRACK 4 or 4.1
		}

		private static ZipFile	ZipObject;
		private static StringCollection ZipFileList;
		public readonly static string[]	DatabaseNames = { "HITRACK_4", "HT4MERGE" };
		public readonly static string[]	HT35DatabaseNames = { "HITRACK35" };

		/// <summary>
		/// Takes a logical database name and translates it to physical name for backup files
		/// </summary>
		/// <param name="DatabaseLogicalName"></param>
		/// <returns></returns>
		public static string GetDatabaseFileName(string DatabaseLogicalName)
		{
			// Matching is case-insensitive; a null name throws NullReferenceException before the
			// switch is reached.
			switch (DatabaseLogicalName.ToUpper())
			{
				case "HITRACK35":
				case "HITRACK35_DAT":
					return "HiTrack35.mdf";
					
				case "HITRACK35_LOG":
					return "HiTrack35_1.ldf";
					
				case "HITRACK_4":
				case "HITRACK4":
					return "HiTrack_4.mdf";
					
				case "HITRACK4_LOG":
				case "HITRACK_4_LOG":
					return "HiTrack_4_Log.ldf";

				case "LETTER_COPY_FILE":
					return "Letter_Copy_File_Data.ndf";

				case "HT4MERGE":
					return "HT4Merge.mdf";

				case "HT4MERGE_LOG":
					return "HT4Merge_Log.ndf";

				default:
					// Any unlisted logical name throws, so callers must handle every file in a
					// backup set or catch this.
					throw new Exception("Backup File Database Logical Name '" + DatabaseLogicalName + "' did not match an expected HI*TRACK database name.");
					
			}
		}

		/// <summary>
		/// Regular Expression "replace" function that replaces all 
		/// matches of a pattern, optionally ignoring case 
		/// </summary>
		/// <param name="expression">The actual text in which to search (e.g. replace)</param>
		/// <param name="oldValue">regular expression pattern to search in the expression</param>
		/// <param name="newValue">replacement string for the matches of oldValue</param>
		/// <param name="caseSensitive">True to include upper/lower case in the search for oldValue</param>
		/// <returns></returns>
		public static string ReplaceEx(
											 string expression,
											 string oldValue,
											 string newValue,
											 bool caseSensitive)
		{
			string retstring = "";
			
			if (caseSensitive)
					retstring = System.Text.RegularExpressions.Regex.Replace(
										 expression,
									  oldValue,
									  newValue,
									  System.Text.RegularExpressions.RegexOptions.None);
			else	
					retstring = System.Text.RegularExpressions.Regex.Replace(
										 expression,
									  oldValue,
									  newValue,
									  System.Text.RegularExpressions.RegexOptions.IgnoreCase);

			return retstring;
		}
		
		/// <summary>
		/// Retrieves the default SAVE or RESTORE path
		/// Note: Must get Business Layer's Settings class to use this method.
		/// </summary>
		/// <param name="HTBLSettings"></param>
		/// <returns></returns>
		public static string RetrieveDefaultSaveRestorePath(HiTrack_4.BusinessLayer.Settings HTBLSettings)
		{
			bool	SettingNotFound = false;
			string	sBackupPath = string.Empty;
			
			try
			{
				// A null settings object gives the same empty result as a failed lookup, so
				// callers cannot tell the two apart.
				if (HTBLSettings == null) return string.Empty;
				
				HTBLSettings.LoadData();

				// SettingNotFound is set but never read here, so a missing setting also yields
				// whatever the lookup returns.
				sBackupPath = HTBLSettings.RequestSettingValue("Back_up_path", Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, ref SettingNotFound);
					
			}
			catch 
			{
				return string.Empty;
			}
		
			return sBackupPath;
			
		}
		
		/// <summary>
		/// Stores the default SAVE or RESTORE path
		/// Note: Must get Business Layer's Settings class to use this method.
		/// </summary>
		/// <param name="HTBLSettings"></param>
		/// <returns></returns>
		public static bool SaveNewDefaultSaveRestorePath(HiTrack_4.BusinessLayer.Settings HTBLSettings, string NewPath)
		{
			bool	ReturnValue		= false;
			
			try
			{
				bool	NoSetting = false;
				
				if (HTBLSettings == null) return false;
				
				HTBLSettings.LoadData();

				//	Check to see if existing setting is there
				string sBackupPath = HTBLSettings.RequestSettingValue("Back_up_path", Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, ref NoSetting);

				//	Either modify or add the path setting
				if (NoSetting)
					ReturnValue = HTBLSettings.AddSetting(Guid.Empty,
																								new Guid("4415242A-BBBB-4398-9230-045D3CE59630"),
																								"S",
																								Guid.Empty,
																								NewPath,
																								NewPath
																							 );
				else
				{
					Guid	ExistingBackupRecordGuid = HTBLSettings.GetExistingSettingIDForParameter("S", 
																																					 new Guid("4415242A-BBBB-4398-9230-045D3CE59630"), 
																																					 Guid.Empty );

					ReturnValue = HTBLSettings.ModifySetting(ExistingBackupRecordGuid, NewPath, NewPath);
				}

				//	Save settings to database
				if (ReturnValue) ReturnValue = HTBLSettings.SaveSettings();

			}
			catch 
			{
				return false;
			}
		
			return ReturnValue;
		}

		/// <summary>
				///    public static bool Zip(
				///             string[]		strSource,
				///         		string			strDest,
				///         		string			password,
				///         		ref string			strMessage
				///         )
				///  Purpose : Zips one or more files. 
				///  Returns :  true = success    false = failure - check strMessage for more information
				///  
				///  Usage:
				///  // Zip a single file
				///  string[]	FilesToZip = new string[1];
				///	FilesToZip[0] = (@"c:\data\testing.txt");
				///      bool test = Common.Zip(FilesToZip, @"d:\data\testing2.zip", "", ref message);
				///  
				///  // Zip multiple files
				///  string[]	FilesToZip = new string[3];
				///  FilesToZip[0] = (@"c:\data\testing.txt");
				///  FilesToZip[1] = (@"c:\data\testing2.txt");
				///  FilesToZip[2] = (@"c:\data\testing3.txt");
				///      bool test = Common.Zip(FilesToZip, @"d:\data\testing3.zip", "", ref message);
				/// 
				/// </summary>
				/// <param name="strSource"> full paths of the files to zip </param>
				/// <param name="strDest"> full path of zip archive to create </param>
				/// <param name="password"> password for the archive, or empty for none </param>
				/// <param name="strMessage"> contains an error message upon failure </param>
				/// <returns> true if successful, false is failure. </returns> 
		public static bool Zip(string[] strSource,
				string		strDest,
				string		password,
				ref string		strMessage
				)
		{
			try
			{
				// ZipObject is a shared static field, so calls from more than one thread at once
				// would interfere with each other.
				ZipObject = new ZipFile(strDest);
				// A blank or whitespace-only password leaves the archive unencrypted; a null
				// password throws and is reported as a failure.
				if(password.Trim() != string.Empty)
				ZipObject.Password = password;
				foreach(string strFile in strSource)
					ZipObject.AddFile(strFile, "");
				ZipObject.Save();
				return true;
			}
			catch(Exception e) 
			{
				strMessage = "An error occurred when zipping files.\n\nZIP FILENAME: " + strDest + "\nDetails: " + e.Message;
				return false;
			}
		}

		/// <summary>
				///    public static bool UnZip(
				///             string	strUnzipFolder,
				///         		string	strZipFilePath,
				///         		string	password,
				///         		ref string	strMessage
				///         )
				///  Purpose : UnZips a zip archive to a destination directory.
				///  Returns :  true = success    false = failure - check strMessage for more information
				///  
				///  Usage:
				///  // unzip an existing zip archive to a given directory
				///      bool test = Common.UnZip(@"d:\data\testing", @"d:\data\testing.zip", "", ref message);
				/// 
				/// </summary>
				/// <param name="strUnzipFolder"> full path of the destination folder </param>
				/// <param name="strZipFilePath"> full path of the zip file being unzipped </param>
				/// <param name="password"> password used for encrypted entries </param>
				/// <param name="strMessage"> contains an error message upon failure </param>
				/// <returns> true if successful, false is failure. </returns> 
		public static bool UnZip(
				string		strUnzipFolder,
				string		strZipFilePath,
				string		password,
				ref string		strMessage
				)
		{
			try
			{
				ZipObject = ZipFile.Read(strZipFilePath);

				foreach(ZipEntry entry in ZipObject)
				{
					if(entry.UsesEncryption)
					entry.ExtractWithPassword(strUnzipFolder, ExtractExistingFileAction.OverwriteSilently,password);
					else
					entry.Extract(strUnzipFolder, ExtractExistingFileAction.OverwriteSilently);
				}

				// Dispose runs only on success; when an exception is thrown the archive is left
				// open until collected.
				ZipObject.Dispose();
				
				return true;
			}
			catch(Exception e) 
			{
				strMessage = "An error occurred when unzipping files.\n\nZIP FILENAME: " + strZipFilePath + 
				"\nDESTINATION:" + strUnzipFolder + "\nDetails: " + e.Message;
				return false;
			}
		}
		
		public static StringCollection ListZipFiles(
				string		strZipFilePath,
				ref string		strMessage
				)
		{
			try
			{

				ZipFileList = new StringCollection();

				ZipObject = ZipFile.Read(strZipFilePath);

				foreach(ZipEntry entry in ZipObject)
				{
					ZipFileList.Add(entry.FileName);		
				}

				ZipObject.Dispose();
				
				return ZipFileList;
			}
			catch(Exception e) 
			{
				strMessage = "An error occurred when listing files.\n\nZIP FILENAME: " + strZipFilePath + 
				"\nDetails: " + e.Message;
				// A failure returns an empty collection, which is the same as an empty archive;
				// check strMessage to tell them apart.
				return new StringCollection();
			}
		}

		/// <summary>
		///     public static string[] ListOfAllDatabases( DatabaseConnection )  
		///     
		///         Retrieves a list of all the databases (in a string array) found on the SQL server to which
		///         we've supplied DATABASECONNECTION info.
		///     
		/// </summary>
		/// <param name="dcConnection"> databaseconnection object used to connect to the SQL server </param>
		/// <returns>
		///         Returns a string array containing the list of all databases that were found.
		///     
		/// </returns>
		public static string[] ListOfAllDatabases(ref DatabaseConnection dcConnection)
		{
			string[]	RetVal;
			DataSet		dsTables = new DataSet();
			
			//	Select the system database as our initial connection database
			dcConnection.ExecuteNonQuery("USE MASTER");

			//	Retrieve a list of all databases from the master database's internal tracking system
			dcConnection.Fill("sp_databases", ref dsTables);

			//	Create the array of strings we'll return
			RetVal = new string[dsTables.Tables[0].Rows.Count];

			//	Copy all of the data retrieved into our array
			for (int i = 0; i < dsTables.Tables[0].Rows.Count; i++)
			{
				// Column 0 of sp_databases is the database name.
				RetVal[i] = dsTables.Tables[0].Rows[i][0].ToString();
			}
			
			//	We're done, return items to caller.
			return RetVal;
		}
		
		/// <summary>
		///     public static bool AreHiTrackDatabasesPresentOnServer( DatabaseConnection )  
		///     
		///         Takes an input of databaseconnection and checks to see if the 
		///         HI*TRACK databases are present.  If only some of them are 
		///         present, those are detached.
		///     
		/// </summary>
		/// <param name="dcConnection"> databaseconnection object </param>
		/// <returns>
		///         Returns boolean - yes/no DBs present
		///     
		/// </returns>
		public static bool AreHiTrackDatabasesPresentOnServer(ref DatabaseConnection dcConnection, bool IsHT35, ref bool HadToDetachExisting)
		{
			DataSet		dsTables = new DataSet();
			string		SQLString = string.Empty;

			string[]	Set2Check;

			if (IsHT35)
				Set2Check = HT35DatabaseNames;
			else
				Set2Check = DatabaseNames;
			
			bool[]		TablesPresent = new bool[Set2Check.Length];

			// The same DataSet is filled on each pass, so later rows may be added to the first
			// table; the row test depends on Fill's behaviour with an existing table.
			dsTables.Clear();

			//	Select the system database as our initial connection database
			SQLString = "USE MASTER";
			// Switches the connection to master; the connection is not returned to its earlier
			// database.
			dcConnection.ExecuteNonQuery(SQLString);

			//	Check the system tables for existing HI*TRACK databases
			for (int i = 0; i < Set2Check.Length; i++)
			{
				SQLString = "SELECT NAME FROM master.dbo.sysdatabases WHERE NAME = '" + Set2Check[i] + "'";

				dcConnection.Fill(SQLString, ref dsTables);

				// The check needs exactly one row in table 0; a name is unique in sysdatabases, so
				// zero rows means absent.
				if ((dsTables.Tables.Count > 0) && (dsTables.Tables[0].Rows.Count == 1))
					TablesPresent[i] = true;
				else
					TablesPresent[i] = false;
			}

			//	Check for odd situation of either SOME or NO db's
			bool	MatchingDatabaseAssessment	= TablesPresent[0];
			// True when every entry in TablesPresent matches the first, meaning all the databases
			// or none are present; a single-entry set is always true.
			bool	SomeNone										= true;

			for (int i = 1; i < TablesPresent.Length; i++)
			{
				if (MatchingDatabaseAssessment != TablesPresent[i])
				{
					SomeNone = false;
					break;
				}
			}

			//	Either none or correct number present already
			if (SomeNone)
			{
				HadToDetachExisting = false;
				// With all or none present, the first entry stands for the whole set.
				return TablesPresent[0];
			}

			//	Some but not correct number of databases present.
			else
			{
				//	Detach databases
				DatabaseAttachAndDetach	dcDetach = new DatabaseAttachAndDetach(ref dcConnection);

				for (int i = 0; i < TablesPresent.Length; i++)
				{
					if (TablesPresent[i])
					{
						// The name is taken from DatabaseNames, not Set2Check, so the index must
						// be valid in DatabaseNames for the set being checked.
						dcDetach.DetachDatabase(DatabaseNames[i]);
						HadToDetachExisting = true;
					}
				}

				// A partial set is reported as not present once its members have been detached, so
				// the caller sees the same result as an empty server.
				return false;
			}
		}

		/// <summary>
		///     public static bool AreUsersInHiTrackDatabases( DatabaseConnection )  
		///     
		///         Takes an input of databaseconnection and checks to see if there 
		///         are any users in the HITRACK_4 database.
		///     
		/// </summary>
		/// <param name="dcConnection"> databaseconnection object </param>
		/// <returns>
		///         Returns boolean - yes/no users present
		///     
		/// </returns>
		public static bool AreUsersInHiTrackDatabases(ref DatabaseConnection dcConnection)
		{
			string		SQLString			= string.Empty;
			DataSet		dsReturnedData = new DataSet();

			//	Are there any users in HI*TRACK 4
			try
			{
				SQLString = "USE HITRACK_4";
				dcConnection.ExecuteNonQuery(SQLString);

				SQLString = "select count(username) from ht_user";
				dcConnection.Fill(SQLString, ref dsReturnedData);
			}
			catch 
			{
				// A missing HITRACK_4 database or ht_user table counts as no users.
				return false;
			}
			
			// COUNT returns a single int row, so the cast to Int32 matches the column type; zero
			// users gives false.
			return (((Int32)dsReturnedData.Tables[0].Rows[0][0]) > 0);
		}
		
		/// <summary>
		///     public static string GetFilePathOfDatabase( DatabaseConnection, DatabaseName)  
		///     
		///         Retrieves the physical filename into a string 
		///     
		/// </summary>
		/// <param name="dcConnection"> databaseconnection object </param>
		/// <param name="DatabaseName"> name of the database to look up </param>
		/// <returns>
		///         Returns the physical path of the database's .mdf file, or an empty string
		///     
		/// </returns>
		public static string GetFilePathOfDatabase(ref DatabaseConnection dcConnection,
																							 string DatabaseName)
		{
			// An invalid connection returns an empty path, the same as finding no .mdf file.
			if (!dcConnection.ValidateConnection())
				return string.Empty;

			DataSet dsReturnedData = new DataSet();

			//	Save the current database
			string curdb = dcConnection.ConnectedDatabase;

			//	Switch to allow query on database
			dcConnection.ExecuteNonQuery("USE [" + (DatabaseName ?? string.Empty).Replace("]", "]]") + "]");

			//	OBtain specified filename
			dcConnection.Fill("select filename from dbo.sysfiles where filename like '%.mdf%'", ref dsReturnedData);

			if (dsReturnedData.Tables.Count > 0 && dsReturnedData.Tables[0].Rows.Count > 0)
				return dsReturnedData.Tables[0].Rows[0][0].ToString();
			else
				return string.Empty;
			
		}
		
		/// <summary>
		///     Takes in a HI*TRACK 3.5/4.X DB connection string and strips 
		///     away the catalog initialization and replaces it with the catalog initialization for HI*TRACK 4.X.
		/// </summary>
		/// <param name="GenericConnectionString"> A HI*TRACK 4.X regular database connection string</param>
		/// <returns> A modified version does its best to point to the HI*TRACK_4.mdf database</returns>
		public static string GetHiTrack_4DBSpecificStringFromAnyConnectionString(string GenericConnectionString)
		{
			
			string	Intermediate = GenericConnectionString.ToUpper();
		
			int	CatalogIndex = Intermediate.IndexOf("INITIAL CATALOG=");

			//	Remove an existing catalog identifier
			if (CatalogIndex > -1)
			{
				// Indexes found in the upper-cased copy are used on the original string; this
				// holds only while ToUpper keeps the length unchanged.
				int EndIndex = Intermediate.IndexOf(";",CatalogIndex); 
				// A catalog entry at the end of the string with no closing semicolon is removed up
				// to the end.
				if (EndIndex == -1) EndIndex = Intermediate.Length;

				// Removes "INITIAL CATALOG=name" but keeps the following semicolon, so the
				// appended text may produce ";;", which the connection string parser accepts.
				GenericConnectionString = GenericConnectionString.Remove(CatalogIndex, EndIndex - CatalogIndex);
			}

			// Add our own HI*TRACK 4.X catalog indentifier
			GenericConnectionString += ";INITIAL CATALOG=HITRACK_4;";

			//	Return new string
			return GenericConnectionString;
				
		}

		/// <summary>
		///     public static int GetSQLServerVersion( DatabaseConnection )  
		///     
		///         Puerpose to find out what version of SQL Server we are attached to
		///         Needed as 7.0 does NOT support SQL 2000 RESTORE functions
		/// </summary>
		/// <param name="dcConnection"> databaseconnection object </param>
		/// <returns>
		///         1 Major version digit us returned - see below
		///         
		///         SQL Server 2005        9.x
		///         SQL Server 2000        8.x
		///         SQL Server 7.0         7.x
		///     
		///     or, -1 if some type of exception occurs.
		/// </returns>
		public static Int32 GetSQLServerVersion(ref DatabaseConnection dcConnection)
		{
		
			try
			{
				DataSet dsReturnedData = new DataSet();
				
				dcConnection.Fill("SELECT SERVERPROPERTY('productversion')",
					                ref dsReturnedData);

				string dataString = dsReturnedData.Tables[0].Rows[0][0].ToString();
							
				//	split up data to determine version
				dataString = dataString.Substring(0,dataString.IndexOf("."));
							
				// Only the major number is returned, so 8.x and 9.x come back as 8 and 9.
				return	System.Convert.ToInt16(dataString);
			}
			catch
			{
				return -1;
			}
		}

		/// <summary>
		///     Rebuilds the indexes of the HITRACK_4 database through its procRebuildDatabaseIndexes
		///     procedure (run by the business layer), which holds the server-side commands.
		/// </summary>
		/// <param name="ConnectionString"> a server connection string; the catalog is set to HITRACK_4 </param>
		/// <param name="IsSql2000"> server type of the caller; the procedure itself suits the server it is on </param>
		/// <returns> the error text, or an empty string on success </returns>
		public static string RebuildIndexes(string ConnectionString, bool IsSql2000)
		{
			string ErrorMessage = string.Empty;

			HiTrack_4.BusinessLayer.Common.RebuildDatabaseIndexes(GetHiTrack_4DBSpecificStringFromAnyConnectionString(ConnectionString), ref ErrorMessage);

			return ErrorMessage;
		}

	}
}
