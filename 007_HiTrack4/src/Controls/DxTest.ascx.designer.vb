Namespace Controls
Partial Public Class DxTest

    '''<summary>
    '''dgDxABR control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents dgDxABR As Global.System.Web.UI.WebControls.DataGrid

    '''<summary>
    '''btnDxABRAdd control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnDxABRAdd As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnDxABREdit control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnDxABREdit As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnDxABRDelete control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnDxABRDelete As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''dgOAE control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents dgOAE As Global.System.Web.UI.WebControls.DataGrid

    '''<summary>
    '''btnOAEAdd control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnOAEAdd As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnOAEEdit control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnOAEEdit As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnOAEDelete control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnOAEDelete As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''dgTym control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents dgTym As Global.System.Web.UI.WebControls.DataGrid

    '''<summary>
    '''btnTymAdd control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnTymAdd As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnTymEdit control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnTymEdit As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnTymDelete control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnTymDelete As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''dgBehav control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents dgBehav As Global.System.Web.UI.WebControls.DataGrid

    '''<summary>
    '''btnBehavAdd control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnBehavAdd As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnBehavEdit control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnBehavEdit As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnBehavDelete control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnBehavDelete As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnDxReport control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnDxReport As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''lblDxMessage control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblDxMessage As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''TabDxTests control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    <Global.System.CLSCompliant(False)> _
    Protected WithEvents TabDxTests As Global.Microsoft.Web.UI.WebControls.TabStrip

    '''<summary>
    '''PagesDxTests control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    <Global.System.CLSCompliant(False)> _
    Protected WithEvents PagesDxTests As Global.Microsoft.Web.UI.WebControls.MultiPage
End Class
End Namespace
