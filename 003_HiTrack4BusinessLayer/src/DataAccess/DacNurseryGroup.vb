Imports System.Data.SqlClient
Namespace DataAccess
    ''' <summary>
    ''' Data accessor for nursery groups and the nurseries in or not in a group. Load only; each
    ''' adapter is registered under its table name.
    ''' </summary>
    Public Class DacNurseryGroup
        Inherits DataAccessor
        ''' <summary>
        ''' sdaNurseryGroup has only a select command, so calling Update on it with an added,
        ''' changed or deleted row throws InvalidOperationException and writes nothing.
        ''' </summary>
        Protected WithEvents sdaNurseryGroup As SqlDataAdapter
        Protected WithEvents SqlSelectCommand1 As SqlCommand
        Protected WithEvents sdaNurseryInGroup As SqlDataAdapter
        Protected WithEvents SqlSelectCommand2 As SqlCommand
        Protected WithEvents sdaNurseryNotInGroup As SqlDataAdapter
        Protected WithEvents SqlSelectCommand3 As SqlCommand
        ''' <summary>
        ''' One connection object serves all three select commands. It is created here unopened, and
        ''' a data adapter's Fill opens a closed connection for the call and closes it again
        ''' afterwards.
        ''' </summary>
        Protected WithEvents SqlConnection1 As SqlConnection
#Region " Web Form Designer Generated Code "
        ''' <summary>
        ''' Builds the commands and adapters and points every command at the one connection. No
        ''' database call is made, so an unreachable server first shows up on the first fill. A
        ''' connection string with bad syntax is rejected when it is assigned to the connection
        ''' below.
        ''' </summary>
        Public Sub New(ByVal ConnectionString As String)
            MyBase.New()
            Me.sdaNurseryGroup = New System.Data.SqlClient.SqlDataAdapter()
            Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
            Me.sdaNurseryInGroup = New System.Data.SqlClient.SqlDataAdapter()
            Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
            Me.sdaNurseryNotInGroup = New System.Data.SqlClient.SqlDataAdapter()
            Me.SqlSelectCommand3 = New System.Data.SqlClient.SqlCommand()
            Me.SqlConnection1 = New SqlConnection()
            '
            'sdaNurseryGroup
            '
            Me.sdaNurseryGroup.SelectCommand = Me.SqlSelectCommand1
            ' Fill names the first result set "Table"; this mapping renames it to
            ' procNurseryGroupSelect in the target DataSet. The column mappings are identities.
            ' Any extra column the procedure returns is still added, under its own name, because
            ' the adapter keeps the default Passthrough and Add behaviour for unmapped items.
            Me.sdaNurseryGroup.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "procNurseryGroupSelect", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("date_obsoleted", "date_obsoleted"), New System.Data.Common.DataColumnMapping("description", "description")})})
            '
            'SqlSelectCommand1
            '
            Me.SqlSelectCommand1.CommandText = "[procNurseryGroupSelect]"
            Me.SqlSelectCommand1.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlSelectCommand1.Connection = Me.SqlConnection1
            ' The return-value parameter receives the procedure's RETURN status after the call and
            ' has no source column, so no DataRow feeds it. Size 4 and precision 10 describe an
            ' Int32: 2147483647 has ten digits.
            Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            '
            'sdaNurseryInGroup
            '
            Me.sdaNurseryInGroup.SelectCommand = Me.SqlSelectCommand2
            ' In-group rows carry only the link pair group_id and nursery_id, not nursery details.
            Me.sdaNurseryInGroup.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "procNurseryInGroupSelect", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("group_id", "group_id"), New System.Data.Common.DataColumnMapping("nursery_id", "nursery_id")})})
            '
            'SqlSelectCommand2
            '
            Me.SqlSelectCommand2.CommandText = "[procNurseryInGroupSelect]"
            Me.SqlSelectCommand2.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlSelectCommand2.Connection = Me.SqlConnection1
            Me.SqlSelectCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' @group_id has no source column, so the caller sets its Value before a fill. Left at
            ' Nothing, it is not sent, and the procedure's own default applies if it has one. Size
            ' 16 is the byte length of a uniqueidentifier.
            Me.SqlSelectCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@group_id", System.Data.SqlDbType.UniqueIdentifier, 16))
            '
            'sdaNurseryNotInGroup
            '
            Me.sdaNurseryNotInGroup.SelectCommand = Me.SqlSelectCommand3
            ' Uses the same two columns as the in-group list but a different DataSet table name.
            ' One DataSet can therefore hold both lists side by side.
            Me.sdaNurseryNotInGroup.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "procNurseryNotInGroup", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("group_id", "group_id"), New System.Data.Common.DataColumnMapping("nursery_id", "nursery_id")})})
            '
            'SqlSelectCommand3
            '
            Me.SqlSelectCommand3.CommandText = "[procNurseryNotInGroup]"
            Me.SqlSelectCommand3.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlSelectCommand3.Connection = Me.SqlConnection1
            Me.SqlSelectCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' This @group_id is a separate object from SqlSelectCommand2's. Filling both lists for
            ' one group means setting the same Guid on each.
            Me.SqlSelectCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@group_id", System.Data.SqlDbType.UniqueIdentifier, 16))
            '
            'SqlConnection1
            '
            Me.SqlConnection1.ConnectionString = ConnectionString
            '
            'Add Adapters to Global Collection
            '
            m_Adapters.Add("procNurseryGroupSelect", sdaNurseryGroup)
            ' Each key is the same string as the DataSet table name in that adapter's mapping. A
            ' rename has to change the mapping and the key together to keep them equal.
            m_Adapters.Add("procNurseryInGroupSelect", sdaNurseryInGroup)
            m_Adapters.Add("procNurseryNotInGroup", sdaNurseryNotInGroup)
        End Sub
#End Region
    End Class
End Namespace
