Option Strict On
Option Explicit On


Namespace Controls
Partial Public Class RoleGroup

    '''<summary>
    '''dgRoles control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents dgRoles As Global.System.Web.UI.WebControls.DataGrid
End Class
End Namespace
