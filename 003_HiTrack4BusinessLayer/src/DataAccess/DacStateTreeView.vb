Imports System.Data.SqlClient
Namespace DataAccess
    ''' <summary>
    ''' Data accessor for the state tree: the states with their baby counts for a facility or group
    ''' between two dates. Load only.
    ''' </summary>
    Public Class DacStateTreeView
        Inherits DataAccessor
        ''' <summary>
        ''' The single adapter here only reads. All three of its arguments lack source columns, so
        ''' they are set on SqlSelectCommand1 before each fill.
        ''' </summary>
        Protected WithEvents sdaStateSelect As SqlDataAdapter
        Protected WithEvents SqlSelectCommand1 As SqlCommand
        Protected WithEvents SqlConnection1 As SqlConnection
#Region " Web Form Designer Generated Code "
        ''' <summary>
        ''' Creates one command, one adapter and one connection. The connection stays closed until a
        ''' fill opens it for the duration of that call.
        ''' </summary>
        Public Sub New(ByVal ConnectionString As String)
            MyBase.New()
            Me.sdaStateSelect = New System.Data.SqlClient.SqlDataAdapter()
            Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
            Me.SqlConnection1 = New SqlConnection()
            '
            'sdaStateSelect
            '
            Me.sdaStateSelect.SelectCommand = Me.SqlSelectCommand1
            ' Tree shape arrives as ordinary columns of one flat result: UITreeDepth,
            ' UITreeSequence and parent_state_code sit beside BabyCount in each row. No nested
            ' tables or DataRelations are built here. The DataSet table is named after the
            ' procedure.
            Me.sdaStateSelect.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "procStateSelect", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("str_code", "str_code"), New System.Data.Common.DataColumnMapping("alt_code", "alt_code"), New System.Data.Common.DataColumnMapping("label", "label"), New System.Data.Common.DataColumnMapping("description", "description"), New System.Data.Common.DataColumnMapping("UITreeDepth", "UITreeDepth"), New System.Data.Common.DataColumnMapping("UITreeSequence", "UITreeSequence"), New System.Data.Common.DataColumnMapping("UIAction", "UIAction"), New System.Data.Common.DataColumnMapping("BabyCount", "BabyCount"), New System.Data.Common.DataColumnMapping("parent_state_code", "parent_state_code"), New System.Data.Common.DataColumnMapping("folder_description", "folder_description")})})
            '
            'SqlSelectCommand1
            '
            Me.SqlSelectCommand1.CommandText = "[procStateSelect]"
            Me.SqlSelectCommand1.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlSelectCommand1.Connection = Me.SqlConnection1
            Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' Only a Guid is sent; no separate argument tells the procedure which kind of id it
            ' is.
            Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@g_or_f_id", System.Data.SqlDbType.UniqueIdentifier, 16))
            ' Both dates bound the count window and are set by the caller. A .NET DateTime below
            ' the SQL datetime range, such as DateTime.MinValue, raises an overflow error when the
            ' command runs.
            Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@count_start_date", System.Data.SqlDbType.DateTime, 8))
            Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@count_end_date", System.Data.SqlDbType.DateTime, 8))
            '
            'SqlConnection1
            '
            Me.SqlConnection1.ConnectionString = ConnectionString
            '
            'Add Adapters to Global Collection
            '
            m_Adapters.Add("procStateSelect", sdaStateSelect)
        End Sub
#End Region
    End Class
End Namespace
