Imports HiTrack_4.StaticData

Namespace Email

    ''' <summary>
    ''' Hands a message to the user's own mail program, which shows it for him to finish and send.
    ''' The message goes as a mailto: address (recipients, subject, body); a mailto: address
    ''' carries no files, so the attachments are named at the end of the body for the user to attach.
    ''' </summary>
    Public Class MAPI
        Private mRecipients As New List(Of String)
        Private mAttachments As New List(Of String)

        Public Sub AddRecipientTo(ByVal strAddress As String)
            If strAddress IsNot Nothing AndAlso strAddress.Trim <> "" Then mRecipients.Add(strAddress.Trim)
        End Sub

        Public Sub AddAttachment(ByVal strFullPath As String)
            If strFullPath IsNot Nothing AndAlso strFullPath.Trim <> "" Then mAttachments.Add(strFullPath.Trim)
        End Sub

        Public Sub SendMailPopup(ByVal strSubject As String, ByVal strBody As String)
            Dim body As String = strBody
            If mAttachments.Count > 0 Then
                body &= Environment.NewLine & Environment.NewLine & "Attach: " & String.Join("; ", mAttachments.ToArray)
            End If
            Dim strMailTo As String = "mailto:" & String.Join(",", mRecipients.ToArray) & _
                "?subject=" & Uri.EscapeDataString(strSubject) & "&body=" & Uri.EscapeDataString(body)
            Process.Start(strMailTo)
        End Sub
    End Class

    Namespace SMTP

        ''' <summary>
        ''' The SMTP server a message is sent through, as set in Settings, Automatic Email.
        ''' </summary>
        Public Class ServerParameters
            Public Enum Authentication
                None = 0
                Windows = 1
                Specify = 2
            End Enum

            Public strSMTPServerAddress As String = ""
            Public iPort As Short = 25
            Public bUseSSLConnection As Boolean = False
            Public AuthenticationType As Authentication = Authentication.None
            Public strAuthenticationUsername As String = ""
            Public strAuthenticationPassword As String = ""
            Public strAuthenticationDomain As String = ""

            ''' <summary>
            ''' Reads the Auto_Email_SMTP task settings for the facility and user. False when SMTP
            ''' mail is not switched on or no server is set.
            ''' </summary>
            Public Function LoadServerParametersFromSettings(ByRef s As Settings, ByVal gidFacility As Guid, ByVal gidUser As Guid) As Boolean
                Dim ds As DataSet = s.RequestTaskSettings("Auto_Email_SMTP", gidFacility, gidFacility, Guid.Empty, gidUser)
                If ds Is Nothing Then Return False
                Dim dt As DataTable = ds.Tables("NiceParameters")
                If Value(dt, EmailSettings.SMTP.Auto_Email_SMTP_Enabled) <> "Y" Then Return False
                strSMTPServerAddress = Value(dt, EmailSettings.SMTP.SMTP_Server).Trim
                If strSMTPServerAddress = "" Then Return False
                Dim port As String = Value(dt, EmailSettings.SMTP.Port_Number).Trim
                If IsNumeric(port) Then iPort = CShort(port)
                bUseSSLConnection = (Value(dt, EmailSettings.SMTP.Use_SSL_Connection) = "Y")
                Select Case Value(dt, EmailSettings.SMTP.Authentication).Trim
                    Case "1" : AuthenticationType = Authentication.Windows
                    Case "2"
                        AuthenticationType = Authentication.Specify
                        strAuthenticationUsername = Value(dt, EmailSettings.SMTP.SMTP_Server_Username)
                        strAuthenticationPassword = Value(dt, EmailSettings.SMTP.SMTP_Server_Password)
                        strAuthenticationDomain = Value(dt, EmailSettings.SMTP.SMTP_Server_Domain)
                    Case Else : AuthenticationType = Authentication.None
                End Select
                Return True
            End Function

            Private Shared Function Value(ByVal dt As DataTable, ByVal code As String) As String
                Dim rows() As DataRow = dt.Select("code_id='" & code & "'")
                If rows.Length = 0 OrElse rows(0).IsNull("NiceValue") Then Return ""
                Return rows(0)("NiceValue").ToString
            End Function
        End Class

        ''' <summary>
        ''' One message: sender, recipients (comma separated), subject, body and the full paths of
        ''' the files to attach.
        ''' </summary>
        Public Class MessageParameters
            Public strFrom As String = ""
            Public strTo As String = ""
            Public strSubject As String = ""
            Public strBody As String = ""
            Public strAttachmentFullPaths() As String
        End Class

    End Namespace

End Namespace
