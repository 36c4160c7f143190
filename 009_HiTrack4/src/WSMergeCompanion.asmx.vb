Option Explicit On
Option Strict On

Imports HiTrack_4.BusinessLayer

Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.Web.Services

''' <summary>
''' Service of the Merge Companion: lists a facility's merge sources, takes a source's uploaded file
''' into the facility's upload folder (the folder the site's merge page uses, see WSImporter) and
''' imports and merges it. The password travels DES-encrypted with the key and IV the companion uses.
''' </summary>
<System.Web.Services.WebService(Namespace:="http://tempuri.org/")> _
Public Class WSMergeCompanion
    Inherits System.Web.Services.WebService

    ' UploadFile results, as the companion reads them.
    Private Const UPLOAD_FILE_WAITING As Integer = 0
    Private Const UPLOAD_BAD_LOGIN As Integer = 1
    Private Const UPLOAD_STORED As Integer = 2
    Private Const UPLOAD_ACCESS_DENIED As Integer = 3
    Private Const UPLOAD_NO_LOCATION As Integer = 4
    Private Const UPLOAD_SERVER_ERROR As Integer = 5

    ''' <summary>
    ''' Every Equipment, translator and merge object here gets this timeout, because the companion
    ''' does not send one.
    ''' </summary>
    Private Const DATABASE_TIMEOUT As Short = 60

    ''' <summary>
    ''' DES takes an eight-byte key and an eight-byte IV, so both arrays hold exactly eight bytes.
    ''' </summary>
    Private Shared ReadOnly PASSWORD_KEY As Byte() = {&H11, &H22, &H33, &H44, &H55, &H66, &H77, &H88}
    Private Shared ReadOnly PASSWORD_IV As Byte() = {&H21, &H32, &H43, &H54, &H65, &H76, &H87, &H98}

    ''' <summary>
    ''' DESCryptoServiceProvider defaults to CBC mode with PKCS7 padding. A wrong length or bad
    ''' padding throws CryptographicException. The bytes are read as ASCII, so any non-ASCII
    ''' character comes back as "?".
    ''' </summary>
    Friend Shared Function DecryptPassword(ByVal password As Byte()) As String
        Dim des As New DESCryptoServiceProvider()
        Dim decryptor As ICryptoTransform = des.CreateDecryptor(PASSWORD_KEY, PASSWORD_IV)
        Return System.Text.Encoding.ASCII.GetString(decryptor.TransformFinalBlock(password, 0, password.Length))
    End Function

    ''' <summary>Signs the user in and returns the facility the user may upload this source for, or Guid.Empty.</summary>
    Private Function CheckLogin(ByVal merge_source_id As Integer, ByVal user_name As String, ByVal password As Byte(), ByVal facility_name As String, ByRef user_id As Guid) As Guid
        Dim plain_password As String
        Try
            ' A password that does not decrypt counts as a failed login, with the same Guid.Empty
            ' result as a wrong password.
            plain_password = DecryptPassword(password)
        Catch ex As CryptographicException
            Return Guid.Empty
        End Try
        Dim connection_opened As Boolean
        Dim state As Login.LoginStates
        Dim message As String = ""
        Dim objLogin As New Login(WSImporter.ConnectionString())
        objLogin.Login(user_name, plain_password, user_id, connection_opened, state, message)
        ' Only Valid_Login passes; user_id was filled by Login through its ByRef argument.
        If state <> Login.LoginStates.Valid_Login Then Return Guid.Empty
        Dim equip As New Equipment(WSImporter.ConnectionString(), user_name, DATABASE_TIMEOUT)
        ' Equipment decides whether the user may upload this source for the named facility,
        ' returning the facility id or Guid.Empty.
        Return equip.ValidateFileUploadForFacility(merge_source_id, user_name, facility_name, WSImporter.ConnectionString())
    End Function

    ''' <summary>The name a source's file is kept under on the server: the import alias if the source has one.</summary>
    Private Function ServerFileName(ByVal equip As Equipment, ByVal merge_source_id As Integer, ByVal file_name As String) As String
        Dim import_alias As String = ""
        equip.GetImport_Alias(merge_source_id, import_alias)
        ' GetImport_Alias fills import_alias by reference. Without an alias, only the client's
        ' file name is kept: "C:\data\x.txt" becomes "x.txt".
        If import_alias <> "" Then Return import_alias
        Return Path.GetFileName(file_name)
    End Function

    ''' <summary>
    ''' Only a missing setting gives False; any other exception reaches the caller.
    ''' </summary>
    <WebMethod()> Public Function Validate() As Boolean
        Try
            WSImporter.CheckSettings()
        Catch ex As Exceptions.IllegalParameterException
            Return False
        End Try
        Return True
    End Function

    ''' <summary>The merge sources (table Equipment) the user has at the facility (a name or an id).</summary>
    <WebMethod()> Public Function MergeSourcesList(ByVal user_name As String, ByVal facility_name As String) As DataSet
        ' A missing setting throws here rather than returning an empty list.
        WSImporter.CheckSettings()
        Dim equip As New Equipment(WSImporter.ConnectionString(), user_name, DATABASE_TIMEOUT)
        equip.LoadData(user_name, facility_name)
        Return equip.MyDataSet()
    End Function

    <WebMethod()> Public Function UploadFile(ByVal merge_source_id As Integer, ByVal user_name As String, ByVal facility_name As String, ByVal password As Byte(), ByVal file_name As String, ByVal file_data As Byte()) As Integer
        Try
            WSImporter.CheckSettings()
        Catch ex As Exceptions.IllegalParameterException
            ' A missing setting is answered with 4 before any login is tried.
            Return UPLOAD_NO_LOCATION
        End Try
        Try
            Dim user_id As Guid
            Dim facility_id As Guid = CheckLogin(merge_source_id, user_name, password, facility_name, user_id)
            ' A failed decryption, login or facility check all answer 1.
            If facility_id = Guid.Empty Then Return UPLOAD_BAD_LOGIN
            Dim equip As New Equipment(WSImporter.ConnectionString(), facility_id, user_name, DATABASE_TIMEOUT)
            equip.LoadData(facility_id)
            Dim folder As String = WSImporter.ImportFolder(facility_id)
            Dim target As String = folder & ServerFileName(equip, merge_source_id, file_name)
            ' An existing file means an earlier upload is still waiting for ProcessFile, which
            ' moves it aside. The file is not overwritten; 0 is returned and file_data is dropped.
            If File.Exists(target) Then Return UPLOAD_FILE_WAITING
            ' CreateDirectory does nothing if the folder already exists.
            Directory.CreateDirectory(folder)
            File.WriteAllBytes(target, file_data)
            Return UPLOAD_STORED
        Catch ex As UnauthorizedAccessException
            Return UPLOAD_ACCESS_DENIED
        Catch ex As Exception
            Return UPLOAD_SERVER_ERROR
        End Try
    End Function

    ''' <summary>
    ''' Imports the source's uploaded file and merges the batch; returns the Merger.BatchStatus, with a
    ''' message in m. The file is taken from the facility's upload folder (the client sends path "").
    ''' </summary>
    <WebMethod()> Public Function ProcessFile(ByVal merge_source_id As Integer, ByVal user_name As String, ByVal password As Byte(), ByVal facility_name As String, ByVal path As String, <Out()> ByRef m As String) As Integer
        ' m is set first, so every return path hands back a string.
        m = ""
        Try
            WSImporter.CheckSettings()
            Dim user_id As Guid
            Dim facility_id As Guid = CheckLogin(merge_source_id, user_name, password, facility_name, user_id)
            If facility_id = Guid.Empty Then
                m = "Invalid user name, password or facility."
                Return Merger.BatchStatus.BadConnections
            End If
            Dim conn As String = WSImporter.ConnectionString()
            Dim merge_conn As String = Common.MergeConnectionStringFromMain(conn)
            Dim equip As New Equipment(conn, facility_id, user_name, DATABASE_TIMEOUT)
            equip.LoadData(facility_id)
            Dim file_name As String = ""
            equip.GetFileName(merge_source_id, file_name)
            ' The name is computed the way UploadFile computes it, so the uploaded file is found:
            ' the source's stored file name, replaced by its alias if it has one.
            file_name = ServerFileName(equip, merge_source_id, file_name)
            Dim folder As String = WSImporter.ImportFolder(facility_id)
            If Not File.Exists(folder & file_name) Then
                m = "File not found: " & file_name
                Return Merger.BatchStatus.NoRowsToMerge
            End If

            Dim protocols As DataSet = New Login(conn).GetFacilityProtocols(facility_id)
            If protocols.Tables(0).Rows.Count = 0 Then
                m = "The facility has no protocol."
                Return Merger.BatchStatus.BadConnections
            End If
            ' The facility's first protocol is the one used for the merge.
            Dim protocol_id As Guid = CType(protocols.Tables(0).Rows(0).Item("id"), Guid)
            Dim model As Short = CShort(equip.GetDataModel(merge_source_id))
            Dim merge_level As Short = CShort(equip.GetMergeLevel(merge_source_id))
            Dim log As String = WSImporter.LogFile(facility_id)

            Dim importer As New DataTranslator(conn, merge_conn, facility_id, log, facility_id)
            importer.SetSessionVariables(user_id, user_name, DATABASE_TIMEOUT)
            ' Rules are loaded for the source's data model with that model's current strategy; on
            ' failure m holds the reason.
            If Not importer.LoadTranslationRules(model, CShort(importer.GetCurrentStrategyForDataModel(model)), m) Then Return Merger.BatchStatus.ErrorOccured
            Dim batch_id As Guid
            ' The server file name also serves as the original file name of the batch.
            If Not WSImporter.ImportFile(importer, user_name, DATABASE_TIMEOUT, facility_id, file_name, merge_source_id, merge_level, m, batch_id, file_name) Then
                Return Merger.BatchStatus.ErrorOccured
            End If
            ' The imported file is put aside, so the source's next upload is taken.
            File.Move(folder & file_name, folder & file_name.Replace(".", "_") & "_" & Format(Now, "yyyy-MM-dd-HH-mm-ss") & ".old")
            ' The file was moved before this check, so it is set aside even when the import
            ' produced no batch. For example, births.txt becomes births_txt_ followed by the
            ' yyyy-MM-dd-HH-mm-ss stamp and ".old".
            If batch_id = Guid.Empty Then Return Merger.BatchStatus.NoRowsToMerge

            Dim objMerger As New Merger(conn, merge_conn, facility_id, protocol_id, log, merge_level, user_name)
            If Not objMerger.InitDBObjects(m) Then Return Merger.BatchStatus.ErrorOccured
            objMerger.SetFacility(facility_id, facility_id, protocol_id, True, user_name)
            objMerger.CurrentUser = user_id
            ' The batch merges at the source's merge level, and the resulting Merger.BatchStatus
            ' is returned as an Integer.
            Return objMerger.ExecuteBatchMerge(batch_id, False, True, CType(merge_level, Merger.MergeLevel), m)
        Catch ex As Exception
            ' Any failure answers ErrorOccured with the exception's message. Depending on where it
            ' failed, the uploaded file may already have been moved aside.
            m = ex.Message
            Return Merger.BatchStatus.ErrorOccured
        End Try
    End Function

End Class
