Imports HiTrack_4.BusinessLayer
Imports HiTrack_4.Controls
''' <summary>
''' Add-or-edit popup for a user account and its person record. Session("choice") True means adding;
''' otherwise Session("UserId") names the user being edited and Session("GroupId") its current
''' group. PreRender binds the form on the first request, btnLoadPerson switches to an existing
''' person, and btnSave_Click writes the person, account, facilities and group.
''' </summary>
Public Class NewUserControl
    Inherits System.Web.UI.UserControl

    Protected WithEvents lblError As System.Web.UI.WebControls.Label
    Protected WithEvents txtBoxUsername As System.Web.UI.WebControls.TextBox
    Protected WithEvents lblPassword As System.Web.UI.WebControls.Label
    Protected WithEvents txtNewPwd As System.Web.UI.WebControls.TextBox
    Protected WithEvents lblConfirmPassword As System.Web.UI.WebControls.Label
    Protected WithEvents txtConfirmPwd As System.Web.UI.WebControls.TextBox
    Protected WithEvents lblPasswordStrength As System.Web.UI.WebControls.Label
    Protected WithEvents pnlPasswordStrength As System.Web.UI.WebControls.Panel
    Protected WithEvents cbxActive As System.Web.UI.WebControls.CheckBox
    Protected WithEvents lckGroup As HiTrack_4.Controls.LockableDDL
    Protected WithEvents lstFacilities As System.Web.UI.WebControls.CheckBoxList
    Protected WithEvents btnSave As System.Web.UI.WebControls.Button
    Protected WithEvents btnClose As System.Web.UI.WebControls.Button
    Protected WithEvents btnLoadPerson As System.Web.UI.WebControls.Button
    ''' <summary>
    ''' Hidden input whose onpropertychange script, set in PreRender, posts back as a click on
    ''' btnLoadPerson.
    ''' </summary>
    Protected WithEvents hidLoadPersonTrigger As System.Web.UI.HtmlControls.HtmlInputHidden
    ''' <summary>
    ''' Business object from Common.GetBLObject. It is set in PreRender and again in btnSave_Click,
    ''' because click handlers run before PreRender and would otherwise see Nothing.
    ''' </summary>
    Private m_UserMaintainence As UserMaintainence
  
    Protected WithEvents hidPersonID As System.Web.UI.WebControls.HiddenField
    Protected WithEvents Label3 As System.Web.UI.WebControls.Label

    Private htUserID As Guid
    Protected WithEvents Label4 As System.Web.UI.WebControls.Label
    Protected WithEvents Label5 As System.Web.UI.WebControls.Label
    Protected WithEvents Label6 As System.Web.UI.WebControls.Label
    Protected WithEvents AddUsePerson1 As HiTrack_4.Controls.AddUsePerson
    Protected WithEvents pwdExpireDate As HiTrack_4.Controls.HTDateBox

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()

    End Sub

