Imports RTFGenerator
Imports System.data.SqlClient
Imports System.IO
Partial Public Class DataTranslator

    ''' <summary>
    ''' Builds a dBASE ODBC connection whose Dbq is the folder and treats the file name as the table
    ''' to select from, so the caller passes the two parts separately. On success dsSource is
    ''' replaced by a new DataSet holding one table named "Ltextimport" and lngRowsImported gets its
    ''' row count. On any failure the error is logged and False is returned; strMessage is never set
    ''' here.
    ''' </summary>
    Private Function LoadDataFromDBF(ByRef strMessage As String, ByVal strSourcePath As String, ByVal strSourceFileName As String) As Boolean
        Dim strConnect As String = "Driver={Microsoft dBASE Driver (*.dbf)};DriverID=277;Dbq=" & strSourcePath
        Dim cmdSelect As Odbc.OdbcCommand
        Dim cnData As New Odbc.OdbcConnection
        Dim adData As New Odbc.OdbcDataAdapter
        Try
            cnData.ConnectionString = strConnect
            cnData.Open()
            cmdSelect = New Odbc.OdbcCommand("Select * From " & strSourceFileName, cnData)
            dsSource = New DataSet
            adData.SelectCommand = cmdSelect
            adData.Fill(dsSource, "Ltextimport")
            lngRowsImported = dsSource.Tables(0).Rows.Count
            cnData.Close()
            cnData = Nothing

        Catch ex As Exception
            If cnData IsNot Nothing Then cnData.Close()
            Me.LogTranslationError("Could not load data from dbf file: " & ex.Message)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Counts the error, then reports it in up to three places: the log file when mstrLogFilePath
    ''' is set, the Error_Log table when cmdErrorMessage exists, and the TranslationError event when
    ''' mblnCaptureTranslationError is on.
    ''' </summary>
    Friend Sub LogTranslationError(ByVal strMessage As String)
        lngErrors += 1
        If mstrLogFilePath <> "" Then
            Try
                ' The log file is opened lazily on first use; if opening fails the error cannot be
                ' recorded, so this throws a HiTrackException carrying the original message.
                If mfileLog Is Nothing Then
                    OpenLogFile()
                End If
            Catch ex As Exception
                Throw New Exceptions.HiTrackException("Cannot write log for:" + strMessage + " ex=" + ex.Message)
            End Try

            Try

                ' The column header is written only for the first entry, which is the first error
                ' when no warning has been logged yet.
                If lngErrors = 1 And lngWarnings = 0 Then
                    mfileLog.WriteLine("Time" + vbTab + "Message" + vbCr)
                End If
                mfileLog.WriteLine(DateAndTime.Now.ToString + vbTab + strMessage + vbCr)
            Catch ex1 As ObjectDisposedException
                mfileLog = Nothing
                OpenLogFile()
                If lngErrors = 1 Then
                    mfileLog.WriteLine("Time" + vbTab + "Message" + vbCr)
                End If
                mfileLog.WriteLine(DateAndTime.Now.ToString + vbTab + strMessage + vbCr)
            Catch ex As Exception
            End Try

        End If
        If (Not cmdErrorMessage Is Nothing) Then

            ' Rows written outside a batch get Guid.Empty as their batch id; the view id is always
            ' 0 and the fixed text "Translation Error" goes in the message column, with the real
            ' text in the details.
            Dim BatchGuid As Guid
            If (Not (Me.mBatch Is Nothing)) Then
                BatchGuid = Me.mBatch.GetBatchID()
            Else
                BatchGuid = Guid.Empty
            End If

            Me.WriteErrorMessagetoDB(BatchGuid, Me.mgidFacility, 0, "Translation Error", strMessage)
        End If
        If Me.mblnCaptureTranslationError Then
            ' mblnAbortTranslation is passed along with the message so a handler of
            ' TranslationError can see the abort flag.
            RaiseEvent TranslationError(strMessage, mblnAbortTranslation)
        End If
    End Sub
    '*********************************************************
    'Name: WriteErrorMessagetoDB
    'Purpose: write error message to log_error table in HT4Merge DB
    'Date: 2/16/14
    '*********************************************************
    Private Sub WriteErrorMessagetoDB(ByVal gidBatch As System.Guid, ByVal gidFacility As System.Guid, ByVal intViewID As Short, ByVal strMessage As String, ByVal strDetails As String)
        ' cmdErrorMessage is reused for every call: its connection is opened on demand here and
        ' closed again at the end, on success and on failure alike.
        If cmdErrorMessage.Connection.State = ConnectionState.Closed Then
            cmdErrorMessage.Connection.Open()
        End If

        ' Truncation keeps 996 characters plus "???", so a 1500-character message is stored as 999
        ' characters. CR-LF is replaced before a lone CR, so each line break becomes a single
        ' space rather than two.
        If strMessage.Length > 1000 Then
            strMessage = strMessage.Substring(0, 996) + "???"
        End If
        strMessage = strMessage.Replace(vbCrLf, " ")
        strMessage = strMessage.Replace(vbCr, " ")
        strMessage = strMessage.Replace(vbTab, "-")

        ' Details use the same scheme with a larger limit: text over 3000 characters becomes 2996
        ' characters plus "???", 2999 in all.
        If strDetails.Length > 3000 Then
            strDetails = strDetails.Substring(0, 2996) + "???"
        End If
        strDetails = strDetails.Replace(vbCrLf, " ")
        strDetails = strDetails.Replace(vbCr, " ")
        strDetails = strDetails.Replace(vbTab, "-")

        cmdErrorMessage.CommandText = "INSERT INTO [HT4Merge].[dbo].[Error_Log]([view_id], [error_msg],[error_details], " & _
                "[facility_id], [batch_id])  VALUES(@view_id, @error_msg, @error_details, @facility_id, @batch_id)"
        ' Parameters must be cleared because the same command object keeps the previous call's
        ' parameters.
        cmdErrorMessage.Parameters.Clear()
        cmdErrorMessage.Parameters.AddWithValue("@view_id", intViewID)
        cmdErrorMessage.Parameters.AddWithValue("@error_msg", strMessage)
        cmdErrorMessage.Parameters.AddWithValue("@error_details", strDetails)
        ' Both GUIDs are sent as their string form, not as uniqueidentifier values.
        cmdErrorMessage.Parameters.AddWithValue("@facility_id", gidFacility.ToString)
        cmdErrorMessage.Parameters.AddWithValue("@batch_id", gidBatch.ToString)
        Try
            cmdErrorMessage.ExecuteNonQuery()
        Catch ex As Exception
            If cmdErrorMessage.Connection IsNot Nothing AndAlso ConnectionState.Open = cmdErrorMessage.Connection.State Then
                cmdErrorMessage.Connection.Close()
            End If
            If Me.mblnCaptureTranslationError Then
                RaiseEvent TranslationError("Could not write to Error Log DB: " + ex.Message + " Message:" + strMessage, mblnAbortTranslation)
            End If
        End Try

        If cmdErrorMessage.Connection IsNot Nothing AndAlso ConnectionState.Open = cmdErrorMessage.Connection.State Then
            cmdErrorMessage.Connection.Close()
        End If
    End Sub
    ''' <summary>
    ''' Warnings are counted and written only to the log file: they never reach the database or the
    ''' TranslationError event, and every failure here is swallowed.
    ''' </summary>
    Friend Sub LogTranslationWarning(ByVal strMessage As String)
        lngWarnings += 1
        If mstrLogFilePath <> "" Then
            Try
                If mfileLog Is Nothing Then OpenLogFile()
                If lngErrors = 0 Or lngWarnings = 1 Then
                    mfileLog.WriteLine("Time" + vbTab + "Message" + vbCr)
                End If
                ' Line breaks become "|" so that each warning stays on one tab-separated line of
                ' the log.
                strMessage = strMessage.Replace(vbCrLf, "|")
                strMessage = strMessage.Replace(vbCr, "|")
                strMessage = strMessage.Replace(vbTab, "-")
                mfileLog.WriteLine(DateAndTime.Now.ToString + vbTab + strMessage + vbCr)
            Catch ex As Exception
                'Do Nothing
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Sets the row's merge_status column; an exception, such as a row without that column, is
    ''' swallowed and the row is left unchanged.
    ''' </summary>
    Private Sub SetMergeStatus(ByRef dr As DataRow, ByVal i As Merger.MergeRowStatus)
        Try
            dr("merge_status") = i
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' mhtLastKeyForTable maps a table name to the key set of the last row recorded for it;
    ''' removing the entry makes GetLastPrimaryKeys fall back to its empty default.
    ''' </summary>
    Private Sub ClearLastPrimaryKeys(ByVal strTableName As String)
        If mhtLastKeyForTable.Contains(strTableName) Then mhtLastKeyForTable.Remove(strTableName)
    End Sub
    ''' <summary>
    ''' Captures the key columns and values of dr and stores them under the table name, replacing
    ''' any earlier entry.
    ''' </summary>
    Private Sub SetLastPrimaryKeys(ByVal strTableName As String, ByRef dr As DataRow)
        Dim pk As New Common.HTKeySet
        pk.GetKeysAndValuesFromRow(dr)
        If Not mhtLastKeyForTable.Contains(strTableName) Then
            mhtLastKeyForTable.Add(strTableName, pk)
        Else
            mhtLastKeyForTable(strTableName) = pk
        End If

    End Sub
    ''' <summary>
    ''' When no key was recorded for the table, a one-column "id" key set holding Guid.Empty is
    ''' returned instead of Nothing, so callers always get a usable key.
    ''' </summary>
    Private Function GetLastPrimaryKeys(ByVal strTablename As String) As Common.HTKeySet
        Dim pk As Common.HTKeySet
        If Not mhtLastKeyForTable.Contains(strTablename) Then
            pk = New Common.HTKeySet("id")
            pk(0) = Guid.Empty
            Return pk
        End If
        Return mhtLastKeyForTable.Item(strTablename)
    End Function
    ''' <summary>
    ''' Finds the last recorded row again in dt by turning its key set into a Select filter. Exactly
    ''' one match is needed: none or several matches, or a bad filter, log an error and give
    ''' Nothing.
    ''' </summary>
    Private Function GetLastRow(ByVal strTableName As String, ByRef dt As DataTable) As DataRow
        Dim pk As Common.HTKeySet = Me.GetLastPrimaryKeys(strTableName)
        If pk Is Nothing Then
            Return Nothing
        End If
        Dim strQuery As String = pk.GetQueryString(True)
        Dim drArray As DataRow()
        Try
            drArray = dt.Select(strQuery)
            If drArray.Length <> 1 Then
                Me.LogTranslationError("Could not retrieve 'last row' information!, some data will be incomplete!: " + strQuery)
                Return Nothing
            Else
                Return drArray(0)
            End If
        Catch ex As Exception
            Me.LogTranslationError("Could not retrieve 'last row' information!, some data will be incomplete!: " + strQuery + Environment.NewLine + ex.Message)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' mhtSouceRowNumbers keeps a running source row number per table name; this overwrites it or
    ''' creates it.
    ''' </summary>
    Private Sub SetSourceRowNumber(ByVal strTableName As String, ByVal lngRowNumber As Long)
        If mhtSouceRowNumbers.Contains(strTableName) Then
            mhtSouceRowNumbers(strTableName) = lngRowNumber
        Else
            mhtSouceRowNumbers.Add(strTableName, lngRowNumber)
        End If
    End Sub
    Private Sub IncrementSourceRowNumber(ByVal strTableName As String, ByVal lngAmount As Long)
        If mhtSouceRowNumbers.Contains(strTableName) Then
            mhtSouceRowNumbers(strTableName) += lngAmount
        Else
            mhtSouceRowNumbers.Add(strTableName, 1)
        End If
    End Sub
    ''' <summary>
    ''' Reading a table with no counter creates its entry at 0, so a later IncrementSourceRowNumber
    ''' finds an existing entry.
    ''' </summary>
    Private Function GetSourceRowNumber(ByVal strTableName As String) As Long
        If mhtSouceRowNumbers.Contains(strTableName) Then
            Return mhtSouceRowNumbers(strTableName)
        Else
            mhtSouceRowNumbers.Add(strTableName, 0)
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Variables are held in a hashtable of per-table hashtables keyed by upper-cased, trimmed
    ''' names, with a blank table name meaning "ImportGlobals".
    ''' </summary>
    Private Function GetTranslationVariable(ByVal strTableName As String, ByVal strVariableName As String) As Object
        strTableName = strTableName.ToUpper.Trim
        strVariableName = strVariableName.ToUpper.Trim
        If strTableName = "" Then strTableName = "ImportGlobals"
        ' An unknown table returns DBNull straight away; the fallback to mhtSettingValues is tried
        ' only when the table exists but lacks the variable.
        If Not mhtTransVarsForTable.Contains(strTableName) Then
            Return DBNull.Value
        End If
        If CType(mhtTransVarsForTable.Item(strTableName), Hashtable).Contains(strVariableName) Then
            Return CType(mhtTransVarsForTable.Item(strTableName), Hashtable).Item(strVariableName)
        End If
        If mhtSettingValues.Contains(strVariableName) Then
            Return mhtSettingValues(strVariableName)
        End If
        Return DBNull.Value
    End Function
    ''' <summary>
    ''' Restores the variables saved by the last ClearTranslationVariables and returns the first key
    ''' value of the table's last recorded row, which is Guid.Empty when no row was recorded.
    ''' </summary>
    Private Function GoBackToPreviousTranslationVariables(ByVal dest_tablename As String) As Guid
        If Not mhtLastTransVarsForTable Is Nothing Then
            mhtTransVarsForTable = Nothing
            ' Hashtable.Clone copies only the outer table, so the restored per-table hashtables
            ' are the same objects as those in the snapshot until the next
            ' ClearTranslationVariables.
            mhtTransVarsForTable = mhtLastTransVarsForTable.Clone
        Else
            LogTranslationWarning("Could not return to last trans vars.")
        End If
        Dim pk As Common.HTKeySet = Me.GetLastPrimaryKeys(dest_tablename)
        If Not pk Is Nothing Then
            Return pk(0)
        Else
            Return Guid.Empty
        End If

    End Function
    Private Sub SetTranslationVariable(ByVal strTableName As String, ByVal strVariableName As String, ByVal objValue As Object)
        strTableName = strTableName.ToUpper.Trim
        strVariableName = strVariableName.ToUpper
        If strTableName = "" Then strTableName = "ImportGlobals"
        ' The first variable set for a table creates that table's inner hashtable.
        If Not mhtTransVarsForTable.Contains(strTableName) Then
            Dim ht As New Hashtable
            ht.Add(strVariableName, objValue)
            mhtTransVarsForTable.Add(strTableName, ht)
            Return
        End If
        If CType(mhtTransVarsForTable.Item(strTableName), Hashtable).Contains(strVariableName) Then
            CType(mhtTransVarsForTable.Item(strTableName), Hashtable).Item(strVariableName) = objValue
        Else
            CType(mhtTransVarsForTable.Item(strTableName), Hashtable).Add(strVariableName, objValue)
        End If
    End Sub
    ''' <summary>
    ''' Saves a snapshot before clearing, so GoBackToPreviousTranslationVariables can undo it. The
    ''' inner hashtables are cloned too, which keeps the snapshot intact when Clear empties the live
    ''' ones below.
    ''' </summary>
    Private Sub ClearTranslationVariables(Optional ByVal strTableName As String = "")
        mhtLastTransVarsForTable = CType(mhtTransVarsForTable.Clone, Hashtable)
        For Each de As DictionaryEntry In mhtTransVarsForTable
            mhtLastTransVarsForTable(de.Key) = CType(de.Value, Hashtable).Clone
        Next
        ' With a table name only that table's variables are emptied and its entry is kept; with
        ' none, every table is removed.
        If strTableName <> "" Then
            strTableName = strTableName.ToUpper
            If Not mhtTransVarsForTable.Item(strTableName) Is Nothing Then
                CType(mhtTransVarsForTable.Item(strTableName), Hashtable).Clear()
            End If
        Else
            mhtTransVarsForTable.Clear()
        End If

    End Sub
    Public Function GetCurrentStrategyForDataModel(ByVal intDataModel As Integer) As Integer
        Return GetStrategyForDataModel(intDataModel, 0)
    End Function
    Public Function GetSpecificStrategyForDataModel(ByVal intDataModel As Integer, ByVal intPrecedence As Integer) As Integer
        Return GetStrategyForDataModel(intDataModel, intPrecedence)
    End Function
    ''' <summary>
    ''' The rules dataset is created on first use from both connection strings and then reused for
    ''' every later lookup. Precedence 0 is what GetCurrentStrategyForDataModel asks for.
    ''' </summary>
    Private Function GetStrategyForDataModel(ByVal intDataModel As Integer, Optional ByVal intPrecedence As Integer = 0) As Integer
        If dsRules Is Nothing Then
            dsRules = New TranslatorRulesDataSet(Me.mstrConnect, Me.mstrConnectMergeDB)
        End If
        Return dsRules.GetStrategyForDataModel(intDataModel, intPrecedence)
    End Function
    ''' <summary>
    ''' Merges a newly proposed status into the current one, letting the more serious status win.
    ''' WaitingForManualResolution always replaces the current one. Matched cannot hide an error, a
    ''' manual wait or unknown codes, so current UnknownCodes plus new Matched gives UnknownCodes.
    ''' UnknownCodes cannot hide an error or a manual wait. A new MergerErrorOccurred keeps a
    ''' current error or UnknownCodes but replaces anything else, a manual wait included. All other
    ''' cases take the new value.
    ''' </summary>
    Private Function CheckCurrentRowMergeStatus(ByRef msCurrent As Merger.MergeRowStatus, ByRef msMaybeNew As Merger.MergeRowStatus) As Merger.MergeRowStatus
        Select Case msMaybeNew
            Case Merger.MergeRowStatus.WaitingForManualResolution
                Return msMaybeNew
            Case Merger.MergeRowStatus.Matched
                Select Case msCurrent
                    Case Merger.MergeRowStatus.MergerErrorOccurred, Merger.MergeRowStatus.WaitingForManualResolution, Merger.MergeRowStatus.UnknownCodes
                        Return msCurrent
                End Select
            Case Merger.MergeRowStatus.UnknownCodes
                Select Case msCurrent
                    Case Merger.MergeRowStatus.MergerErrorOccurred, Merger.MergeRowStatus.WaitingForManualResolution
                        Return msCurrent
                End Select
            Case Merger.MergeRowStatus.MergerErrorOccurred
                If msCurrent = Merger.MergeRowStatus.MergerErrorOccurred Or msCurrent = Merger.MergeRowStatus.UnknownCodes Then
                    Return msCurrent
                Else
                    Return msMaybeNew
                End If
        End Select
        Return msMaybeNew
    End Function
    Public Function RowsImported() As Long
        Return lngRowsImported
    End Function
    Public Function RowsTranslated() As Long
        Return lngRowsTranslated
    End Function
    Public Function BabiesTranslated() As Long
        Return lngBabiesTranslated
    End Function
    Public Function OtherPeopleTranslated() As Long
        Return lngOtherPeopleTranslated
    End Function
    Public Function ErrorsEncountered() As Long
        Return lngErrors
    End Function
    ''' <summary>
    ''' The log file is closed before it is deleted so the file is not held open; a failed delete,
    ''' such as a missing file, is ignored.
    ''' </summary>
    Public Sub ClearMergeLog()
        CloseLogFile()
        Try
            System.IO.File.Delete(mstrLogFilePath)
        Catch ex As Exception

        End Try

    End Sub
    Public ReadOnly Property ConnectString() As String
        Get
            Return mstrConnect
        End Get
    End Property
    ''' <summary>
    ''' Renames by copy and delete: for a file "in.dbf" in some folder, the copy is that folder plus
    ''' "in_dbf_", a 12-hour timestamp (hh) and ".old". Every dot in the file name becomes an
    ''' underscore.
    ''' </summary>
    Public Sub RenameSourceFileAsOld(ByVal strSourceFilePathName As String, Optional ByVal SetAttributes As Boolean = False)
        'check file
        Dim lngLastSlash As Integer = strSourceFilePathName.LastIndexOf(IO.Path.DirectorySeparatorChar)
        Dim strSourcePath As String = strSourceFilePathName.Substring(0, lngLastSlash)
        Dim newFilePathName As String = strSourcePath + strSourceFilePathName.Substring(lngLastSlash).Replace(".", "_") + "_" + Format(System.DateTime.Now, "yyyy-MM-dd-hh-mm-ss") + ".old"
        System.IO.File.Copy(strSourceFilePathName, newFilePathName)
        ' The source is deleted only after the copy is seen on disk, so a failed copy leaves the
        ' original file in place.
        If System.IO.File.Exists(newFilePathName) Then
            System.IO.File.Delete(strSourceFilePathName)
        End If
    End Sub
    ''' <summary>
    ''' The empty connection-string check is outside the Try, so it throws to the caller instead of
    ''' being logged. The stored procedure gets up to 200 seconds.
    ''' </summary>
    Private Function MarkInvalidDatesInBatch(ByVal gidBatchID As Guid) As Long
        If mstrConnectMergeDB = "" Then
            Throw New Exceptions.IllegalParameterException("Connection String not Init for Merge DB")
        End If
        Dim lngRows As Long = 0

        Dim cnMerge As SqlClient.SqlConnection = Nothing
        Try
            cnMerge = New SqlClient.SqlConnection(mstrConnectMergeDB)
            Dim cmdUpdateDates As New SqlClient.SqlCommand("procMarkInvalidDates", cnMerge)
            cmdUpdateDates.Parameters.Add(New SqlParameter("@batch_id", gidBatchID))
            cmdUpdateDates.CommandType = CommandType.StoredProcedure
            cmdUpdateDates.CommandTimeout = 200
            cnMerge.Open()
            ' The count returned by ExecuteNonQuery becomes the result; -1 is also returned when
            ' the call fails.
            lngRows = cmdUpdateDates.ExecuteNonQuery
            cnMerge.Close()
            Return lngRows

        Catch ex As Exception
            If cnMerge IsNot Nothing Then cnMerge.Close()
            Me.LogTranslationError("Could not mark bad dates:" + ex.Message)
            Return -1

        End Try

    End Function
    ''' <summary>
    ''' Stamps the merge source id on the batch's test rows. Rows that already have one are left
    ''' alone, so running it again changes nothing already set.
    ''' </summary>
    Private Function MarkMergeSourceID(ByVal gidBatchID As Guid, ByVal merge_source_id As Integer) As Long
        If mstrConnectMergeDB = "" Then
            Throw New Exceptions.IllegalParameterException("Connection String not Init for Merge DB")
        End If
        Dim lngRows As Long = 0

        Dim cnMerge As SqlClient.SqlConnection = Nothing
        Try
            cnMerge = New SqlClient.SqlConnection(mstrConnectMergeDB)
            Dim cmdUpdateMergeSourceID As New SqlClient.SqlCommand("update test set merge_source_id = " + merge_source_id.ToString + " where test.batch_id = '" & gidBatchID.ToString & "' and merge_source_id is null ", cnMerge)
            cmdUpdateMergeSourceID.CommandType = CommandType.Text
            cmdUpdateMergeSourceID.CommandTimeout = 200
            cnMerge.Open()
            lngRows = cmdUpdateMergeSourceID.ExecuteNonQuery
            cnMerge.Close()
            Return lngRows

        Catch ex As Exception
            If cnMerge IsNot Nothing Then cnMerge.Close()
            Me.LogTranslationError("Could not fill in merge source id:" + ex.Message)
            Return -1

        End Try

    End Function
    ''' <summary>
    ''' Loads alt_id and system_use_type for the current batch's party and person rows into a new
    ''' DsSystemUsePeople, newest change first. mBatch must be set, and a failure to open the
    ''' connection is not caught here.
    ''' </summary>
    Private Sub FillSystemUseTypeDataSet()
        Me.DsSystemUsePeople = New DataSet
        Dim cnMerge As New SqlConnection(mstrConnectMergeDB)
        Dim adSystemUse As New SqlDataAdapter
        Dim cmdSelectSystemUsePeople As New SqlCommand
        cmdSelectSystemUsePeople.CommandType = CommandType.Text
        cmdSelectSystemUsePeople.CommandText = "select id,alt_id,system_use_type, change_datetime from party where alt_id is not null and party.batch_id = '" & mBatch.GetBatchID.ToString & "' "
        ' UNION also drops rows that are exact duplicates across the two tables.
        cmdSelectSystemUsePeople.CommandText += " union select id,alt_id,system_use_type, change_datetime from person where alt_id is not null and person.batch_id = '" & mBatch.GetBatchID.ToString & "' order by change_datetime desc "
        cnMerge.ConnectionString = mstrConnectMergeDB
        cnMerge.Open()
        cmdSelectSystemUsePeople.Connection = cnMerge
        adSystemUse.SelectCommand = cmdSelectSystemUsePeople
        Try
            adSystemUse.Fill(Me.DsSystemUsePeople)
            cmdSelectSystemUsePeople = Nothing
            cnMerge.Close()
            cnMerge = Nothing
        Catch ex As Exception
            cnMerge.Close()
            Me.LogTranslationError("Could not load system use people:" + ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Splits one ALGODAT name field and returns the piece chosen by WhichPiece: 1 birthdate, 2
    ''' last name, 3 first name, 4 gender, 5 record flag. A field that starts with two digits is
    ''' read as "birthdate last first"; any other field as "last first" with no birthdate.
    ''' </summary>
    Private Function ParseAlgoDatName(ByVal Name As String, ByVal WhichPiece As Short, ByRef msStatusChange As Merger.MergeRowStatus) As String
        Dim FirstSpace, SecondSpace As Short
        Dim FifthSpace As Short
        Dim strBirthdate As String
        Dim strLastName As String = " "
        Dim strFirstName As String
        Dim strGender As String = " "
        Dim strRecordNo As String
        Dim lngRec As Long

        ' For "01/02/2020 SMITH JOHN": FirstSpace is 11 and SecondSpace is 17, giving birthdate
        ' "01/02/2020", last name "SMITH" and first name "JOHN".
        If IsNumeric(Mid$(Name, 1, 2)) Then
            FirstSpace = InStr(1, Name.Trim(), " ", CompareMethod.Text)
            SecondSpace = IIf(InStr(FirstSpace + 1, Name.Trim(), " ", CompareMethod.Text) > 0, InStr(FirstSpace + 1, Name.Trim(), " ", CompareMethod.Text), 1)
            FifthSpace = IIf(InStr(SecondSpace + 1, Name.Trim(), " ", CompareMethod.Text) > 0, InStr(SecondSpace + 1, Name.Trim(), " ", CompareMethod.Text), 1)
            strBirthdate = Mid$(Name.Trim(), 1, FirstSpace - 1).ToUpper().Trim()
            If SecondSpace > FirstSpace - 1 Then
                strLastName = Mid$(Name.ToString().Trim(), FirstSpace + 1, SecondSpace - FirstSpace - 1).ToUpper().Trim()
            Else
                strLastName = Name.ToString().Trim()
            End If
            strFirstName = Mid$(Name.Trim(), SecondSpace).ToUpper().Trim()
            ' A last name under four characters is read as a code: "B1" gives gender M and "G2"
            ' gives F. The check runs before the digit is stripped below.
            If Len(Trim$(strLastName)) < 4 Then
                If InStr(1, UCase$(strLastName), "B", CompareMethod.Text) > 0 Then
                    strGender = "M"
                End If
                If InStr(1, UCase$(strLastName), "G", CompareMethod.Text) > 0 Then
                    strGender = "F"
                End If
            End If
        Else
            ' For "SMITH JOHN": FirstSpace is 6, so last name "SMITH" and first name "JOHN", and
            ' the birthdate stays blank.
            FirstSpace = InStr(1, Name.Trim(), " ", CompareMethod.Text)
            SecondSpace = IIf(InStr(FirstSpace + 1, Name.Trim(), " ", CompareMethod.Text) > 0, InStr(FirstSpace + 1, Name.Trim(), " ", CompareMethod.Text), 1)
            FifthSpace = IIf(InStr(SecondSpace + 1, Name.Trim(), " ", CompareMethod.Text) > 0, InStr(SecondSpace + 1, Name.Trim(), " ", CompareMethod.Text), 1)
            strLastName = Mid$(Name.Trim(), 1, FirstSpace).ToUpper().Trim()
            strFirstName = Trim(UCase(Mid$(Name.ToString().Trim(), FirstSpace + 1)))
            strBirthdate = ""
        End If
        ' A digit in the last name sets the record flag and cuts the name at that digit: "G2"
        ' gives "O" and "G", "B1" gives "I" and "B". With no digit the flag is "I".
        If InStr(1, UCase$(strLastName), "2", CompareMethod.Text) > 0 Then
            strRecordNo = "O"
            strLastName = UCase$(Mid$(strLastName, 1, InStr(1, strLastName, "2", CompareMethod.Text) - 1))
        ElseIf InStr(1, UCase$(strLastName), "1", CompareMethod.Text) > 0 Then
            strRecordNo = "I"
            strLastName = UCase$(Mid$(strLastName, 1, InStr(1, strLastName, "1", CompareMethod.Text) - 1))
        Else
            strRecordNo = "I"
            strLastName = UCase$(Trim$(strLastName))
        End If
        'Name is not in first column:  procTrimAlgoTables will move
        If (Len(strFirstName & "") = 0 And (Len(strLastName & "") = 0)) Then
            If InStr(1, strLastName, "______", CompareMethod.Text) = 0 Then
                strFirstName = strLastName
                strLastName = Space$(25)
            End If
        End If
        'Long, unbroken square (expanded to fit line)
        If (InStr(1, strFirstName, "______", CompareMethod.Text) > 0 Or Len(strFirstName) = 0) Then
            lngRec = GetSourceRowNumber("ALGODAT")
            strFirstName = "Record No. 1" & lngRec.ToString
        End If
        If InStr(1, strLastName, "______", CompareMethod.Text) > 0 Then
            strLastName = Space(10)

        End If
        Select Case WhichPiece
            Case 1
                ' A blank or unparsable birthdate becomes 01/01/1900; the error is logged and
                ' msStatusChange is set so the row waits for manual resolution.
                If strBirthdate = "" Then
                    strBirthdate = "01/01/1900"
                    LogTranslationError("Blank birthdate was filled with '01/01/1900'")
                    msStatusChange = Merger.MergeRowStatus.WaitingForManualResolution
                End If
                If Not IsDate(strBirthdate) Then
                    strBirthdate = "01/01/1900"
                    LogTranslationError("Invalid birthdate was filled with '01/01/1900'")
                    msStatusChange = Merger.MergeRowStatus.WaitingForManualResolution
                End If
                Return strBirthdate
            Case 2
                Return strLastName
            Case 3
                Return strFirstName
            Case 4
                ' A gender that no code set is filled with "M" and logged as an error, but the
                ' merge status is left unchanged.
                If strGender = " " Then
                    strGender = "M"
                    LogTranslationError("Unknown gender was filled with 'M'")
                End If
                Return strGender
            Case 5
                Return strRecordNo
        End Select
        Return String.Empty
    End Function
    ''' <summary>
    ''' Runs one conversion in order: get or create the conversion source, load the rules, import
    ''' the file at the conversion merge level, then mark invalid dates for the batch.
    ''' </summary>
    Public Function ConvertHT35Data(ByVal HTuserID As Guid, ByVal ConversionType As Short, ByVal strSourcePath As String, ByVal strSourceFileName As String, ByRef strMessage As String, _
                    ByRef gidBatchID As Guid, ByRef gidConvFacilityID As Guid, _
                Optional ByVal sut_associate As Merger.System_User_Person_Association_Method = Merger.System_User_Person_Association_Method.None_Data_Syncd) As Boolean
        Dim strLastDFN As String = ""
        Dim intDataSourceID As Integer = -1
        Dim gidConvSourceID As Guid
        If Not GetConversionSource(HTuserID, ConversionType, intDataSourceID, gidConvSourceID) Then
            strMessage = "Could not create conversion source please check log file."
            Return False
        End If

        If Not LoadTranslationRules(1, 1, strMessage) Then
            Return False
        End If
        ' The facility is set before import so the error rows written during the import carry this
        ' conversion source.
        mgidFacility = gidConvSourceID
        Dim blnResult As Boolean = ImportData(strSourcePath, strSourceFileName, intDataSourceID, Merger.MergeLevel.Conversion_into_Blank_HT4_DB, strLastDFN, gidBatchID, strSourcePath + strSourceFileName, sut_associate, False)

        ' After the import strMessage holds the last DFN from ImportData, not a status text.
        strMessage = strLastDFN
        If blnResult Then
            ' Invalid dates are marked only after a successful import, and the count that call
            ' returns is not checked.
            MarkInvalidDatesInBatch(Me.mBatch.GetBatchID)
        End If
        gidConvFacilityID = gidConvSourceID
        Return blnResult

    End Function

End Class
