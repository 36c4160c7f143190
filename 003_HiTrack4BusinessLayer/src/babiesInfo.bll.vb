' Works with one baby's detail record and its insurance policy for the baby detail dialog. Two
' long-lived typed datasets hold the state. The baby detail dataset is filled by getBabyDetail,
' and the insert, update and delete methods stage their rows in it under the table name
' procBabyDetailSelect before saving. The insurance dataset is filled by LoadInsuranceForBaby and
' is then edited, extended or emptied by SaveInsuranceForBaby and ClearInsuranceForBaby. Drop-down
' lists and advanced party details are read separately into fresh DataSets straight from the
' connection string.
Imports System.Data.SqlClient
Imports HiTrack_4.BusinessLayer.DataAccess


Public Class babyDetail

    Private m_conn As String
    ''' <summary>
    ''' Shared by getBabyDetail and the insert, update and delete methods: getBabyDetail clears and
    ''' refills it, and the write methods stage their changes in it before saving.
    ''' </summary>
    Private m_babyDetailDataSet As BabyDetailDataSet
    ''' <summary>
    ''' Holds the insurance rows last loaded by LoadInsuranceForBaby; SaveInsuranceForBaby and
    ''' ClearInsuranceForBaby act on those rows, so for an existing baby the load must come first.
    ''' </summary>
    Private m_InsDataSet As InsuranceDataSet
    ''' <summary>
    ''' Stays Guid.Empty until a caller sets it, and getBabyDetail sends it as user_id only when it
    ''' is set.
    ''' </summary>
    Public UserID As Guid

    ''' <summary>
    ''' Both datasets get the same user name and timeout through SetSessionVariables before any fill
    ''' or save.
    ''' </summary>
    Public Sub New(ByVal conn As String, ByVal current_user_name As String, ByVal db_timeout As Short)
        m_conn = conn
        m_babyDetailDataSet = New BabyDetailDataSet(conn)
        m_babyDetailDataSet.SetSessionVariables(current_user_name, db_timeout)
        m_InsDataSet = New InsuranceDataSet(conn)
        m_InsDataSet.SetSessionVariables(current_user_name, db_timeout)
    End Sub


    'functions for babyDetail dialog
    Public Function fillDropDownList(ByVal Protocol_id As Guid) As DataSet
        ' Each list lands in its own named table of one DataSet: facility and nursery from the
        ' Common helpers, then the race and Insurance_Type code lists.
        Dim ds As DataSet = New DataSet()
        Common.getFacilityTable(ds, m_conn, "procBabyAddSelectFacility")
        Common.getNurseryTable(ds, m_conn, "nursery")

        Dim sqlText As String
        sqlText = "procCodeListSelect 'race'"
        ' The procedure name and its code-list argument form one SQL text; given a connection
        ' string, the adapter makes its own connection, and Fill opens and closes it.
        Dim raceDataAdapter As SqlDataAdapter = New SqlDataAdapter(sqlText, m_conn)
        raceDataAdapter.Fill(ds, "race")

        sqlText = "procCodeListSelect 'Insurance_Type'"
        Dim InsTypeDataAdapter As SqlDataAdapter = New SqlDataAdapter(sqlText, m_conn)
        InsTypeDataAdapter.Fill(ds, "Insurance_Type")

        Return ds
    End Function

    Public Function getBabyDetail(ByVal babyId As Guid, ByVal facility_id As Guid) As DataSet
        ' Clearing first drops rows and unsaved changes left from an earlier baby, so the dataset
        ' holds only this fill.
        m_babyDetailDataSet.Clear()
        Dim params As Hashtable = Common.Hash("babyId", babyId, "facility_id", facility_id)
        If Not Me.UserID.Equals(Guid.Empty) Then
            params.Add("user_id", Me.UserID)
        End If
        m_babyDetailDataSet.Fill(params, "procBabyDetailSelect")
        ' Returns the member dataset itself, so the caller sees the rows the write methods later
        ' stage in it.
        Return m_babyDetailDataSet
    End Function


    Public Sub BabyDetailInsert(ByVal id As Guid, ByVal last_name As String, ByVal first_name As String, ByVal middle_names As String, ByVal IDNumber As String, ByVal baby_state As Guid, ByVal facility_id As Guid, ByVal nursery_level_code As Guid, ByVal total_days_in_any_nicu As Short, ByVal current_location As String, ByVal parent_screening_consent As Char, ByVal parent_data_sharing_consent As Char, ByVal gestation_period As Short, ByVal brn As String, ByVal weight As Integer, ByVal multiple As Char, ByVal birth_order As Short, ByVal birthing_facility_id As Guid, ByVal birth_datetime As DateTime, ByVal deceased As Char, ByVal deceased_date_dy As String, ByVal deceased_date_mo As String, ByVal deceased_date_yr As String, ByVal gender As Char, ByVal change_user_id As String, ByVal protocol_id As Guid, ByVal ehdi_stage As Guid, ByVal tracking_Status As Guid, ByVal tracking_datetime As DateTime)
        ' The required fields always go in, including id as the new row's key; tracking_status is
        ' sent here but not by BabyDetailUpdate.
        Dim params As Hashtable = Common.Hash("id", id, _
                                              "last_name", last_name, _
                                              "birth_datetime", birth_datetime, _
                                              "baby_state", baby_state, _
                                              "facility_id", facility_id, _
                                              "parent_screening_consent", parent_screening_consent, _
                                              "parent_data_sharing_consent", parent_data_sharing_consent, _
                                              "deceased", deceased, _
                                              "multiple", multiple, _
                                              "protocol_id", protocol_id, _
                                              "baby_ehdi_stage", ehdi_stage, _
                                              "tracking_status", tracking_Status)
        ' An optional field is left out of the row when it holds its "not given" marker. The
        ' markers are an empty string, Guid.Empty, -1 for counts, "U" for gender and Nothing for
        ' the tracking date and time (the procedure then stores the time of the insert). These
        ' string checks call Equals, so first_name, middle_names, IDNumber, current_location and
        ' brn must not be Nothing.
        If Not first_name.Equals("") Then
            params.Add("first_name", first_name)
        End If
        If Not middle_names.Equals("") Then
            params.Add("middle_names", middle_names)
        End If
        If Not IDNumber.Equals("") Then
            params.Add("IDNumber", IDNumber)
        End If
        If Not nursery_level_code.Equals(Guid.Empty) Then
            params.Add("nursery_level_code", nursery_level_code)
        End If
        If Not total_days_in_any_nicu = -1 Then
            params.Add("total_days_in_any_nicu", total_days_in_any_nicu)
        End If
        If Not current_location.Equals("") Then
            params.Add("current_location", current_location)
        End If
        If Not gender = "U" Then
            params.Add("gender", gender)
        End If
        ' Gestation and weight use a floor instead of a marker: only values above 1 are sent, so 0
        ' or 1 leaves the field out, while BabyDetailUpdate does send 1.
        If gestation_period > 1 Then
            params.Add("gestation_period", gestation_period)
        End If
        If Not brn.Equals("") Then
            params.Add("brn", brn)
        End If
        If weight > 1 Then
            params.Add("weight", weight)
        End If
        If Not birth_order = -1 Then
            params.Add("birth_order", birth_order)
        End If
        If Not birthing_facility_id.Equals(Guid.Empty) Then
            params.Add("birthing_facility_id", birthing_facility_id)
        End If
        ' The = comparison treats Nothing the same as an empty string, so change_user_id and the
        ' three deceased date parts may be Nothing here.
        If Not change_user_id = "" Then
            params.Add("change_user_id", change_user_id)
        End If
        If Not deceased_date_dy = String.Empty Then
            params.Add("deceased_date_dy", deceased_date_dy)
        End If
        If Not deceased_date_mo = String.Empty Then
            params.Add("deceased_date_mo", deceased_date_mo)
        End If
        If Not deceased_date_yr = String.Empty Then
            params.Add("deceased_date_yr", deceased_date_yr)
        End If
        ' For a DateTime, = Nothing tests for DateTime.MinValue, the type's default value.
        If Not tracking_datetime = Nothing Then
            params.Add("tstatus_change_datetime", tracking_datetime)
        End If
        ' The row is added under the procBabyDetailSelect table name and then saved by Update on
        ' that same table name.
        m_babyDetailDataSet.AddRow("procBabyDetailSelect", params)
        m_babyDetailDataSet.Update("procBabyDetailSelect")
    End Sub

    Public Sub BabyDetailUpdate(ByVal id As Guid, ByVal last_name As String, ByVal first_name As String, ByVal middle_names As String, ByVal IDNumber As String, ByVal resp_facility_id As Guid, ByVal nursery_level_code As Guid, ByVal total_days_in_any_nicu As Short, ByVal current_location As String, ByVal parent_screening_consent As Char, ByVal parent_data_sharing_consent As Char, ByVal gestation_period As Short, ByVal brn As String, ByVal weight As Integer, ByVal multiple As Char, ByVal birth_order As Short, ByVal birthing_facility_id As Guid, ByVal birth_datetime As DateTime, ByVal deceased As Char, ByVal deceased_date_dy As String, ByVal deceased_date_mo As String, ByVal deceased_date_yr As String, ByVal gender As Char, ByVal change_user_id As String, ByVal protocol_id As Guid, ByVal ehdi_stage As Guid, ByVal centralized_db As String)
        ' The row's id is not among these values; ModifyRow gets it separately. Unlike the insert
        ' there is no baby_state, tracking status or tracking date, and the facility goes in as
        ' resp_facility_id.
        Dim params As Hashtable = Common.Hash("last_name", last_name, _
                                              "birth_datetime", birth_datetime, _
                                              "resp_facility_id", resp_facility_id, _
                                              "parent_screening_consent", parent_screening_consent, _
                                              "parent_data_sharing_consent", parent_data_sharing_consent, _
                                              "deceased", deceased, _
                                              "multiple", multiple, _
                                              "protocol_id", protocol_id, _
                                              "baby_ehdi_stage", ehdi_stage)
        ' Every optional field is always put in the values, set to Nothing when it holds its
        ' marker, so a blank value is passed on rather than left out as in the insert.
        If Not first_name.Equals("") Then
            params.Add("first_name", first_name)
        Else
            params.Add("first_name", Nothing)

        End If
        If Not middle_names.Equals("") Then
            params.Add("middle_names", middle_names)
        Else
            params.Add("middle_names", Nothing)
        End If
        If Not IDNumber.Equals("") Then
            params.Add("IDNumber", IDNumber)
        Else
            params.Add("IDNumber", Nothing)

        End If
        If Not nursery_level_code.Equals(Guid.Empty) Then
            params.Add("nursery_level_code", nursery_level_code)
        Else
            params.Add("nursery_level_code", Nothing)
        End If
        If Not total_days_in_any_nicu = -1 Then
            params.Add("total_days_in_any_nicu", total_days_in_any_nicu)
        Else
            params.Add("total_days_in_any_nicu", Nothing)
        End If
        If Not current_location.Equals("") Then
            params.Add("current_location", current_location)
        Else
            params.Add("current_location", Nothing)
        End If
        ' Gender and weight pass DBNull.Value instead of Nothing when blank.
        If Not gender = "U" Then
            params.Add("gender", gender)
        Else
            params.Add("gender", DBNull.Value)
        End If
        ' Here the floor is 0, not 1 as in the insert: a gestation of 1 is sent, while 0 or less
        ' goes as Nothing.
        If gestation_period > 0 Then
            params.Add("gestation_period", gestation_period)
        Else
            params.Add("gestation_period", Nothing)
        End If

        If Not brn.Equals("") Then
            params.Add("brn", brn)
        Else
            params.Add("brn", Nothing)
        End If
        If weight > 0 Then
            params.Add("weight", weight)
        Else
            params.Add("weight", DBNull.Value)
        End If
        If Not birth_order = -1 Then
            params.Add("birth_order", birth_order)
        Else
            params.Add("birth_order", Nothing)
        End If
        If Not birthing_facility_id.Equals(Guid.Empty) Then
            params.Add("birthing_facility_id", birthing_facility_id)
        Else
            params.Add("birthing_facility_id", Nothing)
        End If
        If Not change_user_id = "" Then
            params.Add("change_user_id", change_user_id)
        Else
            params.Add("change_user_id", Nothing)
        End If
        If Not deceased_date_dy = String.Empty Then
            params.Add("deceased_date_dy", deceased_date_dy)
        Else
            params.Add("deceased_date_dy", Nothing)
        End If
        If Not deceased_date_mo = String.Empty Then
            params.Add("deceased_date_mo", deceased_date_mo)
        Else
            params.Add("deceased_date_mo", Nothing)
        End If
        If Not deceased_date_yr = String.Empty Then
            params.Add("deceased_date_yr", deceased_date_yr)
        Else
            params.Add("deceased_date_yr", Nothing)
        End If
        m_babyDetailDataSet.ModifyRow(id, "procBabyDetailSelect", params)
        ' centralized_db travels as a separate parameter to UpdateWithParams, not as a column
        ' value of the row.
        Dim uwpParams As New Hashtable
        uwpParams.Add("centralized_db", centralized_db)
        m_babyDetailDataSet.UpdateWithParams(uwpParams, "procBabyDetailSelect")
    End Sub

    Public Sub BabyDetailDelete(ByVal id As Guid)
        ' The deletion is staged in the dataset first and then written by Update on the same table
        ' name, as in the insert.
        m_babyDetailDataSet.DeleteRow(id, "procBabyDetailSelect")
        m_babyDetailDataSet.Update("procBabyDetailSelect")
    End Sub
    Public Function AdvancedPartyDetails(ByVal party_id As Guid, ByVal database_timeout As Short, _
                                         Optional ByVal GuidStringUserID As String = "") As DataSet

        ' Results fill fresh tables in a DataSet named AdvancedPartyDetails; the connection is
        ' left closed here, and Fill opens and closes it itself.
        Dim ds As New DataSet("AdvancedPartyDetails")
        Dim cnn As New SqlConnection(m_conn)
        Dim cmd As New SqlCommand("[procAdvancedInfoSelectForParty]", cnn)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandTimeout = database_timeout
        cmd.Parameters.AddWithValue("@party_id", party_id)
        ' @user_id is sent only when Common.IsHiTrack5DB accepts the connection and the user id
        ' string is longer than one character, so the default "" skips it; New Guid throws
        ' FormatException when a longer string is not a Guid.
        If Common.IsHiTrack5DB(m_conn) = True AndAlso GuidStringUserID.Length > 1 Then
            cmd.Parameters.AddWithValue("@user_id", New Guid(GuidStringUserID))
        End If
        Dim adapter As New SqlDataAdapter(cmd)
        adapter.Fill(ds)
        Return ds
    End Function
    Public Function GetNextGuid() As Guid
        ' SaveInsuranceForBaby takes the id of each new policy row from here.
        Return BaseDataSet.GetNextGuid(m_conn)
    End Function

    '
    ' Method to Load in a baby details insurance policy record.
    ' Populates the Type Description, Group and Policy Numbers if a row is found
    '
    Public Sub LoadInsuranceForBaby(ByVal Baby_Id As Guid, _
                              ByRef Type_Description As String, _
                              ByRef Type_Code As Guid, _
                              ByRef GN As String, _
                              ByRef PN As String)
        ' The insurance dataset is cleared and refilled by baby_id, and only the first row is
        ' read; a null group or policy number comes back as an empty string, and with no row every
        ' output is reset to an empty value.
        Dim insHash As New Hashtable
        insHash.Add("baby_id", Baby_Id)
        m_InsDataSet.Clear()
        m_InsDataSet.Fill(insHash)
        If (m_InsDataSet.Insurance_Policy.Rows.Count > 0) Then
            Dim ir As dsInsurancePolicy.Insurance_PolicyRow
            ir = m_InsDataSet.Insurance_Policy(0)
            Type_Code = ir.insurance_type
            Type_Description = ir.description
            If (ir.Isgroup_numberNull) Then
                GN = String.Empty
            Else
                GN = ir.group_number
            End If
            If (ir.Ispolicy_numberNull) Then
                PN = String.Empty
            Else
                PN = ir.policy_number
            End If
        Else
            Type_Code = Guid.Empty
            Type_Description = String.Empty
            GN = String.Empty
            PN = String.Empty
        End If
    End Sub

    ' Method to save a baby's insurance against the policy insurance table
    ' Populates the Type Description, Group and Policy Numbers if a row is found.
    ' This method should be called either when the baby info is saved, IF the Baby info calls
    ' for insurance, or directly when the insurance tab saves in the baby modal.
    ' If the Group or Policy Numbers are empty, they will be saved as null
    '
    Public Function SaveInsuranceForBaby(ByVal NewBaby As Boolean, _
                                         ByVal Baby_Id As Guid, _
                                         ByVal Type_Description As String, _
                                         ByVal Type_Code As Guid, _
                                         ByVal GNum As String, _
                                         ByVal PNum As String) As Boolean

        ' An existing baby with a loaded row gets that first row edited in place, so
        ' LoadInsuranceForBaby must have run for the same baby beforehand.
        If Not NewBaby AndAlso (m_InsDataSet.Insurance_Policy.Rows.Count > 0) Then
            Dim ir As dsInsurancePolicy.Insurance_PolicyRow
            ir = m_InsDataSet.Insurance_Policy.Rows(0)
            ir.insurance_type = Type_Code
            ir.description = Type_Description
            ' Trim makes whitespace-only numbers count as blank, so "  " sets the column to null;
            ' GNum and PNum must not be Nothing, since Trim is called on them.
            If Not (GNum.Trim = "") Then
                ir.group_number = GNum
            Else
                ir.Setgroup_numberNull()
            End If
            If Not (PNum.Trim = "") Then
                ir.policy_number = PNum
            Else
                ir.Setpolicy_numberNull()
            End If
        Else
            ' A new baby starts from an empty table; an existing baby with no loaded row keeps the
            ' table as it is and gets a new row added.
            If NewBaby Then
                m_InsDataSet.Clear()
            End If
            Dim insHash As New Hashtable
            insHash.Add("baby_id", Baby_Id)
            insHash.Add("insurance_type", Type_Code)
            insHash.Add("description", Type_Description)
            insHash.Add("id", GetNextGuid())
            ' In a new row a blank number is left out of the values instead of being set to null.
            If Not (GNum.Trim = "") Then
                insHash.Add("group_number", GNum)
            End If
            If Not (PNum.Trim = "") Then
                insHash.Add("policy_number", PNum)
            End If
            m_InsDataSet.AddRow("Insurance_Policy", insHash)
        End If
        ' One Update saves either the edit or the added row; True is returned whenever Update
        ' finishes without throwing.
        m_InsDataSet.Update()
        Return True
    End Function


    ' Method that can be called to clear this baby from the insurance policy table
    ' Used when either no insurance is selected, or after a baby section is deleted
    '
    Public Function ClearInsuranceForBaby(ByVal Baby_Id As Guid) As Boolean
        ' The rows deleted are the ones the last LoadInsuranceForBaby put in the table, so that
        ' load must be for the same baby; with no rows, nothing is saved and True is still
        ' returned.
        If (m_InsDataSet.Insurance_Policy.Rows.Count > 0) Then
            Dim ir As DataRow
            For Each ir In m_InsDataSet.Insurance_Policy.Rows
                ir.Delete()
            Next
            m_InsDataSet.Update()
        End If
        Return True
    End Function
End Class
