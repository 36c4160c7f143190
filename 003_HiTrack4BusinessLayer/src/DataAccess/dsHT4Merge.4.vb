Imports HiTrack_4.BusinessLayer.DataAccess
Namespace DataAccess
Partial Class dsHT4Merge
    Inherits BaseDataSet

    Partial Public Class PersonRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Stores DBNull.Value, not Nothing, because DBNull is the marker that DataRow.IsNull and
        ''' the Is*Null checks recognise. The write raises the table's ColumnChanging and
        ''' ColumnChanged events. It throws NoNullAllowedException if the column has AllowDBNull set
        ''' to False, and ReadOnlyException if the column is read-only.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetgenderNull()
            ' System.Convert.DBNull is the same object as DBNull.Value.
            Me(Me.tablePerson.genderColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Returns True only for DBNull in the current version of the row. An empty string is a
        ''' real value and reads as not null. Reading a deleted row throws
        ''' DeletedRowInaccessibleException instead of returning a result.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isjob_titleNull() As Boolean
            ' IsNull is given the column object that the typed table holds, so each call skips a
            ' search by column name. A column that belongs to a different table raises
            ' ArgumentException instead of returning a result.
            Return Me.IsNull(Me.tablePerson.job_titleColumn)
        End Function

        ''' <summary>
        ''' After this call Isjob_titleNull returns True until a value is assigned again.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setjob_titleNull()
            ' Writing to a row that has already been deleted throws
            ' DeletedRowInaccessibleException, just as reading it does. A caller that may meet
            ' removed rows should check RowState before clearing values.
            Me(Me.tablePerson.job_titleColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Acts only on the Person table's preferred_language_code column. System_PersonRow has a
        ''' property with the same column name, but that column belongs to the System_Person table,
        ''' so clearing or checking one never affects the other.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ispreferred_language_codeNull() As Boolean
            ' Only reads and compares. RowState and the stored values stay as they were, so this
            ' check can be called any number of times before or after an edit.
            Return Me.IsNull(Me.tablePerson.preferred_language_codeColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setpreferred_language_codeNull()
            ' A ColumnChanging handler on the table receives DBNull as the proposed value and can
            ' replace it. The row stores whatever value the handler leaves in place.
            Me(Me.tablePerson.preferred_language_codeColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' A typed getter that meets DBNull throws StrongTypingException, as the System_PersonRow
        ''' getters show. Test here first when a column may be empty.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsorganizationNull() As Boolean
            ' Gives the same answer as comparing the stored value with DBNull directly, but the
            ' caller does not need to know the column object or the table.
            Return Me.IsNull(Me.tablePerson.organizationColumn)
        End Function

        ''' <summary>
        ''' Only the row in memory changes. The database sees the cleared value only when the row's
        ''' changes are written back.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetorganizationNull()
            ' On a row that has an Original version, the earlier organization value stays there
            ' until AcceptChanges, so RejectChanges brings it back. A newly added row has no
            ' Original version to restore from.
            Me(Me.tablePerson.organizationColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issystem_use_typeNull() As Boolean
            ' Returns False as soon as a value has been written in memory, even before it is
            ' saved, because the check looks only at the row and never at the database.
            Return Me.IsNull(Me.tablePerson.system_use_typeColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsystem_use_typeNull()
            ' A second call in a row stores DBNull again and raises the column-change events
            ' again, and the value stays the same.
            Me(Me.tablePerson.system_use_typeColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isparty_nameNull() As Boolean
            ' Checks only party_name. A row can hold party_name as DBNull while other Person
            ' columns hold values, so each column must be tested on its own.
            Return Me.IsNull(Me.tablePerson.party_nameColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setparty_nameNull()
            Me(Me.tablePerson.party_nameColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Guid is a value type and cannot hold Nothing, so an absent site id can only be kept as
        ''' DBNull in the row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isaggregate_site_idNull() As Boolean
            ' A Guid cannot be Nothing, so this check is how a caller tells an unset site id from
            ' a stored one without reading the value and handling an exception.
            Return Me.IsNull(Me.tablePerson.aggregate_site_idColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setaggregate_site_idNull()
            ' After this call, reading the column as a Guid fails rather than returning a value,
            ' so code that reads aggregate_site_id must test Isaggregate_site_idNull first.
            Me(Me.tablePerson.aggregate_site_idColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isalt_idNull() As Boolean
            ' Person and System_Person each have an alt_id column, and this check reads only the
            ' Person one.
            Return Me.IsNull(Me.tablePerson.alt_idColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setalt_idNull()
            Me(Me.tablePerson.alt_idColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ispreferred_locatorNull() As Boolean
            ' Returns True when no locator is stored. Test this before reading the column, because
            ' what reads back is DBNull rather than Nothing.
            Return Me.IsNull(Me.tablePerson.preferred_locatorColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setpreferred_locatorNull()
            ' After clearing, Ispreferred_locatorNull returns True, and GetChanges reports the row
            ' until AcceptChanges is called.
            Me(Me.tablePerson.preferred_locatorColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ischange_user_idNull() As Boolean
            Return Me.IsNull(Me.tablePerson.change_user_idColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setchange_user_idNull()
            ' change_user_id and change_datetime are separate columns, and nothing in these
            ' helpers keeps them in step. Code that wants both cleared must call both setters.
            Me(Me.tablePerson.change_user_idColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' As with any column write, this moves an Unchanged row to Modified, so it is picked up by
        ''' GetChanges and by the next update.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ischange_datetimeNull() As Boolean
            ' Returns True when no change time is stored, whatever the state of change_user_id.
            Return Me.IsNull(Me.tablePerson.change_datetimeColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setchange_datetimeNull()
            ' Worked case: after Setchange_user_idNull alone, Ischange_user_idNull returns True,
            ' while Ischange_datetimeNull still returns False if a time was stored.
            Me(Me.tablePerson.change_datetimeColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ismerge_statusNull() As Boolean
            ' Tests merge_status alone. A row can report a stored merge_status while its other
            ' columns are DBNull.
            Return Me.IsNull(Me.tablePerson.merge_statusColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setmerge_statusNull()
            ' The write raises ColumnChanged like any other, so a table-level handler listening
            ' for changes sees merge_status become DBNull at the moment this runs.
            Me(Me.tablePerson.merge_statusColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsIDNumberNull() As Boolean
            Return Me.IsNull(Me.tablePerson.IDNumberColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetIDNumberNull()
            Me(Me.tablePerson.IDNumberColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isfor_party_idNull() As Boolean
            ' A value cleared by Setfor_party_idNull and any other DBNull in the column both read
            ' as True. The check cannot tell how the DBNull got there.
            Return Me.IsNull(Me.tablePerson.for_party_idColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setfor_party_idNull()
            Me(Me.tablePerson.for_party_idColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscontact_role_typeNull() As Boolean
            ' Only contact_role_type is read. The role_start and role_end columns are tested by
            ' their own methods.
            Return Me.IsNull(Me.tablePerson.contact_role_typeColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcontact_role_typeNull()
            Me(Me.tablePerson.contact_role_typeColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' role_start and role_end are cleared independently. Clearing one leaves the other as it
        ''' was.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isrole_startNull() As Boolean
            Return Me.IsNull(Me.tablePerson.role_startColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setrole_startNull()
            ' Clearing role_start while role_end keeps a value leaves a row with an end and no
            ' start. Nothing here rejects that state.
            Me(Me.tablePerson.role_startColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isrole_endNull() As Boolean
            Return Me.IsNull(Me.tablePerson.role_endColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setrole_endNull()
            Me(Me.tablePerson.role_endColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isht35_pkeyNull() As Boolean
            ' Reads ht35_pkey as it is stored in the row. No lookup against any other table is
            ' made.
            Return Me.IsNull(Me.tablePerson.ht35_pkeyColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setht35_pkeyNull()
            Me(Me.tablePerson.ht35_pkeyColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iseducation_levelNull() As Boolean
            Return Me.IsNull(Me.tablePerson.education_levelColumn)
        End Function

        ''' <summary>
        ''' Like every PersonRow helper shown here, this pair works on a single column. The Is
        ''' method only reads it, and the Set method only writes DBNull to it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Seteducation_levelNull()
            ' Stores DBNull through the row indexer, so the table's constraints and events apply
            ' to it exactly as they do to any assigned value.
            Me(Me.tablePerson.education_levelColumn) = System.Convert.DBNull
        End Sub
    End Class

    Partial Public Class System_PersonRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Set once in the constructor and read by every property, so the cast back to the typed
        ''' table happens once per row rather than on every access.
        ''' </summary>
        Private tableSystem_Person As System_PersonDataTable

        ''' <summary>
        ''' Friend, and needs a DataRowBuilder, so rows come from the typed table's NewRow and
        ''' row-loading paths, never from outside the assembly.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            ' VB requires MyBase.New as the first statement. Me.Table only exists once the base
            ' constructor has attached the row to the builder's table, so the cast below depends
            ' on this order.
            MyBase.New(rb)
            ' Throws InvalidCastException if the builder's table is not a System_PersonDataTable.
            Me.tableSystem_Person = CType(Me.Table, System_PersonDataTable)
        End Sub

        ''' <summary>
        ''' Unlike most properties here, this getter has no Try block. A DBNull id surfaces as a
        ''' plain InvalidCastException, not StrongTypingException, so a handler that catches only
        ''' StrongTypingException will miss it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property id() As Global.System.Guid
            Get
                ' Unboxes the stored value as a Guid. A stored Guid comes back as it is, and any
                ' other stored value, DBNull included, fails the cast.
                Return CType(Me(Me.tableSystem_Person.idColumn), Global.System.Guid)
            End Get
            Set(ByVal value As Global.System.Guid)
                ' The Guid is boxed into the row. Like every column write, this raises
                ' ColumnChanging and ColumnChanged, and on an Unchanged row it moves RowState to
                ' Modified.
                Me(Me.tableSystem_Person.idColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Follows the pattern most properties in this class share: the getter casts the stored
        ''' value and turns a DBNull failure into StrongTypingException, and the setter writes the
        ''' value straight to the column.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property person_type() As String
            Get
                ' CType cannot turn DBNull into String and throws InvalidCastException. The catch
                ' rethrows it as StrongTypingException naming the column and table, and keeps the
                ' original exception as the inner one.
                Try
                    Return CType(Me(Me.tableSystem_Person.person_typeColumn), String)
                Catch e As Global.System.InvalidCastException
                    ' DataColumn converts assigned values to its DataType when they are stored, so
                    ' DBNull is the expected cause of a failed cast here. That is why the message
                    ' names DBNull.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'person_type' in table 'System_Person' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Any limit on the text, such as a MaxLength set on the column, is enforced by the
                ' column when the value is stored, not by this setter.
                Me(Me.tableSystem_Person.person_typeColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Byte holds 0 to 255. The setter accepts any value in that range, and nothing in this row
        ''' limits it to a calendar month.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property deceased_date_mo() As Byte
            Get
                ' Only InvalidCastException is caught. Other failures from reading the row, such
                ' as DeletedRowInaccessibleException on a deleted row, reach the caller unchanged.
                Try
                    ' The boxed value goes through the language's Byte conversion, so a stored
                    ' month of 3 returns 3.
                    Return CType(Me(Me.tableSystem_Person.deceased_date_moColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    ' The original InvalidCastException is kept as InnerException, so logging the
                    ' inner exception shows the conversion that failed.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'deceased_date_mo' in table 'System_Person' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                ' The caller's conversion to Byte runs before this setter. Passing 13 stores 13,
                ' while converting an Integer holding 300 with CByte throws OverflowException at
                ' the call site and nothing is written.
                Me(Me.tableSystem_Person.deceased_date_moColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Short holds -32768 to 32767, which bounds any year stored here.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property deceased_date_yr() As Short
            Get
                Try
                    ' A year stored as 1985 reads back as 1985. The value sits boxed in the row
                    ' and is converted back to Short on every read.
                    Return CType(Me(Me.tableSystem_Person.deceased_date_yrColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'deceased_date_yr' in table 'System_Person' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                ' Month and year are separate columns, so setting deceased_date_yr leaves
                ' deceased_date_mo as it was. A row may hold a year with no month.
                Me(Me.tableSystem_Person.deceased_date_yrColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' No Try block. A DBNull here raises InvalidCastException with the language's own message,
        ''' which does not name the column or table.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property deceased() As String
            Get
                ' Code that wants to treat an empty deceased value as absent must catch
                ' InvalidCastException here, or test the column for DBNull before reading.
                Return CType(Me(Me.tableSystem_Person.deceasedColumn), String)
            End Get
            Set(ByVal value As String)
                ' Storing a string replaces a DBNull, after which the getter above returns that
                ' text instead of throwing.
                Me(Me.tableSystem_Person.deceasedColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property last_name() As String
            Get
                Try
                    ' The stored text is returned as it is. No trimming or change of case is done
                    ' here.
                    Return CType(Me(Me.tableSystem_Person.last_nameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'last_name' in table 'System_Person' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' first_name, middle_names and last_name are written one column at a time. Nothing
                ' in this row builds, splits or checks a full name.
                Me(Me.tableSystem_Person.last_nameColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property first_name() As String
            Get
                Try
                    Return CType(Me(Me.tableSystem_Person.first_nameColumn), String)
                Catch e As Global.System.InvalidCastException
                    ' The message names both the column and the table, so a StrongTypingException
                    ' from any getter here points to its column without a stack trace.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'first_name' in table 'System_Person' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSystem_Person.first_nameColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property middle_names() As String
            Get
                Try
                    ' Like the other name parts, middle_names is read as a single string. Nothing
                    ' here divides several names into parts.
                    Return CType(Me(Me.tableSystem_Person.middle_namesColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'middle_names' in table 'System_Person' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSystem_Person.middle_namesColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property national_id() As String
            Get
                Try
                    ' The identifier is read as plain text, and no format test is made on it here.
                    Return CType(Me(Me.tableSystem_Person.national_idColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'national_id' in table 'System_Person' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSystem_Person.national_idColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Birth dates are split across three columns. For example, 7 March 1985 is held as
        ''' birthdate_dy 7, birthdate_mo 3 and birthdate_yr 1985.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property birthdate_dy() As Byte
            Get
                ' Each part is read and checked on its own. When only some parts are set, the set
                ' parts read normally and the empty one throws StrongTypingException.
                Try
                    ' The day, month and year getters do not check one another. Values 30, 2 and
                    ' 1985 all read back without error, and only building a date from them, New
                    ' DateTime(1985, 2, 30), would throw ArgumentOutOfRangeException.
                    Return CType(Me(Me.tableSystem_Person.birthdate_dyColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'birthdate_dy' in table 'System_Person' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                ' Setting the day leaves month and year as they were, so the three parts can be
                ' written in any order. While they change, the row holds a mix of old and new
                ' parts.
                Me(Me.tableSystem_Person.birthdate_dyColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Like birthdate_dy, this Byte setter stores any value from 0 to 255 without checking it
        ''' against a calendar.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property birthdate_mo() As Byte
            Get
                Try
                    ' A stored month of 12 returns 12. The cast does not compare it with the day
                    ' or the year.
                    Return CType(Me(Me.tableSystem_Person.birthdate_moColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    ' Uses the same message pattern as birthdate_dy, so a failure names
                    ' birthdate_mo and shows which of the three date parts is empty.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'birthdate_mo' in table 'System_Person' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableSystem_Person.birthdate_moColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property birthdate_yr() As Short
            Get
                ' Year part of the split birth date. Short, so the same -32768 to 32767 bound as
                ' deceased_date_yr applies.
                Try
                    ' A two-digit year such as 85 is stored and read back as 85. Nothing here
                    ' widens it to four digits.
                    Return CType(Me(Me.tableSystem_Person.birthdate_yrColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'birthdate_yr' in table 'System_Person' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableSystem_Person.birthdate_yrColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property suffix() As String
            Get
                Try
                    ' suffix, honorific and preferred_name each follow the same cast-and-rethrow
                    ' path, with the column's own name in the message.
                    Return CType(Me(Me.tableSystem_Person.suffixColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'suffix' in table 'System_Person' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Any string, including one with leading or trailing spaces, is stored exactly as
                ' passed.
                Me(Me.tableSystem_Person.suffixColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property honorific() As String
            Get
                Try
                    Return CType(Me(Me.tableSystem_Person.honorificColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'honorific' in table 'System_Person' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSystem_Person.honorificColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property preferred_name() As String
            Get
                Try
                    ' preferred_name is a separate column from first_name. Reading one never falls
                    ' back to the other when it is empty.
                    Return CType(Me(Me.tableSystem_Person.preferred_nameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'preferred_name' in table 'System_Person' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSystem_Person.preferred_nameColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' This is the System_Person gender column. SetgenderNull on PersonRow clears the Person
        ''' table's column and does not change this one.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property gender() As String
            Get
                Try
                    Return CType(Me(Me.tableSystem_Person.genderColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'gender' in table 'System_Person' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSystem_Person.genderColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' job_title, organization and party_name also exist as Person columns with their own null
        ''' helpers. These System_Person properties read and write separate columns.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property job_title() As String
            Get
                Try
                    Return CType(Me(Me.tableSystem_Person.job_titleColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'job_title' in table 'System_Person' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSystem_Person.job_titleColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property preferred_language_code() As String
            Get
                Try
                    Return CType(Me(Me.tableSystem_Person.preferred_language_codeColumn), String)
                Catch e As Global.System.InvalidCastException
                    ' The literal is split across two lines and joined with &. The resulting
                    ' message has the same form as the other columns' messages.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'preferred_language_code' in table 'System_Person' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' The code is stored exactly as passed. No check against any list of language
                ' codes is made here.
                Me(Me.tableSystem_Person.preferred_language_codeColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property organization() As String
            Get
                Try
                    Return CType(Me(Me.tableSystem_Person.organizationColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'organization' in table 'System_Person' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSystem_Person.organizationColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' system_use_type is stored as text, and this row checks it against no set of allowed
        ''' values.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property system_use_type() As String
            Get
                Try
                    Return CType(Me(Me.tableSystem_Person.system_use_typeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'system_use_type' in table 'System_Person' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSystem_Person.system_use_typeColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property party_name() As String
            Get
                Try
                    Return CType(Me(Me.tableSystem_Person.party_nameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'party_name' in table 'System_Person' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Writing party_name here changes only this System_Person row. The Person table's
                ' party_name column is not updated with it.
                Me(Me.tableSystem_Person.party_nameColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Same Guid type as id, but wrapped in Try. A DBNull here raises StrongTypingException,
        ''' while a DBNull id raises a bare InvalidCastException.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property aggregate_site_id() As Global.System.Guid
            Get
                ' The cast to Guid fails on DBNull the same way the string casts do, so the same
                ' catch-and-rethrow applies.
                Try
                    Return CType(Me(Me.tableSystem_Person.aggregate_site_idColumn), Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'aggregate_site_id' in table 'System_Person' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Global.System.Guid)
                ' A Guid argument can never carry DBNull, so this setter always stores a value and
                ' cannot be used to clear the column.
                Me(Me.tableSystem_Person.aggregate_site_idColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' alt_id is read as text, independent of id. Nothing here links the two values.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property alt_id() As String
            Get
                Try
                    Return CType(Me(Me.tableSystem_Person.alt_idColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'alt_id' in table 'System_Person' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSystem_Person.alt_idColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' No Try block, like id and deceased. A DBNull here raises InvalidCastException directly.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property visibility() As Short
            Get
                ' The boxed value is converted to Short, so a stored 1 reads back as 1. DBNull
                ' throws because no catch wraps this line.
                Return CType(Me(Me.tableSystem_Person.visibilityColumn), Short)
            End Get
            Set(ByVal value As Short)
                ' Values outside -32768 to 32767 cannot reach this setter, because the Short
                ' parameter rejects them at the caller.
                Me(Me.tableSystem_Person.visibilityColumn) = value
            End Set
        End Property
    End Class

End Class
End Namespace
