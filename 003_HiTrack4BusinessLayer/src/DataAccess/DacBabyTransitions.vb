' Wraps one SQL Server connection and a set of stored-procedure commands and data adapters that
' work on a single baby's records. These cover protocol-state history, tracking-status history,
' the transitions enabled now, recommended action templates, a risk check and messages. The
' constructor builds every command against the same connection and maps each adapter's result sets
' to named DataSet tables. It then registers the adapters by table name in the inherited
' m_Adapters collection. PostProcessBaby is the only method that runs a command itself: it loads
' the parameters from its arguments, opens the shared connection if it is closed, runs the
' procedure, closes the connection again and copies one output GUID back to the caller.
Namespace DataAccess

''' <summary>
''' Gets the user name and timeout through the DataAccessor base constructor. It adds its own
''' adapters to the base's m_Adapters collection, which is keyed by DataSet table name.
''' </summary>
Public Class DacBabyTransitions
    Inherits DataAccessor

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The one connection that every command below uses. Its connect string is assigned only in the
    ''' constructor, and PostProcessBaby closes it at the end of every call.
    ''' </summary>
    Private SqlConnection1 As System.Data.SqlClient.SqlConnection
    Private SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Backs Possible_Transitions and fills two tables from one call, because its procedure returns
    ''' two result sets.
    ''' </summary>
    Private daGetEnabledTransitions As System.Data.SqlClient.SqlDataAdapter
    Private daXnHistory As System.Data.SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Backs Tracking_Status_History, with select, insert, modify and delete procedures wired to
    ''' it.
    ''' </summary>
    Private daTHistory As System.Data.SqlClient.SqlDataAdapter
    Private daCheckRisks As System.Data.SqlClient.SqlDataAdapter
    Private daMessages As System.Data.SqlClient.SqlDataAdapter
    Private SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Private SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Private SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Private SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
    Private SqlSelectCommand4 As System.Data.SqlClient.SqlCommand
    Private cmdCheckBabyRisk As System.Data.SqlClient.SqlCommand
    Private cmdBabyMessages As System.Data.SqlClient.SqlCommand
    Private cmdInsertTHistory As System.Data.SqlClient.SqlCommand
    Private cmdSelectTHistory As System.Data.SqlClient.SqlCommand
    Private cmdDeleteTHistory As System.Data.SqlClient.SqlCommand
    Private cmdUpdateTHistory As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Is not attached to any adapter. Only PostProcessBaby executes it, directly.
    ''' </summary>
    Private cmdPostProcess As System.Data.SqlClient.SqlCommand
    Friend WithEvents daTemplates As System.Data.SqlClient.SqlDataAdapter

#End Region

    'Request these module level variables in the constructor. Pass them to all Sql Commands and Data Adapters created
    Private mintConnectTimeout As Short

    ''' <summary>
    ''' The connect string goes only to SqlConnection1, while the user name and timeout go to the
    ''' base class. The timeout is also kept in mintConnectTimeout. This class applies it to
    ''' SqlSelectCommand2 here and to cmdPostProcess on each PostProcessBaby call, so the other
    ''' commands keep the SqlCommand default timeout. The constructor opens no connection and runs
    ''' no query.
    ''' </summary>
    Public Sub New(ByVal strConnect As String, ByVal current_user_name As String, ByVal intConnectTimeout As Short)
        MyBase.New(current_user_name, intConnectTimeout)

        'Record connection timeout in module level variable
        mintConnectTimeout = intConnectTimeout

        ' Every object is created before any wiring starts, because adapter properties set below
        ' refer to commands built in this block. For example, daGetEnabledTransitions points at
        ' SqlSelectCommand2 before that command is configured.
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        Me.daGetEnabledTransitions = New System.Data.SqlClient.SqlDataAdapter
        Me.daXnHistory = New System.Data.SqlClient.SqlDataAdapter
        Me.daTHistory = New System.Data.SqlClient.SqlDataAdapter
        Me.daTemplates = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand4 = New System.Data.SqlClient.SqlCommand
        Me.cmdSelectTHistory = New System.Data.SqlClient.SqlCommand
        Me.cmdInsertTHistory = New System.Data.SqlClient.SqlCommand
        Me.cmdDeleteTHistory = New System.Data.SqlClient.SqlCommand
        Me.cmdUpdateTHistory = New System.Data.SqlClient.SqlCommand
        Me.cmdPostProcess = New System.Data.SqlClient.SqlCommand
        Me.cmdCheckBabyRisk = New System.Data.SqlClient.SqlCommand
        Me.cmdBabyMessages = New System.Data.SqlClient.SqlCommand
        Me.daCheckRisks = New System.Data.SqlClient.SqlDataAdapter
        Me.daMessages = New System.Data.SqlClient.SqlDataAdapter
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = strConnect
        '
        'daGetEnabledTransitions
        '
        Me.daGetEnabledTransitions.SelectCommand = Me.SqlSelectCommand2
        ' Fill names the procedure's result sets Table, Table1 and so on. The first set therefore
        ' lands in Possible_Transitions and the second in AutoTransitions, which has the columns
        ' code and tnumber. Only Possible_Transitions is registered below, so AutoTransitions is
        ' filled as a side effect whenever this adapter fills a DataSet.
        Me.daGetEnabledTransitions.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Possible_Transitions", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("code", "code"), New System.Data.Common.DataColumnMapping("from_state_code", "from_state_code"), New System.Data.Common.DataColumnMapping("to_state_code", "to_state_code"), New System.Data.Common.DataColumnMapping("precendence", "precendence"), New System.Data.Common.DataColumnMapping("explanation", "explanation"), New System.Data.Common.DataColumnMapping("transition_action", "transition_action"), New System.Data.Common.DataColumnMapping("suggestion_level", "suggestion_level"), New System.Data.Common.DataColumnMapping("date_obsoleted", "date_obsoleted"), New System.Data.Common.DataColumnMapping("ToStateDesc", "ToStateDesc"), New System.Data.Common.DataColumnMapping("change_tstatus_to", "change_tstatus_to"), New System.Data.Common.DataColumnMapping("IsAuto", "IsAuto"), New System.Data.Common.DataColumnMapping("Suggested", "Suggested")}), New System.Data.Common.DataTableMapping("Table1", "AutoTransitions", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("code", "code"), New System.Data.Common.DataColumnMapping("tnumber", "tnumber")})})
        '
        'daXnHistory
        '
        Me.daXnHistory.DeleteCommand = Me.SqlDeleteCommand1
        ' With all four commands set, an adapter Update on State_History sends added rows to the
        ' create procedure, modified rows to the modify procedure and deleted rows to the remove
        ' procedure.
        Me.daXnHistory.InsertCommand = Me.SqlInsertCommand1
        Me.daXnHistory.SelectCommand = Me.SqlSelectCommand1
        ' Source and DataSet column names are identical, so names such as TransistionExplination
        ' and precendence appear in State_History exactly as the procedure returns them.
        Me.daXnHistory.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "State_History", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("baby_id", "baby_id"), New System.Data.Common.DataColumnMapping("transition_code", "transition_code"), New System.Data.Common.DataColumnMapping("entered_datetime", "entered_datetime"), New System.Data.Common.DataColumnMapping("exited_datetime", "exited_datetime"), New System.Data.Common.DataColumnMapping("reason", "reason"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("FromStateDesc", "FromStateDesc"), New System.Data.Common.DataColumnMapping("ToStateDesc", "ToStateDesc"), New System.Data.Common.DataColumnMapping("TransistionExplination", "TransistionExplination"), New System.Data.Common.DataColumnMapping("suggestion_level", "suggestion_level"), New System.Data.Common.DataColumnMapping("Suggested", "Suggested")})})
        Me.daXnHistory.UpdateCommand = Me.SqlUpdateCommand1
        '
        'daTHistory
        '
        Me.daTHistory.InsertCommand = Me.cmdInsertTHistory
        ' Same four-command pattern as daXnHistory, here for Tracking_Status_History, so an
        ' adapter Update routes each row by its RowState.
        Me.daTHistory.SelectCommand = Me.cmdSelectTHistory
        Me.daTHistory.DeleteCommand = Me.cmdDeleteTHistory
        Me.daTHistory.UpdateCommand = Me.cmdUpdateTHistory
        ' Every pair is identical except one. The source column FromStausDesc is renamed to
        ' FromStatusDesc in the DataSet, so code that reads Tracking_Status_History must use
        ' FromStatusDesc.
        Me.daTHistory.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Tracking_Status_History", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("baby_id", "baby_id"), New System.Data.Common.DataColumnMapping("entered_datetime", "entered_datetime"), New System.Data.Common.DataColumnMapping("exited_datetime", "exited_datetime"), New System.Data.Common.DataColumnMapping("reason", "reason"), New System.Data.Common.DataColumnMapping("from_tstatus", "from_tstatus"), New System.Data.Common.DataColumnMapping("to_tstatus", "to_tstatus"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("FromStausDesc", "FromStatusDesc"), New System.Data.Common.DataColumnMapping("ToStatusDesc", "ToStatusDesc"), New System.Data.Common.DataColumnMapping("during_state", "during_state"), New System.Data.Common.DataColumnMapping("DuringStateDesc", "DuringStateDesc")})})
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = "[procState_History_RecordRemove]"
        Me.SqlDeleteCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, 10, 0, "", System.Data.DataRowVersion.Current, Nothing))
        ' Bound to the Original version because a deleted DataRow keeps only its original values.
        ' The row's id as loaded is what reaches the remove procedure.
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, 0, 0, "id", System.Data.DataRowVersion.Original, Nothing))
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = "[procState_History_RecordCreateForBaby]"
        Me.SqlInsertCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, 10, 0, "", System.Data.DataRowVersion.Current, Nothing))
        ' Each parameter is bound by source column to the Current value of the row being inserted.
        ' Adding or renaming a State_History column therefore means adding a matching parameter
        ' here and in the update command.
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@transition_code", System.Data.SqlDbType.UniqueIdentifier, 16, "transition_code"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@entered_datetime", System.Data.SqlDbType.DateTime, 8, "entered_datetime"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@exited_datetime", System.Data.SqlDbType.DateTime, 8, "exited_datetime"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@reason", System.Data.SqlDbType.VarChar, 255, "reason"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        '
        'cmdInsertTHistory
        '
        Me.cmdInsertTHistory.CommandText = "[procTracking_Status_History_RecordCreateForBaby]"
        Me.cmdInsertTHistory.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdInsertTHistory.Connection = Me.SqlConnection1
        Me.cmdInsertTHistory.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, 10, 0, "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdInsertTHistory.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.cmdInsertTHistory.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.cmdInsertTHistory.Parameters.Add(New System.Data.SqlClient.SqlParameter("@entered_datetime", System.Data.SqlDbType.DateTime, 8, "entered_datetime"))
        Me.cmdInsertTHistory.Parameters.Add(New System.Data.SqlClient.SqlParameter("@exited_datetime", System.Data.SqlDbType.DateTime, 8, "exited_datetime"))
        Me.cmdInsertTHistory.Parameters.Add(New System.Data.SqlClient.SqlParameter("@reason", System.Data.SqlDbType.VarChar, 255, "reason"))
        Me.cmdInsertTHistory.Parameters.Add(New System.Data.SqlClient.SqlParameter("@from_tstatus", System.Data.SqlDbType.UniqueIdentifier, 16, "from_tstatus"))
        Me.cmdInsertTHistory.Parameters.Add(New System.Data.SqlClient.SqlParameter("@to_tstatus", System.Data.SqlDbType.UniqueIdentifier, 16, "to_tstatus"))
        Me.cmdInsertTHistory.Parameters.Add(New System.Data.SqlClient.SqlParameter("@during_state", System.Data.SqlDbType.UniqueIdentifier, 16, "during_state"))
        ' Unlike the others, @facility_id has no source column. An adapter Update does not fill it
        ' from the row, and nothing in this class sets its value.
        Me.cmdInsertTHistory.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.cmdInsertTHistory.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        '
        'cmdUpdateTHistory
        '
        Me.cmdUpdateTHistory.CommandText = "[procTracking_Status_History_RecordModify]"
        ' Keys on the Current id of the modified row. It writes back the tracking-status fields
        ' and during_state, but not the description columns, which only the select returns.
        Me.cmdUpdateTHistory.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdUpdateTHistory.Connection = Me.SqlConnection1
        Me.cmdUpdateTHistory.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, 10, 0, "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdUpdateTHistory.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.cmdUpdateTHistory.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.cmdUpdateTHistory.Parameters.Add(New System.Data.SqlClient.SqlParameter("@entered_datetime", System.Data.SqlDbType.DateTime, 8, "entered_datetime"))
        Me.cmdUpdateTHistory.Parameters.Add(New System.Data.SqlClient.SqlParameter("@exited_datetime", System.Data.SqlDbType.DateTime, 8, "exited_datetime"))
        Me.cmdUpdateTHistory.Parameters.Add(New System.Data.SqlClient.SqlParameter("@reason", System.Data.SqlDbType.VarChar, 255, "reason"))
        Me.cmdUpdateTHistory.Parameters.Add(New System.Data.SqlClient.SqlParameter("@from_tstatus", System.Data.SqlDbType.UniqueIdentifier, 16, "from_tstatus"))
        Me.cmdUpdateTHistory.Parameters.Add(New System.Data.SqlClient.SqlParameter("@to_tstatus", System.Data.SqlDbType.UniqueIdentifier, 16, "to_tstatus"))
        Me.cmdUpdateTHistory.Parameters.Add(New System.Data.SqlClient.SqlParameter("@during_state", System.Data.SqlDbType.UniqueIdentifier, 16, "during_state"))
        Me.cmdUpdateTHistory.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "[procState_Transitions_HistoryListForBaby]"
        ' The select takes only @baby_id, and that parameter has no source column. Its value must
        ' be set on the parameter before Fill, because Fill does not read rows.
        Me.SqlSelectCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, 10, 0, "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'cmdSelectTHistory
        '
        Me.cmdSelectTHistory.CommandText = "[procTracking_Status_HistoryListForBaby]"
        ' Works the same way as SqlSelectCommand1. @baby_id must be assigned on the command before
        ' the adapter fills Tracking_Status_History.
        Me.cmdSelectTHistory.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdSelectTHistory.Connection = Me.SqlConnection1
        Me.cmdSelectTHistory.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, 10, 0, "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdSelectTHistory.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = "[procState_History_RecordModify]"
        Me.SqlUpdateCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, 10, 0, "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@transition_code", System.Data.SqlDbType.UniqueIdentifier, 16, "transition_code"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@entered_datetime", System.Data.SqlDbType.DateTime, 8, "entered_datetime"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@exited_datetime", System.Data.SqlDbType.DateTime, 8, "exited_datetime"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@reason", System.Data.SqlDbType.VarChar, 255, "reason"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        '
        'SqlSelectCommand2
        '
        Me.SqlSelectCommand2.CommandText = "[procGetEnabledTransitionsForBaby]"
        Me.SqlSelectCommand2.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand2.Connection = Me.SqlConnection1
        Me.SqlSelectCommand2.CommandTimeout = Me.mintConnectTimeout     'Take the value from the constructor which is what we saved in the module level variable
        Me.SqlSelectCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, 10, 0, "", System.Data.DataRowVersion.Current, Nothing))
        ' As with the other selects, nothing in this class assigns @baby_id. The caller sets it
        ' before Possible_Transitions is filled.
        Me.SqlSelectCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'daTemplates
        '
        Me.daTemplates.SelectCommand = Me.SqlSelectCommand4
        ' Maps the template rows, including relative_target_date and state_code, into
        ' Recommended_Action_Template under unchanged column names.
        Me.daTemplates.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Recommended_Action_Template", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("action_type_code", "action_type_code"), New System.Data.Common.DataColumnMapping("action_description", "action_description"), New System.Data.Common.DataColumnMapping("relative_target_date", "relative_target_date"), New System.Data.Common.DataColumnMapping("state_code", "state_code")})})
        '
        'SqlSelectCommand4
        '
        Me.SqlSelectCommand4.CommandText = "[procRATemplatesForProtocol]"
        Me.SqlSelectCommand4.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand4.Connection = Me.SqlConnection1
        Me.SqlSelectCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, 0, 0, "", System.Data.DataRowVersion.Current, Nothing))
        ' The source column "baby_id" has no effect when this command runs as a select. The
        ' parameter's Value still has to be set before Fill.
        Me.SqlSelectCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        '
        'cmdCheckBabyRisk
        '
        Me.cmdCheckBabyRisk.CommandText = "[procCheckBabyRisk]"
        ' Takes four inputs: the baby, the facility and two single-character flags. Nothing in
        ' this class fills any of them, so all four must be set before daCheckRisks fills
        ' HasRisks.
        Me.cmdCheckBabyRisk.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdCheckBabyRisk.Connection = Me.SqlConnection1
        Me.cmdCheckBabyRisk.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, 0, 0, "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdCheckBabyRisk.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.cmdCheckBabyRisk.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16, "facility_id"))
        Me.cmdCheckBabyRisk.Parameters.Add(New System.Data.SqlClient.SqlParameter("@allow_lregen", System.Data.SqlDbType.Char, 1, "allow_lregen"))
        Me.cmdCheckBabyRisk.Parameters.Add(New System.Data.SqlClient.SqlParameter("@include_ipl", System.Data.SqlDbType.Char, 1, "include_ipl"))
        '
        'cmdBabyMessages
        '
        Me.cmdBabyMessages.CommandText = "[procBabyMessages]"
        ' Takes only @baby_id and feeds daMessages, whose result goes into the BabyMessages table.
        Me.cmdBabyMessages.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdBabyMessages.Connection = Me.SqlConnection1
        Me.cmdBabyMessages.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, 0, 0, "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdBabyMessages.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        '
        'cmdPostProcess
        '
        Me.cmdPostProcess.CommandText = "[procPE_PostProcessBaby]"
        ' The procedure gets the baby, the current protocol state and tracking status, and three
        ' single-character switches. PostProcessBaby sets all six on every call.
        Me.cmdPostProcess.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdPostProcess.Connection = Me.SqlConnection1
        Me.cmdPostProcess.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, 0, 0, "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdPostProcess.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.cmdPostProcess.Parameters.Add(New System.Data.SqlClient.SqlParameter("@protocol_state", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.cmdPostProcess.Parameters.Add(New System.Data.SqlClient.SqlParameter("@tracking_status", System.Data.SqlDbType.UniqueIdentifier, 16))
        ' Both GUID parameters are switched to InputOutput after they are added. The procedure
        ' receives the caller's current values and can return new ones in the same parameters.
        Me.cmdPostProcess.Parameters("@protocol_state").Direction = System.Data.ParameterDirection.InputOutput
        Me.cmdPostProcess.Parameters("@tracking_status").Direction = System.Data.ParameterDirection.InputOutput
        ' These three are loaded with "Y" or "N" from the Boolean arguments of PostProcessBaby.
        Me.cmdPostProcess.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dostate", System.Data.SqlDbType.Char, 1))
        Me.cmdPostProcess.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dorisks", System.Data.SqlDbType.Char, 1))
        Me.cmdPostProcess.Parameters.Add(New System.Data.SqlClient.SqlParameter("@centralized", System.Data.SqlDbType.Char, 1))
        '
        'daCheckRisks
        '
        Me.daCheckRisks.SelectCommand = Me.cmdCheckBabyRisk
        ' The risk check comes back as a single HasRisks column in a table also named HasRisks.
        Me.daCheckRisks.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "HasRisks", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("HasRisks", "HasRisks")})})
        '
        'daMessages
        '
        Me.daMessages.SelectCommand = Me.cmdBabyMessages
        ' Messages come back as a single BabyMessages column in a table of the same name.
        Me.daMessages.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "BabyMessages", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("BabyMessages", "BabyMessages")})})

        ' Registration keys are names from the table mappings above. Each adapter is added once,
        ' and cmdPostProcess is not registered.
        Me.m_Adapters.Add("Tracking_Status_History", Me.daTHistory)
        Me.m_Adapters.Add("State_History", Me.daXnHistory)
        Me.m_Adapters.Add("Recommended_Action_Template", Me.daTemplates)
        Me.m_Adapters.Add("Possible_Transitions", Me.daGetEnabledTransitions)
        Me.m_Adapters.Add("HasRisk", Me.daCheckRisks)
        Me.m_Adapters.Add("BabyMessages", Me.daMessages)

    End Sub

    ''' <summary>
    ''' Returns the connect string held by the shared connection, which was set from strConnect in
    ''' the constructor. SqlClient can drop the password from ConnectionString once the connection
    ''' has been opened, unless Persist Security Info is set. After a call that opened the
    ''' connection, the result can therefore differ from strConnect.
    ''' </summary>
    Public Function GetConnectString() As String
        Return SqlConnection1.ConnectionString
    End Function

    ''' <summary>
    ''' Runs procPE_PostProcessBaby for one baby and hands one updated GUID back through its ByRef
    ''' arguments. Which one depends on blnOnlyProtocolState: True returns the protocol state, False
    ''' returns the tracking status.
    ''' </summary>
    Public Sub PostProcessBaby(ByVal gidBabyid As System.Guid, ByRef gidProtocolState As System.Guid, ByRef gidTrackingStatus As System.Guid, _
                ByVal blnOnlyProtocolState As Boolean, ByVal blnProcessAutoRisks As Boolean, ByVal blnCentralizedDatabase As Boolean)

        ' Both ByRef GUIDs are sent in as their current values, whichever one will be read back
        ' afterwards.
        cmdPostProcess.Parameters("@baby_id").Value = gidBabyid
        cmdPostProcess.Parameters("@protocol_state").Value = gidProtocolState
        cmdPostProcess.Parameters("@tracking_status").Value = gidTrackingStatus

        ' Each Boolean becomes a single character. For example, blnOnlyProtocolState False,
        ' blnProcessAutoRisks True and blnCentralizedDatabase False send @dostate "N", @dorisks
        ' "Y" and @centralized "N".
        If blnOnlyProtocolState = True Then
            cmdPostProcess.Parameters("@dostate").Value = "Y"
        Else
            cmdPostProcess.Parameters("@dostate").Value = "N"
        End If
        If blnProcessAutoRisks = True Then
            cmdPostProcess.Parameters("@dorisks").Value = "Y"
        Else
            cmdPostProcess.Parameters("@dorisks").Value = "N"
        End If
        If blnCentralizedDatabase = True Then
            cmdPostProcess.Parameters("@centralized").Value = "Y"
        Else
            cmdPostProcess.Parameters("@centralized").Value = "N"
        End If
        ' The timeout is reassigned on every call because the constructor never sets it for this
        ' command.
        Me.cmdPostProcess.CommandTimeout = Me.mintConnectTimeout   'Use constructor passed value (which we are saving in the module level variable)

        ' The connection is opened only if it is Closed. The Finally block closes it in every
        ' case, so it is closed when this method returns even if it was open on entry.
        If Me.SqlConnection1.State = ConnectionState.Closed Then Me.SqlConnection1.Open()
        Try
            ' Output parameter values are available only after ExecuteNonQuery has finished, which
            ' is why they are read after the Try block.
            Me.cmdPostProcess.ExecuteNonQuery()
        Finally
            ' If ExecuteNonQuery throws, the connection is still closed here. Neither
            ' ByRef argument is changed in that case.
            Me.SqlConnection1.Close()
        End Try

        ' Only one output is copied back. With blnOnlyProtocolState True, gidProtocolState takes
        ' the procedure's @protocol_state and gidTrackingStatus keeps the value passed in, even if
        ' the procedure changed @tracking_status.
        If blnOnlyProtocolState Then
            gidProtocolState = cmdPostProcess.Parameters("@protocol_state").Value
        Else
            ' With blnOnlyProtocolState False, only the tracking status is returned and
            ' gidProtocolState stays as the caller passed it.
            gidTrackingStatus = cmdPostProcess.Parameters("@tracking_status").Value
        End If

    End Sub

End Class
End Namespace
