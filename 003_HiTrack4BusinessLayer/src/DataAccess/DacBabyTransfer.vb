' Builds, in one constructor, the SQL Server stored-procedure commands for reading and changing
' baby transfer records and for two facility lookups, all bound to one connection made from the
' caller's connection string. The four transfer commands are wired into one data adapter, so Fill
' and Update on that adapter run the select, insert, update and delete procedures. The two
' facility selects each get their own select-only adapter. The three adapters go into the
' inherited m_Adapters collection under their procedure names. The out-of-system and
' back-into-system commands have no adapter and go into m_Commands under their field names.
' Nothing here opens the connection or sets the @baby_id or @facility_id values those commands
' take, so callers look the objects up by these keys and assign those values before running them.
Imports System.Data.SqlClient

Namespace DataAccess
''' <summary>
''' Inherits DataAccessor, which supplies the m_Adapters and m_Commands collections that the
''' constructor fills at its end.
''' </summary>
Public Class DacBabyTransfer
    Inherits DataAccessor

#Region "       Attributes      "
	''' <summary>
	''' Single connection shared by every command below; its connection string is set once in the
	''' constructor and it is not opened here.
	''' </summary>
	Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    ''' <summary>
    ''' Carries all four transfer commands, so one Update call can send a table's inserted, modified
    ''' and deleted rows to their matching procedures.
    ''' </summary>
    Friend WithEvents daBabyTransfer As System.Data.SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Select-only adapter: no insert, update or delete command is attached, so calling Update with
    ''' changed rows on it raises an error in ADO.NET.
    ''' </summary>
    Friend WithEvents daDDLFacility As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents daBabyFacility As System.Data.SqlClient.SqlDataAdapter
    ' select commands...
	Friend WithEvents cmdBabyTransferSelect As System.Data.SqlClient.SqlCommand
    Friend WithEvents cmdBabyTransferInsert As System.Data.SqlClient.SqlCommand
    Friend WithEvents cmdBabyTransferUpdate As System.Data.SqlClient.SqlCommand
    Friend WithEvents cmdBabyTransferDelete As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' These two commands run directly rather than through an adapter, and neither declares a
    ''' return-value parameter.
    ''' </summary>
    Friend WithEvents cmdBabyTransferOutOfSystem As System.Data.SqlClient.SqlCommand
    Friend WithEvents cmdBabyTransferBackIntoSystem As System.Data.SqlClient.SqlCommand
	Friend WithEvents cmdDDLFacilitySelect As System.Data.SqlClient.SqlCommand
	Friend WithEvents cmdBabyFacilitySelect As System.Data.SqlClient.SqlCommand
