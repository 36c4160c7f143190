' Wraps SQL Server stored procedures for pending letter copies. It registers a data adapter under
' the key "procPendingLetters" for reading, and offers methods that call procedures directly to
' change a copy's printed state, delete a copy, and record a letter batch. All five commands share
' one connection, which takes its connection string in the constructor. Each public method opens
' that connection on demand through CheckConnection, and none of them closes it afterwards. The
' constructor must finish before any method runs, because it sets the command texts and parameter
' collections that the methods later fill by name.
Imports System.Data.SqlClient

Namespace DataAccess
''' <summary>
''' The m_Adapters collection used at the end of the constructor is inherited from DataAccessor.
''' </summary>
Public Class DacPendingLetters
    Inherits DataAccessor

    ''' <summary>
    ''' The adapter's select, insert, update and delete slots are wired to the four commands below.
    ''' Its table mapping names the filled table "procLetterCopySelect" rather than after the
    ''' procedure it runs.
    ''' </summary>
    Private SqlDataAdapter1 As System.Data.SqlClient.SqlDataAdapter
    Private SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Private SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Private SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' This one connection object backs every command in the class, so opening it once serves all
    ''' later calls.
    ''' </summary>
    Private SqlConnection1 As System.Data.SqlClient.SqlConnection
    ''' <summary>
    ''' This command is not attached to the adapter. Only UpdateLastLetterBatchDate executes it.
    ''' </summary>
    Private cmdLetterBatchCreate As System.Data.SqlClient.SqlCommand

    Private connection_string As String = ""

    Public Sub New(ByVal ConnectionString As String)
        MyBase.New()
        connection_string = ConnectionString
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        Me.SqlDataAdapter1 = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand
        Me.cmdLetterBatchCreate = New System.Data.SqlClient.SqlCommand
        '
        'SqlDataAdapter1
        '
        Me.SqlDataAdapter1.DeleteCommand = Me.SqlDeleteCommand1
        Me.SqlDataAdapter1.SelectCommand = Me.SqlSelectCommand1
        Me.SqlDataAdapter1.InsertCommand = Me.SqlInsertCommand1
        ' The result set's default source name "Table" is mapped to a DataTable called
        ' "procLetterCopySelect", and each column keeps its own name. By default, ADO.NET passes
        ' through any column the procedure returns that is not listed here, under its own name.
        Me.SqlDataAdapter1.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "procLetterCopySelect", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Letter_Copy_id", "Letter_Copy_id"), New System.Data.Common.DataColumnMapping("Letter_Copy_letter_id", "Letter_Copy_letter_id"), New System.Data.Common.DataColumnMapping("Letter_Copy_contact_id", "Letter_Copy_contact_id"), New System.Data.Common.DataColumnMapping("Letter_Copy_baby_id", "Letter_Copy_baby_id"), New System.Data.Common.DataColumnMapping("Letter_Copy_language_code", "Letter_Copy_language_code"), New System.Data.Common.DataColumnMapping("Letter_Copy_generated_on", "Letter_Copy_generated_on"), New System.Data.Common.DataColumnMapping("Letter_Copy_printed_on", "Letter_Copy_printed_on"), New System.Data.Common.DataColumnMapping("Letter_Copy_sent_on", "Letter_Copy_sent_on"), New System.Data.Common.DataColumnMapping("Letter_Copy_change_datetime", "Letter_Copy_change_datetime"), New System.Data.Common.DataColumnMapping("Letter_Copy_change_user_id", "Letter_Copy_change_user_id"), New System.Data.Common.DataColumnMapping("Letter_Copy_archive_file", "Letter_Copy_archive_file"), New System.Data.Common.DataColumnMapping("Letter_id", "Letter_id"), New System.Data.Common.DataColumnMapping("Letter_title", "Letter_title"), New System.Data.Common.DataColumnMapping("Letter_description", "Letter_description"), New System.Data.Common.DataColumnMapping("Letter_use_criteria", "Letter_use_criteria"), New System.Data.Common.DataColumnMapping("Letter_change_datetime", "Letter_change_datetime"), New System.Data.Common.DataColumnMapping("Letter_change_user_id", "Letter_change_user_id"), New System.Data.Common.DataColumnMapping("Contact_id", "Contact_id"), New System.Data.Common.DataColumnMapping("Contact_is_person", "Contact_is_person"), New System.Data.Common.DataColumnMapping("Contact_contact_type", "Contact_contact_type"), New System.Data.Common.DataColumnMapping("Contact_party_name", "Contact_party_name"), New System.Data.Common.DataColumnMapping("Contact_aggregate_site_id", "Contact_aggregate_site_id"), New System.Data.Common.DataColumnMapping("Contact_change_datetime", "Contact_change_datetime"), New System.Data.Common.DataColumnMapping("Contact_change_user_id", "Contact_change_user_id"), New System.Data.Common.DataColumnMapping("Contact_PersonID", "Contact_PersonID"), New System.Data.Common.DataColumnMapping("Contact_person_type", "Contact_person_type"), New System.Data.Common.DataColumnMapping("Contact_deceased", "Contact_deceased"), New System.Data.Common.DataColumnMapping("Contact_last_name", "Contact_last_name"), New System.Data.Common.DataColumnMapping("Contact_first_name", "Contact_first_name"), New System.Data.Common.DataColumnMapping("Contact_ssn", "Contact_ssn"), New System.Data.Common.DataColumnMapping("Contact_middle_names", "Contact_middle_names"), New System.Data.Common.DataColumnMapping("Contact_birthdate_dy", "Contact_birthdate_dy"), New System.Data.Common.DataColumnMapping("Contact_birthdate_mo", "Contact_birthdate_mo"), New System.Data.Common.DataColumnMapping("Contact_birthdate_yr", "Contact_birthdate_yr"), New System.Data.Common.DataColumnMapping("Contact_suffix", "Contact_suffix"), New System.Data.Common.DataColumnMapping("Contact_honorific", "Contact_honorific"), New System.Data.Common.DataColumnMapping("Contact_preferred_name", "Contact_preferred_name"), New System.Data.Common.DataColumnMapping("Contact_gender", "Contact_gender"), New System.Data.Common.DataColumnMapping("Contact_preferred_language_code", "Contact_preferred_language_code"), New System.Data.Common.DataColumnMapping("Contact_alt_id", "Contact_alt_id"), New System.Data.Common.DataColumnMapping("Contact_visibility", "Contact_visibility"), New System.Data.Common.DataColumnMapping("Contact_FullName", "Contact_FullName"), New System.Data.Common.DataColumnMapping("birth_datetime", "birth_datetime"), New System.Data.Common.DataColumnMapping("IP_Class", "IP_Class"), New System.Data.Common.DataColumnMapping("IP_date", "IP_date"), New System.Data.Common.DataColumnMapping("OP_Class", "OP_Class"), New System.Data.Common.DataColumnMapping("OP_date", "OP_date")})})
        Me.SqlDataAdapter1.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "[procLettersCheck]"
        Me.SqlSelectCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        ' The ReturnValue parameter captures the procedure's integer RETURN status, which can be
        ' read from the parameter after execution.
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' The select parameters are matched by name to procLettersCheck's arguments. The
        ' VarChar(1) flags below each take a single character.
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@allow_regen", System.Data.SqlDbType.VarChar, 1))
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@just_checking_count", System.Data.SqlDbType.Int, 16, 3))
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@override_startdate", System.Data.SqlDbType.DateTime, 8))
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@include_ip", System.Data.SqlDbType.VarChar, 1))
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = "[procPendingLetterStateChange]"
        Me.SqlUpdateCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' The source column binds this parameter to a row's Letter_Copy_id during an adapter
        ' update. PendingLetterStateChange instead assigns Value directly.
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Letter_Copy_id", System.Data.SqlDbType.UniqueIdentifier, 16, "Letter_Copy_id"))
        ' The string passed as isPrinted goes straight into this one-character parameter.
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@is_printed", System.Data.SqlDbType.VarChar, 1, "is_printed"))
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = "[procLetterCopyDelete]"
        Me.SqlDeleteCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' DataRowVersion.Original makes an adapter-driven delete read the id from the row's
        ' original values, the only values a deleted row still carries.
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Letter_Copy_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Letter_Copy_id", System.Data.DataRowVersion.Original, Nothing))
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = "select 0"
        Me.SqlInsertCommand1.CommandType = System.Data.CommandType.Text
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1

        ' The connection string comes straight from the constructor argument. Every command here
        ' points at this connection, so changing it affects all of them.
        Me.SqlConnection1.ConnectionString = ConnectionString
        ' The adapter is registered under "procPendingLetters". That key differs from both the
        ' procedure name "procLettersCheck" and the mapped table name.
        Me.m_Adapters.Add("procPendingLetters", Me.SqlDataAdapter1)

        ' The batch command is set up separately from the adapter, with its own ReturnValue
        ' parameter and three inputs.
        With cmdLetterBatchCreate
            .CommandText = "[procLetterBatchCreate]"
            .CommandType = System.Data.CommandType.StoredProcedure
            .Connection = Me.SqlConnection1
            .Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            .Parameters.Add(New System.Data.SqlClient.SqlParameter("@printed_on", System.Data.SqlDbType.DateTime, 8))
            .Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30))
            .Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        End With

    End Sub

    ''' <summary>
    ''' Fills the two inputs on the shared update command and runs procPendingLetterStateChange
    ''' once, without reading its return value. The assigned values stay on the command until the
    ''' next call overwrites them.
    ''' </summary>
    Public Sub PendingLetterStateChange(ByVal LetterCopyID As System.Guid, ByVal isPrinted As String)
        Dim cmdUpdate As System.Data.SqlClient.SqlCommand

        ' ExecuteNonQuery needs an open connection, so this check must come before it.
        CheckConnection()
        cmdUpdate = Me.SqlUpdateCommand1

        cmdUpdate.Parameters("@Letter_Copy_id").Value = LetterCopyID
        cmdUpdate.Parameters("@is_printed").Value = isPrinted
        cmdUpdate.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' Deletes a single letter copy through procLetterCopyDelete, bypassing the adapter. Because
    ''' Value is set directly, the Original row-version setting plays no part here.
    ''' </summary>
    Public Sub PendingLetterDelete(ByVal LetterCopyID As Guid)
        Dim cmdDelete As System.Data.SqlClient.SqlCommand
        CheckConnection()
        cmdDelete = Me.SqlDeleteCommand1

        cmdDelete.Parameters("@Letter_Copy_id").Value = LetterCopyID
        cmdDelete.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' The connection opens only when its state is Closed. Any other state, such as Open, is left
    ''' as is, so a connection opened by an earlier call is reused.
    ''' </summary>
    Private Sub CheckConnection()
        If Me.SqlConnection1.State = ConnectionState.Closed Then Me.SqlConnection1.Open()
    End Sub

    ''' <summary>
    ''' Returns True whenever the procedure runs without throwing. A database error surfaces as an
    ''' exception instead of a False result.
    ''' </summary>
    Public Function UpdateLastLetterBatchDate(ByVal facility_id As Guid, ByVal change_user_Id As String, ByVal printed_on_optional As Date) As Boolean
        Dim cmd As SqlCommand

        CheckConnection()

        cmd = Me.cmdLetterBatchCreate

        'note: if no datetime value was passed in, use null for the sp, otherwise use the param
        If printed_on_optional.Equals(#1/1/1900#) Then
            ' Assigning DBNull sends SQL NULL to procLetterBatchCreate for @printed_on.
            cmd.Parameters("@printed_on").Value = DBNull.Value
        Else
            ' Equals compares the whole Date value, including the time. The sentinel day with any
            ' nonzero time of day therefore falls through to this branch and is sent as given.
            cmd.Parameters("@printed_on").Value = printed_on_optional
        End If

        ' The user id goes into an NVarChar(30) parameter, and facility_id on the next line fills
        ' the UniqueIdentifier parameter.
        cmd.Parameters("@change_user_id").Value = change_user_Id
        cmd.Parameters("@facility_id").Value = facility_id
        cmd.ExecuteNonQuery()

        ' Only the local reference is cleared here. The shared command and its parameter values
        ' remain on the instance for the next call.
        cmd = Nothing

        Return True

    End Function
End Class
End Namespace
