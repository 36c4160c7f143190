Option Strict On
Option Explicit On

Partial Public Class UserDefinedReportSorting

    '''<summary>
    '''ddlSort1 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    ''' 修改為欄位宣告，從設計工具檔案移至程式碼後置檔案。
    '''</remarks>
    Protected WithEvents ddlSort1 As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''cbxAscending1 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    ''' 修改為欄位宣告，從設計工具檔案移至程式碼後置檔案。
    '''</remarks>
    Protected WithEvents cbxAscending1 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''ddlSort2 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    ''' 修改為欄位宣告，從設計工具檔案移至程式碼後置檔案。
    '''</remarks>
    Protected WithEvents ddlSort2 As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''cbxAscending2 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    ''' 修改為欄位宣告，從設計工具檔案移至程式碼後置檔案。
    '''</remarks>
    Protected WithEvents cbxAscending2 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''ddlSort3 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    ''' 修改為欄位宣告，從設計工具檔案移至程式碼後置檔案。
    '''</remarks>
    Protected WithEvents ddlSort3 As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''cbxAscending3 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    ''' 修改為欄位宣告，從設計工具檔案移至程式碼後置檔案。
    '''</remarks>
    Protected WithEvents cbxAscending3 As Global.System.Web.UI.WebControls.CheckBox

End Class
