Imports System.Web
Imports System.Web.Configuration
Imports HiTrack_4_Reports

''' <summary>
''' The CDC report data of the current facility for a period (last year by default): the counts on
''' the page and the report as a PDF.
''' </summary>
Public Class ReportLauncherCDCReportData1
    Inherits System.Web.UI.UserControl

    ''' <summary>
    ''' Runs only on the first request, so dates the user edits survive postbacks. The default is
    ''' the whole previous calendar year, from January 1 to December 31 of Today.Year - 1. Both are
    ''' written in the current culture's short format, which Date.TryParse in btnReport_Click reads
    ''' back.
    ''' </summary>
    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If IsPostBack Then Exit Sub
        txtStartDate.Text = New Date(Date.Today.Year - 1, 1, 1).ToShortDateString
        txtEndDate.Text = New Date(Date.Today.Year - 1, 12, 31).ToShortDateString
    End Sub

    Private Sub btnReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReport.Click
        Dim sc As SessionContext = CType(Session("sessionContext"), SessionContext)
        ' Leaves before the Try, so no message is shown and no CloseProgressBar cookie is set when
        ' there is no logged-in session context.
        If sc Is Nothing OrElse Not sc.IsLoggedIn Then Exit Sub
        Try
            Dim start_date, end_date As Date
            If Not Date.TryParse(txtStartDate.Text, start_date) OrElse Not Date.TryParse(txtEndDate.Text, end_date) Then
                Common.PopupMessage(Response, "Please enter the start and end dates.")
                ' Exit Sub inside the Try still runs the Finally, so the progress bar is told to
                ' close on every message path as well.
                Exit Sub
            End If
            ' Equal dates pass, which reports a single day.
            If start_date > end_date Then
                Common.PopupMessage(Response, "The start date must not be after the end date.")
                Exit Sub
            End If
            Dim generator As New CDCReportDataGenerator(Common.ConnectionString, sc.DatabaseTimeout)
            ' The checkbox becomes a "Y" or "N" flag. The trailing arguments are passed as empty
            ' strings, False and Guid.Empty.
            Dim ds As dsCDC = generator.GetData(sc.Facility.Id, start_date, end_date, IIf(cbIncludeFluctuating.Checked, "Y"c, "N"c), sc.User.Id, String.Empty, String.Empty, False, Guid.Empty)
            ' Emptiness is judged by the generator's own flag, not by counting rows in ds.
            If Not generator.ResultsPresentInReportData Then
                Common.PopupMessage(Response, "No births were found for this period.")
                Exit Sub
            End If
            dgCounts.DataSource = CType(ds, DataSet).Tables("procCDCDataForExport")
            dgCounts.DataBind()
            ' The PDF is written to the TmpReports folder and opened from URLTmpReports under the
            ' same time-based name. Both settings must therefore reach the same place.
            Dim file_name As String = Common.UniqueFilename(Date.Now, "pdf")
            ' Using disposes the report once the PDF is on disk.
            Using rpt As New CDCReportData
                rpt.SetDataSource(ds)
                rpt.Refresh()
                rpt.ExportToDisk(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat, Common.AppendSlash(WebConfigurationManager.AppSettings("TmpReports")) & file_name)
            End Using
            Common.PopupWindow(Response, Common.AppendSlash(WebConfigurationManager.AppSettings("URLTmpReports")) & file_name, String.Empty, String.Empty, True)
        Catch ex As Exception
            Common.PopupMessage(Response, "An unexpected error occurred when generating the report.\n\nDetails:\n" & ex.Message)
        Finally
            ' Set in Finally, so the page's progress bar closes after success, a validation
            ' message or an error alike.
            Response.Cookies.Add(New HttpCookie("CloseProgressBar", "true"))
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' False lets the current request finish instead of aborting it.
        Response.Redirect("ReportList.aspx", False)
    End Sub
End Class
