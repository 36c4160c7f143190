Option Strict Off
Option Explicit On

Imports System

Namespace DataAccess
Partial Public Class dsEventTests
    Inherits BaseDataSet

    Partial Public Class EventStatusRow
        Inherits System.Data.DataRow
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetprocEventListAllForBabyRows() As procEventListAllForBabyRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("EventStatusprocEventListAllForBaby")),procEventListAllForBabyRow())
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class EventStageRow
        Inherits System.Data.DataRow
        
        Private tableEventStage As EventStageDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEventStage = CType(Me.Table,EventStageDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code() As System.Guid
            Get
                Return CType(Me(Me.tableEventStage.codeColumn),System.Guid)
            End Get
            Set
                Me(Me.tableEventStage.codeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property description() As String
            Get
                Return CType(Me(Me.tableEventStage.descriptionColumn),String)
            End Get
            Set
                Me(Me.tableEventStage.descriptionColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property has_types() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventStage.has_typesColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'has_types' in table 'EventStage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventStage.has_typesColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ishas_typesNull() As Boolean
            Return Me.IsNull(Me.tableEventStage.has_typesColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Sethas_typesNull()
            Me(Me.tableEventStage.has_typesColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetprocEventListAllForBabyRows() As procEventListAllForBabyRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("EventStageprocEventListAllForBaby")),procEventListAllForBabyRow())
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class FacilityRow
        Inherits System.Data.DataRow
        
        Private tableFacility As FacilityDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFacility = CType(Me.Table,FacilityDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As System.Guid
            Get
                Return CType(Me(Me.tableFacility.idColumn),System.Guid)
            End Get
            Set
                Me(Me.tableFacility.idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property party_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableFacility.party_nameColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'party_name' in table 'Facility' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFacility.party_nameColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isparty_nameNull() As Boolean
            Return Me.IsNull(Me.tableFacility.party_nameColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setparty_nameNull()
            Me(Me.tableFacility.party_nameColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetprocEventListAllForBabyRows() As procEventListAllForBabyRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("FacilityprocEventListAllForBaby")),procEventListAllForBabyRow())
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class EventTestsRow
        Inherits System.Data.DataRow
        
        Private tableEventTests As EventTestsDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEventTests = CType(Me.Table,EventTestsDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As System.Guid
            Get
                Return CType(Me(Me.tableEventTests.idColumn),System.Guid)
            End Get
            Set
                Me(Me.tableEventTests.idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property baby_id() As System.Guid
            Get
                Return CType(Me(Me.tableEventTests.baby_idColumn),System.Guid)
            End Get
            Set
                Me(Me.tableEventTests.baby_idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property facility_id() As System.Guid
            Get
                Return CType(Me(Me.tableEventTests.facility_idColumn),System.Guid)
            End Get
            Set
                Me(Me.tableEventTests.facility_idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property medical_person_id() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.medical_person_idColumn),System.Guid)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'medical_person_id' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.medical_person_idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property status() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.statusColumn),System.Guid)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'status' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.statusColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property stage() As System.Guid
            Get
                Return CType(Me(Me.tableEventTests.stageColumn),System.Guid)
            End Get
            Set
                Me(Me.tableEventTests.stageColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property event_type() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.event_typeColumn),System.Guid)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'event_type' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.event_typeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property event_date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.event_dateColumn),Date)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'event_date' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.event_dateColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_datetime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.change_datetimeColumn),Date)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'change_datetime' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.change_datetimeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_user_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.change_user_idColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'change_user_id' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.change_user_idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID1() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.ID1Column),System.Guid)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'ID1' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.ID1Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property event_id() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.event_idColumn),System.Guid)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'event_id' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.event_idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property test_type() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.test_typeColumn),System.Guid)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'test_type' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.test_typeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property screener_id() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.screener_idColumn),System.Guid)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'screener_id' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.screener_idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ear() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.earColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'ear' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.earColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property result() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.resultColumn),System.Guid)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'result' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.resultColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property test_invalid() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.test_invalidColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'test_invalid' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.test_invalidColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property reason_for_invalid() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.reason_for_invalidColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'reason_for_invalid' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.reason_for_invalidColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property click_vs_tone() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.click_vs_toneColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'click_vs_tone' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.click_vs_toneColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property wave_v() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.wave_vColumn),Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'wave_v' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.wave_vColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property conduction() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.conductionColumn),System.Guid)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'conduction' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.conductionColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tymp_probe_frequency() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.tymp_probe_frequencyColumn),Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'tymp_probe_frequency' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.tymp_probe_frequencyColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property click_db_level() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.click_db_levelColumn),Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'click_db_level' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.click_db_levelColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property click_db_level_qualifier() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.click_db_level_qualifierColumn),System.Guid)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'click_db_level_qualifier' in table 'EventTests' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.click_db_level_qualifierColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property equip_test_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.equip_test_idColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'equip_test_id' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.equip_test_idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property merge_source_id() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.merge_source_idColumn),Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'merge_source_id' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.merge_source_idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property test_date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.test_dateColumn),Date)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'test_date' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.test_dateColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_datetime1() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.change_datetime1Column),Date)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'change_datetime1' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.change_datetime1Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_user_id1() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.change_user_id1Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'change_user_id1' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.change_user_id1Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EventID() As System.Guid
            Get
                Return CType(Me(Me.tableEventTests.EventIDColumn),System.Guid)
            End Get
            Set
                Me(Me.tableEventTests.EventIDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TestID() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.TestIDColumn),System.Guid)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'TestID' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.TestIDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property event_date1() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.event_date1Column),Date)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'event_date1' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.event_date1Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TestType() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.TestTypeColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'TestType' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.TestTypeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EarTested() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.EarTestedColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'EarTested' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.EarTestedColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TestResult() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.TestResultColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'TestResult' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.TestResultColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Screener() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.ScreenerColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Screener' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.ScreenerColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Facility() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.FacilityColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Facility' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.FacilityColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EventStatus() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.EventStatusColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'EventStatus' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.EventStatusColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EventStage() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.EventStageColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'EventStage' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.EventStageColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
End Namespace
