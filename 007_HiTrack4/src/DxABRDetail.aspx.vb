' Provides a popup for adding or editing a diagnostic ABR test for the baby held in the session
' context. It uses two per-ear entry controls: in add mode both are used, and in edit mode only
' dx1 is shown, bound to the selected row. Init creates a business object and stores it in the
' session under a key built from the page ClientID. Load checks the session flags and sets the
' date range, and PreRender fills the form on the first request only. Save validates the form,
' queues inserts, updates and deletes on that business object, and commits them with a single
' SaveData call before refreshing the parent window and closing.
Imports HiTrack_4.BusinessLayer
Imports HiTrack_4.Controls
Public Class DxABRDetail
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Read again from the session in both Init and Load; PreRender uses a Nothing value to skip
    ''' all form setup.
    ''' </summary>
    Protected sc As SessionContext

#Region "Windows Form Designer generated code"
    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    End Sub

    Private designerPlaceholderDeclaration As System.Object

    ''' <summary>
    ''' Copies the first ear's audiologist to the second ear only when the second ear has none
    ''' selected and can be edited, so a user's own choice is never overwritten.
    ''' </summary>
    Private Sub dx1_AudiologistChanged(ByVal guidAudID As System.Guid) Handles dx1.AudiologistChanged
        If dx2.lckAudiologist_SelectedValue = System.Guid.Empty And dx2.lckAudiologist_Enabled Then
            dx2.lckAudiologist_SelectedValue = guidAudID
        End If
    End Sub

    ''' <summary>
    ''' Same defaulting as for the audiologist; an unset stage is recognised by comparing against
    ''' the empty Guid's string form.
    ''' </summary>
    Private Sub dx1_StageChanged(ByVal strStageID As String) Handles dx1.StageChanged
        If dx2.ddlStage_SelectedValue = System.Guid.Empty.ToString And dx2.ddlStage_Enabled Then
            dx2.ddlStage_SelectedValue = strStageID
        End If
    End Sub

