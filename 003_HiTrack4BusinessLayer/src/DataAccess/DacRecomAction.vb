' Builds and registers the SQL Server stored-procedure commands and data adapters that read and
' save recommended-action rows, on top of the DataAccessor base class. Both constructors store the
' connection string and mode flag before calling InitObjects. InitObjects creates every command on
' one shared connection, wires up the adapters and registers them in the inherited m_Adapters and
' m_Commands collections. The mode flag decides which adapter sits under the key
' procRecomActionSelect: a per-baby adapter with insert, update and delete commands, or a facility
' list adapter that only selects. SingleBabyMode swaps that registration later, so callers keep
' using the same key in both modes.
Imports System.Data.SqlTypes
Imports System.Data.SqlClient

Namespace DataAccess
    ''' <summary>
    ''' Its public members are the two constructors and SingleBabyMode; the queries themselves are
    ''' reached through the keys this class registers in the inherited collections.
    ''' </summary>
    Public Class DacRecomAction
        Inherits DataAccessor

#Region " Windows Form Designer generated code "

        ''' <summary>
        ''' One connection shared by every command below; it receives its connection string once, in
        ''' InitObjects, from mstrConnectionString.
        ''' </summary>
        Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
        Friend WithEvents daRecomAction As System.Data.SqlClient.SqlDataAdapter
        Friend WithEvents cmdRecomActionSelect As System.Data.SqlClient.SqlCommand
        Friend WithEvents cmdRecomActionInsert As System.Data.SqlClient.SqlCommand
        Friend WithEvents cmdRecomActionUpdate As System.Data.SqlClient.SqlCommand
        Friend WithEvents cmdRecomActionDelete As System.Data.SqlClient.SqlCommand
        ''' <summary>
        ''' Looks up a person id from a first and last name through an output parameter; it is
        ''' registered under its own name in m_Commands rather than as an adapter.
        ''' </summary>
        Friend WithEvents cmdGetIDBasedOnName As System.Data.SqlClient.SqlCommand
        Friend WithEvents cmdRAforFacilitySelect As System.Data.SqlClient.SqlCommand
        ''' <summary>
        ''' Facility-wide adapter: only a SelectCommand is set, taking a facility id and a date
        ''' range, so it has no commands for writing rows back.
        ''' </summary>
        Friend WithEvents daRAforFacility As System.Data.SqlClient.SqlDataAdapter

        ''' <summary>
        ''' Defaults to single-baby mode. Both fields are set before InitObjects because it reads
        ''' them to build the connection and to choose which adapter to register.
        ''' </summary>
        Public Sub New(ByVal ConnectionString As String)
            mblnSingleBabyMode = True
            mstrConnectionString = ConnectionString
            InitObjects()
        End Sub

        ''' <summary>
        ''' Same as the one-argument constructor, but passing False starts the instance in facility
        ''' mode.
        ''' </summary>
        Public Sub New(ByVal ConnectionString As String, ByVal blnSingleBabyMode As Boolean)
            mblnSingleBabyMode = blnSingleBabyMode
            mstrConnectionString = ConnectionString
            InitObjects()
        End Sub

