' Builds a SqlDataAdapter that moves Risk_Indicator_Result rows between a DataSet and four stored
' procedures: one list procedure for filling, and insert, modify and delete procedures for
' updating. The constructor creates the adapter, its commands and one shared connection. It maps
' the eight returned columns onto same-named DataTable columns and binds each update parameter to
' a row column. The delete command identifies a row by the pair indicators_id and indicator_id.
' The finished adapter is added to the inherited m_Adapters collection, keyed by the table name.
Namespace DataAccess

Public Class DacRiskIndicatorResult
    Inherits DataAccessor

    ''' <summary>
    ''' Adapter that runs the four commands below; the constructor puts each one in its Select,
    ''' Insert, Update or Delete slot.
    ''' </summary>
    Protected WithEvents sdaRiskIndicatorResult As SqlClient.SqlDataAdapter
    Protected WithEvents cmdList As SqlClient.SqlCommand
    Protected WithEvents cmdInsert As SqlClient.SqlCommand
    Protected WithEvents cmdModify As SqlClient.SqlCommand
    Protected WithEvents cmdDelete As SqlClient.SqlCommand
    ''' <summary>
    ''' Single connection used by every command here. The adapter opens it for Fill or Update if it
    ''' is closed and closes it again afterwards.
    ''' </summary>
    Protected WithEvents cnn As SqlClient.SqlConnection

    ''' <summary>
    ''' Nothing connects during construction, so a wrong connection string surfaces only on the
    ''' first fill or update.
    ''' </summary>
    Public Sub New(ByVal ConnectionString As String)
        MyBase.New()

        '---------------------------------------------------------------------------------------------------'
        ' sda Adapter
        '---------------------------------------------------------------------------------------------------'
        Me.sdaRiskIndicatorResult = New SqlClient.SqlDataAdapter
        Me.cmdList = New SqlClient.SqlCommand
        Me.cmdInsert = New SqlClient.SqlCommand
        Me.cmdModify = New SqlClient.SqlCommand
        Me.cmdDelete = New SqlClient.SqlCommand
        Me.cnn = New SqlClient.SqlConnection

        '
        'sdaRiskIndicatorResult
        '
        Me.sdaRiskIndicatorResult.DeleteCommand = Me.cmdDelete
        Me.sdaRiskIndicatorResult.InsertCommand = Me.cmdInsert
        Me.sdaRiskIndicatorResult.SelectCommand = Me.cmdList
        ' Renames Fill's default "Table" result to Risk_Indicator_Result and maps its eight
        ' columns one to one. The insert and modify parameters read those same column names.
        Me.sdaRiskIndicatorResult.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Risk_Indicator_Result", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("indicators_id", "indicators_id"), New System.Data.Common.DataColumnMapping("indicator_id", "indicator_id"), New System.Data.Common.DataColumnMapping("source_id", "source_id"), New System.Data.Common.DataColumnMapping("result", "result"), New System.Data.Common.DataColumnMapping("details", "details"), New System.Data.Common.DataColumnMapping("date_assessed", "date_assessed"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id")})})
        Me.sdaRiskIndicatorResult.UpdateCommand = Me.cmdModify

        '
        'cmdList
        '
        Me.cmdList.CommandText = "[procRiskIndicatorResultList]"
        ' Run as a stored procedure, so parameters are matched by name rather than by their order
        ' in the text.
        Me.cmdList.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdList.Connection = Me.cnn
        ' Holds the procedure's integer return code after it runs; each command in this class
        ' declares the same parameter.
        Me.cmdList.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' Neither filter names a source column, so the adapter never fills them from a row; their
        ' Values must be set on cmdList before a fill.
        Me.cmdList.Parameters.Add(New System.Data.SqlClient.SqlParameter("@indicators_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.cmdList.Parameters.Add(New System.Data.SqlClient.SqlParameter("@group_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'cmdInsert
        '
        Me.cmdInsert.CommandText = "[procRiskIndicatorResultInsert]"
        Me.cmdInsert.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdInsert.Connection = Me.cnn
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' For each Added row the adapter copies the Current value of the named column into each
        ' parameter, e.g. the row's indicators_id into @indicators_id.
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@indicators_id", System.Data.SqlDbType.UniqueIdentifier, 16, "indicators_id"))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@indicator_id", System.Data.SqlDbType.UniqueIdentifier, 16, "indicator_id"))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@source_id", System.Data.SqlDbType.UniqueIdentifier, 16, "source_id"))
        ' result is sent as a single character. With VarChar size 1, a longer string is truncated,
        ' so "Yes" would go out as "Y".
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@result", System.Data.SqlDbType.VarChar, 1, "result"))
        ' details is capped at 60 characters and change_user_id below at 30; longer strings are
        ' truncated to those sizes.
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@details", System.Data.SqlDbType.VarChar, 60, "details"))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_assessed", System.Data.SqlDbType.DateTime, 8, "date_assessed"))
        ' Insert has no change_datetime parameter, so the row's change_datetime is not sent on
        ' insert. The modify command below does send it.
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.VarChar, 30, "change_user_id"))

        '
        'cmdModify
        '
        Me.cmdModify.CommandText = "[procRiskIndicatorResultModify]"
        Me.cmdModify.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdModify.Connection = Me.cnn
        Me.cmdModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' Modify sends all eight columns from the row's Current version, including both key
        ' columns, for each Modified row.
        Me.cmdModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@indicators_id", System.Data.SqlDbType.UniqueIdentifier, 16, "indicators_id"))
        Me.cmdModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@indicator_id", System.Data.SqlDbType.UniqueIdentifier, 16, "indicator_id"))
        Me.cmdModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@source_id", System.Data.SqlDbType.UniqueIdentifier, 16, "source_id"))
        Me.cmdModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@result", System.Data.SqlDbType.VarChar, 1, "result"))
        Me.cmdModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@details", System.Data.SqlDbType.VarChar, 60, "details"))
        Me.cmdModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_assessed", System.Data.SqlDbType.DateTime, 8, "date_assessed"))
        ' change_datetime comes from the row, so the row must already hold the value to store when
        ' Update runs.
        Me.cmdModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.cmdModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.VarChar, 30, "change_user_id"))
        '
        'cmdDelete
        '
        Me.cmdDelete.CommandText = "[procRiskIndicatorResultDelete]"
        Me.cmdDelete.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdDelete.Connection = Me.cnn
        Me.cmdDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' Delete reads both key columns from the Original version because a Deleted row has no
        ' Current one. For example, a row loaded with indicator_id A and then changed to B is
        ' deleted using A.
        Me.cmdDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@indicators_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "indicators_id", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@indicator_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "indicator_id", System.Data.DataRowVersion.Original, Nothing))

        '
        'cnn
        '
        Me.cnn.ConnectionString = ConnectionString
        '-----------------------------------------------------------------------------------------------'

        Me.m_Adapters.Add("Risk_Indicator_Result", Me.sdaRiskIndicatorResult)

    End Sub
End Class

End Namespace
