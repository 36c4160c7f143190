' Adds or edits a contact, either a person or an organization party, and lets the user tick the
' contact's roles in three RoleGroup grids. The caller sets the public properties, which copy each
' value into Session. On every request MemberVariables reads those keys back, builds the Contacts
' object and fills the grid collection, so it must run before any grid method. On the first
' request Page_Load binds the grids and PreRender ticks the contact's current roles. Save checks
' the ticks, saves the person or party through AddUsePerson1, writes the ticks back as Y/N and
' saves the roles.
#Region " Imports statements "

Imports HiTrack_4.BusinessLayer.Context
Imports System.Web.UI.WebControls

#End Region

Namespace Controls
Public Class AddEditContact
    Inherits System.Web.UI.UserControl

    '------------------------------------------------------------------------
    '  Declarations
    '------------------------------------------------------------------------
#Region " Declarations "

    ''' <summary>
    ''' Child control holding the person or party entry fields; Save delegates to it, and its
    ''' DisableDataEntry event is passed on.
    ''' </summary>
    Protected WithEvents AddUsePerson1 As HiTrack_4.Controls.AddUsePerson

    ''' <summary>
    ''' Rebuilt on every request by MemberVariables; its DataSet supplies one table per role grid.
    ''' </summary>
    Protected m_Contacts As BusinessLayer.Contacts

    ''' <summary>
    ''' Held as the one-letter codes the properties map: B or F here, and Y, N or A for the
    ''' system-use setting.
    ''' </summary>
    Dim m_RelationIsFor As String
    Dim m_ShowSystemUseContacts As String
    Dim m_ForParty As Guid
    Dim m_entry_type As String
    ''' <summary>
    ''' One-based VB Collection of the role grids in order, so item i always pairs with the DataSet
    ''' table named RoleGroup followed by i.
    ''' </summary>
    Dim m_RoleGrids As Collection

    Dim m_PersonOrPartyId As Guid

#End Region

    '------------------------------------------------------------------------
    '  Page Event Handling
    '------------------------------------------------------------------------
#Region " Page event handling "

#Region " Web Form Designer Generated Code "

    ' This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region


    ''' <summary>
    ''' When ValidateSessionForPopUp returns False nothing else runs. MemberVariables comes first
    ''' because the grid methods need m_Contacts and m_RoleGrids. The grids are bound only on the
    ''' first request, and ShowRoles(True) undoes the ShowRoles(False) that MemberVariables applied.
    ''' </summary>
    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' See if variables are set.  If not, exit.
        If Common.ValidateSessionForPopUp(False, CType(Session("sessionContext"), SessionContext), Response) Then
            MemberVariables()

            If Not IsPostBack Then
                AddUsePerson1.ColorContactRequiredFields()
                CreateRoleGrids()
                ShowRoles(True)
            End If

        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Runs after Page_Load, so m_RoleGrids and the bound grids exist. On the first request it
    ''' copies the contact id into the session context and the child control, then ticks that
    ''' contact's roles.
    ''' </summary>
    Private Sub Page_PreRender(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.PreRender
        ' See if variables are set.  If not, exit.
        If Common.ValidateSessionForPopUp(False, CType(Session("sessionContext"), SessionContext), Response) Then
            ' Default roles if it's NOT already been done
            If Not IsPostBack Then
                m_entry_type = Session("m_entry_type")

                ' if Session("m_entry_type") is "Person" set Session("sessionContext").Person.Id 
                ' Else, set (Session("sessionContext").Party.Id equal to m_PersonOrPartyId 
                If m_entry_type = "Person" Then
                    Session("sessionContext").Person.Id = m_PersonOrPartyId
                    AddUsePerson1.PersonInfo.PersonId = m_PersonOrPartyId
                Else
                    Session("sessionContext").Party.Id = m_PersonOrPartyId
                    AddUsePerson1.PartyInfo.PartyId = m_PersonOrPartyId
                End If

                MarkRoles(m_PersonOrPartyId)
            End If

            ' if Session("m_entry_type") is "Person"
            ' set AddUsePerson1.PersonInfo.IsPrimaryContact = True
            ' else
            ' set AddUsePerson1.PartyInfo.IsPrimaryContact = True
            If m_entry_type = "Person" Then
                AddUsePerson1.PersonInfo.IsPrimaryContact = True
            Else
                AddUsePerson1.PartyInfo.IsPrimaryContact = True
            End If
        Else
            Exit Sub
        End If
    End Sub

#End Region

    '------------------------------------------------------------------------
    '  Public Properties
    '------------------------------------------------------------------------
#Region " Public Properties "

    Public Enum enumRelationIsFor
        Baby
        Facility
    End Enum

    ''' <summary>
    ''' The getter maps the stored letter back. Any other value, such as Nothing before a letter was
    ''' ever stored, matches no Case and returns the enum default, Baby.
    ''' </summary>
    Public Property RelationIsFor() As enumRelationIsFor
        Get
            Select Case m_RelationIsFor
                Case "B"
                    Return enumRelationIsFor.Baby
                Case "F"
                    Return enumRelationIsFor.Facility
            End Select
        End Get
        Set(ByVal Value As enumRelationIsFor)
            ' The setter also writes the letter to Session so MemberVariables can restore it on
            ' later requests.
            Select Case Value
                Case enumRelationIsFor.Baby
                    m_RelationIsFor = "B"
                Case enumRelationIsFor.Facility
                    m_RelationIsFor = "F"
            End Select
            Session("m_RelationIsFor") = m_RelationIsFor
        End Set
    End Property

    Public Enum enumShowSystemUseContacts
        Yes
        No
        All
    End Enum

    ''' <summary>
    ''' As with RelationIsFor, an unmatched letter falls through and returns the default, Yes.
    ''' </summary>
    Public Property ShowSystemUseContacts() As enumShowSystemUseContacts
        Get
            Select Case m_ShowSystemUseContacts
                Case "Y"
                    Return enumShowSystemUseContacts.Yes
                Case "N"
                    Return enumShowSystemUseContacts.No
                Case "A"
                    Return enumShowSystemUseContacts.All
            End Select
        End Get
        Set(ByVal Value As enumShowSystemUseContacts)
            Select Case Value
                Case enumShowSystemUseContacts.Yes
                    m_ShowSystemUseContacts = "Y"
                Case enumShowSystemUseContacts.No
                    m_ShowSystemUseContacts = "N"
                Case enumShowSystemUseContacts.All
                    m_ShowSystemUseContacts = "A"
            End Select
            Session("m_ShowSystemUseContacts") = m_ShowSystemUseContacts
        End Set
    End Property

    Public Property ContactIsFor() As Guid
        ' Returns: Guid representing the party_id of the party for which the relationship exists.
        Get
            ContactIsFor = m_ForParty
        End Get
        Set(ByVal Value As Guid)
            ' The Session copy lets MemberVariables restore this party id on later requests and
            ' pass it to GetBLObject.
            m_ForParty = Value
            Session("m_ForParty") = m_ForParty
        End Set
    End Property

    Public Property ContactID() As Guid
        ' Returns: Guid representing the id of the contact person or party.
        Get
            ContactID = m_PersonOrPartyId
        End Get
        Set(ByVal Value As Guid)
            ' Stored in Session under m_PersonOrPartyId, which MemberVariables and Save both read.
            m_PersonOrPartyId = Value
            Session("m_PersonOrPartyId") = Value
        End Set
    End Property

