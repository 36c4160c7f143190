' Wraps the typed match-history DataSet around a data-access object that holds the SQL commands,
' adapters and connection, and adds calls that run those commands directly. A facility merge
' starts with BeginMergeHistoryRecordForFacility, which calls ClearCurrentMergeProcesses when
' forced, and ends with FinalizeMergeHistoryRecordForFacility; FacilityAlreadyMergingStartDate and
' the history getters read what those calls leave behind. The command calls set parameters on
' command objects that the data-access object keeps and reuses between calls. They open a
' connection only when it is closed, close it after executing, and read output parameters after
' the close. All public and Friend members go through the data-access object, so the
' connection-string constructor must have run first.
Imports HiTrack_4.BusinessLayer.DataAccess
Imports HiTrack_4.Log
Imports System.IO
Namespace DataAccess

Public Class MatchHistoryDataSet
    Inherits HiTrack_4.BusinessLayer.DataAccess.DsMatchHistory
    ''' <summary>
    ''' Supplies the commands, adapters and SqlConnection1 used below; only the connection-string
    ''' constructor assigns it.
    ''' </summary>
    Dim m_DacMatchHistory As DacMatchHistory
    Public Sub New(ByVal ConnectionString As String)
        MyBase.New()
        ' With constraints off, Fill can load rows into the typed tables without the DataSet
        ' raising ConstraintException for rows whose related or unique data is missing.
        Me.EnforceConstraints = False
        m_DacMatchHistory = New DacMatchHistory(ConnectionString)
    End Sub
    ''' <summary>
    ''' Leaves m_DacMatchHistory unset, so an instance built this way cannot use any member that
    ''' reaches the data-access object.
    ''' </summary>
    Public Sub New()
    End Sub

