Option Strict On
Option Explicit On


Namespace Controls
Partial Public Class ReportLauncherPhysician

    '''<summary>
    '''cblDoctors control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cblDoctors As Global.System.Web.UI.WebControls.CheckBoxList

    '''<summary>
    '''rdoStatus control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rdoStatus As Global.System.Web.UI.WebControls.RadioButtonList

    '''<summary>
    '''cblStatus control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cblStatus As Global.System.Web.UI.WebControls.CheckBoxList
End Class
End Namespace