#End Region

    '------------------------------------------------------------------------
    '  Member Variable Handling
    '------------------------------------------------------------------------
#Region " Member variable handling "

    '----------- MemberVariables  -----------
    Private Sub MemberVariables()
        ' Load/Set the member variables. Variables are set to Session variables set by the calling
        ' procedure.

        m_PersonOrPartyId = Session("m_PersonOrPartyId")
        ' Each value comes back from Session as Object; a missing key leaves the strings Nothing
        ' and turns the Guid fields into Guid.Empty.
        m_RelationIsFor = Session("m_RelationIsFor")
        m_ShowSystemUseContacts = Session("m_ShowSystemUseContacts")
        m_ForParty = Session("m_ForParty")
        m_entry_type = Session("m_entry_type")

        ' use default contexts and create a new Contacts object and assign to the member variable
        m_Contacts = CType(Common.GetBLObject("Contacts", Session, 1, m_ForParty, m_RelationIsFor, m_ShowSystemUseContacts), HiTrack_4.BusinessLayer.Contacts)
        ' LoadData and RefreshRoles run only on the first request; postbacks use m_Contacts as
        ' GetBLObject returns it. ShowRoles(False) here is reversed by Page_Load's ShowRoles(True)
        ' on that same request.
        If Not IsPostBack Then
            m_Contacts.forPartyId = m_ForParty
            m_Contacts.LoadData()
            m_Contacts.RefreshRoles()
            Session.Add("m_RoleGrids", m_RoleGrids)
            ShowRoles(False)
        End If

        ' m_RoleGrids starts as Nothing on each new control instance, so this refills it every
        ' request; the Add order fixes the 1-to-3 index mapping.
        If m_RoleGrids Is Nothing OrElse m_RoleGrids.Count < 3 Then
            m_RoleGrids = New Collection
            m_RoleGrids.Add(RoleGroup1)
            m_RoleGrids.Add(RoleGroup2)
            m_RoleGrids.Add(RoleGroup3)
        End If
    End Sub

