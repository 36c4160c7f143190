' Web user control for maintaining facility groups. A drop-down picks a group, a group builder
' moves facilities between in-group and not-in-group lists, a checkbox grid links users to the
' group, and a person control holds the group's primary contact. Page_Load rebuilds the
' business-layer objects from the session on every request, and the first request starts in add
' mode. State between requests lives in the session: the cached group list (AllFacilitiesGroups),
' the cached user list (dsAllHTUsers), the selected group id (SelectedFacilityGroup) and the mode
' (FacilityGroupAction, "Add" or "Edit"), which the save handler reads to choose between creating
' and updating. Several lookups use the drop-down's SelectedIndex as a row index into the cached
' Facility_Group table, so the drop-down must stay bound to that table in its row order.
#Region "Namespaces"
Imports System.Web
Imports System.Web.UI
Imports System.Data.SqlClient
Imports HiTrack_4.BusinessLayer
Imports System.Web.UI.WebControls
#End Region

Partial Public Class FacilityGroup
    Inherits System.Web.UI.UserControl

    Protected WithEvents txtBoxGroupName As System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents btnSaveDescChange As System.Web.UI.WebControls.Button
    Protected WithEvents btnCancelEditName As System.Web.UI.WebControls.Button
    Protected WithEvents DropDownList1 As System.Web.UI.WebControls.DropDownList
    Protected WithEvents btnEditGroups As System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents btnDelete As System.Web.UI.WebControls.Button
    Protected WithEvents lblExpDate As System.Web.UI.WebControls.Label
    Protected WithEvents chkObsoleted As System.Web.UI.WebControls.CheckBox
    Protected WithEvents cbAssignFacilityRights As System.Web.UI.WebControls.CheckBox
    Protected WithEvents dgUserGrid As System.Web.UI.WebControls.DataGrid
    Protected WithEvents btnSave As System.Web.UI.WebControls.Button
    Protected WithEvents btnCancel As System.Web.UI.HtmlControls.HtmlInputButton
    ''' <summary>
    ''' Person control for the group's primary contact; SaveContact saves it and LoadPersonData
    ''' fills it from the selected group.
    ''' </summary>
    Protected WithEvents add_facility_contact As Global.HiTrack_4.Controls.AddUsePerson
    Protected WithEvents btnRemoveContact As System.Web.UI.WebControls.Button
    Protected WithEvents btnOk As System.Web.UI.WebControls.Button
    Protected WithEvents btnCancelContact As System.Web.UI.WebControls.Button
    Protected WithEvents Table1 As System.Web.UI.WebControls.Table
    Protected WithEvents lblGroupName As System.Web.UI.WebControls.Label
    Protected WithEvents Label3 As System.Web.UI.WebControls.Label
    Protected WithEvents Label4 As System.Web.UI.WebControls.Label
    ''' <summary>
    ''' Two-list builder whose "in" table, read through RetrieveData, is the source of truth for
    ''' facility membership when saving and when assigning facility rights.
    ''' </summary>
    Protected WithEvents gbFacilityGroup As Global.HiTrack_4.Controls.GroupBuilder

    Protected strErrorMessage As String
	Protected bErrorOccurred As Boolean

    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    'Do not delete or move it.
    Private designerPlaceholderDeclaration As System.Object

#Region "Class Level Declarations"

    ''' <summary>
    ''' The three business-layer objects are recreated in every Page_Load through
    ''' Common.GetBLObject, so they are ready before any event handler runs.
    ''' </summary>
    Private m_FacilityGroup As Facility
    Private m_User As UserMaintainence
    Private m_Contact As Contacts

    Private m_ContactId As Guid
    Private m_isNew As Boolean
    Private ds As DataSet
    Public blnGroupSettingsChanged As Boolean
    Public blnGroupDescChangeErr As Boolean
    Public blnSaveErr As Boolean
    Private gdGroupId As Guid
    ''' <summary>
    ''' The user grid layout these handlers rely on: cell 0 holds the chkBoxUsers checkbox and cell
    ''' 1 holds the user id as text that parses as a Guid.
    ''' </summary>
    Private Const cbCol As Int16 = 0
    Private Const idCol As Int16 = 1
    Private sc As SessionContext

#End Region

