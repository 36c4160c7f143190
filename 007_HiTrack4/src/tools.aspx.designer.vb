Option Strict On
Option Explicit On

Partial Public Class Tools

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
    '''btnExportProgInfo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnExportProgInfo As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''hlProgInfoZip control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hlProgInfoZip As Global.System.Web.UI.WebControls.HyperLink

    '''<summary>
    '''ChangeLog control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ChangeLog As Global.HiTrack_4.ChangeLog

    '''<summary>
    '''pnlFixUCs control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlFixUCs As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''FixUnknownCodes control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents FixUnknownCodes As Global.HiTrack_4.FixUnknownCodes

    '''<summary>
    '''FileCabinet1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents FileCabinet1 As Global.HiTrack_4.Controls.FileCabinet
End Class
