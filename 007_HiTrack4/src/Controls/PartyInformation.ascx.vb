Imports System.Web.UI.WebControls
Imports HiTrack_4.BusinessLayer

Namespace Controls
''' <summary>
''' Name, address and phone of one organization (a party that is not a person), shown and saved
''' through PartyInfo. PartyId picks it (Guid.Empty for a new one); the control loads it before it
''' is drawn whenever the id changed.
''' </summary>
Public Class PartyInformation
    Inherits System.Web.UI.UserControl

    ''' <summary>
    ''' PartyId lives in Session and LoadedId in ViewState, so a reload happens only when a host has
    ''' pointed the control at another party since this page last drew it. For example, LoadedId
    ''' Empty with PartyId set to a stored id loads that party, while two Empty ids leave the blank
    ''' boxes alone. Doing this in PreRender lets a host change PartyId in its own event handlers
    ''' first.
    ''' </summary>
    Private Sub Page_PreRender(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.PreRender
        If Not PartyId.Equals(LoadedId) Then LoadParty(PartyId)
    End Sub

    ''' <summary>
    ''' Builds the business object from the session context; with no context it returns Nothing, and
    ''' LoadParty then leaves the boxes empty.
    ''' </summary>
    Private Function Info() As PartyInfo
        Dim sc As SessionContext = CType(Session("sessionContext"), SessionContext)
        If sc Is Nothing Then Return Nothing
        Return New PartyInfo(Common.ConnectionString, sc.User.Name, sc.DatabaseTimeout)
    End Function

    ''' <summary>
    ''' Keyed by ClientID, so two instances on one page keep separate ids. The value stays in the
    ''' user's Session across pages until it is replaced; it is Guid.Empty when never set.
    ''' </summary>
    Public Property PartyId() As Guid
        Get
            If Session("PartyInformation_id" & ClientID) Is Nothing Then Return Guid.Empty
            Return CType(Session("PartyInformation_id" & ClientID), Guid)
        End Get
        Set(ByVal Value As Guid)
            Session("PartyInformation_id" & ClientID) = Value
        End Set
    End Property

    ''' <summary>
    ''' The id whose data the boxes now show. It is kept in ViewState, so it lasts only across
    ''' postbacks of the same page.
    ''' </summary>
    Private Property LoadedId() As Guid
        Get
            If ViewState("LoadedId") Is Nothing Then Return Guid.Empty
            Return CType(ViewState("LoadedId"), Guid)
        End Get
        Set(ByVal Value As Guid)
            ViewState("LoadedId") = Value
        End Set
    End Property

    ''' <summary>
    ''' Carried from load to save so that GetPartyFields writes it back; Guid.Empty means none.
    ''' </summary>
    Public Property SystemUseType() As Guid
        Get
            If ViewState("SystemUseType") Is Nothing Then Return Guid.Empty
            Return CType(ViewState("SystemUseType"), Guid)
        End Get
        Set(ByVal Value As Guid)
            ViewState("SystemUseType") = Value
        End Set
    End Property

    ''' <summary>
    ''' A missing ViewState entry reads as False through CBool.
    ''' </summary>
    Public Property IsPrimaryContact() As Boolean
        Get
            Return CBool(ViewState("IsPrimaryContact"))
        End Get
        Set(ByVal Value As Boolean)
            ViewState("IsPrimaryContact") = Value
        End Set
    End Property

    ''' <summary>
    ''' Date.MinValue until a party is loaded or saved.
    ''' </summary>
    Public ReadOnly Property ChangeDate() As Date
        Get
            If ViewState("ChangeDate") Is Nothing Then Return Date.MinValue
            Return CDate(ViewState("ChangeDate"))
        End Get
    End Property

    Public ReadOnly Property Organization() As String
        Get
            Return txtOrganization.Text.Trim
        End Get
    End Property

    Public ReadOnly Property AltId() As String
        Get
            Return txtAltId.Text.Trim
        End Get
    End Property

    ''' <summary>Shows the stored party id, or empty fields for Guid.Empty.</summary>
    Public Sub LoadParty(ByVal id As Guid)
        ' Clearing first means a new id, a missing session or an id with no row all end with empty
        ' boxes, never the previous party's text.
        For Each t As TextBox In New TextBox() {txtOrganization, txtAltId, txtAddress, txtCity, txtState, txtZip, txtPhone}
            t.Text = String.Empty
        Next
        ' Set before any early exit so PreRender does not retry the same id on every request.
        LoadedId = id
        ' Removed so a blank or failed load never keeps the previous party's change date.
        ViewState.Remove("ChangeDate")
        If id.Equals(Guid.Empty) Then Exit Sub
        Dim bl As PartyInfo = Info()
        If bl Is Nothing Then Exit Sub
        ' If no row comes back, the boxes stay blank and SystemUseType keeps its old value.
        Dim party As DataTable = bl.GetPartyInfo(BusinessLayer.Common.Hash("id", id)).Tables("procPartySelect")
        If party.Rows.Count = 0 Then Exit Sub
        txtOrganization.Text = party.Rows(0)("party_name").ToString
        txtAltId.Text = party.Rows(0)("alt_id").ToString
        If Not IsDBNull(party.Rows(0)("system_use_type")) Then SystemUseType = CType(party.Rows(0)("system_use_type"), Guid)
        ViewState("ChangeDate") = bl.ChangeDate
        Dim addr As DataTable = bl.GetAddress(BusinessLayer.Common.Hash("party_id", id)).Tables("Address")
        ' Only the first address row and the first phone row are shown, and Save updates only
        ' those same first rows.
        If addr.Rows.Count > 0 Then
            txtAddress.Text = addr.Rows(0)("line_1").ToString
            txtCity.Text = addr.Rows(0)("city").ToString
            txtState.Text = addr.Rows(0)("state").ToString
            txtZip.Text = addr.Rows(0)("zip").ToString
        End If
        Dim phone_rows As DataTable = bl.GetPhoneNumber(BusinessLayer.Common.Hash("party_id", id)).Tables("Phone_Number")
        If phone_rows.Rows.Count > 0 Then txtPhone.Text = phone_rows.Rows(0)("ph_number").ToString
    End Sub

    ''' <summary>The party's fields as name, value pairs (the columns of the Party table).</summary>
    Public Function GetPartyFields() As Object()
        Dim sc As SessionContext = CType(Session("sessionContext"), SessionContext)
        Dim fields As New ArrayList
        ' A flat list of alternating names and values that Save turns into a Hashtable. An empty
        ' alternate id goes in as DBNull, not an empty string.
        fields.AddRange(New Object() {"party_name", Organization, "alt_id", IIf(AltId = String.Empty, DBNull.Value, AltId), "change_user_id", sc.User.Name})
        ' Left out when no role is known, so a save never writes Guid.Empty into that column.
        If Not SystemUseType.Equals(Guid.Empty) Then fields.AddRange(New Object() {"system_use_type", SystemUseType})
        Return fields.ToArray
    End Function

    ''' <summary>
    ''' Adds the party when id is Guid.Empty (id then holds the new one) or changes it, with its
    ''' address and phone. False with the reason shown when the name is missing or the save fails.
    ''' </summary>
    Public Function Save(ByRef id As Guid) As Boolean
        ' Checked before any database call, so a missing name touches nothing.
        If Organization = String.Empty Then
            Common.PopupMessage(Response, "Please enter the organization's name.")
            Return False
        End If
        Dim sc As SessionContext = CType(Session("sessionContext"), SessionContext)
        Dim bl As PartyInfo = Info()
        Try
            Dim flds As Hashtable = Common.CreateHashTableFromNameValueObjArray(GetPartyFields())
            ' Guid.Empty marks a new organization; AddParty returns its id, which the ByRef
            ' parameter passes back and the address and phone steps below use.
            If id.Equals(Guid.Empty) Then
                ' The party row takes no null visibility; a new organization is shown, as a new person is.
                flds("visibility") = 1S
                id = bl.AddParty(flds, sc.Facility.Id)
            Else
                ' The result is discarded; the call is made for its effect on bl before
                ' ModifyParty. LoadParty reads bl.ChangeDate after this same call.
                bl.GetPartyInfo(BusinessLayer.Common.Hash("id", id))
                flds("id") = id
                bl.ModifyParty(flds, sc.Facility.Id)
            End If
            Dim addr As DataTable = bl.GetAddress(BusinessLayer.Common.Hash("party_id", id)).Tables("Address")
            Dim addr_flds As Hashtable = BusinessLayer.Common.Hash("party_id", id, "line_1", txtAddress.Text.Trim, "city", txtCity.Text.Trim, "state", txtState.Text.Trim, "zip", txtZip.Text.Trim, "change_user_id", sc.User.Name)
            ' An existing first address is always rewritten, even with blank boxes. A new one is
            ' added only when address, city or zip has text, so entering a state alone, such as
            ' "OH", adds no row.
            If addr.Rows.Count > 0 Then
                addr_flds("id") = addr.Rows(0)("id")
                bl.ModifyAddress(addr_flds)
            ElseIf txtAddress.Text.Trim & txtCity.Text.Trim & txtZip.Text.Trim <> String.Empty Then
                bl.AddAddress(addr_flds)
            End If
            Dim phone_rows As DataTable = bl.GetPhoneNumber(BusinessLayer.Common.Hash("party_id", id)).Tables("Phone_Number")
            Dim phone_flds As Hashtable = BusinessLayer.Common.Hash("party_id", id, "ph_number", txtPhone.Text.Trim, "change_user_id", sc.User.Name)
            ' Same rule as the address: an existing number is overwritten, even with an empty
            ' entry, and a row is added only for a non-empty one.
            If phone_rows.Rows.Count > 0 Then
                phone_flds("id") = phone_rows.Rows(0)("id")
                bl.ModifyPhoneNumber(phone_flds)
            ElseIf txtPhone.Text.Trim <> String.Empty Then
                bl.AddPhoneNumber(phone_flds)
            End If
            ' Setting both ids to the saved one keeps PreRender from reloading, and a new party's
            ' id becomes the control's id.
            PartyId = id
            LoadedId = id
            ViewState("ChangeDate") = bl.ChangeDate
            Return True
        Catch ex As Exception
            lblError.Text = Server.HtmlEncode(ex.Message)
            Common.PopupMessage(Response, "The organization could not be saved.\n\n" & Common.SafeEncodeHTML(ex.Message))
            Return False
        End Try
    End Function
End Class
End Namespace
