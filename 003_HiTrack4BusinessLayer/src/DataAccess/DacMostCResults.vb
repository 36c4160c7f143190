' Sets up, on one shared SqlConnection, the adapters and stored-procedure commands that load a
' baby's stage dates, screening tests and MCR rows, load lookup lists (computation methods,
' ranking rules, stages, test types, test results), and write MCR rows and computed values back.
' The constructor wires every adapter and command and registers each under a string key in the
' inherited m_Adapters and m_Commands collections, which is how other code reaches them.
' MostRecentHearingDisposition runs one parameterised query three times, once per ear code,
' through a helper that opens and closes the shared connection around each run.
Option Strict On
Option Explicit On 

Imports System.Data.SqlClient

Namespace DataAccess

    ''' <summary>
    ''' Holds no data itself; its adapters and commands are built once in the constructor and then
    ''' reused, with callers setting parameter values before each execution.
    ''' </summary>
    Public Class DacMostCResults : Inherits DataAccessor

        ''' <summary>
        ''' Adapter for a baby's MCR rows: select, insert and update go through stored procedures,
        ''' and deletes are left to a separately registered command.
        ''' </summary>
        Protected daBabyMCRs As SqlDataAdapter
        Protected SqlSelectCommand1 As SqlCommand
        Protected SqlInsertCommand1 As SqlCommand
        Protected SqlUpdateCommand1 As SqlCommand
        Protected SqlDeleteCommand1 As SqlCommand

        ''' <summary>
        ''' Loads the enabled result computation methods for one preset, or for no preset, in list
        ''' order.
        ''' </summary>
        Protected daLoadMethods As SqlDataAdapter
        Protected SqlSelectCommand2 As SqlCommand

        ''' <summary>
        ''' Loads the test result ranking rules through a stored procedure filtered by preset.
        ''' </summary>
        Protected daLoadRankingRules As SqlDataAdapter
        Protected SqlSelectCommand3 As SqlCommand

        ''' <summary>
        ''' Loads the stage list for a protocol, filled into a table named EHDI_Stage.
        ''' </summary>
        Protected daLoadStages As SqlDataAdapter
        Protected SqlSelectCommand4 As SqlCommand

        ''' <summary>
        ''' Loads every Test_Type row with an unfiltered select.
        ''' </summary>
        Protected daLoadTestTypes As SqlDataAdapter
        Protected SqlSelectCommand5 As SqlCommand

        Protected cmdSelectTests As SqlCommand
        Protected cmdListTestResults As SqlCommand
        Protected cmdGetNextGuid As SqlCommand
        Protected cmdGetLastEventDates As SqlCommand
        ''' <summary>
        ''' Ad hoc query reused for each ear; only MostRecentHearingDisposition sets its parameters
        ''' and runs it.
        ''' </summary>
        Protected cmdGetLatestHearingDisposition As SqlCommand

        Protected daLoadBabyTests As SqlDataAdapter
        Protected daLoadBabyDates As SqlDataAdapter
        Protected daTestResults As SqlDataAdapter
        Protected cmdSelectProtocolForBaby As SqlCommand
        ''' <summary>
        ''' These three commands write computed values for a baby and are reached only through
        ''' m_Commands.
        ''' </summary>
        Protected cmdUpdateCD As SqlCommand
        Protected cmdUpdateCDContacts As SqlCommand
        Protected cmdUpdateHD As SqlCommand


        ''' <summary>
        ''' Single connection used by every adapter and command built here.
        ''' </summary>
        Protected cnnHT4 As SqlConnection


        ''' <summary>
        ''' Builds each adapter and command, points each at cnnHT4, and registers them; no database
        ''' call is made here.
        ''' </summary>
        Public Sub New(ByVal strConnectString As String)
            MyBase.new()

            ' *********************************************
            ' *****  MODIFIED VERSION OF CODE GENERATED FROM WIZ
            ' *****  CODE GENERATED INCOMPATIBLE WITH TableAdapterManager
            ' *****  WHICH CAN'T HANDLE PRIMARY KEY CHANGES WELL

            ' designtime code associated with ADO.NET 2.0 TableAdapterManager
            ' *******  GENERATED CODE SAYS MANUALLY EDITED *****

            Me.cnnHT4 = New System.Data.SqlClient.SqlConnection
            ' The connection is only configured here; adapters open and close a closed connection
            ' during Fill, and GetGuidResultFromCommand opens it explicitly.
            Me.cnnHT4.ConnectionString = strConnectString

            Me.daLoadBabyDates = New System.Data.SqlClient.SqlDataAdapter()
            Me.cmdUpdateCD = New System.Data.SqlClient.SqlCommand
            Me.cmdUpdateCDContacts = New System.Data.SqlClient.SqlCommand
            Me.cmdUpdateHD = New System.Data.SqlClient.SqlCommand

            ' Maps the default source table name "Table" to EHDIStageDates, so a Fill into a
            ' DataSet without a table name lands in that table with these two columns.
            Me.daLoadBabyDates.TableMappings.AddRange(New System.Data.Common.DataTableMapping() _
                                                                                {New System.Data.Common.DataTableMapping("Table", "EHDIStageDates", New System.Data.Common.DataColumnMapping() _
                                                                                                                        {New System.Data.Common.DataColumnMapping("stage_code", "stage_code"), _
                                                                                                                         New System.Data.Common.DataColumnMapping("MostRecentEventDate", "MostRecentEventDate")})})

            Me.cmdGetLastEventDates = New System.Data.SqlClient.SqlCommand

            ' Takes the newest row for one baby and one ear by evaluation date, using
            ' change_datetime to break ties between rows evaluated on the same date. The nolock
            ' hint lets it read rows that other transactions have not yet committed.
            Me.cmdGetLatestHearingDisposition = New SqlCommand("select top 1 id from hearing_disposition with (nolock) where baby_id = @baby_id and ear = @ear order by date_evaluated desc, change_datetime desc", Me.cnnHT4)
            With cmdGetLatestHearingDisposition.Parameters
                ' The baby id is typed as UniqueIdentifier with a size of 16, matching the Guid
                ' passed in by MostRecentHearingDisposition.
                .Add(New SqlParameter("@baby_id", SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
                .Add(New SqlParameter("@ear", SqlDbType.VarChar, 1, CStr(1)))
            End With

            ' The adapter's select command is the same object configured just below, so the order
            ' of these statements does not matter.
            Me.daLoadBabyDates.SelectCommand = Me.cmdGetLastEventDates
            '
            'cmdGetLastEventDates
            '
            With Me.cmdGetLastEventDates
                .CommandText = "procEHDIStageDatesSelectForBaby"
                .CommandType = System.Data.CommandType.StoredProcedure
                .Connection = Me.cnnHT4
                ' Return-value parameter that receives the procedure's integer RETURN status after
                ' execution. The same pattern recurs on most stored-procedure commands below.
                .Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
                .Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
                .Connection = Me.cnnHT4
            End With
            '
            'cmdGetNextGuid
            '
            Me.cmdGetNextGuid = New System.Data.SqlClient.SqlCommand
            With Me.cmdGetNextGuid
                .CommandText = "dbo.[procGetNextGuid]"
                .CommandType = System.Data.CommandType.StoredProcedure
                .Connection = Me.cnnHT4
                .Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
                ' Output direction: the caller reads @NextID's Value after the command runs.
                .Parameters.Add(New System.Data.SqlClient.SqlParameter("@NextID", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Output, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            End With
            '
            'cmdSelectProtocolForBaby
            '
            Me.cmdSelectProtocolForBaby = New System.Data.SqlClient.SqlCommand
            With Me.cmdSelectProtocolForBaby
                .CommandText = "[procProtocolSelectForBaby]"
                .CommandType = System.Data.CommandType.StoredProcedure
                .Connection = Me.cnnHT4
                .Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
                .Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
                ' This parameter is created with input direction and switched to output on the
                ' next line, so its Value is filled by the procedure.
                .Parameters.Add(New System.Data.SqlClient.SqlParameter("@protocol_id", System.Data.SqlDbType.UniqueIdentifier, 16, CStr(2)))
                .Parameters("@protocol_id").Direction = System.Data.ParameterDirection.Output
            End With

            ' MCR adapter: its insert, select and update commands are attached before those
            ' commands are fully configured, which works because they are the same object
            ' references.
            Me.daBabyMCRs = New System.Data.SqlClient.SqlDataAdapter()
            ' When a row fails to save, ADO.NET records the error on that row's RowError and goes
            ' on with the remaining rows instead of throwing, so callers must check rows for
            ' errors after Update.
            Me.daBabyMCRs.ContinueUpdateOnError = True

            Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand
            Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand
            Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
            Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand
            Me.daLoadMethods = New System.Data.SqlClient.SqlDataAdapter
            Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand
            Me.daLoadRankingRules = New System.Data.SqlClient.SqlDataAdapter
            Me.SqlSelectCommand3 = New System.Data.SqlClient.SqlCommand
            Me.daLoadStages = New System.Data.SqlClient.SqlDataAdapter
            Me.SqlSelectCommand4 = New System.Data.SqlClient.SqlCommand
            Me.daLoadTestTypes = New System.Data.SqlClient.SqlDataAdapter
            Me.SqlSelectCommand5 = New System.Data.SqlClient.SqlCommand
            Me.cmdSelectTests = New System.Data.SqlClient.SqlCommand
            Me.cmdListTestResults = New System.Data.SqlClient.SqlCommand
            Me.daLoadBabyTests = New System.Data.SqlClient.SqlDataAdapter()
            Me.daTestResults = New System.Data.SqlClient.SqlDataAdapter()


            Me.daBabyMCRs.InsertCommand = Me.SqlInsertCommand1
            Me.daBabyMCRs.SelectCommand = Me.SqlSelectCommand1
            ' Maps "Table" to a DataSet table named procMCRsListForBaby with identical column
            ' names, so the filled table uses the procedure's name and the update parameters'
            ' source columns line up with it.
            Me.daBabyMCRs.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "procMCRsListForBaby", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("baby_id", "baby_id"), New System.Data.Common.DataColumnMapping("for_stage_code", "for_stage_code"), New System.Data.Common.DataColumnMapping("is_computed", "is_computed"), New System.Data.Common.DataColumnMapping("test_id", "test_id"), New System.Data.Common.DataColumnMapping("for_ear", "for_ear"), New System.Data.Common.DataColumnMapping("date_determined_on", "date_determined_on"), New System.Data.Common.DataColumnMapping("used_method_id", "used_method_id"), New System.Data.Common.DataColumnMapping("date_obsoleted", "date_obsoleted"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id")})})
            Me.daBabyMCRs.UpdateCommand = Me.SqlUpdateCommand1
            '
            'SqlDeleteCommand1
            '
            Me.SqlDeleteCommand1.CommandText = "[procMCRRemoveForBaby]"
            Me.SqlDeleteCommand1.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlDeleteCommand1.Connection = Me.cnnHT4
            Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' Bound to the id column's Original version, so the key the row was loaded with is
            ' sent even if id has since been edited.
            Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
            ' The adapter gets no delete command; the removal procedure above is exposed
            ' separately through m_Commands as procMCRRemoveForBaby.
            Me.daBabyMCRs.DeleteCommand = Nothing
            '
            'SqlInsertCommand1
            '
            Me.SqlInsertCommand1.CommandText = "[procMCRCreateForBaby]"
            Me.SqlInsertCommand1.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlInsertCommand1.Connection = Me.cnnHT4
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' Insert parameters take each row's current value by source column. Unlike the update,
            ' the insert sends neither date_obsoleted nor change_datetime.
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@for_stage_code", System.Data.SqlDbType.UniqueIdentifier, 16, "for_stage_code"))
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@is_computed", System.Data.SqlDbType.VarChar, 1, "is_computed"))
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@test_id", System.Data.SqlDbType.UniqueIdentifier, 16, "test_id"))
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@for_ear", System.Data.SqlDbType.VarChar, 1, "for_ear"))
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_determined_on", System.Data.SqlDbType.DateTime, 8, "date_determined_on"))
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@used_method_id", System.Data.SqlDbType.UniqueIdentifier, 16, "used_method_id"))
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
            '
            'SqlSelectCommand1
            '
            Me.SqlSelectCommand1.CommandText = "[procMCRsListForBaby]"
            Me.SqlSelectCommand1.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlSelectCommand1.Connection = Me.cnnHT4
            Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' Callers must set @baby_id before filling; the adapter has no default value for it.
            Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))
            '
            'SqlUpdateCommand1
            '
            Me.SqlUpdateCommand1.CommandText = "[procMCRModifyforBaby]"
            Me.SqlUpdateCommand1.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlUpdateCommand1.Connection = Me.cnnHT4
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' Update sends the current id, not the original, so a changed id is passed as the new
            ' value and the procedure decides which row to modify. It also sends date_obsoleted
            ' and change_datetime, which the insert omits.
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@for_stage_code", System.Data.SqlDbType.UniqueIdentifier, 16, "for_stage_code"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@is_computed", System.Data.SqlDbType.VarChar, 1, "is_computed"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@test_id", System.Data.SqlDbType.UniqueIdentifier, 16, "test_id"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@for_ear", System.Data.SqlDbType.VarChar, 1, "for_ear"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_determined_on", System.Data.SqlDbType.DateTime, 8, "date_determined_on"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_obsoleted", System.Data.SqlDbType.DateTime, 8, "date_obsoleted"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@used_method_id", System.Data.SqlDbType.UniqueIdentifier, 16, "used_method_id"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
            '
            'daLoadMethods
            '
            Me.daLoadMethods.SelectCommand = Me.SqlSelectCommand2
            Me.daLoadMethods.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Result_Computation_Method", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("description", "description"), New System.Data.Common.DataColumnMapping("ears_to_consider", "ears_to_consider"), New System.Data.Common.DataColumnMapping("age_of_tests_to_consider", "age_of_tests_to_consider"), New System.Data.Common.DataColumnMapping("test_age_function", "test_age_function"), New System.Data.Common.DataColumnMapping("max_nicu_level_function", "max_nicu_level_function"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("stage_code", "stage_code")})})
            '
            'SqlSelectCommand2
            '
            Me.SqlSelectCommand2.CommandText = "SELECT id, description, ears_to_consider, age_of_tests_to_consider, test_age_func" & _
                "tion, max_nicu_level_function, change_datetime, change_user_id,stage_code FROM R" & _
                "esult_Computation_Method where method_enabled = 'Y' and ((@preset_id is null and" & _
                " preset_id is null) or (preset_id=@preset_id)) order by list_order "
            Me.SqlSelectCommand2.Connection = Me.cnnHT4
            ' No value is set here, so the caller decides whether the preset-specific or the
            ' no-preset branch of the filter applies.
            Me.SqlSelectCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@preset_id", System.Data.SqlDbType.UniqueIdentifier, 16))
            '
            'daLoadRankingRules
            '
            Me.daLoadRankingRules.SelectCommand = Me.SqlSelectCommand3
            ' Maps the procedure's result set into a table named Test_Result_Ranking_Rule,
            ' including the per-rule factor column.
            Me.daLoadRankingRules.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Test_Result_Ranking_Rule", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("method_id", "method_id"), New System.Data.Common.DataColumnMapping("test_type_code", "test_type_code"), New System.Data.Common.DataColumnMapping("test_result_code", "test_result_code"), New System.Data.Common.DataColumnMapping("factor", "factor"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id")})})
            '
            'SqlSelectCommand3
            '
            Me.SqlSelectCommand3.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlSelectCommand3.CommandText = "[procTRRankingRuleSelect]"
            Me.SqlSelectCommand3.Connection = Me.cnnHT4
            ' Unlike most stored-procedure commands here, this one declares no return-value
            ' parameter.
            Me.SqlSelectCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@preset_id", System.Data.SqlDbType.UniqueIdentifier, 16))
            '
            'daLoadStages
            '
            Me.daLoadStages.SelectCommand = Me.SqlSelectCommand4
            Me.daLoadStages.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "EHDI_Stage", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("code", "code"), New System.Data.Common.DataColumnMapping("alt_code", "alt_code"), New System.Data.Common.DataColumnMapping("description", "description"), New System.Data.Common.DataColumnMapping("date_obsoleted", "date_obsoleted"), New System.Data.Common.DataColumnMapping("visibility", "visibility"), New System.Data.Common.DataColumnMapping("list_order", "list_order"), New System.Data.Common.DataColumnMapping("label", "label")})})
            '
            'SqlSelectCommand4
            '
            Me.SqlSelectCommand4.CommandText = "[procEHDIStageSelectForProtocol]"
            Me.SqlSelectCommand4.Connection = Me.cnnHT4
            Me.SqlSelectCommand4.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlSelectCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' The stage procedure takes a protocol id; a caller can obtain it first through
            ' cmdSelectProtocolForBaby.
            Me.SqlSelectCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@prot_id", System.Data.SqlDbType.UniqueIdentifier, 16))
            '
            'daLoadTestTypes
            '
            Me.daLoadTestTypes.SelectCommand = Me.SqlSelectCommand5
            Me.daLoadTestTypes.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Test_Type", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("code", "code"), New System.Data.Common.DataColumnMapping("alt_code", "alt_code"), New System.Data.Common.DataColumnMapping("description", "description"), New System.Data.Common.DataColumnMapping("date_obsoleted", "date_obsoleted"), New System.Data.Common.DataColumnMapping("visibility", "visibility"), New System.Data.Common.DataColumnMapping("list_order", "list_order")})})
            '
            'SqlSelectCommand5
            '
            Me.SqlSelectCommand5.CommandText = "SELECT code, alt_code, description, date_obsoleted, visibility, list_order FROM T" & _
                "est_Type"
            Me.SqlSelectCommand5.Connection = Me.cnnHT4
            '
            'daLoadBabyTests
            '
            Me.daLoadBabyTests.SelectCommand = Me.cmdSelectTests
            '
            'cmdSelectTests
            '
            Me.cmdSelectTests.CommandText = "[procTestListForBaby]"
            Me.cmdSelectTests.CommandType = System.Data.CommandType.StoredProcedure
            Me.cmdSelectTests.Connection = Me.cnnHT4
            Me.cmdSelectTests.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            Me.cmdSelectTests.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))
            ' @event_type defaults to "S" and is never changed in this class, so this adapter
            ' lists only that event type unless a caller overrides the value.
            Me.cmdSelectTests.Parameters.Add(New System.Data.SqlClient.SqlParameter("@event_type", System.Data.SqlDbType.VarChar, 1)).Value = "S"
            '
            'daTestResults
            '
            Me.daTestResults.SelectCommand = Me.cmdListTestResults
            '
            'cmdListTestResults
            '
            Me.cmdListTestResults.CommandText = "[procCodeListSelect]"
            Me.cmdListTestResults.CommandType = System.Data.CommandType.StoredProcedure
            Me.cmdListTestResults.Connection = Me.cnnHT4
            Me.cmdListTestResults.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' The last constructor argument is the parameter's Value, so this command lists the
            ' Test_Result code table by default.
            Me.cmdListTestResults.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TableName", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, "Test_Result"))

            ' Registers each adapter under the DataSet table name it fills, except daLoadBabyTests
            ' and daTestResults, which use other keys.
            Me.m_Adapters.Add("EHDIStageDates", Me.daLoadBabyDates)
            Me.m_Adapters.Add("procTestListForBaby", Me.daLoadBabyTests)
            Me.m_Adapters.Add("procMCRsListForBaby", Me.daBabyMCRs)
            Me.m_Adapters.Add("EHDI_Stage", Me.daLoadStages)
            Me.m_Adapters.Add("Test_Type", Me.daLoadTestTypes)
            Me.m_Adapters.Add("Result_Computation_Method", Me.daLoadMethods)
            Me.m_Adapters.Add("Test_Result_Ranking_Rule", Me.daLoadRankingRules)
            Me.m_Adapters.Add("TestResults", Me.daTestResults)

            ' overridden select command
            Me.m_Commands.Add("cmdSelectProtocolForBaby", Me.cmdSelectProtocolForBaby)

            Me.m_Commands.Add("cmdGetNextGuid", Me.cmdGetNextGuid)

            ' The delete command is reachable only by this key, since daBabyMCRs has no delete
            ' command.
            Me.m_Commands.Add("procMCRRemoveForBaby", Me.SqlDeleteCommand1)

            ' Sends the chosen test id for each of three stages and each of two ears, six in
            ' total, so the procedure can store the baby's computed MCR values.
            With Me.cmdUpdateCD
                .CommandText = "[procUpdateComputedMCRs]"
                .CommandType = System.Data.CommandType.StoredProcedure
                .Connection = Me.cnnHT4
                .Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
                .Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))
                .Parameters.Add(New System.Data.SqlClient.SqlParameter("@stage1_L_test_id", System.Data.SqlDbType.UniqueIdentifier, 16))
                .Parameters.Add(New System.Data.SqlClient.SqlParameter("@stage1_R_test_id", System.Data.SqlDbType.UniqueIdentifier, 16))
                .Parameters.Add(New System.Data.SqlClient.SqlParameter("@stage2_L_test_id", System.Data.SqlDbType.UniqueIdentifier, 16))
                .Parameters.Add(New System.Data.SqlClient.SqlParameter("@stage2_R_test_id", System.Data.SqlDbType.UniqueIdentifier, 16))
                .Parameters.Add(New System.Data.SqlClient.SqlParameter("@stage3_L_test_id", System.Data.SqlDbType.UniqueIdentifier, 16))
                .Parameters.Add(New System.Data.SqlClient.SqlParameter("@stage3_R_test_id", System.Data.SqlDbType.UniqueIdentifier, 16))
            End With

            ' Sends the chosen PC and PCP contact ids for the baby.
            With Me.cmdUpdateCDContacts
                .CommandText = "[procUpdateComputedContacts]"
                .CommandType = System.Data.CommandType.StoredProcedure
                .Connection = Me.cnnHT4
                .Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
                .Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))
                .Parameters.Add(New System.Data.SqlClient.SqlParameter("@PC_id", System.Data.SqlDbType.UniqueIdentifier, 16))
                .Parameters.Add(New System.Data.SqlClient.SqlParameter("@PCP_id", System.Data.SqlDbType.UniqueIdentifier, 16))
            End With

            ' Takes the left, right and S-ear dispositions, the same three kinds of id that
            ' MostRecentHearingDisposition returns, plus separate first-disposition ids for left
            ' and right.
            With Me.cmdUpdateHD
                .CommandText = "[procUpdateComputedHDisposition]"
                .CommandType = System.Data.CommandType.StoredProcedure
                .Connection = Me.cnnHT4
                .Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
                .Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))
                .Parameters.Add(New System.Data.SqlClient.SqlParameter("@hd_left_id", System.Data.SqlDbType.UniqueIdentifier, 16))
                .Parameters.Add(New System.Data.SqlClient.SqlParameter("@hd_right_id", System.Data.SqlDbType.UniqueIdentifier, 16))
                .Parameters.Add(New System.Data.SqlClient.SqlParameter("@hd_sf_id", System.Data.SqlDbType.UniqueIdentifier, 16))
                .Parameters.Add(New System.Data.SqlClient.SqlParameter("@hd_left_first", System.Data.SqlDbType.UniqueIdentifier, 16))
                .Parameters.Add(New System.Data.SqlClient.SqlParameter("@hd_right_first", System.Data.SqlDbType.UniqueIdentifier, 16))
            End With

            ' These keys name the action each command performs, not the procedure, so callers must
            ' use these exact strings.
            Me.m_Commands.Add("UpdateBabyComputedMCRs", Me.cmdUpdateCD)
            Me.m_Commands.Add("UpdateBabyComputedContacts", Me.cmdUpdateCDContacts)
            Me.m_Commands.Add("UpdateBabyComputedHearingDisposition", Me.cmdUpdateHD)
            ' ******* END OF MANUALLY ADDED CODE *****

        End Sub

        ''' <summary>
        ''' Fills all three ByRef ids on every call, setting Guid.Empty where an ear has no
        ''' disposition. It returns False only when all three are empty. For example, if the baby
        ''' has a left record only, hd_left_id gets that id, the other two are Guid.Empty, and the
        ''' result is True.
        ''' </summary>
        Friend Function MostRecentHearingDisposition(ByVal baby_id As Guid, _
                                                      ByRef hd_left_id As Guid, ByRef hd_right_id As Guid, _
                                                      ByRef hd_sf_id As Guid) As Boolean

            ' The baby id is set once and stays in place for all three runs; only @ear changes
            ' between them.
            cmdGetLatestHearingDisposition.Parameters("@baby_id").Value = baby_id

            ' Runs the query with ear L, then R, then S, one after another on the same command
            ' object, so each value must be read before @ear changes.
            cmdGetLatestHearingDisposition.Parameters("@ear").Value = "L"
            hd_left_id = GetGuidResultFromCommand(cmdGetLatestHearingDisposition)

            cmdGetLatestHearingDisposition.Parameters("@ear").Value = "R"
            hd_right_id = GetGuidResultFromCommand(cmdGetLatestHearingDisposition)

            cmdGetLatestHearingDisposition.Parameters("@ear").Value = "S"
            hd_sf_id = GetGuidResultFromCommand(cmdGetLatestHearingDisposition)

            ' The result is derived from the three ids, so a single found disposition is enough to
            ' return True.
            If hd_sf_id.Equals(Guid.Empty) _
                    AndAlso hd_right_id.Equals(Guid.Empty) _
                    AndAlso hd_left_id.Equals(Guid.Empty) Then
                Return False
            Else
                Return True
            End If

        End Function

        ''' <summary>
        ''' Runs one scalar query and turns a missing or null result into Guid.Empty.
        ''' </summary>
        Private Function GetGuidResultFromCommand(ByRef c As SqlCommand) As Guid
            ' Opens the connection only when it is closed; any other state is left as it is.
            If c.Connection.State = ConnectionState.Closed Then
                c.Connection.Open()
            End If

            Try
            Dim value As Object = cmdGetLatestHearingDisposition.ExecuteScalar
            ' ExecuteScalar gives Nothing when no row matches and DBNull when the id column is
            ' null; both become Guid.Empty, so callers cannot tell the two apart.
            If value Is Nothing OrElse value Is DBNull.Value Then
                GetGuidResultFromCommand = Guid.Empty
            Else
                ' The cast expects the first column to hold a uniqueidentifier value.
                GetGuidResultFromCommand = CType(value, Guid)
            End If
            Finally
            ' Closes the shared connection in every case, even if it was already open on entry or
            ' the query threw.
            c.Connection.Close()
            End Try
        End Function

        ''' <summary>
        ''' Exposes the connection string given to the constructor, read back from the connection.
        ''' </summary>
        Public ReadOnly Property ConnectString() As String
            Get
                Return Me.cnnHT4.ConnectionString
            End Get
        End Property

    End Class

End Namespace
