Option Strict Off
Option Explicit On

Partial Public Class DsRiskIndicatorReport
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsRiskIndicatorReport"
        Me.Prefix = ""
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableheader = New headerDataTable()
        MyBase.Tables.Add(Me.tableheader)
        Me.tableBabyInfo = New BabyInfoDataTable()
        MyBase.Tables.Add(Me.tableBabyInfo)
        Me.tableRiskIndicator_list = New RiskIndicator_listDataTable()
        MyBase.Tables.Add(Me.tableRiskIndicator_list)
        Me.tableSummary = New SummaryDataTable()
        MyBase.Tables.Add(Me.tableSummary)
        Me.tableSummary_gender_count = New Summary_gender_countDataTable()
        MyBase.Tables.Add(Me.tableSummary_gender_count)
        Me.tableSummary_risk_count = New Summary_risk_countDataTable()
        MyBase.Tables.Add(Me.tableSummary_risk_count)
        Me.tableSummary_DxType_count = New Summary_DxType_countDataTable()
        MyBase.Tables.Add(Me.tableSummary_DxType_count)
        Me.tableSummary_disType_count = New Summary_disType_countDataTable()
        MyBase.Tables.Add(Me.tableSummary_disType_count)
        Me.tableSummary_degreeType_count = New Summary_degreeType_countDataTable()
        MyBase.Tables.Add(Me.tableSummary_degreeType_count)
        Me.tableNursery_summary = New Nursery_summaryDataTable()
        MyBase.Tables.Add(Me.tableNursery_summary)
        Me.tablemethod = New methodDataTable()
        MyBase.Tables.Add(Me.tablemethod)
        Me.tablecriteria = New criteriaDataTable()
        MyBase.Tables.Add(Me.tablecriteria)
        Dim fkc As Global.System.Data.ForeignKeyConstraint
        fkc = New Global.System.Data.ForeignKeyConstraint("baby_riskIndicator", New Global.System.Data.DataColumn() {Me.tableBabyInfo.idColumn}, New Global.System.Data.DataColumn() {Me.tableRiskIndicator_list.baby_idColumn})
        Me.tableRiskIndicator_list.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        
        fkc = New Global.System.Data.ForeignKeyConstraint("summary_gender_count", New Global.System.Data.DataColumn() {Me.tableSummary.nameColumn}, New Global.System.Data.DataColumn() {Me.tableSummary_gender_count.parentNameColumn})
        Me.tableSummary_gender_count.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        
        fkc = New Global.System.Data.ForeignKeyConstraint("summary_risk_count", New Global.System.Data.DataColumn() {Me.tableSummary.nameColumn}, New Global.System.Data.DataColumn() {Me.tableSummary_risk_count.parentNameColumn})
        Me.tableSummary_risk_count.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        
        fkc = New Global.System.Data.ForeignKeyConstraint("summary_DxType_count", New Global.System.Data.DataColumn() {Me.tableSummary.nameColumn}, New Global.System.Data.DataColumn() {Me.tableSummary_DxType_count.parentNameColumn})
        Me.tableSummary_DxType_count.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        
        fkc = New Global.System.Data.ForeignKeyConstraint("summary_disType_count", New Global.System.Data.DataColumn() {Me.tableSummary.nameColumn}, New Global.System.Data.DataColumn() {Me.tableSummary_disType_count.parentNameColumn})
        Me.tableSummary_disType_count.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        
        fkc = New Global.System.Data.ForeignKeyConstraint("summary_degreeType_count", New Global.System.Data.DataColumn() {Me.tableSummary.nameColumn}, New Global.System.Data.DataColumn() {Me.tableSummary_degreeType_count.parentNameColumn})
        Me.tableSummary_degreeType_count.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        
        fkc = New Global.System.Data.ForeignKeyConstraint("Summary_Nursery_summary", New Global.System.Data.DataColumn() {Me.tableSummary.Summary_IdColumn}, New Global.System.Data.DataColumn() {Me.tableNursery_summary.Summary_IdColumn})
        Me.tableNursery_summary.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        
        fkc = New Global.System.Data.ForeignKeyConstraint("Summary_method", New Global.System.Data.DataColumn() {Me.tableSummary.Summary_IdColumn}, New Global.System.Data.DataColumn() {Me.tablemethod.Summary_IdColumn})
        Me.tablemethod.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        
        Me.relationbaby_riskIndicator = New Global.System.Data.DataRelation("baby_riskIndicator", New Global.System.Data.DataColumn() {Me.tableBabyInfo.idColumn}, New Global.System.Data.DataColumn() {Me.tableRiskIndicator_list.baby_idColumn}, false)
        Me.relationbaby_riskIndicator.Nested = true
        Me.Relations.Add(Me.relationbaby_riskIndicator)
        
        Me.relationsummary_gender_count = New Global.System.Data.DataRelation("summary_gender_count", New Global.System.Data.DataColumn() {Me.tableSummary.nameColumn}, New Global.System.Data.DataColumn() {Me.tableSummary_gender_count.parentNameColumn}, false)
        Me.relationsummary_gender_count.Nested = true
        Me.Relations.Add(Me.relationsummary_gender_count)
        
        Me.relationsummary_risk_count = New Global.System.Data.DataRelation("summary_risk_count", New Global.System.Data.DataColumn() {Me.tableSummary.nameColumn}, New Global.System.Data.DataColumn() {Me.tableSummary_risk_count.parentNameColumn}, false)
        Me.relationsummary_risk_count.Nested = true
        Me.Relations.Add(Me.relationsummary_risk_count)
        
        Me.relationsummary_DxType_count = New Global.System.Data.DataRelation("summary_DxType_count", New Global.System.Data.DataColumn() {Me.tableSummary.nameColumn}, New Global.System.Data.DataColumn() {Me.tableSummary_DxType_count.parentNameColumn}, false)
        Me.relationsummary_DxType_count.Nested = true
        Me.Relations.Add(Me.relationsummary_DxType_count)
        
        Me.relationsummary_disType_count = New Global.System.Data.DataRelation("summary_disType_count", New Global.System.Data.DataColumn() {Me.tableSummary.nameColumn}, New Global.System.Data.DataColumn() {Me.tableSummary_disType_count.parentNameColumn}, false)
        Me.relationsummary_disType_count.Nested = true
        Me.Relations.Add(Me.relationsummary_disType_count)
        
        Me.relationsummary_degreeType_count = New Global.System.Data.DataRelation("summary_degreeType_count", New Global.System.Data.DataColumn() {Me.tableSummary.nameColumn}, New Global.System.Data.DataColumn() {Me.tableSummary_degreeType_count.parentNameColumn}, false)
        Me.relationsummary_degreeType_count.Nested = true
        Me.Relations.Add(Me.relationsummary_degreeType_count)
        
        Me.relationSummary_Nursery_summary = New Global.System.Data.DataRelation("Summary_Nursery_summary", New Global.System.Data.DataColumn() {Me.tableSummary.Summary_IdColumn}, New Global.System.Data.DataColumn() {Me.tableNursery_summary.Summary_IdColumn}, false)
        Me.relationSummary_Nursery_summary.Nested = true
        Me.Relations.Add(Me.relationSummary_Nursery_summary)
        
        Me.relationSummary_method = New Global.System.Data.DataRelation("Summary_method", New Global.System.Data.DataColumn() {Me.tableSummary.Summary_IdColumn}, New Global.System.Data.DataColumn() {Me.tablemethod.Summary_IdColumn}, false)
        Me.relationSummary_method.Nested = true
        Me.Relations.Add(Me.relationSummary_method)
        
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeheader() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeBabyInfo() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeRiskIndicator_list() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSummary() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSummary_gender_count() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSummary_risk_count() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSummary_DxType_count() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSummary_disType_count() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSummary_degreeType_count() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeNursery_summary() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializemethod() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializecriteria() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DsRiskIndicatorReport = New DsRiskIndicatorReport()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class headerDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnReportName As Global.System.Data.DataColumn
        
        Private columnDate As Global.System.Data.DataColumn
        
        Private columnFacilityName As Global.System.Data.DataColumn
        
        Private columnSortByDisplayName As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "header"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReportNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReportName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FacilityNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFacilityName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SortByDisplayNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSortByDisplayName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As headerRow
            Get
                Return CType(Me.Rows(index),headerRow)
            End Get
        End Property
        
        Public Event headerRowChanging As headerRowChangeEventHandler
        
        Public Event headerRowChanged As headerRowChangeEventHandler
        
        Public Event headerRowDeleting As headerRowChangeEventHandler
        
        Public Event headerRowDeleted As headerRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddheaderRow(ByVal row As headerRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddheaderRow(ByVal ReportName As String, ByVal _Date As String, ByVal FacilityName As String, ByVal SortByDisplayName As String) As headerRow
            Dim rowheaderRow As headerRow = CType(Me.NewRow,headerRow)
            Dim columnValuesArray() As Object = New Object() {ReportName, _Date, FacilityName, SortByDisplayName}
            rowheaderRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowheaderRow)
            Return rowheaderRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As headerDataTable = CType(MyBase.Clone,headerDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New headerDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnReportName = MyBase.Columns("ReportName")
            Me.columnDate = MyBase.Columns("Date")
            Me.columnFacilityName = MyBase.Columns("FacilityName")
            Me.columnSortByDisplayName = MyBase.Columns("SortByDisplayName")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnReportName = New Global.System.Data.DataColumn("ReportName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReportName)
            Me.columnDate = New Global.System.Data.DataColumn("Date", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnDate.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "DateColumn")
            Me.columnDate.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnDate")
            Me.columnDate.ExtendedProperties.Add("Generator_UserColumnName", "Date")
            MyBase.Columns.Add(Me.columnDate)
            Me.columnFacilityName = New Global.System.Data.DataColumn("FacilityName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFacilityName)
            Me.columnSortByDisplayName = New Global.System.Data.DataColumn("SortByDisplayName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSortByDisplayName)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewheaderRow() As headerRow
            Return CType(Me.NewRow,headerRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New headerRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(headerRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.headerRowChangedEvent) Is Nothing) Then
                RaiseEvent headerRowChanged(Me, New headerRowChangeEvent(CType(e.Row,headerRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.headerRowChangingEvent) Is Nothing) Then
                RaiseEvent headerRowChanging(Me, New headerRowChangeEvent(CType(e.Row,headerRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.headerRowDeletedEvent) Is Nothing) Then
                RaiseEvent headerRowDeleted(Me, New headerRowChangeEvent(CType(e.Row,headerRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.headerRowDeletingEvent) Is Nothing) Then
                RaiseEvent headerRowDeleting(Me, New headerRowChangeEvent(CType(e.Row,headerRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveheaderRow(ByVal row As headerRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
