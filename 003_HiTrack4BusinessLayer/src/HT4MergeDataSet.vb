' Merge and export dataset that chooses one of two data-access objects from the State given at
' construction and routes fills and updates to it. Only Merge state creates the merge data-access
' object, whose stored commands drive merge-status cascades, dependency checks and batch sharing.
' TranslateCodeValuesForBatch loads translation rules and runs the code-translation procedure for
' each conversion table inside one transaction. It then calls ManualDataIsWaiting to decide the
' batch status. The properties total the rows across all tables.
Option Explicit On
Imports HiTrack_4.BusinessLayer.DataAccess
Imports HiTrack_4.BusinessLayer.Exceptions
Imports HiTrack_4.BusinessLayer.Merger

<CLSCompliant(False)>
Public Class HT4MergeDataSet
    Inherits DataAccess.dsHT4Merge

#Region "Members"

    ''' <summary>
    ''' Created only in Merge state and Nothing otherwise. m_DacHTExport is the reverse.
    ''' </summary>
    Private m_DacHTMerge As DacHT4Merge
    Private m_DacHTExport As DACBabyExport
    ''' <summary>
    ''' Set once in the constructor and read by every dispatching method to choose between the two
    ''' data-access objects.
    ''' </summary>
    Private m_state As State
#End Region
#Region "Enumerations"
    ''' <summary>
    ''' In the constructor and in the fill and update methods, any value other than Merge takes the
    ''' export path.
    ''' </summary>
    Public Enum State

        [EXPORT] = 1
        Merge = 2

    End Enum

#End Region


#Region "Constructors"

    ''' <summary>
    ''' The session user is fixed as merger or exporter with the given timeout.
    ''' UpdateMatch_Candidate later replaces it with the caller's name.
    ''' </summary>
    Public Sub New(ByVal cnn As String, ByVal state As State, ByVal database_timeout As Int16)
        m_state = state
        If m_state = HT4MergeDataSet.State.Merge Then
            m_DacHTMerge = New DacHT4Merge(cnn)
            m_DacHTMerge.SetSessionVariables("merger", database_timeout)
        Else
            m_DacHTExport = New DACBabyExport(cnn)
            m_DacHTExport.SetSessionVariables("exporter", database_timeout)
        End If
    End Sub

#End Region

#Region "Methods"
    Public Shadows Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        If m_state = State.Merge Then
            m_DacHTMerge.Fill(Me, Params, TableNames)
        Else
            m_DacHTExport.Fill(Me, Params, TableNames)
        End If
    End Sub
    ''' <summary>
    ''' intMaxRows goes to the data-access object's row-limited Fill overload.
    ''' </summary>
    Public Shadows Sub FillLimitedRows(ByVal intMaxRows As Integer, ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        If m_state = State.Merge Then
            m_DacHTMerge.Fill(intMaxRows, Me, Params, TableNames)
        Else
            m_DacHTExport.Fill(intMaxRows, Me, Params, TableNames)
        End If
    End Sub
    Public Shadows Sub FillExcludeTables(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        If m_state = State.Merge Then
            m_DacHTMerge.FillExcludeTables(Me, Params, TableNames)
        Else
            m_DacHTExport.FillExcludeTables(Me, Params, TableNames)
        End If
    End Sub


    ''' <summary>
    ''' Sets the session user and timeout first, so the save runs under the caller's name. Only the
    ''' Match_Candidate table is written.
    ''' </summary>
    Public Sub UpdateMatch_Candidate(ByVal current_user_name As String, ByVal db_timeout As Int16)

        Try
            If m_state = State.Merge Then
                m_DacHTMerge.SetSessionVariables(current_user_name, db_timeout)
                m_DacHTMerge.Update(Me, "Match_Candidate")
            Else
                m_DacHTExport.SetSessionVariables(current_user_name, db_timeout)

                m_DacHTExport.Update(Me, "Match_Candidate")
            End If
        Catch cEx As DBConcurrencyException
            Throw New Exception(cEx.ErrorsAsMessage, cEx)
        End Try
    End Sub

    Public Shadows Sub UpdateWithParams(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        If m_state = State.Merge Then
            m_DacHTMerge.Update(Me, Params, False, TableNames)
        Else
            m_DacHTExport.Update(Me, Params, False, TableNames)
        End If
    End Sub


    ''' <summary>
    ''' Drops both data-access references when the dataset is disposed.
    ''' </summary>
    Private Sub HT4MergeDataSet_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        m_DacHTMerge = Nothing
        m_DacHTExport = Nothing
    End Sub
#End Region

#Region "Cascade functions"

    Public Function CascadeUpMergeStatusForView(ByVal intViewID As Integer, ByVal gidFacilityID As Guid, ByVal msNew As Merger.MergeRowStatus, ByVal strParentObjectID As String, ByVal strListOfPrevMS As String, ByVal gidBatchID As Guid) As Boolean
        ' Export state is rejected up front because no merge data-access object exists then.
        ' Otherwise the method returns True whenever the command completes, and failures arrive as
        ' exceptions.
        If m_state = State.EXPORT Then Throw New System.NotSupportedException("State is set to Export.This functionality is only available for Merge state.")
        Dim cmdMSC As SqlClient.SqlCommand = m_DacHTMerge.cmdMSCascade
        'now exec the cmd
        If cmdMSC.Connection.State = ConnectionState.Closed Then cmdMSC.Connection.Open()
        cmdMSC.Parameters("@childkey").Value = strParentObjectID
        cmdMSC.Parameters("@facility_id").Value = gidFacilityID
        cmdMSC.Parameters("@batch_id").Value = gidBatchID
        cmdMSC.Parameters("@child_view_id").Value = intViewID
        cmdMSC.Parameters("@merge_status").Value = msNew
        cmdMSC.Parameters("@ListOfPrevMS").Value = strListOfPrevMS
        ' The shared command's connection is opened only if it is closed, and it is closed again
        ' in Finally whatever happens.
        Try
            cmdMSC.ExecuteNonQuery()
        Finally
            cmdMSC.Connection.Close()
        End Try
        cmdMSC = Nothing
        Return True
    End Function
#End Region

#Region "Dependency and export Check functions"
    ''' <summary>
    ''' Uses the merge data-access object without a state check, so it must be called in Merge
    ''' state.
    ''' </summary>
    Public Function CheckMergeDependencies(ByVal intViewID As Integer, ByVal mergeLevel As Integer, ByVal batchID As Guid, ByVal excludeSelfCond As String) As Boolean
        Dim intcheck As Integer

        Dim cmdCheckDependency As SqlClient.SqlCommand = m_DacHTMerge.cmdCheckMergeDependency
        If cmdCheckDependency.Connection.State = ConnectionState.Closed Then cmdCheckDependency.Connection.Open()

        cmdCheckDependency.Parameters("@view_id").Value = intViewID
        cmdCheckDependency.Parameters("@merge_level").Value = mergeLevel
        cmdCheckDependency.Parameters("@batch_id").Value = batchID
        cmdCheckDependency.Parameters("@exclude_self_cond").Value = excludeSelfCond
        cmdCheckDependency.Parameters("@res").Value = 0
        Try
            cmdCheckDependency.ExecuteNonQuery()
        Finally
            cmdCheckDependency.Connection.Close()
        End Try
        ' A null @res becomes -1, so only an explicit 0 returns False. Examples: 0 gives False, 3
        ' gives True, and null gives True.
        intcheck = CInt(IIf(Not cmdCheckDependency.Parameters("@res").Value Is DBNull.Value, cmdCheckDependency.Parameters("@res").Value, -1))

        If intcheck = 0 Then Return False Else Return True
    End Function

    ''' <summary>
    ''' Uses its own connection built from cnnstring rather than a data-access object. It counts
    ''' facilities whose party_name contains generated: a count of 2 returns True and 0 returns
    ''' False. Any error raised while running the query also returns False.
    ''' </summary>
    Public Function GeneratedFacilitiesExistInDatabase(ByVal cnnstring As String) As Boolean

            Dim appCnn As New SqlClient.SqlConnection(cnnstring)
            Dim upSrcCmd As New SqlClient.SqlCommand("select count(*) from vwfacility where party_name like '%generated%'", appCnn)
            If appCnn.State = ConnectionState.Closed Then appCnn.Open()
            Try
                Dim result As Object = upSrcCmd.ExecuteScalar()
                appCnn.Close()
                If result = 0 Then Return False
                Return True
            Catch ex As Exception
                Return False
            Finally
                appCnn.Close()
            End Try

    End Function
#End Region

#Region "properties"

    ''' <summary>
    ''' Sums Rows.Count over every table. Example: tables holding 3, 0 and 5 rows give 8.
    ''' </summary>
    Public ReadOnly Property TotalMergeRows() As Integer
        Get
            Dim total_rows As Integer
            For i As Short = 0 To CType(Me.Tables.Count - 1, Int16)
                total_rows += Me.Tables(i).Rows.Count
            Next
            Return total_rows
        End Get
    End Property
    ''' <summary>
    ''' True when no table has a row, including when there are no tables at all. It stops at the
    ''' first table that has a row.
    ''' </summary>
    Public ReadOnly Property IsEmpty() As Boolean
        Get
            For i As Short = 0 To CType(Me.Tables.Count - 1, Int16)
                If Me.Tables(i).Rows.Count > 0 Then Return False
            Next
            Return True
        End Get
    End Property
#End Region

#Region "Translate"
    ''' <summary>
    ''' The ByRef connection is opened here and closed after the commit. WaitingViewName is cleared
    ''' first and is filled only by the final ManualDataIsWaiting call.
    ''' </summary>
    Public Function TranslateCodeValuesForBatch(ByRef cnnHT4Merge As SqlClient.SqlConnection, ByVal gidBatch As Guid, ByVal gidfacility As Guid, ByVal intTimeout As Int16, ByVal CheckForGuids As Boolean, ByRef WaitingViewName As String, ByVal associate_meth As System_User_Person_Association_Method, ByVal level As MergeLevel) As BatchStatus

        Dim i As Integer
        Dim cmdTransCode As SqlClient.SqlCommand
        Dim Convert_Tables As DsTranslation.Code_Value_MappingRow()
        Dim dsT As TranslatorRulesDataSet

        Dim htp As Hashtable
        Dim strConvert_Tables As String
        Dim strTranCheckTable As String
        Dim result As BatchStatus = BatchStatus.MergeInProgress
        Dim trans As SqlClient.SqlTransaction = Nothing

        Dim strFreeText As String = "Y"


        WaitingViewName = ""
        ' Upstream transfer batches run the procedure with @freetext_batch N. Every other level
        ' sends Y.
        If level = MergeLevel.HT4X_Upstream_Transfer_Data Then strFreeText = "N"
        '1 get the list of translate tables
        dsT = New TranslatorRulesDataSet(cnnHT4Merge.ConnectionString, cnnHT4Merge.ConnectionString, False)
        dsT.SetSessionVariables("translator", 60)
        htp = New Hashtable
        htp.Add("for_strategy", 1)
        htp.Add("Import_Data_Model_ID", 1)
        htp.Add("for_data_model", 1)
        ' With constraints off, the rule rows load even if they break the dataset's keys or
        ' relations.
        dsT.EnforceConstraints = False
        dsT.Fill(htp)
        'the function will not maintain the open and closed state on cnnHT4Merge.
        If Not cnnHT4Merge.State = ConnectionState.Open Then cnnHT4Merge.Open()

        '2 exec the translate function for each baby in the batch

        cmdTransCode = New SqlClient.SqlCommand("procTranslateCodeValues", cnnHT4Merge)
        cmdTransCode.CommandType = CommandType.StoredProcedure
        ' A timeout of -1 keeps the command's default timeout.
        If Not intTimeout = -1 Then cmdTransCode.CommandTimeout = intTimeout
        cmdTransCode.Parameters.AddWithValue("@batch_id", gidBatch)
        cmdTransCode.Parameters.Add("@unknown_code_count", SqlDbType.Int)
        cmdTransCode.Parameters("@unknown_code_count").Direction = ParameterDirection.Output
        cmdTransCode.Parameters.AddWithValue("@conv_facility_id", gidfacility)
        cmdTransCode.Parameters.Add("@waiting_view_name", SqlDbType.VarChar, 100)
        cmdTransCode.Parameters("@waiting_view_name").Direction = ParameterDirection.Output
        cmdTransCode.Parameters.AddWithValue("@association_method", associate_meth)
        cmdTransCode.Parameters.AddWithValue("@freetext_batch", strFreeText)
        If CheckForGuids Then
            cmdTransCode.Parameters.AddWithValue("@checkforgids", "Y")
        Else
            cmdTransCode.Parameters.AddWithValue("@checkforgids", "N")
        End If
        ' Set to the table being translated before each execution.
        cmdTransCode.Parameters.Add("@Convert_Table", SqlDbType.VarChar, 100)


        ' All translation runs share one read-uncommitted transaction, so they commit or roll back
        ' together.
        trans = cmdTransCode.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        cmdTransCode.Transaction = trans

        WaitingViewName = ""
        strConvert_Tables = ""
        ' The ~ suffix ends each name in strConvert_Tables, the running list of tables already
        ' translated.
        strTranCheckTable = "~"
        Try
            ' vwFacility is always translated first and placed in the list, so a mapping row that
            ' names it won't run it again.
            cmdTransCode.Parameters("@Convert_Table").Value = "vwFacility"
            cmdTransCode.ExecuteNonQuery()

            strConvert_Tables = "vwFacility" & strTranCheckTable
            'This command is exec'd for vwFacility + all the special data views that have possility of having unknow code translations.
            Convert_Tables = CType(dsT.Code_Value_Mapping.Select("data_usage='U'", "convert_table desc, non_code_length_minimum desc"), DsTranslation.Code_Value_MappingRow())
            For i = 0 To Convert_Tables.Length - 1

                ' Skips a table whose name plus ~ already appears in the list. Example: mapping
                ' rows TblB, TblB, TblA build vwFacility~TblB~TblA~ with two further executions,
                ' and the second TblB is skipped.
                If strConvert_Tables.IndexOf(Convert_Tables(i).Convert_Table & strTranCheckTable) < 0 Then
                    cmdTransCode.Parameters("@Convert_Table").Value = Convert_Tables(i).Convert_Table
                    cmdTransCode.ExecuteNonQuery()
                    strConvert_Tables &= Convert_Tables(i).Convert_Table & strTranCheckTable
                End If
            Next
        Catch ex As Exception
            ' On failure the transaction is rolled back, any error from the rollback itself is
            ' ignored, and the exception is rethrown to the caller.
            result = BatchStatus.ErrorOccured
            If Not trans Is Nothing Then
                Try
                    trans.Rollback()
                Catch ex2 As Exception

                Finally
                    trans = Nothing
                End Try
            End If
            Throw ex
        Finally

            ' Runs on success and on failure, leaving the command as plain text with no
            ' parameters.
            cmdTransCode.CommandType = CommandType.Text
            cmdTransCode.Parameters.Clear()
        End Try
        ' Commit happens only when no exception left the loop.
        If Not trans Is Nothing Then trans.Commit() : trans = Nothing
        If cnnHT4Merge.State = ConnectionState.Open Then cnnHT4Merge.Close()
        If result = BatchStatus.MergeInProgress Then
            ' A successful run then asks procManualWorkRequired, with no data_usage filter, for
            ' the batch's final status and waiting view.
            Return ManualDataIsWaiting(cnnMerge:=cnnHT4Merge, batch_id:=gidBatch, facility_id:=gidfacility, data_usage:="", MLevel:=level, waiting_view:=WaitingViewName)
        Else
            Return result
        End If

    End Function
#End Region

    ''' <summary>
    ''' Runs procManualWorkRequired for the batch and facility and maps its outputs to a status.
    ''' waiting_view receives the reported view name, or an empty string when none is returned.
    ''' </summary>
    Public Function ManualDataIsWaiting(ByRef cnnMerge As SqlClient.SqlConnection, ByVal batch_id As Guid, ByVal facility_id As Guid, ByVal data_usage As String, ByVal MLevel As MergeLevel, ByRef waiting_view As String) As BatchStatus

        Dim cmdManualWorkRequired As New SqlClient.SqlCommand("[procManualWorkRequired]", cnnMerge)
        cmdManualWorkRequired.CommandType = CommandType.StoredProcedure
        cmdManualWorkRequired.Parameters.AddWithValue("@batch_id", batch_id)
        cmdManualWorkRequired.Parameters.AddWithValue("@conversion_facility_id", facility_id)
        cmdManualWorkRequired.Parameters.Add("@result", SqlDbType.Char)
        cmdManualWorkRequired.Parameters("@result").Size = 1
        cmdManualWorkRequired.Parameters("@result").Direction = ParameterDirection.Output
        cmdManualWorkRequired.Parameters.Add("@waiting_view_name", SqlDbType.VarChar, 100)
        cmdManualWorkRequired.Parameters("@waiting_view_name").Direction = ParameterDirection.Output
        ' @conversion Y is sent only for conversion into a blank database. Otherwise the parameter
        ' is left out.
        If MLevel = MergeLevel.Conversion_into_Blank_HT4_DB Then cmdManualWorkRequired.Parameters.AddWithValue("@conversion", "Y")

        ' Zero removes the command timeout, so the procedure may run as long as it needs.
        cmdManualWorkRequired.CommandTimeout = 0
        ' An empty data_usage leaves the parameter out altogether.
        If Not data_usage.Equals(String.Empty) Then cmdManualWorkRequired.Parameters.AddWithValue("@data_usage", data_usage)
        Try
            If Not cnnMerge.State = ConnectionState.Open Then cnnMerge.Open()
            cmdManualWorkRequired.ExecuteNonQuery()
            cnnMerge.Close()
        Catch ex As Exception
            Throw ex
        End Try
        waiting_view = CStr(IIf(Not (cmdManualWorkRequired.Parameters("@waiting_view_name").Value Is DBNull.Value), cmdManualWorkRequired.Parameters("@waiting_view_name").Value, ""))

        ' In a blank-database conversion, a named waiting view wins: any non-empty view returns
        ' UnknownCodesExist before @result is looked at.
        If MLevel = MergeLevel.Conversion_into_Blank_HT4_DB AndAlso waiting_view <> "" Then Return BatchStatus.UnknownCodesExist

        ' Otherwise an @result of Y means WaitingForManualResolution. Any other value, or null,
        ' leaves the batch MergeInProgress.
        If Not cmdManualWorkRequired.Parameters("@result").Value.Equals(DBNull.Value) Then
            If cmdManualWorkRequired.Parameters("@result").Value = "Y" Then
                Return BatchStatus.WaitingForManualResolution
            Else
                Return BatchStatus.MergeInProgress
            End If
        Else
            Return BatchStatus.MergeInProgress
        End If
    End Function
    ''' <summary>
    ''' Requires Merge state, since it calls the merge data-access object directly.
    ''' </summary>
    Public Sub ShareBatchDataSourceWithFacility(ByVal gidBatchID As Guid, ByVal gidFacility As Guid)
        m_DacHTMerge.ShareBatchDataSourceWithFacility(gidBatchID, gidFacility)
    End Sub
End Class
