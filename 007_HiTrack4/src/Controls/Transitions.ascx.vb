' Shows a baby's current protocol action, the transitions it can take and its state history, and
' lets the user take a manual transition or edit a history note. Page_Load reads the
' SessionContext from session and the facility's protocol engine. On first load it calls
' RefreshControl, and LoadData runs updateProtocol and binds both grids from one dataset. Picking
' a transition stores its DataRow in session and enters verify mode, which shows the confirm
' buttons, reason and date and raises ModalStateRequest; confirming validates the date, takes the
' transition with the stored row and redirects to the main page. Editing a note stores the entry's
' id in session for the save handler, because fields are rebuilt on each request.
Imports HiTrack_4.BusinessLayer
Imports HiTrack_4.Controls
Imports System.Web.UI.WebControls

Namespace Controls

    Public Class Transitions
        Inherits System.Web.UI.UserControl

        Protected WithEvents txtErrors As System.Web.UI.WebControls.TextBox
        Protected WithEvents lblTitle As System.Web.UI.WebControls.Label
        Protected WithEvents lblClickAStageMessage As System.Web.UI.WebControls.Label
        Protected WithEvents lblReason As System.Web.UI.WebControls.Label
        Protected WithEvents txtReasonForManual As System.Web.UI.WebControls.TextBox
        Protected WithEvents chkMoveThruProtocol As System.Web.UI.WebControls.CheckBox
        Protected WithEvents btnYesManual As System.Web.UI.WebControls.Button
        Protected WithEvents imgProtocolLeters As System.Web.UI.WebControls.Image
        Protected WithEvents btnNoManual As System.Web.UI.WebControls.Button
        Protected WithEvents chkFilterActions As System.Web.UI.WebControls.CheckBox
        Protected WithEvents dgdXns As System.Web.UI.WebControls.DataGrid
        Protected WithEvents lblXnHistory As System.Web.UI.WebControls.Label
        Protected WithEvents dgdXnHistory As System.Web.UI.WebControls.DataGrid
        Protected WithEvents lblNoHistory As System.Web.UI.WebControls.Label
        Protected WithEvents txtEditNote As System.Web.UI.WebControls.TextBox
        Protected WithEvents btnSaveNote As System.Web.UI.WebControls.Button
        Protected WithEvents btnCancelNote As System.Web.UI.WebControls.Button
        Protected strCurrentXn As String
        ''' <summary>
        ''' Reassigned from sc.Facility.ProtocolEngine on every load, and again in LoadData and
        ''' Possible_Transitions, so it holds the engine as it stands after updateProtocol.
        ''' </summary>
        Protected WithEvents myProtEngine As BabyTransitions
        ''' <summary>
        ''' Raised only by SetVerifyMode: True when the confirmation panel opens, False when it
        ''' closes.
        ''' </summary>
        Public Event ModalStateRequest(ByVal blnModal As Boolean)
        ''' <summary>
        ''' Mirrors the last SetVerifyMode call, but as a plain field it starts at False on every
        ''' request.
        ''' </summary>
        Public verifyMode As Boolean = False
        Protected WithEvents ht_datebox As HiTrack_4.Controls.HTDateBox

        ''' <summary>
        ''' Set in Page_Load; the event handlers run after Load and depend on it.
        ''' </summary>
        Dim sc As SessionContext

#Region " Web Form Designer Generated Code "

        'This call is required by the Web Form Designer.
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

        End Sub

        Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
            'CODEGEN: This method call is required by the Web Form Designer
            'Do not modify it using the code editor.
            InitializeComponent()
        End Sub

#End Region

        Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
            sc = CType(Session("sessionContext"), SessionContext)
            ' The engine Common.updateProtocol sets to this baby; a transition taken on it is the baby's.
            myProtEngine = sc.Facility.ProtocolEngine

            ' Only the first request loads data and logs the view. Postbacks keep the grids from
            ' view state, and handlers call LoadData themselves.
            If Not IsPostBack Then
                RefreshControl(False)
                If sc.Log_User_Views Then
                    Try
                        sc.Facility.ProtocolEngine.LogUserView(sc.Baby.Id, "Tracking History and Options", sc.User.Name)
                    Catch ex As Exception
                        ' A logging failure only shows a popup; the page still loads.
                        PopupMessage(Response, "Could not log user view:" & ex.Message)
                    End Try
                End If
            End If

            ' Runs on every request: the transitions grid is enabled only for users who may edit
            ' records and whose baby does not have this tracking status code. Handlers run later
            ' and may disable it again through SetVerifyMode or ShowNoteEdit.
            If sc.User.AllowUserToEditRecords() AndAlso _
                sc.Baby.TrackingStatus.TrackingStatusCode <> New Guid("AD105D1A-B10F-ACE0-0000-000000000004") Then dgdXns.Enabled = True Else dgdXns.Enabled = False

            ' Limits the picker to the range from date of birth to today; btnYesManual_Click
            ' checks the same range again on the server.
            ht_datebox.SetLimitEndRangeFromDate(Today)
            ht_datebox.SetLimitStartRangeFromDate(sc.Baby.DOB)
        End Sub

        ''' <summary>
        ''' blnTakeAutos is passed through to updateProtocol and decides whether automatic
        ''' transitions are taken during the refresh.
        ''' </summary>
        Private Sub RefreshControl(ByVal blnTakeAutos As Boolean)
            LoadData(blnTakeAutos)
            ' Engine messages replace the "Current Action" title that LoadData just set; they are
            ' followed by a dash.
            If Not (myProtEngine.Messages = "") Then lblTitle.Text = myProtEngine.Messages & "-"
            lblXnHistory.Font.Italic = False

            'If there is no history, print a message saying so under the history grid
            If myProtEngine.HistoryItemCount > 0 Then
                lblNoHistory.Visible = False
            Else
                lblNoHistory.Visible = True
            End If
        End Sub

        Private Sub LoadData(ByVal bTakeAutoTransitions As Boolean)
            Dim bWasUpdated As Boolean = False

            Try

                ' Brings the baby's protocol state up to date before the title and grids read it.
                updateProtocol(Session, bWasUpdated, bTakeAutoTransitions)
                lblTitle.Text = "Current Action: <span style='color:#0000FF'>" & sc.Baby.ProtocolState.StateName.ToString & "</span>"
                myProtEngine = sc.Facility.ProtocolEngine
                Dim DS As DataSet = myProtEngine.CurrentDataSetCopy

                ' With the filter unchecked, the engine's table is swapped for every transition
                ' from the current state under the protocol used. It is removed first, because
                ' dgdXns binds by the name "Possible_Transitions" and the new table must take that
                ' name.
                If Not chkFilterActions.Checked Then
                    DS.Tables.Remove("Possible_Transitions")
                    DS.Tables.Add(myProtEngine.AllTransitionsFromState(sc.Baby.ProtocolState.StateId, sc.Baby.ProtocolUsed.Id))
                End If

                dgdXnHistory.DataSource = DS
                dgdXnHistory.DataMember = "State_History"

                dgdXns.DataSource = DS
                dgdXns.DataMember = "Possible_Transitions"

                dgdXnHistory.DataBind()
                dgdXns.DataBind()
            Catch ex As Exception
                txtErrors.Visible = True
                txtErrors.Text = ex.Message
                PopupMessage(Response, ex.Message)
            End Try
        End Sub

        Private Sub dgdXns_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgdXns.SelectedIndexChanged
            If sc.User.AllowUserToEditRecords() AndAlso _
                sc.Baby.TrackingStatus.TrackingStatusCode <> New Guid("AD105D1A-B10F-ACE0-0000-000000000004") Then

                ' Possible_Transitions rebuilds the list that matches the filter checkbox, so the
                ' grid's key for the chosen row is looked up in the same list the grid showed.
                ' Rows.Find needs that table to have a primary key.
                Dim rowManualTrans As DataRow = _
                    Possible_Transitions.Rows.Find(CType(dgdXns.DataKeys(dgdXns.SelectedIndex), System.Guid))
                ' Kept in session because it must survive until the Yes button posts back.
                Session("ManualTransitionRow") = rowManualTrans

                'Only show the letters graphic if the transition defines a new protocol state
                ' that the facility has letters for.
                If Not rowManualTrans Is Nothing Then imgProtocolLeters.Visible = Not rowManualTrans.IsNull("to_state_code") AndAlso _
                    sc.Facility.LetterGen.LettersForBabyState(sc.Facility.Id, CType(rowManualTrans.Item("to_state_code"), Guid)).Tables("Letter_Is_For_State_And_Baby_Role").Rows.Count > 0

                SetVerifyMode(True)
                ' An automatic transition gets an extra line saying it will occur by itself once
                ' its criteria are met.
                If rowManualTrans.Item("IsAuto") = "Yes" Then
                    lblClickAStageMessage.Text = "Automatic transitions will occur when criteria is met.  <br>" & rowManualTrans.Item("explanation").ToString & _
                                                 "?"
                Else
                    lblClickAStageMessage.Text = rowManualTrans.Item("explanation").ToString & "?"
                End If

                ' Cleared on each selection; its value later decides whether LoadData takes
                ' automatic transitions after the manual one.
                chkMoveThruProtocol.Checked = False
            End If
        End Sub

        ''' <summary>
        ''' Makes the same choice as LoadData: the engine's current table when the filter is
        ''' checked, otherwise every transition from the current state.
        ''' </summary>
        Private Function Possible_Transitions() As DataTable
            'Return the appropriate Possible_Transitions table
            If chkFilterActions.Checked Then
                myProtEngine = sc.Facility.ProtocolEngine
                Return myProtEngine.CurrentDataSetCopy.Tables("Possible_Transitions")
            Else
                Return myProtEngine.AllTransitionsFromState(sc.Baby.ProtocolState.StateId, sc.Baby.ProtocolUsed.Id)
            End If
        End Function

        ''' <summary>
        ''' While confirming, the transitions grid is disabled so no other row can be picked.
        ''' </summary>
        Private Sub SetVerifyMode(ByVal bValue As Boolean)
            btnYesManual.Visible = bValue
            btnNoManual.Visible = bValue
            txtReasonForManual.Visible = bValue
            lblReason.Visible = bValue
            dgdXns.Enabled = Not (bValue)
            verifyMode = bValue

            If Not bValue Then
                lblClickAStageMessage.Text = "To advance this baby select an action below"
            Else
                'Reinitialize the date box
                ht_datebox.Reinitialize()
                ht_datebox.CalendarDate = Now
            End If

            RaiseEvent ModalStateRequest(bValue)
        End Sub

        Private Sub btnYesManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYesManual.Click
            If IsNothing(myProtEngine) Then Exit Sub
            Dim dsGarbage As DataSet
            txtReasonForManual.Text = Trim(txtReasonForManual.Text)

            txtErrors.Visible = False
            ' Checks run in order: missing or partial date, then before birth, then after today.
            ' Only the first branch calls SetVerifyMode(True), which also resets the date box to
            ' now. A date entered one day before the date of birth fails the second check.
            If ht_datebox.IsEmpty() OrElse ht_datebox.IsFullDate = False Then
                txtErrors.Text = "Please enter a valid date."
                txtErrors.Visible = True
                SetVerifyMode(True)
                Exit Sub
            ElseIf ht_datebox.CalendarDate.Date < sc.Baby.DOB.Date Then
                ' Appends to whatever the error box already holds.
                txtErrors.Text = txtErrors.Text & "The date cannot be earlier than the baby's date of birth: " & _
                sc.Baby.DOB.Date.ToShortDateString & "!"
                txtErrors.Visible = True
                Exit Sub
            ElseIf ht_datebox.CalendarDate.Date > Date.Now.Date Then
                txtErrors.Text = txtErrors.Text & "The date cannot be later than today's date!"
                txtErrors.Visible = True
                Exit Sub
            End If

            txtErrors.Visible = False

            Dim curRowTransit As DataRow = CType(Session("ManualTransitionRow"), DataRow)
            ' Passes the stored row, the trimmed reason, the move-through flag and the chosen
            ' date.
            dsGarbage = myProtEngine.TakeManualTransition(curRowTransit, txtReasonForManual.Text, chkMoveThruProtocol.Checked, "", "", "", ht_datebox.CalendarDate)

            ' Engine messages mean the transition reported a problem; only then does the stored
            ' row stay in session.
            If Not (myProtEngine.Messages = "") Then
                txtErrors.Text = myProtEngine.Messages
                txtErrors.Visible = True
            Else
                txtErrors.Visible = False
                Session.Remove("ManualTransitionRow")

                'Update the baby's state after manual transition if messages are empty
                sc.Baby.ProtocolState.StateId = myProtEngine.GetCurrentBabyState
                sc.Baby.ProtocolState.StateName = myProtEngine.GetCurrentBabyStateName
                lblTitle.Text = "Currently in " & sc.Baby.ProtocolState.StateName.ToString()
            End If
            ' The panel closes whether or not the transition succeeded.
            SetVerifyMode(False)

            ' We call LoadData with the value of the move thru protocol check box, yes, not chkFilterActions
            LoadData(chkMoveThruProtocol.Checked)
            ' Tells the main page to rebuild its baby list.
            sc.BabyList.ReloadBabyList = True

            'Reload main page
            Response.Redirect("/HiTrack_4/HiTrack_4_Web_PL/MainPage.aspx?ListStateCode=" & sc.ProtocolState.StateId.ToString & "&ListStateName=" & sc.ProtocolState.StateName & "&SelectedBaby=" & sc.Baby.Id.ToString, False)
        End Sub


        Private Sub btnNoManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNoManual.Click
            SetVerifyMode(False)
        End Sub

        Private Sub dgdXnHistory_EditCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.DataGridCommandEventArgs) Handles dgdXnHistory.EditCommand
            If Not sc.User.AllowUserToEditRecords Then Exit Sub

            ' The Yes button's visibility stands in for verify mode, because verifyMode does not
            ' survive postbacks.
            If btnYesManual.Visible Then
                PopupMessage(Response, "Please either finish or cancel the current action before editing notes.")
                Exit Sub
            End If

            Dim dt As DataTable
            ShowNoteEdit(True)
            ' The grid item's index is used as the table row index, so the grid must show
            ' State_History rows in table order.
            dt = myProtEngine.CurrentDataSetCopy.Tables("State_History")

            If Not dt.Rows(e.Item.ItemIndex).IsNull("reason") Then
                txtEditNote.Text = CType(dt.Rows(e.Item.ItemIndex)("reason"), String)
            Else
                txtEditNote.Text = String.Empty
            End If

            ' The key is prefixed with ClientID so two instances of this control on one page keep
            ' separate entries.
            Session.Item(Me.ClientID + "EditSHRNoteID") = dt.Rows(e.Item.ItemIndex)("id")
        End Sub

        ''' <summary>
        ''' Both grids are disabled while a note is being edited.
        ''' </summary>
        Private Sub ShowNoteEdit(ByVal show As Boolean)
            txtEditNote.Visible = show
            dgdXnHistory.Enabled = Not (show)
            dgdXns.Enabled = Not (show)
            btnSaveNote.Visible = show
            btnCancelNote.Visible = show
        End Sub

        Private Sub btnCancelNote_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelNote.Click
            ShowNoteEdit(False)
        End Sub

        Private Sub btnSaveNote_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveNote.Click
            Dim guidEdited As Guid
            Dim blnSaved As Boolean
            Try
                ' If the session entry is missing, the conversion throws, the empty Catch swallows
                ' it and blnSaved stays False.
                guidEdited = Session.Item(Me.ClientID + "EditSHRNoteID")
                ' RefreshControl rebuilds the grids after any call that does not throw, whatever
                ' it returned.
                blnSaved = myProtEngine.ModifyHistoryReasonNote(guidEdited, txtEditNote.Text)
                RefreshControl(False)
            Catch ex As Exception
            End Try
            ' A note not saved (a database error, or its entry no longer loaded) keeps the editor
            ' open with the note typed, to save again or cancel. The message leaves out the
            ' exception's text, which this box would post back with markup in it.
            txtErrors.Visible = Not blnSaved
            If Not blnSaved Then
                txtErrors.Text = "The note could not be saved."
                Exit Sub
            End If
            ShowNoteEdit(False)
        End Sub

        Private Sub dgdXnHistory_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.DataGridCommandEventArgs) Handles dgdXnHistory.ItemCommand
            ' Sends every command in the history grid to the edit handler.
            dgdXnHistory_EditCommand(source, e)
        End Sub

        Private Sub chkFilterActions_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFilterActions.CheckedChanged
            ' Rebinds the grids with the new filter and takes no automatic transitions.
            LoadData(False)
        End Sub
    End Class
End Namespace
