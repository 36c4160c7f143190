' Runs a popup user control for adding or editing either a medical person or an organization,
' based on values held in session. Page_Load reads the record id and entry type, shows the person
' or the party sub-control, and builds the Add/Edit title. On first view, Page_PreRender then
' loads that sub-control and its facility assignments. btnSave_Click checks the facility selection
' and duplicates, saves through the visible sub-control, stores the facility assignments, and then
' refreshes the opener page and closes the popup.
Imports HiTrack_4.BusinessLayer
Public Class AddEditMedicalPerson
    Inherits System.Web.UI.UserControl

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#Region " Web Form Designer Generated Code "

    ''' <summary>
    ''' Id of the record being edited, read again from session on every request; Guid.Empty means a
    ''' new record.
    ''' </summary>
    Private m_PersonOrPartyId As System.Guid

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Dim sessionContext As SessionContext = CType(Session("sessionContext"), SessionContext)
        ' If ValidateSessionForPopUp returns False, the rest of the load is skipped.
        If (Not ValidateSessionForPopUp(False, sessionContext, Response)) Then Exit Sub

        'For IE 6 to alert with dialog box on "OnPropertyChange"
        If Not IsPostBack Then
            ' Either event on the hidden field posts back as a btnSave click, so client script can
            ' trigger a save by changing hidSave.
            hidSave.Attributes.Add("onpropertychange", Me.Page.ClientScript.GetPostBackEventReference(btnSave, String.Empty))
            hidSave.Attributes.Add("onchange", Me.Page.ClientScript.GetPostBackEventReference(btnSave, String.Empty))
        End If


        ' A missing session entry converts to Guid.Empty, which the title check below treats as
        ' Add.
        m_PersonOrPartyId = CType(Session("m_PersonOrPartyId"), System.Guid)

        ' The id is copied onto the session's Party or Person. altid is captured only on the first
        ' load, so postbacks keep the original value.
        If Session("m_entry_type") = "Organization" Then
            Session("sessionContext").Party.Id = m_PersonOrPartyId
            med_person.Visible = False
            med_party.Visible = True
            If Not IsPostBack Then Session("altid") = med_party.AltId
        Else
            Session("sessionContext").Person.Id = m_PersonOrPartyId
            med_person.Visible = True
            med_party.Visible = False
            If Not IsPostBack Then Session("altid") = med_person.AltId
        End If

        ' IsNothing is always False for a Guid, so only Guid.Empty selects Add.
        If IsNothing(m_PersonOrPartyId) OrElse m_PersonOrPartyId.Equals(Guid.Empty) Then
            lblTitle.Text = "Add "
        Else
            lblTitle.Text = "Edit "
        End If

        Dim mt As String = Request.QueryString("mt")

        ' mt is matched against four fixed role ids. An unmatched GUID leaves the title as just
        ' 'Add ' or 'Edit ', and a malformed one makes the Guid constructor throw.
        If mt <> "" Then
            Dim physician_id As System.Guid = New System.Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59641")
            Dim audiologist_id As System.Guid = New System.Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59642")
            Dim screener_id As System.Guid = New System.Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59648")
            Dim eisc_id As System.Guid = New System.Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59651")

            Dim mt_id As Guid = New System.Guid(mt)

            If mt_id.Equals(physician_id) Then
                lblTitle.Text &= "Physician"
            ElseIf mt_id.Equals(screener_id) Then
                lblTitle.Text &= "Screener"
            ElseIf mt_id.Equals(audiologist_id) Then
                lblTitle.Text &= "Audiologist"
            ElseIf mt_id.Equals(eisc_id) Then
                lblTitle.Text &= "Early Intervention Service Coordinator"
            End If
        End If

        lblTitle.Visible = True
    End Sub

    Private Sub Page_PreRender(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.PreRender

        ' Runs only on first view so postbacks keep what the user typed. An empty id defaults the
        ' assignment to the current facility; otherwise the saved assignment and change date are
        ' loaded.
        If Not Session("sessionContext") Is Nothing And Not IsPostBack Then
            If Session("m_entry_type") = "Organization" Then
                med_party.PartyId = CType(Session("sessionContext").Party.Id, System.Guid)
                ' mt is parsed again here, so a missing mt throws.
                med_party.SystemUseType = New System.Guid(Request.QueryString("mt"))
                If Session("sessionContext").Party.Id.Equals(System.Guid.Empty) Then
                    FacilityAssignment1.SetFacilityAssignment(Session("sessionContext").Facility.Id, True)
                    lblMChangeDate.Text = ""
                Else
                    FacilityAssignment1.LoadFacilityAssignmentForParty(CType(Session("sessionContext").Party.Id, System.Guid))
                    lblMChangeDate.Text = "Change Date: " & med_party.ChangeDate.ToShortDateString
                End If
            Else
                med_person.PersonId = CType(Session("sessionContext").Person.Id, System.Guid)
                med_person.SystemUseType = New System.Guid(Request.QueryString("mt"))
                If Session("sessionContext").Person.Id.Equals(System.Guid.Empty) Then
                    FacilityAssignment1.SetFacilityAssignment(Session("sessionContext").Facility.Id, True)
                    lblMChangeDate.Text = ""
                Else
                    FacilityAssignment1.LoadFacilityAssignmentForParty(CType(Session("sessionContext").Person.Id, System.Guid))
                    lblMChangeDate.Text = "Change Date: " & med_person.ChangeDate.ToShortDateString
                End If
            End If
        End If

    End Sub


#End Region

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        If (Not ValidateSessionForPopUp(False, CType(Session("sessionContext"), SessionContext), Response)) Then Exit Sub

        Dim sessionContext As SessionContext = CType(Session("sessionContext"), SessionContext)
        Dim apply_to_all_facilities As Boolean
        Dim result As Boolean
        Dim bNewRecord As Boolean
        bNewRecord = False

        apply_to_all_facilities = False
        result = False

        ' Whether this is a new record is read back from the title set in Page_Load.
        If lblTitle.Text.IndexOf("Add ") > -1 Then bNewRecord = True


        If Not FacilityAssignment1.AtLeastOneFacilitySelected Then
            PopupMessage(Response, "Please assign at least one facility to this entry.")
            Exit Sub
        End If

        Dim party_fields As Object()
        Dim system_use_type As Guid
        Try
            Dim dup_facility_name As String = ""
            If Session("m_entry_type") = "Organization" Then
                system_use_type = med_party.SystemUseType
                party_fields = med_party.GetPartyFields
            Else
                system_use_type = med_person.SystemUseType
                party_fields = med_person.GetPersonFields
            End If

            ' The sub-control's field array is turned into a hashtable and checked against the
            ' selected facilities; a match reports the clashing facility and stops the save.
            If FacilityAssignment1.DuplicateAltIDExistsAtSelectedFacilities(m_PersonOrPartyId, system_use_type, CreateHashTableFromNameValueObjArray(party_fields), dup_facility_name) Then
                PopupMessage(Response, "This entry already exists at one of the facilities selected:" & SafeEncodeHTML(dup_facility_name))
                Exit Sub
            End If
        Catch ex As Exception
            ' A failure of the check itself only shows a message; the save below still runs.
            PopupMessage(Response, "Could not check for dups." & SafeEncodeHTML(ex.Message))
        End Try

        ' The sub-control made visible in Page_Load, according to m_entry_type, decides which save
        ' runs.
        If med_person.Visible Then
            result = med_person.Save(m_PersonOrPartyId)
        Else
            result = med_party.Save(m_PersonOrPartyId)
        End If


        If result Then

            ' These session values are set for other pages to read; nothing here reads them.
            Session("Setup_SelectedTab") = 5
            Session("MedicalPerson_Refresh") = True
            ' An assignment failure is reported, but the opener is still refreshed and the window
            ' closed.
            Try
                FacilityAssignment1.SaveFacilityAssignmentForParty(m_PersonOrPartyId, bNewRecord, sessionContext.Facility.Id)
            Catch ex As Exception
                PopupMessage(Response, "Could not assign Facilities." & SafeEncodeHTML(ex.Message))
            End Try

            ' Same id that Page_Load titles as Physician; only for it is the current facility's
            ' doctor list reloaded.
            If system_use_type.Equals(New Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59641")) Then

                Dim facility As facility = CType(GetBLObject("Facility", Session), Facility)
                sessionContext.Facility.FacilityDoctors = facility.PrimaryCareProviders(sessionContext.Facility.Id)
                facility = Nothing

            End If

        ' Resubmits the opener's first form so the parent page reloads; this and the close happen
        ' only after a successful save.
        Response.Write("<script language='Javascript'>window.opener.document.forms[0].submit();</script>")
        CloseWindow(Response)
        End If

    End Sub

    ''' <summary>
    ''' Closes without saving, clearing the person id and this control's search state in session.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        med_person.PersonId = Guid.Empty

        Session.Remove("UsePersonId")
        Session.Remove("person_info_searched" & med_person.ID)


        CloseWindow(Response)
    End Sub


    ''' <summary>
    ''' Returns advanced detail HTML for the session's current person, or an empty string when the
    ''' session check fails.
    ''' </summary>
    Function getAdvancedDetails() As String

        Dim sessionContext As SessionContext = CType(Session("sessionContext"), SessionContext)
        If Not ValidateSessionForPopUp(False, sessionContext, Response) Then Return String.Empty


        Dim babyDetail As BusinessLayer.babyDetail = CType(GetBLObject("BabyDetail", Session), BusinessLayer.babyDetail)


        Return GetAdvancedDetailHTMLForParty(babyDetail, sessionContext.Person.Id, True, sessionContext.Person.Name, sessionContext.DatabaseTimeout)


    End Function

End Class
