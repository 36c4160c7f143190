Imports System.Data.SqlClient
Namespace DataAccess
    ''' <summary>
    ''' Data accessor for the import translation rules kept in the merge database: strategies, data
    ''' models, actions, action parameters and code value mappings. Insert, update and delete
    ''' commands are set up only for rule modification. New rule ids come from the merge database;
    ''' GetNextID takes a Guid from the HiTrack_4 database.
    ''' </summary>
    Public Class DacTranslatorRules
        Inherits DataAccessor
        ''' <summary>
        ''' The strategy adapter always has its select command. Its write commands exist only when
        ''' the constructor flag asks for them; otherwise Update throws as soon as the table holds
        ''' an added, changed or deleted row.
        ''' </summary>
        Protected WithEvents sdaStrategy As SqlDataAdapter
        Protected WithEvents SqlSelectCommand1 As SqlCommand
        Protected WithEvents SqlInsertCommand1 As SqlCommand
        Protected WithEvents SqlUpdateCommand1 As SqlCommand
        Protected WithEvents SqlDeleteCommand1 As SqlCommand
        Protected WithEvents sdaDataModel As SqlDataAdapter
        Protected WithEvents SqlSelectCommand2 As SqlCommand
        Protected WithEvents sdaAction As SqlDataAdapter
        Protected WithEvents SqlSelectCommand3 As SqlCommand
        Protected WithEvents SqlInsertCommand3 As SqlCommand
        Protected WithEvents SqlUpdateCommand3 As SqlCommand
        Protected WithEvents SqlDeleteCommand3 As SqlCommand
        Protected WithEvents sdaActionParameter As SqlDataAdapter
        Protected WithEvents SqlSelectCommand4 As SqlCommand
        Protected WithEvents SqlInsertCommand4 As SqlCommand
        Protected WithEvents SqlUpdateCommand4 As SqlCommand
        Protected WithEvents SqlDeleteCommand4 As SqlCommand
        Protected WithEvents sdaCodeValueMapping As SqlDataAdapter
        Protected WithEvents SqlSelectCommand5 As SqlCommand
        ''' <summary>
        ''' The three stand-alone commands are not tied to any adapter. They are registered in
        ''' m_Commands under their procedure names at the end of the constructor.
        ''' </summary>
        Protected WithEvents cmdStrategyForModel As SqlCommand
        Protected WithEvents cmdNextActionID As SqlCommand
        Protected WithEvents cmdNextActionParameterID As SqlCommand
        Protected WithEvents SqlConnection1 As SqlConnection
        ''' <summary>
        ''' Private and only a string: this class never opens it, and only hands it to
        ''' BaseDataSet.GetNextGuid.
        ''' </summary>
        Private m_ConnectStringHT4 As String
#Region " Web Form Designer Generated Code "
        ''' <summary>
        ''' With blnSetupRuleModification False, the nine write commands (three each for strategy,
        ''' action and action parameter) are never created, so their fields stay Nothing. Data
        ''' models and code value mappings are read-only in both modes.
        ''' </summary>
        Public Sub New(ByVal ConnectStringHT4 As String, ByVal ConnectionStringHTMerge As String, ByVal blnSetupRuleModification As Boolean)
            MyBase.New()
            Me.sdaStrategy = New System.Data.SqlClient.SqlDataAdapter()
            Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
            Me.sdaDataModel = New System.Data.SqlClient.SqlDataAdapter()
            Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
            Me.sdaAction = New System.Data.SqlClient.SqlDataAdapter()
            Me.SqlSelectCommand3 = New System.Data.SqlClient.SqlCommand()
            Me.sdaActionParameter = New System.Data.SqlClient.SqlDataAdapter()
            Me.SqlSelectCommand4 = New System.Data.SqlClient.SqlCommand()
            Me.sdaCodeValueMapping = New System.Data.SqlClient.SqlDataAdapter()
            Me.SqlSelectCommand5 = New System.Data.SqlClient.SqlCommand()
            Me.cmdStrategyForModel = New System.Data.SqlClient.SqlCommand()
            Me.cmdNextActionID = New System.Data.SqlClient.SqlCommand()
            Me.cmdNextActionParameterID = New System.Data.SqlClient.SqlCommand()
            ' One connection object is shared by all five adapters and three commands. Whatever
            ' string is assigned to it below decides where every one of them runs.
            Me.SqlConnection1 = New SqlConnection()
            '
            'sdaStrategy
            '
            Me.sdaStrategy.SelectCommand = Me.SqlSelectCommand1
            ' Strategy rows use Int keys throughout: ID, for_data_model and starting_action.
            ' precedence and date_obsoleted sit beside them. No DataRelation ties these columns to
            ' the other tables here.
            Me.sdaStrategy.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Data_Translation_Strategy", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("for_data_model", "for_data_model"), New System.Data.Common.DataColumnMapping("starting_action", "starting_action"), New System.Data.Common.DataColumnMapping("date_obsoleted", "date_obsoleted"), New System.Data.Common.DataColumnMapping("precedence", "precedence")})})
            '
            'SqlSelectCommand1
            '
            Me.SqlSelectCommand1.CommandText = "[procDataTranslationStrategySelect]"
            Me.SqlSelectCommand1.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlSelectCommand1.Connection = Me.SqlConnection1
            Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' @for_data_model has no source column. It is set before a fill; left at Nothing, it
            ' is omitted and the procedure's default applies.
            Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@for_data_model", System.Data.SqlDbType.Int, 4))
            ' Rules are written back only when the caller asked for rule modification.
            If blnSetupRuleModification Then
                Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
                '
                'SqlInsertCommand1
                '
                Me.SqlInsertCommand1.CommandText = "[procDataTranslationStrategyInsert]"
                Me.SqlInsertCommand1.CommandType = System.Data.CommandType.StoredProcedure
                Me.SqlInsertCommand1.Connection = Me.SqlConnection1
                Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
                ' The insert sends ID from the row like any other column and reads nothing back. A
                ' new strategy row must therefore carry its final Int ID before Update runs.
                Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.Int, 4, "ID"))
                Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@for_data_model", System.Data.SqlDbType.Int, 4, "for_data_model"))
                Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@starting_action", System.Data.SqlDbType.Int, 4, "starting_action"))
                Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_obsoleted", System.Data.SqlDbType.DateTime, 8, "date_obsoleted"))
                Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@precedence", System.Data.SqlDbType.Int, 4, "precedence"))
                Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
                '
                'SqlUpdateCommand1
                '
                Me.SqlUpdateCommand1.CommandText = "[procDataTranslationStrategyUpdate]"
                Me.SqlUpdateCommand1.CommandType = System.Data.CommandType.StoredProcedure
                Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
                Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
                ' The update binds @ID to the Current version, so an edited ID is sent as the new
                ' value. Only the delete command below reads the Original ID.
                Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.Int, 4, "ID"))
                Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@for_data_model", System.Data.SqlDbType.Int, 4, "for_data_model"))
                Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@starting_action", System.Data.SqlDbType.Int, 4, "starting_action"))
                Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_obsoleted", System.Data.SqlDbType.DateTime, 8, "date_obsoleted"))
                Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@precedence", System.Data.SqlDbType.Int, 4, "precedence"))
                Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
                '
                'SqlDeleteCommand1
                '
                Me.SqlDeleteCommand1.CommandText = "[procDataTranslationStrategyDelete]"
                Me.SqlDeleteCommand1.CommandType = System.Data.CommandType.StoredProcedure
                Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
                Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
                ' Deleted rows expose only their Original version, which is why @ID here uses
                ' DataRowVersion.Original. Reading Current from a deleted row throws.
                Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing))
                ' The three commands are attached only inside this branch and only after each is
                ' fully built. Without the flag, the adapter keeps just its select command.
                Me.sdaStrategy.InsertCommand = Me.SqlInsertCommand1
                Me.sdaStrategy.UpdateCommand = Me.SqlUpdateCommand1
                Me.sdaStrategy.DeleteCommand = Me.SqlDeleteCommand1
            End If
            '
            'sdaDataModel
            '
            Me.sdaDataModel.SelectCommand = Me.SqlSelectCommand2
            ' Import data models never get insert, update or delete commands, whatever the
            ' constructor flag says.
            Me.sdaDataModel.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Import_Data_Model", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("Model_Name", "Model_Name"), New System.Data.Common.DataColumnMapping("Model_Version", "Model_Version"), New System.Data.Common.DataColumnMapping("SchemaFilePath", "SchemaFilePath")})})
            '
            'SqlSelectCommand2
            '
            Me.SqlSelectCommand2.CommandText = "[procImportDataModelSelect]"
            Me.SqlSelectCommand2.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlSelectCommand2.Connection = Me.SqlConnection1
            Me.SqlSelectCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' @Import_Data_Model_ID has no source column. The caller sets it before a fill, or it
            ' is not sent.
            Me.SqlSelectCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Import_Data_Model_ID", System.Data.SqlDbType.Int, 4))
            '
            'sdaAction
            '
            Me.sdaAction.SelectCommand = Me.SqlSelectCommand3
            ' Besides ID, each action row carries three more Int action columns (Parent_Action_ID,
            ' TRUE_Action_ID, FALSE_Action_ID) and used_for_strategy. Traverse_To_ID, despite its
            ' name, is written as VarChar 50, not Int.
            Me.sdaAction.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Translation_Action", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("Action_Name", "Action_Name"), New System.Data.Common.DataColumnMapping("Parent_Action_ID", "Parent_Action_ID"), New System.Data.Common.DataColumnMapping("Iterative_INIT_EXPR", "Iterative_INIT_EXPR"), New System.Data.Common.DataColumnMapping("Iterative_INCR_EXPR", "Iterative_INCR_EXPR"), New System.Data.Common.DataColumnMapping("Traverse_To_ID", "Traverse_To_ID"), New System.Data.Common.DataColumnMapping("Boolean_Expr", "Boolean_Expr"), New System.Data.Common.DataColumnMapping("TRUE_Action_ID", "TRUE_Action_ID"), New System.Data.Common.DataColumnMapping("FALSE_Action_ID", "FALSE_Action_ID"), New System.Data.Common.DataColumnMapping("Precedence", "Precedence"), New System.Data.Common.DataColumnMapping("Action_Type", "Action_Type"), New System.Data.Common.DataColumnMapping("used_for_strategy", "used_for_strategy")})})
            '
            'SqlSelectCommand3
            '
            Me.SqlSelectCommand3.CommandText = "[procTranslationActionSelect]"
            Me.SqlSelectCommand3.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlSelectCommand3.Connection = Me.SqlConnection1
            Me.SqlSelectCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' This @for_strategy is a separate object from the one on SqlSelectCommand4. Loading
            ' actions and their parameters for one strategy means setting the value on both
            ' commands before the two fills.
            Me.SqlSelectCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@for_strategy", System.Data.SqlDbType.Int, 4))
            ' Rules are written back only when the caller asked for rule modification.
            If blnSetupRuleModification Then
                Me.SqlInsertCommand3 = New System.Data.SqlClient.SqlCommand()
                '
                'SqlInsertCommand3
                '
                Me.SqlInsertCommand3.CommandText = "[procTranslationActionInsert]"
                Me.SqlInsertCommand3.CommandType = System.Data.CommandType.StoredProcedure
                Me.SqlInsertCommand3.Connection = Me.SqlConnection1
                Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
                ' As with strategies, the action's Int ID comes from the row and nothing is read
                ' back. The value has to be in the row before Update, and GetNextActionID is one
                ' way to obtain one.
                Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.Int, 4, "ID"))
                Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Action_Name", System.Data.SqlDbType.VarChar, 50, "Action_Name"))
                Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Parent_Action_ID", System.Data.SqlDbType.Int, 4, "Parent_Action_ID"))
                Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Iterative_INIT_EXPR", System.Data.SqlDbType.VarChar, 50, "Iterative_INIT_EXPR"))
                Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Iterative_INCR_EXPR", System.Data.SqlDbType.VarChar, 50, "Iterative_INCR_EXPR"))
                Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Traverse_To_ID", System.Data.SqlDbType.VarChar, 50, "Traverse_To_ID"))
                ' All the expression and name columns are VarChar 50. A 60-character Boolean_Expr
                ' reaches the procedure as its first 50 characters.
                Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Boolean_Expr", System.Data.SqlDbType.VarChar, 50, "Boolean_Expr"))
                Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TRUE_Action_ID", System.Data.SqlDbType.Int, 4, "TRUE_Action_ID"))
                Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FALSE_Action_ID", System.Data.SqlDbType.Int, 4, "FALSE_Action_ID"))
                Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Precedence", System.Data.SqlDbType.Int, 4, "Precedence"))
                Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Action_Type", System.Data.SqlDbType.VarChar, 50, "Action_Type"))
                ' used_for_strategy is written from the row, so each new action row needs its
                ' strategy's ID set before Update runs.
                Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@used_for_strategy", System.Data.SqlDbType.Int, 4, "used_for_strategy"))
                Me.SqlUpdateCommand3 = New System.Data.SqlClient.SqlCommand()
                '
                'SqlUpdateCommand3
                '
                Me.SqlUpdateCommand3.CommandText = "[procTranslationActionUpdate]"
                Me.SqlUpdateCommand3.CommandType = System.Data.CommandType.StoredProcedure
                Me.SqlUpdateCommand3.Connection = Me.SqlConnection1
                Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
                ' Same binding as the strategy update: the ID sent is the row's Current value.
                Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.Int, 4, "ID"))
                Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Action_Name", System.Data.SqlDbType.VarChar, 50, "Action_Name"))
                Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Parent_Action_ID", System.Data.SqlDbType.Int, 4, "Parent_Action_ID"))
                Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Iterative_INIT_EXPR", System.Data.SqlDbType.VarChar, 50, "Iterative_INIT_EXPR"))
                Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Iterative_INCR_EXPR", System.Data.SqlDbType.VarChar, 50, "Iterative_INCR_EXPR"))
                Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Traverse_To_ID", System.Data.SqlDbType.VarChar, 50, "Traverse_To_ID"))
                Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Boolean_Expr", System.Data.SqlDbType.VarChar, 50, "Boolean_Expr"))
                Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TRUE_Action_ID", System.Data.SqlDbType.Int, 4, "TRUE_Action_ID"))
                Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FALSE_Action_ID", System.Data.SqlDbType.Int, 4, "FALSE_Action_ID"))
                Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Precedence", System.Data.SqlDbType.Int, 4, "Precedence"))
                Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Action_Type", System.Data.SqlDbType.VarChar, 50, "Action_Type"))
                Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@used_for_strategy", System.Data.SqlDbType.Int, 4, "used_for_strategy"))
                Me.SqlDeleteCommand3 = New System.Data.SqlClient.SqlCommand()
                '
                'SqlDeleteCommand3
                '
                Me.SqlDeleteCommand3.CommandText = "[procTranslationActionDelete]"
                Me.SqlDeleteCommand3.CommandType = System.Data.CommandType.StoredProcedure
                Me.SqlDeleteCommand3.Connection = Me.SqlConnection1
                Me.SqlDeleteCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
                ' A delete sends nothing but the ID, taken from the Original version as for
                ' strategies.
                Me.SqlDeleteCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing))
                Me.sdaAction.InsertCommand = Me.SqlInsertCommand3
                Me.sdaAction.UpdateCommand = Me.SqlUpdateCommand3
                Me.sdaAction.DeleteCommand = Me.SqlDeleteCommand3
            End If
            '
            'sdaActionParameter
            '
            Me.sdaActionParameter.SelectCommand = Me.SqlSelectCommand4
            ' The mapped table has nine columns; Precedence here is written as TinyInt, while
            ' Translation_Action's Precedence is written as Int.
            Me.sdaActionParameter.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Translation_Action_Parameter", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("Action_ID", "Action_ID"), New System.Data.Common.DataColumnMapping("Source_Field", "Source_Field"), New System.Data.Common.DataColumnMapping("Dest_table", "Dest_table"), New System.Data.Common.DataColumnMapping("Dest_Field", "Dest_Field"), New System.Data.Common.DataColumnMapping("Copy_Value", "Copy_Value"), New System.Data.Common.DataColumnMapping("Copy_Value_Data_Type", "Copy_Value_Data_Type"), New System.Data.Common.DataColumnMapping("Transform_Function", "Transform_Function"), New System.Data.Common.DataColumnMapping("Precedence", "Precedence")})})
            '
            'SqlSelectCommand4
            '
            Me.SqlSelectCommand4.CommandText = "[procTranslationActionParameterSelect]"
            Me.SqlSelectCommand4.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlSelectCommand4.Connection = Me.SqlConnection1
            Me.SqlSelectCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' The select takes @for_strategy, not an action id, although each returned row carries
            ' Action_ID.
            Me.SqlSelectCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@for_strategy", System.Data.SqlDbType.Int, 4))
            ' Rules are written back only when the caller asked for rule modification.
            If blnSetupRuleModification Then
                Me.SqlInsertCommand4 = New System.Data.SqlClient.SqlCommand()
                '
                'SqlInsertCommand4
                '
                Me.SqlInsertCommand4.CommandText = "[procTranslationActionParameterInsert]"
                Me.SqlInsertCommand4.CommandType = System.Data.CommandType.StoredProcedure
                Me.SqlInsertCommand4.Connection = Me.SqlConnection1
                Me.SqlInsertCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
                Me.SqlInsertCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.Int, 4, "ID"))
                ' Action_ID comes from the row. A parameter row for a newly added action needs
                ' that action's Int ID, so the ID must be known before either table is written.
                Me.SqlInsertCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Action_ID", System.Data.SqlDbType.Int, 4, "Action_ID"))
                Me.SqlInsertCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Source_Field", System.Data.SqlDbType.VarChar, 50, "Source_Field"))
                Me.SqlInsertCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Dest_table", System.Data.SqlDbType.VarChar, 50, "Dest_table"))
                Me.SqlInsertCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Dest_Field", System.Data.SqlDbType.VarChar, 50, "Dest_Field"))
                Me.SqlInsertCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Copy_Value", System.Data.SqlDbType.VarChar, 50, "Copy_Value"))
                Me.SqlInsertCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Copy_Value_Data_Type", System.Data.SqlDbType.VarChar, 50, "Copy_Value_Data_Type"))
                Me.SqlInsertCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Transform_Function", System.Data.SqlDbType.VarChar, 50, "Transform_Function"))
                ' TinyInt with size 1 sends Precedence as a byte. A row value outside 0 to 255,
                ' such as 300, cannot be converted, and the command fails when Update runs it.
                Me.SqlInsertCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Precedence", System.Data.SqlDbType.TinyInt, 1, "Precedence"))
                Me.SqlUpdateCommand4 = New System.Data.SqlClient.SqlCommand()
                '
                'SqlUpdateCommand4
                '
                Me.SqlUpdateCommand4.CommandText = "[procTranslationActionParameterUpdate]"
                Me.SqlUpdateCommand4.CommandType = System.Data.CommandType.StoredProcedure
                Me.SqlUpdateCommand4.Connection = Me.SqlConnection1
                Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
                Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.Int, 4, "ID"))
                Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Action_ID", System.Data.SqlDbType.Int, 4, "Action_ID"))
                Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Source_Field", System.Data.SqlDbType.VarChar, 50, "Source_Field"))
                Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Dest_table", System.Data.SqlDbType.VarChar, 50, "Dest_table"))
                Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Dest_Field", System.Data.SqlDbType.VarChar, 50, "Dest_Field"))
                Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Copy_Value", System.Data.SqlDbType.VarChar, 50, "Copy_Value"))
                Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Copy_Value_Data_Type", System.Data.SqlDbType.VarChar, 50, "Copy_Value_Data_Type"))
                Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Transform_Function", System.Data.SqlDbType.VarChar, 50, "Transform_Function"))
                ' The update carries the same TinyInt limit on Precedence as the insert.
                Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Precedence", System.Data.SqlDbType.TinyInt, 1, "Precedence"))
                Me.SqlDeleteCommand4 = New System.Data.SqlClient.SqlCommand()
                '
                'SqlDeleteCommand4
                '
                Me.SqlDeleteCommand4.CommandText = "[procTranslationActionParameterDelete]"
                Me.SqlDeleteCommand4.CommandType = System.Data.CommandType.StoredProcedure
                Me.SqlDeleteCommand4.Connection = Me.SqlConnection1
                Me.SqlDeleteCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
                ' The delete again sends only the Original ID of the removed row.
                Me.SqlDeleteCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing))
                Me.sdaActionParameter.InsertCommand = Me.SqlInsertCommand4
                Me.sdaActionParameter.UpdateCommand = Me.SqlUpdateCommand4
                Me.sdaActionParameter.DeleteCommand = Me.SqlDeleteCommand4
            End If
            '
            'sdaCodeValueMapping
            '
            Me.sdaCodeValueMapping.SelectCommand = Me.SqlSelectCommand5
            ' Code value mappings are read-only, and their select takes no argument besides the
            ' return value. A fill loads whatever procCodeValueMappingSelect returns, mapped
            ' one-to-one into fourteen columns.
            Me.sdaCodeValueMapping.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Code_Value_Mapping", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("Merge_Table", "Merge_Table"), New System.Data.Common.DataColumnMapping("Merge_Field", "Merge_Field"), New System.Data.Common.DataColumnMapping("Convert_Table", "Convert_Table"), New System.Data.Common.DataColumnMapping("Convert_Field", "Convert_Field"), New System.Data.Common.DataColumnMapping("Convert_Value_Field", "Convert_Value_Field"), New System.Data.Common.DataColumnMapping("data_usage", "data_usage"), New System.Data.Common.DataColumnMapping("Base_Table_Name", "Base_Table_Name"), New System.Data.Common.DataColumnMapping("Base_Table_PK", "Base_Table_PK"), New System.Data.Common.DataColumnMapping("Base_Table_FK", "Base_Table_FK"), New System.Data.Common.DataColumnMapping("Update_Import_FilterSQL", "Update_Import_FilterSQL"), New System.Data.Common.DataColumnMapping("merge_view_id", "merge_view_id"), New System.Data.Common.DataColumnMapping("Description_Field", "Description_Field"), New System.Data.Common.DataColumnMapping("non_code_length_minimum", "non_code_length_minimum")})})
            '
            'SqlSelectCommand5
            '
            Me.SqlSelectCommand5.CommandText = "[procCodeValueMappingSelect]"
            Me.SqlSelectCommand5.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlSelectCommand5.Connection = Me.SqlConnection1
            Me.SqlSelectCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            '
            'cmdStrategyForModel
            '
            Me.cmdStrategyForModel.CommandText = "[procStrategySelectForModel]"
            ' Not attached to any adapter. Whatever runs it must set @data_model_id and
            ' @precedence on this command first, since neither has a source column.
            Me.cmdStrategyForModel.CommandType = System.Data.CommandType.StoredProcedure
            Me.cmdStrategyForModel.Connection = Me.SqlConnection1
            Me.cmdStrategyForModel.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            Me.cmdStrategyForModel.Parameters.Add(New System.Data.SqlClient.SqlParameter("@data_model_id", System.Data.SqlDbType.Int, 4))
            Me.cmdStrategyForModel.Parameters.Add(New System.Data.SqlClient.SqlParameter("@precedence", System.Data.SqlDbType.Int, 4))
            '
            'cmdNextActionID
            '
            Me.cmdNextActionID.CommandText = "[procGetNextActionID]"
            Me.cmdNextActionID.CommandType = System.Data.CommandType.StoredProcedure
            Me.cmdNextActionID.Connection = Me.SqlConnection1
            Me.cmdNextActionID.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' @NextID is an Output parameter. The procedure writes into it, and its Value is
            ' meaningful only after the command has executed. Nullable is True, so a DBNull result
            ' is accepted here and surfaces only when read.
            Me.cmdNextActionID.Parameters.Add(New System.Data.SqlClient.SqlParameter("@NextID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Output, True, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            '
            'cmdNextActionParameterID
            '
            Me.cmdNextActionParameterID.CommandText = "[procGetNextActionParameterID]"
            Me.cmdNextActionParameterID.CommandType = System.Data.CommandType.StoredProcedure
            Me.cmdNextActionParameterID.Connection = Me.SqlConnection1
            Me.cmdNextActionParameterID.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' A separate procedure and output parameter, so action IDs and action-parameter IDs
            ' are obtained independently of each other.
            Me.cmdNextActionParameterID.Parameters.Add(New System.Data.SqlClient.SqlParameter("@NextID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Output, True, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            '
            'SqlConnection1
            '
            Me.SqlConnection1.ConnectionString = ConnectionStringHTMerge
            ' SqlConnection1 gets the merge string just above. No command or adapter in this class
            ' runs against the database this string points to.
            m_ConnectStringHT4 = ConnectStringHT4
            '
            'Add Adapters to Global Collection
            '
            m_Adapters.Add("Data_Translation_Strategy", sdaStrategy)
            ' Each key equals its adapter's mapping table name, the read-only adapters included.
            m_Adapters.Add("Import_Data_Model", sdaDataModel)
            m_Adapters.Add("Translation_Action", sdaAction)
            m_Adapters.Add("Translation_Action_Parameter", sdaActionParameter)
            m_Adapters.Add("Code_Value_Mapping", sdaCodeValueMapping)
            ' GetNextActionID and GetNextActionParameterID below look these commands up by these
            ' exact key strings.
            m_Commands.Add("procStrategySelectForModel", cmdStrategyForModel)
            m_Commands.Add("procGetNextActionID", cmdNextActionID)
            m_Commands.Add("procGetNextActionParameterID", cmdNextActionParameterID)
        End Sub
#End Region

        ''' <summary>
        ''' Passes the HiTrack_4 string to BaseDataSet.GetNextGuid rather than using SqlConnection1,
        ''' so it works in either rule-modification mode. Every ID column mapped in this class is
        ''' Int, not Guid.
        ''' </summary>
        Public Function GetNextID() As Guid
            Return BaseDataSet.GetNextGuid(m_ConnectStringHT4)
        End Function

        Public Function GetNextActionID() As Integer
            Return CInt(Me.ExecuteNonQuery("procGetNextActionID", Nothing).Parameters("@NextID").Value)
        End Function

        ''' <summary>
        ''' Follows the same pattern with procGetNextActionParameterID. Its value is drawn from its
        ''' own procedure, so it has no bearing on the action IDs returned above.
        ''' </summary>
        Public Function GetNextActionParameterID() As Integer
            Return CInt(Me.ExecuteNonQuery("procGetNextActionParameterID", Nothing).Parameters("@NextID").Value)
        End Function
    End Class
End Namespace
