' Wraps a validated database connection to read the schema version and the history log, and to
' record history entries either directly through a stored procedure or as an exec script string.
' The two-argument insert overload first queries the current version, which adds a second
' stored-procedure call.
Option Explicit On
Option Strict On

Public Class Database_History

    Protected dcConnection As DataAccess.DatabaseConnection


    Public Sub New(ByVal ConnectionString As String)
        dcConnection = New DataAccess.DatabaseConnection(ConnectionString)

        ' Throwing here means every constructed instance holds a connection that passed
        ' validation.
        If Not dcConnection.ValidateConnection(False) Then
            Throw New Exceptions.HiTrackException("Could not validate database connection.  Please restart HI*TRACK, log back in, and try this operation again.")
        End If
    End Sub


    Public Function GetDatabaseVersion() As Short
        Dim dsTemp As New DataSet

        dcConnection.Fill_StoredProcedure("procDatabaseVersion", dsTemp)

        ' Only the first column of the first row is read, so the procedure's result is treated as
        ' one scalar value.
        If dsTemp.Tables(0).Rows(0).IsNull(0) Then
            Throw New Exceptions.IllegalParameterException("Could not load query database version.  (procDatabaseVersion returned NULL)")
        End If

        ' CType throws OverflowException for values outside -32768 to 32767.
        Return CType(dsTemp.Tables(0).Rows(0).Item(0), Short)
    End Function


    Public Function GetDatabaseHistory() As DataTable
        Dim dsTemp As New DataSet

        dcConnection.Fill_StoredProcedure("procDatabaseHistoryList", dsTemp)
        dsTemp.Tables(0).TableName = "Database_History"

        Return dsTemp.Tables(0)
    End Function


    Public Function InsertDatabaseHistoryEntry(ByVal Category As String, ByVal Details As String) As Boolean
        Return InsertDatabaseHistoryEntry(Category, Details, GetDatabaseVersion())
    End Function
    Public Function InsertDatabaseHistoryEntry(ByVal Category As String, ByVal Details As String, ByVal DB_Version As Short) As Boolean
        ' Overlong text is cut rather than rejected, so a 600-character detail keeps its first
        ' 500.
        If Category.Length > 50 Then Category = Category.Substring(0, 50)
        If Details.Length > 500 Then Details = Details.Substring(0, 500)

        With dcConnection.ParameterCollection
            ' The collection belongs to the shared connection, so parameters left by earlier calls
            ' are cleared first.
            .Clear()
            .Add(New SqlClient.SqlParameter("@Category", Category))
            .Add(New SqlClient.SqlParameter("@Details", Details))
            .Add(New SqlClient.SqlParameter("@DB_Version", DB_Version))
        End With

        ' Success means the procedure reported at least one affected row.
        Return (dcConnection.ExecuteNonQuery_StoredProcedure("procDatabaseHistoryInsert") > 0)
    End Function


    Public Function GenerateDatabaseHistoryInsertEntryScript(ByVal Category As String, ByVal Details As String, ByVal DB_Version As Short) As String
        If Category.Length > 50 Then Category = Category.Substring(0, 50)
        If Details.Length > 500 Then Details = Details.Substring(0, 500)

        ' Doubling quotes keeps text inside the SQL literal: it's becomes 'it''s'.
        Return "exec procDatabaseHistoryInsert '" & Category.Replace("'", "''") & "', '" & Details.Replace("'", "''") & "', " & DB_Version
    End Function

End Class
