Option Strict Off
Option Explicit On

Namespace Controls
Partial Public Class PrintQueue
    '''<summary>
    '''panelBabyLetters control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents panelBabyLetters As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''grdPending control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents grdPending As Global.System.Web.UI.WebControls.DataGrid

    '''<summary>
    '''panelHelperButtons control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents panelHelperButtons As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''btnAlltoPrint control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnAlltoPrint As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnAllNeverPrint control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnAllNeverPrint As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnResetPrint control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnResetPrint As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''cbxIncludeIndDx control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cbxIncludeIndDx As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''btnProcessPending control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnProcessPending As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''panelVerifyPrint control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents panelVerifyPrint As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''btnYes control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnYes As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnNo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnNo As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnHistoryReload control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnHistoryReload As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''grdHistory control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents grdHistory As Global.System.Web.UI.WebControls.DataGrid

    '''<summary>
    '''pnlArchiveWarning control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlArchiveWarning As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''pnlDeceasedWarning control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlDeceasedWarning As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''btnProcessHistory control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnProcessHistory As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''panelProcess control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents panelProcess As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''Panel3 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Panel3 As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''Panel2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Panel2 As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''HistoryStartDate control.
    '''</summary>
    Protected HistoryStartDate As HTDateBox

    '''<summary>
    '''HistoryEndDate control.
    '''</summary>
    Protected HistoryEndDate As HTDateBox

    '''<summary>
    '''MultiPage1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    <Global.System.CLSCompliant(False)> Protected WithEvents MultiPage1 As Global.Microsoft.Web.UI.WebControls.MultiPage

    '''<summary>
    '''tsBabyLetters control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    <Global.System.CLSCompliant(False)> Protected WithEvents tsBabyLetters As Global.Microsoft.Web.UI.WebControls.TabStrip

    '''<summary>
    '''PanelTabStrip control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    <Global.System.CLSCompliant(False)> Protected WithEvents PanelTabStrip As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''TabPages control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    <Global.System.CLSCompliant(False)> Protected WithEvents TabPages As Global.Microsoft.Web.UI.WebControls.MultiPage
End Class
End Namespace
