''' <summary>
''' Lets a user record and edit newborn hearing screening results for each ear, keeping them in an
''' event/test collection held in session until Save All writes them out. Page_Load restores that
''' collection and the edit mode from session and sets button visibility from the user's add and
''' edit rights. Picking a history row loads one ear's test into the entry control and switches to
''' edit mode. The Add button then inserts a new left/right pair or updates the one selected test in
''' memory. Save All checks that each stage has both ears, saves, raises events and redirects. The
''' session keys ScreeningEditMode, ScreeningUnsavedChanges, CurrentEventID, CurrentTestID and
''' EventTestFreq carry state from one request to the next.
''' </summary>
Public Class BabyScreenForm
    Inherits System.Web.UI.UserControl

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    'NOTE: The following procedure is required by the Web Form Designer
    'Do not modify it using the code editor.
    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Protected guidBabyStage As Guid ' Stores the valid Baby Stage if user clicks on 1 Month Form Button
    ''' <summary>
    ''' Fetched through Common.GetBLObject on every load. Add and update only change this in-memory
    ''' collection, which is written back to Session("EventTestFreq"); nothing reaches storage until
    ''' SaveData runs in btnSaveAll_Click.
    ''' </summary>
    Protected BabyEventTests As BusinessLayer.EventTestFreq
    ''' <summary>
    ''' Loaded on every request for the baby's responsible facility. It is only read to decide
    ''' whether to warn the user and whether to raise ResetMCRs after a save.
    ''' </summary>
    Protected MCRs As BusinessLayer.MostConclusiveResults

    Private sc As SessionContext
    Private dsETF As DataSet
    ''' <summary>
    ''' Raised only after SaveData succeeds, before the redirect.
    ''' </summary>
    Public Event ScreeningResultsSaved()
    ''' <summary>
    ''' Set only on postbacks, from Session("ScreeningEditMode"). It therefore reflects the mode
    ''' left by SetModifyMode on the previous request, not any mode change made later in the current
    ''' one; on a first load it stays False.
    ''' </summary>
    Private bEditMode As Boolean
    ''' <summary>
    ''' Raised after a successful save, and only when some MCRs are marked overridden.
    ''' </summary>
    Public Event ResetMCRs()

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' There is no null check, so every later step needs a session context with Baby, User,
        ' Site and Facility filled in.
        sc = Session("sessionContext")

        If Not Page.IsPostBack Then

            ' Both keys must be present for the cached collection to be dropped; a refresh flag on
            ' its own leaves the cache in place. Removing EventTestFreq first means the
            ' GetBLObject call below cannot find the old object under that key.
            If Not Session("needtorefreshETFs") Is Nothing AndAlso Not Session("EventTestFreq") Is Nothing Then
                Session.Remove("needtorefreshETFs")
                Session.Remove("EventTestFreq")
            End If

            BabyEventTests = Common.GetBLObject("EventTestFreq", Session)

            btnAdd.Enabled = True
            btnSaveAll.Enabled = False
            ' Keeps the original caption so SetModifyMode(True) can put it back after
            ' EventTestSelected changes it to "Update History".
            ViewState("AddButtonText") = btnAdd.Text

            ' HttpSessionState.Add overwrites an existing key, so each non-postback load resets
            ' both values to add mode with no unsaved changes.
            Session.Add("ScreeningUnsavedChanges", 0)
            Session.Add("ScreeningEditMode", False)

            ' A logging failure only shows a popup; the page still loads.
            If sc.Log_User_Views Then
                Try
                    sc.Facility.ProtocolEngine.LogUserView(sc.Baby.Id, "Screening", sc.User.Name)
                Catch e1 As Exception
                    Common.PopupMessage(Response, "Could not log user view:" & e1.Message)
                End Try
            End If

        Else
            BabyEventTests = Common.GetBLObject("EventTestFreq", Session)
            ' If the key has been lost, the code falls back to add mode and restores the key, so
            ' later requests find it.
            If Not Session("ScreeningEditMode") Is Nothing Then
                bEditMode = CType(Session("ScreeningEditMode"), Boolean)
            Else
                Session.Add("ScreeningEditMode", False)
                bEditMode = False
            End If
        End If

        ' Runs on both first loads and postbacks, so the MCR overridden state is current on every
        ' request.
        MCRs = CType(Common.GetBLObject("MCResults", Session, New Object() {Session("sessionContext").Baby.Responsiblefacility.id}), BusinessLayer.MostConclusiveResults)
        ' Entry is editable with either right, but Add needs the add right and the history list
        ' needs the edit right. EventTestSelected checks the list's Enabled flag again before
        ' doing anything.
        BabyScreeningResultsEntry1.AllowEditing = (sc.User.AllowUserToAddRecords Or sc.User.AllowUserToEditRecords)
        btnSaveAll.Visible = (sc.User.AllowUserToAddRecords Or sc.User.AllowUserToEditRecords)
        btnAdd.Visible = sc.User.AllowUserToAddRecords
        BabyScreeningHistoryList1.Enabled = sc.User.AllowUserToEditRecords
    End Sub

    ''' <summary>
    ''' Loads one ear's test from a history row into the entry control, shows only that ear, and
    ''' switches to edit mode. event_id, test_date, stage_code and test_id are read without null
    ''' checks. facility_id is parsed with New Guid, so it must hold a GUID-formatted value.
    ''' </summary>
    Private Sub EventTestSelected(ByRef drwSelectedRow As System.Data.DataRow, ByVal lngTestsForEvents As Long) Handles BabyScreeningHistoryList1.EventTestSelected
        Dim strRightScreenerName As String
        Dim drwCurrentRow As DataRow

        If Not BabyScreeningHistoryList1.Enabled Then Return ' nothing selectable if History list is disabled, therefore nothing happens either
        ' Reset everything first so state is consistent between each use:
        BabyScreeningResultsEntry1.ResetDataEntry()
        strRightScreenerName = ""

        drwCurrentRow = drwSelectedRow

        lblTitle.Text = "Edit Screening Results:"
        btnAdd.Text = "Update History"
        btnCancelEdit.Visible = True
        btnSaveAll.Enabled = False

        ' btnAdd_Click (update) and btnDeleteTest_Click run on later requests and read these ids
        ' back from session, not from the row.
        Session("CurrentEventID") = drwCurrentRow("event_id")
        BabyScreeningResultsEntry1.EventID = drwCurrentRow("event_id")

        ' When the column is null, Equipment keeps whatever value ResetDataEntry left.
        If Not drwCurrentRow.IsNull("merge_source_id") Then
            BabyScreeningResultsEntry1.Equipment = CType(drwCurrentRow("merge_source_id"), Short)
        Else
            'Allow blank equipment
        End If

        BabyScreeningResultsEntry1.EventDate = drwCurrentRow("test_date")
        BabyScreeningResultsEntry1.EHDIStage = drwCurrentRow("stage_code")

        ' When ear is null, or is neither "R" nor "L", neither ear's fields are filled and ear
        ' visibility stays as ResetDataEntry set it.
        If Not drwCurrentRow.IsNull("ear") Then

            BabyScreeningResultsEntry1.ResultLabelText = "Change Result"

            If drwCurrentRow("ear") = "R" Then

                BabyScreeningResultsEntry1.RightTestResult = drwCurrentRow("result")
                If Not drwCurrentRow.IsNull("screener_id") Then _
                  BabyScreeningResultsEntry1.SetRightScreener(drwCurrentRow("screener_id"), _
                    drwCurrentRow("Tester_FullName"))
                ' Red marks the ear being edited. SetModifyMode(True) clears it through
                ' ResetLabelColors.
                BabyScreeningResultsEntry1.RightLabelColor = Drawing.Color.Red
                BabyScreeningResultsEntry1.ShowLeftEar(False)
                BabyScreeningResultsEntry1.ShowRightEar(True)

                If Not drwCurrentRow.IsNull("equip_test_id") Then
                    BabyScreeningResultsEntry1.RightTestID = drwCurrentRow("equip_test_id")
                Else
                    BabyScreeningResultsEntry1.RightTestID = ""
                End If

            ElseIf drwCurrentRow("ear") = "L" Then

                BabyScreeningResultsEntry1.LeftTestResult = drwCurrentRow("result")
                If Not drwCurrentRow.IsNull("screener_id") Then _
                  BabyScreeningResultsEntry1.SetLeftScreener(drwCurrentRow("screener_id"), _
                    drwCurrentRow("Tester_FullName"))
                BabyScreeningResultsEntry1.LeftLabelColor = Drawing.Color.Red
                BabyScreeningResultsEntry1.ShowLeftEar(True)
                BabyScreeningResultsEntry1.ShowRightEar(False)

                If Not drwCurrentRow.IsNull("equip_test_id") Then
                    BabyScreeningResultsEntry1.LeftTestID = drwCurrentRow("equip_test_id")
                Else
                    BabyScreeningResultsEntry1.LeftTestID = ""
                End If
            End If

        End If

        ' test_type is optional; when it is null, TestType keeps its reset value.
        If Not drwCurrentRow.IsNull("test_type") Then BabyScreeningResultsEntry1.TestType = drwCurrentRow("test_type")
        BabyScreeningResultsEntry1.TestID = drwCurrentRow("test_id")
        Session("CurrentTestID") = drwCurrentRow("test_id")
        btnDeleteTest.Visible = True
        BabyScreeningResultsEntry1.SetFacilityID(drwCurrentRow("facility_id"), _
         Common.GetFacilityNameFromID(Session, New Guid(drwCurrentRow("facility_id").ToString)))

        drwCurrentRow = Nothing
        ' Sets ScreeningEditMode to True, so the next Add postback loads bEditMode as True and
        ' updates instead of inserting. It also makes Add visible only with the edit right and
        ' overwrites the title set above with "Edit Screening Result".
        SetModifyMode(False)
    End Sub

    ''' <summary>
    ''' True means add mode: both ears shown, Save All enabled, the Add caption restored, and the
    ''' unsaved flag set. False means edit mode for one existing test, with Save All disabled until
    ''' the edit is applied.
    ''' </summary>
    Private Sub SetModifyMode(ByVal bAdding As Boolean)

        If bAdding Then
            btnAdd.Visible = sc.User.AllowUserToAddRecords
            If Not ViewState("AddButtonText") Is Nothing Then btnAdd.Text = CStr(ViewState("AddButtonText"))
            BabyScreeningResultsEntry1.ShowLeftEar(True)
            BabyScreeningResultsEntry1.ShowRightEar(True)
            BabyScreeningResultsEntry1.ResetLabelColors()
            lblTitle.Text = "New Screening Result"
            btnCancelEdit.Visible = False
            btnSaveAll.Enabled = True
            btnDeleteTest.Visible = False
            Session("ScreeningEditMode") = False
            ' Set whenever add mode is entered through this method, which follows add/update,
            ' cancel and delete alike.
            Session("ScreeningUnsavedChanges") = 1
        Else
            btnAdd.Visible = sc.User.AllowUserToEditRecords
            lblTitle.Text = "Edit Screening Result"
            btnAdd.Text = "Update History"
            btnCancelEdit.Visible = True
            btnSaveAll.Enabled = False
            Session("ScreeningEditMode") = True
        End If

    End Sub


    ''' <summary>
    ''' Checks run in order: date, then configured required fields, then entry checks. The first two
    ''' stop with a message. After that, the handler either inserts a new pair or updates the
    ''' selected test in the in-memory collection. Saving happens only through Save All.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        lblErrors.Text = ""

        If Not BabyScreeningResultsEntry1.ValidateDate() Then
            lblErrors.Text &= "The Test Date is invalid!"
            Return
        End If

        ' Twelve slots hold the six name/value pairs that getRequiredFields fills.
        Dim arrFields(11) As Object
        getRequiredFields(arrFields)
        Dim sMissingFields As String
        sMissingFields = Common.checkRequiredFields("Screening_Test", sc.Site.Id, sc.Baby.ResponsibleFacility.Id, _
                      Guid.Empty, sc.User.Id, arrFields, Session)
        If sMissingFields <> "" Then


            Dim sMissingMessage As String
            sMissingFields = Common.getPrettyRequiredFieldNames(sMissingFields)
            ' Pipes become literal backslash-n sequences, the same line-break form the other popup
            ' messages in this control use.
            sMissingMessage = sMissingFields.Replace("|", "\n")

            Common.showRequiredFieldsMessage(sMissingMessage, Response)
            Return
        End If


        ' Both checks always run, so messages from each failing check are appended to one another
        ' before the single visibility check below.
        If Not BabyScreeningResultsEntry1.ValidEventDataEntry(sc.Baby.DOB) Then lblErrors.Text &= BabyScreeningResultsEntry1.Messages
        If Not BabyScreeningResultsEntry1.ValidTestDataEntry() Then lblErrors.Text &= BabyScreeningResultsEntry1.Messages

        If lblErrors.Text <> "" Then
            lblErrors.Visible = True
            Exit Sub
        End If

        ' Is.... not in edit mode, so, add new test to the collection
        lblErrors.Visible = False
        Dim guidEventID As Guid
        Dim gidTestType As Guid
        ' In add mode one event id is shared by both ears, and the right ear is inserted before
        ' the left. If neither ear result is selected, nothing is inserted, but the form still
        ' resets and refreshes.
        If Not bEditMode Then
            With BabyEventTests
                ' only assign event make once for the pair: 
                guidEventID = .GetNextGuid
                ' Add Screening test in correct order
                gidTestType = New Guid("EE00BBBB-FA1C-4398-9230-045D3CE59604") ' Screening
                Dim guidM As New Guid
                If BabyScreeningResultsEntry1.RightResultIsSelected Then
                    Dim ok As Boolean
                    ok = .insertEventTest( _
                    guidEventID, BabyScreeningResultsEntry1.FacilityID, BabyScreeningResultsEntry1.FacilityName, _
                    BabyScreeningResultsEntry1.EHDIStage, BabyScreeningResultsEntry1.EHDIStageDesc, Guid.Empty, _
                    "S", "Screening", guidM, BabyScreeningResultsEntry1.TestType, BabyScreeningResultsEntry1.TestTypeDesc, _
                    BabyScreeningResultsEntry1.RightScreener, BabyScreeningResultsEntry1.RightScreenerName, _
                    "R", "Right", BabyScreeningResultsEntry1.RightTestResult, _
                    BabyScreeningResultsEntry1.RightResultDesc, "N", "", "", "", "", "", _
                    -1, BabyScreeningResultsEntry1.RightTestID, BabyScreeningResultsEntry1.Equipment, BabyScreeningResultsEntry1.EquipmentName, _
                    BabyScreeningResultsEntry1.EventDate, sc.User.Name, " "c)
                    ' On a right-ear failure the left ear is never tried, so nothing from this
                    ' click stays in the collection.
                    If Not ok Then
                        lblErrorsDesc.Visible = True
                        txtErrors.Visible = True
                        txtErrors.Text &= .GetErrorMessages
                        Exit Sub
                    End If
                End If
                If BabyScreeningResultsEntry1.LeftResultIsSelected Then
                    ' The right ear's test, if added above; taken out again when the left ear fails,
                    ' so the user's retry adds the pair once.
                    Dim guidRight As Guid = guidM
                    If Not .insertEventTest( _
                    guidEventID, BabyScreeningResultsEntry1.FacilityID, BabyScreeningResultsEntry1.FacilityName, _
                    BabyScreeningResultsEntry1.EHDIStage, BabyScreeningResultsEntry1.EHDIStageDesc, Guid.Empty, _
                    "S", "Screening", guidM, BabyScreeningResultsEntry1.TestType, BabyScreeningResultsEntry1.TestTypeDesc, _
                    BabyScreeningResultsEntry1.LeftScreener, BabyScreeningResultsEntry1.LeftScreenerName, _
                    "L", "Left", BabyScreeningResultsEntry1.LeftTestResult, _
                    BabyScreeningResultsEntry1.LeftResultDesc, "N", "", "", "", "", "", _
                    -1, BabyScreeningResultsEntry1.LeftTestID, BabyScreeningResultsEntry1.Equipment, BabyScreeningResultsEntry1.EquipmentName, _
                    BabyScreeningResultsEntry1.EventDate, sc.User.Name, " "c) Then
                        lblErrorsDesc.Visible = True
                        txtErrors.Visible = True
                        txtErrors.Text &= .GetErrorMessages
                        ' Removes the right ear's test added above, so a failed left insert leaves
                        ' the collection as it was before the click.
                        If BabyScreeningResultsEntry1.RightResultIsSelected Then .deleteTest(guidRight)
                        Exit Sub
                    End If
                End If
            End With
        Else
            With BabyEventTests
                ' Add Screening test in correct order
                gidTestType = New Guid("EE00BBBB-FA1C-4398-9230-045D3CE59604") ' Screening

                ' Edit mode updates exactly one test. If the entry reports both ears selected, the
                ' right ear takes precedence, which matches EventTestSelected showing only the ear
                ' being edited.
                If BabyScreeningResultsEntry1.RightResultIsSelected Then

                    If Not .updateEventTest( _
                    Session("CurrentEventID"), BabyScreeningResultsEntry1.FacilityID, BabyScreeningResultsEntry1.FacilityName, _
                    BabyScreeningResultsEntry1.EHDIStage, BabyScreeningResultsEntry1.EHDIStageDesc, Guid.Empty, _
                    "S", "Screening", Session("CurrentTestID"), BabyScreeningResultsEntry1.TestType, BabyScreeningResultsEntry1.TestTypeDesc, _
                    BabyScreeningResultsEntry1.RightScreener, BabyScreeningResultsEntry1.RightScreenerName, _
                    "R", "Right", BabyScreeningResultsEntry1.RightTestResult, _
                    BabyScreeningResultsEntry1.RightResultDesc, "N", "", "", "", "", "", _
                    -1, BabyScreeningResultsEntry1.RightTestID, BabyScreeningResultsEntry1.Equipment, BabyScreeningResultsEntry1.EquipmentName, _
                    BabyScreeningResultsEntry1.EventDate, sc.User.Name, " "c) Then
                        txtErrors.Text &= .GetErrorMessages
                        txtErrors.Visible = True
                        lblErrorsDesc.Visible = True
                    End If
                ElseIf BabyScreeningResultsEntry1.LeftResultIsSelected Then
                    If Not .updateEventTest( _
                    Session("CurrentEventID"), BabyScreeningResultsEntry1.FacilityID, BabyScreeningResultsEntry1.FacilityName, _
                    BabyScreeningResultsEntry1.EHDIStage, BabyScreeningResultsEntry1.EHDIStageDesc, Guid.Empty, _
                    "S", "Screening", Session("CurrentTestID"), BabyScreeningResultsEntry1.TestType, BabyScreeningResultsEntry1.TestTypeDesc, _
                    BabyScreeningResultsEntry1.LeftScreener, BabyScreeningResultsEntry1.LeftScreenerName, _
                    "L", "Left", BabyScreeningResultsEntry1.LeftTestResult, _
                    BabyScreeningResultsEntry1.LeftResultDesc, "N", "", "", "", "", "", _
                    -1, BabyScreeningResultsEntry1.LeftTestID, BabyScreeningResultsEntry1.Equipment, BabyScreeningResultsEntry1.EquipmentName, _
                    BabyScreeningResultsEntry1.EventDate, sc.User.Name, " "c) Then
                        txtErrors.Text &= .GetErrorMessages
                        txtErrors.Visible = True
                        lblErrorsDesc.Visible = True
                    End If

                End If
            End With
        End If

        ' Writing the collection back lets later requests and ResultCount see this click's change.
        Session("EventTestFreq") = BabyEventTests
        ' Receives the mode read at the start of this request, before SetModifyMode below switches
        ' back to add mode.
        BabyScreeningResultsEntry1.ResetDataEntry(bEditMode)
        SetModifyMode(True)

        BabyScreeningHistoryList1.RefreshGridFromCurrent()

        ' The warning comes at add time; the reset itself only happens through ResetMCRs after a
        ' successful Save All.
        If MCRs.AnyMCRsAreOverridden Then
            Common.PopupMessage(Response, "The MCRs for this baby have been overridden in the past.  If you Save, HI*TRACK will reset the overridden MCRs back to calculated values.")
        End If
    End Sub

    ''' <summary>
    ''' Fills the array as alternating rule name and value. A value is empty when the field has no
    ''' entry. Screener names starting with "-Blank-" count as empty before the two names are
    ''' joined, so left "-Blank-" and right "-Blank-" give "". The result value is empty only when
    ''' both ear results equal Guid.Empty; otherwise both GUID strings are joined.
    ''' </summary>
    Private Sub getRequiredFields(ByRef flds() As Object)
        With BabyScreeningResultsEntry1
            flds(0) = "Screener_Name_Required"
            Dim strLeftScreener As String = If(.LeftScreenerName.StartsWith("-Blank-"), String.Empty, .LeftScreenerName)
            Dim strRightScreener As String = If(.RightScreenerName.StartsWith("-Blank-"), String.Empty, .RightScreenerName)
            flds(1) = strLeftScreener & strRightScreener
            flds(2) = "Screening_Date_Required"
            ' Date and time both come from EventDate, and ToShortDateString and ToShortTimeString
            ' always return text, so these two values are never empty strings.
            flds(3) = .EventDate.ToShortDateString
            flds(4) = "Screening_Result_Required"
            flds(5) = If(.LeftTestResult.Equals(Guid.Empty) AndAlso .RightTestResult.Equals(Guid.Empty), _
             "", .LeftTestResult.ToString & .RightTestResult.ToString)
            flds(6) = "Screening_Time_Required"
            flds(7) = .EventDate.ToShortTimeString

            flds(8) = "Screening_Type_Required"
            flds(9) = .TestTypeDesc

            flds(10) = "Screening_Facility_Required"
            flds(11) = .FacilityID


        End With

    End Sub

    Private Sub btnCancelEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelEdit.Click
        ' Discards the loaded test and returns to add mode without touching the collection.
        BabyScreeningResultsEntry1.ResetDataEntry(bEditMode)
        SetModifyMode(True)
    End Sub

    ''' <summary>
    ''' Runs the stage check first, then SaveData. A failed SaveData is turned into an exception so
    ''' that the catch below shows a single message with the business layer's error text appended.
    ''' </summary>
    Private Sub btnSaveAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAll.Click

        ' Runs before any write, so one incomplete stage blocks the whole save.
        If BabyEventTests.SingleEarsForStageExist Then
            Common.PopupMessage(Response, "HI*TRACK was unable to save screening results." & "\n\n" & _
            "1) For each stage in Screening History, you must have an entry for both ears." & "\n\n" & _
            "2) For a given stage, you cannot have 'Not Required' as an entry for both ears.")
            Exit Sub
        End If

        Try
            If Not BabyEventTests.SaveData() Then
                Throw New System.Exception(BabyEventTests.GetErrorMessages())
            End If

            BabyScreeningResultsEntry1.ResetDataEntry(bEditMode)
            btnSaveAll.Enabled = False
            txtErrors.Visible = False
            lblErrorsDesc.Visible = False
            Session("ScreeningUnsavedChanges") = 0
            RaiseEvent ScreeningResultsSaved()

            If MCRs.AnyMCRsAreOverridden Then RaiseEvent ResetMCRs()
            sc.BabyList.ReloadBabyList = True
            ' With False the request goes on without aborting the thread. The ThreadAbortException
            ' catch keeps any abort from being reported as a save failure.
            Response.Redirect("/HiTrack_4/HiTrack_4_Web_PL/MainPage.aspx?ListStateCode=" & sc.ProtocolState.StateId.ToString & _
                "&ListStateName=" & sc.ProtocolState.StateName & _
                "&SelectedBaby=" & sc.Baby.Id.ToString, False)

        Catch thrdabortexcp As Threading.ThreadAbortException
            ' Don't do anything    
        Catch e1 As Exception
            ' Every exception other than a thread abort, including a failed SaveData, gets this
            ' same message, with the exception's own text added to the error box.
            Dim strError As String = "HiTrack was unable to save this screening information." & "\n\n" & _
             "This usually occurs because another user modified the screening information after HiTrack had already loaded it." & "\n\n" & _
             "Please return to the baby list and reselect this baby."
            Common.PopupMessage(Response, strError)
            txtErrors.Text &= strError
            txtErrors.Text &= " Error Details: "
            txtErrors.Text &= e1.Message
            txtErrors.Visible = True
            lblErrorsDesc.Visible = True
        End Try

    End Sub

    ''' <summary>
    ''' Removes the test whose id EventTestSelected stored in Session("CurrentTestID"), then returns
    ''' to add mode. The Delete button only becomes visible after a history row is selected.
    ''' </summary>
    Private Sub btnDeleteTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteTest.Click

        Try
            If Not BabyEventTests.deleteTest(Session("CurrentTestID")) Then
                lblErrors.Visible = True
                lblErrors.Text = BabyEventTests.GetErrorMessages()
                Exit Sub
            End If

            BabyScreeningResultsEntry1.ResetDataEntry()
            SetModifyMode(True)
            BabyScreeningHistoryList1.RefreshGridFromCurrent()

        Catch e2 As Exception
            lblErrors.Visible = True
            lblErrors.Text = e2.Message
        End Try

    End Sub

    ''' <summary>
    ''' Page_Load sets these same controls from the user's rights on every request, so whichever of
    ''' the two runs later decides their final state.
    ''' </summary>
    Public WriteOnly Property AllowEditing() As Boolean
        Set(ByVal Value As Boolean)
            BabyScreeningHistoryList1.Enabled = Value
            BabyScreeningResultsEntry1.AllowEditing = Value
            btnAdd.Visible = Value
            btnSaveAll.Visible = Value
        End Set
    End Property

    ''' <summary>
    ''' Fetches the collection itself when Page_Load has not yet run for this request.
    ''' </summary>
    Public ReadOnly Property ResultCount() As Short
        Get
            If BabyEventTests Is Nothing Then
                BabyEventTests = Common.GetBLObject("EventTestFreq", Session)
            End If
            Return BabyEventTests.TestResultsCount
        End Get
    End Property

    ''' <summary>
    ''' Protected so the control's markup can call it. The returned CSS depends only on the user's
    ''' edit right.
    ''' </summary>
    Protected Function GetVisibiltyForTable() As String
        If sc.User.AllowUserToEditRecords Then
            Return "visibility: visible;"
        Else
            Return "visibility: hidden;"
        End If
    End Function

End Class
