Imports System.Web.UI.WebControls
Imports HiTrack_4.BusinessLayer

''' <summary>
''' The setup page's body: a choice of section (users, groups, facilities, pick lists, medical
''' people, ...) and the setup control of the chosen one. The choice is kept in
''' Session("Setup_SelectedTab"), which the setup pop-ups also set before they refresh this page.
''' </summary>
Public Class HiTrackSetup
    Inherits System.Web.UI.UserControl

    Public Shared ReadOnly Sections() As String = {"Users", "My Password", "User Groups", "Facilities", "Pick Lists", "Medical People", "Facility Groups", "Nursery Groups", "Custom Fields", "Facility Settings"}
    Private Shared ReadOnly SectionControls() As String = {"~/Controls/UserMaint.ascx", "~/UserPassword.ascx", "~/Controls/UserGroupMaint.ascx", "~/FacilityList.ascx", "~/Controls/codeTable.ascx", "~/Controls/MedicalPerson.ascx", "~/FacilityGroup.ascx", "~/Controls/NurseryGroup.ascx", "~/Controls/CustomFields.ascx", "~/GenericSettingsUsage.ascx"}
    ''' <summary>The code tables the program's screens offer as pick lists.</summary>
    Public Shared ReadOnly PickLists() As String = {"Amplification_Style", "Amplification_Type", "Configuration_Of_Loss", "Degree_Of_Loss", "Disposition_Type", "Enrollment_Status", "Insurance_Type", "Processing_Type", "Race", "Service_Type"}
    Private Const PICK_LISTS As Integer = 4
    Private Const NURSERY_GROUPS As Integer = 7
    Private Const FACILITY_SETTINGS As Integer = 9

    Private m_Section As System.Web.UI.Control

    ''' <summary>The chosen section, the first one when none or an unknown one is kept.</summary>
    Public ReadOnly Property SelectedSection() As Integer
        Get
            Return SectionIndex(Session("Setup_SelectedTab"))
        End Get
    End Property

    Public Shared Function SectionIndex(ByVal kept As Object) As Integer
        Dim i As Integer
        If kept Is Nothing OrElse Not Integer.TryParse(kept.ToString, i) OrElse i < 0 OrElse i >= Sections.Length Then Return 0
        Return i
    End Function

    Public ReadOnly Property PageTitle() As String
        Get
            Return "Setup - " & Sections(SelectedSection)
        End Get
    End Property

    Private Sub Page_Init(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Init
        ' Users, User Groups and Pick Lists need Administration, as their own pages do; a user
        ' without it gets My Password.
        Dim sc As SessionContext = CType(Session("sessionContext"), SessionContext)
        Dim section As String = Sections(SelectedSection)
        If (section = "Users" OrElse section = "User Groups" OrElse section = "Pick Lists") AndAlso (sc Is Nothing OrElse Not Common.authorized(sc.User, "Administration")) Then
            Common.PopupMessage(Response, "You do not have access to " & section & ".")
            Session("Setup_SelectedTab") = Array.IndexOf(Sections, "My Password")
        End If
        ' The chosen section's control is made on every request, so its own events keep working.
        m_Section = LoadControl(SectionControls(SelectedSection))
        m_Section.ID = "section"
        phSection.Controls.Add(m_Section)
    End Sub

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If IsPostBack Then Exit Sub
        rblSection.Items.Clear()
        For Each s As String In Sections
            rblSection.Items.Add(s)
        Next
        rblSection.SelectedIndex = SelectedSection
        lblTitle.Text = Sections(SelectedSection)
        ddlPickList.Items.Clear()
        For Each t As String In PickLists
            ddlPickList.Items.Add(New ListItem(t.Replace("_", " "), t))
        Next
        ' The list shown last, which the pick list pop-ups save into, stays chosen when they reload this page.
        Dim kept As ListItem = ddlPickList.Items.FindByValue(CStr(Session("codeTableName_" & m_Section.ClientID)))
        If kept IsNot Nothing Then ddlPickList.SelectedValue = kept.Value
        pnlPickList.Visible = SelectedSection = PICK_LISTS
        InitializeSection()
    End Sub

    ''' <summary>Gives the sections that need it their data.</summary>
    Private Sub InitializeSection()
        Select Case SelectedSection
            Case PICK_LISTS
                CType(m_Section, Controls.codeTable).InitializeDataSource(ddlPickList.SelectedValue, ddlPickList.SelectedItem.Text)
            Case NURSERY_GROUPS
                ' After the control's own Load, which gives it its business object; the first
                ' group's nurseries too, which Save reads.
                AddHandler m_Section.Load, Sub(s As Object, e As EventArgs) CType(m_Section, Controls.NurseryGroup).BindDSForNurseryGroupDDL(True)
                AddHandler m_Section.Load, Sub(s As Object, e As EventArgs) CType(m_Section, Controls.NurseryGroup).BindDSForNurseryGroups()
            Case FACILITY_SETTINGS
                ' Its Init rebuilt the list an earlier opening kept in the session: drop that and make it anew.
                CType(m_Section, GenericSettingsUsage).ClearLastSessionVars()
                phSection.Controls.Remove(m_Section)
                Page_Init(Me, EventArgs.Empty)
                Dim sc As SessionContext = CType(Session("sessionContext"), SessionContext)
                CType(m_Section, GenericSettingsUsage).LoadData("Facility Settings", sc.Facility.Settings.GetSettingsDataSet(sc.Facility.Id, "F").Tables("NiceParameters"), "F")
        End Select
    End Sub

    Private Sub rblSection_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rblSection.SelectedIndexChanged
        Session("Setup_SelectedTab") = rblSection.SelectedIndex
        ' A fresh request builds the new section's control from the start.
        Response.Redirect(Request.Path, False)
    End Sub

    Private Sub ddlPickList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddlPickList.SelectedIndexChanged
        InitializeSection()
    End Sub
End Class
