''' <summary>
''' Lets the user named by a ChangePasswordVariables object in Session("ChangePasswordVariables")
''' set a new password, so the caller must store that object before the page opens. Page_Load reads
''' it on every request, shows the username and hides Cancel when CancelAllowed is False. Change
''' runs SaveChangedPassword, which checks the two fields with ValidateChangePassword and then calls
''' HTBLUsers.ChangeUserPassword. On success it sets Session("PasswordChanged") to True and closes
''' the window; the first load resets that flag to False, so the opener can read the result
''' afterwards. ChangePasswordVariables is a read-only holder whose values are set only by its
''' constructor.
''' </summary>
Public Class PopupChangePassword
    Inherits System.Web.UI.Page

    Private MyVariables As ChangePasswordVariables

    Protected Sub Page_Load(ByVal sender As System.Object, _
                                     ByVal e As System.EventArgs) _
                                     Handles Me.Load

        If Not IsPostBack Then

            ' This check runs only on the first request; on postbacks a missing session value
            ' closes the window below.
            If Not (Not Session("ChangePasswordVariables") Is Nothing AndAlso _
                TypeOf Session("ChangePasswordVariables") Is ChangePasswordVariables) Then
                PopupMessage(Response, "Change Password Session variable was not initalized correctly!\n\n" + _
                    "This is either a programming error, or a timeout condition.")
                CloseWindow(Response)
                Exit Sub
            End If

            ' Cleared on the first load so a True left by an earlier dialog is not read as this
            ' dialog's result; only SaveChangedPassword sets it True.
            Session("PasswordChanged") = False

        End If


        ' On postbacks the type check above is skipped, so a timed-out session reaches the Nothing
        ' test below and the window closes without a message.
        MyVariables = CType(Session("ChangePasswordVariables"), ChangePasswordVariables)
        If MyVariables Is Nothing Then
            CloseWindow(Response)
            Exit Sub
        End If

        ' Set the label that identifies the username for who this is happening
        lblUsernameValue.Text = MyVariables.Username

        ' If we're forcing the change of password, we don't show the Cancel button
        btnCancel.Visible = MyVariables.CancelAllowed

        ' The browser calls this script function each time a key is released in the new-password
        ' box.
        txtNewPwd.Attributes.Add("onkeyup", "IsPasswordStrong()")
        ' The lowercased username goes into a hidden field, where client-side script can read it.
        Dim usernamesetuplower As String = MyVariables.Username.ToLower
        hidWindowsUsername.Value = usernamesetuplower
    End Sub

    Protected Sub btnChange_Click(ByVal sender As Object, _
                         ByVal e As System.EventArgs) _
                         Handles btnChange.Click

        SaveChangedPassword()

    End Sub

    Protected Sub btnCancel_Click(ByVal sender As Object, _
                         ByVal e As System.EventArgs) _
                         Handles btnCancel.Click

        CloseWindow(Response)

    End Sub

    ''' <summary>
    ''' Returns False after any failed step, with a message shown except for the silent
    ''' blank-password rejection, and True once the change is saved. btnChange_Click ignores the
    ''' result.
    ''' </summary>
    Private Function SaveChangedPassword() As Boolean
        If MyVariables Is Nothing Then
            Return False
        End If
        ' Guid.Empty means the caller passed no real user id to the constructor.
        If MyVariables.UserID = Guid.Empty OrElse MyVariables.HTBLUsers Is Nothing Then
            PopupMessage(Response, "An error occurred when saving the password." & ControlChars.Lf & ControlChars.Lf & _
                                     "ChangePassword control was not initalized properly." & ControlChars.Lf & ControlChars.Lf & _
                                     "This is a programming bug!")
            Return False
        End If

        Dim PasswordChangeSuccessful As Boolean

        Try
            PasswordChangeSuccessful = False
            ' When validation fails, the business layer is never called.
            If Me.ValidateChangePassword Then
                ' Perform the password change
                MyVariables.HTBLUsers.ChangeUserPassword(MyVariables.UserID, txtNewPwd.Text)
                PasswordChangeSuccessful = True
            Else
                Return False
            End If
        Catch ex As BusinessLayer.Exceptions.UserDoesNotExist
            PopupMessage(Response, ex.Message)
            Return False
        Catch ex As BusinessLayer.Exceptions.PasswordDoesNotMatch
            PopupMessage(Response, ex.Message)
            Return False
        Catch ex As Exception
            PopupMessage(Response, ex.Message)
            Return False
        End Try
        ' The message, the flag and the close are written into the same response in this order.
        If PasswordChangeSuccessful Then
            PopupMessage(Response, "The password was changed successfully.")
            Session("PasswordChanged") = True
            CloseWindow(Response)
        End If
        Return True
    End Function

    Private Function ValidateChangePassword() As Boolean
        ' The exact text is compared and saved, e.g. "abc " and "abc" do not match.
        If txtNewPwd.Text <> txtConfirmPwd.Text Then
            PopupMessage(Response, "New and confirm passwords are different." + _
                        ControlChars.Lf + _
                         ControlChars.Lf + _
                           "Please make necessary changes.")
            Return False
        ElseIf txtNewPwd.Text.Trim.Length = 0 Then
            ' Both fields blank, or only spaces, passes the comparison above and is rejected here
            ' without a message.
            Return False
        Else
            Return True
        End If
    End Function

End Class

Public Class ChangePasswordVariables


    ''' <summary>
    ''' HTBLUsers is passed ByRef but only copied into the field, and no member changes these fields
    ''' after construction.
    ''' </summary>
    Public Sub New(ByRef HTBLUsers As BusinessLayer.UserMaintainence, _
                   ByVal Username As String, _
                    ByVal UserID As Guid, ByVal CancelAllowed As Boolean)

        m_HTBLUsers = HTBLUsers
        m_Username = Username
        m_UserID = UserID
        m_CancelAllowed = CancelAllowed

    End Sub

    Private m_HTBLUsers As BusinessLayer.UserMaintainence
    Public ReadOnly Property HTBLUsers() As BusinessLayer.UserMaintainence
        Get
            Return m_HTBLUsers
        End Get
    End Property

    Private m_Username As String
    Public ReadOnly Property Username() As String
        Get
            Return m_Username
        End Get
    End Property

    Private m_UserID As Guid
    Public ReadOnly Property UserID() As Guid
        Get
            Return m_UserID
        End Get
    End Property


    Private m_CancelAllowed As Boolean
    Public ReadOnly Property CancelAllowed() As Boolean
        Get
            Return m_CancelAllowed
        End Get
    End Property
End Class
