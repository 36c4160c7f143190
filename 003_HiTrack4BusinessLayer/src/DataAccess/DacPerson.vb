' Configures an ADO.NET data adapter that reads and writes person records through four SQL Server
' stored procedures and then registers that adapter with the base accessor under the key "Person".
' The constructor binds the select, insert, update and delete commands to one shared connection,
' maps the returned result sets onto DataTables, and declares every procedure parameter with its
' SQL type and size. At run time a Fill call goes through the select procedure, and an Update call
' sends each changed row to the insert, update or delete procedure according to its row state.
' Nothing is opened or executed here; the object is only wired so that later calls through the
' registered adapter can run.
Option Strict Off
Option Explicit On

Namespace DataAccess
''' <summary>
''' Data accessor for people. All of its behaviour is fixed in the constructor, and the connection
''' string passed in is the only input that varies between instances.
''' </summary>
Public Class DacPerson
	Inherits DataAccessor

#Region " Adapters "

	''' <summary>
	''' Single adapter that owns the four commands below; it is the object placed into m_Adapters,
	''' so callers reach these commands only through it.
	''' </summary>
	Protected SqlDataAdapter1 As New System.Data.SqlClient.SqlDataAdapter()
	Protected SqlSelectCommand1 As New System.Data.SqlClient.SqlCommand()
	''' <summary>
	''' Runs procPersonCreate once for each row in the Added state during Update.
	''' </summary>
	Protected SqlInsertCommand1 As New System.Data.SqlClient.SqlCommand()
	''' <summary>
	''' Runs procPersonModify once for each row in the Modified state during Update.
	''' </summary>
	Protected SqlUpdateCommand1 As New System.Data.SqlClient.SqlCommand()
	''' <summary>
	''' Runs procPersonRemove once for each row in the Deleted state during Update.
	''' </summary>
	Protected SqlDeleteCommand1 As New System.Data.SqlClient.SqlCommand()
	''' <summary>
	''' One connection shared by all four commands, so they all run against the same database; it
	''' stays closed until the adapter opens it for a Fill or Update.
	''' </summary>
	Protected SqlConnection1 As New System.Data.SqlClient.SqlConnection()

#End Region

	''' <summary>
	''' Builds the full adapter configuration from a connection string; the string is only stored on
	''' the connection, so a bad value first fails when the adapter opens the connection.
	''' </summary>
	Public Sub New(ByVal ConnectionString As String)
		' The commands are attached to the adapter before they are configured; the adapter keeps
		' references to them, so the settings added further down still apply.
		SqlDataAdapter1.DeleteCommand = SqlDeleteCommand1
		SqlDataAdapter1.InsertCommand = SqlInsertCommand1
		SqlDataAdapter1.SelectCommand = SqlSelectCommand1
		' Fill names the first result set "Table" and the next one "Table1". The first set goes
		' into a DataTable called "Person", and the second keeps the name "Table1" and also
		' carries race, ethnicity and education columns. Every column mapping keeps the database
		' name unchanged, so renaming a column in a procedure's output also means changing the
		' DataTable column name that code reads.
		SqlDataAdapter1.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Person", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("is_person", "is_person"), New System.Data.Common.DataColumnMapping("system_use_type", "system_use_type"), New System.Data.Common.DataColumnMapping("preferred_locator", "preferred_locator"), New System.Data.Common.DataColumnMapping("deleted", "deleted"), New System.Data.Common.DataColumnMapping("alt_id", "alt_id"), New System.Data.Common.DataColumnMapping("visibility", "visibility"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("person_type", "person_type"), New System.Data.Common.DataColumnMapping("deceased", "deceased"), New System.Data.Common.DataColumnMapping("deceased_date_dy", "deceased_date_dy"), New System.Data.Common.DataColumnMapping("deceased_date_mo", "deceased_date_mo"), New System.Data.Common.DataColumnMapping("deceased_date_yr", "deceased_date_yr"), New System.Data.Common.DataColumnMapping("last_name", "last_name"), New System.Data.Common.DataColumnMapping("first_name", "first_name"), New System.Data.Common.DataColumnMapping("middle_names", "middle_names"), New System.Data.Common.DataColumnMapping("national_id", "national_id"), New System.Data.Common.DataColumnMapping("birthdate_dy", "birthdate_dy"), New System.Data.Common.DataColumnMapping("birthdate_mo", "birthdate_mo"), New System.Data.Common.DataColumnMapping("birthdate_yr", "birthdate_yr"), New System.Data.Common.DataColumnMapping("suffix", "suffix"), New System.Data.Common.DataColumnMapping("honorific", "honorific"), New System.Data.Common.DataColumnMapping("preferred_name", "preferred_name"), New System.Data.Common.DataColumnMapping("gender", "gender"), New System.Data.Common.DataColumnMapping("job_title", "job_title"), New System.Data.Common.DataColumnMapping("preferred_language_code", "preferred_language_code"), New System.Data.Common.DataColumnMapping("description", "description"), New System.Data.Common.DataColumnMapping("code", "code")}), New System.Data.Common.DataTableMapping("Table1", "Table1", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("is_person", "is_person"), New System.Data.Common.DataColumnMapping("system_use_type", "system_use_type"), New System.Data.Common.DataColumnMapping("preferred_locator", "preferred_locator"), New System.Data.Common.DataColumnMapping("deleted", "deleted"), New System.Data.Common.DataColumnMapping("alt_id", "alt_id"), New System.Data.Common.DataColumnMapping("visibility", "visibility"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("person_type", "person_type"), New System.Data.Common.DataColumnMapping("deceased", "deceased"), New System.Data.Common.DataColumnMapping("deceased_date_dy", "deceased_date_dy"), New System.Data.Common.DataColumnMapping("deceased_date_mo", "deceased_date_mo"), New System.Data.Common.DataColumnMapping("deceased_date_yr", "deceased_date_yr"), New System.Data.Common.DataColumnMapping("last_name", "last_name"), New System.Data.Common.DataColumnMapping("first_name", "first_name"), New System.Data.Common.DataColumnMapping("middle_names", "middle_names"), New System.Data.Common.DataColumnMapping("national_id", "national_id"), New System.Data.Common.DataColumnMapping("birthdate_dy", "birthdate_dy"), New System.Data.Common.DataColumnMapping("birthdate_mo", "birthdate_mo"), New System.Data.Common.DataColumnMapping("birthdate_yr", "birthdate_yr"), New System.Data.Common.DataColumnMapping("suffix", "suffix"), New System.Data.Common.DataColumnMapping("honorific", "honorific"), New System.Data.Common.DataColumnMapping("preferred_name", "preferred_name"), New System.Data.Common.DataColumnMapping("gender", "gender"), New System.Data.Common.DataColumnMapping("job_title", "job_title"), New System.Data.Common.DataColumnMapping("preferred_language_code", "preferred_language_code"), New System.Data.Common.DataColumnMapping("description", "description"), New System.Data.Common.DataColumnMapping("code", "code"), New System.Data.Common.DataColumnMapping("race_code", "race_code"), New System.Data.Common.DataColumnMapping("race_desc", "race_desc"), New System.Data.Common.DataColumnMapping("ethnicity_code", "ethnicity_code"), New System.Data.Common.DataColumnMapping("ethnicity_desc", "ethnicity_desc"), New System.Data.Common.DataColumnMapping("Education_desc", "Education_desc"), New System.Data.Common.DataColumnMapping("education_level", "education_level")})})
		' With this the adapter has all four commands; without an UpdateCommand, an Update call
		' that meets a Modified row would throw instead of saving it.
		SqlDataAdapter1.UpdateCommand = SqlUpdateCommand1
		' Brackets only quote the procedure name; because the command type is StoredProcedure, the
		' parameters below are passed by name and no SQL text is built.
		Me.SqlSelectCommand1.CommandText = "[procPersonList]"
		Me.SqlSelectCommand1.CommandType = System.Data.CommandType.StoredProcedure
		Me.SqlSelectCommand1.Connection = Me.SqlConnection1
		' Catches the integer RETURN status of procPersonList. The precision byte of 10 is the
		' digit count of an int and does not change the value. The procedure's return value can be
		' read from this parameter after Fill completes.
		Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
		' This key has no source column, so the adapter never fills it from a row. It must be
		' given a Guid value before each Fill to choose which person or people the procedure
		' returns.
		Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_id", System.Data.SqlDbType.UniqueIdentifier, 16))
		' During Update, each Added row is sent here with its parameter values read from that
		' row's current column values.
		Me.SqlInsertCommand1.CommandText = "[procPersonCreate]"
		Me.SqlInsertCommand1.CommandType = System.Data.CommandType.StoredProcedure
		Me.SqlInsertCommand1.Connection = Me.SqlConnection1
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
		' The row supplies its own uniqueidentifier key, so a new row needs its id set before
		' Update; this command reads nothing back into the row.
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@is_person", System.Data.SqlDbType.VarChar, 1, "is_person"))
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@system_use_type", System.Data.SqlDbType.UniqueIdentifier, 16, "system_use_type"))
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@preferred_locator", System.Data.SqlDbType.UniqueIdentifier, 16, "preferred_locator"))
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deleted", System.Data.SqlDbType.VarChar, 1, "deleted"))
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@alt_id", System.Data.SqlDbType.VarChar, 20, "alt_id"))
		' The longer constructor form is used only to give precision 5, the digit count of a
		' smallint; it sets the same Input direction and Current row version that the short form
		' uses by default.
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@visibility", System.Data.SqlDbType.SmallInt, 2, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "visibility", System.Data.DataRowVersion.Current, Nothing))
		' Change time and user are read from the row like any other column, so the calling code
		' must stamp them before Update.
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_type", System.Data.SqlDbType.VarChar, 1, "person_type"))
		' Each date is stored as three separate numbers. Day and month are tinyint (0 to 255,
		' precision 3) and year is smallint (up to 32767, precision 5). For example, 14 March 1950
		' is sent as dy=14, mo=3, yr=1950.
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deceased_date_dy", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "deceased_date_dy", System.Data.DataRowVersion.Current, Nothing))
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deceased_date_mo", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "deceased_date_mo", System.Data.DataRowVersion.Current, Nothing))
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deceased_date_yr", System.Data.SqlDbType.SmallInt, 2, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "deceased_date_yr", System.Data.DataRowVersion.Current, Nothing))
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deceased", System.Data.SqlDbType.VarChar, 1, "deceased"))
		' For input strings, SqlClient cuts the value to the declared Size, so a 60-character last
		' name would reach the procedure as its first 50 characters.
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@last_name", System.Data.SqlDbType.VarChar, 50, "last_name"))
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@first_name", System.Data.SqlDbType.VarChar, 50, "first_name"))
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@middle_names", System.Data.SqlDbType.VarChar, 50, "middle_names"))
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@national_id", System.Data.SqlDbType.VarChar, 20, "national_id"))
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birthdate_dy", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "birthdate_dy", System.Data.DataRowVersion.Current, Nothing))
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birthdate_mo", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "birthdate_mo", System.Data.DataRowVersion.Current, Nothing))
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birthdate_yr", System.Data.SqlDbType.SmallInt, 2, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "birthdate_yr", System.Data.DataRowVersion.Current, Nothing))
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@suffix", System.Data.SqlDbType.VarChar, 10, "suffix"))
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@honorific", System.Data.SqlDbType.VarChar, 10, "honorific"))
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@preferred_name", System.Data.SqlDbType.VarChar, 20, "preferred_name"))
		' Flags such as gender, is_person, deleted and deceased are single-character varchar
		' values rather than bit columns.
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@gender", System.Data.SqlDbType.VarChar, 1, "gender"))
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@job_title", System.Data.SqlDbType.VarChar, 64, "job_title"))
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@preferred_language_code", System.Data.SqlDbType.UniqueIdentifier, 16, "preferred_language_code"))
		' Read from a row column named "organization", which neither table mapping lists, so that
		' column has to exist on the DataTable being saved.
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@organization", System.Data.SqlDbType.VarChar, 255, "organization"))
		' Only the insert procedure takes a facility, and no source column is set, so the caller
		' must give this parameter a value before Update; the adapter never takes it from a row.
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16))
		' Race, ethnicity and education are saved as Guid codes; the matching description columns
		' appear only in the "Table1" result set and are never sent back.
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@race_code", System.Data.SqlDbType.UniqueIdentifier, 16, "race_code"))
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ethnicity_code", System.Data.SqlDbType.UniqueIdentifier, 16, "ethnicity_code"))
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@education_level", System.Data.SqlDbType.UniqueIdentifier, 16, "education_level"))
		' Each Modified row is sent here. Its parameter list matches the insert list except that
		' @facility_id is left out, so an update cannot change the facility.
		Me.SqlUpdateCommand1.CommandText = "[procPersonModify]"
		Me.SqlUpdateCommand1.CommandType = System.Data.CommandType.StoredProcedure
		Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
		' The row's current id picks the record to change, so if code edits id in memory, a
		' different key is sent than the one that was loaded.
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@is_person", System.Data.SqlDbType.VarChar, 1, "is_person"))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@system_use_type", System.Data.SqlDbType.UniqueIdentifier, 16, "system_use_type"))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@preferred_locator", System.Data.SqlDbType.UniqueIdentifier, 16, "preferred_locator"))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deleted", System.Data.SqlDbType.VarChar, 1, "deleted"))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@alt_id", System.Data.SqlDbType.VarChar, 20, "alt_id"))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@visibility", System.Data.SqlDbType.SmallInt, 2, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "visibility", System.Data.DataRowVersion.Current, Nothing))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
		' Declared as nvarchar while the other text parameters are varchar, so non-ASCII
		' characters in the user id are kept.
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_type", System.Data.SqlDbType.VarChar, 1, "person_type"))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deceased_date_dy", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "deceased_date_dy", System.Data.DataRowVersion.Current, Nothing))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deceased_date_mo", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "deceased_date_mo", System.Data.DataRowVersion.Current, Nothing))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deceased_date_yr", System.Data.SqlDbType.SmallInt, 2, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "deceased_date_yr", System.Data.DataRowVersion.Current, Nothing))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deceased", System.Data.SqlDbType.VarChar, 1, "deceased"))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@last_name", System.Data.SqlDbType.VarChar, 50, "last_name"))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@first_name", System.Data.SqlDbType.VarChar, 50, "first_name"))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@middle_names", System.Data.SqlDbType.VarChar, 50, "middle_names"))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@national_id", System.Data.SqlDbType.VarChar, 20, "national_id"))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birthdate_dy", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "birthdate_dy", System.Data.DataRowVersion.Current, Nothing))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birthdate_mo", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "birthdate_mo", System.Data.DataRowVersion.Current, Nothing))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birthdate_yr", System.Data.SqlDbType.SmallInt, 2, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "birthdate_yr", System.Data.DataRowVersion.Current, Nothing))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@suffix", System.Data.SqlDbType.VarChar, 10, "suffix"))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@honorific", System.Data.SqlDbType.VarChar, 10, "honorific"))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@preferred_name", System.Data.SqlDbType.VarChar, 20, "preferred_name"))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@gender", System.Data.SqlDbType.VarChar, 1, "gender"))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@job_title", System.Data.SqlDbType.VarChar, 64, "job_title"))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@preferred_language_code", System.Data.SqlDbType.UniqueIdentifier, 16, "preferred_language_code"))
		' Same as in the insert command: the value comes from an "organization" column on the row.
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@organization", System.Data.SqlDbType.VarChar, 255, "organization"))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@race_code", System.Data.SqlDbType.UniqueIdentifier, 16, "race_code"))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ethnicity_code", System.Data.SqlDbType.UniqueIdentifier, 16, "ethnicity_code"))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@education_level", System.Data.SqlDbType.UniqueIdentifier, 16, "education_level"))
		' Each Deleted row is sent here with only its key.
		Me.SqlDeleteCommand1.CommandText = "[procPersonRemove]"
		Me.SqlDeleteCommand1.CommandType = System.Data.CommandType.StoredProcedure
		Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
		Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
		' Uses the Original row version because a deleted DataRow has no Current values and
		' reading them would throw. The key sent is the one the row held when it was loaded or
		' last accepted.
		Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
		' Set last because the commands refer to this connection object itself, not to a copy of
		' the string, so they all see the value assigned here.
		Me.SqlConnection1.ConnectionString = ConnectionString
		' Registers the configured adapter in the inherited collection under the key "Person";
		' code that asks for this key receives this adapter and its four procedure commands.
		Me.m_Adapters.Add("Person", SqlDataAdapter1)
	End Sub

End Class
End Namespace
