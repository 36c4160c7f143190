Imports System.Drawing
Imports System.Web.SessionState
Imports System.Web.UI.Page
Imports HiTrack_4.BusinessLayer
Imports HiTrack_4.DataAccess.SQLServer

Public Class Login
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
        Dim fromPage As String = ""
        lblErrorMsg.Text = ""
        Dim closeSession As Boolean
        Dim reason As String = Request.QueryString("msg")
        fromPage = Request.QueryString("from")
        Dim errorMessageCat As String = ""
        Dim missingKeys As String
        Dim closeReason As String
        Dim lblCtl As System.Web.UI.WebControls.Label

        If Not IsPostBack Then
            'Verify all the configuration appsettings keys are present, let the user know if there are any missing.
            missingKeys = String.Empty
            If Not VerifyAllConfigurationKeysArePresent(missingKeys) Then
                PopupMessage(Response, "The following keys need to be set in the Web.config file on the web server:\n\n" & missingKeys & "\n\nIf these keys are not set, HI*TRACK may generate errors.\n\nContact your server administrator!")
            End If

            ConnectionString = System.Web.Configuration.WebConfigurationManager.AppSettings("ConnectionString")
            MergeConnectionString = System.Web.Configuration.WebConfigurationManager.AppSettings("MergeConnectionString")
            lblInfo.Text = "Version: 4.5.2     Build Date: " & CStr(New System.IO.FileInfo(Me.Page.Request.ServerVariables("APPL_PHYSICAL_PATH") & "bin\\HiTrack_4_Web_PL.dll").LastWriteTime) & _
                           "     (C) 2004 - 2010 HI*TRACK, Northwind Institute"
        End If

        closeSession = False

        'Page redirection:
        'As long as the page is capable of functioning without the session it should
        'start with various reasons to close the session.  If it is unable to run without the 
        'session it should follow the pattern of registration.aspx in order to meet various reasons
        'it isn't able to run without a session itself.

        'check for the reason for the close session
        If reason <> "" OrElse Not Session("loginpagemessage") Is Nothing Then
            If reason = "" Then
                'get the loginpagemessage from the session, 
                'otherwise set the session to the querystring
                reason = Session("loginpagemessage")
            Else
                Session("loginpagemessage") = reason
            End If

            lblErrorMsg.Font.Bold = True
            lblErrorMsg.Visible = True
            closeReason = reason.Substring(0, 2)
            Select Case closeReason
                Case "to" 'time out
                    Try
                        If Not Session Is Nothing Then
                            errorMessageCat = " due to " & Session.Timeout.ToString & " or more minutes of inactivity"
                        End If
                    Catch exp As Exception
                    End Try
                    lblErrorMsg.ForeColor = Color.RoyalBlue
                    lblErrorMsg.Text = "Your session is no longer active" & errorMessageCat & ". Please sign in again to use the system."
                    closeSession = True
                Case "ue" 'registration expired
                    lblErrorMsg.Text = "Your registration code has expired."
                    closeSession = True
                Case "lo"
                    If fromPage <> "Context" Then
                        lblErrorMsg.ForeColor = Color.Red
                        lblErrorMsg.Text = "You must sign in before using the system."
                    Else
                        lblErrorMsg.Text = ""
                    End If
                    closeSession = True
                Case "ex" 'exception error
                    lblErrorMsg.ForeColor = Color.Red
                    lblErrorMsg.Text = "An error cccurred while processing. " & SafeDecodeHTML(reason)
                    closeSession = True

            End Select

            If lblErrorMsg.Text <> "" Then
                lblCtl = lblErrorMsg
                Dim popupText As String = lblErrorMsg.Text & System.Environment.NewLine + "(From: " & EncodeForScript(fromPage) & ")"
                lblCtl.Text &= System.Environment.NewLine + "(From: " & Server.HtmlEncode(fromPage) & ")"
                PopupMessage(Response, popupText)
            End If
        End If

        If closeSession Then
            'We have to close down the session so the system is fresh to login
            If Not Session Is Nothing Then
                If Session("sessionContext") IsNot Nothing Then
                    CType(Session("sessionContext"), SessionContext).LogOut()
                End If

                'clean up hashtable of references
                'grab the BLGarbageCollector object from the session
                BLGarbageCollector(Session, "")

                Session.Abandon()
            End If
        End If

    End Sub

    Private Shared Function EncodeForScript(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Dim sb As New System.Text.StringBuilder(value.Length)
        For Each c As Char In value
            If Char.IsLetterOrDigit(c) OrElse c = " "c OrElse c = "_"c OrElse c = "-"c OrElse c = "."c Then
                sb.Append(c)
            Else
                sb.Append("\u").Append(AscW(c).ToString("x4"))
            End If
        Next
        Return sb.ToString()
    End Function


End Class
