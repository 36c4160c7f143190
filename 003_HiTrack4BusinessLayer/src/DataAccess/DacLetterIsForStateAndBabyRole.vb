' Builds the ADO.NET commands and data adapters for letter data over a single SQL connection, then
' registers the adapters with the inherited m_Adapters collection under string keys. All work
' happens in the constructor, which creates every object first, then wires each command to its
' stored procedure, parameters and the shared connection. Each adapter's result tables and columns
' are then mapped onto dataset names. One adapter lists letters for a state and baby role, one
' reads and changes facility-owned letters, and one reads letters and their usage.
Namespace DataAccess

    ''' <summary>
    ''' Adds only adapter setup to DataAccessor; reading and writing go through the adapters
    ''' registered in the base collection.
    ''' </summary>
    Public Class DacLetterIsForStateAndBabyRole
        Inherits DataAccessor

#Region " Windows Form Designer generated code "
        ''' <summary>
        ''' Adapter for the state and baby role letter list; it has only a select command.
        ''' </summary>
        Protected sqlDataAdapter1 As System.Data.SqlClient.SqlDataAdapter
        Protected SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
        Protected SqlConnection1 As System.Data.SqlClient.SqlConnection

        ''' <summary>
        ''' Nothing connects to the database here, because the connection is only given its string
        ''' and no command is executed.
        ''' </summary>
        Public Sub New(ByVal ConnectionString As String)
            MyBase.New()

            ' Every command and adapter is created before any property is set, because the later
            ' steps dereference them and a Nothing reference would throw.
            Me.sqlDataAdapter1 = New System.Data.SqlClient.SqlDataAdapter()
            Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
            Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
            Me.daFacilityLetters = New System.Data.SqlClient.SqlDataAdapter()
            Me.cmdFacilityLetterSelect = New System.Data.SqlClient.SqlCommand()
            Me.cmdFacilityLetterCreate = New System.Data.SqlClient.SqlCommand()
            Me.cmdFacilityLetterRemove = New System.Data.SqlClient.SqlCommand()
            Me.daLetters = New System.Data.SqlClient.SqlDataAdapter()
            Me.cmdLetterSelect = New System.Data.SqlClient.SqlCommand()
            '
            'sqlDataAdapter1
            '
            Me.sqlDataAdapter1.SelectCommand = Me.SqlSelectCommand1
            ' Fill names the first result set "Table", so that set lands in the dataset table
            ' LetterIsForStateAndBabyRole, with each column keeping its own name.
            Me.sqlDataAdapter1.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "LetterIsForStateAndBabyRole", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("letter_id", "letter_id"), New System.Data.Common.DataColumnMapping("state_code", "state_code"), New System.Data.Common.DataColumnMapping("baby_role_code", "baby_role_code"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("use_criteria", "use_criteria"), New System.Data.Common.DataColumnMapping("title", "title"), New System.Data.Common.DataColumnMapping("description", "description")})})
            '
            'SqlSelectCommand1
            '
            Me.SqlSelectCommand1.CommandText = "[procLetterIsForStateAndBabyRoleList]"
            Me.SqlSelectCommand1.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlSelectCommand1.Connection = Me.SqlConnection1
            ' Receives the stored procedure's integer return code after the command runs.
            Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' Neither parameter has a source column, so the caller must set both values before
            ' filling; @state_code is declared as UniqueIdentifier like @facility_id.
            Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16))
            Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@state_code", System.Data.SqlDbType.UniqueIdentifier, 16))
            '
            'SqlConnection1
            '
            Me.SqlConnection1.ConnectionString = ConnectionString
            '
            'daFacilityLetters
            '
            Me.daFacilityLetters.DeleteCommand = Me.cmdFacilityLetterRemove
            ' Update sends added rows through procLetterOwnedCreate and deleted rows through
            ' procLetterOwnedRemove. No UpdateCommand is set, so only those two row states have a
            ' command.
            Me.daFacilityLetters.InsertCommand = Me.cmdFacilityLetterCreate
            Me.daFacilityLetters.SelectCommand = Me.cmdFacilityLetterSelect
            ' Rows from the first result set of procFacilityLettersSelect go into the dataset
            ' table Letter, with these eight columns mapped by identical names.
            Me.daFacilityLetters.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Letter", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("title", "title"), New System.Data.Common.DataColumnMapping("description", "description"), New System.Data.Common.DataColumnMapping("use_criteria", "use_criteria"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("alt_code", "alt_code"), New System.Data.Common.DataColumnMapping("date_obsoleted", "date_obsoleted")})})
            '
            'daLetters
            '
            Me.daLetters.SelectCommand = Me.cmdLetterSelect
            ' The mapping is keyed on "Table1", which is the name Fill gives the second result
            ' set. Only that set is renamed to Letter_Usage; under the default missing-mapping
            ' behaviour, the first set keeps the name "Table".
            Me.daLetters.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table1", "Letter_Usage", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("letter_id", "letter_id"), New System.Data.Common.DataColumnMapping("facility_id", "facility_id"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id")})})
            '
            'cmdLetterSelect
            '
            Me.cmdLetterSelect.CommandText = "[procLetterSelect]"
            Me.cmdLetterSelect.CommandType = System.Data.CommandType.StoredProcedure
            ' This command gets no parameters, so procLetterSelect is called with none.
            Me.cmdLetterSelect.Connection = Me.SqlConnection1
            '
            'cmdFacilityLetterSelect
            '
            Me.cmdFacilityLetterSelect.CommandText = "[procFacilityLettersSelect]"
            Me.cmdFacilityLetterSelect.CommandType = System.Data.CommandType.StoredProcedure
            Me.cmdFacilityLetterSelect.Connection = Me.SqlConnection1
            Me.cmdFacilityLetterSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' The source column matters only during Update, and this is a select, so the caller
            ' must set @facility_id's value before Fill.
            Me.cmdFacilityLetterSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16, "@facility_id"))
            '
            'cmdFacilityLetterCreate
            '
            Me.cmdFacilityLetterCreate.CommandText = "[procLetterOwnedCreate]"
            Me.cmdFacilityLetterCreate.CommandType = System.Data.CommandType.StoredProcedure
            Me.cmdFacilityLetterCreate.Connection = Me.SqlConnection1
            Me.cmdFacilityLetterCreate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' During Update, each added row supplies these values from its own columns. For
            ' example, a row with letter_id A and facility_id B calls procLetterOwnedCreate with
            ' @letter_id = A and @facility_id = B.
            Me.cmdFacilityLetterCreate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@letter_id", System.Data.SqlDbType.UniqueIdentifier, 16, "letter_id"))
            Me.cmdFacilityLetterCreate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16, "facility_id"))
            Me.cmdFacilityLetterCreate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
            ' change_user_id is sent as NVarChar with size 30.
            Me.cmdFacilityLetterCreate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
            '
            'cmdFacilityLetterRemove
            '
            Me.cmdFacilityLetterRemove.CommandText = "[procLetterOwnedRemove]"
            Me.cmdFacilityLetterRemove.CommandType = System.Data.CommandType.StoredProcedure
            Me.cmdFacilityLetterRemove.Connection = Me.SqlConnection1
            Me.cmdFacilityLetterRemove.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' The Original row version is used because a deleted row's current values can no
            ' longer be read, while its original facility_id and letter_id still identify the link
            ' to remove.
            Me.cmdFacilityLetterRemove.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_facility_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "facility_id", System.Data.DataRowVersion.Original, Nothing))
            Me.cmdFacilityLetterRemove.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_letter_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "letter_id", System.Data.DataRowVersion.Original, Nothing))
            ' The base collection then resolves "Letter" to daLetters, whose mapping targets
            ' Letter_Usage, and "Letter_Is_For_State_And_Baby_Role" to sqlDataAdapter1. It
            ' resolves "Letter_Usage" to daFacilityLetters, whose mapping targets Letter.
            Me.m_Adapters.Add("Letter", Me.daLetters)
            Me.m_Adapters.Add("Letter_Is_For_State_And_Baby_Role", Me.sqlDataAdapter1)
            Me.m_Adapters.Add("Letter_Usage", Me.daFacilityLetters)
        End Sub

#End Region

#Region " Properties and variables "

		''' <summary>
		''' These members are Friend and declared WithEvents, so code in the same assembly can reach
		''' these adapters and commands and handle their events.
		''' </summary>
		Friend WithEvents daFacilityLetters As System.Data.SqlClient.SqlDataAdapter
		Friend WithEvents daLetters As System.Data.SqlClient.SqlDataAdapter
		Friend WithEvents cmdLetterSelect As System.Data.SqlClient.SqlCommand
		Friend WithEvents cmdFacilityLetterSelect As System.Data.SqlClient.SqlCommand
		Friend WithEvents cmdFacilityLetterCreate As System.Data.SqlClient.SqlCommand
		Friend WithEvents cmdFacilityLetterRemove As System.Data.SqlClient.SqlCommand
#End Region

	End Class

End Namespace
