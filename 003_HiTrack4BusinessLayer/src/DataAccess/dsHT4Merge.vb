' Defines part of the typed DataSet dsHT4Merge, built on BaseDataSet, with strongly typed tables
' for facility and hearing disposition records. Each table class wraps DataTable so that rows come
' back as their own typed row class, raises typed row events after the base DataTable handlers
' have run, and can describe itself as an XML schema that carries the containing DataSet's schema.
' For Hearing_DispositionDataTable, InitClass builds the sixteen columns and the key constraint of
' a fresh table. InitVars re-binds the cached column fields by name when the columns come from
' elsewhere, as after deserialization or cloning. The positional value array in
' AddHearing_DispositionRow depends on the column order that InitClass sets up.
Option Strict Off
Option Explicit On

Imports HiTrack_4.BusinessLayer.DataAccess


Namespace DataAccess
Partial Public Class dsHT4Merge
    Inherits BaseDataSet
    
    Partial Public Class FacilityDataTable
        Inherits Global.System.Data.TypedTableBase(Of FacilityRow)
        
        ''' <summary>
        ''' Reports FacilityRow as the row type of this table, so the DataTable base knows which
        ''' class its rows are.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(FacilityRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base handler runs first, so subscribers to the plain RowChanged event hear of
            ' the change before the typed FacilityRowChanged subscribers do. The cast assumes the
            ' changed row is a FacilityRow.
            MyBase.OnRowChanged(e)
            RaiseEvent FacilityRowChanged(Me, New FacilityRowChangeEvent(CType(e.Row,FacilityRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' This is the typed counterpart of RowChanging. It is raised before the change is
            ' applied, after the base event, and passes the same Action value through unchanged.
            MyBase.OnRowChanging(e)
            RaiseEvent FacilityRowChanging(Me, New FacilityRowChangeEvent(CType(e.Row,FacilityRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The typed deleted event follows the base RowDeleted handler and carries the same row
            ' and action.
            MyBase.OnRowDeleted(e)
            RaiseEvent FacilityRowDeleted(Me, New FacilityRowChangeEvent(CType(e.Row,FacilityRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The typed deleting event is raised after the base RowDeleting handler, while the row
            ' is still being deleted.
            MyBase.OnRowDeleting(e)
            RaiseEvent FacilityRowDeleting(Me, New FacilityRowChangeEvent(CType(e.Row,FacilityRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveFacilityRow(ByVal row As FacilityRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Schema provider for this table type. It returns a complex type whose content is any
        ''' number of elements from the XML Schema namespace followed by one diffgram element, with
        ''' fixed attributes naming the DataSet namespace and this table class. As a side effect it
        ''' adds the DataSet's own schema to xs, unless xs already holds a byte-for-byte identical
        ''' copy.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A throwaway dsHT4Merge instance supplies the namespace and the serializable schema;
            ' it is not stored anywhere.
            Dim ds As dsHT4Merge = New dsHT4Merge()
            ' First particle: zero to unbounded elements from the XML Schema namespace, validated
            ' laxly, which allows an inline schema before the data.
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            ' Second particle: one required element from the diffgram namespace, since MaxOccurs
            ' keeps its default of one.
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            ' These fixed attributes let a schema reader tie the type to this DataSet's namespace
            ' and to the FacilityDataTable class.
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "FacilityDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Comparison is needed only when xs already has schemas for this target namespace;
            ' otherwise control goes straight to xs.Add.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' The DataSet schema is serialized once into s1, and each existing candidate
                    ' is then written into s2 for comparison.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' Truncating s2 first clears the previous candidate, so a shorter schema
                        ' is not compared against leftover bytes.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Equal length is a cheap first filter; the byte loop runs only for
                        ' candidates of the same size.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' ReadByte advances both streams together. If two 100-byte schemas
                            ' match throughout, s1.Position ends at 100, equal to Length, so the
                            ' type is returned without adding a duplicate. If byte 40 differs, the
                            ' loop stops with Position at 41 and the next candidate is tried.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The Finally block closes both streams on every path, including the early
                    ' Return from inside the loop.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when no schema with this target namespace exists in xs or none matched byte
            ' for byte.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class Hearing_DispositionDataTable
        Inherits Global.System.Data.TypedTableBase(Of Hearing_DispositionRow)
        
        ''' <summary>
        ''' These fields cache the table's DataColumn objects. InitClass sets them when the table is
        ''' built fresh, and InitVars sets them when columns already exist. The typed accessor
        ''' properties and InitClass's constraint setup all read these fields.
        ''' </summary>
        Private columnid As Global.System.Data.DataColumn
        
        Private columnbaby_id As Global.System.Data.DataColumn
        
        Private columnconfirmed As Global.System.Data.DataColumn
        
        Private columnear As Global.System.Data.DataColumn
        
        Private columnconfirmed_by_person_id As Global.System.Data.DataColumn
        
        Private columndisposition_type As Global.System.Data.DataColumn
        
        Private columndegree_of_loss As Global.System.Data.DataColumn
        
        Private columnconfiguration_of_loss As Global.System.Data.DataColumn
        
        Private columndate_confirmed As Global.System.Data.DataColumn
        
        Private columndb_level As Global.System.Data.DataColumn
        
        Private columndb_level_qualifier As Global.System.Data.DataColumn
        
        Private columnchange_datetime As Global.System.Data.DataColumn
        
        Private columnchange_user_id As Global.System.Data.DataColumn
        
        Private columnmerge_status As Global.System.Data.DataColumn
        
        Private columndate_evaluated As Global.System.Data.DataColumn
        
        Private columnht35_pkey As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            ' The table name is fixed to Hearing_Disposition. BeginInit and EndInit bracket
            ' InitClass, so the columns and the constraint are added as a single initialization.
            MyBase.New
            Me.TableName = "Hearing_Disposition"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Builds a table shell that mirrors an existing table's settings. CaseSensitive, Locale
        ''' and Namespace are copied only where the source differs from its DataSet, so values that
        ''' match keep following the DataSet. The source must belong to a DataSet, because
        ''' table.DataSet is read without a check. No columns are created here, and the column
        ''' fields are not set.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their string form, which amounts to comparing culture names.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            ' On this path the base class restores the columns from the serialized data and
            ' InitClass does not run. InitVars is therefore what binds the column fields.
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Each column accessor returns its cached field. The field is Nothing until InitClass or
        ''' InitVars has set it, so these accessors are only valid on a fully built table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property baby_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbaby_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property confirmedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnconfirmed
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property earColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnear
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property confirmed_by_person_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnconfirmed_by_person_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property disposition_typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndisposition_type
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property degree_of_lossColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndegree_of_loss
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property configuration_of_lossColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnconfiguration_of_loss
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property date_confirmedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndate_confirmed
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property db_levelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndb_level
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property db_level_qualifierColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndb_level_qualifier
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property change_datetimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnchange_datetime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property change_user_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnchange_user_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property merge_statusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmerge_status
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property date_evaluatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndate_evaluated
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ht35_pkeyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnht35_pkey
            End Get
        End Property
        
        ''' <summary>
        ''' Browsable(false) hides the property from designer property grids; the value is simply
        ''' Rows.Count.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' The cast relies on every row being a Hearing_DispositionRow. An index outside 0 to
        ''' Count-1 throws from the Rows collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Default Public ReadOnly Property Item(ByVal index As Integer) As Hearing_DispositionRow
            Get
                Return CType(Me.Rows(index),Hearing_DispositionRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed row events. OnRowChanged and OnRowChanging raise them with the typed row and the
        ''' original DataRowAction.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Hearing_DispositionRowChanging As Hearing_DispositionRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Hearing_DispositionRowChanged As Hearing_DispositionRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Hearing_DispositionRowDeleting As Hearing_DispositionRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Hearing_DispositionRowDeleted As Hearing_DispositionRowChangeEventHandler
        
        ''' <summary>
        ''' The row should come from NewHearing_DispositionRow on this table. Rows.Add throws if the
        ''' row already belongs to a table, or if it breaks the id uniqueness or the not-null rules
        ''' set in InitClass.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddHearing_DispositionRow(ByVal row As Hearing_DispositionRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Builds a row from individual values and adds it in one step. baby_id is not taken as a
        ''' value but from the parent BabyRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddHearing_DispositionRow(ByVal id As System.Guid, ByVal parentBabyRowByBabyHearing_Disposition As BabyRow, ByVal confirmed As String, ByVal ear As String, ByVal confirmed_by_person_id As String, ByVal disposition_type As String, ByVal degree_of_loss As String, ByVal configuration_of_loss As String, ByVal date_confirmed As Date, ByVal db_level As Integer, ByVal db_level_qualifier As String, ByVal change_datetime As Date, ByVal change_user_id As String, ByVal merge_status As Byte, ByVal date_evaluated As Date, ByVal ht35_pkey As Integer) As Hearing_DispositionRow
            Dim rowHearing_DispositionRow As Hearing_DispositionRow = CType(Me.NewRow,Hearing_DispositionRow)
            ' Array positions must follow InitClass's column order: id at 0, baby_id at 1, and on
            ' through ht35_pkey at 15. Reordering the columns without changing this array would
            ' store values in the wrong columns.
            Dim columnValuesArray() As Object = New Object() {id, Nothing, confirmed, ear, confirmed_by_person_id, disposition_type, degree_of_loss, configuration_of_loss, date_confirmed, db_level, db_level_qualifier, change_datetime, change_user_id, merge_status, date_evaluated, ht35_pkey}
            If (Not (parentBabyRowByBabyHearing_Disposition) Is Nothing) Then
                ' baby_id, slot 1, takes the parent row's first column. For example, a parent
                ' whose column 0 holds a given Guid puts that Guid into baby_id. With a Nothing
                ' parent the slot stays Nothing and receives no value from a parent.
                columnValuesArray(1) = parentBabyRowByBabyHearing_Disposition(0)
            End If
            ' Values are written to the detached row first. Constraint checks such as the unique
            ' id happen when Rows.Add attaches the row, and a duplicate id throws there.
            rowHearing_DispositionRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowHearing_DispositionRow)
            Return rowHearing_DispositionRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByid(ByVal id As System.Guid) As Hearing_DispositionRow
            ' Rows.Find works only because InitClass makes id the primary key. When no row has
            ' that id, the result is Nothing.
            Return CType(Me.Rows.Find(New Object() {id}),Hearing_DispositionRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' After the base copy, InitVars points the typed column fields at the columns in the
            ' clone's own collection.
            Dim cln As Hearing_DispositionDataTable = CType(MyBase.Clone,Hearing_DispositionDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' The base DataTable calls this during Clone and similar copies, so a copy is created
            ' as a Hearing_DispositionDataTable rather than a plain DataTable.
            Return New Hearing_DispositionDataTable()
        End Function
        
        ''' <summary>
        ''' Looks up each column by name. A column missing from the collection leaves its field
        ''' Nothing, and the matching accessor then returns Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnbaby_id = MyBase.Columns("baby_id")
            Me.columnconfirmed = MyBase.Columns("confirmed")
            Me.columnear = MyBase.Columns("ear")
            Me.columnconfirmed_by_person_id = MyBase.Columns("confirmed_by_person_id")
            Me.columndisposition_type = MyBase.Columns("disposition_type")
            Me.columndegree_of_loss = MyBase.Columns("degree_of_loss")
            Me.columnconfiguration_of_loss = MyBase.Columns("configuration_of_loss")
            Me.columndate_confirmed = MyBase.Columns("date_confirmed")
            Me.columndb_level = MyBase.Columns("db_level")
            Me.columndb_level_qualifier = MyBase.Columns("db_level_qualifier")
            Me.columnchange_datetime = MyBase.Columns("change_datetime")
            Me.columnchange_user_id = MyBase.Columns("change_user_id")
            Me.columnmerge_status = MyBase.Columns("merge_status")
            Me.columndate_evaluated = MyBase.Columns("date_evaluated")
            Me.columnht35_pkey = MyBase.Columns("ht35_pkey")
        End Sub
        
        ''' <summary>
        ''' Creates all sixteen columns in a fixed order. AddHearing_DispositionRow's value array
        ''' depends on that order, so new columns belong at the end or the array must change with
        ''' them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnbaby_id = New Global.System.Data.DataColumn("baby_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbaby_id)
            Me.columnconfirmed = New Global.System.Data.DataColumn("confirmed", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnconfirmed)
            Me.columnear = New Global.System.Data.DataColumn("ear", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnear)
            Me.columnconfirmed_by_person_id = New Global.System.Data.DataColumn("confirmed_by_person_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnconfirmed_by_person_id)
            Me.columndisposition_type = New Global.System.Data.DataColumn("disposition_type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndisposition_type)
            Me.columndegree_of_loss = New Global.System.Data.DataColumn("degree_of_loss", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndegree_of_loss)
            Me.columnconfiguration_of_loss = New Global.System.Data.DataColumn("configuration_of_loss", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnconfiguration_of_loss)
            Me.columndate_confirmed = New Global.System.Data.DataColumn("date_confirmed", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndate_confirmed)
            Me.columndb_level = New Global.System.Data.DataColumn("db_level", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndb_level)
            Me.columndb_level_qualifier = New Global.System.Data.DataColumn("db_level_qualifier", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndb_level_qualifier)
            Me.columnchange_datetime = New Global.System.Data.DataColumn("change_datetime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchange_datetime)
            Me.columnchange_user_id = New Global.System.Data.DataColumn("change_user_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchange_user_id)
            Me.columnmerge_status = New Global.System.Data.DataColumn("merge_status", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmerge_status)
            Me.columndate_evaluated = New Global.System.Data.DataColumn("date_evaluated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndate_evaluated)
            Me.columnht35_pkey = New Global.System.Data.DataColumn("ht35_pkey", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnht35_pkey)
            ' Passing True as the primary-key flag makes id the table's PrimaryKey, which FindByid
            ' relies on. The Unique and AllowDBNull settings that follow repeat that rule on the
            ' column.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnid}, true))
            Me.columnid.AllowDBNull = false
            Me.columnid.Unique = true
            ' baby_id and confirmed must hold values, so Rows.Add rejects a row with DBNull in
            ' either one. Every other column except id accepts nulls.
            Me.columnbaby_id.AllowDBNull = false
            Me.columnconfirmed.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewHearing_DispositionRow() As Hearing_DispositionRow
            Return CType(Me.NewRow,Hearing_DispositionRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Hearing_DispositionRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Hearing_DispositionRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base RowChanged event fires first, then typed subscribers receive the same row,
            ' cast to Hearing_DispositionRow, along with its action.
            MyBase.OnRowChanged(e)
            RaiseEvent Hearing_DispositionRowChanged(Me, New Hearing_DispositionRowChangeEvent(CType(e.Row,Hearing_DispositionRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The typed changing event is raised after the base RowChanging handler, before the
            ' change is applied, with the same row and action.
            MyBase.OnRowChanging(e)
            RaiseEvent Hearing_DispositionRowChanging(Me, New Hearing_DispositionRowChangeEvent(CType(e.Row,Hearing_DispositionRow), e.Action))
        End Sub
        
    End Class
    
End Class
End Namespace
