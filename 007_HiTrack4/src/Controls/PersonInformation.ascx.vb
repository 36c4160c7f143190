Imports System.Web.UI.WebControls
Imports HiTrack_4.BusinessLayer

Namespace Controls
''' <summary>
''' Name, birth date, gender, races, address and phone of one person, shown and saved through
''' PersonInfo. PersonId picks the person (Guid.Empty for a new one); the control loads it before
''' it is drawn whenever the id changed.
''' </summary>
Public Class PersonInformation
    Inherits System.Web.UI.UserControl

    ''' <summary>The person's races; public so a host can lock it.</summary>
    Public WithEvents multiRace As CheckBoxList

    ''' <summary>
    ''' Raised from cbDeceased's change handler with the box's new state. It arrives on the change's
    ''' own postback only while AutoPostBack is left on.
    ''' </summary>
    Public Event DeceasedCheckedChanged(ByVal Checked As Boolean)

    ''' <summary>
    ''' Gender and race lists are filled only on the first request and kept by ViewState afterwards.
    ''' Page_Load runs before PreRender, so the items exist when LoadPerson looks them up.
    ''' </summary>
    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not IsPostBack Then
            ddlGender.Items.Clear()
            ddlGender.Items.Add(New ListItem(String.Empty, String.Empty))
            ddlGender.Items.Add(New ListItem("Female", "F"))
            ddlGender.Items.Add(New ListItem("Male", "M"))
            ddlGender.Items.Add(New ListItem("Unknown", "U"))
            ' Without a session context the race list stays empty, and LoadPerson then finds no
            ' races to tick.
            Dim bl As PersonInfo = Info()
            If bl IsNot Nothing Then
                Dim races As DataSet = bl.GetPersonRaceDDL()
                multiRace.DataSource = races.Tables(0)
                multiRace.DataTextField = "description"
                multiRace.DataValueField = "code"
                multiRace.DataBind()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same rule as PartyInformation: the person is reloaded only when PersonId (Session) differs
    ''' from LoadedId (ViewState). This happens after the host's event handlers have run.
    ''' </summary>
    Private Sub Page_PreRender(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.PreRender
        If Not PersonId.Equals(LoadedId) Then LoadPerson(PersonId)
    End Sub

    Private Function Info() As PersonInfo
        Dim sc As SessionContext = CType(Session("sessionContext"), SessionContext)
        If sc Is Nothing Then Return Nothing
        Return New PersonInfo(Common.ConnectionString, sc.User.Name, sc.DatabaseTimeout)
    End Function

    ''' <summary>
    ''' Keyed by ClientID, so each instance keeps its own id in Session across pages; it is
    ''' Guid.Empty when unset.
    ''' </summary>
    Public Property PersonId() As Guid
        Get
            If Session("PersonInformation_id" & ClientID) Is Nothing Then Return Guid.Empty
            Return CType(Session("PersonInformation_id" & ClientID), Guid)
        End Get
        Set(ByVal Value As Guid)
            Session("PersonInformation_id" & ClientID) = Value
        End Set
    End Property

    ''' <summary>
    ''' The id whose data the boxes now show, kept only across postbacks of this page.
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
    ''' Kept from load to save; Guid.Empty means none and leaves the column out of GetPersonFields.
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
    ''' A missing entry reads as False through CBool.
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
    ''' Date.MinValue until a person is loaded or saved; LoadPerson removes it before each load.
    ''' </summary>
    Public ReadOnly Property ChangeDate() As Date
        Get
            If ViewState("ChangeDate") Is Nothing Then Return Date.MinValue
            Return CDate(ViewState("ChangeDate"))
        End Get
    End Property

    ''' <summary>
    ''' Only enables or disables the checkbox; there is no getter.
    ''' </summary>
    Public WriteOnly Property DeceasedEnabled() As Boolean
        Set(ByVal Value As Boolean)
            cbDeceased.Enabled = Value
        End Set
    End Property

    Public ReadOnly Property LastName() As String
        Get
            Return txtLastName.Text.Trim
        End Get
    End Property

    Public ReadOnly Property FirstName() As String
        Get
            Return txtFirstName.Text.Trim
        End Get
    End Property

    Public ReadOnly Property AltId() As String
        Get
            Return txtAltId.Text.Trim
        End Get
    End Property

    Public ReadOnly Property Address() As String
        Get
            Return txtAddress.Text.Trim
        End Get
    End Property

    Public ReadOnly Property City() As String
        Get
            Return txtCity.Text.Trim
        End Get
    End Property

    Public ReadOnly Property Zip() As String
        Get
            Return txtZip.Text.Trim
        End Get
    End Property

    Public ReadOnly Property Phone() As String
        Get
            Return txtPhone.Text.Trim
        End Get
    End Property

    ''' <summary>The birth date entered, or Date.MinValue when none or not a date.</summary>
    Public ReadOnly Property DOB() As Date
        Get
            Dim d As Date
            ' TryParse uses the server's culture, so "13/01/2000" parses only where day-first
            ' dates are the local format.
            If Date.TryParse(txtDOB.Text.Trim, d) Then Return d
            Return Date.MinValue
        End Get
    End Property

    ''' <summary>Marks the boxes a contact must fill (all of them, or only the last name).</summary>
    Public Sub MarkRequired(ByVal last_name_only As Boolean)
        ' Index 0 must stay the last name box, since the loop below colours only index 0 when
        ' last_name_only is set.
        Dim boxes() As TextBox = New TextBox() {txtLastName, txtFirstName, txtAddress, txtCity, txtZip, txtPhone}
        Dim sc As SessionContext = CType(Session("sessionContext"), SessionContext)
        ' The colour comes from the Required_Field_Color setting for this site, facility and user,
        ' and is decoded from its stored text.
        Dim reqcolor As Drawing.Color = BusinessLayer.Common.DecodeColorFromParameterValue(sc.Facility.Settings.RequestSettingValue("Required_Field_Color", sc.Site.Id, sc.Facility.Id, Guid.Empty, sc.User.Id, False))
        For i As Integer = 0 To boxes.Length - 1
            If i = 0 OrElse Not last_name_only Then boxes(i).BackColor = reqcolor
        Next
    End Sub

    Public Sub DisableDeceasedPostBack()
        ' Lets a host stop the deceased box from posting back on its own, so
        ' DeceasedCheckedChanged then waits for the next postback.
        cbDeceased.AutoPostBack = False
    End Sub

    Public Sub RefreshControl()
        LoadPerson(PersonId)
    End Sub

    ''' <summary>
    ''' Drops the stored person id so the next PreRender shows empty fields. The second key is built
    ''' from ID, not ClientID.
    ''' </summary>
    Public Sub ClearSessions()
        Session.Remove("PersonInformation_id" & ClientID)
        Session.Remove("person_info_searched" & ID)
    End Sub

    ''' <summary>Shows the stored person id, or empty fields for Guid.Empty.</summary>
    Public Sub LoadPerson(ByVal id As Guid)
        ' Every box and choice is reset first, so a new id, a missing session or an unknown id
        ' leaves nothing from the previous person.
        For Each t As TextBox In New TextBox() {txtLastName, txtFirstName, txtMiddleName, txtDOB, txtAltId, txtAddress, txtCity, txtState, txtZip, txtPhone}
            t.Text = String.Empty
        Next
        ' SelectedIndex -1 clears the choice; on rendering, the dropdown falls back to its first
        ' item, the blank one.
        ddlGender.SelectedIndex = -1
        cbDeceased.Checked = False
        multiRace.ClearSelection()
        ' Set before any early exit so PreRender does not retry the same id.
        LoadedId = id
        ViewState.Remove("ChangeDate")
        If id.Equals(Guid.Empty) Then Exit Sub
        Dim bl As PersonInfo = Info()
        If bl Is Nothing Then Exit Sub

        Dim person As DataTable = bl.GetPerson(BusinessLayer.Common.Hash("person_id", id)).Tables("Person")
        If person.Rows.Count = 0 Then Exit Sub
        Dim p As DataRow = person.Rows(0)
        txtLastName.Text = p("last_name").ToString
        txtFirstName.Text = p("first_name").ToString
        txtMiddleName.Text = p("middle_names").ToString
        txtAltId.Text = p("alt_id").ToString
        ' A birth date is shown only when year, month and day are all stored; a partial date shows
        ' nothing.
        If Not IsDBNull(p("birthdate_yr")) AndAlso Not IsDBNull(p("birthdate_mo")) AndAlso Not IsDBNull(p("birthdate_dy")) Then
            txtDOB.Text = New Date(CInt(p("birthdate_yr")), CInt(p("birthdate_mo")), CInt(p("birthdate_dy"))).ToShortDateString
        End If
        ' Looked up by value, so a stored code outside F, M and U leaves the blank choice
        ' selected.
        Dim gender As ListItem = ddlGender.Items.FindByValue(p("gender").ToString)
        If gender IsNot Nothing Then ddlGender.SelectedValue = gender.Value
        ' Only a stored "Y" ticks the box; null, "N" or anything else leaves it clear.
        cbDeceased.Checked = p("deceased").ToString = "Y"
        ' A null role leaves SystemUseType at its previous value.
        If Not IsDBNull(p("system_use_type")) Then SystemUseType = CType(p("system_use_type"), Guid)
        ViewState("ChangeDate") = bl.ChangeDate

        ' Only the first address and first phone row are shown; Save updates those same first
        ' rows.
        Dim addr As DataTable = bl.GetAddress(BusinessLayer.Common.Hash("party_id", id)).Tables("Address")
        If addr.Rows.Count > 0 Then
            txtAddress.Text = addr.Rows(0)("line_1").ToString
            txtCity.Text = addr.Rows(0)("city").ToString
            txtState.Text = addr.Rows(0)("state").ToString
            txtZip.Text = addr.Rows(0)("zip").ToString
        End If
        Dim phone_rows As DataTable = bl.GetPhoneNumber(BusinessLayer.Common.Hash("party_id", id)).Tables("Phone_Number")
        If phone_rows.Rows.Count > 0 Then txtPhone.Text = phone_rows.Rows(0)("ph_number").ToString

        ' Stored race codes are matched against the values bound from GetPersonRaceDDL's code
        ' column. Codes missing from the list are skipped silently.
        Dim races As New PersonHasRaceDataSet(Common.ConnectionString)
        races.Fill(BusinessLayer.Common.Hash("person_id", id), "procPersonHasRaceSelect")
        For Each r As DataRow In CType(races, DataSet).Tables("procPersonHasRaceSelect").Rows
            Dim item As ListItem = multiRace.Items.FindByValue(r("race_code").ToString)
            If item IsNot Nothing Then item.Selected = True
        Next
    End Sub

    ''' <summary>Checks what the entry needs before saving; shows the problems and returns False.</summary>
    Public Function ValidateBeforeSave() As Boolean
        Dim problems As String = String.Empty
        ' An empty birth date is allowed; a typed one must parse and must not be after today.
        If txtDOB.Text.Trim <> String.Empty Then
            If DOB = Date.MinValue Then
                problems &= "The date of birth is not a date.\n"
            ElseIf DOB > Date.Today Then
                problems &= "The date of birth cannot be in the future.\n"
            End If
        End If
        ' Digits are counted over the raw text, so separators are ignored: "555-1234" has seven
        ' and passes, "555-12" has five and fails.
        Dim digits As Integer = 0
        For Each c As Char In txtPhone.Text
            If Char.IsDigit(c) Then digits += 1
        Next
        If txtPhone.Text.Trim <> String.Empty AndAlso digits < 7 Then problems &= "The phone number needs at least seven digits.\n"
        If problems = String.Empty Then Return True
        ' In VB the "\n" text is a backslash and an n, not a line break. The label gets spaces
        ' instead, and PopupMessage receives the text unchanged.
        lblError.Text = problems.Replace("\n", " ")
        Common.PopupMessage(Response, problems)
        Return False
    End Function

    ''' <summary>The person's fields as name, value pairs (the columns of the Person table).</summary>
    Public Function GetPersonFields() As Object()
        Dim sc As SessionContext = CType(Session("sessionContext"), SessionContext)
        Dim fields As New ArrayList
        ' Alternating names and values that Save turns into a Hashtable. An empty alternate id is
        ' written as DBNull, the blank gender choice as an empty string, and deceased as "Y" or
        ' "N".
        fields.AddRange(New Object() {"last_name", LastName, "first_name", FirstName, "middle_names", txtMiddleName.Text.Trim, _
            "alt_id", IIf(AltId = String.Empty, DBNull.Value, AltId), "gender", ddlGender.SelectedValue, "deceased", IIf(cbDeceased.Checked, "Y", "N"), _
            "is_person", "Y", "change_user_id", sc.User.Name})
        ' Left out when no role is known, so Guid.Empty is never written.
        If Not SystemUseType.Equals(Guid.Empty) Then fields.AddRange(New Object() {"system_use_type", SystemUseType})
        ' A valid date is stored split into year, month and day; 3/7/1990 gives 1990, 3 and 7 on
        ' an en-US server.
        If DOB <> Date.MinValue Then
            fields.AddRange(New Object() {"birthdate_yr", DOB.Year, "birthdate_mo", DOB.Month, "birthdate_dy", DOB.Day})
        Else
            ' Nulls are sent explicitly, so clearing the box clears a stored birth date rather
            ' than keeping it.
            fields.AddRange(New Object() {"birthdate_yr", DBNull.Value, "birthdate_mo", DBNull.Value, "birthdate_dy", DBNull.Value})
        End If
        Return fields.ToArray
    End Function

    ''' <summary>
    ''' Adds the person when id is Guid.Empty (id then holds the new one) or changes it, with its
    ''' address, phone and races. False with the reason shown when the entry is not valid or the
    ''' save fails.
    ''' </summary>
    Public Function Save(ByRef id As Guid) As Boolean
        ' Validation comes first, so a bad birth date or phone is reported even when the last name
        ' is also missing.
        If Not ValidateBeforeSave() Then Return False
        If LastName = String.Empty Then
            Common.PopupMessage(Response, "Please enter a last name.")
            Return False
        End If
        Dim sc As SessionContext = CType(Session("sessionContext"), SessionContext)
        Dim bl As PersonInfo = Info()
        Try
            Dim flds As Hashtable = Common.CreateHashTableFromNameValueObjArray(GetPersonFields())
            ' Guid.Empty means a new person; AddPerson's id comes back through the ByRef parameter
            ' and is used by every step below.
            If id.Equals(Guid.Empty) Then
                id = bl.AddPerson(flds, sc.Facility.Id)
            Else
                ' The result is discarded; the call is made for its effect on bl before
                ' ModifyPerson. LoadPerson reads bl.ChangeDate after the same call.
                bl.GetPerson(BusinessLayer.Common.Hash("person_id", id))
                flds("id") = id
                bl.ModifyPerson(flds, sc.Facility.Id)
            End If

            Dim addr As DataTable = bl.GetAddress(BusinessLayer.Common.Hash("party_id", id)).Tables("Address")
            Dim addr_flds As Hashtable = BusinessLayer.Common.Hash("party_id", id, "line_1", Address, "city", City, "state", txtState.Text.Trim, "zip", Zip, "change_user_id", sc.User.Name)
            ' An existing first address is always rewritten, even with blank boxes. A new one is
            ' added only when address, city or zip has text, so a state alone adds no row.
            If addr.Rows.Count > 0 Then
                addr_flds("id") = addr.Rows(0)("id")
                bl.ModifyAddress(addr_flds)
            ElseIf Address & City & Zip <> String.Empty Then
                bl.AddAddress(addr_flds)
            End If
            Dim phone_rows As DataTable = bl.GetPhoneNumber(BusinessLayer.Common.Hash("party_id", id)).Tables("Phone_Number")
            Dim phone_flds As Hashtable = BusinessLayer.Common.Hash("party_id", id, "ph_number", Phone, "change_user_id", sc.User.Name)
            ' An existing number is overwritten, even with an empty entry; a new row is added only
            ' for a non-empty one.
            If phone_rows.Rows.Count > 0 Then
                phone_flds("id") = phone_rows.Rows(0)("id")
                bl.ModifyPhoneNumber(phone_flds)
            ElseIf Phone <> String.Empty Then
                bl.AddPhoneNumber(phone_flds)
            End If

            ' The stored races are replaced by the ticked ones.
            Dim races As New PersonHasRaceDataSet(Common.ConnectionString)
            ' Session variables are set before Fill so the update below runs with the user's name
            ' and timeout.
            races.SetSessionVariables(sc.User.Name, sc.DatabaseTimeout)
            races.Fill(BusinessLayer.Common.Hash("person_id", id), "procPersonHasRaceSelect")
            Dim race_table As DataTable = CType(races, DataSet).Tables("procPersonHasRaceSelect")
            ' Deleting marks the loaded rows for removal; Update below then deletes them and
            ' inserts the new rows in one pass.
            For Each r As DataRow In race_table.Rows
                r.Delete()
            Next
            For Each item As ListItem In multiRace.Items
                If item.Selected Then
                    Dim r As DataRow = race_table.NewRow
                    r("person_id") = id
                    ' The list values must be Guid strings; a value that is not one throws here
                    ' and fails the save.
                    r("race_code") = New Guid(item.Value)
                    race_table.Rows.Add(r)
                End If
            Next
            ' Nothing is written for races until this call; an exception before it leaves the
            ' stored races unchanged.
            races.Update()

            ' Both ids now equal the saved one, so PreRender does not reload, and a new person's
            ' id becomes the control's id.
            PersonId = id
            LoadedId = id
            ViewState("ChangeDate") = bl.ChangeDate
            Return True
        Catch ex As Exception
            ' Any failure lands here, possibly after the person row was already added, in which
            ' case id holds the new id. The message is encoded for the label and for the pop-up.
            lblError.Text = Server.HtmlEncode(ex.Message)
            Common.PopupMessage(Response, "The person could not be saved.\n\n" & Common.SafeEncodeHTML(ex.Message))
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Passes only the new checked state; the host decides what a deceased person changes.
    ''' </summary>
    Private Sub cbDeceased_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDeceased.CheckedChanged
        RaiseEvent DeceasedCheckedChanged(cbDeceased.Checked)
    End Sub
End Class
End Namespace
