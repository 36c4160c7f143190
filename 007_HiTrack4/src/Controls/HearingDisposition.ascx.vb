Imports HiTrack_4.BusinessLayer

Namespace Controls
Partial Class HearingDisposition
    Inherits System.Web.UI.UserControl
    Private sessionContext As SessionContext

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
        sessionContext = CType(Session("sessionContext"), SessionContext)

        'attach javascript to the delete button to ask are you sure...
        btnRemove.Attributes.Add("onclick", "if(confirm('Are you sure you want to delete this Hearing Disposition?') == false){return false;}")

        'Set the toolbar state based on read-only
        btnNew.Visible = sessionContext.User.AllowUserToAddRecords

        If sessionContext.User.AllowUserToEditRecords Then
            btnEdit.Visible = True
            btnRemove.Visible = True
        Else
            btnEdit.Visible = False
            btnRemove.Visible = False
        End If

        If Not IsPostBack Then
            'Add in user viewing history log
            If (sessionContext.Log_User_Views) Then
                Try
                    sessionContext.Facility.ProtocolEngine.LogUserView(sessionContext.Baby.Id, "Hearing Disposition", sessionContext.User.Name)
                Catch ex As Exception
                    Common.PopupMessage(Response, "Could not log user view:" & ex.Message)
                End Try
            End If
        End If
    End Sub

    Private Sub EnableModify(ByVal Enable As Boolean)
        btnEdit.Enabled = Enable
        btnRemove.Enabled = Enable
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Common.PopupWindow(Response, "Popups/EditHearingDisposition.aspx", "height=600,width=750,menubar=no,resizable=no,scrollbars=no,titlebar=yes,toolbar=no,top=250,left=250", "", False)
    End Sub

    Private Sub HearingDispositionHistory1_ItemSelected() Handles HearingDispositionHistory1.ItemSelected
        EnableModify(True)
    End Sub

    Private Sub HearingDispositionHistory1_ItemUnselected() Handles HearingDispositionHistory1.ItemUnselected
        EnableModify(False)
    End Sub


    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Dim HearingDispositionBL As HiTrack_4.BusinessLayer.HearingDisposition = CType(Common.GetBLObject("HearingDisposition", Session), HiTrack_4.BusinessLayer.HearingDisposition)

        If HearingDispositionBL.RemoveHearingDisposition(HearingDispositionHistory1.SelectedID, CType(Common.GetBLObject("MCResults", Session), BusinessLayer.MostConclusiveResults)) Then
            'finally, there are no problems deleting the current record
            'Hearing Disposition can be edited without affecting Result/Disposition
            'so don't update the protocol
            Common.updateProtocol(Session, False, True)

            HearingDispositionHistory1.ReBind()
            EnableModify(False)
        End If

    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Common.PopupWindow(Response, "Popups/EditHearingDisposition.aspx", "height=425,width=360,menubar=no,resizable=no,scrollbars=no,titlebar=yes,toolbar=no,top=400,left=400", "HDID=" & HearingDispositionHistory1.SelectedID.ToString, False)
    End Sub

End Class
End Namespace
