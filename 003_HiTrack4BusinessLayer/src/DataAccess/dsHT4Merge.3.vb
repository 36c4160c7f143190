' Gives typed column access to rows of two tables in the dsHT4Merge data set, Insurance_Policy and
' Letter_Copy. Each row caches its owning typed table when it is built, then reads and writes
' cells through that table's DataColumn objects. Getters for nullable columns turn the
' InvalidCastException raised by a DBNull cell into a StrongTypingException that names the column
' and table. Paired IsXNull and SetXNull methods let callers test or clear such a cell before
' reading it. A BabyRow property on each class follows a named data relation to the parent Baby
' row. Option Strict Off lets the CType calls below convert boxed cell values at run time.
Option Strict Off
Option Explicit On


Namespace DataAccess
Partial Public Class dsHT4Merge
    Inherits BaseDataSet
    
    Partial Public Class Insurance_PolicyRow
        Inherits System.Data.DataRow
        
        ''' <summary>
        ''' Typed handle to the table that owns this row, set once in the constructor. Every
        ''' property and null helper below reaches its column through this field, so the row must
        ''' belong to an Insurance_PolicyDataTable or the constructor's cast fails.
        ''' </summary>
        Private tableInsurance_Policy As Insurance_PolicyDataTable
        
        ''' <summary>
        ''' Friend, so code outside the assembly cannot call this constructor. Rows come from the
        ''' DataTable's own row creation (NewRow), which supplies the DataRowBuilder.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            ' The base constructor binds the row to its table, and Me.Table is set only by this
            ' call, so the cast on the next line has to follow it.
            MyBase.New(rb)
            ' CType throws InvalidCastException if the builder belongs to a table of another type.
            ' Caching the typed table here spares a cast on each later column access.
            Me.tableInsurance_Policy = CType(Me.Table,Insurance_PolicyDataTable)
        End Sub
        
        ''' <summary>
        ''' Row identifier column. Unlike the nullable columns further down, the getter has no
        ''' DBNull guard, so a DBNull cell surfaces as a plain InvalidCastException rather than a
        ''' StrongTypingException.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property id() As System.Guid
            Get
                ' Indexing by the DataColumn object avoids a name lookup on each read, and CType
                ' unboxes the stored Guid.
                Return CType(Me(Me.tableInsurance_Policy.idColumn),System.Guid)
            End Get
            Set
                ' Writing through the DataRow indexer runs the usual DataRow change handling: the
                ' value is checked against the column's DataType, column-changing events fire, and
                ' the row state is updated.
                Me(Me.tableInsurance_Policy.idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Another unguarded Guid column, so reading it when the cell is DBNull gives an
        ''' InvalidCastException with no column name in the message.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property baby_id() As System.Guid
            Get
                Return CType(Me(Me.tableInsurance_Policy.baby_idColumn),System.Guid)
            End Get
            Set
                Me(Me.tableInsurance_Policy.baby_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' First nullable column of this row. Test Ispolicy_holder_idNull before reading, because a
        ''' DBNull cell makes this getter throw.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property policy_holder_id() As System.Guid
            Get
                ' The Try exists only to translate the failure: CType of DBNull to Guid throws
                ' InvalidCastException, which the Catch rethrows with the original kept as the
                ' inner exception.
                Try 
                    Return CType(Me(Me.tableInsurance_Policy.policy_holder_idColumn),System.Guid)
                Catch e As System.InvalidCastException
                    ' Any InvalidCastException from the cast above lands here and gets this
                    ' message, which names the column and table so the caller can tell which cell
                    ' was empty.
                    Throw New System.Data.StrongTypingException("The value for column 'policy_holder_id' in table 'Insurance_Policy' is DBNull.", e)
                End Try
            End Get
            Set
                ' The typed setter takes a Guid, which can never be DBNull; use
                ' Setpolicy_holder_idNull to clear the cell.
                Me(Me.tableInsurance_Policy.policy_holder_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String columns follow the same pattern. An empty string and DBNull are distinct values,
        ''' and only DBNull makes the getter throw.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property insurance_carrier_id() As String
            Get
                Try 
                    ' Under Option Strict Off, CType to String uses the Visual Basic run-time
                    ' conversion, which rejects DBNull with InvalidCastException; that is what
                    ' routes a DBNull cell into the Catch.
                    Return CType(Me(Me.tableInsurance_Policy.insurance_carrier_idColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'insurance_carrier_id' in table 'Insurance_Policy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInsurance_Policy.insurance_carrier_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable text column, read and written the same way as insurance_carrier_id; check
        ''' Isgroup_numberNull before reading.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property group_number() As String
            Get
                Try 
                    Return CType(Me(Me.tableInsurance_Policy.group_numberColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'group_number' in table 'Insurance_Policy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInsurance_Policy.group_numberColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable text column; Ispolicy_numberNull and Setpolicy_numberNull below are its test
        ''' and clear pair.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property policy_number() As String
            Get
                Try 
                    Return CType(Me(Me.tableInsurance_Policy.policy_numberColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'policy_number' in table 'Insurance_Policy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInsurance_Policy.policy_numberColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable text column; reading it with a DBNull cell throws StrongTypingException, so
        ''' pair it with Isinsurance_typeNull.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property insurance_type() As String
            Get
                Try 
                    Return CType(Me(Me.tableInsurance_Policy.insurance_typeColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'insurance_type' in table 'Insurance_Policy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInsurance_Policy.insurance_typeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date getter: CType converts the boxed DateTime, and a DBNull cell ends in the same
        ''' StrongTypingException as the string columns. There is no typed way to hold "no date"
        ''' other than DBNull, which Setchange_datetimeNull writes.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_datetime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableInsurance_Policy.change_datetimeColumn),Date)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'change_datetime' in table 'Insurance_Policy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInsurance_Policy.change_datetimeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable text column, stored alongside change_datetime; each has its own independent
        ''' null state.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_user_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableInsurance_Policy.change_user_idColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'change_user_id' in table 'Insurance_Policy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInsurance_Policy.change_user_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The status is returned as a Byte, so a stored value can only be read back in the range 0
        ''' to 255. This code gives no meaning to particular values.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property merge_status() As Byte
            Get
                Try 
                    ' CType to Byte goes through the run-time conversion under Option Strict Off,
                    ' so a DBNull cell raises InvalidCastException here and reaches the Catch.
                    Return CType(Me(Me.tableInsurance_Policy.merge_statusColumn),Byte)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'merge_status' in table 'Insurance_Policy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInsurance_Policy.merge_statusColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Worked case: if the ht35_pkey cell is DBNull, Isht35_pkeyNull returns True and reading
        ''' ht35_pkey throws StrongTypingException. After ht35_pkey = 42, the check returns False
        ''' and the getter returns 42. Setht35_pkeyNull puts the cell back to DBNull.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ht35_pkey() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInsurance_Policy.ht35_pkeyColumn),Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'ht35_pkey' in table 'Insurance_Policy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInsurance_Policy.ht35_pkeyColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the BabyInsurance_Policy relation instead of a column. The getter returns the
        ''' matching parent row, or Nothing when no parent matches, and the setter makes the given
        ''' row the parent.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BabyRow() As BabyRow
            Get
                ' The relation is looked up by name on each access, so this string must match the
                ' name registered in the table's ParentRelations. CType of Nothing yields Nothing
                ' when no parent row matches.
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("BabyInsurance_Policy")),BabyRow)
            End Get
            Set
                ' SetParentRow copies the parent's key values into this row's child columns of the
                ' relation, so assigning a BabyRow changes this row's link cells rather than
                ' storing a reference.
                Me.SetParentRow(value, Me.Table.ParentRelations("BabyInsurance_Policy"))
            End Set
        End Property
        
        ''' <summary>
        ''' Null test to call before the policy_holder_id getter. IsNull inspects the cell without
        ''' any cast, so it does not throw for a DBNull cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ispolicy_holder_idNull() As Boolean
            Return Me.IsNull(Me.tableInsurance_Policy.policy_holder_idColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setpolicy_holder_idNull()
            ' System.Convert.DBNull is the DBNull value. Writing it is the only way to empty this
            ' Guid column through the typed API, since the typed setter accepts only a Guid.
            Me(Me.tableInsurance_Policy.policy_holder_idColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isinsurance_carrier_idNull() As Boolean
            ' Call this before reading insurance_carrier_id. It returns False for an empty string,
            ' which is a stored value and not DBNull.
            Return Me.IsNull(Me.tableInsurance_Policy.insurance_carrier_idColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setinsurance_carrier_idNull()
            ' Clears the cell to DBNull. Afterwards Isinsurance_carrier_idNull returns True and
            ' the insurance_carrier_id getter throws until a new value is set.
            Me(Me.tableInsurance_Policy.insurance_carrier_idColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isgroup_numberNull() As Boolean
            ' Guard for the group_number getter; it answers True only for DBNull, not for an empty
            ' string.
            Return Me.IsNull(Me.tableInsurance_Policy.group_numberColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setgroup_numberNull()
            Me(Me.tableInsurance_Policy.group_numberColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ispolicy_numberNull() As Boolean
            ' Guard for the policy_number getter, with the same DBNull-only meaning as the other
            ' Is...Null tests.
            Return Me.IsNull(Me.tableInsurance_Policy.policy_numberColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setpolicy_numberNull()
            Me(Me.tableInsurance_Policy.policy_numberColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isinsurance_typeNull() As Boolean
            ' Guard for the insurance_type getter; call it before reading to avoid
            ' StrongTypingException.
            Return Me.IsNull(Me.tableInsurance_Policy.insurance_typeColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setinsurance_typeNull()
            Me(Me.tableInsurance_Policy.insurance_typeColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ischange_datetimeNull() As Boolean
            ' The only way to learn whether change_datetime is set, since the Date getter has no
            ' in-range value that means "no date".
            Return Me.IsNull(Me.tableInsurance_Policy.change_datetimeColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setchange_datetimeNull()
            ' Empties change_datetime; a later read throws until a Date is assigned again.
            Me(Me.tableInsurance_Policy.change_datetimeColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ischange_user_idNull() As Boolean
            ' Guard for change_user_id; it is independent of the change_datetime null state.
            Return Me.IsNull(Me.tableInsurance_Policy.change_user_idColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setchange_user_idNull()
            Me(Me.tableInsurance_Policy.change_user_idColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ismerge_statusNull() As Boolean
            ' Tells an unset status apart from a status of 0, which the Byte getter alone cannot
            ' express once a value exists.
            Return Me.IsNull(Me.tableInsurance_Policy.merge_statusColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setmerge_statusNull()
            ' Clears merge_status to DBNull; afterwards the getter throws rather than returning 0.
            Me(Me.tableInsurance_Policy.merge_statusColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isht35_pkeyNull() As Boolean
            ' Guard for ht35_pkey; see the worked case on the property above.
            Return Me.IsNull(Me.tableInsurance_Policy.ht35_pkeyColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setht35_pkeyNull()
            Me(Me.tableInsurance_Policy.ht35_pkeyColumn) = System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class Letter_CopyRow
        Inherits System.Data.DataRow
        
        ''' <summary>
        ''' Typed handle to the owning Letter_CopyDataTable, set once in the constructor and used by
        ''' every accessor below to reach its column.
        ''' </summary>
        Private tableLetter_Copy As Letter_CopyDataTable
        
        ''' <summary>
        ''' Friend constructor; rows come from the table's NewRow, which supplies the
        ''' DataRowBuilder.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            ' Binds the row to its table first, so Me.Table is available for the cast that
            ' follows.
            MyBase.New(rb)
            ' Fails with InvalidCastException if the row's table is not a Letter_CopyDataTable;
            ' the cached result saves a cast on each column access.
            Me.tableLetter_Copy = CType(Me.Table,Letter_CopyDataTable)
        End Sub
        
        ''' <summary>
        ''' Row identifier of a letter copy. As in Insurance_PolicyRow, there is no DBNull guard
        ''' here, so a DBNull cell gives a plain InvalidCastException.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property id() As System.Guid
            Get
                Return CType(Me(Me.tableLetter_Copy.idColumn),System.Guid)
            End Get
            Set
                Me(Me.tableLetter_Copy.idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable string column. Reading it with a DBNull cell throws StrongTypingException, so
        ''' test Isletter_idNull first.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property letter_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableLetter_Copy.letter_idColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'letter_id' in table 'Letter_Copy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLetter_Copy.letter_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable string column with its own Iscontact_idNull and Setcontact_idNull pair below.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property contact_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableLetter_Copy.contact_idColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'contact_id' in table 'Letter_Copy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLetter_Copy.contact_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike Insurance_PolicyRow.baby_id, this Guid getter is guarded and Setbaby_idNull can
        ''' store DBNull, so a letter copy row may have no baby id. Check Isbaby_idNull before
        ''' reading.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property baby_id() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableLetter_Copy.baby_idColumn),System.Guid)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'baby_id' in table 'Letter_Copy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLetter_Copy.baby_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable text column. Islanguage_codeNull at the end of this class is its guard.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property language_code() As String
            Get
                Try 
                    Return CType(Me(Me.tableLetter_Copy.language_codeColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'language_code' in table 'Letter_Copy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLetter_Copy.language_codeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' generated_on, printed_on and sent_on are three separate nullable dates. Each getter
        ''' throws StrongTypingException when its own cell is DBNull, whatever the other two hold.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property generated_on() As Date
            Get
                Try 
                    Return CType(Me(Me.tableLetter_Copy.generated_onColumn),Date)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'generated_on' in table 'Letter_Copy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLetter_Copy.generated_onColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable date, independent of generated_on; a row can hold one date set and the other
        ''' DBNull.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property printed_on() As Date
            Get
                Try 
                    Return CType(Me(Me.tableLetter_Copy.printed_onColumn),Date)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'printed_on' in table 'Letter_Copy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLetter_Copy.printed_onColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable date, read and written like the two above.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sent_on() As Date
            Get
                Try 
                    Return CType(Me(Me.tableLetter_Copy.sent_onColumn),Date)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'sent_on' in table 'Letter_Copy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLetter_Copy.sent_onColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable change time of this row, read like the other dates.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_datetime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableLetter_Copy.change_datetimeColumn),Date)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'change_datetime' in table 'Letter_Copy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLetter_Copy.change_datetimeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable text column, stored alongside change_datetime.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_user_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableLetter_Copy.change_user_idColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'change_user_id' in table 'Letter_Copy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLetter_Copy.change_user_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable text column, treated like every other string here: DBNull throws on read, while
        ''' an empty string is returned as is.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property archive_file() As String
            Get
                Try 
                    Return CType(Me(Me.tableLetter_Copy.archive_fileColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'archive_file' in table 'Letter_Copy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLetter_Copy.archive_fileColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Byte-typed status, so readable values lie in 0 to 255. A DBNull cell throws on read
        ''' rather than returning 0.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property merge_status() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableLetter_Copy.merge_statusColumn),Byte)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'merge_status' in table 'Letter_Copy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLetter_Copy.merge_statusColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer column with the same DBNull handling as ht35_pkey in Insurance_PolicyRow.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ht35_pkey() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableLetter_Copy.ht35_pkeyColumn),Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'ht35_pkey' in table 'Letter_Copy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLetter_Copy.ht35_pkeyColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable text column.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property facility_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableLetter_Copy.facility_idColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'facility_id' in table 'Letter_Copy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLetter_Copy.facility_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Held as a String, not a Boolean, so any test on this value compares text, and DBNull
        ''' still throws on read.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property inQueue() As String
            Get
                Try 
                    Return CType(Me(Me.tableLetter_Copy.inQueueColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'inQueue' in table 'Letter_Copy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLetter_Copy.inQueueColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the BabyLetter_Copy relation to the parent row, returning Nothing when none
        ''' matches. The setter copies the parent's key into this row's child columns of the
        ''' relation.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BabyRow() As BabyRow
            Get
                ' The relation name must match the one registered in this table's ParentRelations;
                ' it is looked up on each access.
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("BabyLetter_Copy")),BabyRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("BabyLetter_Copy"))
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isletter_idNull() As Boolean
            ' Guard for the letter_id getter; True only when the cell holds DBNull.
            Return Me.IsNull(Me.tableLetter_Copy.letter_idColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setletter_idNull()
            ' Clears letter_id to DBNull; the getter throws until a new string is assigned.
            Me(Me.tableLetter_Copy.letter_idColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscontact_idNull() As Boolean
            ' Guard for the contact_id getter.
            Return Me.IsNull(Me.tableLetter_Copy.contact_idColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcontact_idNull()
            Me(Me.tableLetter_Copy.contact_idColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isbaby_idNull() As Boolean
            ' Guard for the nullable baby_id of a letter copy; returns True when no baby id is
            ' stored.
            Return Me.IsNull(Me.tableLetter_Copy.baby_idColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setbaby_idNull()
            ' Writes DBNull to baby_id, the only way to clear it, since the typed setter takes a
            ' Guid.
            Me(Me.tableLetter_Copy.baby_idColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Islanguage_codeNull() As Boolean
            ' Guard for the language_code getter; it does not treat an empty string as null.
            Return Me.IsNull(Me.tableLetter_Copy.language_codeColumn)
        End Function
        
    End Class
    
End Class
End Namespace
