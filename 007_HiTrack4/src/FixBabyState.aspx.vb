''' <summary>
''' Popup that lists the error-correction transitions allowed for the session's baby and applies the
''' chosen one with a typed reason.
''' </summary>
Public Class FixBabyState
    Inherits System.Web.UI.Page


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

    Protected WithEvents myProtEngine As BusinessLayer.BabyTransitions

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'First, make sure we have a valid session context object
        Dim sc As SessionContext = CType(Session("sessionContext"), SessionContext)
        If Not Common.ValidateSessionForPopUp(False, sc, Response) Then Exit Sub


        ' Taken on every load, postbacks included, because Load runs before click handlers and
        ' btnSave_Click uses this object: the engine Common.updateProtocol sets to this baby.
        myProtEngine = sc.Facility.ProtocolEngine


        'Get the current transition state and enable actions according to it
        '   populate grid with list of allowed actions for this state
        If Not Page.IsPostBack Then
            Dim ds As DataSet
            ds = myProtEngine.GetErrorCorrectionTransitions()
            ' put the dataset into the session variable for later error correction use
            Session.Add("dsFixBabyStateECT", ds)


            dgdXns.DataMember = "ErrorCorrectionTs"
            dgdXns.DataSource = ds
            dgdXns.DataBind()

        End If


    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim sc As SessionContext = CType(Session("sessionContext"), SessionContext)
        If Not Common.ValidateSessionForPopUp(True, sc, Response) Then Exit Sub


        'make sure a grid row is clicked
        If Not (Not dgdXns.SelectedItem Is Nothing AndAlso dgdXns.SelectedIndex <> -1) Then
            Common.PopupMessage(Response, "Please select an action!")
            Exit Sub
        End If
        If Session("dsFixBabyStateECT") Is Nothing Then
            Common.PopupMessage(Response, "Missing session object")
            Exit Sub
        End If

        Dim ds As DataSet = CType(Session("dsFixBabyStateECT"), DataSet)

        'make sure reason is typed
        If (txtReasonForManual.Text.Trim = "" OrElse txtReasonForManual.Text.Trim = "Reason") Then
            Common.PopupMessage(Response, "Please enter a reason for this correction!")
            Exit Sub
        End If


        Dim gridTransCode As Guid
        Dim msg As String

        ' The grid key must parse as a Guid. The Select below matches it against TransitionCode.
        gridTransCode = New Guid(dgdXns.DataKeys(dgdXns.SelectedIndex).ToString)

        Dim rows() As DataRow
        rows = ds.Tables(0).Select("TransitionCode = '" & gridTransCode.ToString() & "'")

        If rows.Length() = 0 Then
            Common.PopupMessage(Response, "Cannot find data row for transition")
            Exit Sub
        End If


        myProtEngine.TakeManualTransition(gridTransCode, txtReasonForManual.Text.Trim(), False, rows(0).Item("to_state_code").ToString(), rows(0).Item("description").ToString(), rows(0).Item("change_tstatus_to").ToString(), #1/1/1900#)

        ' A non-empty Messages means the transition failed. The cached baby state is updated only
        ' on success, and both outcomes go on to close the window.
        msg = myProtEngine.Messages
        If msg <> "" Then
            Common.PopupMessage(Response, "Could not transition baby!")
        Else
            sc.Baby.ProtocolState.StateId = myProtEngine.GetCurrentBabyState
            sc.Baby.ProtocolState.StateName = myProtEngine.GetCurrentBabyStateName
        End If

        ' Removed whatever the outcome, so the cached transitions never outlive this popup.
        If Not Session("dsFixBabyStateECT") Is Nothing Then
            Session.Remove("dsFixBabyStateECT")
        End If

        rows = Nothing

        'set the session babylist control to reload so it will be forced to refresh
        sc.BabyList.ReloadBabyList = True

        Common.RefreshParent(Response, "")
        Common.CloseWindow(Response)

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If Not Session("dsFixBabyStateECT") Is Nothing Then
            Session.Remove("dsFixBabyStateECT")
        End If
        Common.CloseWindow(Response)
    End Sub
End Class
