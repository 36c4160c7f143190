Option Strict On
Option Explicit On


Namespace Controls
Partial Public Class FrequencyEntryCtl

    '''<summary>
    '''txtDBEntry control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtDBEntry As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''ddlResponse control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlResponse As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''cbMasked control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cbMasked As Global.System.Web.UI.WebControls.CheckBox
End Class
End Namespace