#Region "DAC Level"
    ''' <summary>
    ''' Params and the table names go to the data-access object unchanged, and how they are applied
    ''' is decided there.
    ''' </summary>
    Public Overloads Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        m_DacMatchHistory.Fill(Me, Params, TableNames)
    End Sub
    Public Overloads Sub Update(ByVal ParamArray TableNames() As String)
        m_DacMatchHistory.Update(Me, TableNames)
    End Sub
    Public Overloads Sub UpdateWithParams(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        m_DacMatchHistory.Update(Me, Params, TableNames)
    End Sub

    Public ReadOnly Property ConnectionString() As String
        Get
            Return m_DacMatchHistory.SqlConnection1.ConnectionString
        End Get
    End Property
    Public Sub SetSessionVariables(ByVal current_user_name As String, ByVal database_timeout As Short)
        m_DacMatchHistory.SetSessionVariables(current_user_name, database_timeout)
    End Sub


    Public Function CheckMatchHistory(ByVal intMVID As Short, ByVal gidFacility As Guid, ByRef ksSubject As Common.HTKeySet, ByRef ksMatched As Common.HTKeySet) As Boolean
        'sp- tries to match id set in order- int temp
        'match history will have all ids set
        'returns match if one matched
        Dim MHCMD As SqlClient.SqlCommand = m_DacMatchHistory.cmdChkMH
        With MHCMD
            .Parameters("@view_id").Value = intMVID
            .Parameters("@facility_id").Value = gidFacility
            .Parameters("@search_for").Value = Me.CheckGuidTypeForParam(ksSubject(0))
            If .Connection.State = ConnectionState.Closed Then
                .Connection.Open()
            End If

            .ExecuteNonQuery()
            .Connection.Close()

            If .Parameters("@found_match").Value.Equals(System.DBNull.Value) Then
                Return False
            Else
                If ksMatched Is Nothing Then
                    ksMatched = ksSubject.Copy
                End If
                ksMatched(0) = .Parameters("@found_match").Value
            End If

        End With
        Return True
    End Function

    ''' <summary>
    ''' Chooses by runtime type name: a string is parsed into a Guid (a malformed one throws
    ''' FormatException), a Guid passes through, and any other value becomes DBNull; a Nothing
    ''' argument fails at GetType.
    ''' </summary>
    Private Function CheckGuidTypeForParam(ByRef o As Object) As Object
        Dim g As Guid

        If o.GetType.ToString = "System.String" Then
            g = New Guid(o.ToString)
            Return g
        ElseIf o.GetType.ToString = "System.Guid" Then
            Return o
        Else
            Return DBNull.Value
        End If
    End Function

    Public Function BeginMergeHistoryRecordForFacility(ByVal gidNewMergeHistoryID As Guid, ByVal gidFacility As Guid, ByVal blnForceNewProcess As Boolean, ByRef dtePreExistingMerge As Date, ByVal batch_id As Guid) As Merger.BatchStatus
        Dim cmd As SqlClient.SqlCommand 'cmdMergeStart
        Dim prm As SqlClient.SqlParameterCollection

        cmd = m_DacMatchHistory.cmdMergeStart

        With cmd
            prm = .Parameters
            prm("@facility_id").Value = gidFacility
            prm("@NewID").Value = gidNewMergeHistoryID
            prm("@batch_id").Value = batch_id

            If .Connection.State = ConnectionState.Closed Then
                .Connection.Open()
            End If

            .ExecuteNonQuery()
            .Connection.Close()

            If Not .Parameters("@preex_merge_datetime").Value.Equals(System.DBNull.Value) Then
                dtePreExistingMerge = CDate(.Parameters("@preex_merge_datetime").Value)
                If blnForceNewProcess Then
                    ' If clearing reports no affected rows, the start is not retried and
                    ' ErrorOccured is returned.
                    If ClearCurrentMergeProcesses(gidFacility) Then
                        If .Connection.State = ConnectionState.Closed Then
                            .Connection.Open()
                        End If

                        .ExecuteNonQuery()
                        .Connection.Close()
                        If Not .Parameters("@preex_merge_datetime").Value.Equals(System.DBNull.Value) Then
                            Return Merger.BatchStatus.FacilityAlreadyMerging
                        Else
                            Return Merger.BatchStatus.MergeInProgress
                        End If
                    Else
                        Return Merger.BatchStatus.ErrorOccured
                    End If
                Else
                    Return Merger.BatchStatus.FacilityAlreadyMerging
                End If

            Else
                Return Merger.BatchStatus.MergeInProgress
            End If

        End With

    End Function

    ''' <summary>
    ''' True only when the clear command reports at least one affected row, so 0, or the -1 SQL
    ''' Server gives when row counts are suppressed, returns False; the connection is closed on both
    ''' paths.
    ''' </summary>
    Public Function ClearCurrentMergeProcesses(ByVal gidFacility As Guid) As Boolean
        Dim intRetVal As Integer
        Dim cmd As SqlClient.SqlCommand
        Dim prm As SqlClient.SqlParameterCollection

        cmd = m_DacMatchHistory.cmdMergeZap

        With cmd
            prm = .Parameters
            prm("@facility_id").Value = gidFacility

            If .Connection.State = ConnectionState.Closed Then
                .Connection.Open()
            End If
            intRetVal = .ExecuteNonQuery
            If intRetVal > 0 Then
                .Connection.Close()
                Return True
            Else
                .Connection.Close()
                Return False
            End If

        End With

    End Function

    Public Function FinalizeMergeHistoryRecordForFacility(ByVal gidStartedMergeHistoryID As Guid, ByVal gidFacility As Guid, ByVal lngTotalAddedRows As Long, ByVal lngTotalUpdatedRows As Long, ByVal mrMergeResult As Merger.BatchStatus, ByVal lngBabyAddedRows As Long, ByVal lngBabyUpdatedRows As Long) As Merger.BatchStatus
        Dim cmd As SqlClient.SqlCommand
        Dim prm As SqlClient.SqlParameterCollection

        cmd = m_DacMatchHistory.cmdMergeFinish
        With cmd
            prm = .Parameters
            prm("@facility_id").Value = gidFacility
            prm("@total_rows_added").Value = lngTotalAddedRows
            prm("@total_rows_updated").Value = lngTotalUpdatedRows
            prm("@baby_rows_added").Value = lngBabyAddedRows
            prm("@baby_rows_updated").Value = lngBabyUpdatedRows
            prm("@merge_result").Value = mrMergeResult
            prm("@ExistingID").Value = gidStartedMergeHistoryID

            If .Connection.State = ConnectionState.Closed Then
                .Connection.Open()
            End If

            .ExecuteNonQuery()
            .Connection.Close()

            If .Parameters("@not_merging_already").Value = "Y" Then
                Return Merger.BatchStatus.NoRowsToMerge
            Else
                Return Merger.BatchStatus.MergeInProgress
            End If
        End With

    End Function

    ''' <summary>
    ''' The adapter opens and closes a closed connection by itself, and the explicit close covers
    ''' one that was already open. Each non-null source_file is then rewritten for display by
    ''' ProcessSourceFilePath.
    ''' </summary>
    Public Function GetMergeHistoryForFacility(ByVal gidFacilityId As Guid, ByVal dteStartDate As Date) As DataSet
        Dim dsMergeHistory As New DataSet("MergeHistory")

        With m_DacMatchHistory

            With .cmdMergeHistorySelect
                .Parameters("@facility_id").Value = gidFacilityId
                .Parameters("@start_date").Value = dteStartDate
            End With

            .daMergeHistory.Fill(dsMergeHistory)
            If (.SqlConnection1.State = ConnectionState.Closed) = False Then
                .SqlConnection1.Close()
            End If
        End With

        Dim sourcefilepath As String
        For Each row As DataRow In dsMergeHistory.Tables(0).Rows
            If Not row.IsNull("source_file") Then
                sourcefilepath = CStr(row.Item("source_file"))
                row.Item("source_file") = ProcessSourceFilePath(sourcefilepath)
            End If
        Next

        Return dsMergeHistory

    End Function

    ''' <summary>
    ''' A fresh adapter wraps the shared batch command, so parameters set on that command object are
    ''' what its SelectCommand uses in Fill.
    ''' </summary>
    Public Function GetMatchHistoryForBatch(ByVal batch_id As Guid, ByVal view_id As Integer) As DataSet
        Dim dsBatchMatchHistories As New DataSet("Match_History_For_Batch")
        Dim da As New SqlClient.SqlDataAdapter(m_DacMatchHistory.cmdMergeHistoryForBatch)
        With da
            With m_DacMatchHistory.cmdMergeHistoryForBatch
                .Parameters("@batch_id").Value = batch_id
                .Parameters("@view_id").Value = view_id
            End With
            .Fill(dsBatchMatchHistories)
            If Not .SelectCommand.Connection.State = ConnectionState.Closed Then
                .SelectCommand.Connection.Close()
            End If
        End With
        Return dsBatchMatchHistories
    End Function


    ''' <summary>
    ''' Nothing or DBNull from the scalar gives the year-1900 placeholder built below, so that value
    ''' stands for no merge in progress.
    ''' </summary>
    Public Function FacilityAlreadyMergingStartDate(ByVal gidFacilityID As Guid) As Date
        Dim o As Object

        Dim ht As New Hashtable
        ht.Add("facility_id", gidFacilityID)
        o = m_DacMatchHistory.ExecuteScalar("cmdAlreadyMerging", ht)

        If (o Is Nothing) OrElse (o.Equals(DBNull.Value) = True) Then
            Return New Date(1900, 1, 1)
        End If

        Return CDate(o)

    End Function

    Public Sub DeleteMergeHistoryForFacility(ByVal gidFacilityId As Guid)
        If m_DacMatchHistory.cmdMergeHistoryDelete.Connection.State = ConnectionState.Closed Then
            m_DacMatchHistory.cmdMergeHistoryDelete.Connection.Open()
        End If
        With m_DacMatchHistory
            With .cmdMergeHistoryDelete
                .Parameters("@facility_id").Value = gidFacilityId
                .ExecuteNonQuery()
                If Not (.Connection.State = ConnectionState.Closed) Then
                    .Connection.Close()
                End If
            End With
        End With

    End Sub

    ''' <summary>
    ''' Change_ID is passed by reference, so any value the data-access object assigns reaches the
    ''' caller.
    ''' </summary>
    Friend Function LatestChangeForField(ByVal party_id As Guid, ByVal change_field As String, ByVal merge_view_id As Short, ByRef Change_ID As System.Guid) As Date
        Return m_DacMatchHistory.LatestChangeForField(party_id, change_field, merge_view_id, Change_ID)
    End Function

    ''' <summary>
    ''' Takes the name from Common.GetFileNameFromPath as the tail of the path and the text before
    ''' it as the directory, then joins them as "name in directory". For example, a 20-character
    ''' path with an 8-character name leaves the first 12 characters as the directory.
    ''' </summary>
    Private Function ProcessSourceFilePath(ByRef original As String) As String
        Dim filename As String = Common.GetFileNameFromPath(original)
        Dim len As String = original.Length - filename.Length
        Dim directory As String = original.Substring(0, CInt(len))

        Return filename + " in " + directory

    End Function

#End Region
End Class
End Namespace