#Region " Web Form Designer Generated Code "

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

	End Sub


	Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
		'CODEGEN: This method call is required by the Web Form Designer
		'Do not modify it using the code editor.
		InitializeComponent()
	End Sub

#End Region

#Region "Page Load"

    ''' <summary>
    ''' Checks the session login, binds the business-layer objects and, on the first request only,
    ''' loads the group list and enters add mode.
    ''' </summary>
    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'SessionContext 
        sc = CType(Session("sessionContext"), SessionContext)

        Session("PersonType") = "htu"
        Session("m_entry_type") = "Person"

        ' The contact control is configured on every request, before the login check, because
        ' control settings made here are not restored across post-backs.
        add_facility_contact.person_info.DisableDeceasedPostBack()
        add_facility_contact.person_info.multiRace.Enabled = False

        If sc Is Nothing Then
            'There is no sessoin context so send the user back
            'to the login page with a message
            Response.Redirect("Login.aspx?msg=to&from=FacilityGroup", True)
        Else
            If sc.IsLoggedIn() = False Then
                Response.Redirect("Login.aspx?msg=lo&from=FacilityGroup", True)
            End If
        End If

        '***************************************************************************
        ' NOTE: To reduce code we are using Common.GetBLObject to create a BL Object
        '***************************************************************************

        'bind Business Layer object
        m_FacilityGroup = CType(Common.GetBLObject("Facility", Session), Facility)


        'bind Business Layer object
        m_User = CType(Common.GetBLObject("UserMaintainence", Session), UserMaintainence)

        'bind contact Business Layer object
        m_Contact = CType(Common.GetBLObject("Contacts", Session, 2, "F", "A"), Contacts)

        ' On post-backs the group list and user list come from the session caches filled here, so
        ' this first-load branch must run before any handler that reads them.
        If Not IsPostBack Then

            'Bind only once non time changing datasets
            'i.e, One time list of Groups, Lists of Users
            BindDSForFacilityGroupDD(True)
            AddMode()

            'Set the primary name
            'Add primary name objects should be drawn off a persons name first
            add_facility_contact.Setup()

        End If

        ' Returning false from these client scripts cancels the post-back, so the server handlers
        ' run only after the script agrees.
        btnDelete.Attributes.Add("onClick", "return ConfirmDeletion();")
        btnCancelEditName.Attributes.Add("onClick", "return onButtonClickTakeThisAction('ChangeDesc');")
        btnSaveDescChange.Attributes.Add("onClick", "return onButtonClickTakeThisAction('ChangeDesc');")
        ' Load runs before control event handlers, so these flags are reset first and any flag a
        ' handler sets in the same request survives into rendering.
        blnGroupSettingsChanged = False
        blnGroupDescChangeErr = False
        blnSaveErr = False

    End Sub

#End Region


