Option Strict On
Option Explicit On
Imports HiTrack_4.Controls

Partial Public Class EditGroup1

    '''<summary>
    '''mainForm control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents mainForm As Global.System.Web.UI.HtmlControls.HtmlForm

    '''<summary>
    '''mainContext control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents mainContext As Global.HiTrack_4.Controls.Context

    '''<summary>
    '''EditUserGroup1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents EditUserGroup1 As Global.HiTrack_4.Controls.EditUserGroup

    '''<summary>
    '''FileCabinet1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents FileCabinet1 As Global.HiTrack_4.Controls.FileCabinet
End Class
