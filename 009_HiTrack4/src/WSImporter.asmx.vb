Option Explicit On
Option Strict On

Imports HiTrack_4.BusinessLayer
Imports HiTrack_4.BusinessLayer.Exceptions

Imports System.IO
Imports System.Web.Configuration
Imports System.Web.Services

''' <summary>
''' Import service of the site's merge pages (the WSImporter proxy of the web application). Init keeps a
''' DataTranslator for the merging facility in the Session; the other operations work on it. Uploaded
''' files wait in ImporterTempLocation/&lt;facility id&gt;/, the folder the merge page saves them in.
''' </summary>
<System.Web.Services.WebService(Namespace:="http://tempuri.org/")> _
Public Class WSImporter
    Inherits System.Web.Services.WebService

    ''' <summary>
    ''' A WebService object is created for each request, so this field starts as Nothing on every
    ''' call. Init fills it directly; the other operations fill it from the Session through Setup.
    ''' </summary>
    Private mImporter As DataTranslator

    ''' <summary>
    ''' Every operation but Validate and Init calls this first. It throws when a setting is missing
    ''' or when Init has not run in this session.
    ''' </summary>
    Private Sub Setup()
        CheckSettings()
        If mImporter Is Nothing Then
            If Session("HT4Importer") Is Nothing Then Throw New Exception("HT4Importer session variable is Nothing!")
            mImporter = DirectCast(Session("HT4Importer"), DataTranslator)
        End If
    End Sub

    ''' <summary>
    ''' This runs on every call and reports a missing setting as IllegalParameterException.
    ''' WSMergeCompanion.Validate catches that exception to answer False.
    ''' </summary>
    Friend Shared Sub CheckSettings()
        If WebConfigurationManager.AppSettings("WSConnectionString") Is Nothing Then Throw New IllegalParameterException("Missing web config setting: WSConnectionString")
        If WebConfigurationManager.AppSettings("MergeLogLocation") Is Nothing Then Throw New IllegalParameterException("Missing web config setting: MergeLogLocation")
        If WebConfigurationManager.AppSettings("ImporterTempLocation") Is Nothing Then Throw New IllegalParameterException("Missing web config setting: ImporterTempLocation")
    End Sub

    ''' <summary>
    ''' This same string is the main database connection. The merge database's connection is derived
    ''' from it with Common.MergeConnectionStringFromMain.
    ''' </summary>
    Friend Shared Function ConnectionString() As String
        Return WebConfigurationManager.AppSettings("WSConnectionString")
    End Function

    ''' <summary>The folder where a facility's uploaded merge files wait (ends with a separator).</summary>
    Friend Shared Function ImportFolder(ByVal facility_id As Guid) As String
        ' Path.Combine joins the setting and the id's text, then a separator is appended. Callers
        ' can therefore write folder & file_name directly.
        Return Path.Combine(WebConfigurationManager.AppSettings("ImporterTempLocation"), facility_id.ToString) & Path.DirectorySeparatorChar
    End Function

    ''' <summary>The facility's merge log, named as WSMerger names it, so import and merge share one log.</summary>
    Friend Shared Function LogFile(ByVal facility_id As Guid) As String
        ' Guid.ToString gives 36 characters, so Substring(31) keeps the last five, and the month
        ' is not zero-padded. A facility id ending in "abcde", in month 3 of year Y, logs to
        ' MLogabcde-3Y.log. MergeLogLocation is concatenated as is, so it needs its own trailing
        ' separator.
        Return WebConfigurationManager.AppSettings("MergeLogLocation") & "MLog" & facility_id.ToString.Substring(31) & "-" & Now.Month.ToString & Now.Year.ToString & ".log"
    End Function

    ''' <summary>
    ''' Imports a file of the facility's folder into the merge database. For a user-defined import the
    ''' folder gets the import's Schema.ini for the time of the import.
    ''' </summary>
    Friend Shared Function ImportFile(ByVal importer As DataTranslator, ByVal user_name As String, ByVal timeout As Short, ByVal facility_id As Guid, _
                                      ByVal file_name As String, ByVal data_source_id As Integer, ByVal merge_level As Short, _
                                      ByRef message As String, ByRef batch_id As Guid, ByVal original_file_name As String) As Boolean
        Dim folder As String = ImportFolder(facility_id)
        Dim equip As New Equipment(ConnectionString(), facility_id, user_name, timeout)
        ' The facility's equipment is loaded so the data source can be checked for a user-defined
        ' import.
        equip.LoadData(facility_id)
        Dim udi As UserDefinedImport = Nothing
        Dim skip_first_row As Boolean = False
        ' For a user-defined source, the folder is prepared for its equipment type, and that type
        ' decides whether the file's first row is a header to skip.
        If equip.IsEquipmentUserDefinedImport(data_source_id) Then
            Dim custom_type As Integer = equip.GetEquipmentType(data_source_id)
            udi = New UserDefinedImport(ConnectionString(), user_name, timeout, folder)
            udi.PrepareFolderForUserDefinedImport(custom_type)
            skip_first_row = udi.HeaderRowIncludedForImport(custom_type)
        End If
        ' The Try starts after the folder is prepared. Its Finally clears the import's files
        ' whether ImportData returns or throws.
        Try
            ' The message and the batch id are ByRef and flow back to the caller. Users are
            ' associated with None_Data_Syncd.
            Return importer.ImportData(folder, file_name, data_source_id, merge_level, message, batch_id, original_file_name, _
                                       Merger.System_User_Person_Association_Method.None_Data_Syncd, skip_first_row)
        Finally
            If udi IsNot Nothing Then udi.ClearFolderAfterUserDefinedImport()
        End Try
    End Function

    ''' <summary>
    ''' This only tells whether Init has run in this session. It does not check the settings.
    ''' </summary>
    <WebMethod(enableSession:=True)> Public Function Validate() As Boolean
        If Session Is Nothing Then Return False
        If Session("HT4Importer") Is Nothing Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Must run before any other operation in the session; a second call replaces the translator.
    ''' The facility, user name and timeout are kept separately because ImportData and
    ''' DumpHT4DataIntoHiTrackMergeDatabase read them back from the Session.
    ''' </summary>
    <WebMethod(enableSession:=True)> Public Sub Init(ByVal guidFacility As Guid, ByVal ht_user_id As Guid, ByVal ht_user_name As String, ByVal database_timeout As Short)
        CheckSettings()
        mImporter = New DataTranslator(ConnectionString(), Common.MergeConnectionStringFromMain(ConnectionString()), guidFacility, LogFile(guidFacility), guidFacility)
        mImporter.SetSessionVariables(ht_user_id, ht_user_name, database_timeout)
        Session("HT4Importer") = mImporter
        Session("HT4ImporterFacility") = guidFacility
        Session("HT4ImporterUserName") = ht_user_name
        Session("HT4ImporterTimeout") = database_timeout
    End Sub

    <WebMethod(enableSession:=True)> Public Sub SetCaputreImportErrorEvent(ByVal v As Boolean)
        Setup()
        ' Like the next two setters, this changes a flag on the translator Setup fetched. Without
        ' an Init it fails with Setup's exception.
        mImporter.CaputreImportErrorEvent = v
    End Sub

    <WebMethod(enableSession:=True)> Public Sub SetCaptureImportStartFinishEvents(ByVal v As Boolean)
        Setup()
        mImporter.CaptureImportStartFinishEvents = v
    End Sub

    <WebMethod(enableSession:=True)> Public Sub SetCaptureTranslationErrorEvent(ByVal v As Boolean)
        Setup()
        mImporter.CaptureTranslationErrorEvent = v
    End Sub

    <WebMethod(enableSession:=True)> Public Function ImportData(ByVal strSourceFileName As String, ByVal intDataSourceID As Short, ByVal intDataSourceMergeLevel As Short, ByRef strMessage As String, ByRef gidBatchID As Guid, ByVal strOriginalSourceFileName As String) As Boolean
        Setup()
        ' The user name, timeout and facility come from the Session values Init stored. The Short
        ' source id widens to ImportFile's Integer.
        Return ImportFile(mImporter, CStr(Session("HT4ImporterUserName")), CShort(Session("HT4ImporterTimeout")), CType(Session("HT4ImporterFacility"), Guid), _
                          strSourceFileName, intDataSourceID, intDataSourceMergeLevel, strMessage, gidBatchID, strOriginalSourceFileName)
    End Function

    <WebMethod(enableSession:=True)> Public Function LoadTranslationRules(ByVal intImportDataModel As Short, ByVal intStrategy As Short, ByRef strMessage As String) As Boolean
        Setup()
        ' Loads the translation rules for the data model and strategy; a failure comes back as
        ' False with the reason in strMessage.
        Return mImporter.LoadTranslationRules(intImportDataModel, intStrategy, strMessage)
    End Function

    <WebMethod(enableSession:=True)> Public Function GetSpecificStrategyForDataModel(ByVal intDataModel As Integer, ByVal intPrecedence As Integer) As Integer
        Setup()
        Return mImporter.GetSpecificStrategyForDataModel(intDataModel, intPrecedence)
    End Function

    <WebMethod(enableSession:=True)> Public Function GetCurrentStrategyForDataModel(ByVal intDataModel As Integer) As Integer
        Setup()
        Return mImporter.GetCurrentStrategyForDataModel(intDataModel)
    End Function

    <WebMethod(enableSession:=True)> Public Function ErrorsEncountered() As Long
        Setup()
        ' This and the following counters are read straight from the session's translator.
        Return mImporter.ErrorsEncountered()
    End Function

    <WebMethod(enableSession:=True)> Public Function OtherPeopleTranslated() As Long
        Setup()
        Return mImporter.OtherPeopleTranslated()
    End Function

    <WebMethod(enableSession:=True)> Public Function BabiesTranslated() As Long
        Setup()
        Return mImporter.BabiesTranslated()
    End Function

    <WebMethod(enableSession:=True)> Public Function RowsTranslated() As Long
        Setup()
        Return mImporter.RowsTranslated()
    End Function

    <WebMethod(enableSession:=True)> Public Function RowsImported() As Long
        Setup()
        Return mImporter.RowsImported()
    End Function

    <WebMethod(enableSession:=True)> Public Sub ClearMergeLog()
        Setup()
        ' Clears the translator's merge log.
        mImporter.ClearMergeLog()
    End Sub

    ''' <summary>Unpacks an HT3.5 transfer file of the facility's folder into htxfer.mdb beside it.</summary>
    <WebMethod(enableSession:=True)> Public Function DecryptHT35TransferFile(ByVal filename As String, ByVal gidFacility As Guid, ByRef strMessage As String) As Boolean
        ' Setup runs although the translator is not used, so this call also needs a prior Init.
        ' The folder comes from gidFacility as passed, not from the Session.
        Setup()
        Dim folder As String = ImportFolder(gidFacility)
        Dim crypto As New HTCrypto(ConnectionString(), folder)
        ' The file is read from the facility's folder, and CreateTempFolder supplies a working
        ' folder made under it.
        Return crypto.DecryptHT35TransferFile(folder & filename, folder, crypto.CreateTempFolder(folder), strMessage)
    End Function

    ''' <summary>Loads an HT4 XML or ETF4 transfer file of the merging facility's folder into a new batch; returns the batch id.</summary>
    <WebMethod(enableSession:=True)> Public Function DumpHT4DataIntoHiTrackMergeDatabase(ByVal filename As String, ByVal merge_source As Integer, ByVal merge_level As Short, ByVal preview_only As Boolean, ByVal facility_group_merging As Boolean, ByVal current_user_id As Guid, ByRef facility_for_file As Guid, ByVal facility_protocol_id As Guid) As Guid
        Setup()
        ' The folder comes from the facility Init stored, not from a parameter.
        Dim folder As String = ImportFolder(CType(Session("HT4ImporterFacility"), Guid))
        ' The application's root path and the upload folder go to the translator.
        ' facility_for_file is ByRef and returns the facility the file belongs to.
        Return mImporter.ImportHT4Data(folder & filename, merge_source, merge_level, preview_only, facility_group_merging, current_user_id, _
                                       System.Web.HttpRuntime.AppDomainAppPath, folder, facility_for_file, Nothing, facility_protocol_id)
    End Function

End Class
