' Imports source data for one facility, translates it with database-held mapping rules and stages
' the result as an import batch in the merge database. The caller builds the object, calls
' LoadTranslationRules (or LoadTranslationRulesForModification), may call SetSessionVariables, and
' then calls ImportData. ImportData creates the batch and picks a loader by data model: DBF files,
' an OleDb connection to Access or SQL Server, XML, or text. It then runs the strategy's starting
' action, commits the data, and closes the batch. The source, rules and destination datasets, the
' counters, the hashtables and the log writer are fields that these steps share.
Imports System.Data.SqlClient
#Region " HiTrack Imports "
Imports HiTrack_4.BusinessLayer.Exceptions
Imports System.IO
Imports HiTrack_4.Texts
Imports System.Globalization.CultureInfo
Imports HiTrack_4.BusinessLayer.Parsing
#End Region
Imports System.Xml

Partial Public Class DataTranslator

#Region " Declarations "

   ''' <summary>
   ''' Source rows held in memory; LoadTranslationRules clears it, and it is disposed and cleared
   ''' after an import that read from a connection.
   ''' </summary>
   Private dsSource As DataSet
   ''' <summary>
   ''' Opened only for data model 1; TranslateImportedData accepts either this connection or
   ''' dsSource as the source.
   ''' </summary>
   Private cnnSource As OleDb.OleDbConnection
   Private dsRules As TranslatorRulesDataSet
   ''' <summary>
   ''' Created by TranslateImportedData, or on demand by GetDestinationDataSet.
   ''' </summary>
   Private dsDestination As HT4MergeDataSet

   ''' <summary>
   ''' Used for the rules and settings; mstrConnectMergeDB is used for the batch, the destination
   ''' dataset and cmdErrorMessage.
   ''' </summary>
   Private mstrConnect As String
   Private mstrConnectMergeDB As String

   Private mdtDestTable As DataTable
   Private mdtSourceTable As DataTable
   Private mdrwSourceRow As DataRow

   ' key field name of a source table.
   Private mstrSourceKeyName As String

   Private mstrParentKeyName As String

   ' During translation, tracks the current source row # for each source table.
   Private mhtSouceRowNumbers As Hashtable

   ' Tracks last BabyID imported / mapped to DC_KEYFIELD for each source table.
   Private mhtLastKeyForTable As Hashtable

   ' Tracks last Baby id imported .
   Private mgidLastBabyID As Guid

   ' Keep count of imported rows, and rows translated for reporting.
   Private lngRowsImported As Long
   ''' <summary>
   ''' These counters are reset by TranslateImportedData; lngRowsImported is what ImportFinished
   ''' reports.
   ''' </summary>
   Private lngRowsTranslated As Long
   Private lngBabiesTranslated As Long
   Private lngOtherPeopleTranslated As Long
   
   'keep track of errors
   Private lngErrors As Long
   ''' <summary>
   ''' Passed to FinishWorkOnBatch together with lngErrors when the batch is closed.
   ''' </summary>
   Private lngWarnings As Long

   ' During translation, maintains temporary key fields assigned to
   ' the destination table #
   Private mhtTransVarsForTable As Hashtable
   ''' <summary>
   ''' Filled by LoadSettings, keyed by upper-cased setting name.
   ''' </summary>
   Private mhtSettingValues As Hashtable
   Private mhtLastTransVarsForTable As Hashtable

   ''' <summary>
   ''' Zero means no rules are loaded, and ImportData throws in that case; otherwise the value
   ''' selects the loader in ImportData.
   ''' </summary>
   Private mintImportDataModel As Short
   Private mintStrategy As Short
   Private mblnCaptureImportErrorEvent As Boolean
   Private mblnCaptureImportStartFinishEvents As Boolean
   Private mblnCaptureTranslationError As Boolean
   Private mfileLog As StreamWriter
   Private mstrLogFilePath As String
   ''' <summary>
   ''' True only once an OleDb source connection has opened; ImportData then closes and disposes the
   ''' connection at the end.
   ''' </summary>
   Private mblnImportFromConnection As Boolean

   Private mgidFacility As Guid 'this facility is used when batches are created - it is the facility that Data Analyst entered when defining connections
   Private mgidPLFacility As Guid  'current facility used in HT4 - used in some settings

   ''' <summary>
   ''' ImportStarted and ImportFinished are raised only when mblnCaptureImportStartFinishEvents is
   ''' set. SourceDataLoaded is raised on every translation, and PreprocessHT35data raises
   ''' ImportErrorOccurred without checking a flag.
   ''' </summary>
   Public Event ImportErrorOccurred As ImportErrorOccurredEventHandler
   Public Event ImportStarted As ImportStartedEventHandler
   Public Event ImportFinished As ImportFinishedEventHandler
   Public Event TranslationError As TranslationErrorEventHandler
   Public Event CommitToMergeDBError As CommitToMergeDBErrorEventHandler
   Public Event SourceDataLoaded As SourceDataLoadedEventHandler

   Public Delegate Sub ImportErrorOccurredEventHandler(ByVal strErrorMsg As String, ByVal blnLetterString As Boolean)
   Public Delegate Sub ImportStartedEventHandler(ByVal strSource As String)
   Public Delegate Sub ImportFinishedEventHandler(ByVal lngRowsImported As Long)
   ''' <summary>
   ''' blnAbort is ByRef, so a handler can set it and the raiser sees the new value.
   ''' </summary>
   Public Delegate Sub TranslationErrorEventHandler(ByVal strMessage As String, ByRef blnAbort As Boolean)
   Public Delegate Sub CommitToMergeDBErrorEventHandler(ByVal strMessage As String)
   Public Delegate Sub SourceDataLoadedEventHandler(ByVal lngTotalRows As Long)

   Private mblnLogUCs As Boolean

   Private mBatch As ImportBatch

   Private DsSystemUsePeople As DataSet

   ''' <summary>
   ''' Reset at the start of ImportData; if it is True after loading, the batch is deleted and
   ''' ImportData returns False without translating.
   ''' </summary>
   Private mblnAbortTranslation As Boolean = False

   ''' <summary>
   ''' Passed to the TranslatorRulesDataSet constructor; once LoadTranslationRulesForModification
   ''' sets it, later LoadTranslationRules calls on this instance also pass True.
   ''' </summary>
   Private mblnRuleModification As Boolean = False

   ''' <summary>
   ''' One-character action kind codes; several letters do not match their kind's name, for example
   ''' D for conditional, X for update last row and F for commit.
   ''' </summary>
   Private Const SequenceActionType As String = "S"
   Private Const IterativeActionType As String = "I"
   Private Const ConditionalActionType As String = "D"
   Private Const ErrorLoggingActionType As String = "E"
   Private Const CreateNewRowActionType As String = "C"
   Private Const UpdateLastRowActionType As String = "X"
   Private Const TraversalActionType As String = "T"
   Private Const CommitDataActionType As String = "F"

   Private Baby_List_Partition_Length As Long = 30000

   ''' <summary>
   ''' Passed to ImportBatch and HT4MergeDataSet; SetSessionVariables overrides this default.
   ''' </summary>
   Private mintDBTimeout As Short = 60
   Private mstrCurrentUser As String = ""
   Private mgidCurrentUser As Guid

   Private mlngLastHT35ID As Long = 0
   ''' <summary>
   ''' Set True by PreprocessHT35data when the source connection string has no ".MDB".
   ''' </summary>
   Private mblnPartitionBabyTable As Boolean = False

   ''' <summary>
   ''' Created once by OpenLogFile on a new merge database connection; CloseLogFile closes that
   ''' connection but keeps the command.
   ''' </summary>
   Private cmdErrorMessage As SqlCommand

#End Region
#Region "Delegates and Events"


   Public Property LogUnknownCodes() As Boolean
      Get
         Return mblnLogUCs
      End Get
      Set(ByVal value As Boolean)
         mblnLogUCs = value
      End Set
   End Property
#End Region

#Region " Constructors "

   ''' <summary>
   ''' The current user starts as an empty Guid until SetSessionVariables sets it.
   ''' </summary>
   Public Sub New(ByVal strConnectHT4 As String, ByVal strConnectHT4Merge As String, ByVal gidImportingFacility As Guid, ByVal strLogFilePath As String, ByVal gidPresentationLayerFacility As Guid)
      MyBase.New()
      mstrConnect = strConnectHT4
      mstrConnectMergeDB = strConnectHT4Merge
      mgidFacility = gidImportingFacility
      mgidPLFacility = gidPresentationLayerFacility
      mstrLogFilePath = strLogFilePath
      lngErrors = 0
      mgidCurrentUser = New Guid
      mhtLastKeyForTable = New Hashtable
      mblnRuleModification = False
   End Sub

   ''' <summary>
   ''' Opens the log writer at most once per open/close cycle, appending when the file already
   ''' exists. An empty path means no log file. A failure is rethrown as HiTrackException; otherwise
   ''' it returns True.
   ''' </summary>
   Private Function OpenLogFile() As Boolean
      Try
         If mfileLog Is Nothing AndAlso mstrLogFilePath <> "" Then   'create only once if does not exist from before
            If File.Exists(mstrLogFilePath) Then 'this shall append to existing
               mfileLog = New StreamWriter(mstrLogFilePath, True)
            Else
               mfileLog = New StreamWriter(mstrLogFilePath)
            End If

         End If
      Catch ex As Exception
         Throw New HiTrackException("Could not open log file " & "Reason:" & ex.Message)
      End Try

      ' The error command is created even when no log path is set.
      If cmdErrorMessage Is Nothing Then
         cmdErrorMessage = New SqlCommand
         cmdErrorMessage.Connection = New SqlConnection(mstrConnectMergeDB)
      End If

      Return True

   End Function
#End Region
#Region "Error Handling, Logging "

   Public Property CaputreImportErrorEvent() As Boolean
      Get
         Return mblnCaptureImportErrorEvent
      End Get
      Set(ByVal Value As Boolean)
         mblnCaptureImportErrorEvent = Value
      End Set
   End Property

   ''' <summary>
   ''' Controls whether ImportData raises ImportStarted and ImportFinished.
   ''' </summary>
   Public Property CaptureImportStartFinishEvents() As Boolean
      Get
         Return mblnCaptureImportStartFinishEvents
      End Get
      Set(ByVal Value As Boolean)
         mblnCaptureImportStartFinishEvents = Value
      End Set
   End Property

   Public Property CaptureTranslationErrorEvent() As Boolean
      Get
         Return mblnCaptureTranslationError
      End Get
      Set(ByVal Value As Boolean)
         mblnCaptureTranslationError = Value
      End Set
   End Property
