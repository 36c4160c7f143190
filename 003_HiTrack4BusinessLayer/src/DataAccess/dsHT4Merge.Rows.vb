Option Strict Off
Option Explicit On

Namespace DataAccess
Partial Public Class dsHT4Merge
    Inherits BaseDataSet
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class AliasRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Builds the typed row for the Alias table. Rows are not made by calling this directly:
        ''' the table's row factory passes in the DataRowBuilder, which is why the constructor is
        ''' Friend. Code outside the assembly gets rows through the table rather than through New.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            ' The base DataRow constructor binds the row to its table and storage record. It has
            ' to run first, because until it does the row has no table for the next line to read.
            MyBase.New(rb)
            ' Caches the owning table as AliasDataTable so the accessors below reach typed column
            ' objects such as idColumn with a single field read. A row built for a table of
            ' another type would fail this CType with InvalidCastException.
            Me.tableAlias = CType(Me.Table,AliasDataTable)
        End Sub
        
        ''' <summary>
        ''' Typed access to the id column as a Guid. The getter has no DBNull guard, so read it only
        ''' once the cell holds a real Guid.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property id() As System.Guid
            Get
                ' The DataRow indexer returns Object, and CType unboxes it to Guid. A DBNull cell
                ' cannot be unboxed, so the read throws a bare InvalidCastException, not the
                ' StrongTypingException used by the string properties further down.
                Return CType(Me(Me.tableAlias.idColumn),System.Guid)
            End Get
            Set
                ' Writing through the DataRow indexer lets the table convert the value to the
                ' column's DataType, check constraints and raise its column and row change events.
                ' A committed write moves an Unchanged row to Modified.
                Me(Me.tableAlias.idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed Guid access to person_id, with the same unguarded getter as id: reading a DBNull
        ''' cell fails with InvalidCastException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property person_id() As System.Guid
            Get
                ' The lookup passes the cached person_idColumn object rather than a column name,
                ' so the indexer does no name search on each call.
                Return CType(Me(Me.tableAlias.person_idColumn),System.Guid)
            End Get
            Set
                ' If the row is inside BeginEdit, the Guid written here stays a proposed value
                ' until EndEdit commits it or CancelEdit throws it away.
                Me(Me.tableAlias.person_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to last_name. Unlike id, the getter turns a failed cast into a
        ''' StrongTypingException that names the column and the table, so calling Islast_nameNull
        ''' first is the way to avoid it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property last_name() As String
            Get
                Try 
                    ' With Option Strict Off, CType from Object to String goes through the Visual
                    ' Basic runtime conversion, which rejects DBNull with InvalidCastException.
                    ' That is the exception the Catch below rewraps.
                    Return CType(Me(Me.tableAlias.last_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Trace: for a row created without a last_name the cell holds DBNull, CType
                    ' throws, and the caller gets a StrongTypingException whose InnerException is
                    ' the original InvalidCastException, so the underlying cast message is kept.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'last_name' in table 'Alias' is DBNull.", e)
                End Try
            End Get
            Set
                ' Setlast_nameNull below is the helper that puts DBNull into this cell. This
                ' setter writes the string it is given, subject to the column's MaxLength, which
                ' rejects an overlong string with ArgumentException.
                Me(Me.tableAlias.last_nameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to first_name, guarded like last_name. It is paired with Isfirst_nameNull
        ''' and Setfirst_nameNull further down.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property first_name() As String
            Get
                Try 
                    ' The runtime string conversion runs here, and a DBNull cell makes it throw
                    ' before any value is returned.
                    Return CType(Me(Me.tableAlias.first_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' The message says DBNull, but the Catch handles any InvalidCastException from
                    ' the line above; the true cause stays available as the inner exception.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'first_name' in table 'Alias' is DBNull.", e)
                End Try
            End Get
            Set
                ' The written value flows through the table's change events, so handlers attached
                ' to the AliasDataTable see first_name edits before they commit.
                Me(Me.tableAlias.first_nameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to middle_names, guarded like the other name columns. Test
        ''' Ismiddle_namesNull before reading when the cell may be empty.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property middle_names() As String
            Get
                Try 
                    ' The read fails only on conversion; an empty string stored in the cell
                    ' converts fine and comes back as "".
                    Return CType(Me(Me.tableAlias.middle_namesColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Wrapping keeps callers to one exception type, StrongTypingException, for
                    ' empty typed cells throughout this row class.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'middle_names' in table 'Alias' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes middle_names through the indexer. Storing "" is different from storing
                ' DBNull: Ismiddle_namesNull reports False for "".
                Me(Me.tableAlias.middle_namesColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DateTime access to change_datetime with a guarded getter. When a caller needs to check
        ''' for DBNull first, the inherited DataRow.IsNull(column) overload works for this column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_datetime() As Date
            Get
                Try 
                    ' Date in Visual Basic is System.DateTime. CType unboxes a stored DateTime,
                    ' and a DBNull cell fails here.
                    Return CType(Me(Me.tableAlias.change_datetimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps the cast failure so that reading a blank change timestamp reports
                    ' the column and table by name.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_datetime' in table 'Alias' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores the DateTime as given; this accessor applies no rounding or time-zone
                ' adjustment of its own.
                Me(Me.tableAlias.change_datetimeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to change_user_id; the getter converts a DBNull read into
        ''' StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_user_id() As String
            Get
                Try 
                    ' DBNull stops the runtime conversion here; any non-null string is returned
                    ' unchanged.
                    Return CType(Me(Me.tableAlias.change_user_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' The original InvalidCastException is passed as the inner exception, so its
                    ' stack and message survive the rewrap.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_user_id' in table 'Alias' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes change_user_id through the indexer, which raises the table's
                ' ColumnChanging and ColumnChanged events around the write.
                Me(Me.tableAlias.change_user_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Byte access to merge_status, range 0 to 255, with a guarded getter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property merge_status() As Byte
            Get
                Try 
                    ' CType from Object to Byte uses the runtime conversion. A stored Byte comes
                    ' back unchanged, for example 3 reads as 3, while DBNull throws.
                    Return CType(Me(Me.tableAlias.merge_statusColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    ' A merge_status cell never filled since row creation reaches this line and
                    ' surfaces as StrongTypingException.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'merge_status' in table 'Alias' is DBNull.", e)
                End Try
            End Get
            Set
                ' The parameter is already a Byte, so out-of-range numbers fail at the caller: an
                ' Integer 256 is a compile error under Option Strict On and an OverflowException
                ' otherwise.
                Me(Me.tableAlias.merge_statusColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns True when last_name holds DBNull, which is exactly the case in which the
        ''' last_name getter would throw.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Islast_nameNull() As Boolean
            ' DataRow.IsNull tests for DBNull, not for Nothing or an empty string, so a cell
            ' holding "" reports False.
            Return Me.IsNull(Me.tableAlias.last_nameColumn)
        End Function
        
        ''' <summary>
        ''' Clears last_name to DBNull. After it runs, Islast_nameNull returns True and reading
        ''' last_name throws StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setlast_nameNull()
            ' Convert.DBNull is the same singleton as DBNull.Value. If the column does not allow
            ' DBNull, this write throws NoNullAllowedException instead of clearing the cell.
            Me(Me.tableAlias.last_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for first_name; call it before the guarded getter whenever the name may be
        ''' blank.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isfirst_nameNull() As Boolean
            ' Reads the cell's null state without converting it, so this check cannot raise the
            ' cast error the getter would.
            Return Me.IsNull(Me.tableAlias.first_nameColumn)
        End Function
        
        ''' <summary>
        ''' Clears first_name so that the cell reads as DBNull through both the untyped and the
        ''' typed APIs.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setfirst_nameNull()
            ' Writing DBNull goes through the same indexer as a normal write, so change events
            ' fire and an Unchanged row becomes Modified.
            Me(Me.tableAlias.first_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for middle_names, answering without touching the typed getter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ismiddle_namesNull() As Boolean
            ' True only for DBNull; a blank middle name stored as "" reads False here.
            Return Me.IsNull(Me.tableAlias.middle_namesColumn)
        End Function
        
        ''' <summary>
        ''' Puts DBNull into middle_names, the representation Ismiddle_namesNull and the getter's
        ''' Catch recognise as empty.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setmiddle_namesNull()
            ' Fails with NoNullAllowedException if the middle_names column is configured to refuse
            ' DBNull.
            Me(Me.tableAlias.middle_namesColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class EventRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed reference to the owning EventDataTable. The constructor sets it once, and the
        ''' accessors below use it to reach their columns.
        ''' </summary>
        Private tableEvent As EventDataTable
        
        ''' <summary>
        ''' Creates an Event row from the builder the table supplies. Friend scope keeps
        ''' construction inside the assembly, where the table's row factory calls it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            ' Base construction attaches the row to its table, which the next line needs in order
            ' to read Me.Table.
            MyBase.New(rb)
            ' The cast to EventDataTable gives the accessors compile-time column properties such
            ' as baby_idColumn. A mismatched table type throws InvalidCastException here.
            Me.tableEvent = CType(Me.Table,EventDataTable)
        End Sub
        
        ''' <summary>
        ''' Guid access to the Event id. The getter has no Try, so a DBNull id fails with a plain
        ''' InvalidCastException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property id() As System.Guid
            Get
                ' Unboxing Object to Guid only succeeds when the cell really holds a Guid.
                Return CType(Me(Me.tableEvent.idColumn),System.Guid)
            End Get
            Set
                ' The column's constraints, such as a unique key if the table defines one, are
                ' checked when this write commits.
                Me(Me.tableEvent.idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Guid access to baby_id, unguarded like id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property baby_id() As System.Guid
            Get
                ' Reading a DBNull baby_id throws InvalidCastException directly, with no
                ' StrongTypingException wrapper.
                Return CType(Me(Me.tableEvent.baby_idColumn),System.Guid)
            End Get
            Set
                ' Writes baby_id through the indexer, firing the table's column change events.
                Me(Me.tableEvent.baby_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to facility_id, guarded; pair it with Isfacility_idNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property facility_id() As String
            Get
                Try 
                    ' The runtime conversion throws on DBNull; any other stored string passes
                    ' through unchanged.
                    Return CType(Me(Me.tableEvent.facility_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps the failure so the caller sees which Event column was empty.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'facility_id' in table 'Event' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writing facility_id is subject to the column's MaxLength and AllowDBNull
                ' settings at commit.
                Me(Me.tableEvent.facility_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to medical_person_id; the getter wraps a DBNull read in
        ''' StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property medical_person_id() As String
            Get
                Try 
                    ' Converts the stored object to String; DBNull is rejected here.
                    Return CType(Me(Me.tableEvent.medical_person_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' The inner exception keeps the original cast failure for diagnostics.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'medical_person_id' in table 'Event' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes medical_person_id. Setmedical_person_idNull is the helper that clears it
                ' to DBNull.
                Me(Me.tableEvent.medical_person_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to event_status_code, guarded against DBNull reads.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property event_status_code() As String
            Get
                Try 
                    ' Returns the stored code text unchanged when present.
                    Return CType(Me(Me.tableEvent.event_status_codeColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Raised when event_status_code is empty, naming the column and table in the
                    ' message.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'event_status_code' in table 'Event' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes the status code; the accessor does not validate the code's content, so
                ' any string the column accepts is stored.
                Me(Me.tableEvent.event_status_codeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to stage_code, guarded; test with Isstage_codeNull first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property stage_code() As String
            Get
                Try 
                    ' DBNull makes this conversion fail and sends control to the Catch below.
                    Return CType(Me(Me.tableEvent.stage_codeColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Wraps the failure as StrongTypingException, the type callers of this row
                    ' class handle for empty typed cells.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'stage_code' in table 'Event' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes stage_code through the indexer, raising the table's change events.
                Me(Me.tableEvent.stage_codeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to nursery_level_code, guarded like the other Event codes.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property nursery_level_code() As String
            Get
                Try 
                    ' The runtime conversion returns the stored text, or throws when the cell is
                    ' DBNull.
                    Return CType(Me(Me.tableEvent.nursery_level_codeColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Names nursery_level_code in the error so a caller reading several codes can
                    ' tell which one was blank.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'nursery_level_code' in table 'Event' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores the code as given; Setnursery_level_codeNull is the route to DBNull.
                Me(Me.tableEvent.nursery_level_codeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DateTime access to event_date, guarded; Isevent_dateNull tells whether a date is
        ''' present.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property event_date() As Date
            Get
                Try 
                    ' Unboxes the stored DateTime; an empty cell throws here.
                    Return CType(Me(Me.tableEvent.event_dateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    ' Turns a missing event_date into a StrongTypingException naming the column.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'event_date' in table 'Event' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores the DateTime as passed, including any time-of-day part.
                Me(Me.tableEvent.event_dateColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to event_type. This getter has no Try block, so it behaves differently
        ''' from its neighbours on empty cells.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property event_type() As String
            Get
                ' A DBNull event_type raises the runtime's InvalidCastException directly rather
                ' than a StrongTypingException naming the column.
                Return CType(Me(Me.tableEvent.event_typeColumn),String)
            End Get
            Set
                ' Writes event_type through the indexer, where the column's null and length rules
                ' apply.
                Me(Me.tableEvent.event_typeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DateTime access to change_datetime, guarded; Ischange_datetimeNull pairs with it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_datetime() As Date
            Get
                Try 
                    ' Unboxes the stored timestamp, and fails on DBNull.
                    Return CType(Me(Me.tableEvent.change_datetimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps the cast failure with the column and table named.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_datetime' in table 'Event' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes the timestamp; change events fire on the Event table.
                Me(Me.tableEvent.change_datetimeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to change_user_id, guarded against DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_user_id() As String
            Get
                Try 
                    ' DBNull cannot be converted to String here, so control goes to the Catch.
                    Return CType(Me(Me.tableEvent.change_user_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Gives callers a typed error, with the original exception kept as the inner
                    ' one.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_user_id' in table 'Event' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores the user id text; Setchange_user_idNull clears it.
                Me(Me.tableEvent.change_user_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Byte access to merge_status, range 0 to 255, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property merge_status() As Byte
            Get
                Try 
                    ' Converts the stored object to Byte; a stored 1 returns 1, and DBNull throws.
                    Return CType(Me(Me.tableEvent.merge_statusColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    ' Wraps an empty merge_status read so it names this column and table.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'merge_status' in table 'Event' is DBNull.", e)
                End Try
            End Get
            Set
                ' Byte values outside 0 to 255 cannot reach this setter: conversion at the call
                ' site fails first, for example 300 overflows.
                Me(Me.tableEvent.merge_statusColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' True when facility_id holds DBNull, the case in which the facility_id getter throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isfacility_idNull() As Boolean
            ' Tests the null state directly, so no string conversion is attempted.
            Return Me.IsNull(Me.tableEvent.facility_idColumn)
        End Function
        
        ''' <summary>
        ''' Clears facility_id to DBNull; afterwards Isfacility_idNull returns True.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setfacility_idNull()
            ' Throws NoNullAllowedException if the column refuses DBNull; otherwise commits like
            ' any other write.
            Me(Me.tableEvent.facility_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for medical_person_id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ismedical_person_idNull() As Boolean
            ' Reports DBNull only; an empty string in the cell returns False.
            Return Me.IsNull(Me.tableEvent.medical_person_idColumn)
        End Function
        
        ''' <summary>
        ''' Clears medical_person_id so the guarded getter will throw until a value is written
        ''' again.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setmedical_person_idNull()
            ' Convert.DBNull and DBNull.Value are the same object, so this stores the standard
            ' null marker.
            Me(Me.tableEvent.medical_person_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for event_status_code.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isevent_status_codeNull() As Boolean
            ' Lets callers branch on a missing status without catching StrongTypingException.
            Return Me.IsNull(Me.tableEvent.event_status_codeColumn)
        End Function
        
        ''' <summary>
        ''' Marks event_status_code as empty.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setevent_status_codeNull()
            ' The write raises the same change events as setting a real code.
            Me(Me.tableEvent.event_status_codeColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for stage_code.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isstage_codeNull() As Boolean
            ' Returns True exactly when reading stage_code would fail.
            Return Me.IsNull(Me.tableEvent.stage_codeColumn)
        End Function
        
        ''' <summary>
        ''' Clears stage_code to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setstage_codeNull()
            ' Rejected with NoNullAllowedException when the column's AllowDBNull is False.
            Me(Me.tableEvent.stage_codeColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for nursery_level_code.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isnursery_level_codeNull() As Boolean
            ' Checks storage for DBNull without converting the value.
            Return Me.IsNull(Me.tableEvent.nursery_level_codeColumn)
        End Function
        
        ''' <summary>
        ''' Clears nursery_level_code.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setnursery_level_codeNull()
            ' After this, Isnursery_level_codeNull returns True and the getter throws
            ' StrongTypingException.
            Me(Me.tableEvent.nursery_level_codeColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for event_date, to be used before reading the guarded date getter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isevent_dateNull() As Boolean
            ' A DateTime.MinValue stored in the cell is a real value and reports False here; only
            ' DBNull reports True.
            Return Me.IsNull(Me.tableEvent.event_dateColumn)
        End Function
        
        ''' <summary>
        ''' Removes the event date by storing DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setevent_dateNull()
            ' The change commits immediately unless the row is inside BeginEdit.
            Me(Me.tableEvent.event_dateColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for change_datetime.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ischange_datetimeNull() As Boolean
            ' True when no change timestamp is stored.
            Return Me.IsNull(Me.tableEvent.change_datetimeColumn)
        End Function
        
        ''' <summary>
        ''' Clears change_datetime.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setchange_datetimeNull()
            ' Stores DBNull through the indexer, so an Unchanged row becomes Modified.
            Me(Me.tableEvent.change_datetimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for change_user_id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ischange_user_idNull() As Boolean
            ' Checks for DBNull only; an empty string reports False.
            Return Me.IsNull(Me.tableEvent.change_user_idColumn)
        End Function
        
        ''' <summary>
        ''' Clears change_user_id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setchange_user_idNull()
            ' Fails with NoNullAllowedException if the column disallows nulls.
            Me(Me.tableEvent.change_user_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for merge_status; a stored 0 is a value, so it reports False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ismerge_statusNull() As Boolean
            ' Returns True for DBNull, the state in which the Byte getter throws.
            Return Me.IsNull(Me.tableEvent.merge_statusColumn)
        End Function
        
        ''' <summary>
        ''' Clears merge_status to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setmerge_statusNull()
            ' After this write, Ismerge_statusNull returns True until a Byte is written back.
            Me(Me.tableEvent.merge_statusColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class FacilityRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed reference to the FacilityDataTable, set in the constructor and used by the
        ''' accessors below to reach their columns.
        ''' </summary>
        Private tableFacility As FacilityDataTable
        
        ''' <summary>
        ''' Creates a Facility row from the builder passed in by the table's row factory; Friend
        ''' keeps construction inside the assembly.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            ' Attaches the row to its table first, so that Me.Table is valid on the next line.
            MyBase.New(rb)
            ' Caches the typed table; a table of another type fails this cast with
            ' InvalidCastException.
            Me.tableFacility = CType(Me.Table,FacilityDataTable)
        End Sub
        
        ''' <summary>
        ''' Guid access to the Facility id, unguarded: a DBNull id throws InvalidCastException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property id() As System.Guid
            Get
                ' Unboxes the cell to Guid.
                Return CType(Me(Me.tableFacility.idColumn),System.Guid)
            End Get
            Set
                ' Writes the id, subject to any key constraint the table defines.
                Me(Me.tableFacility.idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to is_person. The getter has no Try, so an empty cell gives a raw cast
        ''' error.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property is_person() As String
            Get
                ' On DBNull the runtime conversion throws InvalidCastException straight to the
                ' caller.
                Return CType(Me(Me.tableFacility.is_personColumn),String)
            End Get
            Set
                ' Stores the text as given; the accessor does not check which values are allowed.
                Me(Me.tableFacility.is_personColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to system_use_type, guarded; pair it with Issystem_use_typeNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property system_use_type() As String
            Get
                Try 
                    ' Returns the stored text, or throws on DBNull into the Catch below.
                    Return CType(Me(Me.tableFacility.system_use_typeColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Wraps the failure with the column and table named.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'system_use_type' in table 'Facility' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes system_use_type, subject to the column's MaxLength.
                Me(Me.tableFacility.system_use_typeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to party_name, guarded against DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property party_name() As String
            Get
                Try 
                    ' The runtime conversion rejects DBNull here.
                    Return CType(Me(Me.tableFacility.party_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Turns a blank party_name into a StrongTypingException.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'party_name' in table 'Facility' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores party_name; Setparty_nameNull clears it.
                Me(Me.tableFacility.party_nameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Guid access to aggregate_site_id. Unlike id, this getter is guarded, so an empty cell
        ''' gives StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property aggregate_site_id() As System.Guid
            Get
                Try 
                    ' Unboxes to Guid; DBNull throws and is caught below.
                    Return CType(Me(Me.tableFacility.aggregate_site_idColumn),System.Guid)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps so that a missing aggregate_site_id is reported by name.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'aggregate_site_id' in table 'Facility' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes the Guid through the indexer.
                Me(Me.tableFacility.aggregate_site_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to alt_id, guarded; test with Isalt_idNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property alt_id() As String
            Get
                Try 
                    ' Returns the alternate id text, or throws on DBNull.
                    Return CType(Me(Me.tableFacility.alt_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps the cast failure for alt_id.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'alt_id' in table 'Facility' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores alt_id as given.
                Me(Me.tableFacility.alt_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Short access to visibility, range -32768 to 32767, with no DBNull guard.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property visibility() As Short
            Get
                ' CType to Short runs the runtime conversion; DBNull fails here with a plain
                ' InvalidCastException.
                Return CType(Me(Me.tableFacility.visibilityColumn),Short)
            End Get
            Set
                ' A caller passing an Integer 40000 fails at its own conversion to Short, with an
                ' OverflowException or, under Option Strict On, a compile error, before this
                ' setter runs.
                Me(Me.tableFacility.visibilityColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Guid access to preferred_locator, guarded like aggregate_site_id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property preferred_locator() As System.Guid
            Get
                Try 
                    ' Unboxes the stored Guid; an empty cell throws into the Catch.
                    Return CType(Me(Me.tableFacility.preferred_locatorColumn),System.Guid)
                Catch e As Global.System.InvalidCastException
                    ' Names preferred_locator in the resulting StrongTypingException.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'preferred_locator' in table 'Facility' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes the Guid; Setpreferred_locatorNull is the clearing helper.
                Me(Me.tableFacility.preferred_locatorColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to deleted, with no DBNull guard.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property deleted() As String
            Get
                ' An empty deleted cell surfaces as InvalidCastException from the runtime
                ' conversion.
                Return CType(Me(Me.tableFacility.deletedColumn),String)
            End Get
            Set
                ' Writes the flag text; the accessor does not restrict its values.
                Me(Me.tableFacility.deletedColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DateTime access to change_datetime, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_datetime() As Date
            Get
                Try 
                    ' Unboxes the stored DateTime, and fails on DBNull.
                    Return CType(Me(Me.tableFacility.change_datetimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps the failure with the Facility table named.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_datetime' in table 'Facility' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores the timestamp as passed.
                Me(Me.tableFacility.change_datetimeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to change_user_id, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_user_id() As String
            Get
                Try 
                    ' The runtime conversion throws on DBNull here.
                    Return CType(Me(Me.tableFacility.change_user_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Turns the cast failure into a StrongTypingException for change_user_id.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_user_id' in table 'Facility' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes the user id through the indexer.
                Me(Me.tableFacility.change_user_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Byte access to merge_status, guarded; range 0 to 255.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property merge_status() As Byte
            Get
                Try 
                    ' A stored 2 converts back to 2; DBNull throws.
                    Return CType(Me(Me.tableFacility.merge_statusColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps an empty merge_status read.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'merge_status' in table 'Facility' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores the Byte; change events fire on the Facility table.
                Me(Me.tableFacility.merge_statusColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to facility_type, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property facility_type() As String
            Get
                Try 
                    ' Returns the stored type text or throws on DBNull.
                    Return CType(Me(Me.tableFacility.facility_typeColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Names facility_type in the error message.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'facility_type' in table 'Facility' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes facility_type, subject to the column's length limit.
                Me(Me.tableFacility.facility_typeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to facility_code, guarded; test with Isfacility_codeNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property facility_code() As String
            Get
                Try 
                    ' The conversion succeeds for stored text and fails for DBNull.
                    Return CType(Me(Me.tableFacility.facility_codeColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps the failure for facility_code.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'facility_code' in table 'Facility' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores the code as given.
                Me(Me.tableFacility.facility_codeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' True when system_use_type holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issystem_use_typeNull() As Boolean
            ' Checks the null state without converting, so it never raises the getter's cast
            ' error.
            Return Me.IsNull(Me.tableFacility.system_use_typeColumn)
        End Function
        
        ''' <summary>
        ''' Clears system_use_type to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsystem_use_typeNull()
            ' Throws NoNullAllowedException if the column disallows nulls.
            Me(Me.tableFacility.system_use_typeColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for party_name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isparty_nameNull() As Boolean
            ' Reports DBNull only; "" returns False.
            Return Me.IsNull(Me.tableFacility.party_nameColumn)
        End Function
        
        ''' <summary>
        ''' Clears party_name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setparty_nameNull()
            ' Commits immediately unless the row is inside BeginEdit.
            Me(Me.tableFacility.party_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for aggregate_site_id; Guid.Empty counts as a value and reports False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isaggregate_site_idNull() As Boolean
            ' True exactly when the guarded Guid getter would throw.
            Return Me.IsNull(Me.tableFacility.aggregate_site_idColumn)
        End Function
        
        ''' <summary>
        ''' Clears aggregate_site_id to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setaggregate_site_idNull()
            ' Stores the standard DBNull marker through the indexer.
            Me(Me.tableFacility.aggregate_site_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for alt_id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isalt_idNull() As Boolean
            ' Lets callers skip the alt_id read when it is empty.
            Return Me.IsNull(Me.tableFacility.alt_idColumn)
        End Function
        
        ''' <summary>
        ''' Clears alt_id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setalt_idNull()
            ' Fires the same change events as a normal write.
            Me(Me.tableFacility.alt_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for preferred_locator.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ispreferred_locatorNull() As Boolean
            ' Returns True when no locator Guid is stored.
            Return Me.IsNull(Me.tableFacility.preferred_locatorColumn)
        End Function
        
        ''' <summary>
        ''' Clears preferred_locator.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setpreferred_locatorNull()
            ' After this, reading preferred_locator throws StrongTypingException until a Guid is
            ' written.
            Me(Me.tableFacility.preferred_locatorColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for change_datetime.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ischange_datetimeNull() As Boolean
            ' Checks for DBNull; a stored DateTime.MinValue reports False.
            Return Me.IsNull(Me.tableFacility.change_datetimeColumn)
        End Function
        
        ''' <summary>
        ''' Clears change_datetime.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setchange_datetimeNull()
            ' Rejected with NoNullAllowedException when the column disallows nulls.
            Me(Me.tableFacility.change_datetimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for change_user_id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ischange_user_idNull() As Boolean
            ' True for DBNull only.
            Return Me.IsNull(Me.tableFacility.change_user_idColumn)
        End Function
        
        ''' <summary>
        ''' Clears change_user_id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setchange_user_idNull()
            ' Moves an Unchanged row to Modified, like any committed write.
            Me(Me.tableFacility.change_user_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for merge_status; a stored 0 reports False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ismerge_statusNull() As Boolean
            ' Returns True when the Byte getter would throw.
            Return Me.IsNull(Me.tableFacility.merge_statusColumn)
        End Function
        
        ''' <summary>
        ''' Clears merge_status.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setmerge_statusNull()
            ' Stores DBNull through the indexer.
            Me(Me.tableFacility.merge_statusColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for facility_type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isfacility_typeNull() As Boolean
            ' Reports DBNull only.
            Return Me.IsNull(Me.tableFacility.facility_typeColumn)
        End Function
        
        ''' <summary>
        ''' Clears facility_type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setfacility_typeNull()
            ' Commits through the indexer, raising change events.
            Me(Me.tableFacility.facility_typeColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for facility_code.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isfacility_codeNull() As Boolean
            ' True exactly when reading facility_code would raise StrongTypingException.
            Return Me.IsNull(Me.tableFacility.facility_codeColumn)
        End Function
        
        ''' <summary>
        ''' Clears facility_code to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setfacility_codeNull()
            ' Throws NoNullAllowedException if the column refuses nulls.
            Me(Me.tableFacility.facility_codeColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class Hearing_DispositionRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed reference to the Hearing_DispositionDataTable, set once in the constructor and
        ''' read by the accessors below.
        ''' </summary>
        Private tableHearing_Disposition As Hearing_DispositionDataTable
        
        ''' <summary>
        ''' Creates a Hearing_Disposition row from the table-supplied builder; Friend keeps
        ''' construction inside the assembly.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            ' Binds the row to its table before Me.Table is read on the next line.
            MyBase.New(rb)
            ' Caches the typed table; a table of another type makes this cast throw
            ' InvalidCastException.
            Me.tableHearing_Disposition = CType(Me.Table,Hearing_DispositionDataTable)
        End Sub
        
        ''' <summary>
        ''' Guid access to id, unguarded: an empty id gives a plain InvalidCastException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property id() As System.Guid
            Get
                ' Unboxes the stored Guid.
                Return CType(Me(Me.tableHearing_Disposition.idColumn),System.Guid)
            End Get
            Set
                ' Writes the id through the indexer.
                Me(Me.tableHearing_Disposition.idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Guid access to baby_id, unguarded like id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property baby_id() As System.Guid
            Get
                ' A DBNull baby_id throws InvalidCastException directly.
                Return CType(Me(Me.tableHearing_Disposition.baby_idColumn),System.Guid)
            End Get
            Set
                ' Stores baby_id; change events fire on the table.
                Me(Me.tableHearing_Disposition.baby_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to confirmed, with no Try block around the read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property confirmed() As String
            Get
                ' An empty confirmed cell raises the runtime's InvalidCastException rather than a
                ' StrongTypingException naming the column.
                Return CType(Me(Me.tableHearing_Disposition.confirmedColumn),String)
            End Get
            Set
                ' Writes the confirmed text as given.
                Me(Me.tableHearing_Disposition.confirmedColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to ear, guarded; pair it with IsearNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ear() As String
            Get
                Try 
                    ' The conversion returns the stored text or throws on DBNull.
                    Return CType(Me(Me.tableHearing_Disposition.earColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps the failure, naming ear and Hearing_Disposition.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ear' in table 'Hearing_Disposition' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores ear; SetearNull clears it.
                Me(Me.tableHearing_Disposition.earColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to confirmed_by_person_id, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property confirmed_by_person_id() As String
            Get
                Try 
                    ' DBNull stops the conversion and triggers the Catch.
                    Return CType(Me(Me.tableHearing_Disposition.confirmed_by_person_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Names confirmed_by_person_id in the error.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'confirmed_by_person_id' in table 'Hearing_Disposition' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes the person id text.
                Me(Me.tableHearing_Disposition.confirmed_by_person_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to disposition_type, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property disposition_type() As String
            Get
                Try 
                    ' Returns the stored text, or fails on DBNull.
                    Return CType(Me(Me.tableHearing_Disposition.disposition_typeColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps the cast failure for disposition_type.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'disposition_type' in table 'Hearing_Disposition' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores disposition_type, subject to the column's length limit.
                Me(Me.tableHearing_Disposition.disposition_typeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to degree_of_loss, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property degree_of_loss() As String
            Get
                Try 
                    ' Conversion of the stored object to String; DBNull fails.
                    Return CType(Me(Me.tableHearing_Disposition.degree_of_lossColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Names degree_of_loss in the StrongTypingException.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'degree_of_loss' in table 'Hearing_Disposition' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes degree_of_loss as given.
                Me(Me.tableHearing_Disposition.degree_of_lossColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to configuration_of_loss, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property configuration_of_loss() As String
            Get
                Try 
                    ' Returns the text or throws on an empty cell.
                    Return CType(Me(Me.tableHearing_Disposition.configuration_of_lossColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps the failure for configuration_of_loss.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'configuration_of_loss' in table 'Hearing_Disposition' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores configuration_of_loss; Setconfiguration_of_lossNull clears it.
                Me(Me.tableHearing_Disposition.configuration_of_lossColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DateTime access to date_confirmed, guarded; check Isdate_confirmedNull first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property date_confirmed() As Date
            Get
                Try 
                    ' Unboxes the stored DateTime; DBNull throws.
                    Return CType(Me(Me.tableHearing_Disposition.date_confirmedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    ' Reports a missing date_confirmed by name.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'date_confirmed' in table 'Hearing_Disposition' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores the date as passed, time part included.
                Me(Me.tableHearing_Disposition.date_confirmedColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer access to db_level, guarded; the 32-bit range is -2147483648 to 2147483647.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property db_level() As Integer
            Get
                Try 
                    ' CType to Integer converts the stored object; a stored 35 reads as 35, and
                    ' DBNull throws.
                    Return CType(Me(Me.tableHearing_Disposition.db_levelColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps an empty db_level read.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'db_level' in table 'Hearing_Disposition' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes db_level; the table converts it to the column's DataType if that differs
                ' from Integer.
                Me(Me.tableHearing_Disposition.db_levelColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to db_level_qualifier, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property db_level_qualifier() As String
            Get
                Try 
                    ' Returns the qualifier text or throws on DBNull.
                    Return CType(Me(Me.tableHearing_Disposition.db_level_qualifierColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Names db_level_qualifier in the error.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'db_level_qualifier' in table 'Hearing_Disposition' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores the qualifier; it is a separate column, so writing it does not change
                ' db_level.
                Me(Me.tableHearing_Disposition.db_level_qualifierColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DateTime access to change_datetime, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_datetime() As Date
            Get
                Try 
                    ' Unboxes the stored timestamp.
                    Return CType(Me(Me.tableHearing_Disposition.change_datetimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps an empty change_datetime read.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_datetime' in table 'Hearing_Disposition' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes the timestamp through the indexer.
                Me(Me.tableHearing_Disposition.change_datetimeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to change_user_id, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_user_id() As String
            Get
                Try 
                    ' Fails on DBNull, sending control to the Catch.
                    Return CType(Me(Me.tableHearing_Disposition.change_user_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Names change_user_id and the table in the error.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_user_id' in table 'Hearing_Disposition' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores the user id text.
                Me(Me.tableHearing_Disposition.change_user_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Byte access to merge_status, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property merge_status() As Byte
            Get
                Try 
                    ' A stored Byte returns unchanged; DBNull throws.
                    Return CType(Me(Me.tableHearing_Disposition.merge_statusColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps the failure for merge_status.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'merge_status' in table 'Hearing_Disposition' is DBNull.", e)
                End Try
            End Get
            Set
                ' Values are limited to 0 to 255 by the Byte parameter.
                Me(Me.tableHearing_Disposition.merge_statusColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DateTime access to date_evaluated, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property date_evaluated() As Date
            Get
                Try 
                    ' Unboxes the stored DateTime.
                    Return CType(Me(Me.tableHearing_Disposition.date_evaluatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    ' Names date_evaluated in the error.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'date_evaluated' in table 'Hearing_Disposition' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores date_evaluated; it is a separate column from date_confirmed, and this
                ' write leaves that column alone.
                Me(Me.tableHearing_Disposition.date_evaluatedColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer access to ht35_pkey, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ht35_pkey() As Integer
            Get
                Try 
                    ' Converts the stored object to Integer; DBNull throws.
                    Return CType(Me(Me.tableHearing_Disposition.ht35_pkeyColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps an empty ht35_pkey read.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ht35_pkey' in table 'Hearing_Disposition' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes ht35_pkey through the indexer, where any key constraint the table defines
                ' is checked at commit.
                Me(Me.tableHearing_Disposition.ht35_pkeyColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' True when ear holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsearNull() As Boolean
            ' Checks the null state without a string conversion.
            Return Me.IsNull(Me.tableHearing_Disposition.earColumn)
        End Function
        
        ''' <summary>
        ''' Clears ear to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetearNull()
            ' Throws NoNullAllowedException if the column disallows nulls.
            Me(Me.tableHearing_Disposition.earColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for confirmed_by_person_id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isconfirmed_by_person_idNull() As Boolean
            ' Reports DBNull only; "" returns False.
            Return Me.IsNull(Me.tableHearing_Disposition.confirmed_by_person_idColumn)
        End Function
        
        ''' <summary>
        ''' Clears confirmed_by_person_id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setconfirmed_by_person_idNull()
            ' Commits like any write, raising change events.
            Me(Me.tableHearing_Disposition.confirmed_by_person_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for disposition_type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isdisposition_typeNull() As Boolean
            ' True exactly when the disposition_type getter would throw.
            Return Me.IsNull(Me.tableHearing_Disposition.disposition_typeColumn)
        End Function
        
        ''' <summary>
        ''' Clears disposition_type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setdisposition_typeNull()
            ' Stores the DBNull marker.
            Me(Me.tableHearing_Disposition.disposition_typeColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for degree_of_loss.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isdegree_of_lossNull() As Boolean
            ' Lets callers skip an empty degree_of_loss without catching exceptions.
            Return Me.IsNull(Me.tableHearing_Disposition.degree_of_lossColumn)
        End Function
        
        ''' <summary>
        ''' Clears degree_of_loss.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setdegree_of_lossNull()
            ' Moves an Unchanged row to Modified.
            Me(Me.tableHearing_Disposition.degree_of_lossColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for configuration_of_loss.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isconfiguration_of_lossNull() As Boolean
            ' Reports DBNull only.
            Return Me.IsNull(Me.tableHearing_Disposition.configuration_of_lossColumn)
        End Function
        
        ''' <summary>
        ''' Clears configuration_of_loss.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setconfiguration_of_lossNull()
            ' Rejected if the column refuses DBNull.
            Me(Me.tableHearing_Disposition.configuration_of_lossColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for date_confirmed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isdate_confirmedNull() As Boolean
            ' A stored DateTime.MinValue is a value and reports False.
            Return Me.IsNull(Me.tableHearing_Disposition.date_confirmedColumn)
        End Function
        
        ''' <summary>
        ''' Clears date_confirmed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setdate_confirmedNull()
            ' After this, reading date_confirmed throws StrongTypingException.
            Me(Me.tableHearing_Disposition.date_confirmedColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for db_level; a stored 0 reports False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isdb_levelNull() As Boolean
            ' Returns True when the Integer getter would throw.
            Return Me.IsNull(Me.tableHearing_Disposition.db_levelColumn)
        End Function
        
        ''' <summary>
        ''' Clears db_level to DBNull; db_level_qualifier keeps its value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setdb_levelNull()
            ' Commits through the indexer.
            Me(Me.tableHearing_Disposition.db_levelColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for db_level_qualifier.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isdb_level_qualifierNull() As Boolean
            ' Reports DBNull only.
            Return Me.IsNull(Me.tableHearing_Disposition.db_level_qualifierColumn)
        End Function
        
        ''' <summary>
        ''' Clears db_level_qualifier.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setdb_level_qualifierNull()
            ' Stores DBNull; db_level stays as it was.
            Me(Me.tableHearing_Disposition.db_level_qualifierColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for change_datetime.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ischange_datetimeNull() As Boolean
            ' True when no change timestamp is stored.
            Return Me.IsNull(Me.tableHearing_Disposition.change_datetimeColumn)
        End Function
        
        ''' <summary>
        ''' Clears change_datetime.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setchange_datetimeNull()
            ' Throws NoNullAllowedException if the column disallows nulls.
            Me(Me.tableHearing_Disposition.change_datetimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for change_user_id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ischange_user_idNull() As Boolean
            ' Reports DBNull only.
            Return Me.IsNull(Me.tableHearing_Disposition.change_user_idColumn)
        End Function
        
        ''' <summary>
        ''' Clears change_user_id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setchange_user_idNull()
            ' Commits like any other write.
            Me(Me.tableHearing_Disposition.change_user_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for merge_status.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ismerge_statusNull() As Boolean
            ' A stored 0 reports False; only DBNull reports True.
            Return Me.IsNull(Me.tableHearing_Disposition.merge_statusColumn)
        End Function
        
        ''' <summary>
        ''' Clears merge_status.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setmerge_statusNull()
            ' Stores DBNull through the indexer.
            Me(Me.tableHearing_Disposition.merge_statusColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for date_evaluated.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isdate_evaluatedNull() As Boolean
            ' True exactly when the date_evaluated getter would throw.
            Return Me.IsNull(Me.tableHearing_Disposition.date_evaluatedColumn)
        End Function
        
        ''' <summary>
        ''' Clears date_evaluated.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setdate_evaluatedNull()
            ' Leaves date_confirmed untouched; only this column changes.
            Me(Me.tableHearing_Disposition.date_evaluatedColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for ht35_pkey.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isht35_pkeyNull() As Boolean
            ' Returns True for DBNull; a stored 0 is a value.
            Return Me.IsNull(Me.tableHearing_Disposition.ht35_pkeyColumn)
        End Function
        
        ''' <summary>
        ''' Clears ht35_pkey.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setht35_pkeyNull()
            ' Rejected with NoNullAllowedException if the column refuses nulls.
            Me(Me.tableHearing_Disposition.ht35_pkeyColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class Person_Assigned_Medical_IDRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed reference to the Person_Assigned_Medical_IDDataTable, set in the constructor and
        ''' used by the accessors below.
        ''' </summary>
        Private tablePerson_Assigned_Medical_ID As Person_Assigned_Medical_IDDataTable
        
        ''' <summary>
        ''' Creates a row for this table from the builder its row factory supplies; Friend scope
        ''' keeps construction internal.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            ' Attaches the row to its table before the cast on the next line reads Me.Table.
            MyBase.New(rb)
            ' Caches the typed table; a mismatched table type throws InvalidCastException.
            Me.tablePerson_Assigned_Medical_ID = CType(Me.Table,Person_Assigned_Medical_IDDataTable)
        End Sub
        
        ''' <summary>
        ''' String access to IDNumber, guarded; pair it with IsIDNumberNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IDNumber() As String
            Get
                Try 
                    ' Returns the stored text or throws on DBNull.
                    Return CType(Me(Me.tablePerson_Assigned_Medical_ID.IDNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Names IDNumber and the table in the StrongTypingException.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IDNumber' in table 'Person_Assigned_Medical_ID' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores IDNumber, subject to the column's length limit.
                Me(Me.tablePerson_Assigned_Medical_ID.IDNumberColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Guid access to person_id, unguarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property person_id() As System.Guid
            Get
                ' A DBNull person_id raises InvalidCastException directly.
                Return CType(Me(Me.tablePerson_Assigned_Medical_ID.person_idColumn),System.Guid)
            End Get
            Set
                ' Writes person_id through the indexer.
                Me(Me.tablePerson_Assigned_Medical_ID.person_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Guid access to birth_id, unguarded like person_id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property birth_id() As System.Guid
            Get
                ' Unboxes to Guid; an empty cell throws.
                Return CType(Me(Me.tablePerson_Assigned_Medical_ID.birth_idColumn),System.Guid)
            End Get
            Set
                ' Stores birth_id.
                Me(Me.tablePerson_Assigned_Medical_ID.birth_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to facility_id. This getter has no Try, so an empty cell gives a plain
        ''' cast error.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property facility_id() As String
            Get
                ' On DBNull the runtime conversion throws InvalidCastException to the caller,
                ' without a column name in the message.
                Return CType(Me(Me.tablePerson_Assigned_Medical_ID.facility_idColumn),String)
            End Get
            Set
                ' Writes facility_id as given.
                Me(Me.tablePerson_Assigned_Medical_ID.facility_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DateTime access to date_assigned, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property date_assigned() As Date
            Get
                Try 
                    ' Unboxes the stored DateTime.
                    Return CType(Me(Me.tablePerson_Assigned_Medical_ID.date_assignedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps an empty date_assigned read.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'date_assigned' in table 'Person_Assigned_Medical_ID' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores the date, time part included.
                Me(Me.tablePerson_Assigned_Medical_ID.date_assignedColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Byte access to merge_status, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property merge_status() As Byte
            Get
                Try 
                    ' A stored Byte comes back unchanged; DBNull throws.
                    Return CType(Me(Me.tablePerson_Assigned_Medical_ID.merge_statusColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    ' Names merge_status in the error.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'merge_status' in table 'Person_Assigned_Medical_ID' is DBNull.", e)
                End Try
            End Get
            Set
                ' Range 0 to 255 is enforced by the Byte parameter at the caller.
                Me(Me.tablePerson_Assigned_Medical_ID.merge_statusColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DateTime access to change_datetime, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_datetime() As Date
            Get
                Try 
                    ' Fails on DBNull, sending control to the Catch.
                    Return CType(Me(Me.tablePerson_Assigned_Medical_ID.change_datetimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps the failure with the table named.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_datetime' in table 'Person_Assigned_Medical_ID' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores the timestamp.
                Me(Me.tablePerson_Assigned_Medical_ID.change_datetimeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to change_user_id, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_user_id() As String
            Get
                Try 
                    ' Converts the stored object to String.
                    Return CType(Me(Me.tablePerson_Assigned_Medical_ID.change_user_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Names change_user_id in the StrongTypingException.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_user_id' in table 'Person_Assigned_Medical_ID' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes change_user_id.
                Me(Me.tablePerson_Assigned_Medical_ID.change_user_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to baby_name, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property baby_name() As String
            Get
                Try 
                    ' Returns the stored name or throws on DBNull.
                    Return CType(Me(Me.tablePerson_Assigned_Medical_ID.baby_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps an empty baby_name read.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'baby_name' in table 'Person_Assigned_Medical_ID' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores baby_name; Setbaby_nameNull clears it.
                Me(Me.tablePerson_Assigned_Medical_ID.baby_nameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' baby_dob is typed as String here, not Date, so the getter returns the stored text
        ''' without parsing it into a date.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property baby_dob() As String
            Get
                Try 
                    ' Returns the text as stored, with no date parsing or culture handling in this
                    ' accessor.
                    Return CType(Me(Me.tablePerson_Assigned_Medical_ID.baby_dobColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps an empty baby_dob read.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'baby_dob' in table 'Person_Assigned_Medical_ID' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores the string as given; this accessor does not check that it is a valid
                ' date.
                Me(Me.tablePerson_Assigned_Medical_ID.baby_dobColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to person_name, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property person_name() As String
            Get
                Try 
                    ' Fails on DBNull, otherwise returns the name text.
                    Return CType(Me(Me.tablePerson_Assigned_Medical_ID.person_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Names person_name in the error.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'person_name' in table 'Person_Assigned_Medical_ID' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores person_name.
                Me(Me.tablePerson_Assigned_Medical_ID.person_nameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' True when IDNumber holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsIDNumberNull() As Boolean
            ' Checks the null state without converting the value.
            Return Me.IsNull(Me.tablePerson_Assigned_Medical_ID.IDNumberColumn)
        End Function
        
        ''' <summary>
        ''' Clears IDNumber to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetIDNumberNull()
            ' Throws NoNullAllowedException if the column refuses nulls.
            Me(Me.tablePerson_Assigned_Medical_ID.IDNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for date_assigned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isdate_assignedNull() As Boolean
            ' A stored DateTime.MinValue reports False.
            Return Me.IsNull(Me.tablePerson_Assigned_Medical_ID.date_assignedColumn)
        End Function
        
        ''' <summary>
        ''' Clears date_assigned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setdate_assignedNull()
            ' Commits through the indexer.
            Me(Me.tablePerson_Assigned_Medical_ID.date_assignedColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for merge_status.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ismerge_statusNull() As Boolean
            ' Returns True when the Byte getter would throw.
            Return Me.IsNull(Me.tablePerson_Assigned_Medical_ID.merge_statusColumn)
        End Function
        
        ''' <summary>
        ''' Clears merge_status.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setmerge_statusNull()
            ' Stores DBNull.
            Me(Me.tablePerson_Assigned_Medical_ID.merge_statusColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for change_datetime.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ischange_datetimeNull() As Boolean
            ' Reports DBNull only.
            Return Me.IsNull(Me.tablePerson_Assigned_Medical_ID.change_datetimeColumn)
        End Function
        
        ''' <summary>
        ''' Clears change_datetime.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setchange_datetimeNull()
            ' Moves an Unchanged row to Modified.
            Me(Me.tablePerson_Assigned_Medical_ID.change_datetimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for change_user_id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ischange_user_idNull() As Boolean
            ' True for DBNull; "" reports False.
            Return Me.IsNull(Me.tablePerson_Assigned_Medical_ID.change_user_idColumn)
        End Function
        
        ''' <summary>
        ''' Clears change_user_id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setchange_user_idNull()
            ' Rejected if the column disallows nulls.
            Me(Me.tablePerson_Assigned_Medical_ID.change_user_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for baby_name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isbaby_nameNull() As Boolean
            ' Lets callers skip an empty name without catching exceptions.
            Return Me.IsNull(Me.tablePerson_Assigned_Medical_ID.baby_nameColumn)
        End Function
        
        ''' <summary>
        ''' Clears baby_name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setbaby_nameNull()
            ' Stores the DBNull marker.
            Me(Me.tablePerson_Assigned_Medical_ID.baby_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for baby_dob.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isbaby_dobNull() As Boolean
            ' Reports DBNull only; an empty date string reports False.
            Return Me.IsNull(Me.tablePerson_Assigned_Medical_ID.baby_dobColumn)
        End Function
        
        ''' <summary>
        ''' Clears baby_dob.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setbaby_dobNull()
            ' Commits like any write.
            Me(Me.tablePerson_Assigned_Medical_ID.baby_dobColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for person_name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isperson_nameNull() As Boolean
            ' True exactly when reading person_name would throw.
            Return Me.IsNull(Me.tablePerson_Assigned_Medical_ID.person_nameColumn)
        End Function
        
        ''' <summary>
        ''' Clears person_name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setperson_nameNull()
            ' Throws NoNullAllowedException if the column refuses nulls.
            Me(Me.tablePerson_Assigned_Medical_ID.person_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class Person_Has_EthnicityRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed reference to the Person_Has_EthnicityDataTable, set once in the constructor.
        ''' </summary>
        Private tablePerson_Has_Ethnicity As Person_Has_EthnicityDataTable
        
        ''' <summary>
        ''' Creates a Person_Has_Ethnicity row from the table-supplied builder; Friend keeps
        ''' construction internal.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            ' Binds the row to its table before the cast below.
            MyBase.New(rb)
            ' Caches the typed table; a table of another type makes the cast throw.
            Me.tablePerson_Has_Ethnicity = CType(Me.Table,Person_Has_EthnicityDataTable)
        End Sub
        
        ''' <summary>
        ''' Guid access to person_id, unguarded: a DBNull cell throws InvalidCastException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property person_id() As System.Guid
            Get
                ' Unboxes the stored Guid.
                Return CType(Me(Me.tablePerson_Has_Ethnicity.person_idColumn),System.Guid)
            End Get
            Set
                ' Writes person_id through the indexer.
                Me(Me.tablePerson_Has_Ethnicity.person_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to ethnicity_code with no Try block around the read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ethnicity_code() As String
            Get
                ' A DBNull code gives the runtime's InvalidCastException rather than a
                ' StrongTypingException naming the column.
                Return CType(Me(Me.tablePerson_Has_Ethnicity.ethnicity_codeColumn),String)
            End Get
            Set
                ' Stores the code as given; the accessor does not check its content.
                Me(Me.tablePerson_Has_Ethnicity.ethnicity_codeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DateTime access to change_datetime, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_datetime() As Date
            Get
                Try 
                    ' Unboxes the stored timestamp; DBNull throws.
                    Return CType(Me(Me.tablePerson_Has_Ethnicity.change_datetimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    ' Names change_datetime and Person_Has_Ethnicity in the error.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_datetime' in table 'Person_Has_Ethnicity' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores the timestamp.
                Me(Me.tablePerson_Has_Ethnicity.change_datetimeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to change_user_id, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_user_id() As String
            Get
                Try 
                    ' Fails on DBNull.
                    Return CType(Me(Me.tablePerson_Has_Ethnicity.change_user_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps the cast failure.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_user_id' in table 'Person_Has_Ethnicity' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes change_user_id.
                Me(Me.tablePerson_Has_Ethnicity.change_user_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Byte access to merge_status, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property merge_status() As Byte
            Get
                Try 
                    ' A stored Byte returns unchanged.
                    Return CType(Me(Me.tablePerson_Has_Ethnicity.merge_statusColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps an empty merge_status read.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'merge_status' in table 'Person_Has_Ethnicity' is DBNull.", e)
                End Try
            End Get
            Set
                ' The Byte parameter limits the value to 0 to 255.
                Me(Me.tablePerson_Has_Ethnicity.merge_statusColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Null test for change_datetime.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ischange_datetimeNull() As Boolean
            ' Reports DBNull only.
            Return Me.IsNull(Me.tablePerson_Has_Ethnicity.change_datetimeColumn)
        End Function
        
        ''' <summary>
        ''' Clears change_datetime.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setchange_datetimeNull()
            ' Throws NoNullAllowedException if the column refuses nulls.
            Me(Me.tablePerson_Has_Ethnicity.change_datetimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for change_user_id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ischange_user_idNull() As Boolean
            ' True exactly when the getter would throw.
            Return Me.IsNull(Me.tablePerson_Has_Ethnicity.change_user_idColumn)
        End Function
        
        ''' <summary>
        ''' Clears change_user_id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setchange_user_idNull()
            ' Commits through the indexer.
            Me(Me.tablePerson_Has_Ethnicity.change_user_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for merge_status; a stored 0 reports False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ismerge_statusNull() As Boolean
            ' Returns True for DBNull.
            Return Me.IsNull(Me.tablePerson_Has_Ethnicity.merge_statusColumn)
        End Function
        
        ''' <summary>
        ''' Clears merge_status.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setmerge_statusNull()
            ' Stores DBNull, moving an Unchanged row to Modified.
            Me(Me.tablePerson_Has_Ethnicity.merge_statusColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class Person_Has_RaceRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed reference to the Person_Has_RaceDataTable, set once in the constructor.
        ''' </summary>
        Private tablePerson_Has_Race As Person_Has_RaceDataTable
        
        ''' <summary>
        ''' Creates a Person_Has_Race row from the builder the table supplies.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            ' Attaches the row to its table first.
            MyBase.New(rb)
            ' Caches the typed table; a mismatched type throws InvalidCastException.
            Me.tablePerson_Has_Race = CType(Me.Table,Person_Has_RaceDataTable)
        End Sub
        
        ''' <summary>
        ''' Guid access to person_id, unguarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property person_id() As System.Guid
            Get
                ' A DBNull person_id throws InvalidCastException directly.
                Return CType(Me(Me.tablePerson_Has_Race.person_idColumn),System.Guid)
            End Get
            Set
                ' Writes person_id.
                Me(Me.tablePerson_Has_Race.person_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to race_code, unguarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property race_code() As String
            Get
                ' An empty race_code surfaces as the runtime's InvalidCastException, with no
                ' column name in the message.
                Return CType(Me(Me.tablePerson_Has_Race.race_codeColumn),String)
            End Get
            Set
                ' Stores race_code as given.
                Me(Me.tablePerson_Has_Race.race_codeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DateTime access to change_datetime, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_datetime() As Date
            Get
                Try 
                    ' Unboxes the stored timestamp.
                    Return CType(Me(Me.tablePerson_Has_Race.change_datetimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    ' Names the column and Person_Has_Race in the error.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_datetime' in table 'Person_Has_Race' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores the timestamp.
                Me(Me.tablePerson_Has_Race.change_datetimeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to change_user_id, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_user_id() As String
            Get
                Try 
                    ' Fails on DBNull.
                    Return CType(Me(Me.tablePerson_Has_Race.change_user_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps the failure.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_user_id' in table 'Person_Has_Race' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes change_user_id.
                Me(Me.tablePerson_Has_Race.change_user_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Byte access to merge_status, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property merge_status() As Byte
            Get
                Try 
                    ' A stored Byte returns unchanged; DBNull throws.
                    Return CType(Me(Me.tablePerson_Has_Race.merge_statusColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps an empty read.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'merge_status' in table 'Person_Has_Race' is DBNull.", e)
                End Try
            End Get
            Set
                ' Values are limited to 0 to 255 by the parameter type.
                Me(Me.tablePerson_Has_Race.merge_statusColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer access to ht35_pkey, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ht35_pkey() As Integer
            Get
                Try 
                    ' Converts the stored object to Integer; a stored 12 reads as 12.
                    Return CType(Me(Me.tablePerson_Has_Race.ht35_pkeyColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    ' Names ht35_pkey in the StrongTypingException.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ht35_pkey' in table 'Person_Has_Race' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes ht35_pkey through the indexer.
                Me(Me.tablePerson_Has_Race.ht35_pkeyColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Null test for change_datetime.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ischange_datetimeNull() As Boolean
            ' Reports DBNull only.
            Return Me.IsNull(Me.tablePerson_Has_Race.change_datetimeColumn)
        End Function
        
        ''' <summary>
        ''' Clears change_datetime.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setchange_datetimeNull()
            ' Throws NoNullAllowedException if the column refuses nulls.
            Me(Me.tablePerson_Has_Race.change_datetimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for change_user_id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ischange_user_idNull() As Boolean
            ' True exactly when the getter would throw.
            Return Me.IsNull(Me.tablePerson_Has_Race.change_user_idColumn)
        End Function
        
        ''' <summary>
        ''' Clears change_user_id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setchange_user_idNull()
            ' Commits through the indexer.
            Me(Me.tablePerson_Has_Race.change_user_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for merge_status.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ismerge_statusNull() As Boolean
            ' A stored 0 reports False.
            Return Me.IsNull(Me.tablePerson_Has_Race.merge_statusColumn)
        End Function
        
        ''' <summary>
        ''' Clears merge_status.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setmerge_statusNull()
            ' Stores DBNull.
            Me(Me.tablePerson_Has_Race.merge_statusColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for ht35_pkey.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isht35_pkeyNull() As Boolean
            ' Returns True for DBNull only.
            Return Me.IsNull(Me.tablePerson_Has_Race.ht35_pkeyColumn)
        End Function
        
        ''' <summary>
        ''' Clears ht35_pkey.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setht35_pkeyNull()
            ' Rejected if the column disallows nulls.
            Me(Me.tablePerson_Has_Race.ht35_pkeyColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class Person_Reads_LanguageRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed reference to the Person_Reads_LanguageDataTable, set once in the constructor.
        ''' </summary>
        Private tablePerson_Reads_Language As Person_Reads_LanguageDataTable
        
        ''' <summary>
        ''' Creates a Person_Reads_Language row from the table-supplied builder.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            ' Binds the row to its table before the cast.
            MyBase.New(rb)
            ' Caches the typed table; a mismatched type throws InvalidCastException.
            Me.tablePerson_Reads_Language = CType(Me.Table,Person_Reads_LanguageDataTable)
        End Sub
        
        ''' <summary>
        ''' Guid access to person_id, unguarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property person_id() As System.Guid
            Get
                ' A DBNull person_id throws InvalidCastException directly.
                Return CType(Me(Me.tablePerson_Reads_Language.person_idColumn),System.Guid)
            End Get
            Set
                ' Writes person_id.
                Me(Me.tablePerson_Reads_Language.person_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to language_code, unguarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property language_code() As String
            Get
                ' An empty language_code gives a plain InvalidCastException from the runtime
                ' conversion.
                Return CType(Me(Me.tablePerson_Reads_Language.language_codeColumn),String)
            End Get
            Set
                ' Stores language_code as given.
                Me(Me.tablePerson_Reads_Language.language_codeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DateTime access to change_datetime, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_datetime() As Date
            Get
                Try 
                    ' Unboxes the stored timestamp.
                    Return CType(Me(Me.tablePerson_Reads_Language.change_datetimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    ' Names the column and Person_Reads_Language in the error.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_datetime' in table 'Person_Reads_Language' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores the timestamp.
                Me(Me.tablePerson_Reads_Language.change_datetimeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to change_user_id, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_user_id() As String
            Get
                Try 
                    ' Fails on DBNull.
                    Return CType(Me(Me.tablePerson_Reads_Language.change_user_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps the failure.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_user_id' in table 'Person_Reads_Language' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes change_user_id.
                Me(Me.tablePerson_Reads_Language.change_user_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Byte access to merge_status, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property merge_status() As Byte
            Get
                Try 
                    ' A stored Byte returns unchanged.
                    Return CType(Me(Me.tablePerson_Reads_Language.merge_statusColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps an empty merge_status read.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'merge_status' in table 'Person_Reads_Language' is DBNull.", e)
                End Try
            End Get
            Set
                ' Range 0 to 255 is enforced by the Byte parameter.
                Me(Me.tablePerson_Reads_Language.merge_statusColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Null test for change_datetime.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ischange_datetimeNull() As Boolean
            ' Reports DBNull only.
            Return Me.IsNull(Me.tablePerson_Reads_Language.change_datetimeColumn)
        End Function
        
        ''' <summary>
        ''' Clears change_datetime.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setchange_datetimeNull()
            ' Throws NoNullAllowedException if the column refuses nulls.
            Me(Me.tablePerson_Reads_Language.change_datetimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for change_user_id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ischange_user_idNull() As Boolean
            ' True exactly when the getter would throw.
            Return Me.IsNull(Me.tablePerson_Reads_Language.change_user_idColumn)
        End Function
        
        ''' <summary>
        ''' Clears change_user_id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setchange_user_idNull()
            ' Commits through the indexer.
            Me(Me.tablePerson_Reads_Language.change_user_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for merge_status.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ismerge_statusNull() As Boolean
            ' A stored 0 reports False.
            Return Me.IsNull(Me.tablePerson_Reads_Language.merge_statusColumn)
        End Function
        
        ''' <summary>
        ''' Clears merge_status.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setmerge_statusNull()
            ' Stores DBNull, moving an Unchanged row to Modified.
            Me(Me.tablePerson_Reads_Language.merge_statusColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class Phone_NumberRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Creates a Phone_Number row from the table-supplied builder. Callers can test a cell for
        ''' DBNull with the inherited DataRow.IsNull, passing the column, before reading a guarded
        ''' property below.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            ' Attaches the row to its table before the next line reads Me.Table.
            MyBase.New(rb)
            ' Stores the table cast to Phone_NumberDataTable so the accessors reach typed columns;
            ' a mismatched type throws InvalidCastException.
            Me.tablePhone_Number = CType(Me.Table,Phone_NumberDataTable)
        End Sub
        
        ''' <summary>
        ''' Guid access to id, unguarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property id() As System.Guid
            Get
                ' A DBNull id throws InvalidCastException directly.
                Return CType(Me(Me.tablePhone_Number.idColumn),System.Guid)
            End Get
            Set
                ' Writes the id through the indexer.
                Me(Me.tablePhone_Number.idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Guid access to party_id, unguarded like id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property party_id() As System.Guid
            Get
                ' Unboxes the stored Guid.
                Return CType(Me(Me.tablePhone_Number.party_idColumn),System.Guid)
            End Get
            Set
                ' Stores party_id.
                Me(Me.tablePhone_Number.party_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to status_code, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property status_code() As String
            Get
                Try 
                    ' Fails on DBNull, otherwise returns the code text.
                    Return CType(Me(Me.tablePhone_Number.status_codeColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Names status_code and Phone_Number in the error.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'status_code' in table 'Phone_Number' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores status_code.
                Me(Me.tablePhone_Number.status_codeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to purpose, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property purpose() As String
            Get
                Try 
                    ' Converts the stored object to String.
                    Return CType(Me(Me.tablePhone_Number.purposeColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps an empty purpose read.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'purpose' in table 'Phone_Number' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes purpose.
                Me(Me.tablePhone_Number.purposeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Short access to best_time_start, guarded; range -32768 to 32767.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property best_time_start() As Short
            Get
                Try 
                    ' CType to Short converts the stored value; a stored 900 reads as 900.
                    Return CType(Me(Me.tablePhone_Number.best_time_startColumn),Short)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps an empty best_time_start read.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'best_time_start' in table 'Phone_Number' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores the Short; best_time_end is a separate column, and this write does not
                ' compare against it.
                Me(Me.tablePhone_Number.best_time_startColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Short access to best_time_end, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property best_time_end() As Short
            Get
                Try 
                    ' Converts to Short, failing on DBNull.
                    Return CType(Me(Me.tablePhone_Number.best_time_endColumn),Short)
                Catch e As Global.System.InvalidCastException
                    ' Names best_time_end in the error.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'best_time_end' in table 'Phone_Number' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores the value without checking it against best_time_start.
                Me(Me.tablePhone_Number.best_time_endColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to source, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property source() As String
            Get
                Try 
                    ' Returns the stored text or throws on DBNull.
                    Return CType(Me(Me.tablePhone_Number.sourceColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps the failure.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'source' in table 'Phone_Number' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes source.
                Me(Me.tablePhone_Number.sourceColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Double access to confidence_level, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property confidence_level() As Double
            Get
                Try 
                    ' CType to Double converts the stored value; a stored 0.75 reads as 0.75.
                    Return CType(Me(Me.tablePhone_Number.confidence_levelColumn),Double)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps an empty confidence_level read.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'confidence_level' in table 'Phone_Number' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores the Double; this accessor applies no range check.
                Me(Me.tablePhone_Number.confidence_levelColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Byte access to start_date_dy, guarded; range 0 to 255.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property start_date_dy() As Byte
            Get
                Try 
                    ' A stored Byte such as 15 returns unchanged.
                    Return CType(Me(Me.tablePhone_Number.start_date_dyColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    ' Names start_date_dy in the error.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'start_date_dy' in table 'Phone_Number' is DBNull.", e)
                End Try
            End Get
            Set
                ' The Byte parameter limits values to 0 to 255; this accessor does no further
                ' check.
                Me(Me.tablePhone_Number.start_date_dyColumn) = value
            End Set
        End Property
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class Recommended_ActionRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Creates a Recommended_Action row from the builder the table supplies. Its guarded
        ''' getters are matched by Is...Null helpers further down.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            ' Binds the row to its table first.
            MyBase.New(rb)
            ' Caches the table as Recommended_ActionDataTable; a mismatched type throws
            ' InvalidCastException.
            Me.tableRecommended_Action = CType(Me.Table,Recommended_ActionDataTable)
        End Sub
        
        ''' <summary>
        ''' Guid access to id, unguarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property id() As System.Guid
            Get
                ' A DBNull id throws InvalidCastException directly.
                Return CType(Me(Me.tableRecommended_Action.idColumn),System.Guid)
            End Get
            Set
                ' Writes the id.
                Me(Me.tableRecommended_Action.idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Guid access to baby_id, unguarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property baby_id() As System.Guid
            Get
                ' Unboxes the stored Guid.
                Return CType(Me(Me.tableRecommended_Action.baby_idColumn),System.Guid)
            End Get
            Set
                ' Stores baby_id.
                Me(Me.tableRecommended_Action.baby_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to medical_person_id, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property medical_person_id() As String
            Get
                Try 
                    ' Fails on DBNull.
                    Return CType(Me(Me.tableRecommended_Action.medical_person_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Names medical_person_id and Recommended_Action in the error.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'medical_person_id' in table 'Recommended_Action' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes medical_person_id.
                Me(Me.tableRecommended_Action.medical_person_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to resp_person_id, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property resp_person_id() As String
            Get
                Try 
                    ' Returns the stored text or throws.
                    Return CType(Me(Me.tableRecommended_Action.resp_person_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps an empty resp_person_id read.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'resp_person_id' in table 'Recommended_Action' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores resp_person_id; resp_party_id is a different column, and this write
                ' leaves it alone.
                Me(Me.tableRecommended_Action.resp_person_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DateTime access to date_confirmed, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property date_confirmed() As Date
            Get
                Try 
                    ' Unboxes the stored DateTime.
                    Return CType(Me(Me.tableRecommended_Action.date_confirmedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps the failure.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'date_confirmed' in table 'Recommended_Action' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores date_confirmed.
                Me(Me.tableRecommended_Action.date_confirmedColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DateTime access to date_recommended, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property date_recommended() As Date
            Get
                Try 
                    ' Fails on DBNull.
                    Return CType(Me(Me.tableRecommended_Action.date_recommendedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    ' Names date_recommended in the error.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'date_recommended' in table 'Recommended_Action' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores date_recommended.
                Me(Me.tableRecommended_Action.date_recommendedColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to the type column. The property is called type, which Visual Basic allows
        ''' as a member name here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property type() As String
            Get
                Try 
                    ' Returns the stored text or throws on DBNull.
                    Return CType(Me(Me.tableRecommended_Action.typeColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps an empty type read.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'type' in table 'Recommended_Action' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes type.
                Me(Me.tableRecommended_Action.typeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to action_description, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property action_description() As String
            Get
                Try 
                    ' Converts the stored object to String.
                    Return CType(Me(Me.tableRecommended_Action.action_descriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps the failure.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'action_description' in table 'Recommended_Action' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores action_description, subject to the column's length limit.
                Me(Me.tableRecommended_Action.action_descriptionColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Byte access to target_dy, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property target_dy() As Byte
            Get
                Try 
                    ' A stored Byte returns unchanged.
                    Return CType(Me(Me.tableRecommended_Action.target_dyColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    ' Names target_dy in the error.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'target_dy' in table 'Recommended_Action' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores target_dy. It is independent of target_mo and target_yr, so this accessor
                ' does not check them together.
                Me(Me.tableRecommended_Action.target_dyColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Byte access to target_mo, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property target_mo() As Byte
            Get
                Try 
                    ' Fails on DBNull.
                    Return CType(Me(Me.tableRecommended_Action.target_moColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps an empty target_mo read.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'target_mo' in table 'Recommended_Action' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores target_mo; values are limited to 0 to 255 by the parameter type.
                Me(Me.tableRecommended_Action.target_moColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Short access to target_yr, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property target_yr() As Short
            Get
                Try 
                    ' Converts to Short; a stored 2 reads as 2.
                    Return CType(Me(Me.tableRecommended_Action.target_yrColumn),Short)
                Catch e As Global.System.InvalidCastException
                    ' Names target_yr in the error.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'target_yr' in table 'Recommended_Action' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores target_yr.
                Me(Me.tableRecommended_Action.target_yrColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to status, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property status() As String
            Get
                Try 
                    ' Returns the stored text or throws.
                    Return CType(Me(Me.tableRecommended_Action.statusColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps an empty status read.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'status' in table 'Recommended_Action' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores status. date_status_changed is a separate column and is not updated by
                ' this write.
                Me(Me.tableRecommended_Action.statusColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DateTime access to date_status_changed, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property date_status_changed() As Date
            Get
                Try 
                    ' Unboxes the stored DateTime.
                    Return CType(Me(Me.tableRecommended_Action.date_status_changedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps the failure.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'date_status_changed' in table 'Recommended_Action' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores date_status_changed.
                Me(Me.tableRecommended_Action.date_status_changedColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DateTime access to change_datetime, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_datetime() As Date
            Get
                Try 
                    ' Fails on DBNull.
                    Return CType(Me(Me.tableRecommended_Action.change_datetimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps the failure.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_datetime' in table 'Recommended_Action' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores the timestamp.
                Me(Me.tableRecommended_Action.change_datetimeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to change_user_id, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_user_id() As String
            Get
                Try 
                    ' Converts the stored object to String.
                    Return CType(Me(Me.tableRecommended_Action.change_user_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps an empty read.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_user_id' in table 'Recommended_Action' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes change_user_id.
                Me(Me.tableRecommended_Action.change_user_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Byte access to merge_status, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property merge_status() As Byte
            Get
                Try 
                    ' A stored Byte returns unchanged.
                    Return CType(Me(Me.tableRecommended_Action.merge_statusColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps the failure.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'merge_status' in table 'Recommended_Action' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores merge_status.
                Me(Me.tableRecommended_Action.merge_statusColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer access to ht35_pkey, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ht35_pkey() As Integer
            Get
                Try 
                    ' Converts to Integer; DBNull throws.
                    Return CType(Me(Me.tableRecommended_Action.ht35_pkeyColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    ' Names ht35_pkey in the error.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ht35_pkey' in table 'Recommended_Action' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes ht35_pkey.
                Me(Me.tableRecommended_Action.ht35_pkeyColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to resp_party_id, guarded; Isresp_party_idNull tests it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property resp_party_id() As String
            Get
                Try 
                    ' Returns the stored text or throws.
                    Return CType(Me(Me.tableRecommended_Action.resp_party_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps an empty resp_party_id read.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'resp_party_id' in table 'Recommended_Action' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores resp_party_id.
                Me(Me.tableRecommended_Action.resp_party_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to contact_type, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property contact_type() As String
            Get
                Try 
                    ' Fails on DBNull.
                    Return CType(Me(Me.tableRecommended_Action.contact_typeColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Names contact_type in the error.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'contact_type' in table 'Recommended_Action' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes contact_type.
                Me(Me.tableRecommended_Action.contact_typeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Null test for medical_person_id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ismedical_person_idNull() As Boolean
            ' Reports DBNull only; "" returns False.
            Return Me.IsNull(Me.tableRecommended_Action.medical_person_idColumn)
        End Function
        
        ''' <summary>
        ''' Clears medical_person_id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setmedical_person_idNull()
            ' Throws NoNullAllowedException if the column refuses nulls.
            Me(Me.tableRecommended_Action.medical_person_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for resp_person_id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isresp_person_idNull() As Boolean
            ' True exactly when the getter would throw.
            Return Me.IsNull(Me.tableRecommended_Action.resp_person_idColumn)
        End Function
        
        ''' <summary>
        ''' Clears resp_person_id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setresp_person_idNull()
            ' Commits through the indexer.
            Me(Me.tableRecommended_Action.resp_person_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for date_confirmed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isdate_confirmedNull() As Boolean
            ' A stored DateTime.MinValue reports False.
            Return Me.IsNull(Me.tableRecommended_Action.date_confirmedColumn)
        End Function
        
        ''' <summary>
        ''' Clears date_confirmed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setdate_confirmedNull()
            ' Stores DBNull.
            Me(Me.tableRecommended_Action.date_confirmedColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for date_recommended.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isdate_recommendedNull() As Boolean
            ' Reports DBNull only.
            Return Me.IsNull(Me.tableRecommended_Action.date_recommendedColumn)
        End Function
        
        ''' <summary>
        ''' Clears date_recommended.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setdate_recommendedNull()
            ' Moves an Unchanged row to Modified.
            Me(Me.tableRecommended_Action.date_recommendedColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IstypeNull() As Boolean
            ' Returns True for DBNull.
            Return Me.IsNull(Me.tableRecommended_Action.typeColumn)
        End Function
        
        ''' <summary>
        ''' Clears type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SettypeNull()
            ' Rejected if the column disallows nulls.
            Me(Me.tableRecommended_Action.typeColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for action_description.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isaction_descriptionNull() As Boolean
            ' Reports DBNull only.
            Return Me.IsNull(Me.tableRecommended_Action.action_descriptionColumn)
        End Function
        
        ''' <summary>
        ''' Clears action_description.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setaction_descriptionNull()
            ' Commits like any write.
            Me(Me.tableRecommended_Action.action_descriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for target_dy; a stored 0 reports False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Istarget_dyNull() As Boolean
            ' True exactly when the Byte getter would throw.
            Return Me.IsNull(Me.tableRecommended_Action.target_dyColumn)
        End Function
        
        ''' <summary>
        ''' Clears target_dy; target_mo and target_yr keep their values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Settarget_dyNull()
            ' Stores DBNull.
            Me(Me.tableRecommended_Action.target_dyColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for target_mo.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Istarget_moNull() As Boolean
            ' Reports DBNull only.
            Return Me.IsNull(Me.tableRecommended_Action.target_moColumn)
        End Function
        
        ''' <summary>
        ''' Clears target_mo alone.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Settarget_moNull()
            ' Commits through the indexer.
            Me(Me.tableRecommended_Action.target_moColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for target_yr.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Istarget_yrNull() As Boolean
            ' Returns True for DBNull.
            Return Me.IsNull(Me.tableRecommended_Action.target_yrColumn)
        End Function
        
        ''' <summary>
        ''' Clears target_yr alone.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Settarget_yrNull()
            ' Throws NoNullAllowedException if the column refuses nulls.
            Me(Me.tableRecommended_Action.target_yrColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for status.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsstatusNull() As Boolean
            ' Reports DBNull only.
            Return Me.IsNull(Me.tableRecommended_Action.statusColumn)
        End Function
        
        ''' <summary>
        ''' Clears status; date_status_changed is left as it was.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetstatusNull()
            ' Stores DBNull.
            Me(Me.tableRecommended_Action.statusColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for date_status_changed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isdate_status_changedNull() As Boolean
            ' True exactly when the getter would throw.
            Return Me.IsNull(Me.tableRecommended_Action.date_status_changedColumn)
        End Function
        
        ''' <summary>
        ''' Clears date_status_changed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setdate_status_changedNull()
            ' Commits like any write.
            Me(Me.tableRecommended_Action.date_status_changedColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for change_datetime.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ischange_datetimeNull() As Boolean
            ' Reports DBNull only.
            Return Me.IsNull(Me.tableRecommended_Action.change_datetimeColumn)
        End Function
        
        ''' <summary>
        ''' Clears change_datetime.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setchange_datetimeNull()
            ' Stores DBNull.
            Me(Me.tableRecommended_Action.change_datetimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for change_user_id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ischange_user_idNull() As Boolean
            ' Returns True for DBNull.
            Return Me.IsNull(Me.tableRecommended_Action.change_user_idColumn)
        End Function
        
        ''' <summary>
        ''' Clears change_user_id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setchange_user_idNull()
            ' Rejected if the column disallows nulls.
            Me(Me.tableRecommended_Action.change_user_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for merge_status.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ismerge_statusNull() As Boolean
            ' A stored 0 reports False.
            Return Me.IsNull(Me.tableRecommended_Action.merge_statusColumn)
        End Function
        
        ''' <summary>
        ''' Clears merge_status.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setmerge_statusNull()
            ' Stores DBNull.
            Me(Me.tableRecommended_Action.merge_statusColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for ht35_pkey.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isht35_pkeyNull() As Boolean
            ' Reports DBNull only.
            Return Me.IsNull(Me.tableRecommended_Action.ht35_pkeyColumn)
        End Function
        
        ''' <summary>
        ''' Clears ht35_pkey.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setht35_pkeyNull()
            ' Commits through the indexer.
            Me(Me.tableRecommended_Action.ht35_pkeyColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for resp_party_id; it returns True exactly when the resp_party_id getter would
        ''' throw.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isresp_party_idNull() As Boolean
            ' Checks the null state without converting the value.
            Return Me.IsNull(Me.tableRecommended_Action.resp_party_idColumn)
        End Function
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class TestRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Creates a Test row from the builder the table supplies; Friend keeps construction inside
        ''' the assembly.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            ' Attaches the row to its table before the cast.
            MyBase.New(rb)
            ' Caches the table as TestDataTable; a mismatched type throws InvalidCastException.
            Me.tableTest = CType(Me.Table,TestDataTable)
        End Sub
        
        ''' <summary>
        ''' Guid access to ID, unguarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ID() As System.Guid
            Get
                ' A DBNull ID throws InvalidCastException directly.
                Return CType(Me(Me.tableTest.IDColumn),System.Guid)
            End Get
            Set
                ' Writes ID.
                Me(Me.tableTest.IDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Guid access to event_id, unguarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property event_id() As System.Guid
            Get
                ' Unboxes the stored Guid.
                Return CType(Me(Me.tableTest.event_idColumn),System.Guid)
            End Get
            Set
                ' Stores event_id.
                Me(Me.tableTest.event_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to test_type, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property test_type() As String
            Get
                Try 
                    ' Fails on DBNull.
                    Return CType(Me(Me.tableTest.test_typeColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Names test_type and Test in the error.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'test_type' in table 'Test' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes test_type.
                Me(Me.tableTest.test_typeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to screener_id, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property screener_id() As String
            Get
                Try 
                    ' Returns the stored text or throws.
                    Return CType(Me(Me.tableTest.screener_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps an empty read.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'screener_id' in table 'Test' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores screener_id.
                Me(Me.tableTest.screener_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to ear, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ear() As String
            Get
                Try 
                    ' Converts the stored object to String.
                    Return CType(Me(Me.tableTest.earColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps the failure.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ear' in table 'Test' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores ear.
                Me(Me.tableTest.earColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to result, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property result() As String
            Get
                Try 
                    ' Fails on DBNull.
                    Return CType(Me(Me.tableTest.resultColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Names result in the error.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'result' in table 'Test' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes result.
                Me(Me.tableTest.resultColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to test_invalid, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property test_invalid() As String
            Get
                Try 
                    ' Returns the stored text or throws.
                    Return CType(Me(Me.tableTest.test_invalidColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps the failure.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'test_invalid' in table 'Test' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores test_invalid. reason_for_invalid is a separate column, and this write
                ' leaves it as it was.
                Me(Me.tableTest.test_invalidColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to reason_for_invalid, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property reason_for_invalid() As String
            Get
                Try 
                    ' Fails on DBNull.
                    Return CType(Me(Me.tableTest.reason_for_invalidColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps an empty read.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'reason_for_invalid' in table 'Test' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores reason_for_invalid.
                Me(Me.tableTest.reason_for_invalidColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to click_vs_tone, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property click_vs_tone() As String
            Get
                Try 
                    ' Converts the stored object to String.
                    Return CType(Me(Me.tableTest.click_vs_toneColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Names click_vs_tone in the error.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'click_vs_tone' in table 'Test' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes click_vs_tone.
                Me(Me.tableTest.click_vs_toneColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer access to wave_v, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property wave_v() As Integer
            Get
                Try 
                    ' Converts to Integer; a stored 5 reads as 5.
                    Return CType(Me(Me.tableTest.wave_vColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps the failure.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'wave_v' in table 'Test' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores wave_v.
                Me(Me.tableTest.wave_vColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to conduction, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property conduction() As String
            Get
                Try 
                    ' Fails on DBNull.
                    Return CType(Me(Me.tableTest.conductionColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps an empty read.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'conduction' in table 'Test' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes conduction.
                Me(Me.tableTest.conductionColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer access to tymp_probe_frequency, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tymp_probe_frequency() As Integer
            Get
                Try 
                    ' Converts to Integer; a stored 1000 reads as 1000.
                    Return CType(Me(Me.tableTest.tymp_probe_frequencyColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    ' Names tymp_probe_frequency in the error.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tymp_probe_frequency' in table 'Test' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores the value; this accessor does no range check.
                Me(Me.tableTest.tymp_probe_frequencyColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer access to click_db_level, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property click_db_level() As Integer
            Get
                Try 
                    ' Converts to Integer, failing on DBNull.
                    Return CType(Me(Me.tableTest.click_db_levelColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps the failure.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'click_db_level' in table 'Test' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores click_db_level; click_db_level_qualifier is a separate column.
                Me(Me.tableTest.click_db_levelColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to click_db_level_qualifier, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property click_db_level_qualifier() As String
            Get
                Try 
                    ' Returns the stored text or throws.
                    Return CType(Me(Me.tableTest.click_db_level_qualifierColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps an empty read.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'click_db_level_qualifier' in table 'Test' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores the qualifier.
                Me(Me.tableTest.click_db_level_qualifierColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to equip_test_id, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property equip_test_id() As String
            Get
                Try 
                    ' Fails on DBNull.
                    Return CType(Me(Me.tableTest.equip_test_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Names equip_test_id in the error.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'equip_test_id' in table 'Test' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes equip_test_id.
                Me(Me.tableTest.equip_test_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer access to merge_source_id, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property merge_source_id() As Integer
            Get
                Try 
                    ' Converts to Integer.
                    Return CType(Me(Me.tableTest.merge_source_idColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps the failure.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'merge_source_id' in table 'Test' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores merge_source_id.
                Me(Me.tableTest.merge_source_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DateTime access to test_date, guarded; Istest_dateNull tests it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property test_date() As Date
            Get
                Try 
                    ' Unboxes the stored DateTime.
                    Return CType(Me(Me.tableTest.test_dateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps an empty test_date read.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'test_date' in table 'Test' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores test_date, time part included.
                Me(Me.tableTest.test_dateColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DateTime access to change_datetime, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_datetime() As Date
            Get
                Try 
                    ' Fails on DBNull.
                    Return CType(Me(Me.tableTest.change_datetimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps the failure.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_datetime' in table 'Test' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores the timestamp.
                Me(Me.tableTest.change_datetimeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to change_user_id, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_user_id() As String
            Get
                Try 
                    ' Converts the stored object to String.
                    Return CType(Me(Me.tableTest.change_user_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps an empty read.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_user_id' in table 'Test' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes change_user_id.
                Me(Me.tableTest.change_user_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Byte access to merge_status, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property merge_status() As Byte
            Get
                Try 
                    ' A stored Byte returns unchanged.
                    Return CType(Me(Me.tableTest.merge_statusColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps the failure.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'merge_status' in table 'Test' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores merge_status.
                Me(Me.tableTest.merge_statusColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer access to ht35_pkey, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ht35_pkey() As Integer
            Get
                Try 
                    ' Converts to Integer; DBNull throws.
                    Return CType(Me(Me.tableTest.ht35_pkeyColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    ' Names ht35_pkey in the error.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ht35_pkey' in table 'Test' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes ht35_pkey.
                Me(Me.tableTest.ht35_pkeyColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String accessor whose getter wraps a failed conversion in a StrongTypingException naming
        ''' column 'scale'. Both get and set index the row with the tableTest.scale member.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property scale() As String
            Get
                Try 
                    ' The indexer is given tableTest.scale as its key. The value found is
                    ' converted to String, and a failed conversion goes to the Catch.
                    Return CType(Me(Me.tableTest.scale),String)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps the failure with the scale column named.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'scale' in table 'Test' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes through the indexer with the same key the getter uses.
                Me(Me.tableTest.scale) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Null test for test_type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Istest_typeNull() As Boolean
            ' Reports DBNull only.
            Return Me.IsNull(Me.tableTest.test_typeColumn)
        End Function
        
        ''' <summary>
        ''' Clears test_type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Settest_typeNull()
            ' Throws NoNullAllowedException if the column refuses nulls.
            Me(Me.tableTest.test_typeColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for screener_id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isscreener_idNull() As Boolean
            ' True exactly when the getter would throw.
            Return Me.IsNull(Me.tableTest.screener_idColumn)
        End Function
        
        ''' <summary>
        ''' Clears screener_id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setscreener_idNull()
            ' Commits through the indexer.
            Me(Me.tableTest.screener_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for ear.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsearNull() As Boolean
            ' Reports DBNull only.
            Return Me.IsNull(Me.tableTest.earColumn)
        End Function
        
        ''' <summary>
        ''' Clears ear.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetearNull()
            ' Stores DBNull.
            Me(Me.tableTest.earColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for result.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsresultNull() As Boolean
            ' Returns True for DBNull.
            Return Me.IsNull(Me.tableTest.resultColumn)
        End Function
        
        ''' <summary>
        ''' Clears result.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetresultNull()
            ' Moves an Unchanged row to Modified.
            Me(Me.tableTest.resultColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for test_invalid.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Istest_invalidNull() As Boolean
            ' Reports DBNull only.
            Return Me.IsNull(Me.tableTest.test_invalidColumn)
        End Function
        
        ''' <summary>
        ''' Clears test_invalid; reason_for_invalid keeps its value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Settest_invalidNull()
            ' Stores DBNull.
            Me(Me.tableTest.test_invalidColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for reason_for_invalid.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isreason_for_invalidNull() As Boolean
            ' True exactly when the getter would throw.
            Return Me.IsNull(Me.tableTest.reason_for_invalidColumn)
        End Function
        
        ''' <summary>
        ''' Clears reason_for_invalid.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setreason_for_invalidNull()
            ' Rejected if the column disallows nulls.
            Me(Me.tableTest.reason_for_invalidColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for click_vs_tone.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isclick_vs_toneNull() As Boolean
            ' Reports DBNull only.
            Return Me.IsNull(Me.tableTest.click_vs_toneColumn)
        End Function
        
        ''' <summary>
        ''' Clears click_vs_tone.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setclick_vs_toneNull()
            ' Commits through the indexer.
            Me(Me.tableTest.click_vs_toneColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for wave_v; a stored 0 reports False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iswave_vNull() As Boolean
            ' Returns True for DBNull.
            Return Me.IsNull(Me.tableTest.wave_vColumn)
        End Function
        
        ''' <summary>
        ''' Clears wave_v.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setwave_vNull()
            ' Stores DBNull.
            Me(Me.tableTest.wave_vColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for conduction.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsconductionNull() As Boolean
            ' Reports DBNull only.
            Return Me.IsNull(Me.tableTest.conductionColumn)
        End Function
        
        ''' <summary>
        ''' Clears conduction.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetconductionNull()
            ' Commits like any write.
            Me(Me.tableTest.conductionColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for tymp_probe_frequency.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Istymp_probe_frequencyNull() As Boolean
            ' True exactly when the Integer getter would throw.
            Return Me.IsNull(Me.tableTest.tymp_probe_frequencyColumn)
        End Function
        
        ''' <summary>
        ''' Clears tymp_probe_frequency.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Settymp_probe_frequencyNull()
            ' Stores DBNull.
            Me(Me.tableTest.tymp_probe_frequencyColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for click_db_level.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isclick_db_levelNull() As Boolean
            ' A stored 0 reports False.
            Return Me.IsNull(Me.tableTest.click_db_levelColumn)
        End Function
        
        ''' <summary>
        ''' Clears click_db_level; the qualifier column is left as it was.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setclick_db_levelNull()
            ' Commits through the indexer.
            Me(Me.tableTest.click_db_levelColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for click_db_level_qualifier.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isclick_db_level_qualifierNull() As Boolean
            ' Reports DBNull only.
            Return Me.IsNull(Me.tableTest.click_db_level_qualifierColumn)
        End Function
        
        ''' <summary>
        ''' Clears click_db_level_qualifier.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setclick_db_level_qualifierNull()
            ' Stores DBNull.
            Me(Me.tableTest.click_db_level_qualifierColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for equip_test_id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isequip_test_idNull() As Boolean
            ' Returns True for DBNull.
            Return Me.IsNull(Me.tableTest.equip_test_idColumn)
        End Function
        
        ''' <summary>
        ''' Clears equip_test_id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setequip_test_idNull()
            ' Rejected if the column disallows nulls.
            Me(Me.tableTest.equip_test_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for merge_source_id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ismerge_source_idNull() As Boolean
            ' Reports DBNull only.
            Return Me.IsNull(Me.tableTest.merge_source_idColumn)
        End Function
        
        ''' <summary>
        ''' Clears merge_source_id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setmerge_source_idNull()
            ' Stores DBNull.
            Me(Me.tableTest.merge_source_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for test_date; it returns True exactly when the test_date getter would throw.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Istest_dateNull() As Boolean
            ' A stored DateTime.MinValue reports False; only DBNull reports True.
            Return Me.IsNull(Me.tableTest.test_dateColumn)
        End Function
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class Match_CandidateRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed reference to the Match_CandidateDataTable, set once in the constructor.
        ''' </summary>
        Private tableMatch_Candidate As Match_CandidateDataTable
        
        ''' <summary>
        ''' Creates a Match_Candidate row from the builder the table supplies.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            ' Binds the row to its table before the cast.
            MyBase.New(rb)
            ' Caches the typed table; a mismatched type throws InvalidCastException.
            Me.tableMatch_Candidate = CType(Me.Table,Match_CandidateDataTable)
        End Sub
        
        ''' <summary>
        ''' Guid access to id, unguarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property id() As System.Guid
            Get
                ' A DBNull id throws InvalidCastException directly.
                Return CType(Me(Me.tableMatch_Candidate.idColumn),System.Guid)
            End Get
            Set
                ' Writes the id.
                Me(Me.tableMatch_Candidate.idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Guid access to Object_ID, unguarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Object_ID() As System.Guid
            Get
                ' Unboxes the stored Guid.
                Return CType(Me(Me.tableMatch_Candidate.Object_IDColumn),System.Guid)
            End Get
            Set
                ' Stores Object_ID.
                Me(Me.tableMatch_Candidate.Object_IDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer access to view_id with no Try block.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property view_id() As Integer
            Get
                ' An empty view_id surfaces as the runtime's InvalidCastException, with no column
                ' name in the message.
                Return CType(Me(Me.tableMatch_Candidate.view_idColumn),Integer)
            End Get
            Set
                ' Stores view_id.
                Me(Me.tableMatch_Candidate.view_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to Candidate_ID1, unguarded, unlike Candidate_ID2 and Candidate_ID3.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Candidate_ID1() As String
            Get
                ' DBNull here gives a plain InvalidCastException.
                Return CType(Me(Me.tableMatch_Candidate.Candidate_ID1Column),String)
            End Get
            Set
                ' Stores Candidate_ID1.
                Me(Me.tableMatch_Candidate.Candidate_ID1Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to Candidate_ID2, guarded; IsCandidate_ID2Null tests it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Candidate_ID2() As String
            Get
                Try 
                    ' Fails on DBNull.
                    Return CType(Me(Me.tableMatch_Candidate.Candidate_ID2Column),String)
                Catch e As Global.System.InvalidCastException
                    ' Names Candidate_ID2 and Match_Candidate in the error.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Candidate_ID2' in table 'Match_Candidate' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores Candidate_ID2.
                Me(Me.tableMatch_Candidate.Candidate_ID2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to Candidate_ID3, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Candidate_ID3() As String
            Get
                Try 
                    ' Returns the stored text or throws.
                    Return CType(Me(Me.tableMatch_Candidate.Candidate_ID3Column),String)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps an empty read.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Candidate_ID3' in table 'Match_Candidate' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores Candidate_ID3.
                Me(Me.tableMatch_Candidate.Candidate_ID3Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Single access to confidence, guarded; Single keeps about seven significant digits.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property confidence() As Single
            Get
                Try 
                    ' Converts to Single; a stored 0.9 reads back as the nearest Single, so exact
                    ' comparisons against Double constants can fail.
                    Return CType(Me(Me.tableMatch_Candidate.confidenceColumn),Single)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps an empty confidence read.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'confidence' in table 'Match_Candidate' is DBNull.", e)
                End Try
            End Get
            Set
                ' A Double argument narrows to Single at the call site, so 0.123456789 is stored
                ' as roughly 0.1234568.
                Me(Me.tableMatch_Candidate.confidenceColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Guid access to batch_id, unguarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property batch_id() As System.Guid
            Get
                ' A DBNull batch_id throws InvalidCastException directly.
                Return CType(Me(Me.tableMatch_Candidate.batch_idColumn),System.Guid)
            End Get
            Set
                ' Stores batch_id.
                Me(Me.tableMatch_Candidate.batch_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to human_clue, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property human_clue() As String
            Get
                Try 
                    ' Fails on DBNull.
                    Return CType(Me(Me.tableMatch_Candidate.human_clueColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Names human_clue in the error.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'human_clue' in table 'Match_Candidate' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes human_clue.
                Me(Me.tableMatch_Candidate.human_clueColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Null test for Candidate_ID2.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCandidate_ID2Null() As Boolean
            ' Reports DBNull only.
            Return Me.IsNull(Me.tableMatch_Candidate.Candidate_ID2Column)
        End Function
        
        ''' <summary>
        ''' Clears Candidate_ID2; Candidate_ID1 and Candidate_ID3 keep their values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCandidate_ID2Null()
            ' Throws NoNullAllowedException if the column refuses nulls.
            Me(Me.tableMatch_Candidate.Candidate_ID2Column) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for Candidate_ID3.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCandidate_ID3Null() As Boolean
            ' True exactly when the getter would throw.
            Return Me.IsNull(Me.tableMatch_Candidate.Candidate_ID3Column)
        End Function
        
        ''' <summary>
        ''' Clears Candidate_ID3.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCandidate_ID3Null()
            ' Commits through the indexer.
            Me(Me.tableMatch_Candidate.Candidate_ID3Column) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for confidence; a stored 0 reports False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsconfidenceNull() As Boolean
            ' Returns True for DBNull.
            Return Me.IsNull(Me.tableMatch_Candidate.confidenceColumn)
        End Function
        
        ''' <summary>
        ''' Clears confidence.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetconfidenceNull()
            ' Stores DBNull.
            Me(Me.tableMatch_Candidate.confidenceColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for human_clue.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ishuman_clueNull() As Boolean
            ' Reports DBNull only.
            Return Me.IsNull(Me.tableMatch_Candidate.human_clueColumn)
        End Function
        
        ''' <summary>
        ''' Clears human_clue.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Sethuman_clueNull()
            ' Rejected if the column disallows nulls.
            Me(Me.tableMatch_Candidate.human_clueColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class Most_Conclusive_ResultRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed reference to the Most_Conclusive_ResultDataTable, set once in the constructor.
        ''' </summary>
        Private tableMost_Conclusive_Result As Most_Conclusive_ResultDataTable
        
        ''' <summary>
        ''' Creates a Most_Conclusive_Result row from the table-supplied builder.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            ' Attaches the row to its table first.
            MyBase.New(rb)
            ' Caches the typed table; a mismatched type throws InvalidCastException.
            Me.tableMost_Conclusive_Result = CType(Me.Table,Most_Conclusive_ResultDataTable)
        End Sub
        
        ''' <summary>
        ''' Guid access to id, unguarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property id() As System.Guid
            Get
                ' A DBNull id throws InvalidCastException directly.
                Return CType(Me(Me.tableMost_Conclusive_Result.idColumn),System.Guid)
            End Get
            Set
                ' Writes the id.
                Me(Me.tableMost_Conclusive_Result.idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Guid access to baby_id, unguarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property baby_id() As System.Guid
            Get
                ' Unboxes the stored Guid.
                Return CType(Me(Me.tableMost_Conclusive_Result.baby_idColumn),System.Guid)
            End Get
            Set
                ' Stores baby_id.
                Me(Me.tableMost_Conclusive_Result.baby_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to for_stage_code, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property for_stage_code() As String
            Get
                Try 
                    ' Fails on DBNull.
                    Return CType(Me(Me.tableMost_Conclusive_Result.for_stage_codeColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Names for_stage_code and Most_Conclusive_Result in the error.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'for_stage_code' in table 'Most_Conclusive_Result' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores for_stage_code.
                Me(Me.tableMost_Conclusive_Result.for_stage_codeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to is_computed with no Try block.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property is_computed() As String
            Get
                ' An empty is_computed cell gives a plain InvalidCastException.
                Return CType(Me(Me.tableMost_Conclusive_Result.is_computedColumn),String)
            End Get
            Set
                ' Stores the text as given.
                Me(Me.tableMost_Conclusive_Result.is_computedColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Guid access to test_id, unguarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property test_id() As System.Guid
            Get
                ' A DBNull test_id throws InvalidCastException directly.
                Return CType(Me(Me.tableMost_Conclusive_Result.test_idColumn),System.Guid)
            End Get
            Set
                ' Stores test_id.
                Me(Me.tableMost_Conclusive_Result.test_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to for_ear, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property for_ear() As String
            Get
                Try 
                    ' Returns the stored text or throws.
                    Return CType(Me(Me.tableMost_Conclusive_Result.for_earColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps an empty read.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'for_ear' in table 'Most_Conclusive_Result' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores for_ear.
                Me(Me.tableMost_Conclusive_Result.for_earColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DateTime access to date_determined_on, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property date_determined_on() As Date
            Get
                Try 
                    ' Unboxes the stored DateTime.
                    Return CType(Me(Me.tableMost_Conclusive_Result.date_determined_onColumn),Date)
                Catch e As Global.System.InvalidCastException
                    ' Names date_determined_on in the error.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'date_determined_on' in table 'Most_Conclusive_Result' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores the date.
                Me(Me.tableMost_Conclusive_Result.date_determined_onColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to used_method_id, unguarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property used_method_id() As String
            Get
                ' DBNull here raises InvalidCastException with no column name in the message.
                Return CType(Me(Me.tableMost_Conclusive_Result.used_method_idColumn),String)
            End Get
            Set
                ' Stores used_method_id.
                Me(Me.tableMost_Conclusive_Result.used_method_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DateTime access to date_obsoleted, guarded; Isdate_obsoletedNull tests whether a date is
        ''' set.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property date_obsoleted() As Date
            Get
                Try 
                    ' Fails on DBNull.
                    Return CType(Me(Me.tableMost_Conclusive_Result.date_obsoletedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps an empty date_obsoleted read.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'date_obsoleted' in table 'Most_Conclusive_Result' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores date_obsoleted.
                Me(Me.tableMost_Conclusive_Result.date_obsoletedColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DateTime access to change_datetime, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_datetime() As Date
            Get
                Try 
                    ' Unboxes the stored timestamp.
                    Return CType(Me(Me.tableMost_Conclusive_Result.change_datetimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps the failure.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_datetime' in table 'Most_Conclusive_Result' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores the timestamp.
                Me(Me.tableMost_Conclusive_Result.change_datetimeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to change_user_id, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_user_id() As String
            Get
                Try 
                    ' Fails on DBNull.
                    Return CType(Me(Me.tableMost_Conclusive_Result.change_user_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps an empty read.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_user_id' in table 'Most_Conclusive_Result' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes change_user_id.
                Me(Me.tableMost_Conclusive_Result.change_user_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Byte access to merge_status, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property merge_status() As Byte
            Get
                Try 
                    ' A stored Byte returns unchanged.
                    Return CType(Me(Me.tableMost_Conclusive_Result.merge_statusColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps the failure.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'merge_status' in table 'Most_Conclusive_Result' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores merge_status; values are limited to 0 to 255.
                Me(Me.tableMost_Conclusive_Result.merge_statusColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Null test for for_stage_code.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isfor_stage_codeNull() As Boolean
            ' Reports DBNull only.
            Return Me.IsNull(Me.tableMost_Conclusive_Result.for_stage_codeColumn)
        End Function
        
        ''' <summary>
        ''' Clears for_stage_code.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setfor_stage_codeNull()
            ' Throws NoNullAllowedException if the column refuses nulls.
            Me(Me.tableMost_Conclusive_Result.for_stage_codeColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for for_ear.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isfor_earNull() As Boolean
            ' True exactly when the getter would throw.
            Return Me.IsNull(Me.tableMost_Conclusive_Result.for_earColumn)
        End Function
        
        ''' <summary>
        ''' Clears for_ear.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setfor_earNull()
            ' Commits through the indexer.
            Me(Me.tableMost_Conclusive_Result.for_earColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for date_determined_on.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isdate_determined_onNull() As Boolean
            ' A stored DateTime.MinValue reports False.
            Return Me.IsNull(Me.tableMost_Conclusive_Result.date_determined_onColumn)
        End Function
        
        ''' <summary>
        ''' Clears date_determined_on.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setdate_determined_onNull()
            ' Stores DBNull.
            Me(Me.tableMost_Conclusive_Result.date_determined_onColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for date_obsoleted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isdate_obsoletedNull() As Boolean
            ' Returns True when no obsoleted date is stored.
            Return Me.IsNull(Me.tableMost_Conclusive_Result.date_obsoletedColumn)
        End Function
        
        ''' <summary>
        ''' Clears date_obsoleted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setdate_obsoletedNull()
            ' Moves an Unchanged row to Modified.
            Me(Me.tableMost_Conclusive_Result.date_obsoletedColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for change_datetime.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ischange_datetimeNull() As Boolean
            ' Reports DBNull only.
            Return Me.IsNull(Me.tableMost_Conclusive_Result.change_datetimeColumn)
        End Function
        
        ''' <summary>
        ''' Clears change_datetime.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setchange_datetimeNull()
            ' Stores DBNull.
            Me(Me.tableMost_Conclusive_Result.change_datetimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for change_user_id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ischange_user_idNull() As Boolean
            ' Returns True for DBNull.
            Return Me.IsNull(Me.tableMost_Conclusive_Result.change_user_idColumn)
        End Function
        
        ''' <summary>
        ''' Clears change_user_id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setchange_user_idNull()
            ' Rejected if the column disallows nulls.
            Me(Me.tableMost_Conclusive_Result.change_user_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for merge_status; a stored 0 reports False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ismerge_statusNull() As Boolean
            ' True exactly when the Byte getter would throw.
            Return Me.IsNull(Me.tableMost_Conclusive_Result.merge_statusColumn)
        End Function
        
        ''' <summary>
        ''' Clears merge_status.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setmerge_statusNull()
            ' Commits through the indexer.
            Me(Me.tableMost_Conclusive_Result.merge_statusColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class Change_logRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Creates a Change_log row from the builder the table supplies. Its three getters have no
        ''' DBNull guard.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            ' Binds the row to its table before the cast.
            MyBase.New(rb)
            ' Stores the table cast to Change_logDataTable; a mismatched type throws
            ' InvalidCastException.
            Me.tableChange_log = CType(Me.Table,Change_logDataTable)
        End Sub
        
        ''' <summary>
        ''' Guid access to id, unguarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property id() As System.Guid
            Get
                ' A DBNull id throws InvalidCastException directly.
                Return CType(Me(Me.tableChange_log.idColumn),System.Guid)
            End Get
            Set
                ' Writes the id.
                Me(Me.tableChange_log.idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Guid access to party_id, unguarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property party_id() As System.Guid
            Get
                ' Unboxes the stored Guid.
                Return CType(Me(Me.tableChange_log.party_idColumn),System.Guid)
            End Get
            Set
                ' Stores party_id.
                Me(Me.tableChange_log.party_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to change_field, unguarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_field() As String
            Get
                ' An empty change_field gives a plain InvalidCastException from the runtime
                ' conversion.
                Return CType(Me(Me.tableChange_log.change_fieldColumn),String)
            End Get
            Set
                ' Stores change_field as given.
                Me(Me.tableChange_log.change_fieldColumn) = value
            End Set
        End Property
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class Baby_ClassificationRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed reference to the Baby_ClassificationDataTable, set once in the constructor.
        ''' </summary>
        Private tableBaby_Classification As Baby_ClassificationDataTable
        
        ''' <summary>
        ''' Creates a Baby_Classification row from the table-supplied builder.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            ' Attaches the row to its table first.
            MyBase.New(rb)
            ' Caches the typed table; a mismatched type throws InvalidCastException.
            Me.tableBaby_Classification = CType(Me.Table,Baby_ClassificationDataTable)
        End Sub
        
        ''' <summary>
        ''' Guid access to baby_id, unguarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property baby_id() As System.Guid
            Get
                ' A DBNull baby_id throws InvalidCastException directly.
                Return CType(Me(Me.tableBaby_Classification.baby_idColumn),System.Guid)
            End Get
            Set
                ' Stores baby_id.
                Me(Me.tableBaby_Classification.baby_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' classf_code is typed as Guid, not String, so the getter unboxes and a DBNull cell throws
        ''' InvalidCastException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property classf_code() As System.Guid
            Get
                ' Unboxes the stored Guid.
                Return CType(Me(Me.tableBaby_Classification.classf_codeColumn),System.Guid)
            End Get
            Set
                ' Stores classf_code.
                Me(Me.tableBaby_Classification.classf_codeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to description, guarded; IsdescriptionNull tests it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property description() As String
            Get
                Try 
                    ' Fails on DBNull.
                    Return CType(Me(Me.tableBaby_Classification.descriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Names description and Baby_Classification in the error.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'description' in table 'Baby_Classification' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores description.
                Me(Me.tableBaby_Classification.descriptionColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Null test for description.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsdescriptionNull() As Boolean
            ' Reports DBNull only; "" returns False.
            Return Me.IsNull(Me.tableBaby_Classification.descriptionColumn)
        End Function
        
        ''' <summary>
        ''' Clears description.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetdescriptionNull()
            ' Throws NoNullAllowedException if the column refuses nulls.
            Me(Me.tableBaby_Classification.descriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class Exporting_FacilityRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed reference to the Exporting_FacilityDataTable, set once in the constructor.
        ''' </summary>
        Private tableExporting_Facility As Exporting_FacilityDataTable
        
        ''' <summary>
        ''' Creates an Exporting_Facility row from the table-supplied builder.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            ' Binds the row to its table before the cast.
            MyBase.New(rb)
            ' Caches the typed table; a mismatched type throws InvalidCastException.
            Me.tableExporting_Facility = CType(Me.Table,Exporting_FacilityDataTable)
        End Sub
        
        ''' <summary>
        ''' In this table id is a guarded String, unlike the Guid id columns of the other row
        ''' classes, so an empty id gives StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property id() As String
            Get
                Try 
                    ' Returns the stored id text or throws on DBNull.
                    Return CType(Me(Me.tableExporting_Facility.idColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Names id and Exporting_Facility in the error.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'Exporting_Facility' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores the id text, subject to the column's length limit.
                Me(Me.tableExporting_Facility.idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to protocol_used, guarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property protocol_used() As String
            Get
                Try 
                    ' Fails on DBNull.
                    Return CType(Me(Me.tableExporting_Facility.protocol_usedColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps an empty protocol_used read.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'protocol_used' in table 'Exporting_Facility' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores protocol_used.
                Me(Me.tableExporting_Facility.protocol_usedColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Null test for id; it returns True exactly when the id getter would throw.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsidNull() As Boolean
            ' Checks for DBNull without converting the value.
            Return Me.IsNull(Me.tableExporting_Facility.idColumn)
        End Function
        
        ''' <summary>
        ''' Clears id to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetidNull()
            ' Rejected with NoNullAllowedException if the column disallows nulls.
            Me(Me.tableExporting_Facility.idColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for protocol_used.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isprotocol_usedNull() As Boolean
            ' Reports DBNull only; "" returns False.
            Return Me.IsNull(Me.tableExporting_Facility.protocol_usedColumn)
        End Function
        
        ''' <summary>
        ''' Clears protocol_used.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setprotocol_usedNull()
            ' Stores DBNull through the indexer, moving an Unchanged row to Modified.
            Me(Me.tableExporting_Facility.protocol_usedColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
End Namespace
