' Hosts a popup that wraps the AddEditContact control so a contact can be added or edited for
' either the current baby or the current facility. On the first request it reads the PersonId
' query value and the ContactRelationMode session value to set up the control and the header text,
' and it keeps an add-or-edit flag in ViewState. On Save it builds name/value pairs for the
' required fields and has them checked against the site and facility rules. If any are missing it
' lists them; otherwise it saves through the control, refreshes the opener and closes the popup.
Option Explicit On

Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Imports HiTrack_4.Common
Imports HiTrack_4.Controls

Public Class AddEditContact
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
    'Put user code to initialize the page here
    Dim sessionContext As SessionContext = CType(Session("sessionContext"), SessionContext)

    ' When the session check fails, the rest of the load is skipped.
    If Not ValidateSessionForPopUp(False, sessionContext, Response) Then Exit Sub

    ' Setup runs only on the first request, and the add flag it stores in ViewState is what
    ' btnSave_Click reads back on the postback.
    If Not IsPostBack Then
      Dim PersonID As Guid
      If Not IsNothing(Request.QueryString("PersonId")) Then
        ' A PersonId value that is not a well-formed GUID makes the Guid constructor throw.
        PersonID = New Guid(Request.QueryString("PersonID"))
        lblHeader.Text = "Edit Contact"
      Else
        lblHeader.Text = "Add Contact"
        PersonID = Guid.Empty
      End If
      ' With no PersonId the ID is Guid.Empty, so the page treats the request as an add; any other
      ' ID makes it an edit.
      If PersonID.Equals(Guid.Empty) Then
        ViewState("add") = True
      Else
        ViewState("add") = False
      End If
      Me.AddEditContact1.ContactID = PersonID

      ' "B", any other value and a missing value all attach the contact to the baby, but only "B"
      ' adds the baby's name to the header. "F" attaches it to the facility and uses the Yes
      ' setting for system-use contacts instead of All.
      Select Case CType(Session("ContactRelationMode"), String)
        Case "B"
          Me.AddEditContact1.ContactIsFor = sessionContext.Baby.Id
          Me.AddEditContact1.RelationIsFor = HiTrack_4.Controls.AddEditContact.enumRelationIsFor.Baby
          Me.AddEditContact1.ShowSystemUseContacts = HiTrack_4.Controls.AddEditContact.enumShowSystemUseContacts.All
          lblHeader.Text &= " " & IIf(sessionContext.Baby.Name = "", "", " for " & Server.HtmlEncode(sessionContext.Baby.Name))
        Case "F"
          Me.AddEditContact1.ContactIsFor = sessionContext.Facility.Id
          Me.AddEditContact1.RelationIsFor = HiTrack_4.Controls.AddEditContact.enumRelationIsFor.Facility
          Me.AddEditContact1.ShowSystemUseContacts = HiTrack_4.Controls.AddEditContact.enumShowSystemUseContacts.Yes
          lblHeader.Text += " " & sessionContext.Facility.Name
        Case Else
          Me.AddEditContact1.ContactIsFor = sessionContext.Baby.Id
          Me.AddEditContact1.RelationIsFor = HiTrack_4.Controls.AddEditContact.enumRelationIsFor.Baby
          Me.AddEditContact1.ShowSystemUseContacts = HiTrack_4.Controls.AddEditContact.enumShowSystemUseContacts.All
      End Select
    End If

  End Sub

  ''' <summary>
  ''' Handles the control's DisableDataEntry event, so Save is hidden while entry is disabled and
  ''' shown again when it is re-enabled.
  ''' </summary>
  Private Sub DisableDataEntryHandler(ByVal disable As Boolean) Handles AddEditContact1.DisableDataEntry
    btnSave.Visible = Not disable
  End Sub

  Private Function CurrentFacility(ByRef sc As SessionContext) As Guid
    Return sc.Facility.Id
  End Function

  Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
    'Put user code to handle the Save button's Click event here
    Dim sessionContext As SessionContext = CType(Session("sessionContext"), SessionContext)
    ' The session is checked again because the postback can arrive after the session has ended.
    If Not ValidateSessionForPopUp(False, sessionContext, HttpContext.Current.Response) Then Exit Sub

    Dim Add As Boolean
    Dim tblName As String
    Dim fldSize As Int32

    'Check to see if the required fields have all been completed
    'if not put up a message saying which have not been completed
    'and redisplay the page

    'Check the required fields again
    If Session("m_entry_type") = "Person" Then
      tblName = "Baby_Contact"
      fldSize = 6
    Else
      tblName = "Baby_Contact_Organization"
      fldSize = 1
    End If
    ' The array alternates rule names and values, so it needs twice as many slots as there are
    ' pairs. With fldSize 6 the upper bound is 11, giving slots 0 to 11, which matches what
    ' getRequiredFields writes.
    Dim fields(fldSize * 2 - 1) As Object
    getRequiredFields(fields)
    ' A non-empty result names the missing fields with pipe separators. Those pipes become literal
    ' \n sequences for the message shown to the user.
    Dim sMissingFields As String = Common.checkRequiredFields(tblName, sessionContext.Site.Id, CurrentFacility(sessionContext), Guid.Empty, sessionContext.User.Id, fields, Session)

    If sMissingFields <> "" Then
      sMissingFields = getPrettyRequiredFieldNames(sMissingFields)
      Dim sMsg As String = sMissingFields.Replace("|", "\n")
      showRequiredFieldsMessage(sMsg, HttpContext.Current.Response)
      AddEditContact1.ShowRoles(True)
      Exit Sub
    End If

    Add = CType(ViewState("add"), Boolean)
    ' The opener is refreshed and the popup closed only when Save returns True; otherwise the
    ' popup stays open.
    If AddEditContact1.Save(Add) Then
      Common.RefreshParent(HttpContext.Current.Response, "")
      Common.CloseWindow(HttpContext.Current.Response)
    End If
  End Sub

  ''' <summary>
  ''' Fills flds in place: each even slot gets a rule name and the following odd slot gets the
  ''' control's current value. It uses the same m_entry_type test as btnSave_Click, so the array
  ''' sizes match.
  ''' </summary>
  Private Sub getRequiredFields(ByRef flds As Object())
    If Session("m_entry_type") = "Person" Then
      flds(0) = "Contact_Address_Required" : flds(1) = AddEditContact1.PersonOrParty.PersonInfo.Address
      flds(2) = "Contact_City_Required" : flds(3) = AddEditContact1.PersonOrParty.PersonInfo.City
      flds(4) = "Contact_Firstname_Required" : flds(5) = AddEditContact1.PersonOrParty.PersonInfo.FirstName
      flds(6) = "Contact_Lastname_Required" : flds(7) = AddEditContact1.PersonOrParty.PersonInfo.LastName
      flds(8) = "Contact_Phone_Required" : flds(9) = AddEditContact1.PersonOrParty.PersonInfo.Phone
      flds(10) = "Contact_Zip_Required" : flds(11) = AddEditContact1.PersonOrParty.PersonInfo.Zip
    Else
      flds(0) = "Contact_Organization_Required" : flds(1) = AddEditContact1.PersonOrParty.PartyInfo.Organization
    End If
  End Sub

  ''' <summary>
  ''' Closes the popup without saving and without refreshing the opener.
  ''' </summary>
  Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    'Put user code to handle the Cancel button's Click event here
    CloseWindow(HttpContext.Current.Response)
  End Sub
End Class
