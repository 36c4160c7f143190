Imports System.Web.UI.WebControls
Imports HiTrack_4.BusinessLayer

Namespace Controls
''' <summary>
''' Adds a new person (or organization, when Session("m_entry_type") is "Organization") or uses one
''' already stored: the find boxes list stored people by name, and picking one loads it into
''' person_info. Save stores the entry and raises Person with its id.
''' </summary>
Public Class AddUsePerson
    Inherits System.Web.UI.UserControl

    Public Event Person(ByVal id As Guid)
    Public Event PersonDeceasedCheckedChanged(ByVal Checked As Boolean)
    ''' <summary>True while a search is open and no person is chosen yet, False once one is.</summary>
    Public Event DisableDataEntry(ByVal disable As Boolean)

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        person_info.Visible = Not IsOrganization()
        party_info.Visible = IsOrganization()
    End Sub

    Private Function IsOrganization() As Boolean
        Return CStr(Session("m_entry_type")) = "Organization"
    End Function

    Public ReadOnly Property PersonInfo() As PersonInformation
        Get
            Return person_info
        End Get
    End Property

    Public ReadOnly Property PartyInfo() As PartyInformation
        Get
            Return party_info
        End Get
    End Property

    Public Property SystemUseType() As Guid
        Get
            Return person_info.SystemUseType
        End Get
        Set(ByVal Value As Guid)
            person_info.SystemUseType = Value
            party_info.SystemUseType = Value
        End Set
    End Property

    ''' <summary>Starts a new, empty entry.</summary>
    Public Sub Setup()
        person_info.PersonId = Guid.Empty
        party_info.PartyId = Guid.Empty
        dgMatches.DataSource = Nothing
        dgMatches.DataBind()
        Session.Remove("UsePersonId")
    End Sub

    Public Function PersonEntered() As Boolean
        If IsOrganization() Then Return party_info.Organization <> String.Empty
        Return person_info.LastName <> String.Empty OrElse person_info.FirstName <> String.Empty
    End Function

    Public Function getPersonDOB() As Date
        Return person_info.DOB
    End Function

    Public Sub ColorContactRequiredFields()
        person_info.MarkRequired(False)
    End Sub

    Public Sub ColorOnlyLastNameRequiredField()
        person_info.MarkRequired(True)
    End Sub

    ''' <summary>
    ''' Saves the entry: as id when given, else as the person picked or loaded, else as a new one;
    ''' id then holds the saved entry's id.
    ''' </summary>
    Public Function Save(ByRef id As Guid) As Boolean
        Dim ok As Boolean
        If IsOrganization() Then
            If id.Equals(Guid.Empty) Then id = party_info.PartyId
            ok = party_info.Save(id)
        Else
            If id.Equals(Guid.Empty) Then id = person_info.PersonId
            ok = person_info.Save(id)
        End If
        If ok Then RaiseEvent Person(id)
        Return ok
    End Function

    Private Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Dim sc As SessionContext = CType(Session("sessionContext"), SessionContext)
        If sc Is Nothing Then Exit Sub
        If txtFindLastName.Text.Trim = String.Empty AndAlso txtFindFirstName.Text.Trim = String.Empty Then
            Common.PopupMessage(Response, "Either Last Name or First Name must be filled in when searching.")
            Exit Sub
        End If
        Dim people As DataSet = New BusinessLayer.PersonList().getPersonList(Common.ConnectionString, sc.Facility.Id, _
            txtFindLastName.Text.Trim.Replace("'", "''"), txtFindFirstName.Text.Trim.Replace("'", "''"), String.Empty, True)
        dgMatches.DataSource = people.Tables(0)
        dgMatches.DataBind()
        RaiseEvent DisableDataEntry(True)
    End Sub

    Private Sub dgMatches_ItemCommand(ByVal source As Object, ByVal e As DataGridCommandEventArgs) Handles dgMatches.ItemCommand
        If e.CommandName <> "Select" Then Exit Sub
        Dim id As Guid = New Guid(dgMatches.DataKeys(e.Item.ItemIndex).ToString)
        Session("UsePersonId") = id
        person_info.PersonId = id
        dgMatches.DataSource = Nothing
        dgMatches.DataBind()
        RaiseEvent DisableDataEntry(False)
        RaiseEvent Person(id)
    End Sub

    Private Sub btnNewPerson_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNewPerson.Click
        Setup()
        RaiseEvent DisableDataEntry(False)
    End Sub

    Private Sub person_info_DeceasedCheckedChanged(ByVal Checked As Boolean) Handles person_info.DeceasedCheckedChanged
        RaiseEvent PersonDeceasedCheckedChanged(Checked)
    End Sub
End Class
End Namespace
