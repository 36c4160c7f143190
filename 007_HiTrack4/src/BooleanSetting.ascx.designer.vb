Option Strict On
Option Explicit On


Partial Public Class BooleanSetting

    '''<summary>
    '''rbYes control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rbYes As Global.System.Web.UI.WebControls.RadioButton

    '''<summary>
    '''rbNo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rbNo As Global.System.Web.UI.WebControls.RadioButton
End Class
