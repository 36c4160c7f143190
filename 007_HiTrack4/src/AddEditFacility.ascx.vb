Imports System.Web.UI.WebControls
Imports HiTrack_4.BusinessLayer

''' <summary>
''' Name, code, type, list visibility and protocol of a facility, for the facility pop-up: a new one
''' when the query string's fmode is 0, else the one its fid names. The host's Save button calls Save.
''' </summary>
Public Class AddEditFacility
    Inherits System.Web.UI.UserControl

    ''' <summary>
    ''' A missing fmode counts as add mode, as does "0"; any other value, such as "1", means edit,
    ''' and fid must then hold a Guid string.
    ''' </summary>
    Private Function IsAdd() As Boolean
        Return Request.QueryString("fmode") Is Nothing OrElse Request.QueryString("fmode") = "0"
    End Function

    ''' <summary>
    ''' A new business object is built on each call from the session's user name and timeout, so the
    ''' "sessionContext" entry must be present.
    ''' </summary>
    Private Function FacilityBL() As Facility
        Dim sc As SessionContext = CType(Session("sessionContext"), SessionContext)
        Return New Facility(Common.ConnectionString, sc.User.Name, sc.DatabaseTimeout)
    End Function

    ''' <summary>
    ''' Kept in ViewState so the protocol loaded on the first request is still known on the postback
    ''' that calls Save; it is Guid.Empty in add mode or when the facility has no protocol.
    ''' </summary>
    Private Property CurrentProtocol() As Guid
        Get
            If ViewState("CurrentProtocol") Is Nothing Then Return Guid.Empty
            Return CType(ViewState("CurrentProtocol"), Guid)
        End Get
        Set(ByVal Value As Guid)
            ViewState("CurrentProtocol") = Value
        End Set
    End Property

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sc As SessionContext = CType(Session("sessionContext"), SessionContext)
        ' Controls are filled only on the first request, so posted user edits are not overwritten;
        ' without a session context nothing is loaded.
        If IsPostBack OrElse sc Is Nothing Then Exit Sub
        Dim fac As Facility = FacilityBL()
        ' Both lists are filled before the add-mode exit, so a new facility also gets a type and
        ' protocol choice.
        Common.SetupDropDownList(ddlFacilityType, fac.GetFacilityTypes(), "Facility_Type", "description", "code", String.Empty, String.Empty)
        Dim protocols As DataSet = fac.GetProtocolDDL()
        Common.SetupDropDownList(ddlProtocol, protocols.Tables(0).DefaultView, "protocol_name", "id", String.Empty, String.Empty)
        If IsAdd() Then Exit Sub

        ' New Guid throws on a malformed fid, and that exception is not caught here.
        Dim id As New Guid(Request.QueryString("fid"))
        ' The whole facility list is loaded and filtered in memory on the id in its standard
        ' hyphenated form.
        Dim rows() As DataRow = fac.FacilityList().Tables("Facility").Select("id = '" & id.ToString & "'")
        If rows.Length = 0 Then
            lblMessage.Text = "The facility was not found."
            Exit Sub
        End If
        txtName.Text = rows(0)("party_name").ToString
        txtAltId.Text = rows(0)("alt_id").ToString
        ' Visibility is stored as "1" or something else; Save writes back 1 or 0 from this box.
        cbShowInList.Checked = rows(0)("visibility").ToString = "1"
        Common.SetDDLIndexForValue(ddlFacilityType, rows(0)("facility_type").ToString, 0)
        Dim used As DataTable = CType(fac.GetProtocolsForFacility(id, True), DataSet).Tables("Protocol_used_by_Facility")
        If used.Rows.Count > 0 Then
            ' Only the first row is taken as the current protocol; Save compares the selection
            ' against it.
            CurrentProtocol = CType(used.Rows(0)("protocol_id"), Guid)
            Common.SetDDLIndexForValue(ddlProtocol, CurrentProtocol.ToString, 0)
        End If
    End Sub

    ''' <summary>The facility code as stored: letters, digits, "-" and "_" only; Nothing when none are left.</summary>
    Public Shared Function CleanAltId(ByVal text As String) As Object
        ' Every character outside letters, digits, "_" and "-" is dropped, so " AB 12/x-" becomes
        ' "AB12x-"; a null text is treated as empty.
        Dim kept As String = System.Text.RegularExpressions.Regex.Replace(If(text, String.Empty), "[^A-Za-z0-9_\-]", String.Empty)
        ' With nothing left, DBNull.Value is returned rather than Nothing, so the value can go
        ' straight into the field table.
        If kept = String.Empty Then Return DBNull.Value
        Return kept
    End Function

    ''' <summary>Adds or changes the facility; False with the reason shown when it is not valid or not saved.</summary>
    Public Function Save() As Boolean
        Dim sc As SessionContext = CType(Session("sessionContext"), SessionContext)
        lblMessage.Text = String.Empty
        ' The name is required after trimming, so a name of spaces only is refused.
        If txtName.Text.Trim = String.Empty Then
            lblMessage.Text = "Please enter the facility's name."
            Return False
        End If
        Dim fac As Facility = FacilityBL()
        Dim id As Guid = Guid.Empty
        ' Guid.Empty in add mode, else the edited facility's id, both passed to the duplicate
        ' check.
        If Not IsAdd() Then id = New Guid(Request.QueryString("fid"))
        Dim alt_id As Object = CleanAltId(txtAltId.Text)
        ' A DBNull code is passed to the check as an empty string.
        If fac.FacilityNameExists(txtName.Text.Trim, id, If(IsDBNull(alt_id), String.Empty, CStr(alt_id))) Then
            lblMessage.Text = "Another facility has this name or code."
            Return False
        End If
        ' visibility becomes 1 or 0, and aggregate_site_id is always written as DBNull.
        Dim flds As Hashtable = BusinessLayer.Common.Hash("party_name", txtName.Text.Trim, "alt_id", alt_id, "change_user_id", sc.User.Name, _
            "visibility", IIf(cbShowInList.Checked, 1, 0), "facility_type", ddlFacilityType.SelectedValue, "aggregate_site_id", DBNull.Value)
        Try
            fac.FacilityList()
            If IsAdd() Then
                ' id now holds the new facility's id, so the user right and protocol change below
                ' apply to it.
                id = fac.AddFacility(flds)
                ' The user who adds a facility may work in it at once.
                Dim users As New UserMaintainence(Common.ConnectionString, sc.User.Name, sc.DatabaseTimeout)
                users.AddFacilityRightForUser(sc.User.Id, id, sc.User.Name)
            Else
                ' The id is added to the fields only for a modify; an add gets its id back from
                ' AddFacility.
                flds("id") = id
                fac.ModifyFacility(flds)
            End If
            ' The protocol changes only when one is selected and it differs from CurrentProtocol;
            ' in add mode CurrentProtocol is Guid.Empty, so any selection counts.
            If ddlProtocol.SelectedValue <> String.Empty AndAlso Not New Guid(ddlProtocol.SelectedValue).Equals(CurrentProtocol) Then
                ' A failed change only shows a pop-up; Save still returns True.
                If Not fac.ChangeDefaultProtocolForFacility(id, CurrentProtocol, New Guid(ddlProtocol.SelectedValue), ddlProtocol.SelectedItem.Text) Then
                    Common.PopupMessage(Response, "Could not change protocols!")
                End If
            End If
            Return True
        Catch ex As Exception
            ' The exception text is HTML-encoded before it goes into the label.
            lblMessage.Text = Server.HtmlEncode(ex.Message)
            Return False
        End Try
    End Function
End Class
