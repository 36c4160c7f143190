Option Strict Off
Option Explicit On

Partial Public Class DsIndividualDiagnostic
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BabyInfoDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private Sub InitClass()
            Me.columnbaby_last_name = New Global.System.Data.DataColumn("baby_last_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbaby_last_name)
            Me.columnbaby_first_name = New Global.System.Data.DataColumn("baby_first_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbaby_first_name)
            Me.columnbirth_date = New Global.System.Data.DataColumn("birth_date", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbirth_date)
            Me.columnbaby_id = New Global.System.Data.DataColumn("baby_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbaby_id)
            Me.columnPC_id = New Global.System.Data.DataColumn("PC_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPC_id)
            Me.columnPC_last_name = New Global.System.Data.DataColumn("PC_last_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPC_last_name)
            Me.columnPC_first_name = New Global.System.Data.DataColumn("PC_first_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPC_first_name)
            Me.columnPC_ph_number = New Global.System.Data.DataColumn("PC_ph_number", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPC_ph_number)
            Me.columnPC_line_1 = New Global.System.Data.DataColumn("PC_line_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPC_line_1)
            Me.columnPC_line_2 = New Global.System.Data.DataColumn("PC_line_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPC_line_2)
            Me.columnPC_line_3 = New Global.System.Data.DataColumn("PC_line_3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPC_line_3)
            Me.columnPC_city = New Global.System.Data.DataColumn("PC_city", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPC_city)
            Me.columnPC_state = New Global.System.Data.DataColumn("PC_state", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPC_state)
            Me.columnPC_zip = New Global.System.Data.DataColumn("PC_zip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPC_zip)
            Me.columnPC_language = New Global.System.Data.DataColumn("PC_language", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPC_language)
            Me.columnAge_in_weeks = New Global.System.Data.DataColumn("Age_in_weeks", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge_in_weeks)
            Me.columnPhysician_id = New Global.System.Data.DataColumn("Physician_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhysician_id)
            Me.columnPhysician_last_name = New Global.System.Data.DataColumn("Physician_last_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhysician_last_name)
            Me.columnPhysician_first_name = New Global.System.Data.DataColumn("Physician_first_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhysician_first_name)
            Me.columnbirth_facility_name = New Global.System.Data.DataColumn("birth_facility_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbirth_facility_name)
            Me.columnnursery = New Global.System.Data.DataColumn("nursery", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnursery)
            Me.columnbaby_race = New Global.System.Data.DataColumn("baby_race", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbaby_race)
            Me.columnICU_days = New Global.System.Data.DataColumn("ICU_days", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnICU_days)
            Me.columnbaby_tracking_status = New Global.System.Data.DataColumn("baby_tracking_status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbaby_tracking_status)
            Me.columnIDNumber = New Global.System.Data.DataColumn("IDNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDNumber)
            Me.columnbrn = New Global.System.Data.DataColumn("brn", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbrn)
            Me.columnrelationship = New Global.System.Data.DataColumn("relationship", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrelationship)
            Me.columnPhysician_ph_number = New Global.System.Data.DataColumn("Physician_ph_number", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhysician_ph_number)
            Me.columnPhysician_line_1 = New Global.System.Data.DataColumn("Physician_line_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhysician_line_1)
            Me.columnPhysician_line_2 = New Global.System.Data.DataColumn("Physician_line_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhysician_line_2)
            Me.columnPhysician_line_3 = New Global.System.Data.DataColumn("Physician_line_3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhysician_line_3)
            Me.columnPhysician_city = New Global.System.Data.DataColumn("Physician_city", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhysician_city)
            Me.columnPhysician_state = New Global.System.Data.DataColumn("Physician_state", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhysician_state)
            Me.columnPhysician_zip = New Global.System.Data.DataColumn("Physician_zip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhysician_zip)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnbaby_id}, false))
            Me.columnbaby_id.Unique = true
        End Sub
        
        Public Function NewBabyInfoRow() As BabyInfoRow
            Return CType(Me.NewRow,BabyInfoRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BabyInfoRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BabyInfoRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent BabyInfoRowChanged(Me, New BabyInfoRowChangeEvent(CType(e.Row,BabyInfoRow), e.Action))
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent BabyInfoRowChanging(Me, New BabyInfoRowChangeEvent(CType(e.Row,BabyInfoRow), e.Action))
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent BabyInfoRowDeleted(Me, New BabyInfoRowChangeEvent(CType(e.Row,BabyInfoRow), e.Action))
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent BabyInfoRowDeleting(Me, New BabyInfoRowChangeEvent(CType(e.Row,BabyInfoRow), e.Action))
        End Sub
        
        Public Sub RemoveBabyInfoRow(ByVal row As BabyInfoRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
    <System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class BabyInfoRow
        Inherits Global.System.Data.DataRow
        
        Private tableBabyInfo As BabyInfoDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBabyInfo = CType(Me.Table,BabyInfoDataTable)
        End Sub
        
        Public Property baby_last_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.baby_last_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.baby_last_nameColumn) = value
            End Set
        End Property
        
        Public Property baby_first_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.baby_first_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.baby_first_nameColumn) = value
            End Set
        End Property
        
        Public Property birth_date() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.birth_dateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.birth_dateColumn) = value
            End Set
        End Property
        
        Public Property baby_id() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.baby_idColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.baby_idColumn) = value
            End Set
        End Property
        
        Public Property PC_id() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.PC_idColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.PC_idColumn) = value
            End Set
        End Property
        
        Public Property PC_last_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.PC_last_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.PC_last_nameColumn) = value
            End Set
        End Property
        
        Public Property PC_first_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.PC_first_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.PC_first_nameColumn) = value
            End Set
        End Property
        
        Public Property PC_ph_number() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.PC_ph_numberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.PC_ph_numberColumn) = value
            End Set
        End Property
        
        Public Property PC_line_1() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.PC_line_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.PC_line_1Column) = value
            End Set
        End Property
        
        Public Property PC_line_2() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.PC_line_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.PC_line_2Column) = value
            End Set
        End Property
        
        Public Property PC_line_3() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.PC_line_3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.PC_line_3Column) = value
            End Set
        End Property
        
        Public Property PC_city() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.PC_cityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.PC_cityColumn) = value
            End Set
        End Property
        
        Public Property PC_state() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.PC_stateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.PC_stateColumn) = value
            End Set
        End Property
        
        Public Property PC_zip() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.PC_zipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.PC_zipColumn) = value
            End Set
        End Property
        
        Public Property PC_language() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.PC_languageColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.PC_languageColumn) = value
            End Set
        End Property
        
        Public Property Age_in_weeks() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.Age_in_weeksColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.Age_in_weeksColumn) = value
            End Set
        End Property
        
        Public Property Physician_id() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.Physician_idColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.Physician_idColumn) = value
            End Set
        End Property
        
        Public Property Physician_last_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.Physician_last_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.Physician_last_nameColumn) = value
            End Set
        End Property
        
        Public Property Physician_first_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.Physician_first_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.Physician_first_nameColumn) = value
            End Set
        End Property
        
        Public Property birth_facility_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.birth_facility_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.birth_facility_nameColumn) = value
            End Set
        End Property
        
        Public Property nursery() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.nurseryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.nurseryColumn) = value
            End Set
        End Property
        
        Public Property baby_race() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.baby_raceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.baby_raceColumn) = value
            End Set
        End Property
        
        Public Property ICU_days() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.ICU_daysColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.ICU_daysColumn) = value
            End Set
        End Property
        
        Public Property baby_tracking_status() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.baby_tracking_statusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.baby_tracking_statusColumn) = value
            End Set
        End Property
        
        Public Property IDNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.IDNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.IDNumberColumn) = value
            End Set
        End Property
        
        Public Property brn() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.brnColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.brnColumn) = value
            End Set
        End Property
        
        Public Property relationship() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.relationshipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.relationshipColumn) = value
            End Set
        End Property
        
        Public Property Physician_ph_number() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.Physician_ph_numberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.Physician_ph_numberColumn) = value
            End Set
        End Property
        
        Public Property Physician_line_1() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.Physician_line_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.Physician_line_1Column) = value
            End Set
        End Property
        
        Public Property Physician_line_2() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.Physician_line_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.Physician_line_2Column) = value
            End Set
        End Property
        
        Public Property Physician_line_3() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.Physician_line_3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.Physician_line_3Column) = value
            End Set
        End Property
        
        Public Property Physician_city() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.Physician_cityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.Physician_cityColumn) = value
            End Set
        End Property
        
        Public Property Physician_state() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.Physician_stateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.Physician_stateColumn) = value
            End Set
        End Property
        
        Public Property Physician_zip() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.Physician_zipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.Physician_zipColumn) = value
            End Set
        End Property
        
        Public Function Isbaby_last_nameNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.baby_last_nameColumn)
        End Function
        
        Public Sub Setbaby_last_nameNull()
            Me(Me.tableBabyInfo.baby_last_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isbaby_first_nameNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.baby_first_nameColumn)
        End Function
        
        Public Sub Setbaby_first_nameNull()
            Me(Me.tableBabyInfo.baby_first_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isbirth_dateNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.birth_dateColumn)
        End Function
        
        Public Sub Setbirth_dateNull()
            Me(Me.tableBabyInfo.birth_dateColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isbaby_idNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.baby_idColumn)
        End Function
        
        Public Sub Setbaby_idNull()
            Me(Me.tableBabyInfo.baby_idColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