#End Region
        ''' <summary>
        ''' Tracks which adapter is registered under procRecomActionSelect: True means
        ''' daRecomAction, False means daRAforFacility.
        ''' </summary>
        Dim mblnSingleBabyMode As Boolean
        ''' <summary>
        ''' Read only by InitObjects, and nothing assigns it afterwards, so another database needs a
        ''' new instance.
        ''' </summary>
        Dim mstrConnectionString As String

        ''' <summary>
        ''' Changing modes re-registers the select key instead of rebuilding anything, because both
        ''' adapters already exist after construction.
        ''' </summary>
        Public Property SingleBabyMode() As Boolean
            Get
                Return mblnSingleBabyMode
            End Get
            Set(ByVal Value As Boolean)
                ' Assigning the current value does nothing, so the collection is touched only on a
                ' real change.
                If Value <> mblnSingleBabyMode Then
                    mblnSingleBabyMode = Value
                    ' The old entry is removed first so the key is free before the other adapter
                    ' is added under the same name. Example: going from True to False removes
                    ' daRecomAction, then adds daRAforFacility under procRecomActionSelect.
                    Me.m_Adapters.Remove("procRecomActionSelect")
                    If Value = True Then
                        Me.m_Adapters.Add("procRecomActionSelect", Me.daRecomAction)
                    Else
                        Me.m_Adapters.Add("procRecomActionSelect", Me.daRAforFacility)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' Creates all the objects, configures each command's procedure name, type, connection and
        ''' parameters, and registers adapters and commands at the end. That final step depends on
        ''' mblnSingleBabyMode and mstrConnectionString already being set by the constructor.
        ''' </summary>
        Private Sub InitObjects()

            daRecomAction = New System.Data.SqlClient.SqlDataAdapter
            cmdRecomActionSelect = New System.Data.SqlClient.SqlCommand
            SqlConnection1 = New System.Data.SqlClient.SqlConnection
            cmdRecomActionInsert = New System.Data.SqlClient.SqlCommand
            cmdRecomActionUpdate = New System.Data.SqlClient.SqlCommand
            cmdRecomActionDelete = New System.Data.SqlClient.SqlCommand
            cmdGetIDBasedOnName = New System.Data.SqlClient.SqlCommand
            cmdRAforFacilitySelect = New System.Data.SqlClient.SqlCommand
            daRAforFacility = New System.Data.SqlClient.SqlDataAdapter
            '
            'SqlConnection1
            '
            Me.SqlConnection1.ConnectionString = mstrConnectionString
            '
            'daRecomAction
            '
            Me.daRecomAction.DeleteCommand = Me.cmdRecomActionDelete
            Me.daRecomAction.InsertCommand = Me.cmdRecomActionInsert
            Me.daRecomAction.SelectCommand = Me.cmdRecomActionSelect
            Me.daRecomAction.UpdateCommand = Me.cmdRecomActionUpdate
            ' Maps the adapter's first result set, which it calls Table, to a DataTable named
            ' Recommended_Action. Each column keeps its own name, so a fill produces columns such
            ' as recom_id and baby_id unchanged.
            Me.daRecomAction.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Recommended_Action", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("resp_person_id", "resp_person_id"), New System.Data.Common.DataColumnMapping("resp_person_FName", "resp_person_FName"), New System.Data.Common.DataColumnMapping("resp_person_LName", "resp_person_LName"), New System.Data.Common.DataColumnMapping("med_person_FName", "med_person_FName"), New System.Data.Common.DataColumnMapping("med_person_LName", "med_person_LName"), New System.Data.Common.DataColumnMapping("recom_id", "recom_id"), New System.Data.Common.DataColumnMapping("med_person_id", "med_person_id"), New System.Data.Common.DataColumnMapping("baby_id", "baby_id"), New System.Data.Common.DataColumnMapping("recom_date", "recom_date"), New System.Data.Common.DataColumnMapping("action_type_code", "action_type_code"), New System.Data.Common.DataColumnMapping("description", "description"), New System.Data.Common.DataColumnMapping("target_dy", "target_dy"), New System.Data.Common.DataColumnMapping("target_mo", "target_mo"), New System.Data.Common.DataColumnMapping("target_yr", "target_yr"), New System.Data.Common.DataColumnMapping("status_code", "status_code"), New System.Data.Common.DataColumnMapping("status", "status"), New System.Data.Common.DataColumnMapping("action_type", "action_type"), New System.Data.Common.DataColumnMapping("baby_name", "baby_name"), New System.Data.Common.DataColumnMapping("resp_party_name", "resp_party_name"), New System.Data.Common.DataColumnMapping("resp_party_id", "resp_party_id"), New System.Data.Common.DataColumnMapping("contact_type", "contact_type")})})
            '
            'cmdRecomActionSelect
            '
            Me.cmdRecomActionSelect.CommandText = "procRecomActionSelect"
            Me.cmdRecomActionSelect.CommandType = System.Data.CommandType.StoredProcedure
            Me.cmdRecomActionSelect.Connection = Me.SqlConnection1
            ' A ReturnValue parameter receives the procedure's RETURN status after execution;
            ' nothing in this class reads it back.
            Me.cmdRecomActionSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' No source column is given, so the adapter never fills this from a row; the caller
            ' sets the baby id on this parameter before filling.
            Me.cmdRecomActionSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))
            '
            'cmdRecomActionInsert
            '
            Me.cmdRecomActionInsert.CommandText = "procRecomActionInsert"
            Me.cmdRecomActionInsert.CommandType = System.Data.CommandType.StoredProcedure
            Me.cmdRecomActionInsert.Connection = Me.SqlConnection1
            Me.cmdRecomActionInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' Parameters with a source column take their value from the row being saved, so @id
            ' comes from recom_id and @medical_person_id from med_person_id. The row must hold
            ' columns with exactly those names.
            Me.cmdRecomActionInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "recom_id"))
            Me.cmdRecomActionInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
            Me.cmdRecomActionInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@medical_person_id", System.Data.SqlDbType.UniqueIdentifier, 16, "med_person_id"))
            Me.cmdRecomActionInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@resp_person_id", System.Data.SqlDbType.UniqueIdentifier, 16, "resp_person_id"))
            Me.cmdRecomActionInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_confirmed", System.Data.SqlDbType.DateTime, 8, "confirm_date"))
            Me.cmdRecomActionInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_recommended", System.Data.SqlDbType.DateTime, 8, "recom_date"))
            Me.cmdRecomActionInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@type", System.Data.SqlDbType.UniqueIdentifier, 16, "action_type_code"))
            Me.cmdRecomActionInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@action_description", System.Data.SqlDbType.VarChar, 1024, "description"))
            ' The target date travels as separate parts. Day and month are TinyInt (0 to 255) and
            ' the year is SmallInt (up to 32767), so day 15, month 3 and a four-digit year each
            ' fit their type.
            Me.cmdRecomActionInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@target_dy", System.Data.SqlDbType.TinyInt, 1, "target_dy"))
            Me.cmdRecomActionInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@target_mo", System.Data.SqlDbType.TinyInt, 1, "target_mo"))
            Me.cmdRecomActionInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@target_yr", System.Data.SqlDbType.SmallInt, 2, "target_yr"))
            Me.cmdRecomActionInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@status", System.Data.SqlDbType.UniqueIdentifier, 16, "status_code"))
            Me.cmdRecomActionInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
            Me.cmdRecomActionInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.VarChar, 30, "change_user_id"))
            Me.cmdRecomActionInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@resp_party_id", System.Data.SqlDbType.UniqueIdentifier, 16, "resp_party_id"))
            ' These three have no source column, so the adapter sends whatever value is set on the
            ' parameter itself rather than anything taken from the row.
            Me.cmdRecomActionInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_basket_user_id", System.Data.SqlDbType.UniqueIdentifier, 16))
            Me.cmdRecomActionInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@target_months", System.Data.SqlDbType.Int, 4))
            Me.cmdRecomActionInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@confirm_months", System.Data.SqlDbType.Int, 4))
            ' Char of size 1 carries a single-character contact type code taken from the row's
            ' contact_type column.
            Me.cmdRecomActionInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@contact_type", System.Data.SqlDbType.Char, 1, "contact_type"))
            '
            'cmdRecomActionUpdate
            '
            Me.cmdRecomActionUpdate.CommandText = "procRecomActionUpdate"
            Me.cmdRecomActionUpdate.CommandType = System.Data.CommandType.StoredProcedure
            Me.cmdRecomActionUpdate.Connection = Me.SqlConnection1
            ' Unlike the insert, this command has no @baby_id and no return-value parameter. Every
            ' value, including @id from recom_id, is read from the row being updated.
            Me.cmdRecomActionUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "recom_id"))
            Me.cmdRecomActionUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@medical_person_id", System.Data.SqlDbType.UniqueIdentifier, 16, "med_person_id"))
            Me.cmdRecomActionUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@resp_person_id", System.Data.SqlDbType.UniqueIdentifier, 16, "resp_person_id"))
            Me.cmdRecomActionUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_confirmed", System.Data.SqlDbType.DateTime, 8, "confirm_date"))
            Me.cmdRecomActionUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_recommended", System.Data.SqlDbType.DateTime, 8, "recom_date"))
            Me.cmdRecomActionUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@type", System.Data.SqlDbType.UniqueIdentifier, 16, "action_type_code"))
            Me.cmdRecomActionUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@action_description", System.Data.SqlDbType.VarChar, 1024, "description"))
            Me.cmdRecomActionUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@target_dy", System.Data.SqlDbType.TinyInt, 1, "target_dy"))
            Me.cmdRecomActionUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@target_mo", System.Data.SqlDbType.TinyInt, 1, "target_mo"))
            Me.cmdRecomActionUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@target_yr", System.Data.SqlDbType.SmallInt, 2, "target_yr"))
            Me.cmdRecomActionUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@status", System.Data.SqlDbType.UniqueIdentifier, 16, "status_code"))
            Me.cmdRecomActionUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
            Me.cmdRecomActionUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.VarChar, 30, "change_user_id"))
            Me.cmdRecomActionUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@resp_party_id", System.Data.SqlDbType.UniqueIdentifier, 16, "resp_party_id"))
            Me.cmdRecomActionUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@contact_type", System.Data.SqlDbType.Char, 1, "contact_type"))
            '
            'cmdRecomActionDelete
            '
            Me.cmdRecomActionDelete.CommandText = "procRecomActionDelete"
            Me.cmdRecomActionDelete.CommandType = System.Data.CommandType.StoredProcedure
            Me.cmdRecomActionDelete.Connection = Me.SqlConnection1
            ' Deletion sends only the id, taken from the recom_id column of the row being deleted.
            Me.cmdRecomActionDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "recom_id"))
            '
            'cmdGetIDBasedOnName
            '
            Me.cmdGetIDBasedOnName.CommandText = "procGetIDBasedOnName"
            Me.cmdGetIDBasedOnName.CommandType = System.Data.CommandType.StoredProcedure
            Me.cmdGetIDBasedOnName.Connection = Me.SqlConnection1
            ' Name parts are declared as VarChar of size 50. Input values longer than the declared
            ' size are truncated when sent.
            Me.cmdGetIDBasedOnName.Parameters.Add(New System.Data.SqlClient.SqlParameter("@lastName", System.Data.SqlDbType.VarChar, 50))
            Me.cmdGetIDBasedOnName.Parameters.Add(New System.Data.SqlClient.SqlParameter("@firstName", System.Data.SqlDbType.VarChar, 50))
            ' Add returns the new parameter, so its Direction is set to Output in the same
            ' statement. Read @person_id from the command's Parameters after it executes.
            Me.cmdGetIDBasedOnName.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_id", System.Data.SqlDbType.UniqueIdentifier, 16)).Direction = System.Data.ParameterDirection.Output
            '
            'daRAforFacility
            '
            Me.daRAforFacility.SelectCommand = Me.cmdRAforFacilitySelect
            ' Fills a DataTable named procRecActionsForFacilityList. Its columns differ from the
            ' per-baby table, for example id instead of recom_id and type instead of
            ' action_type_code, so code reading these rows must use the facility column names.
            Me.daRAforFacility.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "procRecActionsForFacilityList", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("baby_id", "baby_id"), New System.Data.Common.DataColumnMapping("resp_person_id", "resp_person_id"), New System.Data.Common.DataColumnMapping("RespPerson", "RespPerson"), New System.Data.Common.DataColumnMapping("RespPersonType", "RespPersonType"), New System.Data.Common.DataColumnMapping("medical_person_id", "medical_person_id"), New System.Data.Common.DataColumnMapping("date_confirmed", "date_confirmed"), New System.Data.Common.DataColumnMapping("date_recommended", "date_recommended"), New System.Data.Common.DataColumnMapping("type", "type"), New System.Data.Common.DataColumnMapping("TypeDesc", "TypeDesc"), New System.Data.Common.DataColumnMapping("action_description", "action_description"), New System.Data.Common.DataColumnMapping("TargetDate", "TargetDate"), New System.Data.Common.DataColumnMapping("status", "status"), New System.Data.Common.DataColumnMapping("ActionStatusDesc", "ActionStatusDesc"), New System.Data.Common.DataColumnMapping("target_dy", "target_dy"), New System.Data.Common.DataColumnMapping("target_mo", "target_mo"), New System.Data.Common.DataColumnMapping("target_yr", "target_yr"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime")})})
            '
            'cmdRAforFacilitySelect
            '
            Me.cmdRAforFacilitySelect.CommandText = "[procRecActionsForFacilityList]"
            ' The square brackets around the procedure name in CommandText are SQL Server
            ' identifier quoting.
            Me.cmdRAforFacilitySelect.CommandType = System.Data.CommandType.StoredProcedure
            Me.cmdRAforFacilitySelect.Connection = Me.SqlConnection1
            Me.cmdRAforFacilitySelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' None of these three has a source column. The caller sets the facility id and the
            ' start and end dates on the parameters before filling.
            Me.cmdRAforFacilitySelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16))
            Me.cmdRAforFacilitySelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_date", System.Data.SqlDbType.DateTime, 8))
            Me.cmdRAforFacilitySelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@end_date", System.Data.SqlDbType.DateTime, 8))
            ' Both adapters are built whatever the mode, but only the one registered here is
            ' reachable under procRecomActionSelect until SingleBabyMode changes.
            If mblnSingleBabyMode = True Then
                Me.m_Adapters.Add("procRecomActionSelect", Me.daRecomAction)
            Else
                Me.m_Adapters.Add("procRecomActionSelect", Me.daRAforFacility)
            End If
            ' The name lookup is registered in both modes, unlike the select adapter.
            m_Commands.Add("cmdGetIDBasedOnName", Me.cmdGetIDBasedOnName)

        End Sub
    End Class
End Namespace