#End Region

    ''' <summary>
    ''' Only builds and wires objects; no database call happens until a caller fills an adapter or
    ''' executes a command.
    ''' </summary>
    Public Sub New(ByVal connectionString As String)
        MyBase.New()

        ' Every ADO.NET object is created first, so the wiring below can reference any of them
        ' regardless of order.
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        Me.daBabyTransfer = New System.Data.SqlClient.SqlDataAdapter
        Me.daDDLFacility = New System.Data.SqlClient.SqlDataAdapter
        Me.daBabyFacility = New System.Data.SqlClient.SqlDataAdapter
        Me.cmdBabyTransferSelect = New System.Data.SqlClient.SqlCommand
        Me.cmdBabyTransferInsert = New System.Data.SqlClient.SqlCommand
        Me.cmdBabyTransferUpdate = New System.Data.SqlClient.SqlCommand
        Me.cmdBabyTransferDelete = New System.Data.SqlClient.SqlCommand
        Me.cmdBabyTransferOutOfSystem = New System.Data.SqlClient.SqlCommand
        Me.cmdBabyTransferBackIntoSystem = New System.Data.SqlClient.SqlCommand
        Me.cmdDDLFacilitySelect = New System.Data.SqlClient.SqlCommand
        Me.cmdBabyFacilitySelect = New System.Data.SqlClient.SqlCommand

        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = connectionString

        '-----------------------------------------------------
        '       daBabyTransfer
        '-----------------------------------------------------
        Me.daBabyTransfer.DeleteCommand = Me.cmdBabyTransferDelete
        ' With all four commands attached, Update picks the command by row state: Added rows go to
        ' insert, Modified rows to update, and Deleted rows to delete.
        Me.daBabyTransfer.InsertCommand = Me.cmdBabyTransferInsert
        Me.daBabyTransfer.SelectCommand = Me.cmdBabyTransferSelect
        Me.daBabyTransfer.UpdateCommand = Me.cmdBabyTransferUpdate
        '-----------------------------------------------------
        '       cmdBabyTransferSelect
        '-----------------------------------------------------
        Me.cmdBabyTransferSelect.CommandText = "[procBabyTransferSelect]"
        ' The StoredProcedure type makes the client call the bracketed name as a procedure and
        ' send the Parameters collection as named arguments.
        Me.cmdBabyTransferSelect.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdBabyTransferSelect.Connection = Me.SqlConnection1
        ' The return-value parameter receives the procedure's integer RETURN code after execution;
        ' precision 10 and scale 0 fit an int.
        Me.cmdBabyTransferSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' @baby_id has no source column and no value is set here, so the caller assigns it before
        ' Fill; the procedure's result rows then fill the table.
        Me.cmdBabyTransferSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '-----------------------------------------------------
        '       cmdBabyTransferInsert
        '-----------------------------------------------------
        Me.cmdBabyTransferInsert.CommandText = "[procBabyTransferInsert]"
        Me.cmdBabyTransferInsert.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdBabyTransferInsert.Connection = Me.SqlConnection1
        Me.cmdBabyTransferInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' Each parameter names a DataTable source column, so during Update the adapter copies that
        ' column's Current value from each Added row into the parameter.
        Me.cmdBabyTransferInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.cmdBabyTransferInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.cmdBabyTransferInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@from_facility", System.Data.SqlDbType.UniqueIdentifier, 16, "from_facility"))
        Me.cmdBabyTransferInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@to_facility", System.Data.SqlDbType.UniqueIdentifier, 16, "to_facility"))
        ' transfered_date is sent as DateTime with size 8, the storage size of SQL Server
        ' datetime.
        Me.cmdBabyTransferInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@transfered_date", System.Data.SqlDbType.DateTime, 8, "transfered_date"))
        Me.cmdBabyTransferInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@reason", System.Data.SqlDbType.VarChar, 1024, "reason"))
        ' change_user_id is NVarChar while reason is VarChar, so only the user id goes over as
        ' Unicode text.
        Me.cmdBabyTransferInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        ' Insert sends no change_datetime; that parameter appears only in the update command.
        Me.cmdBabyTransferInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@centralized_db_transfer", System.Data.SqlDbType.Char, 1, "centralized_db_transfer"))
        '-----------------------------------------------------
        '       cmdBabyTransferUpdate
        '-----------------------------------------------------
        Me.cmdBabyTransferUpdate.CommandText = "[procBabyTransferUpdate]"
        Me.cmdBabyTransferUpdate.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdBabyTransferUpdate.Connection = Me.SqlConnection1
        Me.cmdBabyTransferUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' Update passes no @baby_id; the row is identified by @id, and the listed columns are sent
        ' from the Modified row's Current values.
        Me.cmdBabyTransferUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.cmdBabyTransferUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@from_facility", System.Data.SqlDbType.UniqueIdentifier, 16, "from_facility"))
        Me.cmdBabyTransferUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@to_facility", System.Data.SqlDbType.UniqueIdentifier, 16, "to_facility"))
        Me.cmdBabyTransferUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@transfered_date", System.Data.SqlDbType.DateTime, 8, "transfered_date"))
        Me.cmdBabyTransferUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@reason", System.Data.SqlDbType.VarChar, 1024, "reason"))
        ' Unlike insert, update also sends the row's change_datetime.
        Me.cmdBabyTransferUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.cmdBabyTransferUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.cmdBabyTransferUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@centralized_db_transfer", System.Data.SqlDbType.Char, 1, "centralized_db_transfer"))
        '-----------------------------------------------------
        '       cmdBabyTransferDelete
        '-----------------------------------------------------
        Me.cmdBabyTransferDelete.CommandText = "[procBabyTransferDelete]"
        Me.cmdBabyTransferDelete.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdBabyTransferDelete.Connection = Me.SqlConnection1
        Me.cmdBabyTransferDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' The id is read with DataRowVersion.Original because a row marked Deleted keeps only its
        ' original values; reading its Current version would throw.
        Me.cmdBabyTransferDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))

        '-----------------------------------------------------
        '       cmdBabyTransferOutOfSystem
        '-----------------------------------------------------
        Me.cmdBabyTransferOutOfSystem.CommandText = "[procBabyTranferOutOfSystem]"
        Me.cmdBabyTransferOutOfSystem.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdBabyTransferOutOfSystem.Connection = Me.SqlConnection1
        ' Both are plain inputs with no source column, so the caller sets @baby_id and
        ' @facility_id on the command taken from m_Commands before executing it.
        Me.cmdBabyTransferOutOfSystem.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.cmdBabyTransferOutOfSystem.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16))

        '-----------------------------------------------------
        '       cmdBabyTransferBackIntoSystem
        '-----------------------------------------------------
        Me.cmdBabyTransferBackIntoSystem.CommandText = "[procBabyTransferBackIntoSystem]"
        Me.cmdBabyTransferBackIntoSystem.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdBabyTransferBackIntoSystem.Connection = Me.SqlConnection1
        ' Takes the same two inputs as the out-of-system command, so both calls are prepared the
        ' same way.
        Me.cmdBabyTransferBackIntoSystem.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.cmdBabyTransferBackIntoSystem.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16))

        '-----------------------------------------------------
        '       daDDLFacility
        '-----------------------------------------------------
        Me.daDDLFacility.SelectCommand = Me.cmdDDLFacilitySelect
        '-----------------------------------------------------
        '       cmdDDLFacilitySelect
        '-----------------------------------------------------
        Me.cmdDDLFacilitySelect.CommandText = "[procBabyAddSelectFacility]"
        ' This facility list procedure declares no input parameter, only the return value.
        Me.cmdDDLFacilitySelect.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdDDLFacilitySelect.Connection = Me.SqlConnection1
        Me.cmdDDLFacilitySelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        '-----------------------------------------------------
        '       daBabyFacility
        '-----------------------------------------------------
        Me.daBabyFacility.SelectCommand = Me.cmdBabyFacilitySelect
        '-----------------------------------------------------
        '       cmdBabyFacilitySelect
        '-----------------------------------------------------
        Me.cmdBabyFacilitySelect.CommandText = "[procBabyFacilitySelect]"
        Me.cmdBabyFacilitySelect.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdBabyFacilitySelect.Connection = Me.SqlConnection1
        Me.cmdBabyFacilitySelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' Unlike the facility list, this facility select takes a @baby_id, which the caller must
        ' set before Fill.
        Me.cmdBabyFacilitySelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))




        ' add adapter to collection...
        Me.m_Adapters.Add("procBabyTransferSelect", Me.daBabyTransfer)
        ' Adapter keys are the procedure names without the square brackets used in CommandText, so
        ' lookups use bare names such as procBabyFacilitySelect.
        Me.m_Adapters.Add("procBabyAddSelectFacility", Me.daDDLFacility)
        Me.m_Adapters.Add("procBabyFacilitySelect", Me.daBabyFacility)

        ' add individual commands to collection...
        Me.m_Commands.Add("cmdBabyTransferOutOfSystem", Me.cmdBabyTransferOutOfSystem)
        ' Commands are keyed by their field names, unlike adapters, which are keyed by procedure
        ' name; this one is found under cmdBabyTransferBackIntoSystem.
        Me.m_Commands.Add("cmdBabyTransferBackIntoSystem", Me.cmdBabyTransferBackIntoSystem)


    End Sub

End Class
End Namespace
