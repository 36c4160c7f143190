' Runs table-based data access for a subclass that puts one SqlDataAdapter per table name in
' m_Adapters and named SqlCommands in m_Commands. Every Fill, Update and Execute call goes through
' PrepareCommand, which copies Hashtable values into parameters by name, stamps the current user
' into change_user_id and opens the connection. Fill and Update then close all adapter connections
' through FinishWithAdapter, while the Execute methods close their own command's connection.
' Updates need a user name, set by the second constructor or by SetSessionVariables. Errors are
' rewrapped in the Exceptions types, with the ADO.NET text kept in the message.
Imports System.Data.SqlClient
Imports System.Data

Public MustInherit Class DataAccessor
    ''' <summary>
    ''' Keyed by table name; positional indexing follows the order adapters were added, which sets
    ''' the order in which tables are filled and updated.
    ''' </summary>
    Protected m_Adapters As DataAdapterCollection ' hash table for holding all the SQL Data adapters 
    ''' <summary>
    ''' Keyed by the command name passed to ExecuteNonQuery and ExecuteScalar; an unknown name gives
    ''' Nothing, and the failure that follows surfaces as HiTrackException.
    ''' </summary>
    Protected m_Commands As Hashtable ' hash table for holding all the SQL Commands
    Dim m_hastransactions As Boolean
    ''' <summary>
    ''' Empty skips the change_user_id stamping in PrepareCommand and PrepareModifiedRowsForUser;
    ''' DoUpdate refuses both empty and "unknown".
    ''' </summary>
    Private m_Current_User_name As String = ""
    ''' <summary>
    ''' In seconds; PrepareCommand applies it only to commands whose timeout is still 30.
    ''' </summary>
    Private m_Database_timeout As Short = 60

    Public Sub New()
        m_Adapters = New DataAdapterCollection
        m_Commands = New Hashtable
        ' "unknown" lets reads run but makes DoUpdate throw until SetSessionVariables supplies a
        ' real name.
        m_Current_User_name = "unknown" ' for ease of debugging
    End Sub

    Public Sub New(ByVal current_user_name As String, ByVal database_timeout As Short)
        m_Adapters = New DataAdapterCollection
        m_Commands = New Hashtable
        m_Current_User_name = current_user_name
        m_Database_timeout = database_timeout
    End Sub
    ''' <summary>
    ''' Lets one instance be reused for another user or timeout; later PrepareCommand calls pick up
    ''' the new values.
    ''' </summary>
    Public Sub SetSessionVariables(ByVal current_user_name As String, ByVal database_timeout As Short)
        m_Current_User_name = current_user_name
        m_Database_timeout = database_timeout
    End Sub

    ''' <summary>
    ''' Returns the command itself, so the caller can read output or return parameters after the
    ''' call.
    ''' </summary>
    Public Function ExecuteNonQuery(ByVal CommandName As String, ByVal Params As Hashtable) As SqlClient.SqlCommand
        Try
            Dim cmd As SqlClient.SqlCommand
            cmd = m_Commands.Item(CommandName)
            ' Resets every parameter to DBNull before PrepareCommand, so a value from an earlier
            ' call cannot carry into this one when Params is Nothing.
            ClearCommandParamValues(cmd)
            PrepareCommand(cmd, Params)

            If cmd.Connection.State = ConnectionState.Closed Then cmd.Connection.Open()
            ' The Finally closes the connection whether or not the command throws, so none is left
            ' open between calls.
            Try
                cmd.ExecuteNonQuery()
            Finally
                cmd.Connection.Close()
            End Try
            Return (cmd)

        Catch ex As InvalidCastException
            Throw New Exceptions.InvalidCastException(ex.ToString)
        Catch ex As SqlException
            Throw New Exceptions.SQLException(ex.ToString)
        Catch ex As Exception
            Throw New Exceptions.HiTrackException(ex.ToString)
        End Try
    End Function

    Private Sub ClearCommandParamValues(ByRef cmd As SqlClient.SqlCommand)
        Dim dccParam As SqlClient.SqlParameter
        For Each dccParam In cmd.Parameters
            dccParam.Value = DBNull.Value
        Next
    End Sub

    ''' <summary>
    ''' Parameters are not reset first, so when Params is Nothing the values from the previous call
    ''' stay in place; the result is the first column of the first row, or Nothing when no row comes
    ''' back.
    ''' </summary>
    Public Function ExecuteScalar(ByVal CommandName As String, ByVal Params As Hashtable) As Object
        Try
            Dim cmd As SqlClient.SqlCommand
            cmd = m_Commands.Item(CommandName)
            PrepareCommand(cmd, Params)
            If cmd.Connection.State = ConnectionState.Closed Then cmd.Connection.Open()
            Dim value As Object = Nothing
            Try
                value = cmd.ExecuteScalar
            Finally
                cmd.Connection.Close()
            End Try
            Return value

        Catch ex As InvalidCastException
            Throw New Exceptions.InvalidCastException(ex.ToString)
        Catch ex As SqlException
            Throw New Exceptions.SQLException(ex.ToString)
        Catch ex As Exception
            Throw New Exceptions.HiTrackException(ex.ToString)

        End Try
    End Function

    ''' <summary>
    ''' Fills every registered table except the named ones; with no names given it falls into the
    ''' fill-all branch, which also clears data_set first.
    ''' </summary>
    Public Sub FillExcludeTables(ByVal data_set As System.Data.DataSet, ByVal Params As Hashtable, ByVal ParamArray TableNamesToExclude() As String)
        _Fill(data_set, Params, TableNamesToExclude, -1, True)
    End Sub

    ''' <summary>
    ''' intMaxRows caps the rows read per table, starting at row 0; -1 means no cap.
    ''' </summary>
    Public Sub Fill(ByVal intMaxRows As Integer, ByVal data_set As System.Data.DataSet, ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        _Fill(data_set, Params, TableNames, intMaxRows, False)
    End Sub

    Public Sub Fill(ByVal data_set As System.Data.DataSet, ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        _Fill(data_set, Params, TableNames, -1, False)
    End Sub

    ''' <summary>
    ''' s holds the key of the adapter being worked on, so any wrapped exception names the failing
    ''' table.
    ''' </summary>
    Private Sub _Fill(ByVal data_set As System.Data.DataSet, ByVal Params As Hashtable, ByVal TableNames() As String, ByVal intMaxRows As Integer, ByVal blnExcludeTables As Boolean)
        Dim blnTableDoesNotExist As Boolean = False
        Dim dataAdapter As SqlDataAdapter
        Dim t As Integer
        Dim strFailSafe = String.Empty
        Dim s As String = String.Empty

        Try
            ' No names means every adapter, in insertion order; the DataSet is cleared first so
            ' earlier rows are dropped rather than merged with the new ones.
            If TableNames.Length = 0 Then
                data_set.Clear()
                For t = 0 To m_Adapters.Count - 1
                    dataAdapter = m_Adapters(t)
                    s = m_Adapters.Key(dataAdapter).ToString
                    PrepareCommand(dataAdapter.SelectCommand, Params)
                    ' For example, Fill(50, ds, p, "orders") reads rows 0 to 49 into table
                    ' "orders", while the overload without intMaxRows passes -1 and reads the
                    ' whole result.
                    If intMaxRows = -1 Then
                        dataAdapter.Fill(data_set, m_Adapters.Key(dataAdapter))
                    Else
                        dataAdapter.Fill(data_set, 0, intMaxRows, m_Adapters.Key(dataAdapter))
                    End If
                Next
            ElseIf blnExcludeTables = False Then
                For t = 0 To TableNames.Length - 1
                    ' An unknown name stops the loop at once; the tables named before it are
                    ' already filled.
                    If Not m_Adapters.Contains(TableNames(t)) Then
                        blnTableDoesNotExist = True
                        strFailSafe = TableNames(t)
                        Exit For
                    End If
                    dataAdapter = m_Adapters.Item(TableNames(t))
                    s = m_Adapters.Key(dataAdapter).ToString
                    PrepareCommand(dataAdapter.SelectCommand, Params)
                    If intMaxRows = -1 Then
                        dataAdapter.Fill(data_set, TableNames(t))
                    Else
                        dataAdapter.Fill(data_set, 0, intMaxRows, TableNames(t))
                    End If
                Next
            ElseIf blnExcludeTables = True Then
                Dim strTableNamesToExclude As String
                strTableNamesToExclude = ""
                For t = 0 To TableNames.Length - 1
                    strTableNamesToExclude = strTableNamesToExclude & TableNames(t) & ","
                Next t
                For t = 0 To m_Adapters.Count - 1
                    dataAdapter = m_Adapters(t)
                    Dim tname As String = m_Adapters.Key(dataAdapter)
                    s = m_Adapters.Key(dataAdapter).ToString
                    ' An exact, case-sensitive match against the excluded names decides which
                    ' adapters are skipped.
                    If Array.IndexOf(TableNames, tname) < 0 Then
                        PrepareCommand(dataAdapter.SelectCommand, Params)
                        If intMaxRows = -1 Then
                            dataAdapter.Fill(data_set, tname)
                        Else
                            dataAdapter.Fill(data_set, 0, intMaxRows, tname)
                        End If
                    End If
                Next
            End If
        Catch ex As InvalidCastException
            Throw New Exceptions.InvalidCastException(s & vbTab & "ex=" & ex.ToString)
        Catch ex As SqlException
            Throw New Exceptions.SQLException(s & " ex=" & ex.ToString)
        Catch ex As Exception
            Throw New Exceptions.HiTrackException(s & " ex=" & ex.ToString)
        Finally
            ' Runs on success and on failure, closing every adapter connection that PrepareCommand
            ' opened.
            FinishWithAdapter(m_Adapters)
        End Try
        ' Thrown after the Try, so the catch blocks do not rewrap it as HiTrackException.
        If blnTableDoesNotExist Then Throw New Exceptions.TableDoesNotExistException("The table - " & strFailSafe & " - does not exist.")
    End Sub

    ''' <summary>
    ''' With current_user_changed_data False, the change_user_id columns of changed rows are left
    ''' alone, though PrepareCommand still sets any change_user_id command parameter.
    ''' </summary>
    Public Sub Update(ByVal data_set As System.Data.DataSet, ByVal params As Hashtable, ByVal current_user_changed_data As Boolean, ByVal ParamArray TableNames() As String)
        DoUpdate(data_set, TableNames, current_user_changed_data, params)
    End Sub
    Public Sub Update(ByVal data_set As System.Data.DataSet, ByVal params As Hashtable, ByVal ParamArray TableNames() As String)
        DoUpdate(data_set, TableNames, True, params)
    End Sub

    ''' <summary>
    ''' Without params no PrepareCommand step runs, so command timeouts stay as set and the adapters
    ''' open and close their own connections.
    ''' </summary>
    Public Sub Update(ByVal data_set As System.Data.DataSet, ByVal ParamArray TableNames() As String)
        DoUpdate(data_set, TableNames, True)
    End Sub
    ''' <summary>
    ''' Writes the current user into change_user_id on every Added or Modified row of each table
    ''' that has that column, before the adapters send them.
    ''' </summary>
    Private Sub PrepareModifiedRowsForUser(ByRef ds As DataSet)
        Dim t As DataTable
        Dim i As Integer
        Dim rows() As DataRow
        If m_Current_User_name = String.Empty Then
            Return
        End If
        For Each t In ds.Tables
            If t.Columns.Contains("change_user_id") Then
                ' The empty filter and sort select all rows in the given states; Deleted rows are
                ' not stamped.
                rows = t.Select("", "", DataViewRowState.Added Or DataViewRowState.ModifiedCurrent)
                For i = 0 To rows.Length - 1
                    rows(i).Item("change_user_id") = m_Current_User_name
                Next
            End If
        Next
    End Sub

    Private Property Transaction() As Boolean
        Get
            Return m_hastransactions
        End Get
        Set(ByVal Value As Boolean)
            m_hastransactions = Value
        End Set
    End Property

    ''' <summary>
    ''' dbce collects SQL errors numbered 52225 instead of stopping on them; it is thrown from the
    ''' Finally once connections are closed.
    ''' </summary>
    Private Sub DoUpdate(ByVal data_set As System.Data.DataSet, ByVal TableNames() As String, ByVal update_change_user_id As Boolean, Optional ByVal params As Hashtable = Nothing)
        Dim dac As SqlDataAdapter
        Dim x As Integer
        Dim dbce As New HiTrack_4.BusinessLayer.Exceptions.DBConcurrencyException

        ' Checked before any row is stamped or sent.
        If m_Current_User_name = "" OrElse m_Current_User_name = "unknown" Then
            Throw New Exceptions.IllegalParameterException("Programming Error: Current User name not set in BL Object")
        End If
        ' Stamping changes the DataSet rows in place, so the stamped values stay even if the
        ' update then fails.
        If update_change_user_id Then PrepareModifiedRowsForUser(data_set)
        Try
            If TableNames.Length = 0 Then
                For x = 0 To (m_Adapters.Count - 1)
                    dac = m_Adapters(x)
                    ' This Try is per adapter, so a 52225 error on one table is recorded and the
                    ' loop moves on to the next adapter.
                    Try
                        If Not (params Is Nothing) Then
                            If dac.UpdateCommand IsNot Nothing Then PrepareCommand(dac.UpdateCommand, params)
                            If dac.InsertCommand IsNot Nothing Then PrepareCommand(dac.InsertCommand, params)
                            If dac.DeleteCommand IsNot Nothing Then PrepareCommand(dac.DeleteCommand, params)
                        End If
                        dac.Update(data_set, CType(m_Adapters.Key(dac), String))

                    Catch ex As DBConcurrencyException
                        ' A concurrency error whose message reports zero affected records becomes
                        ' DBNonExistantRowException naming the adapter's select text; other
                        ' concurrency errors are rethrown unchanged.
                        If InStr(UCase(ex.Message), "COMMAND AFFECTED 0 RECORDS.", CompareMethod.Text) Then
                            Throw New Exceptions.DBNonExistantRowException("DA for" & dac.SelectCommand.CommandText & ", ex = " & ex.ToString)
                        Else
                            Throw ex
                        End If
                    Catch ex As SqlException
                        If ex.Number = 52225 Then
                            dbce.AddError(ex.ToString)
                        Else
                            Throw New Exceptions.SQLException("DA" & vbTab & "for" & dac.SelectCommand.CommandText & "," & vbTab & "ex =" & vbTab & ex.ToString)
                        End If
                    Catch ex As Exception
                        If dac IsNot Nothing AndAlso dac.SelectCommand IsNot Nothing Then
                            Throw New Exceptions.HiTrackException("Cmd=" & dac.SelectCommand.CommandText & ex.ToString)
                        Else
                            Throw New Exceptions.HiTrackException(ex.ToString)
                        End If
                    End Try
                Next
            Else
                ' Here one Try wraps the whole loop, so the first error, even a recorded 52225,
                ' ends it and later tables are not updated.
                Try
                    Dim iCount As Integer
                    For iCount = 0 To (TableNames.Length - 1)
                        If Not (m_Adapters.Contains(TableNames(iCount))) Then
                            ' Thrown inside the Try, so the general catch rewraps it as
                            ' HiTrackException.
                            Throw New Exceptions.TableDoesNotExistException("The table - " & TableNames(iCount) & vbTab & "- does not exist.")
                        End If
                        dac = m_Adapters.Item(TableNames(iCount))
                        If Not (params Is Nothing) Then
                            If Not (dac.UpdateCommand Is Nothing) Then PrepareCommand(dac.UpdateCommand, params)
                            If Not (dac.InsertCommand Is Nothing) Then PrepareCommand(dac.InsertCommand, params)
                            If Not (dac.DeleteCommand Is Nothing) Then PrepareCommand(dac.DeleteCommand, params)
                        End If
                        dac.Update(data_set, TableNames(iCount))
                    Next
                Catch ex As DBConcurrencyException
                    If InStr(UCase(ex.Message), "COMMAND AFFECTED 0 RECORDS.", CompareMethod.Text) > 0 Then
                        Throw New Exceptions.DBNonExistantRowException(ex.ToString)
                    Else
                        Throw ex
                    End If
                Catch ex As SqlException
                    If ex.Number = 52225 Then
                        dbce.AddError(ex.ToString)
                    Else
                        Throw New Exceptions.SQLException(ex.ToString)
                    End If
                Catch ex As Exception
                    Throw New Exceptions.HiTrackException(ex.ToString)
                End Try

            End If

        Finally
            FinishWithAdapter(m_Adapters)
            ' Errors.Count converts to Boolean, so any nonzero count throws the collected errors,
            ' and only after connections are closed.
            If dbce.Errors.Count Then Throw dbce
        End Try
    End Sub
    ''' <summary>
    ''' Closes the open connection of each of the four commands of every adapter; a failure skips
    ''' that adapter's remaining commands, but the loop goes on to the next adapter.
    ''' </summary>
    Private Sub FinishWithAdapter(ByRef dac As DataAdapterCollection)
        Dim dacAdapter As SqlDataAdapter
        Dim t As Integer
        For t = 0 To dac.Count - 1
            dacAdapter = dac(t)
            If dacAdapter Is Nothing Then
            Else
                Try
                    If Not (dacAdapter.SelectCommand Is Nothing) Then
                        If dacAdapter.SelectCommand.Connection IsNot Nothing AndAlso _
                        dacAdapter.SelectCommand.Connection.State = ConnectionState.Open Then
                            dacAdapter.SelectCommand.Connection.Close()
                        End If
                    End If
                    If Not (dacAdapter.InsertCommand Is Nothing) Then
                        If dacAdapter.InsertCommand.Connection IsNot Nothing AndAlso _
                        dacAdapter.InsertCommand.Connection.State = ConnectionState.Open Then
                            dacAdapter.InsertCommand.Connection.Close()
                        End If
                    End If
                    If Not (dacAdapter.UpdateCommand Is Nothing) Then
                        If dacAdapter.UpdateCommand.Connection IsNot Nothing AndAlso _
                        dacAdapter.UpdateCommand.Connection.State = ConnectionState.Open Then
                            dacAdapter.UpdateCommand.Connection.Close()
                        End If
                    End If
                    If Not (dacAdapter.DeleteCommand Is Nothing) Then
                        If dacAdapter.DeleteCommand.Connection IsNot Nothing AndAlso _
                        dacAdapter.DeleteCommand.Connection.State = ConnectionState.Open Then
                            dacAdapter.DeleteCommand.Connection.Close()
                        End If
                    End If
                Catch ex As Exception
                    ' Dont worry about it
                End Try
            End If
        Next
    End Sub
    Private Sub PrepareCommand(ByRef cmd As SqlClient.SqlCommand, Optional ByVal Params As Hashtable = Nothing)
        ' Only a timeout still at 30, the SqlCommand default, is raised: with m_Database_timeout
        ' 60 it becomes 60, while a command set to 45, or a session timeout of 20, leaves it
        ' unchanged.
        If cmd.CommandTimeout = 30 AndAlso cmd.CommandTimeout < m_Database_timeout Then
            cmd.CommandTimeout = m_Database_timeout
        End If
        If Not IsNothing(Params) AndAlso Not IsNothing(cmd) Then
            Dim dccParam As SqlClient.SqlParameter
            For Each dccParam In cmd.Parameters
                Dim strName As String = dccParam.ParameterName.Substring(1)
                If Params.Contains(strName) Then
                    If Params.Item(strName) Is Nothing Then
                        dccParam.Value = DBNull.Value
                    Else
                        dccParam.Value = Params.Item(strName)
                    End If
                Else
                    'should not ever happen but for now
                    dccParam.Value = DBNull.Value
                End If
                ' Applied last, so the current user overrides any change_user_id value passed in
                ' Params.
                If m_Current_User_name <> String.Empty Then
                    If strName = "change_user_id" Then dccParam.Value = m_Current_User_name
                End If
            Next
        End If
        ' The connection is left open here; the callers close it afterwards.
        If Not (cmd.Connection Is Nothing) AndAlso cmd.Connection.State = ConnectionState.Closed Then cmd.Connection.Open()

    End Sub
    ''' <summary>
    ''' Returns a reader on the table's select command, which the caller must close along with its
    ''' connection; PrepareCommand opens that connection only when htParams is given.
    ''' </summary>
    Private Function ExecuteReader(ByVal strTableName As String, ByVal htParams As Hashtable) As SqlClient.SqlDataReader
        Dim dataAdapter, adapter As SqlClient.SqlDataAdapter
        Dim cmd As SqlClient.SqlCommand

        If Not m_Adapters.Contains(strTableName) Then
            Throw New Exceptions.TableDoesNotExistException("The table" & vbTab & "- " & strTableName & " - does not exist.")
        End If
        ' get the data adapter
        dataAdapter = m_Adapters.Item(strTableName)

        ' prepare the select command

        If Not (htParams Is Nothing) Then
            adapter = dataAdapter
            cmd = adapter.SelectCommand
            PrepareCommand(cmd, htParams)
            adapter.SelectCommand = cmd
        End If

        Return dataAdapter.SelectCommand.ExecuteReader

    End Function

End Class
