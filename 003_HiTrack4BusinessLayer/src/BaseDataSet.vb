' Provides a DataSet base class whose rows are added, changed and deleted by table name, with
' field values supplied as a Hashtable keyed by column name. AddRow and ModifyRow both pass
' through UpdateFields, which copies only the entries whose keys match column names in the target
' table. ModifyRow and DeleteRow each have an Object overload that turns any key into an Object
' array and hands it to the array overload, which locates the row with Rows.Find. Fill, Update and
' SetSessionVariables always throw IllegalParameterException here. GetNextGuid is a shared helper
' that gets a new Guid from the database over its own connection.
Imports System.Data.SqlClient

Imports HiTrack_4.Common
Imports HiTrack_4.BusinessLayer.Exceptions
Imports HiTrack_4.BusinessLayer.DataAccess

Public MustInherit Class BaseDataSet
    Inherits DataSet
    Public Sub New()
        'Empty by design
    End Sub
#Region " Fill Routines "
    ' These routines are used to fill the dataset with data from the database

    Public Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        ' Params and TableNames are ignored, and the exception is raised on every call.
        Throw New Exceptions.IllegalParameterException("Fill cannot be called on base data set")
    End Sub
#End Region
#Region " Update Routines "
    Public Sub Update(ByVal ParamArray TableNames() As String)
        ' The message names DataSetName so the caller can tell which data set was asked to update.
        Throw New Exceptions.IllegalParameterException("Update not implemented for " & Me.DataSetName)
    End Sub

    Public Sub SetSessionVariables(ByVal current_user_name As String, ByVal database_timeout As Int16)
        Throw New Exceptions.IllegalParameterException("Session Variables not implemented for " & Me.DataSetName)
    End Sub

#End Region
#Region " Update Control Routines "
    ' These routines are used to update data within the dataset in a predetermined way.
    ' Any complex updating should be done in ___BL objects (which are Data Acess Layer objects).
    ' Any update routines that just list a set of fields can be performed in the DSLayer objects (ApplicationLayer)

    Public Sub AddRow(ByVal TableName As String, Optional ByVal Params As Hashtable = Nothing)
        ' Fields are set before Rows.Add, so the row joins the table already holding its values,
        ' in Added state. With Params = Nothing the row keeps the column defaults. For example,
        ' Params {"name": "X", "extra": 1} on a table that has only a "name" column sets name and
        ' ignores extra.
        If Not Me.Tables.Contains(TableName) Then Throw New TableDoesNotExistException("The table - " & TableName & " - does not exist.")
        Dim rowToAdd As DataRow
        With Me.Tables(TableName)
            rowToAdd = .NewRow
            UpdateFields(rowToAdd, TableName, Params)
            .Rows.Add(rowToAdd)
        End With
    End Sub

    Public Sub ModifyRow(ByVal keyValue As Object, ByVal TableName As String, Optional ByVal Params As Hashtable = Nothing)
        Dim Index As Integer
        ' A late-bound array is copied element by element into an Object() so that the array
        ' overload is chosen. A single value such as a Guid is wrapped as kV(0).
        If keyValue.GetType.IsArray Then
            Dim kV(keyValue.Length - 1) As Object
            For Index = 0 To kV.Length - 1
                kV(Index) = keyValue(Index)
            Next
            ModifyRow(kV, TableName, Params)
        Else
            Dim kV(0) As Object : kV(0) = keyValue
            ModifyRow(kV, TableName, Params)
        End If
    End Sub

    Public Sub ModifyRow(ByVal keyValue() As Object, ByVal TableName As String, Optional ByVal Params As Hashtable = Nothing)
        If Not Me.Tables.Contains(TableName) Then Throw New TableDoesNotExistException("The table - " & TableName & " - does not exist.")
        Dim rowToModify As DataRow
        With Me.Tables(TableName)
            ' Rows.Find needs a primary key on the table, with key values given in key-column
            ' order.
            rowToModify = .Rows.Find(keyValue)
            If Not (rowToModify Is Nothing) Then
                UpdateFields(rowToModify, TableName, Params)
            Else
                ' The message lists each key part on its own line. For example, key {5, "A"} gives
                ' "Row not found!  Key =", then "5", then "A".
                Dim errMsg As String = "Row not found!  Key = " & vbCrLf
                Dim n As Integer
                For n = 0 To keyValue.Length - 1
                    errMsg = errMsg & keyValue(n).ToString & vbCrLf
                Next
                Throw New Exceptions.DBNonExistantRowException(errMsg)
            End If
        End With
    End Sub

    Public Sub DeleteRow(ByVal keyValue As Object, ByVal TableName As String)
        Dim Index As Integer
        ' Keys are normalized the same way as in ModifyRow before the array overload runs.
        If keyValue.GetType.IsArray Then
            Dim kV(keyValue.Length - 1) As Object
            For Index = 0 To kV.Length - 1
                kV(Index) = keyValue(Index)
            Next
            DeleteRow(kV, TableName)
        Else
            Dim kV(0) As Object : kV(0) = keyValue
            DeleteRow(kV, TableName)
        End If
    End Sub

    Public Sub DeleteRow(ByVal keyValue() As Object, ByVal TableName As String)
        If Not Me.Tables.Contains(TableName) Then Throw New TableDoesNotExistException("The table - " & TableName & " - does not exist.")
        Dim rowToDelete As DataRow
        With Me.Tables(TableName)
            rowToDelete = .Rows.Find(keyValue)
            If Not (rowToDelete Is Nothing) Then
                ' DataRow.Delete removes a row that is still in Added state outright. Any other
                ' row is only marked Deleted until AcceptChanges or an update runs.
                rowToDelete.Delete()
            Else
                Dim errMsg As String = "Row not found!  Key = " & vbCrLf
                Dim n As Integer
                For n = 0 To keyValue.Length - 1
                    errMsg = errMsg & keyValue(n).ToString & vbCrLf
                Next
                Throw New Exceptions.DBNonExistantRowException(errMsg)
            End If
        End With
    End Sub
