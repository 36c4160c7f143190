' Sets up data access for enrollment rows tied to a baby. It registers one SqlDataAdapter whose
' select, create, modify and remove commands are stored procedures. It also registers a procedure
' that returns a new Guid through an output parameter and a text query that reads a baby's
' person_type. All of these share one connection, and the base class reaches them through the
' named m_Commands and m_Adapters entries added at the end of construction. Separately,
' MarkBabyEligibility writes person_type straight to the baby table and then stamps the matching
' baby_computed_data row.
Imports HiTrack_4.BusinessLayer.BusinessObject
Imports HiTrack_4.BusinessLayer.DataAccess
Imports HiTrack_4.PresentationLayer
Imports His.Shared
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes


Namespace DataAccess
''' <summary>
''' The base constructor runs implicitly before the body of New, since New does not call MyBase.New
''' itself.
''' </summary>
Public Class DacEnrollment
	Inherits DataAccessor

#Region " Table(Enrollment)"

    ''' <summary>
    ''' Unlike the e-mail accessor these fields are Private, so subclasses can only reach them
    ''' through the base class collections they are added to.
    ''' </summary>
    Private cmdInsertE As SqlClient.SqlCommand
    Private cmdUpdateE As SqlClient.SqlCommand
    Private cmdDeleteE As SqlClient.SqlCommand
    Private cmdSelectEnrollment As SqlClient.SqlCommand
    Private cmdGetNextGuid As SqlClient.SqlCommand
    ''' <summary>
    ''' Its parameter is created without a value, so the baby id must be assigned before it is
    ''' executed.
    ''' </summary>
    Private cmdCheckEligibilty As SqlClient.SqlCommand
    ''' <summary>
    ''' Shared by every command created here, and its connection string and timeout are also reused
    ''' by MarkBabyEligibility.
    ''' </summary>
    Private SqlConnection1 As SqlClient.SqlConnection
    Private daErmt As System.Data.SqlClient.SqlDataAdapter

    ''' <summary>
    ''' Equals the column that both the eligibility query and MarkBabyEligibility read or write, but
    ''' none of the code shown reads this constant.
    ''' </summary>
    Private Const ELIGIBLE_FIELD As String = "person_type"

