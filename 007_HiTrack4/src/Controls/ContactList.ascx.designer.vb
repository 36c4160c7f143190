Option Strict On
Option Explicit On


Namespace Controls
Partial Public Class ContactList

    '''<summary>
    '''dgContacts control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents dgContacts As Global.System.Web.UI.WebControls.DataGrid

    '''<summary>
    '''btnAddContact control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnAddContact As Global.System.Web.UI.WebControls.LinkButton
End Class
End Namespace
