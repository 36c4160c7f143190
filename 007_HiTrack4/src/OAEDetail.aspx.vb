' A popup form that adds or edits DPOAE test results for the baby held in the session's
' SessionContext. Session keys set elsewhere drive it: "OAE_EditMode" picks between new and edit,
' and "OAE_SelectedItem" holds the DataRow being edited. A per-page EventTestFreq business object,
' stored in the session under a key that ends in the page's ClientID, queues the inserts or
' updates and commits them. In new mode the form shows two OAEEntry controls, one per ear, and
' each ear that is not blank becomes its own test row. In edit mode it shows only the first
' control. On a successful save it refreshes the parent window and closes itself.
Partial Public Class OAEDetail
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Read again from the session on Init and on Load. PreRender skips all setup while it is
    ''' Nothing.
    ''' </summary>
    Protected sc As SessionContext

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    'Do not delete or move it.
    Private designerPlaceholderDeclaration As System.Object

    ''' <summary>
    ''' Creates the business object only when none exists under this page's key, so postbacks keep
    ''' reusing the same instance and its pending data.
    ''' </summary>
    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        sc = CType(Me.Session("SessionContext"), SessionContext)

        If Not Common.ValidateSessionForPopUp(False, sc, Me.Response) Then
            Exit Sub
        End If
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
        If Me.Session("HTBLEventTestFreq" & Me.ClientID) Is Nothing Then
            Me.Session.Add("HTBLEventTestFreq" & Me.ClientID, _
            New HiTrack_4.BusinessLayer.EventTestFreq(Common.ConnectionString, sc.User.Name, sc.DatabaseTimeout))
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Checks the edit-mode session flags before the form is used. A missing flag, or edit mode
    ''' without a selected row, runs SessionValidationFailed.
    ''' </summary>
    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        sc = CType(Me.Session("SessionContext"), SessionContext)

        If Not Common.ValidateSessionForPopUp(False, sc, Me.Response) Then
            Exit Sub
        ElseIf IsNothing(Session("OAE_EditMode")) Then
            Me.SessionValidationFailed()
        ElseIf CBool(Session("OAE_EditMode") = True And IsNothing(Session("OAE_SelectedItem"))) Then
            Me.SessionValidationFailed()
        Else
            ' Limits the test-date picker to the range from the baby's date of birth to today.
            ' btnSave_Click checks the same range again.
            Me.calTestDate.SetLimitStartRangeFromDate(Me.sc.Baby.DOB.Date())
            Me.calTestDate.SetLimitEndRangeFromDate(Date.Now.Date())
        End If
    End Sub

    ''' <summary>
    ''' Tells the user, refreshes the opener and closes this popup instead of showing a
    ''' half-initialised form.
    ''' </summary>
    Private Sub SessionValidationFailed()
        Common.PopupMessage(Me.Response, "Session variables are not set. Please log out, and log back in again.")
        Common.RefreshParent(Me.Response, "")
        Common.CloseWindow(Me.Response)
    End Sub

    Private Sub Page_PreRender(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.PreRender
        If sc Is Nothing Then Exit Sub
        ' Setup runs only on the first request. On postbacks the controls keep their own posted
        ' values.
        If Not IsPostBack Then Me.SetupUI()
    End Sub

    Private Sub SetupUI()
        ' Replaces the instance created in Page_Init with the one Common.GetBLObject returns,
        ' under the same key. Later calls on this session value are late-bound and are resolved at
        ' run time.
        Me.Session("HTBLEventTestFreq" & Me.ClientID) = Common.GetBLObject("EventTestFreq", Me.Session)
        Me.Session("colFrequencies" & Me.ClientID) = New Collection()

        Dim dt As New DataTable
        ' Clone copies only the schema. The loop then copies in the visible facilities' rows,
        ' which become the facility picker's "party_name"/"id" items.
        dt = sc.VisibleFacilityList.Table.Clone

        Dim i As Integer
        For i = 0 To sc.VisibleFacilityList.Count - 1
            dt.ImportRow(Me.sc.VisibleFacilityList.Item(i).Row)
        Next
        Me.lckFacility.SetParameters(dt, "party_name", "id")

        ' The facility choice is shown only when the current facility instance represents a group.
        lblFacility.Visible = Me.sc.Facility.InstanceRepresentsAGroup()
        lckFacility.Visible = Me.sc.Facility.InstanceRepresentsAGroup()

        If Session("OAE_EditMode") = False Then 'New
            Dim fac As BusinessLayer.Facility
            fac = New BusinessLayer.Facility(Common.ConnectionString, sc.User.Name, sc.DatabaseTimeout)
            ' Looks up people known to the current facility under a fixed system-use-type Guid. An
            ' empty result stops the new entry and closes the popup, because an entry cannot be
            ' saved without an audiologist.
            dt = fac.PersonKnownToFacilityBySystemUseType(sc.Facility.Id, New System.Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59642")).Tables(0)

            If dt.Rows.Count <= 0 Then
                Common.PopupMessage(Me.Response, "No Audiologist medical people are currently available.\n\nAudiologist medical people can be managed by going to Settings->Medical People.\n\nYou will not be able to add new Diagnostics until Audiologist medical people are available.")
                Common.CloseWindow(Response)
                Exit Sub
            End If

            ' New entries default to one right ear and one left ear, so both ears can be recorded
            ' in one save.
            Me.oae1.ddlEar_SelectedValue = "R"
            Me.oae2.ddlEar_SelectedValue = "L"

            Me.lblTitle.Text = "New OAE Test" & IIf(sc.Baby.Name = "", " Entry", " for " & sc.Baby.Name)
            Me.lckFacility.SelectedValue = sc.Baby.ResponsibleFacility.Id
            Me.lckFacility.LockedText = sc.Baby.ResponsibleFacility.Name

            ' Loads a fresh dataset for this baby with type "D". New rows from btnSave_Click are
            ' queued into it.
            Me.Session("HTBLEventTestFreq" & Me.ClientID).getFreshEventTestFreqDataSet(sc.Baby.Id, "D")
        Else
            'THIS CONTROL CANNOT HAVE MULTIPLE FREAQUENCIES SO I REMOVE ITS VISIBILITY
            Me.oae2.Visible = False
            ' The row was placed in the session by the opener. Its "test_date", "facility_name"
            ' and "facility_id" columns fill the form.
            Dim row As DataRow = CType(Session("OAE_SelectedItem"), DataRow)

            Me.oae1.Bind(row)
            Me.calTestDate.CalendarDate = CDate(row("test_date"))

            Me.lblTitle.Text = "Edit OAE Test" & IIf(sc.Baby.Name = "", " Entry", " for " & sc.Baby.Name)
            Me.lckFacility.LockedText = CStr(row("facility_name"))
            Me.lckFacility.SelectedValue = row("facility_id")

        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Common.CloseWindow(Response)
    End Sub

    ''' <summary>
    ''' Copies the first entry's audiologist to the second only while the second is still empty
    ''' (Guid.Empty) and enabled, so a value the user picked is never overwritten.
    ''' </summary>
    Private Sub oae1_AudiologistChanged(ByVal guidAudID As System.Guid) Handles oae1.AudiologistChanged
        If Me.oae2.lckAudiologist_SelectedValue = System.Guid.Empty And Me.oae2.lckAudiologist_Enabled Then
            Me.oae2.lckAudiologist_SelectedValue = guidAudID
        End If
    End Sub

    ''' <summary>
    ''' Same rule as for the audiologist: the stage is copied only into an empty, enabled second
    ''' entry.
    ''' </summary>
    Private Sub oae1_StageChanged(ByVal strStageID As String) Handles oae1.StageChanged
        If Me.oae2.ddlStage_SelectedValue = String.Empty And Me.oae2.ddlStage_Enabled Then
            Me.oae2.ddlStage_SelectedValue = strStageID
        End If
    End Sub

    ''' <summary>
    ''' Validates the input, queues one insert per filled ear or a single update, and then commits
    ''' everything in one SaveData call.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim strErrorMessage As String = String.Empty
        If Not Common.ValidateSessionForPopUp(False, sc, Me.Response) Then Exit Sub
        ' In edit mode the single entry must hold data. In new mode, empty entries are skipped
        ' later instead of being rejected.
        If CBool(Session("OAE_EditMode") = True And Me.oae1.IsEmpty()) Then
            Common.PopupMessage(Response, "Entry cannot be blank!")
            Exit Sub
        End If

        If Me.oae1.ddlEar_SelectedValue = "Blank" And Me.oae2.ddlEar_SelectedValue = "Blank" Then
            Common.PopupMessage(Me.Response, "Both ears are blank.\n\nInformation for at least one ear must be filled out in order to save.")
            Exit Sub
        End If

        ' The date messages are assigned, not appended, so at most one date message appears, and
        ' any ear messages are added after it. For example, a DOB of 10 March with a test date of
        ' 9 March gives the DOB message, followed by any per-ear problems.
        If Me.calTestDate.IsFullDate() Then
            If Me.calTestDate.CalendarDate.Date < Me.sc.Baby.DOB.Date Then
                strErrorMessage = "The date cannot be earlier than the baby's date of birth: " & Me.sc.Baby.DOB.Date.ToShortDateString() & "! \n\n"
            End If
            If Me.calTestDate.CalendarDate.Date > Date.Now.Date Then
                strErrorMessage = "The date cannot be later than today's date! \n\n"
            End If
        Else
            strErrorMessage = "The Test Date is not a valid date! \n\n"
        End If

        'CHECK FOR ERROR IF ANY
        Dim v As String = String.Empty
        ' Each non-blank ear reports its own IsReadyToSave text, prefixed with the ear name. All
        ' problems are gathered into one popup.
        If Not Me.oae1.ddlEar_SelectedValue = "Blank" Then
            If Not Me.oae1.IsReadyToSave(v) Then
                strErrorMessage &= Me.oae1.ddlEar_Text & " Ear:" & v & "\n\n"
            End If
        End If
        v = String.Empty
        ' The second entry is hidden in edit mode, so it is validated only for new tests.
        If CBool(Me.Session("OAE_EditMode") = False) Then
            If Not Me.oae2.ddlEar_SelectedValue = "Blank" Then
                If Not Me.oae2.IsReadyToSave(v) Then
                    strErrorMessage &= Me.oae2.ddlEar_Text & " Ear:" & v & "\n\n"
                End If
            End If
        End If
        If strErrorMessage.Length > 0 Then
            Common.PopupMessage(Response, strErrorMessage)
            Exit Sub
        End If

        ' Collects only the non-blank ears. Each ear that also has data gets its own event id and
        ' a separate "DPOAE" insert with an empty original test id.
        If CBool(Me.Session("OAE_EditMode") = False) Then 'NEW
            Dim col As Collection = New Collection()
            If Not Me.oae1.ddlEar_SelectedValue = "Blank" Then col.Add(Me.oae1)
            If Not Me.oae2.ddlEar_SelectedValue = "Blank" Then col.Add(Me.oae2)

            Dim oae As Controls.OAEEntry
            For Each oae In col
                If Not oae.IsEmpty Then
                    Dim eventID As Guid = Me.Session("HTBLEventTestFreq" & Me.ClientID).GetNextGuid()
                    Dim originalTestID As Guid = Guid.Empty

                    Me.Session("HTBLEventTestFreq" & Me.ClientID).insertEventTest( _
                          eventID, _
                          New Guid(Me.lckFacility.SelectedValue.ToString()), _
                          Me.lckFacility.Text, _
                          New Guid(oae.ddlStage_SelectedValue.ToString()), _
                          oae.ddlStage_Text, _
                          Guid.Empty, _
                          "D", _
                          "DPOAE", _
                          originalTestID, _
                          New Guid(oae.ddlType_SelectedValue.ToString()), _
                          oae.ddlType_Text, _
                          oae.lckAudiologist_SelectedValue, _
                          oae.lckAudiologist_Text, _
                          oae.ddlEar_SelectedValue, _
                          oae.ddlEar_Text, _
                          New Guid(oae.ddlResult_SelectedValue.ToString()), _
                          oae.ddlResult_Text, _
                          String.Empty, _
                          String.Empty, _
                          String.Empty, _
                          String.Empty, _
                          String.Empty, _
                          String.Empty, _
                          -1, _
                          String.Empty, _
                          -1, _
                          String.Empty, _
                          Me.calTestDate.CalendarDate(), _
                          sc.User.Name())
                End If
            Next
            'KEEP TRACK FOR AFTER SAVE
            Me.Session("Diagnostics_Message") = "In most cases, the Hearing Dispostion screen should now be used to enter any types and degrees of Hearing Loss.  This will allow HITRACK to report the information you have entered."
        Else
            ' The update keeps the stored row's "event_id" and "test_id", so the existing test is
            ' changed in place.
            Dim dr As DataRow = CType(Me.Session("OAE_SelectedItem"), DataRow)

            Me.Session("HTBLEventTestFreq" & Me.ClientID).updateEventTest( _
              dr("event_id"), _
              New Guid(Me.lckFacility.SelectedValue.ToString()), _
              Me.lckFacility.Text, _
              New Guid(Me.oae1.ddlStage_SelectedValue.ToString()), _
              Me.oae1.ddlStage_Text, _
              Guid.Empty, _
              "D", _
              "DPOAE", _
              dr("test_id"), _
              New Guid(Me.oae1.ddlType_SelectedValue.ToString()), _
              Me.oae1.ddlType_Text, _
              New Guid(Me.oae1.lckAudiologist_SelectedValue.ToString()), _
              Me.oae1.lckAudiologist_Text, _
              Me.oae1.ddlEar_SelectedValue, _
              Me.oae1.ddlEar_Text, _
              New Guid(Me.oae1.ddlResult_SelectedValue.ToString()), _
              Me.oae1.ddlResult_Text, _
              String.Empty, _
              String.Empty, _
              String.Empty, _
              String.Empty, _
              String.Empty, _
              String.Empty, _
              -1, _
              String.Empty, _
              -1, _
              String.Empty, _
              Me.calTestDate.CalendarDate(), _
              sc.User.Name())
        End If

        ' SaveData commits the queued insert or update. A failure shows its errors and keeps the
        ' window open, so the entry can be corrected.
        If Me.Session("HTBLEventTestFreq" & Me.ClientID).SaveData = False Then
            Dim strError As String = Session("HTBLEventTestFreq" & Me.ClientID).GetErrorMessages()
            Common.PopupMessage(Me.Response, "The following error occured when saving data to the database:\n\n" & strError & ".")
            ' The unsaved rows are dropped, so a corrected save adds or changes the test only once.
            Session("HTBLEventTestFreq" & Me.ClientID).getCurrentEventTestFreqDataSet().RejectChanges()
            Exit Sub
        End If

        ' Tells the parent page which tab to show after it refreshes.
        Me.Session("Diagnostics_TabIndex") = 1
        Common.RefreshParent(Me.Response, "")
        Common.CloseWindow(Me.Response)
    End Sub

End Class
