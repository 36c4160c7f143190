Option Strict On
Option Explicit On


Namespace Controls
Partial Public Class ReportLauncherEarlyIntervention

    '''<summary>
    '''cblServiceType control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cblServiceType As Global.System.Web.UI.WebControls.CheckBoxList

    '''<summary>
    '''cblEIStatus control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cblEIStatus As Global.System.Web.UI.WebControls.CheckBoxList
End Class
End Namespace