#Region "Bind Data"

    ''' <summary>
    ''' True refreshes the group list from the business layer and re-caches it under
    ''' AllFacilitiesGroups; False reuses the cache, which a True call must have filled earlier in
    ''' the session. The selected position is kept across the rebind.
    ''' </summary>
    Public Sub BindDSForFacilityGroupDD(ByVal FromBusinessLayer As Boolean)

        Dim dsAllFacilitiesGroups As DataSet
        If FromBusinessLayer = True Then
            dsAllFacilitiesGroups = m_FacilityGroup.FacilityGroup
            Session.Add("AllFacilitiesGroups", dsAllFacilitiesGroups)
        Else
            dsAllFacilitiesGroups = CType(Session("AllFacilitiesGroups"), DataSet)
        End If

        ' The index is read before DataBind because rebinding replaces the items and loses the
        ' current selection.
        Dim SelectedIndex As Integer
        SelectedIndex = GetSelectedIndex()

        With DropDownList1
            .DataSource = dsAllFacilitiesGroups.Tables("Facility_Group").DefaultView
            .DataTextField = "description"
            .DataValueField = "id"
            .DataBind()
        End With

        ' A position past the end falls back to the first group. For example, with index 4
        ' selected in a five-item list, deleting a group leaves four items, so 4 >= 4 and index 0
        ' is selected.
        If SelectedIndex >= DropDownList1.Items.Count Then
            SelectedIndex = 0
        End If
        DropDownList1.SelectedIndex = SelectedIndex

        ' The obsolete checkbox follows the date_obsoleted value of the row at the newly selected
        ' index.
        chkObsoleted.Checked = Not ThatObsoletedDateIsEmpty(dsAllFacilitiesGroups)

    End Sub


    ''' <summary>
    ''' Fills the builder with the facilities in and not in the group stored in
    ''' SelectedFacilityGroup; callers set that session value first, and AddMode uses Guid.Empty.
    ''' </summary>
    Public Sub BindDSForFacilityGroups()

        Dim dsAllFacilitiesInGroup As DataSet = m_FacilityGroup.FacilitiesInGroup(CType(Session("SelectedFacilityGroup"), Guid))
        Dim dsAllFacilitiesNotInGroup As DataSet = m_FacilityGroup.FacilitiesNotInGroup(CType(Session("SelectedFacilityGroup"), Guid))


        gbFacilityGroup.BindData(dsAllFacilitiesInGroup.Tables(0), _
               dsAllFacilitiesNotInGroup.Tables(0), _
                "party_name", _
                "id", "Facilities In Group", "Facilities Not In Group", _
                "Facilities", True, True)


    End Sub


    ''' <summary>
    ''' Binds every user to the grid, then ticks the users linked to the selected group. True
    ''' refreshes both the user list and the link list from the business layer and caches them;
    ''' False reuses the cached copies.
    ''' </summary>
    Public Sub BindDSForUserList(ByVal FromBusinessLayer As Boolean)

        Dim dsAllStaffUsers As DataSet

        If FromBusinessLayer = True Then
            dsAllStaffUsers = m_User.HTUsers
            Session.Add("dsAllHTUsers", dsAllStaffUsers)
        Else
            dsAllStaffUsers = CType(Session("dsAllHTUsers"), DataSet)
        End If


        dgUserGrid.DataSource = dsAllStaffUsers

        dgUserGrid.DataBind()

        Dim dsUsersInHTUserGrp As DataSet

        If FromBusinessLayer = True Then
            dsUsersInHTUserGrp = m_FacilityGroup.UsersAssociatedToFacilityGroup(CType(Session("SelectedFacilityGroup"), Guid))
            Session.Add("UsersAssociatedToFacilityGroup", dsUsersInHTUserGrp)
        Else
            dsUsersInHTUserGrp = CType(Session("UsersAssociatedToFacilityGroup"), DataSet)
        End If

        Dim chkBoxUsers As CheckBox

        ' For each linked user, i counts HTUser rows until the matching id, and that count is used
        ' as the grid item index. For example, a match on the third row gives i = 2 and ticks grid
        ' item 2, which holds only while the grid rows follow the HTUser table's row order.
        For Each drUsersInHTGrp As DataRow In dsUsersInHTUserGrp.Tables("HT_User_uses_Facility_Group").Rows
            Dim i As Integer = 0

            For Each drAllUsers As DataRow In Session("dsAllHTUsers").Tables("HTUser").Rows
                If drUsersInHTGrp("user_id").ToString() = drAllUsers("id").ToString() Then
                    chkBoxUsers = CType(dgUserGrid.Items(i).Cells(cbCol).FindControl("chkBoxUsers"), CheckBox)
                    chkBoxUsers.Checked = True
                    Exit For
                Else
                    i = i + 1
                End If
            Next
        Next

    End Sub

    Private Sub DropDownList1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DropDownList1.SelectedIndexChanged

        ShowGroup()

    End Sub

#End Region

#Region "Cancel"

	Private Sub btnCancel_ServerClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.ServerClick

        AddMode()

	End Sub
