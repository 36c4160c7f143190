Option Strict On
Option Explicit On


Namespace Controls
Partial Public Class ReportLauncherRiskIndicator

    '''<summary>
    '''rdoRisks control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rdoRisks As Global.System.Web.UI.WebControls.RadioButtonList

    '''<summary>
    '''cblRisks control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cblRisks As Global.System.Web.UI.WebControls.CheckBoxList
End Class
End Namespace
