Option Strict Off
Option Explicit On

Partial Public Class DsPhysician
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BabyInfoRow
        Inherits Global.System.Data.DataRow
        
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
        Public Property HeadResultIn() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.HeadResultInColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HeadResultIn' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.HeadResultInColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HeadResultOut() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.HeadResultOutColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HeadResultOut' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.HeadResultOutColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property contact_baby_id() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.contact_baby_idColumn),System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'contact_baby_id' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.contact_baby_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PC_id() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.PC_idColumn),System.Guid)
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
        Public Property Physician_id() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.Physician_idColumn),System.Guid)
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
        Public Function Isbaby_nameNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.baby_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setbaby_nameNull()
            Me(Me.tableBabyInfo.baby_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isbirth_dateNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.birth_dateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setbirth_dateNull()
            Me(Me.tableBabyInfo.birth_dateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismedical_idNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.medical_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmedical_idNull()
            Me(Me.tableBabyInfo.medical_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isstage1_L_TestDateNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.stage1_L_TestDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setstage1_L_TestDateNull()
            Me(Me.tableBabyInfo.stage1_L_TestDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isstage1_L_TestTypeNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.stage1_L_TestTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setstage1_L_TestTypeNull()
            Me(Me.tableBabyInfo.stage1_L_TestTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isstage1_L_TestResultNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.stage1_L_TestResultColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setstage1_L_TestResultNull()
            Me(Me.tableBabyInfo.stage1_L_TestResultColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isstage1_R_TestDateNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.stage1_R_TestDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setstage1_R_TestDateNull()
            Me(Me.tableBabyInfo.stage1_R_TestDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isstage1_R_TestTypeNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.stage1_R_TestTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setstage1_R_TestTypeNull()
            Me(Me.tableBabyInfo.stage1_R_TestTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isstage1_R_TestResultNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.stage1_R_TestResultColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setstage1_R_TestResultNull()
            Me(Me.tableBabyInfo.stage1_R_TestResultColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isstage2_L_TestDateNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.stage2_L_TestDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setstage2_L_TestDateNull()
            Me(Me.tableBabyInfo.stage2_L_TestDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isstage2_L_TestTypeNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.stage2_L_TestTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setstage2_L_TestTypeNull()
            Me(Me.tableBabyInfo.stage2_L_TestTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isstage2_L_TestResultNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.stage2_L_TestResultColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setstage2_L_TestResultNull()
            Me(Me.tableBabyInfo.stage2_L_TestResultColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isstage2_R_TestDateNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.stage2_R_TestDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setstage2_R_TestDateNull()
            Me(Me.tableBabyInfo.stage2_R_TestDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isstage2_R_TestTypeNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.stage2_R_TestTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setstage2_R_TestTypeNull()
            Me(Me.tableBabyInfo.stage2_R_TestTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isstage2_R_TestResultNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.stage2_R_TestResultColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setstage2_R_TestResultNull()
            Me(Me.tableBabyInfo.stage2_R_TestResultColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isbaby_tracking_statusNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.baby_tracking_statusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setbaby_tracking_statusNull()
            Me(Me.tableBabyInfo.baby_tracking_statusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHeadResultInNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.HeadResultInColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHeadResultInNull()
            Me(Me.tableBabyInfo.HeadResultInColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHeadResultOutNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.HeadResultOutColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHeadResultOutNull()
            Me(Me.tableBabyInfo.HeadResultOutColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscontact_baby_idNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.contact_baby_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcontact_baby_idNull()
            Me(Me.tableBabyInfo.contact_baby_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPC_idNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.PC_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPC_idNull()
            Me(Me.tableBabyInfo.PC_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPC_last_nameNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.PC_last_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPC_last_nameNull()
            Me(Me.tableBabyInfo.PC_last_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPC_first_nameNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.PC_first_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPC_first_nameNull()
            Me(Me.tableBabyInfo.PC_first_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPC_ph_numberNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.PC_ph_numberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPC_ph_numberNull()
            Me(Me.tableBabyInfo.PC_ph_numberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPC_line_1Null() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.PC_line_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPC_line_1Null()
            Me(Me.tableBabyInfo.PC_line_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPC_line_2Null() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.PC_line_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPC_line_2Null()
            Me(Me.tableBabyInfo.PC_line_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPC_line_3Null() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.PC_line_3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPC_line_3Null()
            Me(Me.tableBabyInfo.PC_line_3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPC_cityNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.PC_cityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPC_cityNull()
            Me(Me.tableBabyInfo.PC_cityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPC_stateNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.PC_stateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPC_stateNull()
            Me(Me.tableBabyInfo.PC_stateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPC_zipNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.PC_zipColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPC_zipNull()
            Me(Me.tableBabyInfo.PC_zipColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPC_languageNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.PC_languageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPC_languageNull()
            Me(Me.tableBabyInfo.PC_languageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge_in_weeksNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.Age_in_weeksColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge_in_weeksNull()
            Me(Me.tableBabyInfo.Age_in_weeksColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPhysician_idNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.Physician_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPhysician_idNull()
            Me(Me.tableBabyInfo.Physician_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPhysician_last_nameNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.Physician_last_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPhysician_last_nameNull()
            Me(Me.tableBabyInfo.Physician_last_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPhysician_first_nameNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.Physician_first_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPhysician_first_nameNull()
            Me(Me.tableBabyInfo.Physician_first_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isbirth_facility_nameNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.birth_facility_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setbirth_facility_nameNull()
            Me(Me.tableBabyInfo.birth_facility_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnurseryNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.nurseryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnurseryNull()
            Me(Me.tableBabyInfo.nurseryColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class Inp_summaryRow
        Inherits Global.System.Data.DataRow
        
        Private tableInp_summary As Inp_summaryDataTable
        
    End Class
    
End Class
