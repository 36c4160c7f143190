Imports HiTrack_4.BusinessLayer

''' <summary>
''' Serves an XML list of external links for the facility of the baby held in the current session.
''' Page_Load reads the SessionContext stored under "sessionContext" and checks that a baby is set
''' and that the user holds the "External Links" right. It then turns each row of the facility's
''' external-link table into an &lt;ExtLink&gt; element through the string overload of
''' CreateExtLinkXML. The elements are joined inside an &lt;EL&gt; root and written as text/xml, and
''' a missing baby yields an empty &lt;EL&gt; root.
''' </summary>
Public Class GetExtLinks
    Inherits System.Web.UI.Page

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
        Dim facilityID As Guid
        Dim sessionContext As SessionContext
        Dim strXML As String = "" 'this will hold the result xml

        sessionContext = CType(Session("sessionContext"), SessionContext)

        Dim linkSettings As BusinessLayer.Settings
        Dim dsLink As BusinessLayer.dsExternalLink.procExternalLinkSelectDataTable
        Dim i As Int16

        If Not sessionContext Is Nothing AndAlso sessionContext.Baby.isSet Then
            'We have the Baby set in the session

            facilityID = sessionContext.Facility.Id
            linkSettings = Nothing
            If linkSettings Is Nothing And Not sessionContext Is Nothing Then
                If sessionContext.User.AccessRights.Contains("External Links") Then
                    dsLink = sessionContext.Facility.FacilityExternalLinks


                    For i = 0 To dsLink.Rows.Count - 1
                        'Here we just want the attribute/value pair (nice value and nice name)

                        Dim paramName As String = dsLink.Rows.Item(i)("Baby_ID_Parameter_Name").ToString
                        Dim linkURL As String = dsLink.Rows.Item(i)("Link_URL").ToString
                        ' Every occurrence of the row's parameter name in the URL becomes the
                        ' %BabyID placeholder, e.g. name "bid" turns "x.aspx?bid=1" into
                        ' "x.aspx?%BabyID=1"; an empty name leaves the URL unchanged.
                        If paramName.Length > 0 Then linkURL = linkURL.Replace(paramName, "%BabyID")
                        strXML &= CreateExtLinkXML(linkURL, dsLink.Rows.Item(i)("Link_Name").ToString)

                    Next
                End If
            End If

            Response.ContentType = "text/xml"
            Response.Write("<?xml version='1.0' ?><EL>" & strXML & "</EL>")

        Else
            'the baby isn't set, Return no rows
            Response.ContentType = "text/xml"
            Response.Write("<?xml version='1.0' ?><EL></EL>")
        End If


    End Sub
    ''' <summary>
    ''' In this row-based variant, a null NiceValue or one equal to DISABLED in any case yields an
    ''' empty string, and a null nice_param_name falls back to "Undefined Link".
    ''' </summary>
    Private Function CreateExtLinkXML(ByRef dr As DataRow) As String
        If dr.IsNull("NiceValue") OrElse dr.Item("NiceValue").ToString.ToUpper = "DISABLED" Then Return ""
        Dim strXML As String

        strXML = "<ExtLink name = """ & IIf(Not dr.IsNull("nice_param_name"), dr.Item("nice_param_name").ToString, "Undefined Link") & """>"
        strXML &= dr.Item("NiceValue")
        strXML &= "</ExtLink>"


        Return strXML

    End Function
    Private Function CreateExtLinkXML(ByVal linkurl As String, ByVal linkname As String) As String
        ' A URL equal to DISABLED in any case yields an empty string, so that link is left out of
        ' the list.
        If linkurl.ToString.ToUpper = "DISABLED" Then Return ""
        Dim strXML As String


        ' Escape replaces XML special characters such as & and < so the name attribute and the URL
        ' text stay well formed; an empty name becomes "Undefined Link".
        strXML = "<ExtLink name = """ & System.Security.SecurityElement.Escape(CStr(IIf(linkname.Equals(String.Empty), "Undefined Link", linkname))) & """>"
        strXML &= System.Security.SecurityElement.Escape(linkurl)
        strXML &= "</ExtLink>"


        Return strXML

    End Function

End Class
