' Renders a flow-chart report page from data handed over in session state. Page_Load takes the
' flow-chart data set out of session, and the protected functions called from the page markup turn
' it into HTML fragments: a title, label and count pairs, and nested label tables. A separate
' function lists the report criteria held in two other session entries. Page_Load must run before
' the table functions, because they read the field it fills.
Option Explicit On 

Imports System.Data
Imports System.Collections.Generic

Public Class openPage
    Inherits System.Web.UI.Page

    Protected WithEvents Form1 As System.Web.UI.HtmlControls.HtmlForm
    ''' <summary>
    ''' Set in Page_Load; getHTMLLabel and getHTMLTable read it, so they only work after load has
    ''' run.
    ''' </summary>
    Dim dsFlowChart As DataSet
#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The entry is removed right after it is read, so the data is used by one request only; a
        ' later request gets Nothing here.
        dsFlowChart = CType(Session("dsFlowChart"), DataSet)
        Session.Remove("dsFlowChart")

    End Sub
    ''' <summary>
    ''' If the session check fails, an empty string is returned and no title is drawn. The facility
    ''' name is HTML-encoded before it goes into the markup.
    ''' </summary>
    Protected Function getFlowChartTitle() As String
        Dim sessionContext As SessionContext = CType(Session("sessionContext"), SessionContext)

        If Not (Common.ValidateSessionForPopUp(True, sessionContext, Response)) Then Return (String.Empty)

        Dim strLeft As String = "Generated on " + Common.formatDate(DateTime.Today) + " for " + Server.HtmlEncode(sessionContext.Facility.Name)
        Dim strHTML As String = "<table cellSpacing='0' cellPadding='2' width='750px' align='center'>"
        strHTML += "<tr>"
        strHTML += "<td class='title' align='center'>" + "HiTrack 4.0 Flow Chart" + "</td>"
        strHTML += "</tr>"
        strHTML += "<tr>"
        strHTML += "<td class='title' align='center'>" + strLeft + "</td>"
        strHTML += "</tr>"
        strHTML += "</table>"
        Return strHTML

    End Function
    ''' <summary>
    ''' Returns the same one-row legend table on every call.
    ''' </summary>
    Protected Function getHtmlTable1(ByVal tableName As String) As String
        Dim strHTML As String = "<table cellSpacing='0' cellPadding='2' width='170' align='center'>"
        strHTML += "<tr>"
        strHTML += "<td class='detail' align='right' colspan='2'>Broken Appointment = 3</td>"
        strHTML += "</tr>"
        strHTML += "</table>"
        Return strHTML
    End Function

    ''' <summary>
    ''' Builds "label = count" from row rowNo of the named table; for example, label X with bcount
    ''' 12 gives bold X, then "&amp;nbsp;=&amp;nbsp;12". rowNo must be a valid row index.
    ''' </summary>
    Protected Function getHTMLLabel(ByVal tableName As String, ByVal rowNo As Int16) As String
        Dim strHTML As String = "&nbsp;<b><a>" & _
                                dsFlowChart.Tables(tableName).Rows.Item(rowNo).Item("label") & _
                                "</a></b>&nbsp;=&nbsp;" & _
                                dsFlowChart.Tables(tableName).Rows.Item(rowNo).Item("bcount").ToString()
        Return strHTML

    End Function
    ''' <summary>
    ''' A header row built from row rowNo of tableName1 spans both columns. Then each row of
    ''' tableName2 adds a row with its label right-aligned and "= count" beside it. The two width
    ''' strings are placed into the attributes as given.
    ''' </summary>
    Protected Function getHTMLTable(ByVal strColumn1Width As String, ByVal strColumn2Width As String, ByVal tableName1 As String, ByVal rowNo As Int16, ByVal tableName2 As String) As String
        Dim strHTML As String = "<table cellSpacing='0' cellPadding='2' align='center'>"
        strHTML += "<tr>"
        strHTML += "<td class='categoryInfo' align='left' colspan='2'>" & _
                   "<b><a>" & dsFlowChart.Tables(tableName1).Rows.Item(rowNo).Item("label") & _
                   "</a></b>&nbsp;=&nbsp;" & dsFlowChart.Tables(tableName1).Rows.Item(rowNo).Item("bcount").ToString() & _
                   "</td>"
        strHTML += "</tr>"

        Dim i As Int32
        ' Count - 1 as the upper bound means an empty tableName2 adds no rows, leaving only the
        ' header.
        For i = 0 To dsFlowChart.Tables(tableName2).Rows.Count - 1
            strHTML += "<tr>"
            strHTML += "<td class='detail' align='right' width='" & strColumn1Width & _
                       "'><a>" & dsFlowChart.Tables(tableName2).Rows.Item(i).Item("label") & _
                       "</a></td>"
            strHTML += "<td class='categoryInfo' align='left' width='" & strColumn2Width & _
                       "'>&nbsp;=&nbsp;" & dsFlowChart.Tables(tableName2).Rows.Item(i).Item("bcount") & _
                       "</td>"
            strHTML += "</tr>"
        Next

        strHTML += "</table>"
        Return strHTML

    End Function
    ''' <summary>
    ''' Each plain criteria row shows column 0 as a bold name and column 1 as its value. When both
    ''' sets are empty, the early return happens before the removals, so both session entries stay
    ''' in place.
    ''' </summary>
    Protected Function getReportCriteria() As String
        Dim dsReportCriteria As DataSet = CType(Session("flowChartCriteria"), DataSet)
        Dim dsReportAdvCriteria As DataSet = CType(Session("flowChartAdvCriteria"), DataSet)
        If dsReportCriteria.Tables(0).Rows.Count = 0 And _
           dsReportAdvCriteria.Tables(0).Rows.Count = 0 Then Return ""

        Dim strHTML As String = "<table cellSpacing='0' cellPadding='2' align='left'>"
        strHTML += "<tr><td colspan='2' align='left'>Report Criteria:</td></tr>"
        Dim i As Integer
        For i = 0 To dsReportCriteria.Tables(0).Rows.Count - 1
            strHTML += "<tr>"
            strHTML += "<td width='15px' align='center'>*</td>"
            strHTML += "<td align='left'><b>" + Server.HtmlEncode(Convert.ToString(dsReportCriteria.Tables(0).Rows(i).Item(0))) + ": </b>" + _
                    Server.HtmlEncode(Convert.ToString(dsReportCriteria.Tables(0).Rows(i).Item(1))) + "</td>"
            strHTML += "</tr>"
        Next i
        ' The "Advanced criteria" heading is written only when there are advanced rows. Each row
        ' shows only column 0, indented by an empty first cell.
        If dsReportAdvCriteria.Tables(0).Rows.Count <> 0 Then
            strHTML += "<tr><td width='15px' align='center'>*</td><td align='left'><b>Advanced criteria:</b></td></tr>"
            For i = 0 To dsReportAdvCriteria.Tables(0).Rows.Count - 1
                strHTML += "<tr>"
                strHTML += "<td width='15px'></td>"
                strHTML += "<td align='left'>" + Server.HtmlEncode(Convert.ToString(dsReportAdvCriteria.Tables(0).Rows(i).Item(0))) + _
                "</td>"
                strHTML += "</tr>"
            Next
        End If
        strHTML += "</table>"
        ' The entries are removed only after the markup is built, so the criteria are shown once.
        Session.Remove("flowChartCriteria")
        Session.Remove("flowChartAdvCriteria")
        Return strHTML

    End Function

End Class
