' Builds a SqlDataAdapter for hearing-disposition rows and registers it in the inherited adapter
' collection under the key Hearing_Disposition. The constructor creates select, insert, modify and
' delete commands, all running stored procedures over one connection made from the supplied
' string. The select lists disposition history for one baby into a DataSet table named
' HearingDisposition, together with degree-of-loss and disposition-type lookup columns. On Update
' the adapter sends each added, modified or deleted row to the matching procedure, with write
' parameters bound to row columns by name.
Namespace DataAccess
Public Class DacHearingDisposition
    Inherits DataAccessor

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' This is the one adapter the class configures; the four commands and the connection below
    ''' exist only to be plugged into its command slots.
    ''' </summary>
    Friend WithEvents sdaHearingDisposition As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' One connection is shared by all four commands. The constructor only gives it a connection
    ''' string and never opens it, so the adapter opens and closes it around Fill and Update when it
    ''' is closed.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

    ''' <summary>
    ''' Each command is created before the adapter refers to it. The adapter is added to m_Adapters
    ''' only after every command and the connection string are set, so the stored adapter is
    ''' complete when anything can reach it.
    ''' </summary>
    Public Sub New(ByVal ConnectionString As String)
        MyBase.New()

        Me.sdaHearingDisposition = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        '
        'sdaHearingDisposition
        '
        Me.sdaHearingDisposition.DeleteCommand = Me.SqlDeleteCommand1
        Me.sdaHearingDisposition.InsertCommand = Me.SqlInsertCommand1
        Me.sdaHearingDisposition.SelectCommand = Me.SqlSelectCommand1
        ' The default first result set, "Table", is renamed to HearingDisposition, and column
        ' names stay unchanged. The Degree_of_Loss_* and Disposition_Type_* columns have no
        ' matching insert or modify parameter, so they are only read from the history procedure
        ' and never written back.
        Me.sdaHearingDisposition.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "HearingDisposition", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("baby_id", "baby_id"), New System.Data.Common.DataColumnMapping("confirmed", "confirmed"), New System.Data.Common.DataColumnMapping("ear", "ear"), New System.Data.Common.DataColumnMapping("confirmed_by_person_id", "confirmed_by_person_id"), New System.Data.Common.DataColumnMapping("disposition_type", "disposition_type"), New System.Data.Common.DataColumnMapping("degree_of_loss", "degree_of_loss"), New System.Data.Common.DataColumnMapping("date_confirmed", "date_confirmed"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("Degree_of_Loss_code", "Degree_of_Loss_code"), New System.Data.Common.DataColumnMapping("Degree_of_Loss_alt_code", "Degree_of_Loss_alt_code"), New System.Data.Common.DataColumnMapping("Degree_of_Loss_description", "Degree_of_Loss_description"), New System.Data.Common.DataColumnMapping("Degree_of_Loss_date_obsoleted", "Degree_of_Loss_date_obsoleted"), New System.Data.Common.DataColumnMapping("Degree_of_Loss_visibility", "Degree_of_Loss_visibility"), New System.Data.Common.DataColumnMapping("Degree_of_Loss_list_order", "Degree_of_Loss_list_order"), New System.Data.Common.DataColumnMapping("Disposition_Type_code", "Disposition_Type_code"), New System.Data.Common.DataColumnMapping("Disposition_Type_alt_code", "Disposition_Type_alt_code"), New System.Data.Common.DataColumnMapping("Disposition_Type_description", "Disposition_Type_description"), New System.Data.Common.DataColumnMapping("Disposition_Type_date_obsoleted", "Disposition_Type_date_obsoleted"), New System.Data.Common.DataColumnMapping("Disposition_Type_visibility", "Disposition_Type_visibility"), New System.Data.Common.DataColumnMapping("Disposition_Type_list_order", "Disposition_Type_list_order")})})
        Me.sdaHearingDisposition.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "[procHearingDispositionHistoryList]"
        Me.SqlSelectCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        ' This parameter captures the procedure's integer return code. As a ReturnValue with no
        ' source column, it never touches row data.
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, 10, 0, "", System.Data.DataRowVersion.Current, Nothing))
        ' @baby_id has no source column, so the caller must set its Value before Fill. The
        ' procedure then returns disposition history for that one baby.
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = "[procHearingDispositionInsert]"
        Me.SqlInsertCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, 10, 0, "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        ' confirmed and ear are VarChar with Size 1, so at most one character of each is sent to
        ' the procedure.
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@confirmed", System.Data.SqlDbType.VarChar, 1, "confirmed"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ear", System.Data.SqlDbType.VarChar, 1, "ear"))
        ' The person, disposition type, degree of loss and configuration of loss are passed as
        ' uniqueidentifier keys, not text. Their descriptions come back only through the lookup
        ' columns of the select mapping.
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@confirmed_by_person_id", System.Data.SqlDbType.UniqueIdentifier, 16, "confirmed_by_person_id"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@disposition_type", System.Data.SqlDbType.UniqueIdentifier, 16, "disposition_type"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@degree_of_loss", System.Data.SqlDbType.UniqueIdentifier, 16, "degree_of_loss"))
        ' configuration_of_loss, and date_evaluated further down, are bound by source column name.
        ' The DataTable being saved needs columns with exactly these names so the adapter can read
        ' their values.
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@configuration_of_loss", System.Data.SqlDbType.UniqueIdentifier, 16, "configuration_of_loss"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_confirmed", System.Data.SqlDbType.DateTime, 8, "date_confirmed"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        ' NVarChar with Size 30 limits change_user_id to 30 characters, and the modify command
        ' declares it the same way.
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_evaluated", System.Data.SqlDbType.DateTime, 8, "date_evaluated"))
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = "[procHearingDispositionModify]"
        Me.SqlUpdateCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, 10, 0, "", System.Data.DataRowVersion.Current, Nothing))
        ' The modify procedure receives the same twelve column values as the insert, all taken
        ' from each row's Current version. That includes id, so the procedure gets the row's
        ' present key rather than the one first loaded.
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@confirmed", System.Data.SqlDbType.VarChar, 1, "confirmed"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ear", System.Data.SqlDbType.VarChar, 1, "ear"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@confirmed_by_person_id", System.Data.SqlDbType.UniqueIdentifier, 16, "confirmed_by_person_id"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@disposition_type", System.Data.SqlDbType.UniqueIdentifier, 16, "disposition_type"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@degree_of_loss", System.Data.SqlDbType.UniqueIdentifier, 16, "degree_of_loss"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@configuration_of_loss", System.Data.SqlDbType.UniqueIdentifier, 16, "configuration_of_loss"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_confirmed", System.Data.SqlDbType.DateTime, 8, "date_confirmed"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_evaluated", System.Data.SqlDbType.DateTime, 8, "date_evaluated"))
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = "[procHearingDispositionDelete]"
        Me.SqlDeleteCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, 10, 0, "", System.Data.DataRowVersion.Current, Nothing))
        ' id is read from the Original version because a Deleted row has no Current values, and
        ' reading Current there would throw. Besides the return code, id is the only value the
        ' delete procedure receives.
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, 0, 0, "id", System.Data.DataRowVersion.Original, Nothing))
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = ConnectionString
        ' The completed adapter is stored under the key Hearing_Disposition in the inherited
        ' m_Adapters collection. That string is the only name it is registered by, so changing it
        ' changes how it must be looked up.
        Me.m_Adapters.Add("Hearing_Disposition", Me.sdaHearingDisposition)

    End Sub

#End Region

End Class
End Namespace
