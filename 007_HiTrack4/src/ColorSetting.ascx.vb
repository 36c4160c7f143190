' Lets the user pick a color through a client-side popup and keeps the choice per control instance
' in session, keyed by the control's ClientID. Load makes the button open the popup, ColorChanged
' turns the hidden field's text into the button's background and stores it, and PreRender
' reapplies the stored color. Value reads and writes that background color.
Imports System.Web.UI.WebControls
Imports System.Drawing

Public Class ColorSetting
    Inherits System.Web.UI.UserControl

#Region "   Page Event Handlers"

    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The trailing "return false" stops the button from posting the page back, so clicking it
        ' only opens the popup.
        btnPopup.Attributes.Add("onclick", "cp.show('" & btnPopup.ClientID & "');return false;")
    End Sub

    Protected Sub Page_PreRender(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.PreRender
        ' PreRender runs after event handlers, so a session color overrides any Value set earlier
        ' in the same request.
        If Not Session("ButtonColor_" & Me.ClientID) Is Nothing Then
            btnPopup.BackColor = Session("ButtonColor_" & Me.ClientID)
        End If
    End Sub

#End Region

#Region "   Properties"

    Public Property Value() As System.Drawing.Color
        Get
            Return btnPopup.BackColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            btnPopup.BackColor = Value
        End Set
    End Property

#End Region

#Region "   Popup Color Setting"

    Protected Sub ColorChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' FromHtml parses the hidden field's text, so "#FF0000" becomes a color with R=255, G=0,
        ' B=0.
        btnPopup.BackColor = ColorTranslator.FromHtml(Hidden1.Value.ToString)
        Session("ButtonColor_" & Me.ClientID) = btnPopup.BackColor
    End Sub

#End Region

End Class
