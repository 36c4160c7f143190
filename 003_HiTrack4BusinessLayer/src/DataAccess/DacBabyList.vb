Imports System
Imports System.Data
Imports System.Data.SqlClient

Namespace DataAccess
''' <summary>
''' Data access for baby lists: the constructor connects several stored-procedure commands to one
''' connection and registers most of them under string keys in the inherited m_Adapters and
''' m_Commands collections, while the milestone query is reached only through GetMileStoneBabyList.
''' </summary>
Public Class DacBabyList
    Inherits DataAccessor

#Region "Protected fields"
    ''' <summary>
    ''' Every command built in this class uses this one connection, and its connection string is the
    ''' constructor argument.
    ''' </summary>
    Friend SqlConnection1 As System.Data.SqlClient.SqlConnection
    ''' <summary>
    ''' Its SelectCommand is cmdBabyListSelect, and it is registered under the key
    ''' "procBabyListSelect".
    ''' </summary>
    Friend daBabyList As System.Data.SqlClient.SqlDataAdapter
    Friend cmdBabyListSelect As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Returns a baby-state filter string through an output parameter rather than through result
    ''' rows.
    ''' </summary>
    Friend cmdBabyStateWhereClause As System.Data.SqlClient.SqlCommand
    Friend cmdBabyDelete As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' This command is not added to m_Adapters or m_Commands, so GetMileStoneBabyList is the only
    ''' way to run it.
    ''' </summary>
    Friend cmdMilestoneSelect As System.Data.SqlClient.SqlCommand
    Friend cmdTotalCount As System.Data.SqlClient.SqlCommand

#End Region

#Region "Public constructors"
    Public Sub New(ByVal connectionString As String)
        MyBase.New()

        SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        daBabyList = New System.Data.SqlClient.SqlDataAdapter()
        cmdBabyListSelect = New System.Data.SqlClient.SqlCommand()
        cmdBabyStateWhereClause = New System.Data.SqlClient.SqlCommand()
        cmdBabyDelete = New System.Data.SqlClient.SqlCommand()
        cmdMilestoneSelect = New System.Data.SqlClient.SqlCommand()
        cmdTotalCount = New System.Data.SqlClient.SqlCommand()
        '
        'SqlConnection1
        '
        SqlConnection1.ConnectionString = connectionString
        '
        'daBabyList
        '
        daBabyList.SelectCommand = Me.cmdBabyListSelect
        ' Renames the adapter's default first result table "Table" to "procBabyListSelect". Each
        ' column maps to the same name, so only the table name changes, and GetMileStoneBabyList
        ' fills a table with that same name.
        daBabyList.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "procBabyListSelect", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("nursery_level_code", "nursery_level_code"), New System.Data.Common.DataColumnMapping("baby_state", "baby_state"), New System.Data.Common.DataColumnMapping("description", "description"), New System.Data.Common.DataColumnMapping("FullName", "FullName"), New System.Data.Common.DataColumnMapping("gender", "gender"), New System.Data.Common.DataColumnMapping("birth_datetime", "birth_datetime"), New System.Data.Common.DataColumnMapping("birthing_facility_id", "birthing_facility_id"), New System.Data.Common.DataColumnMapping("party_name", "party_name"), New System.Data.Common.DataColumnMapping("IDNumber", "IDNumber")})})
        '
        'cmdBabyListSelect
        '
        cmdBabyListSelect.CommandText = "procBabyListSelect"
        ' Uses 150 seconds instead of the SqlCommand default of 30. The milestone and count
        ' commands use the same value, while the state-clause and delete commands keep the
        ' default.
        cmdBabyListSelect.CommandTimeout = 150
        cmdBabyListSelect.CommandType = System.Data.CommandType.StoredProcedure
        cmdBabyListSelect.Connection = SqlConnection1
        ' Holds the procedure's integer RETURN value, which is read from this parameter after
        ' execution rather than from the result rows.
        cmdBabyListSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        cmdBabyListSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        cmdBabyListSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_date", System.Data.SqlDbType.DateTime, 8))
        cmdBabyListSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@end_date", System.Data.SqlDbType.DateTime, 8))
        cmdBabyListSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_group", System.Data.SqlDbType.[Char], 1))
        ' SqlParameter sends at most Size characters of a variable-length value. A where clause
        ' longer than 3000 characters, or a state clause longer than 1500, is cut off before it
        ' reaches the server.
        cmdBabyListSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@whereClause", System.Data.SqlDbType.VarChar, 3000))
        cmdBabyListSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@babyStateWhereClause", System.Data.SqlDbType.VarChar, 1500))

        cmdBabyListSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@transfer_list", System.Data.SqlDbType.Char, 1))

        cmdBabyListSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@appt_days_ahead", System.Data.SqlDbType.Int, 4))
        cmdBabyListSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@appt_days_behind", System.Data.SqlDbType.Int, 4))
        cmdBabyListSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@record_filter_type", System.Data.SqlDbType.Int, 4))
        cmdBabyListSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_filter_type", System.Data.SqlDbType.Int, 4))

        ' @ht4 exists only when Common.IsHiTrack5DB accepts the connection string, so the
        ' parameter list differs by target database and code that sets @ht4 must check the same
        ' condition.
        If (Common.IsHiTrack5DB(connectionString)) Then
            cmdBabyListSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht4", System.Data.SqlDbType.Int, 4))
        End If

        cmdBabyListSelect.Prepare()

        '
        'cmdBabyStateWhereClause
        '
        cmdBabyStateWhereClause.CommandText = "procBabyStateWhereClauseBuilder"
        cmdBabyStateWhereClause.CommandType = System.Data.CommandType.StoredProcedure
        cmdBabyStateWhereClause.Connection = SqlConnection1

        cmdBabyStateWhereClause.Parameters.Add(New System.Data.SqlClient.SqlParameter("@stateCode", System.Data.SqlDbType.UniqueIdentifier, 16))
        ' This output has width 1500, the same as @babyStateWhereClause on cmdBabyListSelect, so a
        ' clause read from here fits that input without being cut.
        cmdBabyStateWhereClause.Parameters.Add(New System.Data.SqlClient.SqlParameter("@babyStateWhereClause", System.Data.SqlDbType.VarChar, 1500)).Direction = System.Data.ParameterDirection.Output

        cmdBabyStateWhereClause.Prepare()

        '
        'cmdBabyDelete
        '
        cmdBabyDelete.CommandText = "procBabyDelete"
        cmdBabyDelete.CommandType = System.Data.CommandType.StoredProcedure
        cmdBabyDelete.Connection = SqlConnection1
        ' This command takes only the baby id and, unlike the list and milestone selects, declares
        ' no return-value parameter.
        cmdBabyDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'cmdMilestoneSelect
        '
        cmdMilestoneSelect.CommandText = "procMilestoneListSelect"
        cmdMilestoneSelect.CommandTimeout = 150
        cmdMilestoneSelect.CommandType = System.Data.CommandType.StoredProcedure
        cmdMilestoneSelect.Connection = SqlConnection1
        cmdMilestoneSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        cmdMilestoneSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@known_to_facility_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        cmdMilestoneSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@whereClause", System.Data.SqlDbType.VarChar, 3000))
        ' The TinyInt parameters hold 0 to 255, so an Int16 age outside that range cannot be
        ' converted when the command runs.
        cmdMilestoneSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@milestone1_age", System.Data.SqlDbType.TinyInt, 1))
        cmdMilestoneSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@milestone2_age", System.Data.SqlDbType.TinyInt, 1))
        cmdMilestoneSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@milestone3_age", System.Data.SqlDbType.TinyInt, 1))
        cmdMilestoneSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@only_milestone", System.Data.SqlDbType.TinyInt, 1))

        '
        'cmdTotalCount
        '
        Me.cmdTotalCount.Connection = Me.SqlConnection1
        With Me.cmdTotalCount
            .CommandText = "procBabyCountForFacility"
            .CommandTimeout = 150
            .CommandType = System.Data.CommandType.StoredProcedure
            With .Parameters
                .Add(New SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16))
                .Add(New SqlClient.SqlParameter("@transfer_list", System.Data.SqlDbType.Char, 1))
                .Add(New SqlClient.SqlParameter("@facility_group", System.Data.SqlDbType.Char, 1))
            End With
        End With

        ' These are the keys by which the base class finds these objects. BabyFacilityCount passes
        ' "cmdTotalCount" to ExecuteScalar, so renaming a key here breaks that lookup.
        m_Adapters.Add("procBabyListSelect", Me.daBabyList)
        m_Commands.Add("cmdBabyStateWhereClause", cmdBabyStateWhereClause)
        m_Commands.Add("cmdBabyDelete", cmdBabyDelete)
        m_Commands.Add("cmdTotalCount", cmdTotalCount)
    End Sub
#End Region

#Region "Public methods"
    ''' <summary>
    ''' Builds a new adapter around the shared cmdMilestoneSelect on every call, sets its parameters
    ''' and fills a new DataSet. The parameter values remain on the shared command after the call
    ''' returns.
    ''' </summary>
    Public Function GetMileStoneBabyList(ByVal facilityID As System.Guid, ByVal whereClause As String, ByVal milestone1age As Int16, ByVal milestone2age As Int16, ByVal milestone3age As Int16, Optional ByVal OnlyMileStoneNumber As Int16 = -1) As DataSet

        Dim oDataAdapter As SqlDataAdapter = New SqlDataAdapter(Me.cmdMilestoneSelect)
        Dim oDataSet As DataSet

        oDataSet = New DataSet("NewDataSet")

        With Me.cmdMilestoneSelect.Parameters
            .Item("@known_to_facility_id").Value = facilityID
            .Item("@whereClause").Value = whereClause
            .Item("@milestone1_age").Value = milestone1age
            .Item("@milestone2_age").Value = milestone2age
            .Item("@milestone3_age").Value = milestone3age
            '
            'for Milestone List with only milestone
            'By default, @only_milestone = -1, won't be applied
            '
            If OnlyMileStoneNumber > 0 Then
                .Item("@only_milestone").Value = OnlyMileStoneNumber
            Else
                .Item("@only_milestone").Value = DBNull.Value
            End If
        End With

        ' Fill opens and closes the connection itself when it is closed. Rows go into a table
        ' named "procBabyListSelect", the name daBabyList maps to, so consumers read either list
        ' by the same table name; any further result sets would become procBabyListSelect1 and so
        ' on.
        oDataAdapter.Fill(oDataSet, "procBabyListSelect")

        Return oDataSet

    End Function

    ''' <summary>
    ''' Turns both flags into the one-character "Y"/"N" values that the Char(1) parameters of
    ''' cmdTotalCount expect, then runs that command through the inherited ExecuteScalar. For
    ''' example, a transfer list outside a facility group sends transfer_list "Y" and facility_group
    ''' "N".
    ''' </summary>
    Public Function BabyFacilityCount(ByVal facility_id As System.Guid, ByVal is_transfer_list As Boolean, ByVal is_facility_group_list As Boolean) As Long
        Dim parameters As System.Collections.Hashtable = New System.Collections.Hashtable

        ' The Hashtable keys leave off the "@" prefix that cmdTotalCount's parameter names carry,
        ' and they are handed to ExecuteScalar as written.
        parameters.Add("facility_id", facility_id)

        If is_transfer_list Then
            parameters.Add("transfer_list", "Y")
        Else
            parameters.Add("transfer_list", "N")
        End If

        If is_facility_group_list Then
            parameters.Add("facility_group", "Y")
        Else
            parameters.Add("facility_group", "N")
        End If

        ' The scalar result is converted to Long with CType.
        Return CType(ExecuteScalar("cmdTotalCount", parameters), Long)
    End Function
#End Region

End Class
End Namespace
