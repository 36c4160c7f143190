Option Strict Off
Option Explicit On

Partial Public Class DsIndividualDx
    Inherits Global.System.Data.DataSet
    
    Partial Public Class NotesDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnid As Global.System.Data.DataColumn
        
        Private columnbaby_id As Global.System.Data.DataColumn
        
        Private columnproperty_name As Global.System.Data.DataColumn
        
        Private columnvalue As Global.System.Data.DataColumn
        
        Private columndate_created As Global.System.Data.DataColumn
        
        Private columnchange_datetime As Global.System.Data.DataColumn
        
        Public Event NotesRowChanging As NotesRowChangeEventHandler
        
        Public Event NotesRowChanged As NotesRowChangeEventHandler
        
        Public Event NotesRowDeleting As NotesRowChangeEventHandler
        
        Public Event NotesRowDeleted As NotesRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnbaby_id = New Global.System.Data.DataColumn("baby_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbaby_id)
            Me.columnproperty_name = New Global.System.Data.DataColumn("property_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnproperty_name)
            Me.columnvalue = New Global.System.Data.DataColumn("value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalue)
            Me.columndate_created = New Global.System.Data.DataColumn("date_created", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndate_created)
            Me.columnchange_datetime = New Global.System.Data.DataColumn("change_datetime", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchange_datetime)
            Me.columnid.AllowDBNull = false
            Me.columnbaby_id.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewNotesRow() As NotesRow
            Return CType(Me.NewRow,NotesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New NotesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(NotesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.NotesRowChangedEvent) Is Nothing) Then
                RaiseEvent NotesRowChanged(Me, New NotesRowChangeEvent(CType(e.Row,NotesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.NotesRowChangingEvent) Is Nothing) Then
                RaiseEvent NotesRowChanging(Me, New NotesRowChangeEvent(CType(e.Row,NotesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.NotesRowDeletedEvent) Is Nothing) Then
                RaiseEvent NotesRowDeleted(Me, New NotesRowChangeEvent(CType(e.Row,NotesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.NotesRowDeletingEvent) Is Nothing) Then
                RaiseEvent NotesRowDeleting(Me, New NotesRowChangeEvent(CType(e.Row,NotesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveNotesRow(ByVal row As NotesRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DsIndividualDx = New DsIndividualDx
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "NotesDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class BabyInfoRow
        Inherits Global.System.Data.DataRow
        
        Private tableBabyInfo As BabyInfoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBabyInfo = CType(Me.Table,BabyInfoDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BabyInfo_Id() As Integer
            Get
                Return CType(Me(Me.tableBabyInfo.BabyInfo_IdColumn),Integer)
            End Get
            Set
                Me(Me.tableBabyInfo.BabyInfo_IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property baby_last_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.baby_last_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'baby_last_name' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.baby_last_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property baby_first_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.baby_first_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'baby_first_name' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.baby_first_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property birth_date() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.birth_dateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'birth_date' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.birth_dateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property baby_id() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.baby_idColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'baby_id' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.baby_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PC_id() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.PC_idColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PC_id' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.PC_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PC_last_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.PC_last_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PC_last_name' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.PC_last_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PC_first_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.PC_first_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PC_first_name' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.PC_first_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PC_ph_number() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.PC_ph_numberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PC_ph_number' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.PC_ph_numberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PC_line_1() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.PC_line_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PC_line_1' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.PC_line_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PC_line_2() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.PC_line_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PC_line_2' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.PC_line_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PC_line_3() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.PC_line_3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PC_line_3' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.PC_line_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PC_city() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.PC_cityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PC_city' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.PC_cityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PC_state() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.PC_stateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PC_state' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.PC_stateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PC_zip() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.PC_zipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PC_zip' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.PC_zipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PC_language() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.PC_languageColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PC_language' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.PC_languageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age_in_weeks() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.Age_in_weeksColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age_in_weeks' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.Age_in_weeksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Physician_id() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.Physician_idColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Physician_id' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.Physician_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Physician_last_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.Physician_last_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Physician_last_name' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.Physician_last_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Physician_first_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.Physician_first_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Physician_first_name' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.Physician_first_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property birth_facility_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.birth_facility_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'birth_facility_name' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.birth_facility_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nursery() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.nurseryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'nursery' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.nurseryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property baby_race() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.baby_raceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'baby_race' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.baby_raceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ICU_days() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.ICU_daysColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ICU_days' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.ICU_daysColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property baby_tracking_status() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.baby_tracking_statusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'baby_tracking_status' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.baby_tracking_statusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IDNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.IDNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IDNumber' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.IDNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property brn() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.brnColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'brn' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.brnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property relationship() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.relationshipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'relationship' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.relationshipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Physician_ph_number() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.Physician_ph_numberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Physician_ph_number' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.Physician_ph_numberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Physician_line_1() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.Physician_line_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Physician_line_1' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.Physician_line_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Physician_line_2() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.Physician_line_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Physician_line_2' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.Physician_line_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Physician_line_3() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.Physician_line_3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Physician_line_3' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.Physician_line_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Physician_city() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.Physician_cityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Physician_city' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.Physician_cityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Physician_state() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.Physician_stateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Physician_state' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.Physician_stateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Physician_zip() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.Physician_zipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Physician_zip' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.Physician_zipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isbaby_last_nameNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.baby_last_nameColumn)
        End Function
        
    End Class
    
End Class
