Imports System.Web.UI.WebControls

''' <summary>
''' Transfers the current baby to another facility (recorded, and the facility made responsible
''' for the baby) and lists or deletes its transfer records.
''' </summary>
Public Class BabyTransfer
    Inherits System.Web.UI.UserControl

    Private sc As SessionContext

    Private Function TransferBL() As BusinessLayer.BabyTransfer
        ' Each call builds a new business object with the signed-in user's name and the session's
        ' database timeout, so a change to either takes effect on the next call.
        Return New BusinessLayer.BabyTransfer(Common.ConnectionString, sc.User.Name, sc.DatabaseTimeout)
    End Function

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sc = CType(Session("sessionContext"), SessionContext)
        If sc Is Nothing OrElse Not sc.IsLoggedIn Then Exit Sub
        If Not IsPostBack Then
            ' Every facility but the one now responsible for the baby can receive it.
            ddlToFacility.Items.Clear()
            ' Only on the first load: a postback keeps the list from view state, so the selected
            ' facility survives the click that posts it back.
            For Each r As DataRow In sc.FacilityList.Rows
                ' Compares the Guid ids, not the names, so two facilities with the same name are
                ' still told apart.
                If Not CType(r("id"), Guid).Equals(sc.Baby.ResponsibleFacility.Id) Then
                    ddlToFacility.Items.Add(New ListItem(r("party_name").ToString, r("id").ToString))
                End If
            Next
            ' The facility name is HTML-encoded because the label renders its text unescaped.
            lblFromFacility.Text = Server.HtmlEncode(sc.Baby.ResponsibleFacility.Name)
            txtTransferDate.Text = Date.Today.ToShortDateString
            LoadTransfers()
        End If
    End Sub

    Private Sub LoadTransfers()
        ' The grid shows the table named procBabyTransferSelect from the returned DataSet; any
        ' other tables in it are ignored.
        dgTransfers.DataSource = TransferBL().getBabyTransferDataSet(sc.Baby.Id).Tables("procBabyTransferSelect")
        dgTransfers.DataBind()
    End Sub

    Private Sub btnTransfer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTransfer.Click
        lblMessage.Text = String.Empty
        Dim transfered As Date
        If ddlToFacility.SelectedItem Is Nothing Then
            lblMessage.Text = "Please select the facility the baby is transferred to."
            Exit Sub
        End If
        ' TryParse reads the text in the server's culture. A date after today is refused, and any
        ' time of day is dropped later through transfered.Date.
        If Not Date.TryParse(txtTransferDate.Text, transfered) OrElse transfered > Date.Today Then
            lblMessage.Text = "Please enter the transfer date (not later than today)."
            Exit Sub
        End If
        Dim to_facility As New Guid(ddlToFacility.SelectedValue)
        Dim bl As BusinessLayer.BabyTransfer = TransferBL()
        Dim ht As Hashtable = BusinessLayer.Common.Hash("baby_id", sc.Baby.Id, "from_facility", sc.Baby.ResponsibleFacility.Id, _
            "to_facility", to_facility, "transfered_date", transfered.Date, "reason", txtReason.Text.Trim, _
            "change_user_id", sc.User.Name, "centralized_db_transfer", IIf(sc.Centralized_Database, "Y", "N"), "user_id", sc.User.Id)
        ' AndAlso moves the responsibility only after the transfer record is saved. A failed save
        ' skips the move; a failed move leaves the saved record, which LoadTransfers then lists.
        Dim ok As Boolean = bl.AddOrUpdateBabyTransferRecord(ht) AndAlso _
            bl.ChangeBabyResponsibleFacility(sc.Baby.Id, sc.Baby.TrackingStatus.TrackingStatusCode, sc.Baby.ProtocolState.StateId, _
                sc.Baby.ResponsibleFacility.Id, to_facility, sc.Centralized_Database, sc.User.Id, sc.User.Name)
        If Not ok Then
            Common.PopupMessage(Response, "HI*TRACK was unable to transfer this baby.\n\n" & bl.ErrorMessages)
            LoadTransfers()
            Exit Sub
        End If
        ' The baby now belongs to another facility, so the list is reloaded without it.
        Common.PopupMessage(Response, sc.Baby.Name & " has been transferred to " & ddlToFacility.SelectedItem.Text & ".")
        ' Clearing isSet and flagging the list for reload come before the redirect, so MainPage no
        ' longer treats this baby as the current one.
        sc.Baby.isSet = False
        sc.BabyList.ReloadBabyList = True
        Common.RefreshPage(Response, "MainPage.aspx")
    End Sub

    Private Sub dgTransfers_ItemCommand(ByVal source As Object, ByVal e As DataGridCommandEventArgs) Handles dgTransfers.ItemCommand
        If e.CommandName <> "DeleteTransfer" Then Exit Sub
        Dim bl As BusinessLayer.BabyTransfer = TransferBL()
        ' DataKeys is indexed by the clicked row's ItemIndex, and that key's text is parsed as the
        ' transfer record's Guid.
        If Not bl.RemoveBabyTransferRecord(New Guid(dgTransfers.DataKeys(e.Item.ItemIndex).ToString)) Then
            Common.PopupMessage(Response, "HI*TRACK was unable to delete the transfer record.\n\n" & bl.ErrorMessages)
        End If
        ' The list is reloaded whether or not the delete worked, so it matches the database either
        ' way.
        LoadTransfers()
    End Sub
End Class
