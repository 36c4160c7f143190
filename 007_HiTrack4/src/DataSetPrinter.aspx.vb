Imports System.Web.UI

Public Class DataSetPrinter
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    'Do not delete or move it.
    Private designerPlaceholderDeclaration As System.Object

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim SessionContext As SessionContext = Session("sessionContext")
        If Not Common.ValidateSessionForPopUp(False, SessionContext, Response) Then Exit Sub
        DataGrid1.DataSource = CType(Session("DataSetPrinterSource"), DataTable).DefaultView
        DataGrid1.DataBind()
        lblDescription.Text = "Generated on " & DateTime.Now.ToShortDateString & " at " & DateTime.Now.ToShortTimeString & " <br>" & DataGrid1.Items.Count.ToString & " records"
        If IsInSession(Session, "DataSetPrinterCriteria") AndAlso Session("DataSetPrinterCriteria").Rows.Count > 0 Then
            pnlCriteria.Visible = True
            dgCriteria.DataSource = Session("DataSetPrinterCriteria")
            dgCriteria.DataBind()
        Else
            pnlCriteria.Visible = False
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim SessionContext As SessionContext = Session("sessionContext")
        If Not Common.ValidateSessionForPopUp(False, SessionContext, Response) Then Exit Sub
        Dim tmpData As New System.Data.DataSet
        tmpData.Tables.Add(Session("DataSetPrinterSource").Copy())
        Dim tmpFilename As String = UniqueFilename(DateTime.Now, "xml")
        tmpData.WriteXml(AppendSlash(System.Web.Configuration.WebConfigurationManager.AppSettings("TmpReports")) & tmpFilename)

        Common.PopupWindow(Response, AppendSlash(System.Web.Configuration.WebConfigurationManager.AppSettings("URLTmpReports")) & tmpFilename, "", "", True)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Common.CloseWindow(Response)
    End Sub


End Class
