Option Strict On
Option Explicit On


Namespace Controls
Partial Public Class HearingDispositionHistory

    '''<summary>
    '''dgHDHistory control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents dgHDHistory As Global.System.Web.UI.WebControls.DataGrid

    '''<summary>
    '''ddlRight_MC control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlRight_MC As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''ddlLeft_MC control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlLeft_MC As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''ddlSF_MC control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlSF_MC As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''btnSaveMC control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnSaveMC As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''hidRefreshRATs control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Public WithEvents hidRefreshRATs As Global.System.Web.UI.HtmlControls.HtmlInputHidden
End Class
End Namespace
