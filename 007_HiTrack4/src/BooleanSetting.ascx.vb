''' <summary>
''' Exposes a yes/no choice held in two radio buttons as a Boolean: reading returns whether rbYes is
''' checked, and setting checks rbYes for True or rbNo for False.
''' </summary>
Public Class BooleanSetting
    Inherits System.Web.UI.UserControl

    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Public Property Value() As Boolean
        Get
            Return rbYes.Checked
        End Get
        Set(ByVal vValue As Boolean)
            If vValue Then
                rbYes.Checked = True
            Else
                rbNo.Checked = True
            End If
        End Set
    End Property

End Class
