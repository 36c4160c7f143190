' Sets up the SQL Server commands and data adapters that record match history and key changes,
' check for an existing match, and bracket a facility merge with start, finish and invalidate
' stored procedures. All of them share one connection built from the connection string passed to
' the constructor. The constructor only configures objects: it binds each command to that
' connection, then registers the key-change adapter and two commands in the inherited collections
' so the base accessor can reach them by name. The other Friend commands are used directly through
' their fields, with callers filling parameters and executing them. LatestChangeForField is the
' one method that runs a command here; it opens the shared connection on demand and does not close
' it.
Imports System.Data.SqlClient

Namespace DataAccess
''' <summary>
''' Extends DataAccessor, whose m_Adapters and m_Commands collections receive the objects built in
''' the constructor.
''' </summary>
Public Class DacMatchHistory
    Inherits DataAccessor

    Private SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Single connection used by every configured command; it is created without a connection
    ''' string, which the constructor assigns a few steps later.
    ''' </summary>
    Friend SqlConnection1 As System.Data.SqlClient.SqlConnection

    ''' <summary>
    ''' Adapter whose insert goes through procMatchHistoryCreate and whose fills are mapped to the
    ''' Key_Change_Record table; it is registered under the key "Match_History_Record".
    ''' </summary>
    Private daKeyChanges As SqlDataAdapter
    Private SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand2 As System.Data.SqlClient.SqlCommand

    ''' <summary>
    ''' Runs procMatchHistoryCheck; it is also registered in m_Commands as "cmdChkMH", so it can be
    ''' found by name as well as through this field.
    ''' </summary>
    Friend cmdChkMH As SqlCommand
    ''' <summary>
    ''' These three commands drive the merge lifecycle for a facility; callers in the assembly set
    ''' their parameters and execute them.
    ''' </summary>
    Friend cmdMergeStart As SqlCommand
    Friend cmdMergeFinish As SqlCommand
    Friend cmdMergeZap As SqlCommand


    ''' <summary>
    ''' Merge-history commands; only the select is attached to daMergeHistory, while the delete and
    ''' the batch query are run directly.
    ''' </summary>
    Friend cmdMergeHistorySelect As SqlCommand
    Friend cmdMergeHistoryDelete As SqlCommand
    Friend cmdMergeHistoryForBatch As SqlCommand
    Friend daMergeHistory As SqlDataAdapter

    ''' <summary>
    ''' Used by LatestChangeForField; its output parameters are cleared before each run because the
    ''' same command object is reused on every call.
    ''' </summary>
    Private cmdLatestChange As SqlCommand

    ''' <summary>
    ''' Plain-text query rather than a stored procedure, because the database it reads from is
    ''' chosen at construction time.
    ''' </summary>
    Private cmdAlreadyMerging As SqlCommand

    Public Sub New(ByVal strConnectString As String)
        '
        ' Merge history
        '
        Me.daMergeHistory = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand

        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection

        '
        ' daKeyChanges
        '
        Me.daKeyChanges = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand2 = New System.Data.SqlClient.SqlCommand

        Me.cmdChkMH = New System.Data.SqlClient.SqlCommand
        Me.cmdMergeFinish = New System.Data.SqlClient.SqlCommand
        ' Commands keep a reference to the connection object, so the connection string assigned
        ' afterwards still applies to them.
        Me.cmdMergeFinish.Connection = SqlConnection1
        Me.cmdMergeStart = New System.Data.SqlClient.SqlCommand
        Me.cmdMergeStart.Connection = SqlConnection1
        Me.cmdMergeZap = New System.Data.SqlClient.SqlCommand
        Me.cmdMergeZap.Connection = SqlConnection1
        Me.cmdMergeHistorySelect = New System.Data.SqlClient.SqlCommand
        Me.cmdMergeHistoryDelete = New System.Data.SqlClient.SqlCommand
        Me.cmdMergeHistoryForBatch = New System.Data.SqlClient.SqlCommand
        Me.cmdLatestChange = New System.Data.SqlClient.SqlCommand
        Me.cmdAlreadyMerging = New System.Data.SqlClient.SqlCommand

        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = strConnectString

        '
        ' daKeyChanges
        '
        Me.daKeyChanges.InsertCommand = Me.SqlInsertCommand2
        Me.daKeyChanges.SelectCommand = Me.SqlSelectCommand2
        ' Maps the adapter's default result-set name "Table" onto Key_Change_Record, keeping every
        ' column name unchanged.
        Me.daKeyChanges.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Key_Change_Record", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("match_id", "match_id"), New System.Data.Common.DataColumnMapping("key_name", "key_name"), New System.Data.Common.DataColumnMapping("old_value", "old_value"), New System.Data.Common.DataColumnMapping("new_value", "new_value"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id")})})
        ' During an adapter Update, each parameter below that names a source column takes its
        ' value from that column of the row being inserted.
        Me.SqlInsertCommand2.CommandText = "[procMatchHistoryCreate]"

        Me.SqlInsertCommand2.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand2.Connection = Me.SqlConnection1
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_view_id", System.Data.SqlDbType.TinyInt, 1, "merge_view_id"))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16, "facility_id"))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@primary_key", System.Data.SqlDbType.UniqueIdentifier, 16, "primary_key"))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@matched_to", System.Data.SqlDbType.UniqueIdentifier, 16, "matched_to"))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@manual_match", System.Data.SqlDbType.Char, 1, "manual_match"))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@confidence", System.Data.SqlDbType.Decimal, 1, "confidence"))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.VarChar, 30, "change_user_id"))
        ' @batch_id has no source column, so rows never supply it; its value has to be set on the
        ' parameter itself before an Update.
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@batch_id", System.Data.SqlDbType.UniqueIdentifier, 16))


        ' Looks up an existing match for @search_for within a view and facility and returns the
        ' result in the @found_match output GUID.
        Me.cmdChkMH.CommandText = "[procMatchHistoryCheck]"
        Me.cmdChkMH.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdChkMH.Connection = Me.SqlConnection1
        Me.cmdChkMH.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdChkMH.Parameters.Add(New System.Data.SqlClient.SqlParameter("@view_id", System.Data.SqlDbType.TinyInt, 1))
        Me.cmdChkMH.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.cmdChkMH.Parameters.Add(New System.Data.SqlClient.SqlParameter("@search_for", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.cmdChkMH.Parameters.Add(New System.Data.SqlClient.SqlParameter("@found_match", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Output, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))

        ' Starts a merge for a facility; the procedure returns a previously existing merge time
        ' through the @preex_merge_datetime output.
        Me.cmdMergeStart.CommandText = "[procMergeStartForFacility]"

        Me.cmdMergeStart.CommandType = CommandType.StoredProcedure
        Me.cmdMergeStart.Connection = Me.SqlConnection1
        Me.cmdMergeStart.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdMergeStart.Parameters.Add(New System.Data.SqlClient.SqlParameter("@NewID", System.Data.SqlDbType.UniqueIdentifier, 16))

        Me.cmdMergeStart.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.cmdMergeStart.Parameters.Add(New System.Data.SqlClient.SqlParameter("@preex_merge_datetime", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Output, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdMergeStart.Parameters.Add(New System.Data.SqlClient.SqlParameter("@batch_id", System.Data.SqlDbType.UniqueIdentifier, 16))

        ' Invalidates the merge for a facility; the single-character @not_merging_already output
        ' carries the procedure's answer back to the caller.
        Me.cmdMergeZap.CommandText = "[procMergeInvalidateForFacility]"

        Me.cmdMergeZap.CommandType = CommandType.StoredProcedure
        Me.cmdMergeZap.Connection = Me.SqlConnection1
        Me.cmdMergeZap.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdMergeZap.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.cmdMergeZap.Parameters.Add(New System.Data.SqlClient.SqlParameter("@not_merging_already", System.Data.SqlDbType.VarChar, 1, System.Data.ParameterDirection.Output, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))

        ' Closes a merge: it takes the merge result code and BigInt totals for added and updated
        ' rows, with separate baby-row counts, and returns @not_merging_already as an output.
        Me.cmdMergeFinish.CommandText = "[procMergeFinishForFacility]"

        Me.cmdMergeFinish.CommandType = CommandType.StoredProcedure
        Me.cmdMergeFinish.Connection = Me.SqlConnection1

        Me.cmdMergeFinish.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))

        Me.cmdMergeFinish.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ExistingID", System.Data.SqlDbType.UniqueIdentifier, 16))

        Me.cmdMergeFinish.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.cmdMergeFinish.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_result", System.Data.SqlDbType.TinyInt, 1))
        Me.cmdMergeFinish.Parameters.Add(New System.Data.SqlClient.SqlParameter("@total_rows_added", System.Data.SqlDbType.BigInt, 8))
        Me.cmdMergeFinish.Parameters.Add(New System.Data.SqlClient.SqlParameter("@total_rows_updated", System.Data.SqlDbType.BigInt, 8))

        Me.cmdMergeFinish.Parameters.Add(New System.Data.SqlClient.SqlParameter("@not_merging_already", System.Data.SqlDbType.VarChar, 1, System.Data.ParameterDirection.Output, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdMergeFinish.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_rows_added", System.Data.SqlDbType.BigInt, 8))
        Me.cmdMergeFinish.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_rows_updated", System.Data.SqlDbType.BigInt, 8))

        'MERGE HISTORY
        Me.cmdMergeHistorySelect.CommandText = "[procMergeHistoryForFacility]"

        Me.cmdMergeHistorySelect.CommandType = CommandType.StoredProcedure
        Me.cmdMergeHistorySelect.Connection = Me.SqlConnection1
        Me.cmdMergeHistorySelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdMergeHistorySelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.cmdMergeHistorySelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_date", System.Data.SqlDbType.DateTime, 8))
        ' Only a select command is attached, so this adapter can fill merge history for a facility
        ' from @start_date but cannot write changes back.
        Me.daMergeHistory.SelectCommand = Me.cmdMergeHistorySelect

        ' Unlike the other stored-procedure commands, this one declares no @RETURN_VALUE
        ' parameter, so its return code is not read.
        Me.cmdMergeHistoryDelete.CommandText = "[procMergeHistoryForFacilityDelete]"
        Me.cmdMergeHistoryDelete.CommandType = CommandType.StoredProcedure
        Me.cmdMergeHistoryDelete.Connection = Me.SqlConnection1
        Me.cmdMergeHistoryDelete.Parameters.Add( _
                 New System.Data.SqlClient.SqlParameter("@facility_id", _
                 System.Data.SqlDbType.UniqueIdentifier, 16))


        ' Returns, through output parameters, the time and id of the latest change to a named
        ' field for a party within a merge view.
        Me.cmdLatestChange.CommandText = "[procLatestChangeForField]"
        Me.cmdLatestChange.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdLatestChange.Connection = Me.SqlConnection1
        Me.cmdLatestChange.Parameters.Add(New SqlParameter("@RETURN_VALUE", SqlDbType.Int, 4, ParameterDirection.ReturnValue, False, _
                                            CType(0, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))

        Me.cmdLatestChange.Parameters.Add(New SqlParameter("@party_id", SqlDbType.UniqueIdentifier, 16))
        Me.cmdLatestChange.Parameters.Add(New SqlParameter("@change_field", SqlDbType.VarChar, 50))
        Me.cmdLatestChange.Parameters.Add(New SqlParameter("@merge_view_id", SqlDbType.Int, 4))
        Me.cmdLatestChange.Parameters.Add(New SqlParameter("@latest_change", SqlDbType.DateTime, 8, ParameterDirection.Output, False, _
            CType(0, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))

        Me.cmdLatestChange.Parameters.Add(New SqlParameter("@change_id", SqlDbType.UniqueIdentifier, 16, ParameterDirection.Output, False, _
          CType(0, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))


        ' The common database name depends on the connection string: "HiTrack_4" by default, or
        ' "HiTrack_Main" when IsHiTrack5DB accepts it.
        Dim strHiTrackCommon As String = "HiTrack_4"
        If IsHiTrack5DB(strConnectString) Then
            strHiTrackCommon = "HiTrack_Main"
        End If

        ' The three-part table name makes the query read Merge_History_For_Facility in the chosen
        ' database, whatever the connection's default database is. It returns at most one row, the
        ' newest start time among merges with no finish time; an empty result means no merge is
        ' open for the facility.
        Me.cmdAlreadyMerging.CommandText = "select top 1 started_datetime from " + strHiTrackCommon + ".dbo.Merge_History_For_Facility where facility_id = @facility_id and finished_datetime is null order by started_datetime desc"
        Me.cmdAlreadyMerging.CommandType = System.Data.CommandType.Text
        Me.cmdAlreadyMerging.Connection = Me.SqlConnection1
        Me.cmdAlreadyMerging.Parameters.Add(New SqlParameter("@RETURN_VALUE", SqlDbType.DateTime, 8, ParameterDirection.ReturnValue, False, _
            CType(0, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))
        Me.cmdAlreadyMerging.Parameters.Add(New SqlParameter("@facility_id", SqlDbType.UniqueIdentifier, 16))

        'MATCH HISTORY FOR BATCH
        Me.cmdMergeHistoryForBatch.CommandText = "[procMatchHistoryForBatch]"

        Me.cmdMergeHistoryForBatch.CommandType = CommandType.StoredProcedure
        Me.cmdMergeHistoryForBatch.Connection = Me.SqlConnection1
        Me.cmdMergeHistoryForBatch.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdMergeHistoryForBatch.Parameters.Add(New System.Data.SqlClient.SqlParameter("@batch_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.cmdMergeHistoryForBatch.Parameters.Add(New System.Data.SqlClient.SqlParameter("@view_id", System.Data.SqlDbType.Int, 4))


        ' Registers objects under string keys for lookup through the base class; any code that
        ' looks them up must use these exact names.
        Me.m_Adapters.Add("Match_History_Record", Me.daKeyChanges)
        Me.m_Commands.Add("cmdChkMH", cmdChkMH)
        Me.m_Commands.Add("cmdAlreadyMerging", cmdAlreadyMerging)
    End Sub


    Friend Function LatestChangeForField(ByVal party_id As Guid, ByVal change_field As String, ByVal merge_view_id As Short, ByRef Change_ID As Guid) As Date
        With cmdLatestChange

            .Parameters("@party_id").Value = party_id
            .Parameters("@change_field").Value = change_field
            .Parameters("@merge_view_id").Value = merge_view_id
            ' Both outputs are reset to DBNull first, so a value left from an earlier call cannot
            ' be read back if the procedure does not set one this time.
            .Parameters("@latest_change").Value = DBNull.Value
            .Parameters("@change_id").Value = DBNull.Value


            ' Opens the connection only when it is not already open, and leaves it open
            ' afterwards, so later calls on any command of this class reuse it.
            If .Connection.State <> ConnectionState.Open Then SqlConnection1.Open()
            .ExecuteNonQuery()

            ' A null @change_id from the procedure is returned as Guid.Empty through the ByRef
            ' argument instead of DBNull.
            If .Parameters("@change_id").Value.Equals(DBNull.Value) Then
                Change_ID = Guid.Empty
            Else
                Change_ID = CType(.Parameters("@change_id").Value, Guid)
            End If

            If .Parameters("@latest_change").Value.Equals(DBNull.Value) Then
                ' For example, if the procedure leaves @latest_change null, the caller receives
                ' 1900-01-01 and must treat that date as meaning no change time was returned.
                Return #1/1/1900#
            Else
                Return CType(.Parameters("@latest_change").Value, Date)
            End If
        End With
    End Function


End Class
End Namespace
