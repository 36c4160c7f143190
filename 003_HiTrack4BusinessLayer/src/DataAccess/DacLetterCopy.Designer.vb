Option Strict Off
Option Explicit On 

Imports System.Data.Common
Imports System.Data.SqlClient

Namespace DataAccess
Public Class DacLetterCopy
    Inherits HiTrack_4.BusinessLayer.DataAccessor

    Private SqlDataAdapter1 As System.Data.SqlClient.SqlDataAdapter
    Private SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Private SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Private SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Private SqlConnection1 As System.Data.SqlClient.SqlConnection
    Private cmdLetterExistsForBaby As System.Data.SqlClient.SqlCommand

    '_Construnctor below must be modified manually.
    Public Sub New(ByVal ConnectionString As String)
        MyBase.New()

        ' This adapter and command object comprise the Data Access Component for this table.  Data can be
        ' loaded into local DataSets using the fill command just like any other Adapter in .NET.  Updates can
        ' be effected using this class' Update method.
        ' You may need to customize the adapters to match your UI needs.
        Me.SqlDataAdapter1 = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand
        Me.cmdLetterExistsForBaby = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        '
        'SqlDataAdapter1
        '
        Me.SqlDataAdapter1.DeleteCommand = Me.SqlDeleteCommand1
        Me.SqlDataAdapter1.InsertCommand = Me.SqlInsertCommand1
        Me.SqlDataAdapter1.SelectCommand = Me.SqlSelectCommand1
        Me.SqlDataAdapter1.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Letter_Copy", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Letter_Copy_id", "Letter_Copy_id"), New System.Data.Common.DataColumnMapping("Letter_Copy_letter_id", "Letter_Copy_letter_id"), New System.Data.Common.DataColumnMapping("Letter_Copy_contact_id", "Letter_Copy_contact_id"), New System.Data.Common.DataColumnMapping("Letter_Copy_baby_id", "Letter_Copy_baby_id"), New System.Data.Common.DataColumnMapping("Letter_Copy_language_code", "Letter_Copy_language_code"), New System.Data.Common.DataColumnMapping("Letter_Copy_generated_on", "Letter_Copy_generated_on"), New System.Data.Common.DataColumnMapping("Letter_Copy_printed_on", "Letter_Copy_printed_on"), New System.Data.Common.DataColumnMapping("Letter_Copy_sent_on", "Letter_Copy_sent_on"), New System.Data.Common.DataColumnMapping("Letter_Copy_change_datetime", "Letter_Copy_change_datetime"), New System.Data.Common.DataColumnMapping("Letter_Copy_change_user_id", "Letter_Copy_change_user_id"), New System.Data.Common.DataColumnMapping("Letter_Copy_archive_file", "Letter_Copy_archive_file"), New System.Data.Common.DataColumnMapping("facility_id", "facility_id"), New System.Data.Common.DataColumnMapping("manual_request", "manual_request")})})
        Me.SqlDataAdapter1.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "[procLetterCopyList]"
        Me.SqlSelectCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Letter_Copy_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = "[procLetterCopyInsert]"
        Me.SqlInsertCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Letter_Copy_id", System.Data.SqlDbType.UniqueIdentifier, 16, "Letter_Copy_id"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Letter_Copy_letter_id", System.Data.SqlDbType.UniqueIdentifier, 16, "Letter_Copy_letter_id"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Letter_Copy_contact_id", System.Data.SqlDbType.UniqueIdentifier, 16, "Letter_Copy_contact_id"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Letter_Copy_baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "Letter_Copy_baby_id"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Letter_Copy_language_code", System.Data.SqlDbType.UniqueIdentifier, 16, "Letter_Copy_language_code"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Letter_Copy_generated_on", System.Data.SqlDbType.DateTime, 8, "Letter_Copy_generated_on"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Letter_Copy_printed_on", System.Data.SqlDbType.DateTime, 8, "Letter_Copy_printed_on"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Letter_Copy_sent_on", System.Data.SqlDbType.DateTime, 8, "Letter_Copy_sent_on"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Letter_Copy_change_datetime", System.Data.SqlDbType.DateTime, 8, "Letter_Copy_change_datetime"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Letter_Copy_change_user_id", System.Data.SqlDbType.NVarChar, 30, "Letter_Copy_change_user_id"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Letter_Copy_archive_file", System.Data.SqlDbType.VarChar, 255, "Letter_Copy_archive_file"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16, "facility_id"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@manual_request", System.Data.SqlDbType.Char, 1, "manual_request"))
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = "[procLetterCopyUpdate]"
        Me.SqlUpdateCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Letter_Copy_id", System.Data.SqlDbType.UniqueIdentifier, 16, "Letter_Copy_id"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Letter_Copy_letter_id", System.Data.SqlDbType.UniqueIdentifier, 16, "Letter_Copy_letter_id"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Letter_Copy_contact_id", System.Data.SqlDbType.UniqueIdentifier, 16, "Letter_Copy_contact_id"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Letter_Copy_baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "Letter_Copy_baby_id"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Letter_Copy_language_code", System.Data.SqlDbType.UniqueIdentifier, 16, "Letter_Copy_language_code"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Letter_Copy_generated_on", System.Data.SqlDbType.DateTime, 8, "Letter_Copy_generated_on"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Letter_Copy_printed_on", System.Data.SqlDbType.DateTime, 8, "Letter_Copy_printed_on"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Letter_Copy_sent_on", System.Data.SqlDbType.DateTime, 8, "Letter_Copy_sent_on"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Letter_Copy_change_datetime", System.Data.SqlDbType.DateTime, 8, "Letter_Copy_change_datetime"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Letter_Copy_change_user_id", System.Data.SqlDbType.NVarChar, 30, "Letter_Copy_change_user_id"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Letter_Copy_archive_file", System.Data.SqlDbType.VarChar, 255, "Letter_Copy_archive_file"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16, "facility_id"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@manual_request", System.Data.SqlDbType.Char, 1, "manual_request"))
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = "[procLetterCopyDelete]"
        Me.SqlDeleteCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Letter_Copy_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Letter_Copy_id", System.Data.DataRowVersion.Original, Nothing))
        '
        'cmdLetterExistsForBaby
        '
        Me.cmdLetterExistsForBaby.CommandText = "[procLetterExistsForBaby]"
        Me.cmdLetterExistsForBaby.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdLetterExistsForBaby.Connection = Me.SqlConnection1
        Me.cmdLetterExistsForBaby.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdLetterExistsForBaby.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.cmdLetterExistsForBaby.Parameters.Add(New System.Data.SqlClient.SqlParameter("@letter_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.cmdLetterExistsForBaby.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = ConnectionString
        '
        'DacLetterCopy
        '
        Me.m_Adapters.Add("Letter_Copy", Me.SqlDataAdapter1)

    End Sub
    Public Function LetterExistsForBaby(ByVal baby_id As System.Guid, ByVal letter_id As System.Guid, ByVal facility_id As System.Guid) As Boolean

        Me.cmdLetterExistsForBaby.Parameters("@baby_Id").Value = baby_id
        Me.cmdLetterExistsForBaby.Parameters("@letter_id").Value = letter_id
        Me.cmdLetterExistsForBaby.Parameters("@facility_id").Value = facility_id

        If Me.SqlConnection1.State = ConnectionState.Closed Then
            Me.SqlConnection1.Open()
        End If

        Me.cmdLetterExistsForBaby.ExecuteNonQuery()
        If Me.cmdLetterExistsForBaby.Parameters("@RETURN_VALUE").Value = 1 Then
            Return True
        End If

        Return False

    End Function

End Class
End Namespace
