Option Strict On
Option Explicit On

Partial Public Class UserDefinedReportSelectionCriteria

    '''<summary>
    '''hidReport 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    ''' 修改為欄位宣告，從設計工具檔案移至程式碼後置檔案。
    '''</remarks>
    Protected WithEvents hidReport As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''btnReport 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    ''' 修改為欄位宣告，從設計工具檔案移至程式碼後置檔案。
    '''</remarks>
    Protected WithEvents btnReport As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''hidConditionChange 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    ''' 修改為欄位宣告，從設計工具檔案移至程式碼後置檔案。
    '''</remarks>
    Protected WithEvents hidConditionChange As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''btnConditionChange 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    ''' 修改為欄位宣告，從設計工具檔案移至程式碼後置檔案。
    '''</remarks>
    Protected WithEvents btnConditionChange As Global.System.Web.UI.WebControls.Button

End Class
