' Runs text commands and stored procedures against SQL Server through one SqlConnection, one
' SqlDataAdapter and one SqlCommand that every method shares. Initialize wires the command to the
' connection and sets it as the adapter's select command, so the Fill methods only change the
' command's text and type before filling. Each call opens the connection if it is not already open
' and closes it at the end. Text methods clear the shared parameters first; the stored-procedure
' methods keep them, so callers add parameters through ParameterCollection beforehand.
Imports HiTrack_4.BusinessLayer.DataAccess

Namespace DataAccess


    Public Class DatabaseConnection

        Public Sub New(ByVal DatabaseConnectionString As String)
            MyBase.New()
            Initialize(DatabaseConnectionString)
        End Sub

        Private DBConnection As SqlClient.SqlConnection
        Private daLookup As SqlClient.SqlDataAdapter
        Private cmdLookup As SqlClient.SqlCommand

        Private Sub Initialize(ByVal DatabaseConnectionString As String)
            DBConnection = New SqlClient.SqlConnection(DatabaseConnectionString)
            daLookup = New SqlClient.SqlDataAdapter
            cmdLookup = New SqlClient.SqlCommand
            cmdLookup.Parameters.Clear()
            cmdLookup.CommandType = CommandType.Text
            cmdLookup.CommandTimeout = 300
            cmdLookup.Connection = DBConnection
            daLookup.SelectCommand = cmdLookup
        End Sub
        ''' <summary>
        ''' Exposes the shared command's parameters; anything added here is used by the next
        ''' stored-procedure call and wiped by the next text call or Update.
        ''' </summary>
        Public ReadOnly Property ParameterCollection() As SqlClient.SqlParameterCollection
            Get
                Return cmdLookup.Parameters
            End Get
        End Property

        Public Sub Fill(ByVal CommandText As String, ByRef DataSetToFill As DataSet)
            If DBConnection.State <> ConnectionState.Open Then
                DBConnection.Open()
            End If
            ' The ByRef argument is replaced by a fresh DataSet, so tables the caller passed in
            ' are not kept; each result set becomes a table with the adapter's default name.
            DataSetToFill = New DataSet()
            cmdLookup.Parameters.Clear()
            cmdLookup.CommandType = CommandType.Text
            cmdLookup.CommandText = CommandText
            daLookup.Fill(DataSetToFill)
            DBConnection.Close()
        End Sub
        Public Sub Fill(ByVal CommandText As String, ByRef DataSetToFill As DataSet, ByVal SrcTableMapping As String)
            If DBConnection.State <> ConnectionState.Open Then
                DBConnection.Open()
            End If
            DataSetToFill = New DataSet()
            cmdLookup.Parameters.Clear()
            cmdLookup.CommandType = CommandType.Text
            cmdLookup.CommandText = CommandText
            daLookup.Fill(DataSetToFill, SrcTableMapping)
            DBConnection.Close()
        End Sub
        Public Sub ExecuteNonQuery(ByVal CommandText As String)
            If DBConnection.State <> ConnectionState.Open Then
                DBConnection.Open()
            End If
            cmdLookup.Parameters.Clear()
            cmdLookup.CommandType = CommandType.Text
            cmdLookup.CommandText = CommandText
            cmdLookup.ExecuteNonQuery()
            DBConnection.Close()
        End Sub
        Public Function ExecuteNonQuery_StoredProcedure(ByVal ProcedureName As String) As Long
            If DBConnection.State <> ConnectionState.Open Then
                DBConnection.Open()
            End If
            cmdLookup.CommandType = CommandType.StoredProcedure
            cmdLookup.CommandText = ProcedureName
            Dim retVal As Long = 1
            retVal = cmdLookup.ExecuteNonQuery()
            DBConnection.Close()
            Return retVal
        End Function
        Public Sub Fill_StoredProcedure(ByVal ProcedureName As String, ByRef DataSetToFill As DataSet)
            If DBConnection.State <> ConnectionState.Open Then
                DBConnection.Open()
            End If
            cmdLookup.CommandType = CommandType.StoredProcedure
            cmdLookup.CommandText = ProcedureName

            DataSetToFill = New DataSet()
            daLookup.Fill(DataSetToFill)
            DBConnection.Close()
        End Sub
        Public Sub Fill_StoredProcedure(ByVal ProcedureName As String, ByRef DataSetToFill As DataSet, ByVal SrcTableMapping As String)
            If DBConnection.State <> ConnectionState.Open Then
                DBConnection.Open()
            End If
            cmdLookup.CommandType = CommandType.StoredProcedure
            cmdLookup.CommandText = ProcedureName
            DataSetToFill = New DataSet()
            daLookup.Fill(DataSetToFill, SrcTableMapping)
            DBConnection.Close()
        End Sub

        Public Sub Update(ByVal TableToUpdate As String, ByVal NewData As DataTable)
            Dim WasClosed As Boolean = (DBConnection.State <> ConnectionState.Open)
            If WasClosed Then DBConnection.Open()

            cmdLookup.Parameters.Clear()
            Dim daUpdate As New DataSet()
            ' A temporary select over the whole target table replaces the shared command, so the
            ' command builder below can derive an INSERT from it.
            daLookup.SelectCommand = New SqlClient.SqlCommand("SELECT * FROM " & TableToUpdate, DBConnection)
            Try
                Dim cb As New SqlClient.SqlCommandBuilder(daLookup)
                ' This reads the table's rows as well as its columns; the rows are cleared next,
                ' and only the column layout is kept for the copy.
                daLookup.Fill(daUpdate)

                'Only the new data is inserted: the local copy is cleared, and the caller deletes the rows it replaces
                daUpdate.Tables(0).Rows.Clear()
                For Each rw As DataRow In NewData.Rows
                    Dim NewRow As DataRow = daUpdate.Tables(0).NewRow
                    ' Values are copied by position, so NewData's columns must match the database
                    ' table's columns in order and count; every copied row is in Added state and
                    ' becomes an INSERT.
                    NewRow.ItemArray = rw.ItemArray
                    daUpdate.Tables(0).Rows.Add(NewRow)
                Next

                daLookup.Update(daUpdate.Tables(0))
            Finally
                ' Restoring the shared command keeps later Fill and stored-procedure calls working
                ' even when the insert fails.
                daLookup.SelectCommand = cmdLookup
            End Try
            DBConnection.Close()
        End Sub

        ''' <summary>
        ''' Returns False instead of throwing: any exception inside the Try, such as a failed open
        ''' or a missing result table, yields False.
        ''' </summary>
        Public Function ValidateConnection(Optional ByVal require_master As Boolean = False) As Boolean
            ' Makes sure that the connection we have is still valid in the
            ' SQL server and doesn't need to be reinitiated.
            Dim ds As New DataSet
            Try
                If Not DBConnection Is Nothing AndAlso _
                    Not cmdLookup Is Nothing Then
                    ' OK.  It's there
                Else
                    Initialize(DBConnection.ConnectionString)
                End If
                If require_master Then
                    ' Check to see if it's really connected to the Master database.
                    If DBConnection.State <> ConnectionState.Open Then
                        DBConnection.Open()
                    End If
                    ' Fill sends the procedure name as a text batch, which SQL Server runs as a
                    ' call because it is the only statement; Fill also clears the parameters,
                    ' swaps ds for a new DataSet and closes the connection itself.
                    Fill("sp_MShasdbaccess", ds)
                    DBConnection.Close()
                    ' Passes only when the first result table has a row whose dbname is master; a
                    ' result without such a row gives False, and one without a dbname column
                    ' raises an error that the Catch turns into False.
                    If ds.Tables(0).Select("dbname='master'").Length = 0 Then
                        'No master.  This is bad.
                        Return False
                    End If

                Else
                    ' We don't require master.  Just pass through
                End If

            Catch ex As Exception
                Return False
            End Try
            Return True
        End Function

        Public Sub Dispose()
            DBConnection.Close()
            daLookup.Dispose()
            cmdLookup.Dispose()
            DBConnection.Close()
        End Sub

        Public ReadOnly Property ConnectedDatabase() As String
            Get
                Return DBConnection.Database
            End Get
        End Property

        Public ReadOnly Property ConnectionString() As String
            Get
                Return DBConnection.ConnectionString
            End Get
        End Property


        ''' <summary>
        ''' Applies only to the shared command (300 seconds after Initialize), so it governs the
        ''' Fill and Execute methods but not the temporary select built inside Update.
        ''' </summary>
        Public Property Timeout() As Integer
            Get
                Return cmdLookup.CommandTimeout
            End Get
            Set(ByVal value As Integer)
                cmdLookup.CommandTimeout = value
            End Set
        End Property

    End Class

End Namespace