#End Region

    Public Shared Function GetNextGuid(ByRef ConnectionString As String) As Guid
        Dim sqlCmd As New SqlCommand
        With sqlCmd
            .CommandType = CommandType.StoredProcedure
            .CommandText = "procGetNextGuid"
            .Connection = New SqlConnection(ConnectionString)
            Try
                ' A 16-byte UniqueIdentifier output parameter that allows nulls.
                .Parameters.Add(New SqlParameter("@NextID", SqlDbType.UniqueIdentifier, 16, ParameterDirection.Output, True, 10, 0, "", DataRowVersion.Current, Nothing))
                .Connection.Open()
                .ExecuteNonQuery()
                GetNextGuid = CType(.Parameters("@NextID").Value, Guid)
            Finally
                .Connection.Close()
                sqlCmd.Dispose()
            End Try
        End With
    End Function

    ''' <summary>
    ''' Loops over the table's columns rather than over the Hashtable, so Params keys that match no
    ''' column are dropped. Columns that are absent from Params keep their current value.
    ''' </summary>
    Private Sub UpdateFields(ByRef drwRow As DataRow, ByVal TableName As String, Optional ByVal Params As Hashtable = Nothing)
        If Params Is Nothing Then Exit Sub
        Dim tblTempTable As DataTable
        Dim n As Int16
        tblTempTable = Me.Tables(TableName)
        For n = 0 To tblTempTable.Columns.Count - 1
            With tblTempTable
                If Params.Contains(.Columns(n).ColumnName) Then
                    ' Nothing and DBNull.Value both store DBNull. Because Or evaluates both sides,
                    ' both lookups always run.
                    If Params.Item(.Columns(n).ColumnName) Is System.DBNull.Value Or Params.Item(.Columns(n).ColumnName) Is Nothing Then
                        drwRow(n) = System.Convert.DBNull
                    Else
                        drwRow(n) = Params.Item(.Columns(n).ColumnName)
                    End If
                End If
            End With
        Next
        tblTempTable = Nothing
    End Sub

    ''' <summary>
    ''' Removes rows from every table whose name is not listed; the schemas stay. Called with no
    ''' names, it empties every table.
    ''' </summary>
    Public Sub ClearExcludeTables(ByVal ParamArray TableNamesToExclude() As String)
        Dim n, m As Int16
        For n = 0 To Me.Tables.Count - 1
            Dim excluded As Boolean = False
            For m = 0 To TableNamesToExclude.Length - 1
                ' Exclusion needs an exact match through the VB "=" string comparison.
                If TableNamesToExclude(m) = Me.Tables(n).TableName Then excluded = True
            Next
            If Not excluded Then Me.Tables(n).Clear()
        Next
    End Sub

    ''' <summary>
    ''' Serialization constructor that passes info, context and ConstructSchema straight to the
    ''' DataSet base.
    ''' </summary>
    Public Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext, ByVal ConstructSchema As Boolean)
        MyBase.New(info, context, ConstructSchema)
    End Sub

End Class
