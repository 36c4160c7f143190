' Opens a change-password popup for the signed-in user: the click handler packs the user's name
' and id with a user-maintenance business object into session state, then opens the popup window.
Imports System.Web.UI.WebControls
Imports HiTrack_4.BusinessLayer
Imports System.Web
Imports System.Web.UI

Public Class UserPassword
    Inherits UserControl

    Protected WithEvents Button1 As System.Web.UI.WebControls.Button

    Dim sc As SessionContext

    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs on every load, postbacks included, so sc is set before Button1_Click reads it.
        sc = Session("sessionContext")
    End Sub

    Protected Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim usMaint As UserMaintainence
        usMaint = Common.GetBLObject("UserMaintainence", Session)

        Dim cpv As New ChangePasswordVariables(usMaint, sc.User.Name, sc.User.Id, True)
        ' Stored in session before the popup opens.
        Session("ChangePasswordVariables") = cpv
        Common.PopupNamedWindow(Response, "Popups/PopupChangePassword.aspx", "height=350,width=575,menubar=no, resizable=no,scrollbars=no,titlebar=yes,toolbar=no,location=no", "", "ChangePassword")
    End Sub


End Class