#End Region

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        sc = CType(Session("SessionContext"), SessionContext)

        ' On an invalid session the handler exits before the business object is created.
        If Not Common.ValidateSessionForPopUP(False, sc, Response) Then Exit Sub

        InitializeComponent()

        ' The object is created once per page key and reused across postbacks, so queued changes
        ' and the loaded dataset survive between requests; every later call on it is late-bound
        ' through the session item.
        If (Session("HTBLEventTestFreq" & Me.ClientID) Is Nothing) Then
            Session("HTBLEventTestFreq" & Me.ClientID) = Common.GetBLObject("EventTestFreq", Session)
        End If

    End Sub
    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sc = CType(Session("SessionContext"), SessionContext)
        If Not Common.ValidateSessionForPopUP(False, sc, Response) Then Exit Sub
        ' The caller must set the edit flag; edit mode also needs the selected row and the baby's
        ' frequency list, and if any of these is missing the popup closes.
        If IsNothing(Session("DxABR_EditMode")) Then
            SessionValidationFailed()
        ElseIf (Session("DxABR_EditMode") = True) And _
           (IsNothing(Session("DxABR_SelectedItem")) Or IsNothing(Session("FrequencyMeasurementListForBaby"))) Then
            SessionValidationFailed()
        Else
            ' Limits the calendar to dates from the baby's birth date up to today.
            calTestDate.SetLimitStartRangeFromDate(sc.Baby.DOB.Date)
            calTestDate.SetLimitEndRangeFromDate(System.DateTime.Now.Date)
        End If
    End Sub
    Private Sub SessionValidationFailed()
        ' The message is queued first, then the parent is refreshed and this window is closed.
        Common.PopupMessage(Response, "Session variables are not set. Please log out, and log back in again.")
        Common.RefreshParent(Response)
        Common.CloseWindow(Response)
    End Sub
    Private Sub Page_PreRender(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.PreRender
        If sc Is Nothing Then Exit Sub

        ' Running setup only on the first request keeps the user's input intact on postbacks.
        If Not IsPostBack Then SetupUI()

    End Sub

    Private Sub SetupUI()
        Dim dtFacilityList As New DataTable
        Dim i As Integer

        ' Clone copies only the schema, and ImportRow then adds each row of the visible view, so
        ' the picker lists only facilities visible to the user; for example, a view holding 3 of
        ' 10 facilities gives a 3-row table.
        dtFacilityList = sc.VisibleFacilityList.Table.Clone
        For i = 0 To sc.VisibleFacilityList.Count - 1
            dtFacilityList.ImportRow(sc.VisibleFacilityList.Item(i).Row)
        Next

        lckFacility.SetParameters(dtFacilityList, "party_name", "id")
        ' The facility picker and its label appear only when the current facility represents a
        ' group.
        lblFacility.Visible = sc.Facility.InstanceRepresentsAGroup()
        lckFacility.Visible = sc.Facility.InstanceRepresentsAGroup()

        If Session("DxABR_EditMode") = False Then       'adding new Diag
            Dim objFacility As New Facility(Common.ConnectionString, sc.User.Name, sc.DatabaseTimeout)
            dtFacilityList = objFacility.PersonKnownToFacilityBySystemUseType(sc.Facility.Id, New System.Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59642")).Tables(0)   'this is code that returns only Audiologist people
            ' Add mode cannot go on without at least one audiologist, so the window is closed
            ' before any defaults are set.
            If dtFacilityList.Rows.Count <= 0 Then
                Common.PopupMessage(Response, "No Audiologist medical people are currently available." & _
                "\n\nAudiologist medical people can be managed by going to Settings->Medical People." & _
                "\n\nYou will not be able to add new Diagnostics until Audiologist medical people are available.")
                Common.CloseWindow(Response)
                Exit Sub
            End If
            ' New entries start with the first control on the right ear and the second on the
            ' left.
            dx1.ddlEar_SelectedValue = "R"
            dx2.ddlEar_SelectedValue = "L"

            lblTitle.Text = "New DxABR Test" & IIf(sc.Baby.Name = "", " Entry", " for " & Server.HtmlEncode(sc.Baby.Name))
            lckFacility.SelectedValue = sc.Baby.ResponsibleFacility.Id
            lckFacility.LockedText = sc.Baby.ResponsibleFacility.Name

            ' Loads a fresh "D" dataset for this baby so that new rows are queued against current
            ' data.
            Session("HTBLEventTestFreq" & Me.ClientID).getFreshEventTestFreqDataSet(sc.Baby.Id, "D")

        Else

            ' Editing covers one stored ear record, so the second ear control is hidden and dx1
            ' alone carries the entry.
            dx2.Visible = False

            Dim dr As DataRow = CType(Session("DxABR_SelectedItem"), DataRow)

            dx1.Bind(dr)

            calTestDate.CalendarDate = CType(dr.Item("test_date"), Date)

            lblTitle.Text = "Edit DxABR Test" & IIf(sc.Baby.Name = "", " Entry", " for " & Server.HtmlEncode(sc.Baby.Name))
            lckFacility.LockedText = CStr(dr.Item("facility_name"))
            lckFacility.SelectedValue = dr.Item("facility_id")
        End If

    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Common.CloseWindow(Response)
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim strMessage As String = String.Empty
        If Not Common.ValidateSessionForPopUP(False, sc, Response) Then Exit Sub

        ' In edit mode dx1 is the only entry, so it alone must be filled.
        If (Session("DxABR_EditMode") = True) And dx1.IsEmpty Then
            Common.PopupMessage(Response, "Entry cannot be blank!")
            Exit Sub
        End If

        If dx1.IsEmpty And dx2.IsEmpty Then
            Common.PopupMessage(Response, "Both ears are blank." & _
                "\n\nInformation for at least one ear must be filled out in order to save.")
            Exit Sub
        End If

        ' The test date must be a full date that falls between the baby's birth date and today.
        If calTestDate.IsFullDate Then
            If calTestDate.CalendarDate.Date < sc.Baby.DOB.Date Then
                strMessage = "The date cannot be earlier than the baby's date of birth: " & sc.Baby.DOB.Date.ToShortDateString & "! \n\n"
            End If
            If calTestDate.CalendarDate.Date > System.DateTime.Now.Date Then
                strMessage = "The date cannot be later than today's date! \n\n"
            End If
        Else
            strMessage = "The Test Date is not a valid date! \n\n"
        End If

        Dim s1 As String = String.Empty
        ' An ear set to "Blank" is skipped; otherwise the control's own problems are added to the
        ' message under that ear's label.
        If dx1.ddlEar_SelectedValue <> "Blank" _
            AndAlso Not dx1.IsReadyToSave(s1) Then
            strMessage &= dx1.ddlEar_Text & " Ear:" & s1 & "\n\n"
        End If

        s1 = String.Empty
        ' dx2 is checked only in add mode because it is hidden during editing.
        If (Session("DxABR_EditMode") = False) Then
            If dx2.ddlEar_SelectedValue <> "Blank" _
                AndAlso Not dx2.IsReadyToSave(s1) Then
                strMessage &= dx2.ddlEar_Text & " Ear:" & s1 & "\n\n"
            End If
        End If

        ' All collected problems are shown together, and nothing is queued when there are any.
        If strMessage.Length > 0 Then
            Common.PopupMessage(Response, strMessage)
            Exit Sub
        End If

        ' Slots match the order of each control's FrequencyCollection through index j; for
        ' example, the third control maps to 1000 and the sixth to -999, which is tagged "W"
        ' rather than "N".
        Dim alFreq() As Integer = {250, 500, 1000, 2000, 4000, -999}

        If (Session("DxABR_EditMode") = False) Then
            'New Mode
            Dim objList As New Collection
            ' dx1 is added before dx2, so the right ear is inserted first when both ears are
            ' filled.
            If dx1.ddlEar_SelectedValue <> "Blank" Then objList.Add(dx1)
            If dx2.ddlEar_SelectedValue <> "Blank" Then objList.Add(dx2)

            For Each objABR As DxABREntryCtl In objList
                If Not objABR.IsEmpty Then
                    ' A new id comes from the business object; eventID starts empty and is passed
                    ' as the parent of this ear's frequency rows once insertEventTest returns.
                    Dim tmpID As Guid = CType(Session("HTBLEventTestFreq" & Me.ClientID).GetNextGuid, Guid)
                    Dim eventID As Guid = Guid.Empty
                    Session("HTBLEventTestFreq" & Me.ClientID).insertEventTest( _
                        tmpID, _
                        New System.Guid(lckFacility.SelectedValue.ToString), lckFacility.Text(), _
                        New System.Guid(objABR.ddlStage_SelectedValue.ToString), objABR.ddlStage_Text(), _
                        Guid.Empty, "D", "DxABR", eventID, _
                        New System.Guid("DAF0BBBB-FA1C-4398-9230-045D3CE59604".ToString), "DxABR", _
                        New System.Guid(objABR.lckAudiologist_SelectedValue.ToString), objABR.lckAudiologist_Text(), _
                        objABR.ddlEar_SelectedValue, objABR.ddlEar_Text(), _
                        Guid.Empty, "", "", "", _
                        objABR.ddlStimulus_SelectedValue, objABR.ddlStimulus_Text(), _
                        objABR.ddlConduction_SelectedValue, objABR.ddlConduction_Text(), -1, "", -1, "", _
                        calTestDate.CalendarDate, sc.User.Name)
                    Dim j As Integer = 0
                    ' j advances for every control, including empty ones, so each control stays
                    ' paired with its frequency; empty controls insert nothing, and a blank dB
                    ' entry is sent as -999.
                    For Each EFC As FrequencyEntryCtl In objABR.FrequencyCollection()
                        If Not EFC.IsEmpty Then
                            Session("HTBLEventTestFreq" & Me.ClientID).insertFrequencyMeasurement( _
                                eventID, alFreq(j), _
                                IIf(alFreq(j) = -999, "W", "N"), _
                                IIf(EFC.txtDBEntry_Text Is String.Empty, -999, EFC.txtDBEntry_Text), _
                                New System.Guid(EFC.ddlResponse_SelectedValue.ToString), EFC.Masked)
                        End If
                        j += 1
                    Next
                End If
            Next
            ' Left in the session for the parent screen after a successful add.
            Session("Diagnostics_Message") = "In most cases, the Hearing Dispostion screen should now be used to enter any types and degrees of Hearing Loss.  This will allow HITRACK to report the information you have entered."
        Else
            'Edit Mode
            Dim dr As DataRow = CType(Session("DxABR_SelectedItem"), DataRow)

            Dim objColFreq As New Collection
            ' Fields the form does not edit, such as result, invalid flags and equipment, are
            ' copied from the existing row, and a null result is sent as the empty Guid.
            Session("HTBLEventTestFreq" & Me.ClientID).updateEventTest( _
                dr("event_id"), _
                New System.Guid(lckFacility.SelectedValue.ToString), lckFacility.Text(), _
                New System.Guid(dx1.ddlStage_SelectedValue.ToString), dx1.ddlStage_Text(), _
                Guid.Empty, "D", "DxABR", dr("test_id"), _
                New System.Guid("DAF0BBBB-FA1C-4398-9230-045D3CE59604".ToString), "DxABR", _
                New System.Guid(dx1.lckAudiologist_SelectedValue.ToString), dx1.lckAudiologist_Text(), _
                dx1.ddlEar_SelectedValue, dx1.ddlEar_Text(), _
                IIf(dr("result") Is System.DBNull.Value, Guid.Empty, dr("result")), _
                dr("Test_Result_desc").ToString, dr("test_invalid").ToString, dr("reason_for_invalid").ToString, _
                dx1.ddlStimulus_SelectedValue, dx1.ddlStimulus_Text(), _
                dx1.ddlConduction_SelectedValue, dx1.ddlConduction_Text(), -1, dr("equip_test_id").ToString, -1, dr("EquipmentName").ToString, _
                calTestDate.CalendarDate, sc.User.Name)
            ' Collects this test's stored measurements keyed by frequency text, with a null
            ' frequency keyed "-999" to match the last slot; a second row with the same frequency
            ' would make Add throw.
            Dim objDR As DataRow() = Session("FrequencyMeasurementListForBaby").Select("test_id = '" & dr("test_id").ToString & "'")
            For Each objOneDR As DataRow In objDR
                If objOneDR.Item("frequency") Is System.DBNull.Value Then
                    objColFreq.Add(objOneDR, "-999")
                Else
                    objColFreq.Add(objOneDR, objOneDR.Item("frequency").ToString)
                End If
            Next
            Dim j As Integer = 0
            For Each EFC As FrequencyEntryCtl In dx1.FrequencyCollection()
                ' Controls not in edit state only insert when filled; controls in edit state
                ' update, delete or insert depending on the stored row and on whether they are
                ' filled.
                If EFC.EditType = False Then   'Inset REcord
                    If Not EFC.IsEmpty Then
                        Session("HTBLEventTestFreq" & Me.ClientID).insertFrequencyMeasurement( _
                            dr("test_id"), alFreq(j), _
                            IIf(alFreq(j) = -999, "W", "N"), _
                            IIf(EFC.txtDBEntry_Text Is String.Empty, -999, EFC.txtDBEntry_Text), _
                            New System.Guid(EFC.ddlResponse_SelectedValue.ToString), EFC.Masked)
                    End If
                Else
                    ' For example, j = 1 looks up key "500"; when no stored row exists for that
                    ' frequency, a filled control is inserted instead.
                    If objColFreq.Contains(alFreq(j).ToString) Then
                        Dim DRF As DataRow = CType(objColFreq.Item(alFreq(j).ToString), DataRow)
                        ' Clearing a control that was loaded from a stored measurement deletes
                        ' that measurement.
                        If EFC.IsEmpty Then                     'Delete
                            Session("HTBLEventTestFreq" & Me.ClientID).deleteFrequencyMeasurement(DRF("id"))
                        Else                                    'Update
                            Session("HTBLEventTestFreq" & Me.ClientID).UpdateFrequencyMeasurement( _
                                DRF("id"), dr("test_id"), _
                                alFreq(j), _
                                IIf(alFreq(j) = -999, "W", "N"), _
                                IIf(EFC.txtDBEntry_Text Is String.Empty, -999, EFC.txtDBEntry_Text), _
                                New System.Guid(EFC.ddlResponse_SelectedValue.ToString), EFC.Masked)
                        End If
                    Else                                        'Insert Report
                        If Not EFC.IsEmpty Then
                            Session("HTBLEventTestFreq" & Me.ClientID).insertFrequencyMeasurement( _
                            dr("test_id"), alFreq(j), _
                            IIf(alFreq(j) = -999, "W", "N"), _
                            IIf(EFC.txtDBEntry_Text Is String.Empty, -999, EFC.txtDBEntry_Text), _
                            New System.Guid(EFC.ddlResponse_SelectedValue.ToString), EFC.Masked)
                        End If
                    End If
                End If
                j += 1
            Next
        End If

        ' On failure the errors are shown and the window stays open, so the entry can be corrected.
        If Session("HTBLEventTestFreq" & Me.ClientID).SaveData = False Then
            Dim strErrorMessage As String = Session("HTBLEventTestFreq" & Me.ClientID).GetErrorMessages
            Common.PopupMessage(Response, "The following error occured when saving data to the database:\n\n" & strErrorMessage & ".")
            ' The unsaved rows are dropped, so a corrected save adds or changes the test only once.
            Session("HTBLEventTestFreq" & Me.ClientID).getCurrentEventTestFreqDataSet().RejectChanges()
            Exit Sub
        End If
        'Reset Session Variable to the default Tab Index
        Session("Diagnostics_TabIndex") = 0

        ' Closing only follows a successful save, after the tab index has been reset so the parent
        ' reopens on its first tab.
        Common.RefreshParent(Response)
        Common.CloseWindow(Response)

    End Sub
End Class
