Imports System.Web.UI

''' <summary>
''' Popup that edits the GroupBuilderData stored in session under the SessionData query value;
''' Refresh is the id of a hidden field on the opener page.
''' </summary>
Public Class PopupMultiSelect
    Inherits System.Web.UI.Page

    Dim gbdPopupData As Controls.GroupBuilder.GroupBuilderData
    Dim strSessionData As String
    Dim strRefresh As String

#Region " Web Form Designer Generated Code "

    '''<summary>
    '''Required method for Designer support - do not modify
    '''the contents of this method with the code editor.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub
    Private designerPlaceholderDeclaration As Object

#End Region

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim scSessionInfo As SessionContext = CType(Session("sessionContext"), SessionContext)

        If Common.ValidateSessionForPopUp(False, scSessionInfo, Response) = False Then Exit Sub

        If Not IsPostBack Then
            ' Both query values are required on first load; Or evaluates both sides.
            If Request.QueryString("SessionData") = String.Empty Or Request.QueryString("Refresh") = String.Empty Then
                Common.PopupMessage(Response, "Popup was launched without the appropriate query string!")
                Common.CloseWindow(Response)
                Exit Sub
            Else
                strSessionData = Request.QueryString("SessionData")
                ' Kept in view state so postbacks read them from there instead of the query string.
                ViewState("PopupMultiSelect_strSessionData") = strSessionData
                strRefresh = Request.QueryString("Refresh")
                ViewState("PopupMultiSelect_strRefresh") = strRefresh
            End If
        Else
            'Need to load the variables from view state

            strSessionData = CStr(ViewState("PopupMultiSelect_strSessionData"))
            strRefresh = CStr(ViewState("PopupMultiSelect_strRefresh"))
        End If

        ' Get the group builder data
        gbdPopupData = CType(Session(strSessionData), Controls.GroupBuilder.GroupBuilderData)
        ' Runs on every request, so an entry that has gone from session closes the popup even on
        ' postback.
        If IsNothing(gbdPopupData) Then
            Common.PopupMessage(Response, "Popup could not retrieve Session data!")
            Common.CloseWindow(Response)
        Else
            If Not IsPostBack Then
                gbGroupBuilder.BindData(gbdPopupData)

                Label1.Text = gbdPopupData.RetrieveWindowTitle

                ' Built only on first load; view state keeps the label text across postbacks.
                If gbdPopupData.RetrieveNotVisible.Rows.Count > 0 Then
                    'We just add the invisible label here so we won't check it later for postbacks

                    Dim strNonVisLabel As String = String.Empty
                    Dim drRow As System.Data.DataRow

                    For Each drRow In gbdPopupData.RetrieveNotVisible.Rows
                        ' Rows "A" and "B" give "A, B, "; Count > 0 ensures there are at least two
                        ' characters to trim.
                        strNonVisLabel = strNonVisLabel & (drRow.Item(gbdPopupData.RetrieveDisplayMember) & ", ")
                    Next
                    'Remove the last ", " from the string
                    strNonVisLabel = strNonVisLabel.Remove(strNonVisLabel.Length - 2, 2)

                    lblInvisibleItems.Text = "These items are selected, but marked to not show: " & strNonVisLabel
                    lblInvisibleItems.Visible = True
                End If

            End If

        End If

    End Sub


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Dim scSessionInfo As SessionContext = CType(Session("sessionContext"), SessionContext)

        If Common.ValidateSessionForPopUp(False, scSessionInfo, Response) = False Then Exit Sub

        ' Appends "r" so each close changes the opener's field value, e.g. "" becomes "r" and then
        ' "rr".
        Response.Write("<script language='Javascript'>var hidRefresh = self.opener.document.getElementById('" & EncodeJsString(strRefresh) & "');hidRefresh.value += 'r';</script>")

        Common.CloseWindow(Response)
    End Sub

    Private Shared Function EncodeJsString(ByVal value As String) As String
        If value Is Nothing Then Return String.Empty
        Dim sb As New System.Text.StringBuilder()
        For Each c As Char In value
            If Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "-"c OrElse c = "."c Then
                sb.Append(c)
            Else
                sb.Append("\u").Append(AscW(c).ToString("x4"))
            End If
        Next
        Return sb.ToString()
    End Function

End Class