#End Region

    '------------------------------------------------------------------------
    '  Helper Methods
    '------------------------------------------------------------------------
#Region " Helper methods "

    '----------- CreateRoleGrids -----------
    Private Sub CreateRoleGrids()
        ' Walks tables RoleGroup1, RoleGroup2 and so on until a name is missing, binding and
        ' showing the grid for each table with rows; a table with no rows leaves its grid
        ' untouched. Example: tables RoleGroup1 and RoleGroup2 bind grids 1 and 2, and the loop
        ' stops at i = 3. A fourth consecutive table would ask for m_RoleGrids(4), which the
        ' three-item collection does not have.
        Dim ds As DataSet = m_Contacts.GetDataSet
        Dim bRolesExist As Boolean = True ' Assume the best
        Dim i As Integer = 1
        Dim sRoleGrp As String

        Do While bRolesExist
            sRoleGrp = "RoleGroup" & i
            If ds.Tables.Contains(sRoleGrp) Then
                If ds.Tables(sRoleGrp).Rows.Count > 0 Then
                    m_RoleGrids(i).DataSource = ds
                    m_RoleGrids(i).DataMember = sRoleGrp
                    m_RoleGrids(i).Visible = True
                    m_RoleGrids(i).DataBind()
                End If
            Else
                bRolesExist = False
            End If
            i += 1
        Loop
    End Sub

    '----------- MarkRoles -----------
    Private Sub MarkRoles(ByVal contactId As Guid)
        Dim bRolesExist As Boolean = True
        Dim i As Integer = 1

        ' Marks the contact's roles in the DataSet first, then rebinds the same tables as
        ' CreateRoleGrids. DataMember is not set here, so each grid keeps the table chosen in
        ' CreateRoleGrids earlier in the same first request.
        m_Contacts.MarkSelectedRolesForContact(contactId)
        Dim ds As DataSet = m_Contacts.GetDataSet
        Do While bRolesExist
            Dim sRoleGrp As String = "RoleGroup" & i
            If ds.Tables.Contains(sRoleGrp) Then
                If ds.Tables(sRoleGrp).Rows.Count > 0 Then
                    CType(m_RoleGrids(i), RoleGroup).DataSource = ds
                    CType(m_RoleGrids(i), RoleGroup).DataBind()
                End If
            Else
                bRolesExist = False
            End If
            i += 1
        Loop
    End Sub

    '----------- ShowRoles -----------
    Public Sub ShowRoles(ByVal visible As Boolean)
        lblRoles.Visible = visible
        pnlGrds.Visible = visible
    End Sub

    Public Event DisableDataEntry(ByVal disable As Boolean)
    ''' <summary>
    ''' Passes the child's DisableDataEntry straight on to this control's own listeners.
    ''' </summary>
    Private Sub DisableDataEntryHandler(ByVal disable As Boolean) Handles AddUsePerson1.DisableDataEntry
        RaiseEvent DisableDataEntry(disable)
    End Sub

    ''' <summary>
    ''' Returns False when no role is ticked, when the person or party save fails, or when an
    ''' organization is ticked as primary contact; the first and last show a popup. Otherwise it
    ''' saves the person or party, the Y/N role ticks and, for a new doctor, the facility link, then
    ''' returns True.
    ''' </summary>
    Public Function Save(ByVal add As Boolean) As Boolean
        Dim sMsg As String = String.Empty

        Dim bIsDoctor As Boolean = False

        Dim chk As CheckBox
        Dim dgr As DataGrid


        Dim ctx As SessionContext = Session("sessionContext")

        ' Require at least 1 role to be selected
        If Me.roleSelected() Then
            Dim fld As String
            Dim grpNm As String
            Dim col As Integer
            Dim maxCol As Integer

            ' Only when adding: a ticked doctor role sets the child's SystemUseType to a fixed
            ' Guid and later adds the person to the facility's known list.
            If add AndAlso DoctorRoleSelected() Then
                grpNm = "CCCCCCCC-FA1C-4398-9230-045D3CE59641"
                AddUsePerson1.SystemUseType = New Guid(grpNm)
                bIsDoctor = True ' Flag to cause a call to AddPersonKnownToFacility
            End If

            ' The person or party is saved before any role, so a failed save leaves the roles
            ' unsaved.
            If Not AddUsePerson1.Save(Session("m_PersonOrPartyId")) Then Return False
            Dim ds As DataSet = m_Contacts.GetDataSet
            ' Only for a party: each row of grid 1 is matched to the same row of table RoleGroup1,
            ' and a ticked row whose upper-cased contact_role_type equals the fixed group Guid
            ' text stops the save. Despite its name, col is a row index.
            If m_entry_type <> "Person" Then
                Dim group As String = "CAAABBBB-FA1C-4398-9230-045D3CE59657"

                ' Before contact is saved, cannot select organization as a Primary Contact
                fld = "RoleGroup1"
                dgr = CType(m_RoleGrids(1).DataGrid(), DataGrid)
                maxCol = dgr.Items.Count - 1
                For col = 0 To maxCol
                    ' The tick box must stay as control 1 in the first cell of each row; every
                    ' grid loop here depends on that layout.
                    chk = CType(dgr.Items(col).Cells(0).Controls(1), CheckBox)
                    If chk.Checked AndAlso ds.Tables(fld).Rows(col).Item("contact_role_type").ToString.ToUpper = group Then
                        Common.PopupMessage(System.Web.HttpContext.Current.Response, "An Organization cannot be selected as a baby's Primary Contact.")
                        Return False
                    End If
                Next ' next row in the column (Primary Contact col) of the DataGrid
            End If

            ' Copies each tick into the Selected column as Y or N, assuming grid item order equals
            ' table row order. Example: ticked rows 0 and 2 of a three-row grid give Y, N, Y.
            For i As Integer = 1 To m_RoleGrids.Count()
                dgr = CType(m_RoleGrids(i).DataGrid(), DataGrid)
                fld = "RoleGroup" & i
                maxCol = dgr.Items.Count - 1
                For col = 0 To maxCol
                    chk = CType(dgr.Items(col).Cells(0).Controls(1), CheckBox)
                    If chk.Checked Then
                        ds.Tables(fld).Rows(col).Item("Selected") = "Y"
                    Else
                        ds.Tables(fld).Rows(col).Item("Selected") = "N"
                    End If
                Next ' next row in the column of the DataGrid
            Next ' next DataGrid grouped by Role type

            Me.m_Contacts.SaveSelectedRolesForContact(Session("m_PersonOrPartyId"), sMsg)

            ' Clears the person id in both Session and the session context once the roles are
            ' saved.
            Session.Item("m_gidPersonId") = System.Guid.Empty
            ctx.Person.Id = System.Guid.Empty

            ' After adding a doctor, links the person to the current facility under the user's
            ' name and reloads the facility's doctor list into the session context.
            If bIsDoctor Then ' Add to list of baby's known facilities
                Dim Person As BusinessLayer.MedicalPersons = CType(Common.GetBLObject("MedicalPersons", Session), BusinessLayer.MedicalPersons)
                Person.AddPersonKnownToFacility(Session("m_PersonOrPartyId"), ctx.Facility.Id, Nothing, ctx.User.Name)
                Person = Nothing

                Dim Facility As BusinessLayer.Facility = CType(Common.GetBLObject("Facility", Session), BusinessLayer.Facility)
                ctx.Facility.FacilityDoctors = Facility.PrimaryCareProviders(ctx.Facility.Id)
                Facility = Nothing
            End If
        Else ' Not roleSelected
            Common.PopupMessage(System.Web.HttpContext.Current.Response, "This contact must have at least one role selected." & _
                "\n\nPlease select at least one role and save again.")
            Return False
        End If
        Return True
    End Function

    Private Function DoctorRoleSelected() As Boolean
        Dim chk As CheckBox
        Dim dgr As DataGrid

        Dim group As String = "CAAABBBB-FA1C-4398-9230-045D3CE59645"
        Dim gColumnName As String = "RoleGroup3"
        Dim ds As DataSet = m_Contacts.GetDataSet()
        Dim col As Int16

        ' Only grid 3 and table RoleGroup3 are checked; a ticked row whose upper-cased
        ' contact_role_type equals the fixed Guid text counts as a doctor. Rows are counted in
        ' Int16.
        dgr = CType(m_RoleGrids(3).DataGrid(), DataGrid)
        Dim maxCol As Int16 = dgr.Items.Count() - 1

        ' Loop through the 3rd Datagrid to see if one of the selected roles is "doctor"
        For col = 0 To maxCol
            chk = CType(dgr.Items(col).Cells(0).Controls(1), CheckBox)
            If chk.Checked AndAlso ds.Tables(gColumnName).Rows(col).Item("contact_role_type").ToString.ToUpper = group Then
                Return True
            End If
        Next
        Return False
    End Function

    Private Function roleSelected() As Boolean
        Dim chk As CheckBox
        Dim dgr As DataGrid

        Dim gColumnName As String
        Dim col As Integer
        Dim maxCol As Integer

        ' Checks the grids in order and returns True at the first ticked box; if every grid is
        ' empty or unticked, it returns False.
        For intGrid As Integer = 1 To m_RoleGrids.Count()
            dgr = CType(m_RoleGrids(intGrid).DataGrid(), DataGrid)
            gColumnName = "RoleGroup" & intGrid
            maxCol = dgr.Items.Count - 1
            ' Find out if at least 1 role is selected
            For col = 0 To maxCol
                chk = CType(dgr.Items(col).Cells(0).Controls(1), CheckBox)
                If chk.Checked Then
                    Return True
                End If
            Next ' next row in the column of the DataGrid
        Next ' next DataGrid grouped by Role type
        Return False
    End Function


#End Region

    '------------------------------------------------------------------------
    '  Public Methods
    '------------------------------------------------------------------------
#Region " Public methods "
    ''' <summary>
    ''' Gives the host page direct access to the child person/party control.
    ''' </summary>
    Public ReadOnly Property PersonOrParty() As HiTrack_4.Controls.AddUsePerson
        Get
            Return AddUsePerson1
        End Get
    End Property

#End Region

End Class
End Namespace
