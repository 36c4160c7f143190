' Sets up one SqlDataAdapter that reads and writes the rows linking a person to race codes through
' four stored procedures, all running on a single SqlConnection built from the string the caller
' passes in. The select procedure takes a person id, while insert, update and delete take their
' values from the columns of each changed DataRow when the adapter's Update runs. The finished
' adapter is stored in the inherited m_Adapters collection under the key procPersonHasRaceSelect,
' which is also the DataTable name its result is mapped to.
Imports System.Data.SqlClient

Namespace DataAccess

Public Class DacPersonHasRace
  Inherits DataAccessor

#Region " Component Designer generated code "

  Friend WithEvents SqlDataAdapter1 As System.Data.SqlClient.SqlDataAdapter
  Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
  Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
  Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
  Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
  ''' <summary>
  ''' Shared by every command below; its connection string is assigned only at the end of the
  ''' constructor, which works because the commands refer to this same object.
  ''' </summary>
  Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

  Public Sub New(ByVal ConnectionString As String)
    MyBase.New()

    Me.SqlDataAdapter1 = New System.Data.SqlClient.SqlDataAdapter
    Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
    Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand
    Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand
    Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand
    Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
    '
    'SqlDataAdapter1
    '
    Me.SqlDataAdapter1.DeleteCommand = Me.SqlDeleteCommand1
    Me.SqlDataAdapter1.SelectCommand = Me.SqlSelectCommand1
    ' Maps the adapter's default result name, Table, onto procPersonHasRaceSelect and keeps the
    ' four column names unchanged, so a Fill into a DataSet yields a table of that name with
    ' columns person_id, race_code, change_user_id and ht35_pkey.
    Me.SqlDataAdapter1.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "procPersonHasRaceSelect", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("person_id", "person_id"), New System.Data.Common.DataColumnMapping("race_code", "race_code"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("ht35_pkey", "ht35_pkey")})})
    Me.SqlDataAdapter1.UpdateCommand = Me.SqlUpdateCommand1
    Me.SqlDataAdapter1.InsertCommand = Me.SqlInsertCommand1
    '
    'SqlSelectCommand1
    '
    Me.SqlSelectCommand1.CommandText = "[procPersonHasRaceSelect]"
    Me.SqlSelectCommand1.CommandType = System.Data.CommandType.StoredProcedure
    Me.SqlSelectCommand1.Connection = Me.SqlConnection1
    ' Receives the integer the stored procedure returns; precision 10 and scale 0 describe an Int,
    ' and with an empty source column it is not filled from a row.
    Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
    ' Has no source column, so its value is not taken from a DataRow; the caller must set
    ' @person_id before filling.
    Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_id", System.Data.SqlDbType.UniqueIdentifier, 16))
    '
    'SqlInsertCommand1
    '
    Me.SqlInsertCommand1.CommandText = "[procPersonHasRaceInsert]"
    Me.SqlInsertCommand1.CommandType = System.Data.CommandType.StoredProcedure
    Me.SqlInsertCommand1.Connection = Me.SqlConnection1
    Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
    ' The fourth argument binds each parameter to a DataRow column, so during Update each inserted
    ' row's current values are copied in; change_user_id allows up to 30 characters.
    Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_id", System.Data.SqlDbType.UniqueIdentifier, 16, "person_id"))
    Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@race_code", System.Data.SqlDbType.UniqueIdentifier, 16, "race_code"))
    Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
    Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
    '
    'SqlUpdateCommand1
    '
    Me.SqlUpdateCommand1.CommandText = "[procPersonHasRaceUpdate]"
    Me.SqlUpdateCommand1.CommandType = System.Data.CommandType.StoredProcedure
    Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
    Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
    Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_id", System.Data.SqlDbType.UniqueIdentifier, 16, "person_id"))
    Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@race_code", System.Data.SqlDbType.UniqueIdentifier, 16, "race_code"))
    Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
    Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
    '
    'SqlDeleteCommand1
    '
    Me.SqlDeleteCommand1.CommandText = "[procPersonHasRaceDelete]"
    Me.SqlDeleteCommand1.CommandType = System.Data.CommandType.StoredProcedure
    Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
    Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
    ' Deletion passes only person_id and race_code, so that pair identifies the row;
    ' change_user_id and ht35_pkey are not sent.
    Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_id", System.Data.SqlDbType.UniqueIdentifier, 16, "person_id"))
    Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@race_code", System.Data.SqlDbType.UniqueIdentifier, 16, "race_code"))

    ' Needs a connectionstring
    '
    Me.SqlConnection1.ConnectionString = ConnectionString
    ' Registers the adapter under the same name as its table mapping, after the connection string
    ' is in place.
    m_Adapters.Add("procPersonHasRaceSelect", SqlDataAdapter1)
  End Sub

#End Region

End Class

End Namespace
