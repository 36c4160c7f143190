Imports System.Web.UI.WebControls
Imports HiTrack_4.BusinessLayer
Imports HiTrack_4.BusinessLayer.Context

Namespace Controls
''' <summary>
''' The sign-in form of Login.aspx. A user with one facility goes straight to the baby list; one
''' with several picks the facility first. The session context is made here.
''' </summary>
Public Class Login
    Inherits System.Web.UI.UserControl

    Private Sub btnLogin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        Dim user_id As Guid = Guid.Empty
        Dim opened As Boolean = False
        ' These defaults are overwritten through the ByRef arguments of the Login call: the user
        ' id, whether a connection opened, the login state and a message.
        Dim state As BusinessLayer.Login.LoginStates = BusinessLayer.Login.LoginStates.Bad_Username_Or_Password
        Dim message As String = String.Empty
        Dim user_name As String = txtUserName.Text.Trim
        lblMessage.Text = String.Empty

        ' A result of Nothing means the sign-in failed. On success, table 1 holds the user's
        ' facilities and table 3 the access rights.
        Dim ds As DataSet = New BusinessLayer.Login(Common.ConnectionString).Login(user_name, txtPassword.Text, user_id, opened, state, message)
        If ds Is Nothing Then
            lblMessage.Text = FailureText(opened, state, message)
            Exit Sub
        End If

        Dim sc As New SessionContext
        sc.User.Name = user_name
        sc.User.Id = user_id
        Dim facilities As New DataSet
        ' The table is copied because a DataTable already owned by one DataSet cannot be added to
        ' another.
        facilities.Tables.Add(ds.Tables(1).Copy)
        sc.User.SetFacilities(facilities)
        sc.User.setAccessRights(ds.Tables(3))
        ' Redirect with False does not end the response, so the Exit Sub after it is what stops
        ' the rest of this handler.
        Session("sessionContext") = sc
        If sc.UsageExpired() Then
            Response.Redirect("Login.aspx?msg=ue&from=Login", False)
            Exit Sub
        End If
        sc.FacilityList = New Facility(Common.ConnectionString, user_name, sc.DatabaseTimeout).FacilityList("Y").Tables("Facility")
        If message <> String.Empty Then Common.PopupMessage(Response, message)
        ' An expired or reset password still signs the user in; the change-password pop-up is
        ' opened on top of the next page.
        If state = BusinessLayer.Login.LoginStates.Password_Expired Then
            Common.PopupMessage(Response, "Your password has expired or has been reset. Please set a new password.")
            Common.PopupWindow(Response, "changepassword.aspx", "width=400,height=300", String.Empty, False)
        End If

        Dim rows As DataRowCollection = ds.Tables(1).Rows
        ' With no facilities, the new session context is logged out again and the form stays on
        ' screen.
        If rows.Count = 0 Then
            lblMessage.Text = "This user is not associated with any facilities. Contact your HI*TRACK administrator."
            sc.LogOut()
            Exit Sub
        End If
        ddlFacility.Items.Clear()
        For Each r As DataRow In rows
            ddlFacility.Items.Add(New ListItem(r("related_party_name").ToString, r("related_party_id").ToString))
        Next
        ' With exactly one facility the picker is skipped. With more, the picker panel replaces
        ' the sign-in panel, and Continue enters the chosen one.
        If rows.Count = 1 Then
            EnterFacility()
        Else
            pnlLogin.Visible = False
            pnlFacility.Visible = True
            ' The name comes from user input, so it is encoded before it goes into the label.
            lblWelcome.Text = "Welcome " & Server.HtmlEncode(user_name)
        End If
    End Sub

    ''' <summary>Why a sign-in failed, for the user.</summary>
    Public Shared Function FailureText(ByVal connection_opened As Boolean, ByVal state As BusinessLayer.Login.LoginStates, ByVal message As String) As String
        ' A connection that never opened leaves the state at its default, so that combination is
        ' reported as a database failure. For example, opened False with Bad_Username_Or_Password
        ' gives the database text, while opened True with the same state gives the generic text.
        If Not connection_opened AndAlso state = BusinessLayer.Login.LoginStates.Bad_Username_Or_Password Then
            Return "HI*TRACK was unable to connect to the database. " & message
        End If
        Select Case state
            Case BusinessLayer.Login.LoginStates.Account_Disabled
                ' A disabled account shows the server's own message when one was returned.
                If message <> String.Empty Then Return message
                Return "Your account is disabled. Contact your coordinator to reactivate your account."
            Case BusinessLayer.Login.LoginStates.Account_Expired
                Return "Your account has expired. Contact your coordinator to renew your account."
            Case Else
                Return "The Username and Password are not associated with an active user."
        End Select
    End Function

    Private Sub btnContinue_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        Dim sc As SessionContext = CType(Session("sessionContext"), SessionContext)
        ' The session can lapse between sign-in and Continue; msg=to sends the user back to the
        ' login page.
        If sc Is Nothing OrElse Not sc.IsLoggedIn Then
            Response.Redirect("Login.aspx?msg=to&from=Login", False)
            Exit Sub
        End If
        EnterFacility()
    End Sub

    ''' <summary>Makes the chosen facility current and opens the baby list (tools for a conversion facility).</summary>
    Private Sub EnterFacility()
        ' The picker holds the facility id as its value and the facility name as its text.
        Dim facility As New FacilityContext(New Guid(ddlFacility.SelectedValue), ddlFacility.SelectedItem.Text)
        Common.ChangeFacility(Session, facility)
        ' Any facility whose name contains this text goes to tools.aspx instead of the main page.
        If facility.Name.Contains("Z HT35") Then
            Response.Redirect("tools.aspx", False)
        Else
            Response.Redirect("MainPage.aspx", False)
        End If
    End Sub
End Class
End Namespace
