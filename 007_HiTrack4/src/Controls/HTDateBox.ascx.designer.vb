Option Strict On
Option Explicit On


Namespace Controls
Partial Public Class HTDateBox

    '''<summary>
    '''overDiv control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents overDiv As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''field control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents field As Global.System.Web.UI.WebControls.TextBox
End Class
End Namespace
