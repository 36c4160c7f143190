Imports System.Web.UI

Public Class Credits
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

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
        lblHeader.Text = "HI*TRACK Web Companion"
        lblVersion.Text = "Version 4.5.2"
        lblCopyright.Text = "(C) Copyright 2004 - 2010 HI*TRACK, Example Institute"
        lblBuildDate.Text = "Build Date: " & CStr(New System.IO.FileInfo(Page.Request.ServerVariables("APPL_PHYSICAL_PATH") & "bin\\" & "HiTrack_4_Web_PL.dll").LastWriteTime)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        CloseWindow(System.Web.HttpContext.Current.Response)
    End Sub
    Public Function GetDebugInfo() As String
        If (Not (Session Is Nothing)) Then
            Dim oSessionContext As SessionContext = Session("sessionContext")
            If (oSessionContext Is Nothing) OrElse (Not (oSessionContext.IsLoggedIn())) OrElse (Not (Common.authorized(oSessionContext.User, "Baby"))) Then
                Return ""
            End If

            Dim sGetDebugInfo As String = ""        ' string to be return from this function
            Dim aSessionKey As String = ""      ' Name string for each Session Variable
            For Each aSessionKey In Session.Keys
                If (aSessionKey = "sessionContext") Then
                    aSessionKey = "SC"
                End If

                sGetDebugInfo += aSessionKey & " "
            Next

            Return "Debug: " + Session.Keys.Count.ToString + " " + sGetDebugInfo
        Else
            Return "No Session!"
        End If
    End Function

End Class
