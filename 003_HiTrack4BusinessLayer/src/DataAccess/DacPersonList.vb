' Builds two select-only SqlDataAdapters on one shared connection: one calls procCodeListSelect
' with the table name System_Use_Type, the other calls procGetPersonList. The person list's
' parameters are chosen once, in the constructor, by testing the connection string with
' Common.IsHiTrack5DB, so callers must set the parameter names that match that result. Both
' adapters are then added to the inherited m_Adapters collection.
Imports System.Data.SqlClient

Namespace DataAccess

Public Class DacPersonList
  Inherits DataAccessor

  #Region " Component Designer generated code "

  Friend WithEvents daSystemUseType As System.Data.SqlClient.SqlDataAdapter
  Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
  Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
  Friend WithEvents daPersonList As System.Data.SqlClient.SqlDataAdapter
  Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand

  Public Sub New(ByVal connectionString As String)
    MyBase.New()

    Me.daSystemUseType = New System.Data.SqlClient.SqlDataAdapter
    Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
    Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
    Me.daPersonList = New System.Data.SqlClient.SqlDataAdapter
    Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand
    '
    Me.SqlConnection1.ConnectionString = connectionString
    Me.daSystemUseType.SelectCommand = Me.SqlSelectCommand1
    SqlSelectCommand1.CommandText = "procCodeListSelect"
    Me.SqlSelectCommand1.CommandType = CommandType.StoredProcedure
    Me.SqlSelectCommand1.Connection = Me.SqlConnection1
    Me.SqlSelectCommand1.Parameters.Add(New SqlParameter("@RETURN_VALUE", SqlDbType.Int, 4, ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))
    ' The table name is fixed here, so this adapter can fill without the caller setting any
    ' parameter.
    Me.SqlSelectCommand1.Parameters.Add(New SqlParameter("@TableName", SqlDbType.VarChar, 50)).Value = "System_Use_Type"
    '
    Me.daPersonList.SelectCommand = Me.SqlSelectCommand2
    SqlSelectCommand2.CommandText = "procGetPersonList"
    Me.SqlSelectCommand2.CommandType = CommandType.StoredProcedure
    Me.SqlSelectCommand2.Connection = Me.SqlConnection1
    Me.SqlSelectCommand2.Parameters.Add(New SqlParameter("@RETURN_VALUE", SqlDbType.Int, 4, ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))
    ' Sent in both parameter layouts below.
    Me.SqlSelectCommand2.Parameters.Add(New SqlParameter("@facility_id", SqlDbType.UniqueIdentifier, 16))
    If Not Common.IsHiTrack5DB(connectionString) Then
      ' Used when IsHiTrack5DB is false: separate last and first name filters plus a role clause
      ' of up to 1500 characters.
      Me.SqlSelectCommand2.Parameters.Add(New SqlParameter("@lastName", SqlDbType.VarChar, 50))
      Me.SqlSelectCommand2.Parameters.Add(New SqlParameter("@firstName", SqlDbType.VarChar, 50))
      Me.SqlSelectCommand2.Parameters.Add(New SqlParameter("@systemRoleWhereClause", SqlDbType.VarChar, 1500))
    Else
      ' When IsHiTrack5DB is true, a criteria string replaces the name filters; looking up
      ' @lastName by name on such a connection throws, because that parameter was never added.
      Me.SqlSelectCommand2.Parameters.Add(New SqlParameter("@criteria", SqlDbType.NVarChar, 500))
      Me.SqlSelectCommand2.Parameters.Add(New SqlParameter("@specialWhereClause", SqlDbType.NVarChar, 1500))
    End If
    '
    m_Adapters.Add("SystemUseType", daSystemUseType)
    ' Each adapter is stored under its own key, SystemUseType or PersonList, in the inherited
    ' collection.
    m_Adapters.Add("PersonList", daPersonList)
  End Sub

#End Region

End Class

End Namespace