#End Region
#Region "Public Properties"
   ''' <summary>
   ''' Used for the batch's facility, the facility-scoped setting in LoadSettings, and the facility
   ''' filter in GetDestinationDataSet.
   ''' </summary>
   Public Property ImportingFacilityID() As Guid
      Get
         Return mgidFacility
      End Get
      Set(ByVal value As Guid)
         mgidFacility = value
      End Set
   End Property

#End Region

   ''' <summary>
   ''' Loads Mapping rules into dataset
   ''' </summary>
   Public Function LoadTranslationRules(ByVal intImportDataModel As Short, ByVal intStrategy As Short, ByRef strMessage As String) As Boolean

      ' Drops any source data and connection left from an earlier import, so that nothing loaded
      ' before is translated under the new rules.
      dsSource = Nothing
      If Not cnnSource Is Nothing Then
         cnnSource.Close()
         cnnSource = Nothing
      End If

      ' Only zero is rejected here; a negative model id passes through and also skips the
      ' empty-model check below.
      If intImportDataModel = 0 Then
         Throw New IllegalParameterException("Invalid Data Model.  Cannot continue.")
      End If

      ' Prevent adding system pack for facility
      dsRules = New TranslatorRulesDataSet(mstrConnect, mstrConnectMergeDB, mblnRuleModification)
      dsRules.SetSessionVariables("j_f", 60)

      ' The model id is supplied under two filter keys along with the strategy; Fill loads only
      ' the rows these filters select.
      Dim htFilterValues As Hashtable = New Hashtable
      htFilterValues.Add("for_strategy", intStrategy)
      htFilterValues.Add("Import_Data_Model_ID", intImportDataModel)
      htFilterValues.Add("for_data_model", intImportDataModel)


      ' Constraints are turned off before Fill.
      dsRules.EnforceConstraints = False
      dsRules.Fill(htFilterValues)
      ' For a positive model id, no matching Import_Data_Model row counts as failure and text is
      ' appended to strMessage. On success the model and strategy are stored, which ImportData
      ' requires.
      If intImportDataModel > 0 AndAlso dsRules.Import_Data_Model.Rows.Count = 0 Then
         strMessage = strMessage & " Undefined Import Data Model"
         Return False
      Else
         mintImportDataModel = intImportDataModel
         mintStrategy = intStrategy
         Return True
      End If

   End Function

   ''' <summary>
   ''' A separate method to build ruleset so that when set/save from BI will work
   ''' </summary>
   ''' <param name="intImportDataModel"></param>
   ''' <param name="intStrategy"></param>
   ''' <returns></returns>
   ''' <remarks></remarks>
   Public Function LoadTranslationRulesForModification(ByVal intImportDataModel As Short, ByVal intStrategy As Short, ByRef strMessage As String) As Boolean
      ' The flag is set before delegating, so the rules dataset is built in modification mode.
      mblnRuleModification = True
      Return LoadTranslationRules(intImportDataModel, intStrategy, strMessage)

   End Function

   ''' <summary>
   ''' Sets user ID (for system fields creator-id etc, and database timeout, for long processes
   ''' </summary>
   ''' <param name="current_user_id">primary key for user</param>
   ''' <param name="current_user_name">screen login name</param>
   ''' <param name="database_timeout"></param>
   ''' <remarks></remarks>
   Public Sub SetSessionVariables(ByVal current_user_id As Guid, ByVal current_user_name As String, ByVal database_timeout As Short)
      ' The user name goes to the ImportBatch created by ImportData and the timeout to the batch
      ' and destination dataset, so this must be called before ImportData to take effect.
      mgidCurrentUser = current_user_id
      mstrCurrentUser = current_user_name
      mintDBTimeout = database_timeout
   End Sub


   ''' <summary>
   ''' Loads source data into memory-dataset
   ''' </summary>
   ''' <returns>True or false</returns>
   ''' <remarks></remarks>
   Public Function ImportData(ByVal strSourcePath As String, ByVal strSourceFileName As String, ByVal intDataSourceID As Integer, ByVal intDataSourceMergeLevel As Short, ByRef strMessage As String, ByRef gidBatchID As Guid, ByVal strOriginalSourceFileName As String, Optional ByVal conversion_sut_associate_method As Merger.System_User_Person_Association_Method = Merger.System_User_Person_Association_Method.None_Data_Syncd, Optional ByVal skip_first_row As Boolean = False) As Boolean

      If mintImportDataModel = 0 Then
         Throw New IllegalParameterException("Translation Rules Not Loaded.  Cannot continue.")
      End If

      ' The batch is always created with None_Data_Syncd; conversion_sut_associate_method is used
      ' only later, in FinishWorkOnBatch and TranslateCodeValuesForBatch.
      mBatch = New ImportBatch(mstrConnectMergeDB, mgidFacility, intDataSourceID, intDataSourceMergeLevel, strOriginalSourceFileName, mstrCurrentUser, mintDBTimeout, Merger.System_User_Person_Association_Method.None_Data_Syncd)

      mblnAbortTranslation = False

      ' The return value is ignored because OpenLogFile throws rather than returning False.
      Call OpenLogFile()

      ' The data model picks the loader: 6 to 9 read DBF files, 20 aborts, 1 opens an OleDb
      ' connection, and any other value reads XML when the file name contains ".XML" and text
      ' otherwise.
      Select Case mintImportDataModel
         Case 6, 7, 8, 9 'dBase data model
            'added Image model in import organizer, no untis no dBase tables here 6/4/2007

            If mblnCaptureImportStartFinishEvents Then
               RaiseEvent ImportStarted(strSourcePath & strSourceFileName)
            End If
            mblnImportFromConnection = False
            LoadDataFromDBF(strMessage, strSourcePath, strSourceFileName)

         ' Model 20 is logged and marked aborted, so the check after the Select deletes the batch.
         Case 20
            Me.LogTranslationError("Unsupported data model: 20")
            mblnAbortTranslation = True 'the TranslateImportedData method still runs. will need a better fix - for now, just a QuickFix - it shall not tranlate, and produce hundrds more warnings

         Case 1
            If mblnCaptureImportStartFinishEvents Then
               RaiseEvent ImportStarted("")
            End If

            'Connect to Data source and create new dataset
            cnnSource = New OleDb.OleDbConnection

            ' Jet is used when either the path or the file name contains ".MDB", ignoring case.
            ' For example, path "C:\db\ht35.mdb" with an empty file name becomes the Jet data
            ' source "C:\db\ht35.mdb".
            If InStr(strSourcePath.ToUpper, ".MDB", CompareMethod.Text) > 0 OrElse InStr(strSourceFileName.ToUpper, ".MDB", CompareMethod.Text) > 0 Then 'code so that '.mdb' appended always in folder name (so older MS SQL HT35 databses with no ext can be converted    
               Try
                  cnnSource.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                  "Persist Security Info=False;Data Source=" & _
                     strSourcePath & strSourceFileName

                  ' On an open failure the exception text goes back in strMessage, the log is
                  ' closed and False is returned.
                  cnnSource.Open()

               Catch ex As Exception

                  strMessage = ex.Message
                  CloseLogFile()
                  Return False
               End Try

            Else 'sql server connection string

               Try

                  ' For SQL Server the path argument holds the whole connection string; the
                  ' SQLOLEDB provider is prepended unless "Provider" is found after the first
                  ' character.
                  If strSourcePath.IndexOf("Provider") < 1 Then
                     strSourcePath = "Provider=SQLOLEDB;" & strSourcePath
                  End If
                  cnnSource.ConnectionString = strSourcePath
                  cnnSource.Open()


               Catch ex As Exception

                  strMessage = ex.Message
                  CloseLogFile()
                  Return False
               End Try

            End If

            ' Set only after a successful open, so the cleanup at the end touches only a
            ' connection that was opened.
            mblnImportFromConnection = True

            ' Only a conversion into a blank HT4 database cleans the HT35 source. A cleanup
            ' failure is logged and the import goes on, but the pending-letters exception from
            ' PreprocessHT35data leaves ImportData.
            If intDataSourceMergeLevel = Merger.MergeLevel.Conversion_into_Blank_HT4_DB Then  'ht35 perform data cleanup if merge level is ht35 on blank(target) 
               If PreprocessHT35data(cnnSource) = False Then
                  Me.LogTranslationError("Could not preprocess HT35 data.")
               End If
            End If

         Case Else

            ' The file name is upper-cased before the ".XML" search, so "data.xml" goes to the XML
            ' loader; skip_first_row reaches only the text loader.
            If strSourceFileName.ToUpper.IndexOf(".XML") < 0 Then
               mblnImportFromConnection = False

               If mblnCaptureImportStartFinishEvents Then
                  RaiseEvent ImportStarted(strSourcePath & strSourceFileName)
               End If
               LoadDataFromTXT(strMessage, strSourcePath, strSourceFileName, skip_first_row)
            Else
               mblnImportFromConnection = False
               LoadDataFromXML(strMessage, strSourcePath, strSourceFileName)
            End If
      End Select


      If mblnAbortTranslation Then
         strMessage = "Import aborted. Please contact the HiTrack Help Desk for support."
         mBatch.DeleteBatch()
         CloseLogFile()
         Return False
      End If

      ' Assigning to the function name stores the result, which the later merge-source check reads
      ' before it is returned.
      ImportData = TranslateImportedData(strMessage)

      CloseLogFile()
      ' The batch is closed with Imported status and the error and warning counts even when
      ' translation returned False.
      mBatch.FinishWorkOnBatch(mBatch.GetBatchID, Merger.BatchStatus.Imported, lngErrors, lngWarnings, mgidFacility, conversion_sut_associate_method)
      gidBatchID = mBatch.GetBatchID
      ' Frees the source dataset and connection after a connection import; any failure while
      ' closing is ignored.
      If mblnImportFromConnection AndAlso Not cnnSource Is Nothing Then       'added 4-2-10 - file reading connection is closed explocitly 
         Try
            If dsSource IsNot Nothing Then dsSource.Dispose()
            dsSource = Nothing
            cnnSource.Close()
            cnnSource.Dispose()
            cnnSource = Nothing
         Catch ex As Exception
         End Try
      End If

      If intDataSourceMergeLevel = Merger.MergeLevel.Conversion_into_Blank_HT4_DB Then 'ht35 on blank iff 
         Try
            Dim strCodeErrors As String = ""
            ' Code values are translated only for a conversion into a blank database. Codes listed
            ' in strCodeErrors are logged as waiting, not treated as failure; an exception returns
            ' False after the batch has been closed.
            dsDestination.TranslateCodeValuesForBatch(New SqlClient.SqlConnection(mstrConnectMergeDB), gidBatchID, mgidFacility, 0, False, strCodeErrors, conversion_sut_associate_method, Merger.MergeLevel.Conversion_into_Blank_HT4_DB)
            If strCodeErrors <> "" Then
               LogTranslationError("Data waiting:" & strCodeErrors & " (codes) in merge db")
            End If

         Catch ex As Exception
            strMessage = "Could not Prepare conversion data for merging (UCs):" + ex.Message
            LogTranslationError(strMessage)
            Return False

         End Try
      End If

      ' MarkMergeSourceID runs only when translation succeeded and the import was not a conversion
      ' into a blank database.
      If ImportData AndAlso intDataSourceMergeLevel <> Merger.MergeLevel.Conversion_into_Blank_HT4_DB Then 'not mark for HT35 conversion merge - system uaer association for it comes from UI
         MarkMergeSourceID(gidBatchID, intDataSourceID)
      End If

      If mblnCaptureImportStartFinishEvents Then
         RaiseEvent ImportFinished(lngRowsImported)
      End If

      ' A second close is harmless, since CloseLogFile clears the writer and checks the connection
      ' state.
      CloseLogFile()

      Return ImportData

   End Function
   ''' <summary>
   ''' Cleans an HT35 source in place with fixed update and delete statements before translation. It
   ''' refuses to go on while letters are pending, and returns False when any statement fails.
   ''' </summary>
   Private Function PreprocessHT35data(ByRef cnnHT35 As OleDb.OleDbConnection) As Boolean
      Dim lngPendingLetters As Long
      Dim blnLetterString As Boolean
      Dim sqlCmd As OleDb.OleDbCommand
      Dim i As Short
      ' Must equal the number of SqlCleanup entries; entries left as Nothing are skipped.
      Dim sqlLetters As Short = 11 'number of sqls below
      sqlCmd = New OleDb.OleDbCommand("", cnnHT35)
      sqlCmd.CommandType = CommandType.Text
      ' A long timeout, because the cleanup statements update whole tables.
      sqlCmd.CommandTimeout = 600

      Dim blnOK As Boolean = False

      ' If the letters count fails it is logged and blnOK stays False, so the pending-letter check
      ' is skipped and cleanup still runs.
      Try
         sqlCmd.CommandText = "select count(*) from letters"
         lngPendingLetters = CType(sqlCmd.ExecuteScalar, Long)
         blnOK = True
      Catch ex As Exception
         LogTranslationError("could not check for pending letters in HT35:" & ex.Message)

      End Try

      ' Pending letters produce a warning and an event, then an exception that travels out of
      ' ImportData without returning.
      If blnOK AndAlso lngPendingLetters <> 0 Then
         LogTranslationWarning(lngPendingLetters.ToString() & " pending Letters exist in HT3.5")
         RaiseEvent ImportErrorOccurred("Please process and generate the letters (" & lngPendingLetters.ToString & ") waiting in HI*TRACK 3.5 before converting.", blnLetterString)
         blnLetterString = True
         Throw New FieldValidationFailureException(Environment.NewLine & "Please process and generate the letters waiting in HI*TRACK 3.5 before converting.")
      End If

      Dim LikeCharPercent As String 'translation is to ms sql for a HT35 filesystem db; to MS Access for a full HT35 server db
      Dim LikeCharUnderscore As String
      Dim SubstrFunction As String
      If cnnHT35.ConnectionString.ToUpper.IndexOf(".MDB") < 0 Then 'file system database -full server 
         mblnPartitionBabyTable = True
      End If

      sqlCmd.CommandText = ""
      LikeCharPercent = "%"
      LikeCharUnderscore = "_" 'need for filesystem dB, or else question mark shall replace
      SubstrFunction = "SUBSTRING"
      ' The SQL dialect follows the source: an ".MDB" source uses Access wildcards * and ? and
      ' MID, otherwise SQL Server % and _ and SUBSTRING are used.
      If cnnHT35.ConnectionString.ToUpper.IndexOf(".MDB") > 0 Then  'file system database -full server 
         LikeCharPercent = "*"
         LikeCharUnderscore = "?"
         SubstrFunction = "MID"
      End If
      Dim lngFixed As Long = 0
      Dim intErr As Short = 0
      Dim SqlCleanup(sqlLetters - 1) As String  'sql for data cleanup for HT35
      ' Birth weights above 30000 or equal to 0 are set to null.
      SqlCleanup(0) = "update baby set birthwgt_grams = null where birthwgt_grams>30000 "
      SqlCleanup(1) = "update baby set birthwgt_grams = null where birthwgt_grams=0 "

      SqlCleanup(2) = "update baby set birth_order = null where birth_order is not null and birth_order not in ('S','A','B','C','D','E','F')"
      SqlCleanup(3) = "update baby set birthtime = null where birthtime is not null and ltrim(rtrim(birthtime))=':' "
      ' A value matching two characters, a dot and two characters becomes a time; for example
      ' "08.30" becomes "08" + ':' + "30", which is "08:30".
      SqlCleanup(4) = "update baby set birthtime = " & SubstrFunction & "(birthtime,1,2) + ':' + " & SubstrFunction & "(birthtime,4,2) where birthtime is not null and birthtime like '" & LikeCharUnderscore & LikeCharUnderscore & "." & LikeCharUnderscore & LikeCharUnderscore & "' "
      ' Four-digit numeric values with no dot that are not dates are split; for example "0830"
      ' becomes "08:30".
      SqlCleanup(5) = "update baby set birthtime = " & SubstrFunction & "(birthtime,1,2) + ':' + " & SubstrFunction & "(birthtime,3,2) where birthtime is not null " & _
                       "and isnumeric(birthtime)<>0 and len(birthtime)=4 and isdate(birthtime)=0 and birthtime not like '" & LikeCharPercent & "." & LikeCharPercent & "' " 'Birth_time
      ' Must run after the two repairs above; otherwise times that could be repaired would be set
      ' to null.
      SqlCleanup(6) = "update baby set birthtime = null where birthtime is not null and isdate(birthtime)=0"

      SqlCleanup(7) = " delete from letterhistory where type is null "
      SqlCleanup(8) = " delete from letterhistory where type in (37,38) "

      SqlCleanup(9) = " update screen set [level]='I' where [level] is null "

      ' Values of icu_days above 255 are capped at 255.
      SqlCleanup(10) = " update baby set icu_days =255 where icu_days is not null and icu_days >255 " 'ms access

      ' Each statement runs on its own: a failure is counted and logged, and the rest still run.
      ' lngFixed sums the affected rows but is not returned.
      For i = 0 To sqlLetters - 1
         If SqlCleanup(i) IsNot Nothing Then
            sqlCmd.CommandText = SqlCleanup(i)
            Try
               lngFixed += sqlCmd.ExecuteNonQuery()
            Catch ex As Exception
               intErr += 1
               LogTranslationError("Cleanup data failed:" & ex.Message & "  sql=:" & SqlCleanup(i))
            End Try
         End If
      Next

      If intErr = 0 Then  'partially processed data shall not go to merge 
         Return True
      Else
         Return False
      End If

   End Function

   ''' <summary>
   ''' Can be called more than once: the writer is set to Nothing once closed, and the command
   ''' connection is closed only when it is open. Errors are ignored.
   ''' </summary>
   Private Sub CloseLogFile()
      ' Close History Log file.
      Try
         If mstrLogFilePath <> "" Then
            If mfileLog IsNot Nothing Then
               mfileLog.Close()
               mfileLog = Nothing
            End If
         End If
      Catch ex As Exception
      End Try

      Try
         If cmdErrorMessage IsNot Nothing Then
            If cmdErrorMessage.Connection.State <> ConnectionState.Closed Then cmdErrorMessage.Connection.Close()
         End If

      Catch ex As Exception
      End Try

   End Sub

#Region " Translate Imported Data "

   ''' <summary>
   ''' Resets the counters and per-run tables, loads settings and checks for source data and rules.
   ''' It then builds the destination dataset, reports the row total and runs the strategy's
   ''' starting action, and returns CommitImportedData's result.
   ''' </summary>
   Private Function TranslateImportedData(ByRef strMessage As String) As Boolean

      ' reset counters
      lngRowsTranslated = 0
      lngRowsImported = 0
      lngBabiesTranslated = 0
      lngOtherPeopleTranslated = 0
      lngErrors = 0

      ' Instantiate hashtables
      mhtTransVarsForTable = New Hashtable

      mhtSouceRowNumbers = New Hashtable

      ' Load settings.
      LoadSettings()

      ' Proper input file should be loaded into globally generic dataset dsSource
      If cnnSource Is Nothing AndAlso dsSource Is Nothing Then
         strMessage = strMessage & " No data has been imported!"
         Return False
      End If

      If dsRules Is Nothing Then
         strMessage = strMessage & " Translation Rules not loaded!"
         Return False
      End If

      dsDestination = New HT4MergeDataSet(mstrConnectMergeDB, HT4MergeDataSet.State.Merge, mintDBTimeout)

      Dim lngTotalRowsToImport As Long = 0
      ' The total counts only dsSource tables; a connection import without dsSource reports 0.
      If Not (dsSource Is Nothing) Then
         Dim dtable As DataTable
         For Each dtable In dsSource.Tables
            lngTotalRowsToImport += dtable.Rows.Count
         Next
      End If

      RaiseEvent SourceDataLoaded(lngTotalRowsToImport)

      ' Only the first strategy row's starting_action is used, and it is processed with an empty
      ' Guid.
      If dsRules.Data_Translation_Strategy.Rows.Count > 0 Then 'the dsRules now shall be loaded only for needed strategy
         Try
            ' An exception from processing actions becomes strMessage and False, and no commit
            ' follows.
            Me.ProcessAction(CShort(dsRules.Data_Translation_Strategy.Rows(0).Item("starting_action")), Guid.Empty)
         Catch ex As Exception
            strMessage = ex.Message
            Return False
         End Try

         Return CommitImportedData(strMessage, True)
      Else
         strMessage = strMessage & " No Strategy Actions defined"
         Return False
      End If

   End Function

   ''' <summary>
   ''' Returns the same dataset as GetSourceDataSet; after a connection import ImportData has
   ''' already set it to Nothing.
   ''' </summary>
   Public ReadOnly Property LastSourceDataImport() As DataSet
      Get
         Return dsSource
      End Get
   End Property

   ''' <summary>
   ''' Reads two settings into a new table. Centralized_Database is requested with an empty facility
   ''' and Use_Current_Facility_For_Merges with the importing facility; keys are upper-cased, for
   ''' example "CENTRALIZED_DATABASE".
   ''' </summary>
   Private Sub LoadSettings()
      Dim Sts As New Settings(mstrConnect, "ht4_dt", 60)
      Dim gidFacilityToUse As Guid
      mhtSettingValues = New Hashtable
      Dim blnError As Boolean = False
      Dim arySettings() As String = New String() {"Centralized_Database", "Use_Current_Facility_For_Merges"}
      Dim aryIsFacility() As Boolean = New Boolean() {False, True}
      Dim i As Short

      Sts.LoadData()

      For i = 0 To arySettings.Length - 1
         If aryIsFacility(i) Then
            gidFacilityToUse = mgidFacility
         Else
            gidFacilityToUse = Guid.Empty
         End If

         mhtSettingValues.Add(arySettings(i).ToUpper, Sts.RequestSettingValue(arySettings(i), Guid.Empty, gidFacilityToUse, Guid.Empty, Guid.Empty, blnError))
      Next

      Sts = Nothing
   End Sub

   Public Function GetRulesDataSet() As TranslatorRulesDataSet
      Return dsRules
   End Function

   Public Function GetSourceDataSet() As DataSet
      Return dsSource
   End Function

   ''' <summary>
   ''' Must follow ImportData, because the filter reads mBatch's batch id. Each call refills the
   ''' dataset with the importing facility's rows of the current batch that have Imported status.
   ''' </summary>
   Public Function GetDestinationDataSet() As DataSet
      If dsDestination Is Nothing Then
         dsDestination = New HT4MergeDataSet(mstrConnectMergeDB, HT4MergeDataSet.State.Merge, mintDBTimeout)
      End If

      dsDestination.EnforceConstraints = False
      Dim filterValues As New Hashtable
      filterValues.Add("facility_id", mgidFacility)
      filterValues.Add("batch_id", mBatch.GetBatchID) 'this shall cut off old batches
      filterValues.Add("merge_status", Merger.MergeRowStatus.Imported)
      dsDestination.Fill(filterValues)

      Return dsDestination

   End Function

#End Region

End Class
