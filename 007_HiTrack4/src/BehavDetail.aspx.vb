''' <summary>
''' Pop-up page for adding or editing behavioral hearing test results for the baby in the session
''' context, with one entry control per ear. Page_Load checks the session state and limits the date
''' picker. On the first render, SetupUI stores a business-layer object in session under a key built
''' from the page ClientID, then fills the controls: two ears (right and left) in new mode, or one
''' ear bound to the selected row in edit mode. btnSave_Click validates the entries, queues
''' event-test and frequency-measurement inserts, updates and deletes on that session object, then
''' calls SaveData once; on success it refreshes the opener and closes. The session flag
''' "Behav_EditMode" picks the branch in every handler that reads it.
''' </summary>
Public Class BehavDetail
    Inherits System.Web.UI.Page
#Region "    Web Form Designer Generated Code    "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    End Sub

    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    'Do not delete or move it.
    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    ''' <summary>
    ''' Read from session on each load; it stays Nothing when session holds no context, which
    ''' PreRender checks before setting up controls.
    ''' </summary>
    Protected sc As SessionContext

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        sc = CType(Session("SessionContext"), SessionContext)

        ' Later steps read sc.Baby, so loading stops here when the helper reports the session
        ' unusable for a pop-up.
        If (Not ValidateSessionForPopUp(False, sc, Me.Response)) Then
            Exit Sub
        End If

        ' Edit mode also needs the selected row and the baby's frequency measurement table,
        ' because save reads ids from the row and filters the table by its test_id; new mode needs
        ' neither.
        If IsNothing(Session("Behav_EditMode")) Then SessionValidationFailed() : Exit Sub
        If Session("Behav_EditMode") = True And (IsNothing(Session("Behav_SelectedItem")) Or IsNothing(Session("FrequencyMeasurementListForBaby"))) Then SessionValidationFailed() : Exit Sub

        ' The picker is bounded from the baby's birth date through today; btnSave_Click repeats
        ' the date checks on the posted value.
        Me.calTestDate.SetLimitStartRangeFromDate(sc.Baby.DOB.Date)
        Me.calTestDate.SetLimitEndRangeFromDate(Date.Now.Date)

    End Sub

    ''' <summary>
    ''' Shows the message, refreshes the opener with an empty argument and closes the pop-up, so the
    ''' user cannot continue with missing session data.
    ''' </summary>
    Private Sub SessionValidationFailed()
        PopupMessage(Me.Response, "Session variables are not set. Please log out, and log back in again.")
        RefreshParent(Me.Response, "")
        CloseWindow(Me.Response)
    End Sub

    Private Sub Page_PreRender(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.PreRender
        If sc Is Nothing Then Exit Sub
        ' Controls are filled only on the first request; on postback they keep the posted values,
        ' which a second SetupUI would overwrite.
        If Not IsPostBack Then SetupUI()
    End Sub

    Private Sub SetupUI()

        ' The ClientID suffix gives this page its own session key. Every later fetch, insert,
        ' update and SaveData goes through the object stored here, so it must exist before any
        ' save postback.
        Session("HTBLEventTestFreq" & Me.ClientID) = GetBLObject("EventTestFreq", Session)

        Dim tbl As New DataTable

        ' Clone copies only the schema; each visible facility row is then imported, giving the
        ' lookup a table that holds just those rows.
        tbl = sc.VisibleFacilityList.Table.Clone
        For i As Integer = 0 To sc.VisibleFacilityList.Count - 1
            tbl.ImportRow(sc.VisibleFacilityList(i).Row)
        Next

        lckFacility.SetParameters(tbl, "party_name", "id")

        ' The facility label and picker are shown only when the current facility represents a
        ' group.
        Me.lblFacility.Visible = sc.Facility.InstanceRepresentsAGroup
        Me.lckFacility.Visible = sc.Facility.InstanceRepresentsAGroup

        If Session("Behav_EditMode") = False Then

            ' Asks the business layer for people known to the current facility under a fixed
            ' system-use-type Guid; an empty result stops new entry and closes the window.
            Dim tblAudiologist = New HiTrack_4.BusinessLayer.Facility(HiTrack_4.Common.ConnectionString, sc.User.Name, sc.DatabaseTimeout).PersonKnownToFacilityBySystemUseType(sc.Facility.Id, New Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59642")).Tables(0)
            If tblAudiologist.Rows.Count <= 0 Then
                PopupMessage(Me.Response, "No Audiologist medical people are currently available." & _
                    "\n\n" & "Audiologist medical people can be managed by going to Settings->Medical People." & _
                    "\n\n" & "You will not be able to add new Diagnostics until Audiologist medical people are available.")
                CloseWindow(Me.Response)
                Exit Sub
            End If

            ' In new mode the first control defaults to the right ear and the second to the left.
            Me.be1.ddlEar_SelectedValue = "R"
            Me.be2.ddlEar_SelectedValue = "L"

            ' The baby's name is HTML-encoded before going into the title; an empty name gives
            ' "New Behavioral Test Entry".
            Me.lblTitle.Text = "New Behavioral Test" & IIf(sc.Baby.Name = "", " Entry", " for " & Server.HtmlEncode(sc.Baby.Name))

            ' New tests default to the baby's responsible facility.
            Me.lckFacility.SelectedValue = sc.Baby.ResponsibleFacility.Id
            Me.lckFacility.LockedText = sc.Baby.ResponsibleFacility.Name

            ' Loads a fresh data set for the baby with type "D" into the session object, which the
            ' save inserts then add to.
            Session("HTBLEventTestFreq" & Me.ClientID).getFreshEventTestFreqDataSet(sc.Baby.Id, "D")

        Else
            ' Edit mode changes one existing single-ear test, so only be1 is shown and bound to
            ' the selected row.
            Me.be2.Visible = False

            Dim dr As DataRow = CType(Session("Behav_SelectedItem"), DataRow)
            Me.be1.Bind(dr)
            Me.calTestDate.CalendarDate = CDate(dr("test_date"))

            Me.lblTitle.Text = "Edit Behavioral Test" & IIf(sc.Baby.Name = "", " Entry", " for " & Server.HtmlEncode(sc.Baby.Name))
            Me.lckFacility.LockedText = CStr(dr("facility_name"))
            Me.lckFacility.SelectedValue = dr("facility_id")

        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        CloseWindow(Response)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Dim errMsg As String = String.Empty

        If Not ValidateSessionForPopUp(False, sc, Me.Response) Then Exit Sub

        If Session("Behav_EditMode") = True And be1.IsEmpty Then ' Require info in be1 in edit mode only (allow blank screen to be saved in new mode because a user might want to scroll through the rows checking for missing data) 
            PopupMessage(Response, "Entry cannot be blank!")
            Exit Sub
        End If

        ' In new mode, at least one of the two ears must hold data before anything is saved.
        If be1.IsEmpty And be2.IsEmpty() Then
            PopupMessage(Response, "Both ears are blank.\n\nInformation for at least one ear must be filled out in order to save.")
            Exit Sub
        End If

        'Get the test_date
        If Me.calTestDate.IsFullDate Then
            ' Date problems start errMsg; ear problems are appended below so all of them appear in
            ' one popup.
            If Me.calTestDate.CalendarDate.Date < sc.Baby.DOB.Date Then errMsg = "The date cannot be earlier than the baby's date of birth: " & sc.Baby.DOB.Date.ToShortDateString() & "! \n\n"
            If Me.calTestDate.CalendarDate.Date > Date.Now.Date Then errMsg = "The date cannot be later than today's date! \n\n"
        Else
            errMsg = "The Test Date is not a valid date! \n\n"
        End If

        Dim tempStr As String = String.Empty
        ' An ear set to "Blank" is not validated; otherwise IsReadyToSave fills tempStr with the
        ' problems, which are listed under the ear's label.
        If be1.ddlEar_SelectedValue <> "Blank" AndAlso Not be1.IsReadyToSave(tempStr) Then
            errMsg += be1.ddlEar_Text & " Ear:" & tempStr & "\n\n"
        End If

        tempStr = String.Empty
        If Session("Behav_EditMode") = False Then   ' if not editing a single type, then we need to check if the second ear is blank or ready to save.
            If be2.ddlEar_SelectedValue <> "Blank" AndAlso Not be2.IsReadyToSave(tempStr) Then
                errMsg += be2.ddlEar_Text & " Ear:" & tempStr & "\n\n"
            End If
        End If

        ' Any problem stops the save before anything is queued on the session object.
        If errMsg.Length > 0 Then
            PopupMessage(Response, errMsg)
            Exit Sub
        End If

        ' Both arrays match the nine frequency controls by position: tbl_names keys existing rows
        ' in edit mode, tbl_col_names is passed to the data layer. Positions 0 to 6 are "500" to
        ' "8000" in both; positions 7 and 8 use keys "SRT" and "SD" and pass "-999".
        Dim tbl_names() As String = {"500", "1000", "2000", "3000", "4000", "6000", "8000", "SRT", "SD"}
        Dim tbl_col_names() As String = {"500", "1000", "2000", "3000", "4000", "6000", "8000", "-999", "-999"}

        'Save the data
        Dim updateTables As Collection
        If Session("Behav_EditMode") = False Then
            'Insert the events into behav table
            updateTables = New Collection
            ' Only ears not set to "Blank" are queued, and a queued ear whose fields are all empty
            ' is skipped below.
            If Me.be1.ddlEar_SelectedValue <> "Blank" Then updateTables.Add(Me.be1)
            If Me.be2.ddlEar_SelectedValue <> "Blank" Then updateTables.Add(Me.be2)

            Dim c As Controls.BehavEntryCtl
            For Each c In updateTables
                If Not c.IsEmpty Then
                    Dim event_id As Guid, test_id As Guid
                    ' Each saved ear gets its own event id from the session object; test_id starts
                    ' as Guid.Empty, and the same variable is passed to the frequency inserts for
                    ' that ear.
                    event_id = Session("HTBLEventTestFreq" & Me.ClientID).GetNextGuid
                    test_id = System.Guid.Empty
                    ' Selected values go through New Guid, which throws a FormatException if a
                    ' value is not in Guid format.
                    Session("HTBLEventTestFreq" & Me.ClientID).insertEventTest(event_id, New Guid(lckFacility.SelectedValue.ToString), lckFacility.Text, New Guid(c.ddlStage_SelectedValue.ToString), c.ddlStage_Text, System.Guid.Empty, "D", "Behavioral", test_id, _
                     New Guid(c.ddlType_SelectedValue.ToString), c.ddlType_Text, New Guid(c.lckAudiologist_SelectedValue.ToString), c.lckAudiologist_Text, c.ddlEar_SelectedValue, c.ddlEar_Text, _
                     System.Guid.Empty, String.Empty, String.Empty, String.Empty, String.Empty, String.Empty, _
                     c.ddlConduction_SelectedValue, c.ddlConduction_Text, -1, String.Empty, -1, String.Empty, _
                        Me.calTestDate.CalendarDate, sc.User.Name)
                    Dim dsn_response As String
                    Dim value As String
                    Dim nibNum As Integer = 0
                    For Each f As HiTrack_4.Controls.FrequencyEntryCtl In c.FrequencyCollection
                        ' Position selects the response type; for example, the eighth control
                        ' (nibNum 7) gives "S" with column "-999", the ninth gives "D", and the
                        ' first seven give "N" with columns "500" through "8000".
                        Select Case nibNum
                            Case 7
                                dsn_response = "S"
                            Case 8
                                dsn_response = "D"
                            Case Else
                                dsn_response = "N"
                        End Select
                        ' Empty controls add no row, but nibNum still advances so positions stay
                        ' aligned with the arrays.
                        If Not f.IsEmpty Then
                            Session("HTBLEventTestFreq" & Me.ClientID).insertFrequencyMeasurement(test_id, tbl_col_names(nibNum), dsn_response, IIf(f.txtDBEntry_Text Is String.Empty, -999, f.txtDBEntry_Text), New Guid(f.ddlResponse_SelectedValue.ToString), f.Masked)
                        End If
                        nibNum += 1
                    Next
                End If
            Next

            ' Stored for other code to show once this window closes.
            Session("Diagnostics_Message") = "In most cases, the Hearing Dispostion screen should now be used to enter any types and degrees of Hearing Loss.  This will allow HITRACK to report the information you have entered."
        Else
            Dim dr As DataRow = CType(Session("Behav_SelectedItem"), DataRow)

            Dim oldFreqHT As New Collection
            Dim testFreq As DataRow
            Dim selectedRows() As DataRow

            ' update eventtest table
            Session("HTBLEventTestFreq" & Me.ClientID).updateEventTest(dr("event_id"), New Guid(Me.lckFacility.SelectedValue.ToString), Me.lckFacility.Text, _
                New Guid(Me.be1.ddlStage_SelectedValue.ToString), Me.be1.ddlStage_Text, System.Guid.Empty, "D", "Behavioral", dr("test_id"), _
                     New Guid(Me.be1.ddlType_SelectedValue.ToString), Me.be1.ddlType_Text, New Guid(Me.be1.lckAudiologist_SelectedValue.ToString), Me.be1.lckAudiologist_Text, Me.be1.ddlEar_SelectedValue, Me.be1.ddlEar_Text, _
                     IIf(dr("result") Is DBNull.Value, System.Guid.Empty, dr("result")), dr("Test_Result_desc").ToString, dr("test_invalid").ToString, dr("reason_for_invalid").ToString, String.Empty, String.Empty, Me.be1.ddlConduction_SelectedValue, Me.be1.ddlConduction_Text, -1, dr("equip_test_id").ToString, -1, dr("EquipmentName").ToString, Me.calTestDate.CalendarDate, sc.User.Name)

            ' Gathers the baby's existing measurements for this test from the session list,
            ' filtering by the row's test_id.
            selectedRows = CType(Session("FrequencyMeasurementListForBaby").Select("test_id = '" & dr("test_id").ToString & "'"), DataRow())
            Dim row As DataRow
            For Each row In selectedRows
                ' Rows without a frequency are keyed by type, with "S" giving "SRT" and "D" giving
                ' "SD" to match tbl_names positions 7 and 8; other rows use their frequency text,
                ' such as "500". Collection.Add throws on a duplicate key, and a null-frequency
                ' row of any other type is not stored.
                If row("frequency") Is DBNull.Value Then
                    Select Case CStr(row("frequency_type"))
                        Case Is = "S"
                            oldFreqHT.Add(row, "SRT")
                        Case Is = "D"
                            oldFreqHT.Add(row, "SD")
                    End Select
                Else
                    oldFreqHT.Add(row, row("frequency").ToString)
                End If
            Next

            Dim newFreq As HiTrack_4.Controls.FrequencyEntryCtl
            Dim dsn_response As String
            Dim nibNum As Integer = 0
            For Each newFreq In Me.be1.FrequencyCollection
                Select Case nibNum
                    Case 7
                        dsn_response = "S"
                    Case 8
                        dsn_response = "D"
                    Case Else
                        dsn_response = "N"
                End Select
                ' A control without EditType is inserted when filled. With EditType it is matched
                ' to an existing row by key: empty deletes that row, filled updates it, and no
                ' match inserts a new one.
                If Not newFreq.EditType Then
                    If Not newFreq.IsEmpty Then
                        Session("HTBLEventTestFreq" & Me.ClientID).insertFrequencyMeasurement(dr("test_id"), tbl_col_names(nibNum), dsn_response, IIf(newFreq.txtDBEntry_Text Is String.Empty, -999, newFreq.txtDBEntry_Text), New Guid(newFreq.ddlResponse_SelectedValue.ToString), newFreq.Masked)
                    End If
                Else
                    If oldFreqHT.Contains(tbl_names(nibNum).ToString) Then
                        testFreq = CType(oldFreqHT(tbl_names(nibNum).ToString), DataRow)

                        If newFreq.IsEmpty Then
                            Session("HTBLEventTestFreq" & Me.ClientID).deleteFrequencyMeasurement(testFreq("id"))
                        Else
                            Session("HTBLEventTestFreq" & Me.ClientID).UpdateFrequencyMeasurement(testFreq("id"), dr("test_id"), tbl_col_names(nibNum), dsn_response, IIf(newFreq.txtDBEntry_Text Is String.Empty, -999, newFreq.txtDBEntry_Text), New Guid(newFreq.ddlResponse_SelectedValue.ToString), newFreq.Masked)

                        End If

                    Else
                        If Not newFreq.IsEmpty Then
                            Session("HTBLEventTestFreq" & Me.ClientID).insertFrequencyMeasurement(dr("test_id"), tbl_col_names(nibNum), dsn_response, IIf(newFreq.txtDBEntry_Text Is String.Empty, -999, newFreq.txtDBEntry_Text), New Guid(newFreq.ddlResponse_SelectedValue.ToString), newFreq.Masked)
                        End If
                    End If

                End If

                ' Advanced for every control, whatever branch ran, to keep positions aligned.
                nibNum += 1
            Next

        End If

        ' If saving fails, the error popup is shown and this window stays open, so the entry can be
        ' corrected.
        If Session("HTBLEventTestFreq" & Me.ClientID).SaveData() = False Then
            ' The session object collects the error text for the failed SaveData.
            Dim err As String = Session("HTBLEventTestFreq" & Me.ClientID).GetErrorMessages
            PopupMessage(Response, "The following error occured when saving data to the database:\n\n" & err & ".")
            ' The unsaved rows are dropped, so a corrected save adds or changes the test only once.
            Session("HTBLEventTestFreq" & Me.ClientID).getCurrentEventTestFreqDataSet().RejectChanges()
            Exit Sub
        End If

        Session("Diagnostics_TabIndex") = 3

        RefreshParent(Me.Response, "")
        CloseWindow(Me.Response)

    End Sub

    ''' <summary>
    ''' In new mode, choosing an audiologist for the first ear copies it to the second ear while the
    ''' second is still empty and enabled.
    ''' </summary>
    Private Sub be1_AudiologistChanged(ByVal guidAudID As Guid) Handles be1.AudiologistChanged
        If be2.lckAudiologist_SelectedValue = System.Guid.Empty And be2.lckAudiologist_Enabled And Session("Behav_EditMode") = False Then be2.lckAudiologist_SelectedValue = guidAudID
    End Sub

    Private Sub dx1_StageChanged(ByVal strStageID As String) Handles be1.StageChanged
        ' Same copying rule for the stage; the empty check compares with the string form of
        ' Guid.Empty.
        If be2.ddlStage_SelectedValue = System.Guid.Empty.ToString And be2.ddlStage_Enabled And Session("Behav_EditMode") = False Then be2.ddlStage_SelectedValue = strStageID
    End Sub

End Class
