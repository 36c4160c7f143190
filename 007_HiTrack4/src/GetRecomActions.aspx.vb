Imports HiTrack_4.BusinessLayer

Public Class GetRecomActions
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

        If IsNothing(Request.QueryString("babyID")) Then
            Throw New Exception("Baby ID was not present in the query string!  Cannot set baby session!")
        End If

        If SetBabySessionContext(New Guid(Request.QueryString("babyID").ToString)) Then
            Dim strXML As String = ""
            Dim transBL As BabyTransitions
            transBL = CType(GetBLObject("BabyRecomAction", Session), BabyTransitions)
            If Not IsNothing(transBL) Then

                Dim letters As LetterGenerator = CType(Session("sessionContext"), SessionContext).Facility.LetterGen
                strXML = transBL.getRecomActionXml(New Guid(Request.QueryString("babyID").ToString), CType(Session("sessionContext"), SessionContext).Facility.Id, _
                    letters.AllowRegenerationOfOtherFacilityLetters, letters.GenerateForIPBabies)

                Response.ContentType = "text/xml"
                Response.Write("<?xml version='1.0' ?>" & strXML)

            End If
        Else
            'We do not have the Baby set in the session, 
            'write an empty XML response object.
            Response.ContentType = "text/xml"
            Response.Write("<?xml version='1.0' ?>")
        End If
    End Sub

End Class