#Region " New "
    ''' <summary>
    ''' Commands are built in a loose order, which is harmless because each one only holds a
    ''' reference to SqlConnection1, whose connection string is set midway through.
    ''' </summary>
    Sub New(ByVal connstr As String)

        Me.daErmt = New System.Data.SqlClient.SqlDataAdapter
        Me.cmdDeleteE = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        Me.cmdInsertE = New System.Data.SqlClient.SqlCommand
        Me.cmdSelectEnrollment = New System.Data.SqlClient.SqlCommand
        Me.cmdUpdateE = New System.Data.SqlClient.SqlCommand
        Me.cmdCheckEligibilty = New System.Data.SqlClient.SqlCommand
        ' The connection is attached first and the text and parameter later; both must be set
        ' before execution.
        Me.cmdCheckEligibilty.Connection = Me.SqlConnection1

        ' Instantiate new SqlCommand
        Me.cmdGetNextGuid = New System.Data.SqlClient.SqlCommand

        ' Schema-qualified with dbo, unlike the other procedure names, which resolve through the
        ' caller's default schema.
        Me.cmdGetNextGuid.CommandText = "dbo.[procGetNextGuid]"
        Me.cmdGetNextGuid.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdGetNextGuid.Connection = Me.SqlConnection1
        Me.cmdGetNextGuid.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' The new Guid comes back in this Output parameter after execution, not as a result set,
        ' so callers read Parameters("@NextID").Value.
        Me.cmdGetNextGuid.Parameters.Add(New System.Data.SqlClient.SqlParameter("@NextID", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Output, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))

        '
        'cmdSelectEnrollment
        '
        Me.cmdSelectEnrollment.CommandText = "[procEnrollmentSelectforBaby]"
        Me.cmdSelectEnrollment.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdSelectEnrollment.Connection = Me.SqlConnection1
        Me.cmdSelectEnrollment.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' Neither select parameter has a source column, so both values must be assigned to the
        ' parameters before Fill is called.
        Me.cmdSelectEnrollment.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        ' A DateTime parameter passed with the baby id; how the procedure uses it is not visible
        ' here.
        Me.cmdSelectEnrollment.Parameters.Add(New System.Data.SqlClient.SqlParameter("@babyDOB", System.Data.SqlDbType.DateTime, 8))
        '
        'daErmt
        '
        Me.daErmt.DeleteCommand = Me.cmdDeleteE
        ' All four commands are attached so that DataAdapter.Update can route Added, Modified and
        ' Deleted rows.
        Me.daErmt.InsertCommand = Me.cmdInsertE
        Me.daErmt.SelectCommand = Me.cmdSelectEnrollment
        ' Maps the first result set to the DataTable "Enrollment", with every column kept under
        ' its own name; private_fund is sent by the write commands but has no entry here, so it is
        ' matched by its own name.
        Me.daErmt.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Enrollment", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("baby_id", "baby_id"), New System.Data.Common.DataColumnMapping("with_party_id", "with_party_id"), New System.Data.Common.DataColumnMapping("date_enrolled", "date_enrolled"), New System.Data.Common.DataColumnMapping("service", "service"), New System.Data.Common.DataColumnMapping("activities", "activities"), New System.Data.Common.DataColumnMapping("status", "status"), New System.Data.Common.DataColumnMapping("status_date", "status_date"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("ht35_pkey", "ht35_pkey")})})
        Me.daErmt.UpdateCommand = Me.cmdUpdateE

        '
        'cmdDeleteE
        '
        Me.cmdDeleteE.CommandText = "[procEnrollmentRemove]"
        Me.cmdDeleteE.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdDeleteE.Connection = Me.SqlConnection1
        Me.cmdDeleteE.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' As with the other deletes, the Original id locates the stored row, since deleted rows
        ' have no Current values.
        Me.cmdDeleteE.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = connstr

        '
        'cmdInsert
        '
        Me.cmdInsertE.CommandText = "[procEnrollmentCreate]"
        Me.cmdInsertE.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdInsertE.Connection = Me.SqlConnection1
        Me.cmdInsertE.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' Every value is read from the Current version of the added row, including
        ' change_datetime, which the e-mail insert does not send.
        Me.cmdInsertE.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.cmdInsertE.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.cmdInsertE.Parameters.Add(New System.Data.SqlClient.SqlParameter("@with_party_id", System.Data.SqlDbType.UniqueIdentifier, 16, "with_party_id"))
        Me.cmdInsertE.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_enrolled", System.Data.SqlDbType.DateTime, 8, "date_enrolled"))
        Me.cmdInsertE.Parameters.Add(New System.Data.SqlClient.SqlParameter("@service", System.Data.SqlDbType.UniqueIdentifier, 16, "service"))
        Me.cmdInsertE.Parameters.Add(New System.Data.SqlClient.SqlParameter("@activities", System.Data.SqlDbType.VarChar, 1024, "activities"))
        Me.cmdInsertE.Parameters.Add(New System.Data.SqlClient.SqlParameter("@status", System.Data.SqlDbType.UniqueIdentifier, 16, "status"))
        Me.cmdInsertE.Parameters.Add(New System.Data.SqlClient.SqlParameter("@status_date", System.Data.SqlDbType.DateTime, 8, "status_date"))
        ' The row's own change_datetime and change_user_id are sent, so the caller must fill them
        ' before the update.
        Me.cmdInsertE.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.cmdInsertE.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.cmdInsertE.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
        ' A one-character flag that the insert and modify commands read from the row's
        ' private_fund column, which the table mapping above does not list.
        Me.cmdInsertE.Parameters.Add(New System.Data.SqlClient.SqlParameter("@private_fund", System.Data.SqlDbType.VarChar, 1, "private_fund"))

        '
        'cmdUpdate
        '
        Me.cmdUpdateE.CommandText = "[procEnrollmentModify]"
        Me.cmdUpdateE.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdUpdateE.Connection = Me.SqlConnection1
        Me.cmdUpdateE.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdUpdateE.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.cmdUpdateE.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.cmdUpdateE.Parameters.Add(New System.Data.SqlClient.SqlParameter("@with_party_id", System.Data.SqlDbType.UniqueIdentifier, 16, "with_party_id"))
        Me.cmdUpdateE.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_enrolled", System.Data.SqlDbType.DateTime, 8, "date_enrolled"))
        Me.cmdUpdateE.Parameters.Add(New System.Data.SqlClient.SqlParameter("@service", System.Data.SqlDbType.UniqueIdentifier, 16, "service"))
        Me.cmdUpdateE.Parameters.Add(New System.Data.SqlClient.SqlParameter("@activities", System.Data.SqlDbType.VarChar, 1024, "activities"))
        Me.cmdUpdateE.Parameters.Add(New System.Data.SqlClient.SqlParameter("@status", System.Data.SqlDbType.UniqueIdentifier, 16, "status"))
        Me.cmdUpdateE.Parameters.Add(New System.Data.SqlClient.SqlParameter("@status_date", System.Data.SqlDbType.DateTime, 8, "status_date"))
        Me.cmdUpdateE.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.cmdUpdateE.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.cmdUpdateE.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
        ' Pairs with @id: @id carries the Current key and @Original_id the key as it was loaded,
        ' so the procedure can still find a row whose id was edited.
        Me.cmdUpdateE.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
        ' Declared after @Original_id; binding is by parameter name, so this order does not affect
        ' the call.
        Me.cmdUpdateE.Parameters.Add(New System.Data.SqlClient.SqlParameter("@private_fund", System.Data.SqlDbType.VarChar, 1, "private_fund"))


        ' A plain text query rather than a procedure, with @baby_id as a named parameter instead
        ' of being spliced into the SQL string.
        Me.cmdCheckEligibilty.CommandType = System.Data.CommandType.Text
        ' Returns the one person_type value for the given baby id; no row comes back when the id
        ' is unknown.
        Me.cmdCheckEligibilty.CommandText = "select person_type from baby where id=@baby_id"
        Me.cmdCheckEligibilty.Parameters.Add(New SqlClient.SqlParameter("@baby_id", SqlDbType.UniqueIdentifier, 16))

        ' Registration keys match the field names, so base class lookups must use these exact
        ' strings.
        m_Commands.Add("cmdDeleteE", Me.cmdDeleteE)
        m_Commands.Add("cmdGetNextGuid", Me.cmdGetNextGuid)
        m_Commands.Add("cmdCheckEligibilty", Me.cmdCheckEligibilty)
        ' Only the adapter carries the insert, modify and select commands, so they run through
        ' Update and Fill and are never executed by name.
        m_Adapters.Add("Enrollment", Me.daErmt)
    End Sub