#Region " Code to call desired scripts based on GUI status "

    ''' <summary>
    ''' Page setup happens here rather than in Load, so it runs after any click handler. Only the
    ''' first request binds data; postbacks just renew the trigger script and the business object.
    ''' </summary>
    Private Sub Page_PreRender(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.PreRender
        ' Populate the hidden button's control array with a call to the JavaScript function to post back
        Me.hidLoadPersonTrigger.Attributes.Add("onpropertychange", Me.Page.ClientScript.GetPostBackEventReference(btnLoadPerson, String.Empty))

        Me.m_UserMaintainence = CType(Common.GetBLObject("UserMaintainence", Session), UserMaintainence)
        Session("m_entry_type") = "Person"

        If Not IsPostBack Then
            'get the userid and facility id from the session variable
            If Session("choice") = True Then
                ' Addition Option
                Me.cbxActive.Checked = True
                ' Password inputs are shown only when adding. In modify mode they stay hidden, and
                ' btnSave_Click neither checks nor changes the password.
                Me.lblPassword.Visible = True
                Me.lblConfirmPassword.Visible = True
                Me.lblPasswordStrength.Visible = True
                Me.txtNewPwd.Visible = True
                Me.txtConfirmPwd.Visible = True
                Me.pnlPasswordStrength.Visible = True

                ' Guid.Empty starts the person part blank for a new person.
                Me.AddUsePerson1.PersonInfo.PersonId = Guid.Empty
                Me.BindDataSets()
                ' The group list is unlocked only in this branch; the modify branch does not set
                ' Locked.
                Me.lckGroup.Locked = False
            Else
                ' Modify Option
                'hide PASSWORD, CONFIRM PASSWORD, and textboxes and the password strength bar

                Me.lblPassword.Visible = False
                Me.lblConfirmPassword.Visible = False
                Me.lblPasswordStrength.Visible = False
                Me.txtNewPwd.Visible = False
                Me.txtConfirmPwd.Visible = False
                Me.pnlPasswordStrength.Visible = False
                Me.BindDataSets()
            End If
            AddUsePerson1.ColorOnlyLastNameRequiredField()
        End If


    End Sub



#End Region


#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

#End Region


    ''' <summary>
    ''' Runs the client-side IsPasswordStrong() on each key release in the new password box;
    ''' btnSave_Click repeats the strength check on the server.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Put user code to initialize the page here

        Me.txtNewPwd.Attributes.Add("onkeyup", "IsPasswordStrong()")

    End Sub

    ''' <summary>
    ''' Each step reads session values: getUserInfo and getUserFacilities use Session("UserId"), and
    ''' getGroupInfo uses Session("GroupId"). With no UserId, nothing is loaded or ticked.
    ''' </summary>
    Private Sub BindDataSets()
        Me.getUserInfo()
        Me.getGroupInfo()
        Me.getUserFacilities()

    End Sub
    Private Sub getGroupInfo()
        ' Fills the group list from procUserGroupList, showing description and using id as the
        ' value.
        Me.lckGroup.SetParameters(Me.m_UserMaintainence.UserGroups.Tables("procUserGroupList"), "description", "id", "-Blank")

        If Not IsNothing(Session("GroupId")) Then
            Me.lckGroup.SelectedValue = Session("GroupId")
        End If


    End Sub
    ''' <summary>
    ''' Loads row 0 of HTUser for Session("UserId") into the form, so that query must return a row.
    ''' Without a UserId, the only change is that the deceased option is disabled.
    ''' </summary>
    Private Sub getUserInfo()
        'get the user authority information
        Dim _ds As DataSet
        Dim _regidate As Date
        Dim _userid As Guid

        'Get the userId from the session
        If Not IsNothing(Session("UserId")) Then
            _ds = Me.m_UserMaintainence.HTUser(CType(Session("UserId"), Guid))

            Me.txtBoxUsername.Text = CType(_ds.Tables("HTUser").Rows(0).Item("username"), String)

            Me.txtNewPwd.Text = CType(_ds.Tables("HTUser").Rows(0).Item("password"), String)

            ' A null expiry clears the date box instead of setting a date.
            If Not _ds.Tables("HTUser").Rows(0).IsNull(_ds.Tables("HTUser").Columns("password_expiration_date")) Then
                _regidate = CType(_ds.Tables("HTUser").Rows(0).Item("password_expiration_date"), Date)
                Me.pwdExpireDate.CalendarDate = _regidate
            Else
                Me.pwdExpireDate.Clear()
            End If

            ' Checked only for the exact text "Y"; "N", null or any other value leaves the box
            ' unchecked.
            Me.cbxActive.Checked = (_ds.Tables("HTUser").Rows(0).Item("active").ToString = "Y")

            _userid = CType(_ds.Tables("HTUser").Rows(0).Item("id"), Guid)
            Me.AddUsePerson1.PersonInfo.PersonId = _userid
        Else
            Me.AddUsePerson1.PersonInfo.DeceasedEnabled = False
        End If

    End Sub

    ''' <summary>
    ''' Binds every facility as a check box, then ticks those linked to Session("UserId"). It is
    ''' also called after btnLoadPerson picks a new person.
    ''' </summary>
    Private Sub getUserFacilities()

        Dim _ds, _ds1 As DataSet
        Dim _strId As String
        Dim _bl As Facility
        Dim _blLogin As BusinessLayer.Login
        Dim _myGuid As Guid
        Dim x, x1 As Integer

        _bl = CType(Common.GetBLObject("Facility", Session, Common.ConnectionString), Facility)

        ' Get list of Facilities first.
        _ds = _bl.FacilityList()

        ' Now load the checkboxlist
        With Me.lstFacilities
            .DataSource = _ds
            .DataMember = "Facility"
            .DataTextField = "party_name"
            .DataValueField = "id"
            .DataBind()
        End With

        ' Check (select) any facilities belonging to the person
        If Not IsNothing(Session("UserId")) Then
            _blLogin = CType(Common.GetBLObject("Login", Session), BusinessLayer.Login)
            _ds1 = _blLogin.GetUserFacilities(CType(Session("UserId"), Guid))
            For x = 0 To (_ds1.Tables("facilities").Rows.Count - 1)
                ' related_party_id is turned into its string form to match the list values, which
                ' were bound from the id column. For a user with two facilities and a list of ten,
                ' the inner loop makes twenty comparisons.
                _myGuid = CType(_ds1.Tables("facilities").Rows(x).Item("related_party_id"), Guid)
                _strId = _myGuid.ToString
                For x1 = 0 To (Me.lstFacilities.Items.Count - 1)
                    If Me.lstFacilities.Items(x1).Value = _strId Then
                        Me.lstFacilities.Items(x1).Selected = True
                    End If
                Next
            Next x
        End If
    End Sub
    ''' <summary>
    ''' Saves the person first, then the account: a new user (Session("choice") True) needs a free
    ''' user name, checked before the person is saved, and a strong password typed twice; an existing
    ''' one gets its name, expiry, activity and facilities updated. Either way the user ends up in the
    ''' chosen group only; after a new user the page stays ready for the next new user.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim sc As SessionContext = CType(Session("sessionContext"), SessionContext)
        If Not Common.ValidateSessionForPopUp(True, sc, Response) Then Exit Sub
        ' Needed because this handler runs before PreRender sets the field on a postback.
        Me.m_UserMaintainence = CType(Common.GetBLObject("UserMaintainence", Session), UserMaintainence)
        lblError.Text = ""

        ' Two slots: a rule name and the last name it checks, filled by getRequiredFields.
        Dim flds(1) As Object
        getRequiredFields(flds)
        Dim missing As String = Common.checkRequiredFields("User_Person", sc.Site.Id, sc.Facility.Id, Guid.Empty, sc.User.Id, flds, Session)
        If missing <> "" Then
            ' Missing names come back separated by pipes; each pipe becomes \n in the popup text.
            Common.showRequiredFieldsMessage(Common.getPrettyRequiredFieldNames(missing).Replace("|", "\n"), Response)
            Exit Sub
        End If
        If Common.Strip(txtBoxUsername.Text, Nothing).Trim() = "" Then
            Common.PopupMessage(Response, "Please enter the user name!")
            Exit Sub
        End If
        ' A group counts as chosen only when its value is non-empty and not Guid.Empty.
        If lckGroup.SelectedValue Is Nothing OrElse lckGroup.SelectedValue.ToString() = "" OrElse New Guid(lckGroup.SelectedValue.ToString()).Equals(Guid.Empty) Then
            Common.PopupMessage(Response, "Please select a user group!")
            Exit Sub
        End If

        Dim adding As Boolean = (Session("choice") = True)
        If adding Then
            ' The strength check also receives the user name, and these password checks apply only
            ' when adding.
            If Not BusinessLayer.Common.IsPasswordStrong(txtNewPwd.Text, txtBoxUsername.Text) Then
                Common.PopupMessage(Response, "Unable to save: Password must be a strong password!")
                Exit Sub
            End If
            If txtNewPwd.Text <> txtConfirmPwd.Text Then
                Common.PopupMessage(Response, "Unable to save: Password and Confirm Password do not match!")
                Exit Sub
            End If
        End If

        ' An empty date box is sent as DATE_NULL.
        Dim expDate As Date = BusinessLayer.Common.DATE_NULL
        If Not pwdExpireDate.IsEmpty Then expDate = pwdExpireDate.CalendarDate
        Dim checkedFacilities As New List(Of Guid)
        Dim uncheckedFacilities As New List(Of Guid)
        ' Every listed facility lands in exactly one of the two lists, so EditUser is told both
        ' which facilities to keep and which to drop.
        For Each item As System.Web.UI.WebControls.ListItem In lstFacilities.Items
            If item.Selected Then checkedFacilities.Add(New Guid(item.Value)) Else uncheckedFacilities.Add(New Guid(item.Value))
        Next
        Dim groupId As New Guid(lckGroup.SelectedValue.ToString())

        Try
            Dim personId As Guid = Guid.Empty
            ' When adding a brand-new person, UserId is Nothing and personId stays Guid.Empty.
            If Not Session("UserId") Is Nothing Then personId = CType(Session("UserId"), Guid)
            ' Runs before the person is saved, so a taken user name stops the save first. Any
            ' result it returns is ignored, so it can stop the save only by throwing.
            If adding Then m_UserMaintainence.CheckForExistingUserName(Common.Strip(txtBoxUsername.Text, Nothing))
            ' A False result ends the save with no message from this page.
            If Not AddUsePerson1.Save(personId) Then Exit Sub

            If adding Then
                m_UserMaintainence.CreateUser(personId, Common.Strip(txtBoxUsername.Text, Nothing), Common.Strip(txtNewPwd.Text, Nothing), expDate, cbxActive.Checked, Guid.Empty, checkedFacilities.ToArray())
            Else
                m_UserMaintainence.ChangeUserActivity(personId, cbxActive.Checked)
                m_UserMaintainence.EditUser(personId, Common.Strip(txtBoxUsername.Text, Nothing), expDate, sc.User.Name, checkedFacilities.ToArray(), uncheckedFacilities.ToArray())
                ' The old group is removed only when one is known and differs from the chosen one.
                If Not Session("GroupId") Is Nothing AndAlso Not CType(Session("GroupId"), Guid).Equals(groupId) Then
                    m_UserMaintainence.RemoveHTUserFromUserGroup(personId, CType(Session("GroupId"), Guid))
                End If
            End If
            ' Membership is added only when missing, so saving twice with the same group adds it
            ' once.
            If Not m_UserMaintainence.HTUserInUserGroup(personId, groupId) Then m_UserMaintainence.AddHTUserToUserGroup(personId, groupId)

            ' After adding, clearing UserId and resetting the person control makes the next save
            ' create another user. After editing, GroupId tracks the new group so the next save
            ' compares against it.
            If adding Then
                Session("UserId") = Nothing
                AddUsePerson1.Setup()
            Else
                Session("GroupId") = groupId
            End If
            ' Saving the logged-in user's own account shows a different message.
            If personId.Equals(sc.User.Id) Then
                Common.PopupMessage(Response, "You've saved changes to the currently logged-in account.  You must log out and back in for these changes to take effect.")
            Else
                Common.PopupMessage(Response, "The user has been saved.")
            End If
        Catch ex As BusinessLayer.Exceptions.DBConcurrencyException
            ' Concurrency failures show only a popup; other errors also go into lblError,
            ' HTML-encoded.
            Common.PopupMessage(Response, "The changes are cancelled because another user had modified this data.\n\n" & ex.Message)
        Catch ex As Exception
            lblError.Text = Server.HtmlEncode(ex.Message)
            Common.PopupMessage(Response, ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        ' False keeps the current response running instead of ending it at once.
        Response.Redirect("Setup.aspx", False)

    End Sub
    ''' <summary>
    ''' flds must already have at least two slots: slot 0 names the rule, and slot 1 holds the last
    ''' name from the person control.
    ''' </summary>
    Private Sub getRequiredFields(ByRef flds() As Object)

        ' Start loading the flds array with our data
        flds(0) = "User_Lastname_Required"
        flds(1) = Common.Strip(Me.AddUsePerson1.PersonInfo.LastName, Nothing)

    End Sub

    ''' <summary>
    '''There was a change in the asiUserControl because the person data has to be saved first to be able to use
    '''it in the new HealthCare locator button. But this pages pattern wasn't changed
    ''' </summary>
    Private Sub AddUsePerson1_Person(ByVal userid As System.Guid) Handles AddUsePerson1.Person
        ' Stores the id in session only; the htUserID field is not set.
        Session("htUserID") = userid
    End Sub

    Private Sub btnLoadPerson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadPerson.Click
        ' Takes the person id from hidPersonID; New Guid throws if the value is not a Guid.
        Dim _newID As New Guid(Me.hidPersonID.Value)
        ' Setting UserId makes btnSave_Click treat this person as the user being saved. Only the
        ' person part and the facilities are reloaded; the user name and group keep their current
        ' values.
        Session("UserId") = _newID
        Me.AddUsePerson1.person_info.PersonId = _newID
        Me.AddUsePerson1.person_info.RefreshControl()
        Me.getUserFacilities()

    End Sub
    ''' <summary>
    ''' Style text for the markup: the element is visible only when adding.
    ''' </summary>
    Protected Function GetVisibiltyForButton() As String
        If Session("choice") = True Then
            Return "visibility: visible;"
        Else
            Return "visibility: hidden;"
        End If
    End Function

    ''' <summary>
    ''' Marking a person deceased unchecks Active; unmarking leaves Active as it is.
    ''' </summary>
    Private Sub AddUsePerson1_PersonDeceasedCheckedChanged(ByVal Checked As Boolean) Handles AddUsePerson1.PersonDeceasedCheckedChanged
        If Checked = True Then
            Me.cbxActive.Checked = False

        End If
    End Sub

End Class
