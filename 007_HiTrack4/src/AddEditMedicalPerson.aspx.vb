Option Explicit On

Imports HiTrack_4.Common

''' <summary>
''' Pop-up that hosts the AddEditMedicalPerson control. The page itself only checks the session.
''' </summary>
Public Class AddEditMedicalPerson1
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    'Do not delete or move it.
    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Protected WithEvents Form1 As System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents add_edit_med_person As AddEditMedicalPerson

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sc As SessionContext = Session("sessionContext")

        ' A failed session check returns without closing the window.
        If Not ValidateSessionForPopUp(False, sc, Response) Then
            Exit Sub
        End If

    End Sub

End Class
