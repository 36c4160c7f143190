''' <summary>
''' Wraps a text box as a numeric entry: Value writes an Int16 into txtEntry as text and converts
''' the text back on read, which throws for text that is not a whole number in range.
''' </summary>
Public Class NumericUpDown
    Inherits System.Web.UI.UserControl

    Protected WithEvents pnlNumericUpDown As System.Web.UI.WebControls.Panel
    Protected WithEvents txtEntry As System.Web.UI.WebControls.TextBox

#Region " Web Form Designer Generated Code "


    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Put user code to initialize the page here
    End Sub

    Public Property Value() As Int16
        Get
            Return txtEntry.Text
        End Get
        Set(ByVal Value As Int16)
            txtEntry.Text = CStr(Value)
        End Set
    End Property
#End Region

End Class
