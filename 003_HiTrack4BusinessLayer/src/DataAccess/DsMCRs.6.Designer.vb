Option Strict Off
Option Explicit On

Namespace DataAccess
Partial Public Class DsMCRs
    Inherits BaseDataSet

    Partial Public Class procTestListForBabyDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnevent_id = New Global.System.Data.DataColumn("event_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnevent_id)
            Me.columnbaby_id = New Global.System.Data.DataColumn("baby_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbaby_id)
            Me.columnfacility_id = New Global.System.Data.DataColumn("facility_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfacility_id)
            Me.columnfacility_name = New Global.System.Data.DataColumn("facility_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfacility_name)
            Me.columnstage_code = New Global.System.Data.DataColumn("stage_code", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstage_code)
            Me.columnEHDI_Stage_desc = New Global.System.Data.DataColumn("EHDI_Stage_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEHDI_Stage_desc)
            Me.columnnursery_level_code = New Global.System.Data.DataColumn("nursery_level_code", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnursery_level_code)
            Me.columnpredischarge = New Global.System.Data.DataColumn("predischarge", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpredischarge)
            Me.columnpredischarge_desc = New Global.System.Data.DataColumn("predischarge_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpredischarge_desc)
            Me.columnevent_change_datetime = New Global.System.Data.DataColumn("event_change_datetime", GetType(Global.System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnevent_change_datetime)
            Me.columnevent_change_user_id = New Global.System.Data.DataColumn("event_change_user_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnevent_change_user_id)
            Me.columntest_id = New Global.System.Data.DataColumn("test_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntest_id)
            Me.columntest_type = New Global.System.Data.DataColumn("test_type", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntest_type)
            Me.columntest_type_desc = New Global.System.Data.DataColumn("test_type_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntest_type_desc)
            Me.columnscreener_id = New Global.System.Data.DataColumn("screener_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnscreener_id)
            Me.columnTester_FullName = New Global.System.Data.DataColumn("Tester_FullName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTester_FullName)
            Me.columnear = New Global.System.Data.DataColumn("ear", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnear)
            Me.columnear_desc = New Global.System.Data.DataColumn("ear_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnear_desc)
            Me.columnresult = New Global.System.Data.DataColumn("result", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnresult)
            Me.columnTest_Result_desc = New Global.System.Data.DataColumn("Test_Result_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTest_Result_desc)
            Me.columntest_invalid = New Global.System.Data.DataColumn("test_invalid", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntest_invalid)
            Me.columnreason_for_invalid = New Global.System.Data.DataColumn("reason_for_invalid", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnreason_for_invalid)
            Me.columnclick_vs_tone = New Global.System.Data.DataColumn("click_vs_tone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnclick_vs_tone)
            Me.columnclick_vs_tone_desc = New Global.System.Data.DataColumn("click_vs_tone_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnclick_vs_tone_desc)
            Me.columnconduction = New Global.System.Data.DataColumn("conduction", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnconduction)
            Me.columnconduction_desc = New Global.System.Data.DataColumn("conduction_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnconduction_desc)
            Me.columntymp_probe_frequency = New Global.System.Data.DataColumn("tymp_probe_frequency", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntymp_probe_frequency)
            Me.columnequip_test_id = New Global.System.Data.DataColumn("equip_test_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnequip_test_id)
            Me.columnmerge_source_id = New Global.System.Data.DataColumn("merge_source_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmerge_source_id)
            Me.columnEquipmentName = New Global.System.Data.DataColumn("EquipmentName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEquipmentName)
            Me.columntest_date = New Global.System.Data.DataColumn("test_date", GetType(Global.System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntest_date)
            Me.columntest_change_user_id = New Global.System.Data.DataColumn("test_change_user_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntest_change_user_id)
            Me.columntest_change_datetime = New Global.System.Data.DataColumn("test_change_datetime", GetType(Global.System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntest_change_datetime)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("DsMCRsKey1", New Global.System.Data.DataColumn() {Me.columntest_id}, True))
            Me.columnevent_id.AllowDBNull = False
            Me.columnbaby_id.AllowDBNull = False
            Me.columnfacility_id.AllowDBNull = False
            Me.columnstage_code.AllowDBNull = False
            Me.columnpredischarge.AllowDBNull = False
            Me.columnpredischarge_desc.ReadOnly = True
            Me.columntest_id.AllowDBNull = False
            Me.columntest_id.Unique = True
            Me.columntest_type.AllowDBNull = False
            Me.columntest_type_desc.AllowDBNull = False
            Me.columnTester_FullName.ReadOnly = True
            Me.columnear_desc.ReadOnly = True
            Me.columnclick_vs_tone_desc.ReadOnly = True
            Me.columnconduction_desc.ReadOnly = True
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewprocTestListForBabyRow() As procTestListForBabyRow
            Return CType(Me.NewRow,procTestListForBabyRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New procTestListForBabyRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(procTestListForBabyRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.procTestListForBabyRowChangedEvent) Is Nothing) Then
                RaiseEvent procTestListForBabyRowChanged(Me, New procTestListForBabyRowChangeEvent(CType(e.Row,procTestListForBabyRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.procTestListForBabyRowChangingEvent) Is Nothing) Then
                RaiseEvent procTestListForBabyRowChanging(Me, New procTestListForBabyRowChangeEvent(CType(e.Row,procTestListForBabyRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.procTestListForBabyRowDeletedEvent) Is Nothing) Then
                RaiseEvent procTestListForBabyRowDeleted(Me, New procTestListForBabyRowChangeEvent(CType(e.Row,procTestListForBabyRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.procTestListForBabyRowDeletingEvent) Is Nothing) Then
                RaiseEvent procTestListForBabyRowDeleting(Me, New procTestListForBabyRowChangeEvent(CType(e.Row,procTestListForBabyRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveprocTestListForBabyRow(ByVal row As procTestListForBabyRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsMCRs = New DsMCRs()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "procTestListForBabyDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class procMCRsListForBabyRow
        Inherits Global.System.Data.DataRow
        
        Private tableprocMCRsListForBaby As procMCRsListForBabyDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableprocMCRsListForBaby = CType(Me.Table,procMCRsListForBabyDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As Global.System.Guid
            Get
                Return CType(Me(Me.tableprocMCRsListForBaby.idColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableprocMCRsListForBaby.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property baby_id() As Global.System.Guid
            Get
                Return CType(Me(Me.tableprocMCRsListForBaby.baby_idColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableprocMCRsListForBaby.baby_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property for_stage_code() As Global.System.Guid
            Get
                Return CType(Me(Me.tableprocMCRsListForBaby.for_stage_codeColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableprocMCRsListForBaby.for_stage_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property is_computed() As String
            Get
                Return CType(Me(Me.tableprocMCRsListForBaby.is_computedColumn),String)
            End Get
            Set
                Me(Me.tableprocMCRsListForBaby.is_computedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property test_id() As Global.System.Guid
            Get
                Return CType(Me(Me.tableprocMCRsListForBaby.test_idColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableprocMCRsListForBaby.test_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property for_ear() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocMCRsListForBaby.for_earColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'for_ear' in table 'procMCRsListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocMCRsListForBaby.for_earColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property date_determined_on() As Date
            Get
                Try 
                    Return CType(Me(Me.tableprocMCRsListForBaby.date_determined_onColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'date_determined_on' in table 'procMCRsListForBaby' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocMCRsListForBaby.date_determined_onColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property used_method_id() As Global.System.Guid
            Get
                Return CType(Me(Me.tableprocMCRsListForBaby.used_method_idColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableprocMCRsListForBaby.used_method_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property date_obsoleted() As Date
            Get
                Try 
                    Return CType(Me(Me.tableprocMCRsListForBaby.date_obsoletedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'date_obsoleted' in table 'procMCRsListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocMCRsListForBaby.date_obsoletedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_datetime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableprocMCRsListForBaby.change_datetimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_datetime' in table 'procMCRsListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocMCRsListForBaby.change_datetimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_user_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocMCRsListForBaby.change_user_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_user_id' in table 'procMCRsListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocMCRsListForBaby.change_user_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property preset_id() As Global.System.Guid
            Get
                Return CType(Me(Me.tableprocMCRsListForBaby.preset_idColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableprocMCRsListForBaby.preset_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property procTestListForBabyRow() As procTestListForBabyRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("procTestListForBabyprocMCRsListForBaby")),procTestListForBabyRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("procTestListForBabyprocMCRsListForBaby"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Result_Computation_MethodRow() As Result_Computation_MethodRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("Result_Computation_MethodprocMCRsListForBaby")),Result_Computation_MethodRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("Result_Computation_MethodprocMCRsListForBaby"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isfor_earNull() As Boolean
            Return Me.IsNull(Me.tableprocMCRsListForBaby.for_earColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setfor_earNull()
            Me(Me.tableprocMCRsListForBaby.for_earColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdate_determined_onNull() As Boolean
            Return Me.IsNull(Me.tableprocMCRsListForBaby.date_determined_onColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdate_determined_onNull()
            Me(Me.tableprocMCRsListForBaby.date_determined_onColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdate_obsoletedNull() As Boolean
            Return Me.IsNull(Me.tableprocMCRsListForBaby.date_obsoletedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdate_obsoletedNull()
            Me(Me.tableprocMCRsListForBaby.date_obsoletedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_datetimeNull() As Boolean
            Return Me.IsNull(Me.tableprocMCRsListForBaby.change_datetimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_datetimeNull()
            Me(Me.tableprocMCRsListForBaby.change_datetimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_user_idNull() As Boolean
            Return Me.IsNull(Me.tableprocMCRsListForBaby.change_user_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_user_idNull()
            Me(Me.tableprocMCRsListForBaby.change_user_idColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class Result_Computation_MethodRow
        Inherits Global.System.Data.DataRow
        
        Private tableResult_Computation_Method As Result_Computation_MethodDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableResult_Computation_Method = CType(Me.Table,Result_Computation_MethodDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As Global.System.Guid
            Get
                Return CType(Me(Me.tableResult_Computation_Method.idColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableResult_Computation_Method.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property description() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Computation_Method.descriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'description' in table 'Result_Computation_Method' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Computation_Method.descriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ears_to_consider() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Computation_Method.ears_to_considerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ears_to_consider' in table 'Result_Computation_Method' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Computation_Method.ears_to_considerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property age_of_tests_to_consider() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableResult_Computation_Method.age_of_tests_to_considerColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'age_of_tests_to_consider' in table 'Result_Computation_Metho"& _ 
                            "d' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Computation_Method.age_of_tests_to_considerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property test_age_function() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Computation_Method.test_age_functionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'test_age_function' in table 'Result_Computation_Method' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Computation_Method.test_age_functionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property max_nicu_level_function() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Computation_Method.max_nicu_level_functionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'max_nicu_level_function' in table 'Result_Computation_Method"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Computation_Method.max_nicu_level_functionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_datetime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableResult_Computation_Method.change_datetimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_datetime' in table 'Result_Computation_Method' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Computation_Method.change_datetimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_user_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableResult_Computation_Method.change_user_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_user_id' in table 'Result_Computation_Method' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Computation_Method.change_user_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property list_order() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableResult_Computation_Method.list_orderColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'list_order' in table 'Result_Computation_Method' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResult_Computation_Method.list_orderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property state_code() As Global.System.Guid
            Get
                Return CType(Me(Me.tableResult_Computation_Method.state_codeColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableResult_Computation_Method.state_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EHDI_StageRow() As EHDI_StageRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("EHDI_StageResult_Computation_Method")),EHDI_StageRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("EHDI_StageResult_Computation_Method"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescriptionNull() As Boolean
            Return Me.IsNull(Me.tableResult_Computation_Method.descriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescriptionNull()
            Me(Me.tableResult_Computation_Method.descriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isears_to_considerNull() As Boolean
            Return Me.IsNull(Me.tableResult_Computation_Method.ears_to_considerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setears_to_considerNull()
            Me(Me.tableResult_Computation_Method.ears_to_considerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isage_of_tests_to_considerNull() As Boolean
            Return Me.IsNull(Me.tableResult_Computation_Method.age_of_tests_to_considerColumn)
        End Function
        
    End Class

End Class

End Namespace