#End Region

#Region "Marks a selected baby eligible/ineligible"
    ''' <summary>
    ''' Issues up to two separate statements through Common.ExecuteCommand, each given the
    ''' connection string and the connection's timeout. The first writes person_type on the baby
    ''' row, and the second always stamps baby_computed_data.record_change_datetime, whichever
    ''' branch ran. For example, eligible=True with set_as_unknown=False writes 'E', while
    ''' set_as_unknown=True writes null whatever eligible is.
    ''' </summary>
    Public Sub MarkBabyEligibility(ByVal baby_id As Guid, _
                                   ByVal eligible As Boolean, _
                                   ByVal set_as_unknown As Boolean)

        ' Set to "B" or "E" only in the known branch; the unknown branch writes null without using
        ' it.
        Dim eligible_value As String

        ' set_as_unknown takes precedence, so eligible is ignored whenever it is True.
        If set_as_unknown = False Then
            eligible_value = "B"
            ' The default is "B", overwritten with "E" only when eligible is True; for example,
            ' eligible=False leaves "B".
            If eligible = True Then eligible_value = "E"
            ' The Guid's ToString form is the standard hyphenated 36-character text, quoted to
            ' match the id in the WHERE clause.
            Common.ExecuteCommand(SqlConnection1.ConnectionString, _
                                "update baby set person_type='" + eligible_value + "', change_datetime=getdate() where id='" + baby_id.ToString() + "'" _
                                , SqlConnection1.ConnectionTimeout)
        Else
            ' Both branches also set change_datetime to the server time from getdate(), so
            ' clearing the flag counts as a change too.
            Common.ExecuteCommand(SqlConnection1.ConnectionString, _
                    "update baby set person_type=null, change_datetime=getdate() where id='" + baby_id.ToString() + "'" _
                    , SqlConnection1.ConnectionTimeout)
        End If
        'record the changes on this record
        Common.ExecuteCommand(SqlConnection1.ConnectionString, _
                    "update baby_computed_data set record_change_datetime=getdate() where baby_id = '" + baby_id.ToString + "'" _
                    , SqlConnection1.ConnectionTimeout)
    End Sub
#End Region


#End Region

End Class
End Namespace
