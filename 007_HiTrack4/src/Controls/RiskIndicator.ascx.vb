Imports System.Web.UI.WebControls
Imports HiTrack_4.BusinessLayer

Namespace Controls
''' <summary>
''' The current baby's risk indicators, one group of the facility at a time: Yes or No and details
''' for each indicator, saved through RiskIndicators. Results the automatic risk indicators made stay
''' locked while that setting is on.
''' </summary>
Public Class RiskIndicator
    Inherits System.Web.UI.UserControl

    ''' <summary>
    ''' Set in Page_Load on every request. The other handlers rely on it being set before they run.
    ''' </summary>
    Private sc As SessionContext

    Private Function RiskBL() As BusinessLayer.RiskIndicators
        ' A new business object is created on each call, built with the user name and timeout from
        ' the current session.
        Return New BusinessLayer.RiskIndicators(Common.ConnectionString, sc.User.Name, sc.DatabaseTimeout)
    End Function

    ''' <summary>The indicators of the shown group, kept between requests for the save.</summary>
    Private Property GroupData() As DataSet
        Get
            ' The session key includes ClientID, so two instances of this control keep separate
            ' group data. The data set lives in session state, not in ViewState.
            Return CType(Session("RiskIndicator_group" & ClientID), DataSet)
        End Get
        Set(ByVal Value As DataSet)
            Session("RiskIndicator_group" & ClientID) = Value
        End Set
    End Property

    Private Property EvaluationId() As Guid
        Get
            ' Returns Guid.Empty until LoadGroup stores an evaluation id.
            If ViewState("EvaluationId") Is Nothing Then Return Guid.Empty
            Return CType(ViewState("EvaluationId"), Guid)
        End Get
        Set(ByVal Value As Guid)
            ViewState("EvaluationId") = Value
        End Set
    End Property

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sc = CType(Session("sessionContext"), SessionContext)
        ' Without a logged-in context, nothing is loaded and sc stays Nothing.
        If sc Is Nothing OrElse Not sc.IsLoggedIn Then Exit Sub
        ' Groups and grid are built only on the first request. Later requests rely on ViewState
        ' and GroupData.
        If IsPostBack Then Exit Sub
        Dim groups As DataTable = RiskBL().GetRiskIndicatorGroups(sc.Facility.Id).Risk_Indicator_Group
        ddlGroup.Items.Clear()
        For Each r As DataRow In groups.Rows
            ddlGroup.Items.Add(New ListItem(r("label").ToString, r("id").ToString))
        Next
        ' A facility with no groups gets a message and no save button, and LoadGroup is never
        ' reached.
        If ddlGroup.Items.Count = 0 Then
            lblMessage.Text = "No risk indicator groups are set up for this facility."
            btnSave.Visible = False
            Exit Sub
        End If
        LoadGroup()
    End Sub

    Private Sub LoadGroup()
        Dim bl As BusinessLayer.RiskIndicators = RiskBL()
        ' Gets the baby's risk evaluation id. The hash carries the baby id and the user name for a
        ' new record.
        EvaluationId = bl.GetRiskEval(sc.Baby.Id, BusinessLayer.Common.Hash("baby_id", sc.Baby.Id, "change_user_id", sc.User.Name))
        Dim ds As DataSet = bl.SetupRiskGroup(New Guid(ddlGroup.SelectedValue), EvaluationId, sc.Baby.Id)
        ' Kept in session because btnSave_Click writes the grid values back into this same data
        ' set.
        GroupData = ds
        ' Saved results need the edit right, new ones the add right.
        If ds.Tables(0).Select("is_new=0").Length > 0 Then
            btnSave.Visible = sc.User.AllowUserToEditRecords()
        Else
            btnSave.Visible = sc.User.AllowUserToAddRecords()
        End If
        dgRisks.DataSource = ds.Tables(0)
        dgRisks.DataBind()
    End Sub

    Private Sub dgRisks_ItemDataBound(ByVal sender As Object, ByVal e As DataGridItemEventArgs) Handles dgRisks.ItemDataBound
        ' Header, footer and pager rows have no DataItem, so they are skipped.
        If e.Item.ItemType <> ListItemType.Item AndAlso e.Item.ItemType <> ListItemType.AlternatingItem Then Exit Sub
        Dim row As DataRowView = CType(e.Item.DataItem, DataRowView)
        ' Controls(1) is the radio list inside cell 1's template. btnSave_Click reads the same
        ' position, so the template layout must stay as it is.
        Dim result As RadioButtonList = CType(e.Item.Cells(1).Controls(1), RadioButtonList)
        Dim details As TextBox = CType(e.Item.Cells(2).Controls(1), TextBox)
        ' A stored result that matches no radio value leaves the list with nothing selected.
        Dim item As ListItem = result.Items.FindByValue(row("result").ToString)
        If item IsNot Nothing Then item.Selected = True
        details.Text = row("details").ToString
        Dim exists As Boolean = False
        ' The facility setting is read for each row. Only the value "Y" turns locking on.
        Dim auto_fill As String = sc.Facility.Settings.RequestSettingValue("Automatic_Risk_Indicators", sc.Site.Id, sc.Baby.ResponsibleFacility.Id, Guid.Empty, sc.User.Id, exists)
        Dim auto_generated As Boolean = Not IsDBNull(row("modifiable")) AndAlso Not CBool(row("modifiable"))
        result.Enabled = Not (auto_generated AndAlso auto_fill = "Y")
        details.Enabled = result.Enabled
    End Sub

    Private Sub ddlGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddlGroup.SelectedIndexChanged
        LoadGroup()
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim ds As DataSet = GroupData
        ' When GroupData is missing from the session, nothing is saved.
        If ds Is Nothing Then Exit Sub
        Dim table As DataTable = ds.Tables(0)
        ' The grid rows were made from the table rows in the same order.
        For Each item As DataGridItem In dgRisks.Items
            ' ItemIndex picks the table row, which depends on the grid having been bound to
            ' ds.Tables(0) without sorting or filtering.
            Dim row As DataRow = table.Rows(item.ItemIndex)
            Dim result As RadioButtonList = CType(item.Cells(1).Controls(1), RadioButtonList)
            ' With no radio chosen, the stored result is kept rather than cleared.
            If result.SelectedItem IsNot Nothing Then row("result") = result.SelectedValue
            row("details") = CType(item.Cells(2).Controls(1), TextBox).Text
            ' The user is recorded as the changer only on rows that have none yet.
            If row("change_user_id").ToString.Trim = String.Empty Then row("change_user_id") = sc.User.Name
            row("is_new") = False
        Next
        Try
            ' If the update throws, the error text is shown and the protocol update and reload
            ' below are skipped.
            RiskBL().UpdateRiskResults(ds, EvaluationId, New Guid(ddlGroup.SelectedValue), sc.Baby.Id)
        Catch ex As Exception
            Common.PopupMessage(Response, "The risk indicators could not be saved.\n\n" & ex.Message)
            Exit Sub
        End Try
        Dim moved As Boolean = False
        ' updateProtocol reports through moved whether the baby changed protocol state, which is
        ' then announced in a popup.
        Common.updateProtocol(Session, moved, True)
        If moved Then Common.PopupMessage(Response, "This baby has been moved to " & sc.Baby.ProtocolState.StateName & "!")
        ' The baby list is flagged for a fresh query, since the baby's folder may have changed.
        sc.BabyList.ReloadBabyList = True
        ' Reloads the group so the grid and GroupData reflect the saved rows, now with is_new
        ' false.
        LoadGroup()
    End Sub
End Class
End Namespace
