Imports HiTrack_4.BusinessLayer

''' <summary>
''' The audit log of the current facility on the tools page: the changes made, or the records
''' viewed, between two dates (an empty date leaves that end open).
''' </summary>
Public Class ChangeLog
    Inherits System.Web.UI.UserControl

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not IsPostBack Then
            txtStartDate.Text = Date.Today.AddYears(-1).ToShortDateString
            txtEndDate.Text = Date.Today.ToShortDateString
        End If
    End Sub

    ''' <summary>The date in text, or the given default when text is empty; False when text is not a date.</summary>
    Public Shared Function ReadDate(ByVal text As String, ByVal empty_value As Date, ByRef value As Date) As Boolean
        If text Is Nothing OrElse text.Trim = String.Empty Then
            value = empty_value
            Return True
        End If
        Return Date.TryParse(text.Trim, value)
    End Function

    Private Sub btnGo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGo.Click
        Dim sc As SessionContext = CType(Session("sessionContext"), SessionContext)
        If sc Is Nothing OrElse Not sc.IsLoggedIn Then Exit Sub
        lblMessage.Text = String.Empty
        Dim oldest, newest As Date
        If Not ReadDate(txtStartDate.Text, BusinessLayer.Common.DATE_NULL, oldest) OrElse Not ReadDate(txtEndDate.Text, Date.Today, newest) Then
            lblMessage.Text = "Please enter the dates as dates."
            Exit Sub
        End If
        If ddlMode.SelectedValue = "Views" AndAlso Not sc.Log_User_Views Then
            lblMessage.Text = "Warning: Record View Logging is not currently enabled."
        End If
        Dim f As New Facility(Common.ConnectionString, sc.User.Name, sc.DatabaseTimeout)
        Try
            Dim ds As DataSet
            If ddlMode.SelectedValue = "Views" Then
                ds = f.GetViewLog(sc.Facility.Id, oldest, BusinessLayer.Common.EndOfDayForDate(newest), sc.DatabaseTimeout)
            Else
                ds = f.GetChangeLog(sc.Facility.Id, oldest, BusinessLayer.Common.EndOfDayForDate(newest), sc.DatabaseTimeout)
            End If
            dgLog.DataSource = ds.Tables(0)
            dgLog.DataBind()
            If ds.Tables(0).Rows.Count = 0 Then lblMessage.Text &= " No entries in this period."
        Catch ex As Exception
            lblMessage.Text = "Could not load the " & ddlMode.SelectedItem.Text.ToLower & " log. " & Server.HtmlEncode(ex.Message)
        End Try
    End Sub
End Class
