Namespace Controls
Partial Public Class AddAmplification

    '''<summary>
    '''lblBabyName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblBabyName As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''R_ddlType control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents R_ddlType As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''R_ddlStyle control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents R_ddlStyle As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''R_ddlProcessingType control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents R_ddlProcessingType As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''R_txtManufacturer control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents R_txtManufacturer As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''R_txtModelNumber control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents R_txtModelNumber As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''R_txtSerialNumber control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents R_txtSerialNumber As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''L_ddlType control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents L_ddlType As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''L_ddlStyle control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents L_ddlStyle As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''L_ddlProcessingType control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents L_ddlProcessingType As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''L_txtManufacturer control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents L_txtManufacturer As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''L_txtModelNumber control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents L_txtModelNumber As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''L_txtSerialNumber control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents L_txtSerialNumber As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''btnAdd control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnAdd As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''Placeholder declaration required by the Web Form Designer.
    '''</summary>
    Private designerPlaceholderDeclaration As Object

    '''<summary>
    '''L_ddlEar control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents L_ddlEar As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''R_ddlEar control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents R_ddlEar As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''btnHidden control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnHidden As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''hidPostBack control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hidPostBack As Global.System.Web.UI.HtmlControls.HtmlInputHidden
End Class
End Namespace
