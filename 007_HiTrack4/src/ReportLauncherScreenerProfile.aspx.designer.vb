Option Strict On
Option Explicit On

Partial Class ReportLauncherScreenerProfile

    '''<summary>
    '''ddlCodeTable control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlCodeTable As Global.System.Web.UI.WebControls.DropDownList
End Class
