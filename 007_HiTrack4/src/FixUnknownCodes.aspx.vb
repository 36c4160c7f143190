#Region " Imports "
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports HiTrack_4.BusinessLayer
#End Region

Public Class FixUnknownCodes
  Inherits System.Web.UI.UserControl


#Region " Variables and Stuff "
  ''' <summary>
  ''' Added to every value GetAuth returns, on both the authorized and the unauthorized path.
  ''' </summary>
  Private Const offset As Int16 = 318

#End Region 'Variables and Stuff

#Region " Web Form Designer Generated Code "

  Protected WithEvents btnCloseUC As System.Web.UI.WebControls.Button
  Protected WithEvents dllReplaceWithItem As System.Web.UI.WebControls.DropDownList

  'This call is required by the Web Form Designer.
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

  End Sub

  'NOTE: The following placeholder declaration is required by the Web Form Designer.
  'Do not delete or move it.
  Private designerPlaceholderDeclaration As System.Object

#End Region

  Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
    'CODEGEN: This method call is required by the Web Form Designer
    'Do not modify it using the code editor.
    InitializeComponent()

  End Sub

  Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' The markup binds GetAuth and GetDataLoc into its script.
    DataBind()
  End Sub

#Region " Public Functions "

  ''' <summary>
  ''' Issues a fresh random number on each call. For an authorized user it is kept in
  ''' Session("fix_uc_auth") and returned plus offset. Otherwise the session value is set to 0 and
  ''' 35 + offset (353) is returned.
  ''' </summary>
  Protected Function GetAuth() As Integer
    Dim rng As New System.Security.Cryptography.RNGCryptoServiceProvider()
    Dim bytes(3) As Byte
    rng.GetBytes(bytes)

    ' The mask keeps the low 30 bits, so newNum is 0 to 1,073,741,823. Adding offset therefore
    ' cannot overflow Int32.
    Dim newNum As Integer = BitConverter.ToInt32(bytes, 0) And &H3FFFFFFF
    Dim authed As Boolean = False
    Dim sc As Object = Session("sessionContext")

    authed = Common.authorized(sc.user, "Advanced Tools")

    If authed Then
      Session("fix_uc_auth") = newNum
      Return newNum + offset
    Else
      Session("fix_uc_auth") = 0
      Return 35 + offset
    End If
  End Function

  ''' <summary>
  ''' The returned path already includes its single quotes, so it can be placed directly into script
  ''' as a string literal.
  ''' </summary>
  Protected Function GetDataLoc() As String
    Dim sc As Object = Session("sessionContext")
    Dim authed As Boolean

    authed = Common.authorized(sc.user, "Advanced Tools")

    If authed Then
      Return "'/Controls/MedicalPerson/FixUC.aspx?'"
    Else
      Return "'/Controls/MedicalPerson/nothing.aspx'"
    End If
  End Function

#End Region

#Region " Event Routines "
  Protected Sub btnCloseUC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCloseUC.Click
  End Sub

#End Region

End Class
