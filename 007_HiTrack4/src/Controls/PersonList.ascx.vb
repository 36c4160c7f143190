Imports System.Web
Imports System.Web.UI.WebControls
Imports HiTrack_4.BusinessLayer

Namespace Controls
''' <summary>
''' Finds medical people and organizations of the current facility by role and name for the
''' provider pop-up. Choosing one writes its id into the opener's field named by the "hid" query
''' value, clicks the opener's button named by "btn" (when given) and closes the pop-up. "sut"
''' preselects a role.
''' </summary>
Public Class PersonList
    Inherits System.Web.UI.UserControl

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If IsPostBack Then Exit Sub
        Dim types As DataSet = New BusinessLayer.PersonList().getSystemUseType(Common.ConnectionString)
        ddlRole.Items.Clear()
        ddlRole.Items.Add(New ListItem("All roles", String.Empty))
        For Each r As DataRow In types.Tables(0).Rows
            ddlRole.Items.Add(New ListItem(r("description").ToString, r("code").ToString))
        Next
        Dim sut As String = Request.QueryString("sut")
        If sut IsNot Nothing AndAlso ddlRole.Items.FindByValue(sut) IsNot Nothing Then ddlRole.SelectedValue = sut
    End Sub

    ''' <summary>The role filter getPersonList takes: every person with a role, or those of one role.</summary>
    Public Shared Function RoleWhereClause(ByVal system_use_type As String) As String
        If system_use_type Is Nothing OrElse system_use_type = String.Empty Then Return "And system_use_type is not null"
        Return "And system_use_type in ('" & New Guid(system_use_type).ToString & "')"
    End Function

    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim sc As SessionContext = CType(Session("sessionContext"), SessionContext)
        If sc Is Nothing Then Exit Sub
        lblMessage.Text = String.Empty
        Try
            Dim people As DataSet = New BusinessLayer.PersonList().getPersonList(Common.ConnectionString, sc.Facility.Id, _
                txtLastName.Text.Trim.Replace("'", "''"), txtFirstName.Text.Trim.Replace("'", "''"), RoleWhereClause(ddlRole.SelectedValue), False)
            dgPeople.DataSource = people.Tables(0)
            dgPeople.DataBind()
            If people.Tables(0).Rows.Count = 0 Then lblMessage.Text = "No one matches."
        Catch ex As Exception
            lblMessage.Text = "HI*TRACK was unable to retrieve a list. " & Server.HtmlEncode(ex.Message)
        End Try
    End Sub

    Private Sub dgPeople_ItemCommand(ByVal source As Object, ByVal e As DataGridCommandEventArgs) Handles dgPeople.ItemCommand
        If e.CommandName <> "Select" Then Exit Sub
        Dim id As String = dgPeople.DataKeys(e.Item.ItemIndex).ToString
        Dim script As New System.Text.StringBuilder("if (window.opener) {")
        Dim hid As String = Request.QueryString("hid")
        Dim btn As String = Request.QueryString("btn")
        If hid IsNot Nothing AndAlso hid <> String.Empty Then
            script.Append("var f = window.opener.document.getElementById('" & HttpUtility.JavaScriptStringEncode(hid) & "'); if (f) { f.value = '" & id & "'; }")
        End If
        If btn IsNot Nothing AndAlso btn <> String.Empty Then
            script.Append("var b = window.opener.document.getElementById('" & HttpUtility.JavaScriptStringEncode(btn) & "'); if (b) { b.click(); }")
        End If
        script.Append("} window.close();")
        Page.ClientScript.RegisterStartupScript(GetType(PersonList), "choose", script.ToString, True)
    End Sub
End Class
End Namespace
