' Builds and registers a SqlDataAdapter that reads and writes the links between an audiogram and
' its tests through three stored procedures. The constructor puts select, insert and delete
' commands on one adapter and maps the result columns one to one. It points every command at a
' single connection built from the passed string, then adds the adapter to the inherited
' m_Adapters collection under the key Audiogram_Consists_Of_Tests. The class sets no update
' command, so only added and deleted rows have a command to run.
Option Strict On
Option Explicit On

Namespace DataAccess

    ''' <summary>
    ''' Everything the class holds is set up once, in the constructor; the m_Adapters collection it
    ''' fills comes from DataAccessor.
    ''' </summary>
    Public Class DacAudiogramConsistsOfTests
        Inherits DataAccessor

#Region " Windows Form Designer generated code "


        ''' <summary>
        ''' These are Friend WithEvents fields, so other code in the same assembly can reach the
        ''' adapter and commands directly and handle their events.
        ''' </summary>
        Friend WithEvents sdaAudiogramConsistsOfTests As New System.Data.SqlClient.SqlDataAdapter()
        Friend WithEvents cmdSelect As New System.Data.SqlClient.SqlCommand()
        Friend WithEvents cmdInsert As New System.Data.SqlClient.SqlCommand()
        Friend WithEvents cmdDelete As New System.Data.SqlClient.SqlCommand()
        Friend WithEvents cnn As New System.Data.SqlClient.SqlConnection()

#End Region

        ''' <summary>
        ''' The connection string is only stored here and nothing is opened; a DataAdapter opens a
        ''' closed connection for Fill or Update and closes it again afterwards.
        ''' </summary>
        Sub New(ByVal ConnectionString As String)

            sdaAudiogramConsistsOfTests.DeleteCommand = cmdDelete
            sdaAudiogramConsistsOfTests.InsertCommand = cmdInsert
            sdaAudiogramConsistsOfTests.SelectCommand = cmdSelect

            ' Fill writes the first result set into a table named
            ' procAudiogramConsistsOfTestsSelect, not the registration key, and all seven columns
            ' keep their database names, so readers of the filled DataSet must use that table
            ' name.
            sdaAudiogramConsistsOfTests.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "procAudiogramConsistsOfTestsSelect", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("audiogram_id", "audiogram_id"), New System.Data.Common.DataColumnMapping("test_id", "test_id"), New System.Data.Common.DataColumnMapping("line_color", "line_color"), New System.Data.Common.DataColumnMapping("line_symbol", "line_symbol"), New System.Data.Common.DataColumnMapping("no_response_symbol", "no_response_symbol"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id")})})

            '
            'cmdSelect
            '
            Me.cmdSelect.CommandText = "[procAudiogramConsistsOfTestsSelect]"
            Me.cmdSelect.CommandType = System.Data.CommandType.StoredProcedure
            Me.cmdSelect.Connection = Me.cnn
            ' Each command carries a @RETURN_VALUE parameter that receives the procedure's integer
            ' return code after it runs.
            Me.cmdSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' This parameter has no source column, so the caller must set its Value to the
            ' audiogram GUID before filling, and the procedure receives that GUID.
            Me.cmdSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@audiogram_id", System.Data.SqlDbType.UniqueIdentifier, 16))
            '
            'cmdInsert
            '
            Me.cmdInsert.CommandText = "[procAudiogramConsistsOfTestsInsert]"
            Me.cmdInsert.CommandType = System.Data.CommandType.StoredProcedure
            Me.cmdInsert.Connection = Me.cnn
            Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' Insert parameters read the Current version of each added row; line_color is sent as
            ' Int and the two symbol columns as VarChar of up to 1024 characters.
            Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@audiogram_id", System.Data.SqlDbType.UniqueIdentifier, 16, "audiogram_id"))
            Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@test_id", System.Data.SqlDbType.UniqueIdentifier, 16, "test_id"))
            Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@line_color", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "line_color", System.Data.DataRowVersion.Current, Nothing))
            Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@line_symbol", System.Data.SqlDbType.VarChar, 1024, "line_symbol"))
            Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@no_response_symbol", System.Data.SqlDbType.VarChar, 1024, "no_response_symbol"))
            Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
            Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
            '
            'cmdDelete
            '
            Me.cmdDelete.CommandText = "[procAudiogramConsistsOfTestsDelete]"
            Me.cmdDelete.CommandType = System.Data.CommandType.StoredProcedure
            Me.cmdDelete.Connection = Me.cnn
            Me.cmdDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' Delete parameters read the Original row version, so a deleted row is matched by the
            ' audiogram_id and test_id it had when it was loaded, even if they were edited before
            ' deletion.
            Me.cmdDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@audiogram_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "audiogram_id", System.Data.DataRowVersion.Original, Nothing))
            Me.cmdDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@test_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "test_id", System.Data.DataRowVersion.Original, Nothing))
            '
            'cnn
            '
            Me.cnn.ConnectionString = ConnectionString

            ' Registering under this key lets code working through the DataAccessor base find the
            ' adapter by name.
            m_Adapters.Add("Audiogram_Consists_Of_Tests", sdaAudiogramConsistsOfTests)

        End Sub

    End Class

End Namespace
