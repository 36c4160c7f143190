Option Strict On
Option Explicit On


Namespace Controls
Partial Public Class ReportLauncherNeedDx

    '''<summary>
    '''cblActionType control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cblActionType As Global.System.Web.UI.WebControls.CheckBoxList

    '''<summary>
    '''cbIncludeNotes control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cbIncludeNotes As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''cbDefaultCriteria control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cbDefaultCriteria As Global.System.Web.UI.WebControls.CheckBox
End Class
End Namespace
