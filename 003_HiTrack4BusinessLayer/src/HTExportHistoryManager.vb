' Records and reads a facility's export history in SQL Server through stored procedures, and reads
' the database server's clock. The constructor stores a connection string, facility id and user
' name, and every method reuses them. Each method opens its own connection and closes it in a
' Finally block, so no call order is needed between them. Both insert overloads send the same
' procedure parameters. They differ only in whether the counts come from a merge dataset or are
' passed in directly. The date 1900-01-01 means "unset" both for insert criteria and for the
' last-transfer lookup.
Imports System
Imports System.Linq
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms

Public Class HTExportHistoryManager
    Private connectionStr As String
    Private facility_id As Guid
    Private user_id As String

    Sub New(ByVal cnn As String, ByVal facilityid As Guid, ByVal username As String)
        connectionStr = cnn
        facility_id = facilityid
        user_id = username
    End Sub

    Public Function GetExportHistory() As DataSet
        Dim ds As New DataSet
        ' A new connection per call means no connection state is shared between method calls.
        Dim con As New SqlConnection(connectionStr)

        Try
            con.Open()

            Dim sSelectSQL As String = "procGetExportHistoryForFacility"

            Dim sqlcmdObj As New SqlCommand(sSelectSQL, con)
            sqlcmdObj.CommandType = CommandType.StoredProcedure

            '  add parameters 
            Dim sqlParamBatch As New SqlParameter("@facility_id", facility_id)
            sqlcmdObj.Parameters.Add(sqlParamBatch)

            Dim adap As New SqlDataAdapter(sqlcmdObj)
            adap.Fill(ds)
            ' Only the first result set is renamed, so callers can reach it as "Export_History".
            ' This relies on the procedure returning at least one result set.
            ds.Tables(0).TableName = "Export_History"

            Return ds
        Finally
            con.Close()
        End Try
    End Function

    ' CLSCompliant attribute is used because DataSets are not CLS compliant
    '    (they allow duplicate column names in joins)
    '    and CLR complains about HT4MergeDataSet as a parameter sent
    '    from a C# class to a VB one
    <CLSCompliant(False)> _
    Public Sub InsertHistoryRecord(ByVal export_desc As String, ByVal export_contents As HT4MergeDataSet, ByVal start_date As DateTime, ByVal end_date As DateTime)

        Dim con As SqlConnection = Nothing
        ' Acts as the "no date given" sentinel. A start or end date equal to 1900-01-01 leaves its
        ' criteria parameter off the call entirely instead of sending that value.
        Dim uninitialized_date As New DateTime(1900, 1, 1)

        Try
            con = New SqlConnection(connectionStr)
            con.Open()
            Dim sSelectSQL As String = "procInsertExportHistoryRecord"
            Dim sqlcmdObj As New SqlCommand(sSelectSQL, con)
            sqlcmdObj.CommandType = CommandType.StoredProcedure

            '  add parameters 
            Dim sqlParam As New SqlParameter("@facility_id", facility_id)
            sqlcmdObj.Parameters.Add(sqlParam)
            sqlParam = New SqlParameter("@export_desc", export_desc)
            sqlcmdObj.Parameters.Add(sqlParam)

            'Add the total data counts to the database
            If Not IsNothing(export_contents) Then
                ' Babies exported is the row count of the Baby table, while rows exported comes
                ' from TotalMergeRows. When export_contents is Nothing, both are sent as 0, so a
                ' history record is still written.
                sqlParam = New SqlParameter("@TOTAL_BABIES_EXPORTED", export_contents.Baby.Rows.Count)
                sqlcmdObj.Parameters.Add(sqlParam)
                sqlParam = New SqlParameter("@TOTAL_ROWS_EXPORTED", export_contents.TotalMergeRows)
                sqlcmdObj.Parameters.Add(sqlParam)
            Else
                sqlParam = New SqlParameter("@TOTAL_BABIES_EXPORTED", 0)
                sqlcmdObj.Parameters.Add(sqlParam)
                sqlParam = New SqlParameter("@TOTAL_ROWS_EXPORTED", 0)
                sqlcmdObj.Parameters.Add(sqlParam)
            End If

            'Add the start_date criteria
            If start_date <> uninitialized_date Then
                sqlParam = New SqlParameter("@start_date_criteria", start_date)
                sqlcmdObj.Parameters.Add(sqlParam)
            End If
            'Add the end_date criteria
            If end_date <> uninitialized_date Then
                sqlParam = New SqlParameter("@end_date_criteria", end_date)
                sqlcmdObj.Parameters.Add(sqlParam)
            End If

            ' Unlike the other parameters, this is the user name string passed to the constructor,
            ' not an id.
            sqlParam = New SqlParameter("@user_id", user_id)
            sqlcmdObj.Parameters.Add(sqlParam)

            ' Nothing is read back. The call only writes the history record.
            sqlcmdObj.ExecuteNonQuery()

        Finally
            con.Close()
        End Try

    End Sub


    '  used only for the Program Info export of duplicate data 
    <CLSCompliant(False)> _
    Public Sub InsertHistoryRecord(ByVal export_desc As String, ByVal BabiesExportedCount As Integer, ByVal RowsExportedCount As Integer, ByVal start_date As DateTime, ByVal end_date As DateTime)

        Dim con As SqlConnection = Nothing
        Dim uninitialized_date As New DateTime(1900, 1, 1)
        Try
            con = New SqlConnection(connectionStr)
            con.Open()
            Dim sSelectSQL As String = "procInsertExportHistoryRecord"
            Dim sqlcmdObj As New SqlCommand(sSelectSQL, con)
            sqlcmdObj.CommandType = CommandType.StoredProcedure

            '  add parameters 
            Dim sqlParam As New SqlParameter("@facility_id", facility_id)
            sqlcmdObj.Parameters.Add(sqlParam)
            sqlParam = New SqlParameter("@export_desc", export_desc)
            sqlcmdObj.Parameters.Add(sqlParam)

            ' The counts are passed through unchanged. This lets a caller record totals without
            ' building a merge dataset.
            sqlParam = New SqlParameter("@TOTAL_BABIES_EXPORTED", BabiesExportedCount)
            sqlcmdObj.Parameters.Add(sqlParam)
            sqlParam = New SqlParameter("@TOTAL_ROWS_EXPORTED", RowsExportedCount)
            sqlcmdObj.Parameters.Add(sqlParam)


            'Add the start_date criteria
            If start_date <> uninitialized_date Then

                sqlParam = New SqlParameter("@start_date_criteria", start_date)
                sqlcmdObj.Parameters.Add(sqlParam)
            End If

            'Add the end_date criteria
            If end_date <> uninitialized_date Then
                sqlParam = New SqlParameter("@end_date_criteria", end_date)
                sqlcmdObj.Parameters.Add(sqlParam)
            End If

            sqlParam = New SqlParameter("@user_id", user_id)
            sqlcmdObj.Parameters.Add(sqlParam)

            sqlcmdObj.ExecuteNonQuery()

        Finally
            con.Close()
        End Try

    End Sub

    Public Function GetCurrentDateTimeFromDatabase() As DateTime
        Dim con As SqlConnection = Nothing
        ' Starts as the local machine's clock. That value is returned if the query yields DBNull,
        ' so the result is never left unassigned.
        Dim returnDateTime As DateTime = DateTime.Now
        Try
            con = New SqlConnection(connectionStr)
            con.Open()
            ' The server's getdate() is used so timestamps come from the database clock rather
            ' than from each client machine.
            Dim sSelectSQL As String = "select getdate()"
            Dim sqlcmdObj As New SqlCommand(sSelectSQL, con)
            sqlcmdObj.CommandType = CommandType.Text

            'OK, so ExecuteScalar may return DBNull.

            Dim DBreturnValue As Object = sqlcmdObj.ExecuteScalar()

            If (Not DBreturnValue.Equals(DBNull.Value)) Then
                returnDateTime = CType(DBreturnValue, DateTime)
            End If
        Finally
            ' Runs even when ExecuteScalar throws, so the connection is released before the
            ' exception propagates.
            con.Close()
        End Try

        Return returnDateTime

    End Function

    Public Function GetLastTransferDateForFacilityFromDatabase() As DateTime
        Dim con As SqlConnection = Nothing
        ' Defaults to the same 1900-01-01 sentinel that InsertHistoryRecord treats as "unset".
        Dim returnDateTime As DateTime = New DateTime(1900, 1, 1)

        Try
            con = New SqlConnection(connectionStr)
            con.Open()
            Dim sSelectSQL As String = "funcGetMaxExportDateForFacility"
            Dim myCom As New SqlCommand(sSelectSQL, con)
            myCom.CommandType = CommandType.StoredProcedure

            ' The parameter is typed explicitly as UniqueIdentifier so the Guid is sent with that
            ' SQL type.
            Dim facidParam As New SqlParameter("@facility_id", SqlDbType.UniqueIdentifier)
            facidParam.Value = facility_id
            myCom.Parameters.Add(facidParam)

            ' adding the @return_val parameter 
            Dim returnValueParam As New SqlParameter("@end_datetime", SqlDbType.DateTime)
            ' A ReturnValue-direction parameter receives the routine's return value after
            ' execution instead of a result set.
            returnValueParam.Direction = ParameterDirection.ReturnValue
            myCom.Parameters.Add(returnValueParam)

            myCom.ExecuteNonQuery()

            ' DBNull means no export is recorded for the facility. Mapping it to 1900-01-01 lets a
            ' caller pass the result back as a start date, where InsertHistoryRecord then omits
            ' the criteria.
            If (Not IsDBNull(returnValueParam.Value)) Then
                returnDateTime = CType(returnValueParam.Value, DateTime)
            Else
                ' to handle the case where no transfer has been done so far 
                returnDateTime = New DateTime(1900, 1, 1)
            End If

            ' Returning inside Try still runs the Finally block, so the connection is closed
            ' before the value reaches the caller.
            Return returnDateTime
        Finally
            con.Close()
        End Try
    End Function
End Class '--class HTExportHistoryManager()
