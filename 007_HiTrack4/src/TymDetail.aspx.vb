' Runs a popup page for entering a new tympanometry test or editing an existing one, with a
' facility choice, a test date and one entry row per ear. Page_Load checks the session and sets
' the date range. On the first request, PreRender calls SetupUI, which stores an event-test
' business object in Session under a key built from the page's ClientID and sets up either new or
' edit mode. btnSave_Click checks the input, then queues inserts or an update on that stored
' object and calls SaveData. Session keys "Tym_EditMode" and "Tym_SelectedItem" choose the mode
' and supply the row being edited.
Option Explicit On 

Imports HiTrack_4.HelperFunctions
Imports HiTrack_4.Controls.LockableDDL

Public Class TymDetail
    Inherits System.Web.UI.Page

#Region "Web Form Designer Generated Code"

    Protected WithEvents mainForm As System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents lblTitle As System.Web.UI.WebControls.Label
    Protected WithEvents Label4 As System.Web.UI.WebControls.Label
    Protected WithEvents calTestDate As Controls.HTDateBox
    Protected WithEvents lblFacility As System.Web.UI.WebControls.Label
    Protected WithEvents btnSave As System.Web.UI.WebControls.Button
    Protected WithEvents btnCancel As System.Web.UI.WebControls.Button

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Protected WithEvents tym1 As Controls.TympEntryCtl
    Protected WithEvents tym2 As Controls.TympEntryCtl
    Protected WithEvents lckFacility As Controls.LockableDDL

    'The Web Form Designer requires this placeholder declaration.
    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    ''' <summary>
    ''' Assigned from Session on every request in Page_Load, then read by PreRender and the event
    ''' handlers.
    ''' </summary>
    Protected sc As SessionContext

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sc = CType(Session.Item("SessionContext"), SessionContext)

        ' If the popup session check fails, no further setup runs on this request.
        If Not ValidateSessionForPopUp(False, sc, Response) Then
            Exit Sub
        End If

        ' The mode flag must exist, and in edit mode the selected row must exist too; otherwise
        ' the user is told and the popup closes.
        If IsNothing(Session.Item("Tym_EditMode")) Then
            SessionValidationFailed()

        ElseIf Session.Item("Tym_EditMode") = True And _
            IsNothing(Session.Item("Tym_SelectedItem")) Then
            SessionValidationFailed()

        Else
            ' Restricts the picker from the baby's date of birth through today; btnSave_Click
            ' checks the same range again.
            calTestDate.SetLimitStartRangeFromDate(sc.Baby.DOB.Date)
            calTestDate.SetLimitEndRangeFromDate(Date.Now.Date)
        End If

    End Sub
    ''' <summary>
    ''' Shows the message, refreshes the opener, then closes the popup, in that order.
    ''' </summary>
    Private Sub SessionValidationFailed()
        PopupMessage(Response, "Session variables are not set. Please log out, and log back in again.")
        RefreshParent(Response, "")
        CloseWindow(Response)
    End Sub
    Private Sub Page_PreRender(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.PreRender

        ' sc is Nothing only when the session held no context, so there is nothing to render.
        If sc Is Nothing Then
            Exit Sub
        End If

        If Not IsPostBack Then
            SetupUI()
        End If

    End Sub
    Private Sub SetupUI()
        Dim tblDataTable As DataTable
        Dim i As Integer
        Dim facilityBL As HiTrack_4.BusinessLayer.Facility
        Dim rowEdit As DataRow

        ' Stored once per first load; the save handler reuses this same object on postback.
        Session.Item("HTBLEventTestFreq" & Me.ClientID) = Common.GetBLObject("EventTestFreq", Session)

        'Fill the Facility drop down with a list of acceptable facilities
        'in which the users can be
        tblDataTable = New DataTable
        ' Clone copies only the schema, then each row visible in the list is imported, so the
        ' drop-down offers only those facilities.
        tblDataTable = sc.VisibleFacilityList.Table.Clone
        For i = 0 To sc.VisibleFacilityList.Count - 1
            tblDataTable.ImportRow(sc.VisibleFacilityList(i).Row)
        Next
        lckFacility.SetParameters(tblDataTable, "party_name", "id")

        ' The facility chooser is shown only when the current facility is a group.
        lblFacility.Visible = sc.Facility.InstanceRepresentsAGroup
        lckFacility.Visible = sc.Facility.InstanceRepresentsAGroup

        If Session.Item("Tym_EditMode") = False Then
            'Create new tympanometry test
            facilityBL = New BusinessLayer.Facility(ConnectionString, sc.User.Name, sc.DatabaseTimeout)
            ' Looks up people known to the facility for one fixed system-use type; an empty result
            ' ends new-test entry.
            tblDataTable = facilityBL.PersonKnownToFacilityBySystemUseType(sc.Facility.Id, _
                    New System.Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59642")).Tables(0)

            ' Returns before the title and defaults are set, so the popup closes with nothing
            ' prepared.
            If tblDataTable.Rows.Count <= 0 Then
                PopupMessage(Response, "No Audiologist medical people are currently available." & "\n\n" &
                    "Audiologist medical people can be managed by going to Settings->Medical People." & "\n\n" &
                    "You will not be able to add new Diagnostics until Audiologist medical people are available.")

                CloseWindow(Response)
                Return
            End If

            'populate the two rows of controls
            tym1.ddlEar_SelectedValue = "R"
            tym2.ddlEar_SelectedValue = "L"

            ' With an empty baby name the title reads "New Tympanometry Test Entry"; otherwise it
            ' ends with " for " and the name.
            lblTitle.Text = "New Tympanometry Test" & IIf(sc.Baby.Name = "", " Entry", " for " & sc.Baby.Name)
            ' New tests default to the baby's responsible facility.
            lckFacility.SelectedValue = sc.Baby.ResponsibleFacility.Id
            lckFacility.LockedText = sc.Baby.ResponsibleFacility.Name
            ' Loads the baby's "D" event-test data into the stored object, so the inserts made in
            ' btnSave_Click add to it.
            Session("HTBLEventTestFreq" & Me.ClientID).getFreshEventTestFreqDataSet(sc.Baby.Id, "D")
        Else
            'Editing existing test
            tym2.Visible = False
            ' Only one ear can be edited, so the second row is hidden and the first row is bound
            ' to the selected row.
            rowEdit = CType(Session.Item("Tym_SelectedItem"), DataRow)
            tym1.Bind(rowEdit)

            calTestDate.CalendarDate = CDate(rowEdit.Item("test_date"))
            lblTitle.Text = "Edit Tympanometry Test" & IIf(sc.Baby.Name = "", " Entry", " for " & sc.Baby.Name)
            lckFacility.LockedText = CType(rowEdit.Item("facility_name"), String)
            lckFacility.SelectedValue = rowEdit.Item("facility_id")
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        CloseWindow(Response)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim strErr As String = String.Empty
        Dim rowEdit As DataRow
        Dim strMessages As String
        Dim strReason As String = ""
        Dim objTests As Collection
        Dim tymControl As Controls.TympEntryCtl
        Dim NewID, TestID As System.Guid

        If Not ValidateSessionForPopUp(False, sc, Response) Then
            Exit Sub
        End If
        ' In edit mode a blank first row is refused. In either mode, if both rows have their ear
        ' set to "Blank", nothing is saved.
        If CType(Session.Item("Tym_EditMode"), Boolean) = True AndAlso tym1.IsEmpty Then
            PopupMessage(Response, "Entry cannot be blank!")
            Exit Sub

        ElseIf tym1.ddlEar_SelectedValue = "Blank" And tym2.ddlEar_SelectedValue = "Blank" Then
            PopupMessage(Response, "Both ears are blank." & "\n\n" &
                "Information for at least one ear must be filled out in order to save.")
            Exit Sub
        End If

        ' Errors build up in strErr so the user sees all of them at once. A date that is not a
        ' full date skips the range checks. A date one day before the birth date adds only the
        ' first message.
        If calTestDate.IsFullDate Then
            If calTestDate.CalendarDate.Date < sc.Baby.DOB.Date Then
                strErr += "The date cannot be earlier than the baby's date of birth: " & sc.Baby.DOB.Date.ToShortDateString & "! " & "\n\n"
            End If
            If calTestDate.CalendarDate.Date > System.DateTime.Now.Date Then
                strErr += "The date cannot be later than today's date! " & "\n\n"
            End If
        Else
            strErr += "The Test Date is not a valid date! " & "\n\n"
        End If

        ' A row whose ear is "Blank" is not checked. strReason is filled by IsReadyToSave.
        If tym1.ddlEar_SelectedValue <> "Blank" AndAlso Not tym1.IsReadyToSave(strReason) Then
            strErr += tym1.ddlEar_Text & " Ear:" & strReason & "\n\n"
        End If

        ' Cleared so the first row's reason does not show up in the second row's message.
        strReason = ""
        ' The second row is checked only in new mode, because it is hidden in edit mode.
        If Session.Item("Tym_EditMode") = False AndAlso tym2.ddlEar_SelectedValue <> "Blank" AndAlso Not tym2.IsReadyToSave(strReason) Then
            strErr += tym2.ddlEar_Text & " Ear:" & strReason & "\n\n"
        End If

        If strErr.Length > 0 Then
            PopupMessage(Response, strErr)
            Exit Sub
        End If

        If Session.Item("Tym_EditMode") = False Then
            'Make a collection of the controls to save data from
            objTests = New Collection
            ' Only rows whose ear is not "Blank" are collected.
            If Not tym1.ddlEar_SelectedValue = "Blank" Then
                objTests.Add(tym1)
            End If
            If Not tym2.ddlEar_SelectedValue = "Blank" Then
                objTests.Add(tym2)
            End If

            'For each non-empty control save data.
            For Each tymControl In objTests
                ' A collected row that IsEmpty reports as empty is still skipped.
                If Not tymControl.IsEmpty Then
                    ' Each saved ear gets its own new id from the business object. The test id is
                    ' passed as Guid.Empty.
                    NewID = CType(Session.Item("HTBLEventTestFreq" & Me.ClientID).GetNextGuid, System.Guid)
                    TestID = System.Guid.Empty
                    Session.Item("HTBLEventTestFreq" & Me.ClientID).insertEventTest(NewID, New System.Guid(lckFacility.SelectedValue.ToString), lckFacility.Text,
                        New System.Guid(tymControl.ddlStage_SelectedValue.ToString), tymControl.ddlStage_Text, System.Guid.Empty, "D", "Tymp", TestID, New System.Guid("DAF0BBBB-FA1C-4398-9230-045D3CE59605"), "Tympanometry",
                        New System.Guid(tymControl.lckAudiologist_SelectedValue.ToString), tymControl.lckAudiologist_Text, tymControl.ddlEar_SelectedValue, tymControl.ddlEar_Text,
                        New System.Guid(tymControl.ddlResult_SelectedValue.ToString), tymControl.ddlResult_Text, "", "", "", "", "", "",
                        Convert.ToInt16(tymControl.ddlType_SelectedValue), "", -1, "", calTestDate.CalendarDate, sc.User.Name)
                End If
            Next
            ' Left in Session for the parent screen to show after this popup closes.
            Session.Item("Diagnostics_Message") = "In most cases, the Hearing Dispostion screen should now be used to enter any types and degrees of Hearing Loss." & _
                "  This will allow HITRACK to report the information you have entered."

        Else
            'Saving an edit
            rowEdit = CType(Session.Item("Tym_SelectedItem"), DataRow)

            ' The update reuses the edited row's event_id and test_id and takes every other value
            ' from the first row.
            Session.Item("HTBLEventTestFreq" & Me.ClientID).updateEventTest(rowEdit.Item("event_id"),
                New System.Guid(lckFacility.SelectedValue.ToString), lckFacility.Text,
                New System.Guid(tym1.ddlStage_SelectedValue.ToString), tym1.ddlStage_Text, System.Guid.Empty, "D", "Tymp", rowEdit.Item("test_id"), New System.Guid("DAF0BBBB-FA1C-4398-9230-045D3CE59605"), "Tympanometry",
                New System.Guid(tym1.lckAudiologist_SelectedValue.ToString), tym1.lckAudiologist_Text, tym1.ddlEar_SelectedValue, tym1.ddlEar_Text,
                New System.Guid(tym1.ddlResult_SelectedValue.ToString), tym1.ddlResult_Text, "", "", "", "", "", "",
                Convert.ToInt16(tym1.ddlType_SelectedValue), "", -1, "", calTestDate.CalendarDate, sc.User.Name)
        End If

        'Save the data and do the appropriate error handling
        If Session.Item("HTBLEventTestFreq" & Me.ClientID).SaveData() = False Then
            ' SaveData returning False means none of the queued changes were written; the message
            ' lists the object's errors.
            strMessages = Session.Item("HTBLEventTestFreq" & Me.ClientID).GetErrorMessages()
            PopupMessage(Response, "The following error occured when saving data to the database:" & "\n\n" & strMessages & ".")
            ' The unsaved rows are dropped, so a corrected save adds or changes the test only once.
            Session.Item("HTBLEventTestFreq" & Me.ClientID).getCurrentEventTestFreqDataSet().RejectChanges()
            Exit Sub
        End If

        ' Tells the parent screen which tab to show once it refreshes.
        Session.Item("Diagnostics_TabIndex") = 2
        RefreshParent(Response, "")
        CloseWindow(Response)
    End Sub

    ''' <summary>
    ''' Copies the first row's audiologist to the second row only when the second has none and is
    ''' enabled, so a choice already made there is kept.
    ''' </summary>
    Private Sub tym1_AudiologistChanged(ByVal guidAudID As System.Guid) Handles tym1.AudiologistChanged
        If tym2.lckAudiologist_SelectedValue = System.Guid.Empty And tym2.lckAudiologist_Enabled Then
            tym2.lckAudiologist_SelectedValue = guidAudID
        End If
    End Sub

    ''' <summary>
    ''' Same rule for the stage: copied only when the second row's stage is empty and its drop-down
    ''' is enabled.
    ''' </summary>
    Private Sub tym1_StageChanged(ByVal strStageID As String) Handles tym1.StageChanged
        If tym2.ddlStage_SelectedValue = String.Empty And tym2.ddlStage_Enabled Then
            tym2.ddlStage_SelectedValue = strStageID
        End If
    End Sub


End Class