#End Region

    ''' <summary>
    ''' Resets the form to create a new group: there is no selected group, the builder and user grid
    ''' are bound for the empty group, and the mode is set to "Add" for btnSave_Click.
    ''' </summary>
    Private Sub AddMode()

        m_isNew = True

        chkObsoleted.Checked = False
        ' Guid.Empty must be stored before the two bind calls below, because both read this
        ' session value.
        Session("SelectedFacilityGroup") = Guid.Empty

        BindDSForFacilityGroups()
        BindDSForUserList(True)

        Session("FacilityGroupAction") = "Add"
        txtBoxGroupName.Value = ""
        blnGroupSettingsChanged = False
        add_facility_contact.PersonInfo.PersonId = Guid.Empty
        cbAssignFacilityRights.Checked = False
        btnSave.Attributes.Add("onClick", "return onButtonClickTakeThisAction('Add');")
        btnRemoveContact.Enabled = False

    End Sub

    ''' <summary>
    ''' After deleting, the list is reloaded from the business layer. BindDSForFacilityGroupDD keeps
    ''' the old position, or falls back to 0 when it is past the end, and the group now at that
    ''' position becomes the selected one.
    ''' </summary>
    Private Sub btnDelete_ServerClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Try

            m_FacilityGroup.DeleteFacilityGroup(CType(Session("SelectedFacilityGroup"), Guid))
            BindDSForFacilityGroupDD(True)
            Session("SelectedFacilityGroup") = GetCurrentSelectedGroup()
            BindDSForFacilityGroups()
            BindDSForUserList(True)

            Session("FacilityGroupAction") = "Edit"

            blnGroupSettingsChanged = False

        Catch ex As Exception
            ' Any failure in the delete or rebind only shows a popup, so the session selection may
            ' still hold the deleted group's id.
            Common.PopupMessage(Response, "Error occured in SetUp.FacilityGroup.Delete: " & ex.Message)
        End Try

    End Sub

    Private Sub btnEditGroups_ServerClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditGroups.ServerClick

        ShowGroup()

    End Sub

#Region "Save New Item Members"

	''' <summary>
	''' A checked box gives today's date. An unchecked box gives the fixed 1/1/1900 date, which
	''' ThatObsoletedDateIsEmpty reads back as "not obsolete".
	''' </summary>
	Private Function GetObsoletedDate() As DateTime
		If chkObsoleted.Checked = True Then
			Return Today().Date
		Else
			Return Convert.ToDateTime(#1/1/1900#)
		End If
	End Function


    ''' <summary>
    ''' Add mode creates the group named in the name box; edit mode saves the selected group and its
    ''' obsolete date. Then its facilities, users and primary contact are saved; with "assign
    ''' facility rights" ticked every ticked user gets rights to the group's facilities. The saved
    ''' group is shown afterwards.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim gdGroupId As Guid
        Dim groupName As String = Trim(txtBoxGroupName.Value)
        Try
            ' The mode is "Add" after AddMode and "Edit" after ShowGroup, a delete or a rename.
            If CStr(Session("FacilityGroupAction")) = "Add" Then
                If groupName = "" Then
                    Common.PopupMessage(Response, "Please enter the group name!")
                    blnSaveErr = True
                    Exit Sub
                End If
                ' The duplicate check runs against the cached group list from the last load,
                ' comparing the trimmed name with each stored description.
                If CheckIfNameExists_Add() Then
                    Common.PopupMessage(Response, "Group description '" & groupName & "' already exists!\n\nPlease try another name.")
                    blnSaveErr = True
                    Exit Sub
                End If
                gdGroupId = m_FacilityGroup.CreateFacilityGroup(groupName, GetObsoletedDate())
            Else
                gdGroupId = GetCurrentSelectedGroup()
                ' In edit mode with no group selected, the handler returns without a message and
                ' without setting blnSaveErr.
                If gdGroupId.Equals(Guid.Empty) Then Exit Sub
                groupName = DropDownList1.SelectedItem.Text
                SaveExpirationDate(gdGroupId)
            End If

            ' Facilities, users and the contact are saved in turn, so a failure part-way leaves
            ' the earlier steps already stored.
            SaveFacilities(gdGroupId)
            SaveUsers(gdGroupId)
            SaveContact(gdGroupId)

            ' Every ticked user is given rights to the whole array of in-group facilities. The
            ' loop stops at the first failed call, and users before it keep the rights already
            ' given.
            If cbAssignFacilityRights.Checked Then
                Dim dtInTable As DataTable = Nothing
                Dim dtOutTable As DataTable = Nothing
                gbFacilityGroup.RetrieveData(dtInTable, dtOutTable)
                Dim facilities As New List(Of Guid)
                For Each dr As DataRow In dtInTable.Rows
                    facilities.Add(CType(dr("id"), Guid))
                Next
                For Each dgItem As System.Web.UI.WebControls.DataGridItem In dgUserGrid.Items
                    If CType(dgItem.Cells(cbCol).FindControl("chkBoxUsers"), CheckBox).Checked Then
                        If Not m_User.AddFacilityRightForUser(New Guid(dgItem.Cells(idCol).Text), facilities.ToArray(), sc.User.Name) Then
                            Common.PopupMessage(Response, "An error occurred when assigning facilities to users.\n\nPlease log out of HI*TRACK, log back in, and try this operation again.")
                            blnSaveErr = True
                            Exit Sub
                        End If
                    End If
                Next
            End If

            ' The list is reloaded so a newly created group appears, and the saved group is
            ' selected by its id rather than its position before ShowGroup shows it.
            BindDSForFacilityGroupDD(True)
            DropDownList1.SelectedIndex = DropDownList1.Items.IndexOf(DropDownList1.Items.FindByValue(gdGroupId.ToString()))
            ShowGroup()
            Common.PopupMessage(Response, "Settings for group '" & groupName & "' have been saved successfully!")
        Catch ex As Exception
            blnSaveErr = True
            Common.PopupMessage(Response, "Error occured in SetUp.FacilityGroup.Save: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Brings the stored membership in line with the builder. Each facility returned for the empty
    ''' group id is checked: it is added when it is in the builder's "in" table but not stored, and
    ''' removed when it is stored but not in that table. Facilities that already match cause no
    ''' change.
    ''' </summary>
    Private Sub SaveFacilities(ByVal gdGroupId As Guid)

        Dim dtInTable As DataTable = Nothing
        Dim dtOutTable As DataTable = Nothing

        gbFacilityGroup.RetrieveData(dtInTable, dtOutTable)

        Dim allFacilitiesDS As DataSet
        allFacilitiesDS = m_FacilityGroup.FacilitiesNotInGroup(Guid.Empty)
        Session("AllFacilities") = allFacilitiesDS


        For Each allFacilitiesDR As DataRow In allFacilitiesDS.Tables("procFacilitiesNotInGroup").Rows

            Dim facilityId As Guid = CType(allFacilitiesDR("id"), Guid)
            If FacilityInDataTable(facilityId, dtInTable) = True Then
                If m_FacilityGroup.FacilityInFacilityGroup(facilityId, gdGroupId) = False Then
                    m_FacilityGroup.AddFacilityToFacilityGroup(facilityId, gdGroupId)
                End If
            Else
                If m_FacilityGroup.FacilityInFacilityGroup(facilityId, gdGroupId) = True Then
                    m_FacilityGroup.RemoveFacilityFromFacilityGroup(facilityId, gdGroupId)
                End If
            End If

        Next

    End Sub

    ''' <summary>
    ''' Brings user links in line with the grid checkboxes, adding or removing a link only when the
    ''' stored state differs from the tick. A cell 1 text that is not a Guid throws and is caught by
    ''' btnSave_Click.
    ''' </summary>
    Private Sub SaveUsers(ByVal gdGroupId As Guid)

        Dim dgItem As System.Web.UI.WebControls.DataGridItem
        Dim chkBoxUsers As CheckBox

        For Each dgItem In dgUserGrid.Items

            'Save Appearance Checkboxes
            chkBoxUsers = CType(dgItem.Cells(cbCol).FindControl("chkBoxUsers"), CheckBox)
            Dim userId As New Guid(dgItem.Cells(idCol).Text)
            If chkBoxUsers.Checked = True Then
                If m_FacilityGroup.UserAssociatedToFacilityGroup(userId, gdGroupId) = False Then
                    m_FacilityGroup.AssociateUserToFacilityGroup(userId, gdGroupId)
                End If
            Else
                If m_FacilityGroup.UserAssociatedToFacilityGroup(userId, gdGroupId) = True Then
                    m_FacilityGroup.DisAssociateFromFacilityGroup(userId, gdGroupId)
                End If
            End If

        Next

    End Sub

    ''' <summary>
    ''' forPartyId is set before the early exit, so it points at this group even when no contact is
    ''' entered.
    ''' </summary>
    Private Sub SaveContact(ByVal gdGroupId As Guid)

        Dim err As String = String.Empty

        m_Contact.forPartyId = gdGroupId
        ' The contact is optional: with none entered there is nothing to save.
        If Not add_facility_contact.PersonEntered() Then Exit Sub
        If add_facility_contact.Save(m_ContactId) Then
            ' The role is added only after the person saves successfully and only if the person
            ' does not already hold that role for this group; the same role id is removed in
            ' btnRemoveContact_Click.
            If Not (m_Contact.IsContactRole(gdGroupId, m_ContactId, New Guid("CAAABBBB-FA1C-4398-9230-045D3CE59657"))) Then
                If Not m_Contact.AddContactRole(m_ContactId, New Guid("CAAABBBB-FA1C-4398-9230-045D3CE59657"), err) Then
                    showError(err)
                End If
            End If
        End If

    End Sub

    Private Sub SaveExpirationDate(ByVal gdGroupId As Guid)
        m_FacilityGroup.SaveObsoleteDate(gdGroupId, Me.GetObsoletedDate())

    End Sub


    ''' <summary>
    ''' Linear scan comparing Guid string forms; each id cell must convert to a Guid. For example, a
    ''' facility whose id matches the id of any row in the table returns True.
    ''' </summary>
    Private Function FacilityInDataTable(ByVal facilityId As Guid, _
                                        ByVal dtTable As DataTable) As Boolean

        For Each dr As DataRow In dtTable.Rows
            Dim dataTableFacilityId As Guid = dr("id")
            If dataTableFacilityId.ToString = facilityId.ToString Then
                Return True
            End If
        Next
        Return False

    End Function

#End Region

#Region "btnCancelEditName_Click"

    Private Sub btnCancelEditName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelEditName.Click

        ShowGroup()
    End Sub

#End Region

#Region "Show Group"
    ''' <summary>
    ''' Shows the group currently chosen in the drop-down: it clears the person control, records the
    ''' group id in the session, rebinds the drop-down from the cache so its position is kept,
    ''' reloads facilities and users, and loads the primary contact.
    ''' </summary>
    Private Sub ShowGroup()
        'clear the person info since info is displayed
        add_facility_contact.PersonInfo.ClearSessions()

        m_isNew = False

        Session("SelectedFacilityGroup") = GetCurrentSelectedGroup()

        BindDSForFacilityGroupDD(False)
        BindDSForFacilityGroups()
        BindDSForUserList(True)
        
        Session("FacilityGroupAction") = "Edit"
        ' The name box gets the selected group's text, so that btnSaveDescChange_Click starts from
        ' the current name.
        txtBoxGroupName.Value = DropDownList1.SelectedItem.Text
        blnGroupSettingsChanged = False

        'Load the primary contact in the person usercontrol
        LoadPersonData()

    End Sub
#End Region

#Region "Save changes to the description"
    Private Sub btnSaveDescChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDescChange.Click

        ' The duplicate check runs before the empty-name check, so a blank name is compared
        ' against existing names first.
        If CheckIfNameExists_Edit() Then
            Common.PopupMessage(Response, "Group description '" & Trim(txtBoxGroupName.Value) & "' already exists!\n\nPlease try another name.")
            blnGroupDescChangeErr = True
        Else
            If Trim(txtBoxGroupName.Value) = "" Then
                Common.PopupMessage(Response, "Please enter the group name!")
                blnGroupDescChangeErr = True
            Else
                Try
                    Dim gdGroupId As Guid = GetCurrentSelectedGroup()
                    Dim oldIndex As Integer = DropDownList1.SelectedIndex
                    m_FacilityGroup.ChangeFacilityGroupDescription(gdGroupId, Trim(txtBoxGroupName.Value))
                    ' The message is built before the rebind, so SelectedItem still shows the old
                    ' name.
                    Common.PopupMessage(Response, "Group name has been changed successfully from\n'" & DropDownList1.SelectedItem.Text & "' to '" & Trim(txtBoxGroupName.Value) & "'")
                    BindDSForFacilityGroupDD(True)
                    ' The renamed group is selected again by its id, since the new name may sort
                    ' elsewhere. The old position is used only if the id is not in the list.
                    Dim renamedItem As ListItem = DropDownList1.Items.FindByValue(gdGroupId.ToString())
                    If renamedItem IsNot Nothing Then
                        oldIndex = DropDownList1.Items.IndexOf(renamedItem)
                    End If
                    DropDownList1.SelectedIndex = oldIndex
                    ' The cached list now holds the reloaded data, because the True call above
                    ' refreshed AllFacilitiesGroups.
                    chkObsoleted.Checked = Not ThatObsoletedDateIsEmpty(CType(Session("AllFacilitiesGroups"), DataSet))
                    Session("SelectedFacilityGroup") = GetCurrentSelectedGroup()
                    BindDSForFacilityGroups()
                    BindDSForUserList(True)

                Catch ex As Exception
                    blnGroupDescChangeErr = True
                    Common.PopupMessage(Response, ex.Message)
                End Try
            End If
        End If

    End Sub
#End Region


#Region " Check If Name Exists"


    ''' <summary>
    ''' Returns True when any cached group description equals the trimmed name box text.
    ''' </summary>
    Private Function CheckIfNameExists_Add() As Boolean

        Dim dr As DataRow
        For Each dr In Session("AllFacilitiesGroups").Tables("Facility_Group").Rows
            If dr("description").ToString() = Trim(txtBoxGroupName.Value) Then
                Return True
            End If
        Next
        Return False

    End Function
    ''' <summary>
    ''' The row at the drop-down's selected index is skipped, so keeping a group's own name is not a
    ''' duplicate. For example, with groups A, B and C and B selected, "B" returns False and "C"
    ''' returns True.
    ''' </summary>
    Private Function CheckIfNameExists_Edit() As Boolean

        Dim index As Integer = 0
        Dim dr As DataRow
        For Each dr In Session("AllFacilitiesGroups").Tables("Facility_Group").Rows
            If index <> DropDownList1.SelectedIndex Then
                If dr("description").ToString() = Trim(txtBoxGroupName.Value) Then
                    Return True
                End If
            End If
            index = index + 1
        Next
        Return False

    End Function

#End Region

#Region "Get Current Selected Groups"

    ''' <summary>
    ''' An empty or non-Guid SelectedValue, such as when the list has no items, makes the Guid
    ''' constructor throw, and Guid.Empty is returned instead.
    ''' </summary>
    Private Function GetCurrentSelectedGroup() As Guid

        Dim SelectedFacilityGroup As Guid = Guid.Empty
        Try
            SelectedFacilityGroup = New Guid(DropDownList1.SelectedValue)
        Catch ex As Exception
            Return SelectedFacilityGroup
        End Try
        Return SelectedFacilityGroup

    End Function

    ''' <summary>
    ''' Each single quote is escaped with a backslash. An empty string is returned when no item is
    ''' selected, because SelectedItem is then Nothing and the exception is caught.
    ''' </summary>
    Public Function GetSelectedGroupName() As String

        Dim SelectedFacilityGroupName As String = ""
        Try
            SelectedFacilityGroupName = DropDownList1.SelectedItem.Text.Replace("'", "\'")
        Catch ex As Exception
            Return SelectedFacilityGroupName
        End Try
        Return SelectedFacilityGroupName

    End Function

    ''' <summary>
    ''' A SelectedIndex of -1, meaning no selection, is turned into 0.
    ''' </summary>
    Public Function GetSelectedIndex() As Integer

        Dim SelectedIndex As Integer = DropDownList1.SelectedIndex()
        If SelectedIndex < 0 Then
            SelectedIndex = 0
        End If
        Return SelectedIndex

    End Function


    ''' <summary>
    ''' Returns the selected row's date_obsoleted. DBNull, DateTime.MinValue, no selected group and
    ''' any error all give today's date, and an error also shows a popup.
    ''' </summary>
    Public Function GetSelectedDate(ByRef ds As DataSet) As DateTime
        Dim expiredDate As DateTime
        Try

            If GetCurrentSelectedGroup().ToString() <> Guid.Empty.ToString() Then

                ' The row is found by the drop-down index, not by id, so it relies on the
                ' drop-down matching the table's row order.
                Dim theobsoletedDate As Object = ds.Tables("Facility_Group").Rows(DropDownList1.SelectedIndex)("date_obsoleted")
                If theobsoletedDate IsNot DBNull.Value Then
                    expiredDate = theobsoletedDate
                    If expiredDate = DateTime.MinValue Then
                        expiredDate = DateTime.Today.Date
                    End If
                Else
                    expiredDate = DateTime.Today.Date
                End If


            Else
                expiredDate = DateTime.Today.Date
            End If
        Catch ex As Exception
            Common.PopupMessage(Response, "Error occured in SetUp.FacilityGroup.GetSelectedDate!\nError Description: " & ex.Message)
            expiredDate = DateTime.Today.Date
        End Try
        Return expiredDate
    End Function

    ''' <summary>
    ''' Any path that fails to read a real date, including no selected group or an exception, counts
    ''' as empty and returns True.
    ''' </summary>
    Private Function ThatObsoletedDateIsEmpty(ByRef ds As DataSet) As Boolean
        Try
            If GetCurrentSelectedGroup().ToString() <> Guid.Empty.ToString() Then
                Dim theobsoletedDate As Object = ds.Tables("Facility_Group").Rows(DropDownList1.SelectedIndex)("date_obsoleted")
                If theobsoletedDate IsNot DBNull.Value Then
                    Dim expiredDate As DateTime = theobsoletedDate
                    ' A DateTime.MinValue date or the 1900 date saved for an unchecked box counts
                    ' as empty, the same as DBNull, and falls through to the final Return True.
                    If expiredDate <> DateTime.MinValue AndAlso expiredDate <> Convert.ToDateTime(#1/1/1900#) Then
                        Return False
                    End If
                Else
                    Return True
                End If
            Else
                Return True
            End If

        Catch ex As Exception
            Return True
        End Try
        Return True

    End Function

#End Region


#Region "Show Error"

    ''' <summary>
    ''' ClearContent discards the output buffered so far, so the popup script is written into a
    ''' cleared response.
    ''' </summary>
    Private Sub showError(ByVal msg As String)
        Response.ClearContent()
        Common.PopupMessage(Response, msg)
    End Sub
#End Region

#Region "Remove contact"
    ''' <summary>
    ''' Removes the contact role for the currently selected group. Success is judged by err staying
    ''' empty, and only then are the person control and m_ContactId cleared. With no person loaded,
    ''' nothing happens.
    ''' </summary>
    Private Sub btnRemoveContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveContact.Click
        Dim err As String = String.Empty
        Dim ctact_id As Guid = add_facility_contact.person_info.PersonId
        If Not ctact_id.Equals(Guid.Empty) Then
            m_Contact.forPartyId = GetCurrentSelectedGroup()
            m_Contact.RemoveContactRole(ctact_id, New Guid("CAAABBBB-FA1C-4398-9230-045D3CE59657"), err)
            If err = String.Empty Then
                add_facility_contact.person_info.PersonId = Guid.Empty
                add_facility_contact.person_info.LoadPerson(Guid.Empty)
                m_ContactId = Guid.Empty
            Else
                showError(err)
            End If
        End If

    End Sub
#End Region


    ''' <summary>
    ''' Both branches register their client script under the same key "showMainDiv", so only one of
    ''' the two scripts is registered for the response.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Checking the Phone numbers list
        If add_facility_contact.person_info.ValidateBeforeSave() Then
            'if valid, hide the contact div as usual
            Page.ClientScript.RegisterStartupScript(Type.GetType("System.String"), "showMainDiv", "HidedivFGContactInfo();", True)
        Else
            'if not valid, do not click the ok button (the submit button) and reshow the contact area
            Page.ClientScript.RegisterStartupScript(Type.GetType("System.String"), "showMainDiv", "ShowdivFGContactInfo();", True)
        End If
    End Sub

#Region "LoadPersonData"
    ''' <summary>
    ''' Looks up the selected group's primary contact and puts it in the person control. The remove
    ''' button is enabled even when the id may be empty, since btnRemoveContact_Click ignores an
    ''' empty person id.
    ''' </summary>
    Private Sub LoadPersonData()
        Dim isPrimary As Boolean = True
        Dim gdContactPersonId As New Guid
        Dim sContactGroupId As New Guid

        sContactGroupId = New Guid(DropDownList1.SelectedValue)
        gdContactPersonId = m_Contact.getPrimaryContact(sContactGroupId, isPrimary)

        add_facility_contact.PersonInfo.PersonId = gdContactPersonId
        
        btnRemoveContact.Enabled = True

    End Sub
#End Region


    ''' <summary>
    ''' Cancelling a contact edit reloads the stored primary contact, which throws away unsaved
    ''' changes in the person control.
    ''' </summary>
    Private Sub btnCancelContact_Click(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) _
                                   Handles btnCancelContact.Click
        LoadPersonData()
    End Sub
End Class
