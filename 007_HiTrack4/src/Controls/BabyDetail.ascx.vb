' Edits one baby's demographic record, its primary contact, primary care provider, races,
' insurance type and deceased state, for both adding a new baby and editing an existing one. The
' babyMode query string picks the mode. On the first request, Page_Load creates the business
' objects and caches the race dataset in session. The PreRender handler then fills the lists,
' loads or defaults every field, and colours the required fields. On postback, btnSave_Click runs
' the steps in a fixed order: checkBabyInfo validates and parses the numeric boxes into fields,
' saveBabyInfo inserts or updates the baby, then saves insurance, tracking status, risks and
' races, saveContacts fixes the contact roles, and the protocol is updated before redirecting to
' the list. State shared across requests lives in Session (mode, weight units, primary contact id,
' race dataset) and ViewState (deceased flag, primary care provider).
Imports System.Drawing
Imports System.Web.UI.WebControls
Imports HiTrack_4.BusinessLayer.Context


Namespace Controls

    Partial Public Class babyDetail
        Inherits System.Web.UI.UserControl
        ''' <summary>
        ''' Parsed from the ICU days box by checkBabyInfo and read by saveBabyInfo in the same
        ''' request, so validation must run before saving; if the box is empty the field keeps its
        ''' default 0, because the control object is new on every request.
        ''' </summary>
        Private intICUDays As Byte
        ''' <summary>
        ''' Birth weight in grams, parsed from txtWeight by checkBabyInfo; Int16 limits the text to
        ''' 32767 before the range check is applied.
        ''' </summary>
        Private intWeight As Int16
        ''' <summary>
        ''' Gestational age parsed by checkBabyInfo; an empty box leaves 0, which saveBabyInfo
        ''' passes on unchanged, unlike ICU days, which gets -1.
        ''' </summary>
        Private intGestAge As Byte
        ''' <summary>
        ''' Reloaded from Session("sessionContext") at the start of every Page_Load; every other
        ''' method reads user, site, facility, protocol and baby ids from it, so nothing here can
        ''' run before Page_Load.
        ''' </summary>
        Protected sc As SessionContext

        ''' <summary>
        ''' Only assigned on the first request or on demand; on postback it starts as Nothing, which
        ''' is why the save path fetches it again before use.
        ''' </summary>
        Private BabyDetail1 As HiTrack_4.BusinessLayer.babyDetail
        Private m_RiskIndicator As HiTrack_4.BusinessLayer.RiskIndicators
        Private m_Contact As HiTrack_4.BusinessLayer.Contacts
        Private m_Facility As HiTrack_4.BusinessLayer.Facility
        ''' <summary>
        ''' Mirrored in Session("m_PrimaryContactId") so it survives postbacks; saveContacts falls
        ''' back to it when the contact save returns no id.
        ''' </summary>
        Private m_PrimaryContactId As Guid
        ''' <summary>
        ''' Mirrored in ViewState("m_PrimaryCareProvider"); saveBabyInfo overwrites it from the
        ''' physician list before saveContacts reads it.
        ''' </summary>
        Private m_PrimaryCareProvider As Guid

        Protected birthDate As HTDateBox
        Protected calDeceased As HTDateBox


        ''' <summary>
        ''' Holds "required" after any failed validation or save, exception text after a failed
        ''' load, and is emptied only when checkBabyInfo passes.
        ''' </summary>
        Protected strErrors As String

        ''' <summary>
        ''' Holds the notes table moved out of the demographics dataset, so the preview text can be
        ''' taken from it.
        ''' </summary>
        Private dsBabyNotes As BusinessLayer.PropertyDataSet
        ''' <summary>
        ''' Number of characters of the note shown in the preview link before "..." is appended.
        ''' </summary>
        Const NOTES_PREV_LEN As Int16 = 50

        Private m_CodeTable As hitrack_4.BusinessLayer.CodeTable
        ''' <summary>
        ''' Kept in session between requests; LoadRace fills it to display the races and SaveRace
        ''' refills it to rewrite them.
        ''' </summary>
        Private personHasRace As hitrack_4.BusinessLayer.PersonHasRaceDataSet

        ''' <summary>
        ''' Fetched on every Page_Load; saveBabyInfo uses it only when the deceased flag changes and
        ''' then sets it to Nothing.
        ''' </summary>
        Private WithEvents ProtEng As BusinessLayer.BabyTransitions
        Private Settings As BusinessLayer.Settings

#Region " Web Form Designer Generated Code "

        'This call is required by the Web Form Designer.
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

        End Sub

        'NOTE: The following procedure is required by the Web Form Designer
        'It can be modified using the Web Form Designer.  
        'Do not modify it using the code editor.
        Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
            'CODEGEN: This method call is required by the Web Form Designer
            'Do not modify it using the code editor.
            InitializeComponent()
        End Sub

#End Region


        ''' <summary>
        ''' Runs on every request, before the PreRender handler that fills the fields, so the
        ''' objects and permissions it sets up are in place when the form is populated.
        ''' </summary>
        Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

            ' Add a baby greys the notes link; Mono still runs a disabled link's onclick, so it gets none there.
            If Request.QueryString("babyMode") <> "new" Then lnkNotePreview.Attributes.Add("onClick", "window.open('Popups/AddEditProperties.aspx?mode=baby', null, 'width=1000,height=720,directories=no,location=no,menubar=no,scrollbars=yes,status=yes,toolbar=no,resizable=yes');")
            ' All five numeric inputs get the same keypress filter: pounds, ounces, grams, ICU
            ' days and gestational age.
            txtPounds.Attributes.Add("onKeyPress", "return validatenum();")
            txtOunces.Attributes.Add("onKeyPress", "return validatenum();")
            txtWeight.Attributes.Add("onKeyPress", "return validatenum();")
            txtICUDays.Attributes.Add("onKeyPress", "return validatenum();")
            txtGestAge.Attributes.Add("onKeyPress", "return validatenum();")

            ' Must come before any branch below, because both the first-load setup and the
            ' permission checks read the user and facility from sc.
            sc = CType(Session("sessionContext"), SessionContext)


            ' Objects built here exist only for this request; on postback only the race dataset
            ' comes back, from session.
            If Not IsPostBack Then

                'This baby detail would have already been turned on, let's now create it by setting the dataset.
                ' datasets are keyed with the control ID to allow multiple instances of this control.
                Me.personHasRace = New hitrack_4.BusinessLayer.PersonHasRaceDataSet(Common.ConnectionString)
                ' Passes the current user name and database timeout to the dataset before any Fill
                ' or Update call on it.
                Me.personHasRace.SetSessionVariables(sc.User.Name, sc.DatabaseTimeout)

                'Place dataset into session to persist beyond the first process.

                Session("BabyDetail_personHasRace_" & Me.ID) = Me.personHasRace

                ' set_up_PCPProvider only reads ids that an earlier request stored; the other
                ' three create the business objects that set_up_DropDownList and
                ' showBabyInfoForEdit use later in this same request.
                Call set_up_PCPProvider()
                Call set_up_BabyDetail()
                Call set_up_WSContact()
                Call set_up_WSFacility()
            Else
                'Retrieve the dataset from session on postback.

                Me.personHasRace = CType(Session("BabyDetail_personHasRace_" & Me.ID), HiTrack_4.BusinessLayer.PersonHasRaceDataSet)
            End If

            ' limit the deceased date calendar to today
            calDeceased.SetLimitEndRangeFromDate(DateTime.Now.Date)

            'assume no edit and disallow edit
            btnSave.Visible = False
            'Let's see if you can edit this.

            Dim editMode As Boolean = (Request.QueryString("babyMode") = "new")

            ' Save is shown in add mode only when the user may add records, and in edit mode only
            ' when the user may edit them; otherwise it stays hidden from the line above.
            If (editMode And sc.User.AllowUserToAddRecords) Then
                btnSave.Visible = True
            End If

            ' Any babyMode other than "new", including a missing one, counts as edit mode here.
            If (editMode = False And sc.User.AllowUserToEditRecords) Then

                btnSave.Visible = True
            End If

            ' The protocol object is requested for the current facility on every request, because
            ' a postback needs it when the deceased state changes.
            Me.ProtEng = CType(Common.GetBLObject("BabyTransitions", Session, sc.Facility.Id), BusinessLayer.BabyTransitions)
            ' Clears a notes filter left in session, so the notes popup opened from this control
            ' starts unfiltered.
            If Not Session("Notes_Property_Name_Filter") Is Nothing Then Session.Remove("Notes_Property_Name_Filter")
        End Sub

        ''' <summary>
        ''' Although named PreLoad, it handles PreRender, so it runs after Page_Load and after any
        ''' click handler; the business objects from Page_Load already exist on the first request.
        ''' </summary>
        Private Sub Page_PreLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.PreRender

            If Not IsPostBack Then
                ' Only the first request fills lists and fields; on postback the controls keep
                ' their posted values and are not reloaded.
                Session("m_entry_type") = "Person"
                Call set_up_DropDownList()
                Call set_up_BabyInfo()

            End If
        End Sub

        ''' <summary>
        ''' Gets the names of the required fields for the Baby_Demographics area, then paints the
        ''' matching controls in the facility's required-field colour with black text.
        ''' </summary>
        Private Sub ColorRequiredFields()
            Dim reqs As String

            ' Dim reqFields(43) makes 44 slots, indexes 0 to 43, which getRequiredFields fills as
            ' 22 name/value pairs.
            Dim field_count As Integer = 43
            Dim reqFields(field_count) As Object

            Call getRequiredFields(reqFields)
            ' Returns the required field names joined by "|"; each name is matched against the
            ' Case labels below, and names without a label are ignored.
            reqs = Common.getRequiredFieldsForArea("Baby_Demographics", sc.Site.Id, sc.Facility.Id, Guid.Empty, sc.User.Id, reqFields, Session)
            Dim individualFields() As String

            Dim DoTheseAlso As Boolean = False

            ' The colour comes from the Required_Field_Color setting for this site, facility and
            ' user, decoded into a Color.
            Dim reqcolor As Color = BusinessLayer.Common.DecodeColorFromParameterValue(sc.Facility.Settings.RequestSettingValue("Required_Field_Color", sc.Site.Id, sc.Facility.Id, Guid.Empty, sc.User.Id, DoTheseAlso))

            Dim i As Int16
            ' For example "Baby_DOB_Required|Baby_Gender_Required" splits into two names, which
            ' colour the birth date and the gender list.
            individualFields = reqs.Split(CChar("|"))
            For i = 0 To individualFields.Length - 1
                Select Case individualFields(i)

                    Case "Baby_BirthHosp_Required"
                        lckBirthFacility.BackColor = reqcolor
                        lckBirthFacility.ForeColor = System.Drawing.Color.Black
                    Case "Baby_MedicalID_Required"
                        txtMedicalID.BackColor = reqcolor
                        txtMedicalID.ForeColor = Drawing.Color.Black
                    Case "Baby_DOB_Required"
                        Me.birthDate.ForeColor = System.Drawing.Color.Black
                        Me.birthDate.BackColor = reqcolor
                    Case "Baby_Lastname_Required"
                        txtLastName.BackColor = reqcolor
                        txtLastName.ForeColor = System.Drawing.Color.Black
                    Case "Baby_Firstname_Required"
                        txtFirstName.BackColor = reqcolor
                        txtFirstName.ForeColor = System.Drawing.Color.Black
                    Case "Baby_Birthtime_Required"
                        ddlHour.BackColor = reqcolor
                        ddlMinute.BackColor = reqcolor
                        ddlHour.ForeColor = System.Drawing.Color.Black
                        ddlMinute.ForeColor = System.Drawing.Color.Black

                    Case "Baby_Birthweight_Required"
                        txtWeight.BackColor = reqcolor
                        txtPounds.BackColor = reqcolor
                        txtOunces.BackColor = reqcolor
                        txtWeight.ForeColor = System.Drawing.Color.Black
                        txtPounds.ForeColor = System.Drawing.Color.Black
                        txtOunces.ForeColor = System.Drawing.Color.Black

                    Case "Baby_Alternate_ID_Required"
                        txtNHS.BackColor = reqcolor
                        txtNHS.ForeColor = System.Drawing.Color.Black
                    Case "Baby_Middlename_Required"
                        txtMiddleName.BackColor = reqcolor
                        txtMiddleName.ForeColor = System.Drawing.Color.Black
                    Case "Baby_Birth_Order_Required"
                        ddlOrder.BackColor = reqcolor
                        ddlOrder.ForeColor = System.Drawing.Color.Black
                    Case "Baby_Nursery_Required"
                        lckNursery.BackColor = reqcolor
                        lckNursery.ForeColor = System.Drawing.Color.Black
                    Case "Baby_Physician_Required"
                        lckPhysician.BackColor = reqcolor
                        lckPhysician.ForeColor = System.Drawing.Color.Black
                    Case "Baby_Gender_Required"
                        ddlGender.BackColor = reqcolor
                        ddlGender.ForeColor = System.Drawing.Color.Black
                    Case "Baby_Race_Required"
                        ' The race picker exposes its own colour property instead of
                        ' BackColor/ForeColor.
                        multiRace.BackColorForControl = reqcolor
                    Case "Baby_Gest_Age_Required"
                        txtGestAge.BackColor = reqcolor
                        txtGestAge.ForeColor = System.Drawing.Color.Black
                    Case "Baby_ICU_Days_Required"
                        txtICUDays.BackColor = reqcolor
                        txtICUDays.ForeColor = System.Drawing.Color.Black
                End Select
            Next i

            'primary contact
            Primary_Contact.ColorContactRequiredFields()
        End Sub

        ''' <summary>
        ''' Restores ids stored by an earlier request, if any; when a key is missing, the field
        ''' keeps Guid.Empty.
        ''' </summary>
        Private Sub set_up_PCPProvider()
            If Not IsNothing(Session("m_PrimaryContactId")) Then
                m_PrimaryContactId = CType(Session("m_PrimaryContactId"), Guid)
            End If
            If Not IsNothing(ViewState("m_PrimaryCareProvider")) Then
                m_PrimaryCareProvider = CType(ViewState("m_PrimaryCareProvider"), Guid)
            End If
        End Sub
        ''' <summary>
        ''' Gets the baby business object through the shared factory in Common, keyed by name and
        ''' session.
        ''' </summary>
        Private Sub set_up_BabyDetail()

            ' setup baby detail object
            BabyDetail1 = CType(Common.GetBLObject("BabyDetail", Session), HiTrack_4.BusinessLayer.babyDetail)

        End Sub

        ''' <summary>
        ''' The extra arguments 2, "B" and "A" are passed in the same way at each of the other
        ''' Contacts lookups, so the instances match.
        ''' </summary>
        Private Sub set_up_WSContact()
            ' setup contacts object
            m_Contact = CType(Common.GetBLObject("Contacts", Session, 2, "B", "A"), HiTrack_4.BusinessLayer.Contacts)
        End Sub

        ''' <summary>
        ''' Gets the facility business object; the rest of the file reads facility data through
        ''' sc.Facility instead.
        ''' </summary>
        Private Sub set_up_WSFacility()


            ' setup facility object

            m_Facility = CType(Common.GetBLObject("Facility", Session), HiTrack_4.BusinessLayer.Facility)
        End Sub

        ''' <summary>
        ''' Needs BabyDetail1 from Page_Load; the datasets it binds come from the current protocol
        ''' and facility.
        ''' </summary>
        Private Sub set_up_DropDownList()

            'Load dropdown data.
            BabyDetailDataSet1 = BabyDetail1.fillDropDownList(sc.Protocol.Id)

            'Nursery.
            lckNursery.SetParameters(BabyDetailDataSet1.Tables("nursery"), "[blank]", System.Guid.Empty, "description", "code")

            'Birth Facility.
            lckBirthFacility.SetParameters(BabyDetailDataSet1.Tables("procBabyAddSelectFacility"), "party_name", "id")

            'Insurance.
            lckInsurance.SetParameters(BabyDetailDataSet1.Tables("Insurance_Type"), "[blank]", System.Guid.Empty, "description", "code")

            'Hour.
            For j As Integer = 0 To 23
                ' Items are added in order 00 to 23, so the selected index equals the hour;
                ' saveBabyInfo and checkBabyInfo add the index as hours to the birth date.
                ddlHour.Items.Add(New ListItem(Format(j, "00")))
            Next

            'Minute.
            For j As Integer = 0 To 59
                ' Likewise 00 to 59, so selecting index 30 adds 30 minutes to the birth time.
                ddlMinute.Items.Add(New ListItem(Format(j, "00")))
            Next

            'New lockable dropdown box.
            Dim ds_doc As DataSet = sc.Facility.FacilityDoctors
            ' Doctors come from the facility's PCP table, with a "[blank]" entry valued
            ' Guid.Empty; getRequiredFields treats text starting with "[blank]" as empty.
            lckPhysician.SetParameters(ds_doc.Tables("PCP"), "[blank]", System.Guid.Empty, "FullName", "id")

        End Sub

        ''' <summary>
        ''' Picks the weight units, records the mode in session for the save path, fills the fields
        ''' for add or edit, and colours the required fields last so the colouring applies to the
        ''' final state of the controls.
        ''' </summary>
        Private Sub set_up_BabyInfo()
            Dim msgMode As String = Request.QueryString("babyMode")
            Dim false_ As Boolean
            Settings = sc.Facility.Settings
            Dim mySetting As String = ""
            ' The setting is read for the facility that CurrentFacility returns, so when a baby is
            ' already set, that baby's responsible facility decides the units.
            mySetting = Settings.RequestSettingValue("Birth_Weight_In_Pounds", sc.Site.Id, CurrentFacility, Guid.Empty, sc.User.Id, false_)
            If mySetting <> "Y" Then
                txtPounds.Visible = False
                txtOunces.Visible = False
                txtWeight.Visible = True
                lblLbsOz.Visible = False
                lblGrams.Visible = True

            Else
                txtPounds.Visible = True
                txtOunces.Visible = True
                txtWeight.Visible = False
                lblLbsOz.Visible = True
                lblGrams.Visible = False
            End If
            ' Stored so that checkBabyInfo on a later postback knows whether to rebuild grams from
            ' pounds and ounces.
            Session("PoundsAndOunces") = mySetting

            ' The session values set here are what btnSave_Click reads on postback, not the query
            ' string.
            If msgMode = "new" Then
                Session("babyMode") = "add"
                ' Stored in session as False for a new baby and True for an existing one; nothing
                ' else in this control reads it back.
                Session("m_DeceasedEnabled") = False
                Primary_Contact.PersonInfo.PersonId = Guid.Empty

                Call showBabyInfoForAdd()
            Else
                Session("babyMode") = "edit"
                Session("m_DeceasedEnabled") = True

                Call showBabyInfoForEdit()
            End If

            ' Runs after the add or edit fill, so it sees the final values of the controls.
            Call ColorRequiredFields()
        End Sub

        ''' <summary>
        ''' Builds three race tables for the picker: assigned visible races, assigned races that are
        ''' no longer visible, and the pool of visible races still available.
        ''' </summary>
        Public Sub LoadRace(ByVal IsNewBaby As Boolean)

            Dim dr As DataRow
            Dim drs As DataRow()
            ' The full race code table is loaded; each clone below copies its columns but none of
            ' its rows.
            Me.m_CodeTable = CType(Common.GetBLObject("CodeTable", Session, Common.ConnectionString), hitrack_4.BusinessLayer.CodeTable)
            Dim ds_codepool As DataSet = m_CodeTable.getFullCodeTableList("Race")
            Dim ds_assigned As New DataSet
            Dim ds_unassigned As New DataSet
            Dim ht As Hashtable

            ' ds_assigned and ds_unassigned start empty with the same schema, so rows from the
            ' code pool can be copied across by ItemArray.
            ds_assigned.Tables.Add(ds_codepool.Tables(0).Clone())
            ds_unassigned.Tables.Add(ds_codepool.Tables(0).Clone())
            If Not IsNewBaby Then

                ht = New Hashtable
                ht.Add("person_id", sc.Baby.Id)
                ' Loads the baby's stored race codes through the session dataset, which SaveRace
                ' later reuses.
                Me.personHasRace.Fill(ht, "procPersonHasRaceSelect")
                For Each dr In CType(Me.personHasRace, BusinessLayer.DataAccess.dsPersonHasRace).Tables(0).Rows
                    ' Looks up each stored race code in the code pool; a code missing from the
                    ' pool gets a popup and is skipped, and more than one match also gets a popup
                    ' but uses the first.
                    drs = ds_codepool.Tables(0).Select("code='" & dr("race_code").ToString & "'")
                    If drs.Length <> 1 Then
                        Common.PopupMessage(Response, "Did not find expected Race Code '" & dr("race_code").ToString & "' in the system Race table.")
                    End If
                    If drs.Length = 0 Then Continue For
                    ' Hidden races the baby already has go to the unassigned table, so SaveRace
                    ' can write them back unchanged even though the user cannot pick them.
                    If Convert.ToInt16(drs(0)("visibility")) <> 1 Then 'The race is no longer visible, we want to save it
                        Dim drNew As DataRow
                        drNew = ds_unassigned.Tables(0).NewRow


                        drNew.ItemArray = drs(0).ItemArray
                        ds_unassigned.Tables(0).Rows.Add(drNew)
                    Else

                        Dim drNew As DataRow
                        drNew = ds_assigned.Tables(0).NewRow
                        drNew.ItemArray = drs(0).ItemArray
                        ds_assigned.Tables(0).Rows.Add(drNew)
                    End If

                Next

                'Loop through values in db and remove from full list
                For Each dr In ds_assigned.Tables(0).Rows

                    ' Removes each assigned code from the pool so it is not offered twice;
                    ' Select(...)(0) expects the code to be in the pool, which the lookup above
                    ' ensured.
                    ds_codepool.Tables(0).Rows.Remove(ds_codepool.Tables(0).Select("code = '" & dr("code").ToString & "'")(0))
                Next
                For Each dr In ds_unassigned.Tables(0).Rows

                    ds_codepool.Tables(0).Rows.Remove(ds_codepool.Tables(0).Select("code = '" & dr("code").ToString & "'")(0))
                Next
            End If

            ' Then drops the remaining hidden races, so the pool offers only visible, unassigned
            ' ones.
            drs = ds_codepool.Tables(0).Select("visibility=0")
            'Remove races that are not visible from the CodePool 
            For Each dr In drs
                ds_codepool.Tables(0).Rows.Remove(dr)
            Next

            ' The picker returns the assigned rows through GetInGroup and the hidden ones through
            ' GetNotVisible, which SaveRace reads.
            multiRace.BindData(ds_assigned.Tables(0), ds_codepool.Tables(0), ds_unassigned.Tables(0), "description", "code", "Assigned Races", "Unassigned Races", "Races", True, True)

        End Sub

        ''' <summary>
        ''' Sets defaults for a new baby: first list items, no physician or nursery, birth facility
        ''' and insurance from settings, today as birth date, and notes disabled until the first
        ''' save.
        ''' </summary>
        Private Sub showBabyInfoForAdd()
            Dim CurrentFacilityDefault_ As String
            Dim false_ As Boolean = False

            'Select first items in dropdowns: gender and order.
            ddlGender.SelectedIndex = 0
            ddlOrder.SelectedIndex = 0

            'Set time to first blank item.
            ddlHour.SelectedIndex = 0
            ddlMinute.SelectedIndex = 0


            ' True skips reading stored races, since a new baby has none.
            Me.LoadRace(True)

            ' set locking info for nursery/physician level
            lckPhysician.LockingAvailable = False
            ' Index -1 leaves the lockable list with no selection.
            lckPhysician.SelectedIndex = -1


            lckNursery.LockingAvailable = False
            lckNursery.SelectedIndex = -1

            'new lockable dropdown box
            lckBirthFacility.LockingAvailable = False
            'then autofill the Birth Facility defaults to the parent instance
            CurrentFacilityDefault_ = sc.Facility.Settings.RequestSettingValue("Birth_Facility_Auto-Fill", sc.Site.Id, sc.Facility.Id, Guid.Empty, sc.User.Id, false_)
            Dim myRow() As DataRow
            ' When false_ is True after the call or the value is empty, the current facility is
            ' used, unless it stands for a group, in which case nothing is preselected.
            If false_ OrElse CurrentFacilityDefault_ = "" Then
                'no auto-fill, use the current facility unless it represents a group
                If Not sc.Facility.InstanceRepresentsAGroup Then
                    lckBirthFacility.LockedText = sc.Facility.Name
                    lckBirthFacility.SelectedValue = sc.Facility.Id
                End If
            Else
                ' The facility name is matched against the session facility list, with single
                ' quotes doubled for DataTable.Select; for example, a name containing one
                ' apostrophe is written with two.
                myRow = sc.FacilityList.Select("party_name='" & CurrentFacilityDefault_.Replace("'", "''") & "'")
                ' Only an exact single match is used; zero or several matches fall back to the
                ' current facility, unlocked.
                If myRow.Length = 1 Then
                    Dim curr_id As New Guid(myRow(0)("id").ToString)
                    lckBirthFacility.LockedText = CurrentFacilityDefault_
                    lckBirthFacility.SelectedValue = curr_id
                    'Need to unlock the field if it is locked by default
                    If lckBirthFacility.Locked Then
                        ' If the list came up locked, the auto-fill choice is replaced by the
                        ' current facility and the list is unlocked, so the user can change it.
                        lckBirthFacility.SelectedValue = sc.Facility.Id
                        lckBirthFacility.Locked = False
                    End If
                Else
                    ' Reached with zero or several name matches.
                    lckBirthFacility.SelectedValue = sc.Facility.Id
                    lckBirthFacility.Locked = False
                End If
            End If

            'Default the insurance type
            lckInsurance.LockingAvailable = False
            lckInsurance.SelectedIndex = -1

            ' A new baby's birth date defaults to the current date and time on the server.
            birthDate.CalendarDate = DateTime.Now

            ' "N" is the starting deceased flag that saveBabyInfo compares against to decide
            ' whether the tracking status must change.
            ViewState("deceased") = "N"

            'let's find out if we are autoing the insurance type
            Dim myInsuranceDefault As String = ""
            myInsuranceDefault = Settings.RequestSettingValue("Insurance_Auto-Fill", sc.Site.Id, sc.Facility.Id, Guid.Empty, sc.User.Id, false_)
            ' The default insurance is applied by its text, and only when the setting was read and
            ' is not empty; the nursery default below works the same way.
            If Not (false_ OrElse myInsuranceDefault = "") Then
                lckInsurance.SelectedText = myInsuranceDefault
            End If
            If lckInsurance.Locked Then
                lckInsurance.SelectedValue.Equals(System.Guid.Empty)
                lckInsurance.Locked = False
                lckInsurance.LockingAvailable = False
            End If


            'Default the nursery level
            Dim myNurseryDefault As String = ""
            myNurseryDefault = Settings.RequestSettingValue("Nursery_Level_Auto-Fill", sc.Site.Id, sc.Facility.Id, Guid.Empty, sc.User.Id, false_)
            ' Same rule as insurance: the Nursery_Level_Auto-Fill text is applied only when
            ' present, and a locked list is then unlocked and its locking disabled.
            If Not (false_ OrElse myNurseryDefault = "") Then
                lckNursery.SelectedText = myNurseryDefault
            End If
            If lckNursery.Locked Then
                lckNursery.SelectedValue.Equals(System.Guid.Empty)
                lckNursery.Locked = False
                lckNursery.LockingAvailable = False
            End If

            ' The contact shown here is always treated as the primary contact, in both add and
            ' edit mode.
            Primary_Contact.PersonInfo.IsPrimaryContact = True


            'Disable note linking for add mode.
            lnkNotePreview.Enabled = False
            ' The baby has no id yet, and Page_Load attached no onclick in add mode, so notes are
            ' offered only after saving.
            lnkNotePreview.Text = "[Save before entering notes]"

        End Sub

        ''' <summary>
        ''' Loads an existing baby: contacts first, then the detail row, then every field, races,
        ''' insurance, notes preview and the optional view log; a failed load pops up a message and
        ''' stops early.
        ''' </summary>
        Private Sub showBabyInfoForEdit()
            Dim uuid As Guid
            Dim pound_rem As Integer
            Dim ounces As Integer
            Dim deceased_date As DateTime

            ' set up the contacts object if needed
            If IsNothing(m_Contact) Then
                ' On a concurrency retry from saveBabyInfo, the contacts object may not exist yet
                ' in this request, so it is created here.
                m_Contact = CType(Common.GetBLObject("Contacts", Session, 2, "B", "A"), HiTrack_4.BusinessLayer.Contacts)
            End If

            ' retrieve primary contact for baby
            Dim isSortedResults As Boolean = True
            ' An empty GUID from this call means the baby has no primary contact yet; the
            ' ViewState flag below records that.
            Primary_Contact.PersonInfo.PersonId = m_Contact.getPrimaryContact(sc.Baby.Id, isSortedResults)

            ' save the primary contact id in session
            Session("m_PrimaryContactId") = Primary_Contact.PersonInfo.PersonId
            m_PrimaryContactId = CType(Session("m_PrimaryContactId"), Guid)

            ' ViewState("newContact") is True when no primary contact is stored.
            If m_PrimaryContactId.Equals(Guid.Empty) Then
                ViewState("newContact") = True
            Else
                ViewState("newContact") = False
            End If


            ' set up mom check box
            chkMom.Checked = m_Contact.IsContactRole(sc.Baby.Id, Primary_Contact.PersonInfo.PersonId, New Guid("CAAABBBB-FA1C-4398-9230-045D3CE59642"))

            ' set up is primary contact box
            Primary_Contact.PersonInfo.IsPrimaryContact = True

            ' get the primary care provider for this baby
            m_PrimaryCareProvider = m_Contact.getPrimaryCareProvider(sc.Baby.Id, isSortedResults)
            ' Stored in ViewState so the current provider is still known on the postback.
            ViewState("m_PrimaryCareProvider") = m_PrimaryCareProvider

            'Create the instance of the babyDetail object
            If IsNothing(BabyDetail1) Then
                BabyDetail1 = CType(Common.GetBLObject("BabyDetail", Session), HiTrack_4.BusinessLayer.babyDetail)
            End If
            ' On a lookup failure, the exception text is shown and the method returns before any
            ' field is filled.
            Try
                BabyDetailDataSet1 = BabyDetail1.getBabyDetail(sc.Baby.Id, CurrentFacility())
            Catch ex As Exception
                strErrors = strErrors & ex.ToString
                Common.PopupMessage(Response, "An error occured when retrieving the baby information:\n\n" & ex.ToString)
                Return
            End Try
            Dim babyRow As DataRow = Nothing
            Try
                ' An empty result, for example when the baby was removed after being selected,
                ' throws here and leads to the redirect below.
                babyRow = BabyDetailDataSet1.Tables("procBabyDetailSelect").Rows.Item(0)
            Catch
                Common.PopupMessage(Response, "HI*TRACK was unable to load this baby's information.\n\n" & _
                                    "This usually occurs because another user deleted the baby " & _
                                    "after you selected it.\n\n" & _
                                    "You will be returned to the baby list when you click " & _
                                    "OK.")
                ' False keeps Response.Redirect from ending the response, so Exit Sub is needed to
                ' stop filling fields from a missing row.
                Response.Redirect("/HiTrack_4/HiTrack_4_Web_PL/MainPage.aspx?ListStateCode=BBBBBBBB-FA1C-4398-9230-045D3CE59643&ListStateName=Need Inpatient Screen", False)
                Exit Sub
            End Try
            ' A null status is set to the GUID that saveBabyInfo uses for "In_Progress"; non-null
            ' values are stored as they are.
            If babyRow.IsNull("tracking_status") Then
                sc.Baby.TrackingStatus.TrackingStatusCode = New Guid("AD105D1A-B10F-ACE0-0000-000000000001")
            Else
                sc.Baby.TrackingStatus.TrackingStatusCode = CType(babyRow("tracking_status"), Guid)
            End If


            ' The label appears whenever the row's med_id_info column is not null; the column's
            ' content is not shown.
            If Not (babyRow("med_id_info") Is DBNull.Value) Then
                lblMedIdInfo.Text = "Medical ID does not belong to the current facility"
                lblMedIdInfo.Visible = True
            End If

            'Load text from babyDetailDataSet1 into client controls.
            Common.SetTextBoxFromDataRow(txtMedicalID, babyRow, "IDNumber", "")
            Common.SetTextBoxFromDataRow(txtLastName, babyRow, "last_name", "")
            Common.SetTextBoxFromDataRow(txtFirstName, babyRow, "first_name", "")
            Common.SetTextBoxFromDataRow(txtMiddleName, babyRow, "middle_names", "")
            Common.SetTextBoxFromDataRow(txtLocation, babyRow, "current_location", "")
            Common.SetTextBoxFromDataRow(txtICUDays, babyRow, "total_days_in_any_nicu", "")
            Common.SetTextBoxFromDataRow(txtNHS, babyRow, "brn", "")
            Common.SetTextBoxFromDataRow(txtWeight, babyRow, "weight", "")
            ' if not empty, fill pounds and ounces from the grams
            If txtWeight.Text <> "" Then
                ' Converts the stored grams into whole pounds and ounces for the other units'
                ' boxes; both sets of boxes are filled, and set_up_BabyInfo decides which are
                ' visible.
                BusinessLayer.Common.GetWholePoundsAndOuncesFromGrams(Convert.ToInt16(txtWeight.Text), pound_rem, ounces)
                txtPounds.Text = pound_rem.ToString()
                txtOunces.Text = ounces.ToString()
            End If
            Common.SetTextBoxFromDataRow(txtGestAge, babyRow, "gestation_period", "")


            ' For example, a stored 14:30 selects hour index 14 and minute index 30, which matches
            ' the 00-based lists.
            If Not babyRow.IsNull("birth_datetime") Then
                Me.birthDate.CalendarDate = CDate(babyRow("birth_datetime"))
                'set hour
                ddlHour.SelectedIndex = (CDate(babyRow("birth_datetime"))).TimeOfDay.Hours
                'set minute         
                ddlMinute.SelectedIndex = CDate(babyRow("birth_datetime")).TimeOfDay.Minutes
            Else
                ddlHour.SelectedIndex = 0
                ddlMinute.SelectedIndex = 0
            End If


            ' The checkbox starts from the row's deceased column; a deceased tracking status also
            ' checks it, even if the column says otherwise.
            Common.SetCheckBoxFromDataRow(ChkDeceased, babyRow, "deceased", False)
            ' This GUID is the one saveBabyInfo pairs with the "Deceased" tracking status.
            If sc.Baby.TrackingStatus.TrackingStatusCode.Equals(New Guid("AD105D1A-B10F-ACE0-0000-000000000004")) Then
                ViewState("deceased") = "Y"
                ChkDeceased.Checked = True
            End If
            ' ViewState("deceased") ends up holding the row's own deceased value, or "N" when that
            ' is null; saveBabyInfo compares it with the new flag.
            If babyRow.IsNull("deceased") Then
                ViewState("deceased") = "N"
            Else : ViewState("deceased") = babyRow("deceased")
            End If

            ' The deceased date is stored as separate day, month and year columns; all three must
            ' be present to build a date.
            If ChkDeceased.Checked Then
                If (babyRow("deceased_date_dy") IsNot DBNull.Value) And _
                    (babyRow("deceased_date_mo") IsNot DBNull.Value) And _
                    (babyRow("deceased_date_yr") IsNot DBNull.Value) Then

                    Try
                        ' An impossible date, such as month 13, throws; this and the missing-part
                        ' case below both use 1 January 1970 as the marker for a bad date.
                        deceased_date = New DateTime(Convert.ToInt16(babyRow("deceased_date_yr")), Convert.ToInt16(babyRow("deceased_date_mo")), Convert.ToInt16(babyRow("deceased_date_dy")))

                    Catch
                        deceased_date = New DateTime(1970, 1, 1)
                    End Try
                Else
                    deceased_date = New DateTime(1970, 1, 1)
                End If
                ' The marker date triggers a popup asking the user to correct it.
                If deceased_date = New DateTime(1970, 1, 1) Then
                    Common.PopupMessage(Response, "An invalid Deceased Date was loaded from the database.\n\n" & _
                         "Please correct the Deceased Date and save the record.")
                End If
                ' A future date would fall outside the calendar's limit of today set in Page_Load,
                ' so the limit is moved to that date to let it display and be corrected.
                If deceased_date > DateTime.Now.Date Then
                    Common.PopupMessage(Response, "An invalid Deceased Date was loaded from the database.\n\n" & _
                                         "The Deceased Date loaded from the database was '" & deceased_date.ToShortDateString & "'.\nThe Deceased Date cannot be later than the current date.\n\n" & _
                                         "Please correct the Deceased Date and save the record.")

                    ' turn off the calendar limits to allow save and correction of baby
                    ' this is a UI issue only, not a database issue.
                    calDeceased.SetLimitEndRangeFromDate(deceased_date)
                End If

                ' The loaded or marker date is shown; checkBabyInfo later rejects a future date on
                ' save.
                calDeceased.CalendarDate = deceased_date

            End If

            'Monozygotic question.
            If babyRow.IsNull("multiple") Then
                'Default to No.
                ddlOrder.SelectedIndex = 0
            ElseIf CType(babyRow("multiple"), String).Equals("Y") Or CType(babyRow("multiple"), String).Equals("y") Then
                'Set to Y and set the Order.
                ddlOrder.SelectedIndex = CType(babyRow("birth_order"), Integer)
            Else
                'Default to No.
                ddlOrder.SelectedIndex = 0
            End If

            Dim ContactInfoIsAutofilled As Boolean
            ContactInfoIsAutofilled = False
            ' PCP_FullName and PCP_ID come from the detail row; a null id becomes the Guid.Empty
            ' string, which matches the "[blank]" entry.
            lckPhysician.LockedText = babyRow("PCP_FullName").ToString()
            lckPhysician.SelectedValue = IIf(babyRow("PCP_ID") Is DBNull.Value, Guid.Empty.ToString, babyRow("PCP_ID"))


            Common.SetDDLIndexFromDataRow(ddlGender, babyRow, "gender", 0)
            lckNursery.LockedText = babyRow("nursery_desc").ToString
            ' A null nursery code becomes Guid.Empty, matching the "[blank]" nursery entry.
            lckNursery.SelectedValue = IIf(babyRow("nursery_level_code") Is DBNull.Value, Guid.Empty, babyRow("nursery_level_code"))

            ' A null birthing facility leaves the list as bound, with no selection set here.
            If Not babyRow.IsNull("birthing_facility_id") Then
                lckBirthFacility.LockedText = Common.GetFacilityNameFromID(Session, CType(babyRow("birthing_facility_id"), Guid))
                lckBirthFacility.SelectedValue = babyRow("birthing_facility_id")

            End If
            ' False makes LoadRace read the races stored for sc.Baby.Id.
            Me.LoadRace(False)
            ' load insurance
            Dim insuranceDescription As String = String.Empty
            ' uuid and insuranceDescription are set by the call; the selected value and locked
            ' text both come from them.
            BabyDetail1.LoadInsuranceForBaby(sc.Baby.Id, insuranceDescription, uuid, String.Empty, String.Empty)
            Me.lckInsurance.SelectedValue = uuid
            Me.lckInsurance.LockedText = insuranceDescription

            'Change date.
            lblInformation.Text = "Change Date: " + babyRow("change_datetime")
            ' The change date from the row is shown in the information label.
            lblInformation.Visible = True

            'Display note preview text if notes exist.
            If BabyDetailDataSet1.Tables("") IsNot Nothing Then
                lnkNotePreview.Text = "a note"
            End If

            ' The notes table must be moved into dsBabyNotes before ExtractNotePreviewText reads
            ' it.
            PrepareNotePreviewDataTable()
            ExtractNotePreviewText()


            ' See if user wants to log user views.
            If sc.Log_User_Views Then
                ' A failure to log only shows a popup; the form still loads.
                Try

                    sc.Facility.ProtocolEngine.LogUserView(sc.Baby.Id, "Demographics and Contact Info.", sc.User.Name)
                Catch ex As Exception
                    Common.PopupMessage(Response, "Could not log user view:" & ex.Message)
                End Try
            End If
        End Sub

        ''' <summary>
        ''' Moves the notes rows, which arrive in the demographics dataset as procBabyDetailSelect1,
        ''' into a fresh notes dataset under the name procPropertySelect.
        ''' </summary>
        Private Sub PrepareNotePreviewDataTable()

            ' Drops any earlier procPropertySelect table, so the rename below cannot clash with a
            ' table that already exists.
            If BabyDetailDataSet1.Tables.Contains("procPropertySelect") Then
                BabyDetailDataSet1.Tables.Remove("procPropertySelect")
            End If

            ' A new notes dataset is made on each call, so its procPropertySelect table starts
            ' empty.
            dsBabyNotes = New BusinessLayer.PropertyDataSet((Common.ConnectionString))

            If BabyDetailDataSet1.Tables.Contains("procBabyDetailSelect1") Then

                ' The rename lets the table match the name the notes dataset and
                ' ExtractNotePreviewText expect.
                BabyDetailDataSet1.Tables("procBabyDetailSelect1").TableName = "procPropertySelect"

                'Move table from Demographics dataset to Notes dataset.
                CType(dsBabyNotes, BusinessLayer.DataAccess.DsProperty).Tables.Remove("procPropertySelect")
                ' The notes dataset's own table is removed and replaced by a copy of the
                ' demographics one; Copy is needed because a DataTable cannot belong to two
                ' DataSets at once.
                CType(dsBabyNotes, BusinessLayer.DataAccess.DsProperty).Tables.Add(BabyDetailDataSet1.Tables("procPropertySelect").Copy)
            End If

        End Sub

        ''' <summary>
        ''' Picks the text for the notes link: the newest "Baby" note if one exists, otherwise the
        ''' first note as name=value, otherwise the "add notes" prompt.
        ''' </summary>
        Private Sub ExtractNotePreviewText()
            Dim dt_notes As DataTable = CType(dsBabyNotes, BusinessLayer.DataAccess.DsProperty).Tables("procPropertySelect")

            If dt_notes IsNot Nothing AndAlso dt_notes.Rows.Count > 0 Then

                Dim dr_note As DataRow
                dr_note = dt_notes.Rows(0)

                Dim drs_notes As DataRow()
                ' Sorting by change_datetime descending puts the latest "Baby" note first.
                drs_notes = dt_notes.Select("property_name = 'Baby'", "change_datetime desc")

                Dim note_preview As String = ""

                ' For example, two "Baby" notes from different days preview the later one's value.
                If drs_notes.Length > 0 Then


                    dr_note = drs_notes(0)
                    note_preview = Common.NullValueString(dr_note, "value")


                Else
                    ' With no "Baby" note, the first row is used; the check below leaves the
                    ' preview empty for property conversion data.
                    dr_note = dt_notes.Rows(0)
                    ' An empty preview here leads to the "[Click here to add notes]" text.
                    If Not BusinessLayer.Common.IsPropertyConversionData(Common.NullValueString(dr_note, "property_name")) Then
                        note_preview = Common.NullValueString(dr_note, "property_name") + "=" + Common.NullValueString(dr_note, "value")
                    End If
                End If

                Call SetNotePreviewText(note_preview)

            Else
                ' No rows, or a missing table, also shows the add-notes prompt.
                Call SetNotePreviewText(String.Empty)
            End If
        End Sub

        ''' <summary>
        ''' Turns a note into one line of at most NOTES_PREV_LEN characters followed by "...", or
        ''' shows the add-notes prompt when it is empty.
        ''' </summary>
        Private Sub SetNotePreviewText(ByVal note_preview As String)
            If note_preview.Equals(String.Empty) Then
                ' no note exists for property
                Me.lnkNotePreview.Text = "[Click here to add notes]"
            Else
                ' note exists for property
                note_preview = note_preview.Replace(System.Environment.NewLine, " ")
                ' In Visual Basic "\n" is a backslash followed by n, not a newline, so this
                ' replaces that two-character text with a space.
                note_preview = note_preview.Replace("\n", " ")
                ' For example, an 80-character note keeps its first 50 characters, and a
                ' 20-character note keeps all 20; both then get "..." appended.
                note_preview = note_preview.Substring(0, IIf(note_preview.Length > NOTES_PREV_LEN, NOTES_PREV_LEN, note_preview.Length))
                Me.lnkNotePreview.Text = note_preview + "..."
            End If
        End Sub

        ' private method for saving a baby record and reloading a babydetail screen in the event
        ' of a concurrency exception
        Private Function saveBabyInfo(ByVal isNew As Boolean, ByVal BabyID As Guid) As Boolean
            ' The local names do not match what they hold (DEAD_TODAY is the last name,
            ' USER_LAST_CHANGE the first name, NSQ_ID the middle name, ZipC the medical id, Notes
            ' the alternate id); they are passed to insert and update by position.
            Dim tempGuid As Guid
            Dim TempProtocolGuid As Guid
            Dim currentStatusGuid As Guid
            Dim nurseryGuid As Guid
            Dim DECEASED As Char
            Dim newTrackingStatus As TrackingStatusContext
            Dim DEC_DAY_STRING As String
            Dim DEC_MON_STRING As String
            Dim DEC_YEAR_STRING As String
            Dim DEAD_TODAY As String
            Dim FACILITY_ID As Guid
            Dim USER_LAST_CHANGE As [String]
            Dim status As Guid
            Dim BabyArea As String
            Dim Notes As String = ""
            Dim ZipC As String
            Dim ICU_DAYS As Short

            Dim NSQ_ID As String
            Dim DOB As DateTime
            Dim WEIGHT As Int32
            Dim GEST_AGE As Int16
            Dim MULTIPLE As Char
            Dim BIRTH_ORDER As Int16
            Dim SexVar As Char
            Dim birthFacilityID As Guid
            ' Passed to both insert and update as the expected protocol state.
            Dim expected_protocolstate As New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643")

            ' The physician list's selected value becomes the provider that saveContacts reads,
            ' and it is stored in ViewState for later postbacks.
            m_PrimaryCareProvider = New Guid(lckPhysician.SelectedValue.ToString)
            ViewState("m_PrimaryCareProvider") = m_PrimaryCareProvider


            ' Text box values are used as checkBabyInfo left them, already trimmed.
            DEAD_TODAY = txtLastName.Text
            USER_LAST_CHANGE = txtFirstName.Text
            NSQ_ID = txtMiddleName.Text
            ZipC = txtMedicalID.Text
            BabyArea = txtLocation.Text
            GEST_AGE = intGestAge
            ' Empty ICU days is sent as -1; otherwise the value parsed by checkBabyInfo is used.
            If txtICUDays.Text.Trim.Equals("") Then
                ICU_DAYS = -1
            Else
                ICU_DAYS = intICUDays
            End If
            Notes = txtNHS.Text
            ' intWeight is in grams; in pounds mode, checkBabyInfo has already rewritten txtWeight
            ' from pounds and ounces before parsing it.
            WEIGHT = intWeight
            ' The birth time is the calendar date plus the list indexes as hours and minutes; for
            ' example, index 9 and index 5 give 09:05 on that date.
            DOB = birthDate.CalendarDate
            DOB = DateAdd(DateInterval.Hour, ddlHour.SelectedIndex, DOB)
            DOB = DateAdd(DateInterval.Minute, ddlMinute.SelectedIndex, DOB)

            'The reason of not using IIF _
            'is that they both will do before
            'return one of the attributes.
            If ChkDeceased.Checked Then
                ' A checked box sends "Y" with the day, month and year of the deceased date as
                ' separate strings; unchecked sends "N" and three empty strings.
                DECEASED = "Y"c
                ' The target tracking status is prepared here but applied only further down, when
                ' the deceased flag differs from the stored one.
                newTrackingStatus = New TrackingStatusContext("Deceased", New Guid("AD105D1A-B10F-ACE0-0000-000000000004"))
                DEC_DAY_STRING = Me.calDeceased.CalendarDate.Day.ToString
                DEC_MON_STRING = Me.calDeceased.CalendarDate.Month.ToString
                DEC_YEAR_STRING = Me.calDeceased.CalendarDate.Year.ToString

            Else
                DECEASED = "N"c
                ' The same GUID that showBabyInfoForEdit sets for a null tracking status.
                newTrackingStatus = New TrackingStatusContext("In_Progress", New Guid("AD105D1A-B10F-ACE0-0000-000000000001"))
                DEC_DAY_STRING = String.Empty
                DEC_MON_STRING = String.Empty
                DEC_YEAR_STRING = String.Empty
            End If

            ' "multiple" as code(Y/N).
            MULTIPLE = CType(IIf(ddlOrder.SelectedIndex = 0, "N", "Y"), Char)
            ' "birth_order" as Small_Int type.
            BIRTH_ORDER = CType(IIf(ddlOrder.SelectedIndex = 0, -1, ddlOrder.SelectedIndex), Int16)

            'nursery level
            nurseryGuid = New Guid(lckNursery.SelectedValue.ToString)

            ' Gender is sent as the first character of the selected value.
            SexVar = CType(ddlGender.SelectedItem.Value, Char)
            ' The selected values of the birth facility, insurance and nursery lists are all
            ' converted to GUIDs through their text form.
            birthFacilityID = New Guid(lckBirthFacility.SelectedValue.ToString)
            ' tempGuid is reused: here it holds the insurance, but the insert and update branches
            ' overwrite it, and the insurance is re-read after the save.
            tempGuid = New Guid(lckInsurance.SelectedValue.ToString)
            ' Taken before any change, so the status change further down starts from the baby's
            ' current status.
            currentStatusGuid = sc.Baby.TrackingStatus.TrackingStatusCode


            ' set up the business objects
            BabyDetail1 = CType(Common.GetBLObject("BabyDetail", Session), HiTrack_4.BusinessLayer.babyDetail)
            ' PS is created here but the shown code in this method does not read it.
            Dim PS As BusinessLayer.PersonInfo = CType(Common.GetBLObject("PersonInfo", Session), BusinessLayer.PersonInfo)

            ' A new baby gets the fixed starting status GUID as both current and tracking status,
            ' whatever was loaded.
            If isNew Then

                ' Asks the baby list to reload, so the new baby appears in it.
                sc.BabyList.ReloadBabyList = True

                ' A new baby belongs to the current facility unless that facility stands for a
                ' group; then the chosen birth facility owns it and supplies the protocol and
                ' starting state.
                FACILITY_ID = sc.Facility.Id
                currentStatusGuid = New Guid("AD105D1A-B10F-ACE0-0000-000000000001")
                tempGuid = New Guid("AD105D1A-B10F-ACE0-0000-000000000001")

                If sc.Facility.InstanceRepresentsAGroup Then
                    FACILITY_ID = birthFacilityID
                    sc.Facility.ProtocolIDForFacility(Common.ConnectionString, FACILITY_ID, TempProtocolGuid, status)
                Else
                    ' For an ordinary facility, the current protocol and its starting state are
                    ' used.
                    TempProtocolGuid = sc.Protocol.Id
                    status = sc.Protocol.StartingProtocolState.StateId
                End If
                ' insert record
                Try
                    ' Any insert failure shows the message and returns False before the session
                    ' context is touched, so the form stays in add mode.
                    BabyDetail1.BabyDetailInsert(BabyID, DEAD_TODAY, USER_LAST_CHANGE, NSQ_ID, ZipC, status, _
                                                 FACILITY_ID, nurseryGuid, ICU_DAYS, BabyArea, _
                                                 "N"c, "N"c, GEST_AGE, Notes, WEIGHT, MULTIPLE, _
                                                 BIRTH_ORDER, birthFacilityID, DOB, DECEASED, _
                                                 DEC_DAY_STRING, DEC_MON_STRING, DEC_YEAR_STRING, SexVar, _
                                                 sc.User.Name, TempProtocolGuid, expected_protocolstate, tempGuid, Nothing)
                Catch ex As Exception
                    ' Returning False makes btnSave_Click stop before saving contacts.
                    strErrors = "required"

                    Common.PopupMessage(Response, ex.Message)

                    Return False


                End Try
                ' After a successful insert, later clicks run as edits of this id, so a failure in
                ' the steps below does not insert the baby a second time.
                Session("babyMode") = "edit"
                ' The session context is pointed at the new baby's state, facility and protocol,
                ' which updateProtocol and the redirect then read.
                sc.Baby.ProtocolState.StateId = status
                sc.Baby.ProtocolState.StateName = "Need Inpatient"
                sc.Baby.ResponsibleFacility = New BusinessLayer.Context.FacilityContext(FACILITY_ID, Common.GetFacilityNameFromID(Session, FACILITY_ID))
                sc.Baby.ProtocolUsed.Id = TempProtocolGuid
                sc.Baby.ProtocolUsed.Name = ""
                If sc.Log_User_Views Then
                    Try

                        sc.Facility.ProtocolEngine.LogUserView(BabyID, "Demographics and Contact Info.", sc.User.Name)
                    Catch ex As Exception
                        Common.PopupMessage(Response, "Could not log user view:" & ex.Message)
                    End Try
                End If
            Else
                ' An edit keeps the baby's existing tracking status and responsible facility; only
                ' the deceased logic below can change the status.
                tempGuid = sc.Baby.TrackingStatus.TrackingStatusCode
                ' The responsible facility does not change on edit; the birth facility from the
                ' list is sent separately.
                FACILITY_ID = sc.Baby.ResponsibleFacility.Id
                Try
                    ' The last argument sends "Y" or "N" depending on sc.Centralized_Database.
                    BabyDetail1.BabyDetailUpdate(BabyID, DEAD_TODAY, USER_LAST_CHANGE, NSQ_ID, ZipC, _
                             FACILITY_ID, nurseryGuid, ICU_DAYS, BabyArea, _
                             "N"c, "N"c, GEST_AGE, Notes, WEIGHT, MULTIPLE, _
                             BIRTH_ORDER, birthFacilityID, DOB, DECEASED, _
                             DEC_DAY_STRING, DEC_MON_STRING, DEC_YEAR_STRING, SexVar, _
                             sc.User.Name, sc.Baby.ProtocolUsed.Id, expected_protocolstate, If(sc.Centralized_Database, "Y", "N"))
                Catch ex As BusinessLayer.Exceptions.DBConcurrencyException
                    ' On a concurrency conflict, the fields are reloaded from the database, so the
                    ' user's edits are replaced by the stored version.
                    strErrors = "required"
                    Common.PopupMessage(Response, "HI*TRACK was unable to save your changes.\n\n" & _
                      "Another user has changed this baby's information " & _
                      "since HI*TRACK loaded it.\n\n" & _
                      "The new baby information will be retrieved when " & _
                      "you click OK.")
                    ' showBabyInfoForEdit needs sc.Baby.Id, which on edit still holds the same
                    ' baby.
                    Call showBabyInfoForEdit()
                    Return False

                Catch ex As Exception
                    strErrors = "required"

                    Common.PopupMessage(Response, ex.Message)

                    Return False

                End Try

            End If



            ' for Set the Baby_ID for further reference
            sc.Baby.Id = BabyID
            ' The display name is "Last,First", or only the last name when the first name is
            ' empty.
            If txtFirstName.Text.Equals("") Then
                sc.Baby.Name = DEAD_TODAY
            Else : sc.Baby.Name = DEAD_TODAY & "," & USER_LAST_CHANGE
            End If



            ' ** save insurance id for baby
            Dim insuranceDescription As String
            ' The insurance is saved after the baby row, because a new baby's id exists only after
            ' the insert.
            insuranceDescription = Me.lckInsurance.LockedText
            tempGuid = New Guid(Me.lckInsurance.SelectedValue.ToString)
            ' Guid.Empty, the "[blank]" entry, removes the insurance; any other value is saved
            ' with its locked text.
            If tempGuid.Equals(Guid.Empty) Then
                ' clear insurance type for baby
                BabyDetail1.ClearInsuranceForBaby(sc.Baby.Id)
            Else
                ' save insurance type for baby
                BabyDetail1.SaveInsuranceForBaby(isNew, sc.Baby.Id, insuranceDescription, tempGuid, String.Empty, String.Empty)
            End If

            ' The tracking status changes only when the deceased flag differs from the one loaded
            ' or defaulted; for example, a stored "N" with the box now checked moves the baby to
            ' Deceased.
            If ViewState("deceased") <> DECEASED Then
                ' ProtEng comes from Page_Load; if it is missing, the status is not changed and
                ' the save reports failure.
                If Not IsNothing(Me.ProtEng) Then
                    Dim errorstring As String = String.Empty
                    ' A refusal from ModifyBabyTrackingStatus returns False with its error text,
                    ' so ViewState keeps the old flag and the next save tries again.
                    If Not sc.Baby.ModifyBabyTrackingStatus(currentStatusGuid, newTrackingStatus, Me.ProtEng, errorstring, #1/1/1900#, sc.Facility.Id, sc.Use_Current_Facility_For_Letters) Then
                        Common.PopupMessage(Response, errorstring)
                        Return False
                    End If
                    ' Cleared after one successful change, so a second status change in the same
                    ' request is reported as an initialisation failure.
                    Me.ProtEng = Nothing
                Else
                    Common.PopupMessage(Response, "HiTrack was unable to initialize the\n" & _
                                        "protocol engine object.  The baby's\n" & _
                                        "tracking status was not updated.")
                    Return False
                End If

                ' The new flag is recorded, so a later save with the same box state does not
                ' change the status again.
                ViewState("deceased") = DECEASED
            End If


            'Check if Auto fill Risk is on and then save risks.

            Dim false_ As Boolean
            Try
                ' Only the exact value "Y" turns on the automatic risk indicators; the lookup
                ' passes the facility id twice.
                Dim autoFillRisk As String = sc.Facility.Settings.RequestSettingValue("Automatic_Risk_Indicators", sc.Facility.Id, sc.Facility.Id, Guid.Empty, sc.User.Id, false_)

                If autoFillRisk = "Y" Then

                    'Save the Autofill Risks after successful baby save operation.

                    m_RiskIndicator = CType(Common.GetBLObject("RiskIndicators", Session), HiTrack_4.BusinessLayer.RiskIndicators)
                    ' Runs after the baby row exists, since the risks are saved for sc.Baby.Id.
                    m_RiskIndicator.SaveAutoFillRisks(sc.Baby.Id, sc.User.Name, True)
                End If

            Catch ex As Exception
                Common.PopupMessage(Response, "Error while saving Auto Fill Risk Indicators.\nError Description: " & ex.Message)
                Return False
            End Try

            Dim errors As String
            errors = String.Empty
            ' save race information
            If Not SaveRace(errors) Then
                ' Race errors are reported last; at this point the baby, insurance and status are
                ' already saved.
                Common.PopupMessage(Response, "Race information did not save successfully.\n\nError Details:\n" & errors)
                Return False
            End If

            ' True lets btnSave_Click go on to save the contacts.
            Return True
        End Function

        ''' <summary>
        ''' Rewrites the baby's races in one Update: every stored row is marked deleted, then one
        ''' row is added for each race the picker holds, visible or hidden.
        ''' </summary>
        Private Function SaveRace(ByRef ErrorMessage As String) As Boolean
            Try
                Dim dr As DataRow
                Dim pch As BusinessLayer.DataAccess.dsPersonHasRace.procPersonHasRaceSelectRow
                Dim ht As Hashtable
                ErrorMessage = String.Empty


                ' delete all race records for baby
                ht = New Hashtable
                ht.Add("person_id", sc.Baby.Id)
                ' Clears rows kept in the session dataset from LoadRace, so the Fill below holds
                ' only the current database rows.
                CType(Me.personHasRace, DataSet).Clear()
                Me.personHasRace.Fill(ht, "procPersonHasRaceSelect")
                Dim i As Integer = 0
                ' Delete only marks rows, so looping by index is stable and Update later removes
                ' them from the database.
                For i = 0 To CType(personHasRace, BusinessLayer.DataAccess.dsPersonHasRace).Tables("procPersonHasRaceSelect").Rows.Count - 1
                    CType(personHasRace, BusinessLayer.DataAccess.dsPersonHasRace).Tables("procPersonHasRaceSelect").Rows(i).Delete()

                Next

                ' loop through all
                For Each dr In Me.multiRace.GetInGroup.Rows
                    ' save the race
                    pch = CType(Me.personHasRace, BusinessLayer.DataAccess.dsPersonHasRace).procPersonHasRaceSelect.NewprocPersonHasRaceSelectRow
                    ' Visible races in the picker carry their code in an "id" column.
                    pch.person_id = sc.Baby.Id
                    ' Hidden races below use a "code" column instead, because they are rows copied
                    ' from the code table in LoadRace.
                    pch.race_code = New Guid(dr("id").ToString)
                    CType(Me.personHasRace, BusinessLayer.DataAccess.dsPersonHasRace).procPersonHasRaceSelect.AddprocPersonHasRaceSelectRow(pch)

                Next

                ' Re-adding the hidden races keeps races the user could not see or remove.
                For Each dr In Me.multiRace.GetNotVisible.Rows
                    ' save the race
                    pch = CType(Me.personHasRace, BusinessLayer.DataAccess.dsPersonHasRace).procPersonHasRaceSelect.NewprocPersonHasRaceSelectRow
                    pch.person_id = sc.Baby.Id
                    ' For example, one visible and one hidden race produce two new rows, whatever
                    ' rows were deleted above.
                    pch.race_code = New Guid(dr("code").ToString)
                    CType(Me.personHasRace, BusinessLayer.DataAccess.dsPersonHasRace).procPersonHasRaceSelect.AddprocPersonHasRaceSelectRow(pch)
                Next


                ' Deletes and inserts go to the database together; any exception is returned as
                ' text and the method returns False.
                Me.personHasRace.Update()
                Return True
            Catch ex As Exception
                ' The caller pops up this message.
                ErrorMessage = ex.Message
                Return False
            End Try
        End Function

        'Need to pass in the person id for sql to work
        Private Function CheckForDupMedID(ByRef SP As BusinessLayer.PersonInfo, ByVal person_id As Guid, ByVal birthing_facility_id As Guid, ByVal IDNumber As String) As String
            ' only need to check if something has been set up for med ID
            If SP.isDuplicateMedId(person_id, birthing_facility_id, IDNumber, "Y"c) Then
                ' Builds a message naming the duplicate id; checkBabyInfo only tests whether the
                ' result is empty and writes its own message.
                Return "The Medical ID (" + IDNumber + ") already exists for another baby in this facility."
            End If
            ' An empty string means no duplicate.
            Return ""
        End Function

        ''' <summary>
        ''' Saves the primary contact, then keeps its primary-contact role and the role chkMom
        ''' controls in line with the form, then moves the primary care provider role; each failure
        ''' pops up a message and clears the result, but later steps still run.
        ''' </summary>
        Private Function saveContacts(ByVal isNew As Boolean) As Boolean
            'Check if the pariticipant person is out there!
            'Check if relationship not made then make it.

            ' set up the contacts object
            If IsNothing(m_Contact) Then
                m_Contact = CType(Common.GetBLObject("Contacts", Session, 2, "B", "A"), HiTrack_4.BusinessLayer.Contacts)
            End If

            ' Roles added below are recorded against this baby, so sc.Baby.Id must already be the
            ' saved baby's id.
            m_Contact.forPartyId = sc.Baby.Id
            Dim tempGuid As Guid
            Dim foreverGuid As Guid
            Dim tempSuccess As Boolean = True
            Dim isMother As Boolean
            Dim isPriCare As Boolean
            Dim message As String = String.Empty
            Dim newCPG As Guid

            ' With no contact entered, only the primary care provider part below runs.
            If Primary_Contact.PersonEntered() Then
                ' A failed contact save skips all role changes for the contact, but the provider
                ' is still processed.
                If Not Primary_Contact.Save(tempGuid) Then
                    strErrors = "required"
                    Common.PopupMessage(Response, "There was a problem saving the Primary Contact.  The Primary Contact\n" & _
                              "information has not been saved.")
                    tempSuccess = False
                Else

                    ' When Save returns no id, the id stored in Session("m_PrimaryContactId") by
                    ' the Person event or showBabyInfoForEdit is used.
                    If IsNothing(tempGuid) OrElse tempGuid.Equals(System.Guid.Empty) Then
                        tempGuid = m_PrimaryContactId
                    End If

                    ' no problem saving, so, do processing
                    With m_Contact

                        ' identify this person as the primary contact
                        ' identify this person as a Primary contact regardless of 'isNew' flag
                        If Not .IsContactRole(sc.Baby.Id, tempGuid, New Guid("CAAABBBB-FA1C-4398-9230-045D3CE59657")) Then
                            ' The primary-contact role is added only when missing, so repeated
                            ' saves do not add it twice.
                            If Not .AddContactRole(tempGuid, New Guid("CAAABBBB-FA1C-4398-9230-045D3CE59657"), message) Then
                                strErrors = "required"
                                Common.PopupMessage(Response, message)
                                tempSuccess = False
                            End If
                        End If

                        ' The role GUID that chkMom is loaded from in showBabyInfoForEdit.
                        foreverGuid = New Guid("CAAABBBB-FA1C-4398-9230-045D3CE59642")

                        ' The current role state is compared with the checkbox: add the role if
                        ' checked and missing, remove it if unchecked and present, otherwise leave
                        ' it.
                        If .IsContactRole(sc.Baby.Id, tempGuid, foreverGuid) Then
                            isMother = True
                        Else
                            isMother = False
                        End If


                        ' Cleared so the RemoveContactRole branch below can use a non-empty
                        ' message as its failure signal.
                        message = ""
                        ' determine if the contact is the mom
                        If chkMom.Checked AndAlso Not isMother Then
                            ' if it is not already a mom and should be, make it a mom

                            If Not .AddContactRole(tempGuid, foreverGuid, message) Then
                                strErrors = "required"
                                Common.PopupMessage(Response, message)
                                tempSuccess = False
                            End If
                        ElseIf Not chkMom.Checked AndAlso isMother Then
                            ' if it is a mom and should not be, then end that role only, nothing else
                            .RemoveContactRole(tempGuid, foreverGuid, message)
                            ' RemoveContactRole reports failure only through message.
                            If Not message = "" Then
                                strErrors = "required"

                                Common.PopupMessage(Response, message)
                                tempSuccess = False
                            End If
                        End If


                    End With
                End If
            End If


            ' save primary care provider
            With m_Contact
                ' set relationship mode to baby
                m_Contact.RelationshipMode = "B"

                ' The role is touched only when a provider is chosen and does not already hold it;
                ' for example, choosing the same doctor again changes nothing.
                If Not m_PrimaryCareProvider.Equals(Guid.Empty) AndAlso Not .IsContactRole(sc.Baby.Id, m_PrimaryCareProvider, New Guid("CAAABBBB-FA1C-4398-9230-045D3CE59645")) Then
                    ' if the pcp is to be changed, then remove the old primary care provider

                    ' get the current pcp
                    isPriCare = True
                    ' Looks up the current provider, so it can be removed before the new one is
                    ' added.
                    newCPG = .getPrimaryCareProvider(sc.Baby.Id, isPriCare)
                    ' if there is a old pcp
                    If Not newCPG.Equals(Guid.Empty) AndAlso Not newCPG.Equals(m_PrimaryCareProvider) Then
                        ' remove the role
                        .RemoveContactRole(newCPG, New Guid("CAAABBBB-FA1C-4398-9230-045D3CE59645"), message)

                    End If

                    ' add the role
                    If Not .AddContactRole(m_PrimaryCareProvider, New Guid("CAAABBBB-FA1C-4398-9230-045D3CE59645"), message) Then
                        strErrors = "required"
                        Common.PopupMessage(Response, message)
                        tempSuccess = False
                    End If


                ElseIf m_PrimaryCareProvider.Equals(Guid.Empty) Then

                    ' if the mother is no longer the pcp then we need to remove the role
                    isPriCare = True
                    ' With no provider selected, any existing provider role is removed; a failure
                    ' to remove is not reported.
                    newCPG = .getPrimaryCareProvider(sc.Baby.Id, isPriCare)
                    If Not newCPG.Equals(Guid.Empty) Then
                        ' remove the role
                        .RemoveContactRole(newCPG, New Guid("CAAABBBB-FA1C-4398-9230-045D3CE59645"), message)
                    End If

                End If

            End With

            ' False when any step above failed, which makes btnSave_Click stop before updating the
            ' protocol and redirecting.
            Return tempSuccess
        End Function


        ''' <summary>
        ''' Keeps the field and its ViewState copy equal.
        ''' </summary>
        Private Sub primary_care_provider(ByVal id As Guid)

            ' record the new pcp in the view state
            m_PrimaryCareProvider = id
            ViewState("m_PrimaryCareProvider") = id
        End Sub

        ''' <summary>
        ''' Runs when the contact control raises Person; the id goes to session so
        ''' set_up_PCPProvider and saveContacts find it on later requests.
        ''' </summary>
        Private Sub person(ByVal id As Guid) Handles Primary_Contact.Person

            m_PrimaryContactId = id
            Session("m_PrimaryContactId") = id
        End Sub

        ' returns the current facility (if in baby mode, then the baby responsible facility
        ' otherwise it is the current facility
        Private Function CurrentFacility() As Guid
            ' Returns the baby's responsible facility once a baby is set in the session context,
            ' otherwise the user's current facility.
            If sc.Baby.isSet Then
                Return sc.Baby.ResponsibleFacility.Id
            Else
                Return sc.Facility.Id
            End If
        End Function

        ''' <summary>
        ''' Checks required fields first and returns at once if any are missing; otherwise it
        ''' collects every other error into one popup, trims the text boxes and parses the numeric
        ''' ones into the fields that saveBabyInfo uses.
        ''' </summary>
        Private Function checkBabyInfo(ByVal BabyID As Guid, ByVal add_save_mode As Boolean) As Boolean
            Dim errs As New System.Text.StringBuilder
            Dim tmpDOB As DateTime
            Dim strMinimumDOB As String

            ' define for checking required fields
            Dim field_count As Integer = 43
            ' Same 44-slot layout as in ColorRequiredFields.
            Dim reqFields(field_count) As Object
            Dim reqs, Contact_reqs, errReqs As String


            Call getRequiredFields(reqFields)
            ' Returns the names of missing required fields joined by "|", or an empty string when
            ' none are missing.
            reqs = Common.checkRequiredFields("Baby_Demographics", sc.Site.Id, sc.Facility.Id, Guid.Empty, sc.User.Id, reqFields, Session)
            ' Check if primary contact required before saving a baby.
            Dim DoTheseAlso As Boolean = False


            ' Contact fields are checked only when the facility setting Primary_Contact_Required
            ' is "Y".
            If sc.Facility.Settings.RequestSettingValue("Primary_Contact_Required", sc.Site.Id, sc.Facility.Id, Guid.Empty, sc.User.Id, DoTheseAlso) = "Y" Then
                Contact_reqs = Common.checkRequiredFields("Baby_Contact", sc.Site.Id, sc.Facility.Id, Guid.Empty, sc.User.Id, reqFields, Session)
            Else
                Contact_reqs = ""
            End If
            ' Joins the two lists with a "|" only when both have entries; for example "A" and "B"
            ' become "A|B", and "A" with "" stays "A".
            If reqs <> "" AndAlso Contact_reqs <> "" Then
                reqs = reqs & "|"
            End If
            ' The "|" separators are turned into "\n" for the message below.
            errReqs = reqs & Contact_reqs
            If errReqs <> "" Then

                errReqs = Common.getPrettyRequiredFieldNames(errReqs)
                Common.showRequiredFieldsMessage(errReqs.Replace("|", "\n"), Response)
                strErrors = "required"
                Return False
            End If

            ' if using pounds and ounces, make sure they are correct
            If Session("PoundsAndOunces") = "Y" Then
                ' Pounds mode rewrites txtWeight from pounds and ounces here, before the gram
                ' check below parses it.
                Dim temp As String = String.Empty
                If Not BabyPoundsAndOuncesIsValid(temp) Then
                    errs.Append(temp)
                End If
            End If

            ' For Medical ID entry, check for duplicate ID
            txtMedicalID.Text = txtMedicalID.Text.Trim
            Dim s As String

            ' get the business objects used for the duplicate check
            BabyDetail1 = CType(Common.GetBLObject("BabyDetail", Session), HiTrack_4.BusinessLayer.babyDetail)

            ' The duplicate check runs against the birth facility selected in the list.
            Dim ps As BusinessLayer.PersonInfo = CType(Common.GetBLObject("PersonInfo", Session), BusinessLayer.PersonInfo)
            ' check for duplicate MRs
            s = CheckForDupMedID(ps, BabyID, New Guid(lckBirthFacility.SelectedValue.ToString), txtMedicalID.Text)
            ' CheckForDupMedID is given BabyID, so on edit the baby itself does not count as a
            ' duplicate.
            If s <> String.Empty Then
                errs.Append("The baby medical ID '" & txtMedicalID.Text & "' is already in use at this facility")
            End If

            '
            ' if any extra characters are entered, error.
            '
            txtLastName.Text = txtLastName.Text.Trim
            ' The names are trimmed in the text boxes themselves, so saveBabyInfo and any
            ' redisplay use the trimmed text.
            txtFirstName.Text = txtFirstName.Text.Trim
            txtMiddleName.Text = txtMiddleName.Text.Trim

            ' check for validity of name strings
            If Not Common.isValidName(txtLastName.Text) Then
                errs.Append("Last name contains illegal character(s).\n")
            End If
            If Not Common.isValidName(txtFirstName.Text) Then
                errs.Append("First name contains illegal character(s).\n")
            End If
            If Not Common.isValidName(txtMiddleName.Text) Then
                errs.Append("Middle name contains illegal character(s).\n")
            End If

            txtLocation.Text = txtLocation.Text.Trim()
            txtICUDays.Text = txtICUDays.Text.Trim

            ' If anything is in ICU days obviously, check if it's within bounds and not non-negative or >256.
            If Not txtICUDays.Text.Equals("") Then
                ' Convert.ToByte takes 0 to 255; for example "12" parses, "abc" raises
                ' FormatException and "300" or "-1" raises OverflowException.
                Try : intICUDays = Convert.ToByte(txtICUDays.Text)
                Catch ex As System.FormatException
                    errs.Append("ICU days is not an integer number.\n")
                Catch ex As System.OverflowException
                    errs.Append("ICU days must be non-negative and cannot be greater than 256.\n")
                End Try
            End If

            '
            ' If anything is in Weight, check if it's within bounds.
            '
            txtNHS.Text = txtNHS.Text.Trim()
            ' The alternate id is trimmed here, though no check follows for it.
            txtWeight.Text = txtWeight.Text.Trim()

            If Not txtWeight.Text.Equals("") Then
                Try
                    ' For example "2500" passes, "250" fails the range check, and "40000"
                    ' overflows Int16 and gets the same range message.
                    intWeight = Convert.ToInt16(txtWeight.Text)
                    If intWeight < 300 Or intWeight > 11340 Then
                        errs.Append("Birth weight must be between 300 grams (10.6 oz) and 11340 grams (25 lb, 0 oz).\n")
                    End If
                Catch ex As System.FormatException
                    errs.Append("Birth weight is not an integer number.\n")
                Catch ex As System.OverflowException
                    errs.Append("Birth weight must be between 300 grams (10.6 oz) and 11340 grams (25 lb, 0 oz).\n")
                End Try
            End If
            txtGestAge.Text = txtGestAge.Text.Trim()
            ' If anything is in Gestational Age obviously, check if it's within bounds and not non-negative or >100.
            If Not txtGestAge.Text.Equals("") Then
                ' "120" parses as a byte but fails the over-100 test; "300" overflows and gets the
                ' same message.
                Try : intGestAge = Convert.ToByte(txtGestAge.Text)
                    If intGestAge > 100 Then errs.Append("Gest. Age must be non-negative and cannot be greater than 100.\n")
                Catch ex As System.FormatException
                    errs.Append("Gest. Age is not an integer number.\n")
                Catch ex As System.OverflowException
                    errs.Append("Gest. Age must be non-negative and cannot be greater than 100.\n")
                End Try
            End If
            '
            '    ' set date int values from controls
            '
            tmpDOB = birthDate.CalendarDate
            ' Built the same way as in saveBabyInfo, so the date checked equals the date saved.
            tmpDOB = DateAdd(DateInterval.Hour, ddlHour.SelectedIndex, tmpDOB)
            tmpDOB = DateAdd(DateInterval.Minute, ddlMinute.SelectedIndex, tmpDOB)

            '
            ' do check for date of birth
            '
            If tmpDOB > DateTime.Now Then
                errs.Append("Baby Date of Birth can not be later then current date and time:" + DateTime.Now.ToString())
            End If


            Dim reqsettings As Boolean = False

            ' Obtain Minimum Baby DOB from Facility Parameters
            strMinimumDOB = sc.Facility.Settings.RequestSettingValue("Baby_Minimum_DOB", sc.Facility.Id, sc.Facility.Id, Guid.Empty, sc.User.Id, reqsettings)
            ' The minimum birth date applies only when adding; Convert.ToDateTime parses the
            ' setting text.
            If add_save_mode AndAlso tmpDOB < Convert.ToDateTime(strMinimumDOB) Then
                errs.Append("Baby's Date of Birth cannot be before " & strMinimumDOB)
            End If

            '
            ' do check for deceased if check box is set
            '
            If ChkDeceased.Checked Then
                ' Each deceased check adds its own message; with no full date, the
                ' earlier-than-birth check is skipped and only the invalid-date message is added.
                If Me.calDeceased.CalendarDate.Date > DateTime.Now.Date Then
                    errs.Append("Deceased date cannot be later than today's date: " + DateTime.Now.ToShortDateString())
                End If
                If Me.calDeceased.CalendarDate.Date < tmpDOB.Date AndAlso Me.calDeceased.IsFullDate Then
                    errs.Append("Deceased date cannot be earlier than the baby's birthdate. \n")
                End If
                If Not calDeceased.IsFullDate Then
                    errs.Append("Deceased date is not a valid date!\n")
                End If
            End If

            ' One popup lists all collected errors; strErrors is cleared only when there are none.
            If Not errs.ToString = String.Empty Then
                strErrors = "required"

                Common.PopupMessage(Response, errs.ToString)
                Return False
            Else
                strErrors = String.Empty
                Return True

            End If
        End Function

        ''' <summary>
        ''' Fills flds with name/value pairs at even/odd indexes; the required-field lookups test
        ''' each value against the rule named just before it.
        ''' </summary>
        Private Sub getRequiredFields(ByRef flds() As Object)
            Dim weightSetting As String = ""
            Dim met_weight_in_pounds As Boolean = False
            Dim Bool_met_weight_in_pounds As Boolean

            Settings = sc.Facility.Settings
            ' Reads the weight unit setting again, so the weight value matches the boxes the user
            ' sees.
            weightSetting = Settings.RequestSettingValue("Birth_Weight_In_Pounds", sc.Site.Id, sc.Facility.Id, Nothing, sc.User.Id, Bool_met_weight_in_pounds)
            met_weight_in_pounds = (weightSetting = "Y")

            ' Free-text values pass through Common.Strip, while list values go in as selected.
            flds(0) = "Baby_Alternate_ID_Required"
            flds(1) = Common.Strip(txtNHS.Text, Nothing)

            flds(2) = "Baby_DOB_Required"
            flds(3) = birthDate.CalendarDate.ToShortDateString

            flds(4) = "Baby_BirthHosp_Required"
            flds(5) = lckBirthFacility.SelectedValue

            flds(6) = "Baby_Birth_Order_Required"
            flds(7) = ddlOrder.SelectedValue

            flds(8) = "Baby_Birthtime_Required"
            ' For example, hour "09" and minute "05" give "09:05".
            flds(9) = ddlHour.SelectedValue & ":" & ddlMinute.SelectedValue

            flds(10) = "Baby_Birthweight_Required"

            ' In pounds mode the two boxes are joined; for example "7" and "" give "7", so any
            ' text in either counts as present.
            If met_weight_in_pounds = True Then
                flds(11) = Common.Strip(txtPounds.Text & txtOunces.Text, Nothing)
            Else
                flds(11) = Common.Strip(txtWeight.Text, Nothing)

            End If

            flds(12) = "Baby_Firstname_Required"
            flds(13) = Common.Strip(txtFirstName.Text, Nothing)

            flds(14) = "Baby_Gender_Required"
            flds(15) = ddlGender.SelectedValue

            flds(16) = "Baby_Gest_Age_Required"
            flds(17) = Common.Strip(txtGestAge.Text, Nothing)

            flds(18) = "Baby_ICU_Days_Required"
            flds(19) = Common.Strip(txtICUDays.Text, Nothing)

            flds(20) = "Baby_Lastname_Required"
            flds(21) = Common.Strip(txtLastName.Text, Nothing)

            flds(22) = "Baby_MedicalID_Required"
            flds(23) = Common.Strip(txtMedicalID.Text, Nothing)

            flds(24) = "Baby_Middlename_Required"
            flds(25) = Common.Strip(txtMiddleName.Text, Nothing)

            flds(26) = "Baby_Nursery_Required"
            flds(27) = lckNursery.SelectedValue

            flds(28) = "Baby_Physician_Required"
            ' The "[blank]" entry's text counts as no physician.
            If lckPhysician.Text.StartsWith("[blank]") Then
                flds(29) = String.Empty
            Else
                flds(29) = lckPhysician.Text
            End If

            flds(30) = "Baby_Race_Required"
            ' The race check counts both visible and hidden assigned races; any positive count
            ' gives a non-empty value.
            flds(31) = IIf((multiRace.GetNumberOfInGroupItems + multiRace.GetNumberOfInvisibleGroupItems) > 0, "Items Present", String.Empty)

            ' primary contact fields
            flds(32) = "Contact_Address_Required"
            ' The contact values come from the contact control, so the same array serves both the
            ' baby and contact checks.
            flds(33) = Primary_Contact.PersonInfo.Address
            flds(34) = "Contact_City_Required"
            flds(35) = Primary_Contact.PersonInfo.City
            flds(36) = "Contact_Firstname_Required"
            flds(37) = Primary_Contact.PersonInfo.FirstName
            flds(38) = "Contact_Lastname_Required"
            flds(39) = Primary_Contact.PersonInfo.LastName
            flds(40) = "Contact_Phone_Required"
            flds(41) = Primary_Contact.PersonInfo.Phone
            flds(42) = "Contact_Zip_Required"
            flds(43) = Primary_Contact.PersonInfo.Zip
        End Sub

        ''' <summary>
        ''' Runs the whole save: date checks, mode and id, validation, contact validation, baby
        ''' save, contact save and protocol update, in that order, then redirects to the baby list;
        ''' any failing step exits without redirecting, so the form stays open.
        ''' </summary>
        Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

            Dim newBabyID As Guid
            Dim showNewBabyList As Boolean
            Dim addMode As Boolean
            ' updateProtocol receives this flag, but its value is not read afterwards.
            Dim protocolChangeOk As Boolean ' dummy parameter
            Dim allow_deceased As Boolean

            ' set the baby detail object
            If BabyDetail1 Is Nothing Then
                ' On postback BabyDetail1 is Nothing, because Page_Load creates it only on the
                ' first request.
                BabyDetail1 = CType(Common.GetBLObject("BabyDetail", Session), HiTrack_4.BusinessLayer.babyDetail)
            End If

            ' Is parent contact dob earlier than child's dob?
            If birthDate.CalendarDate < Primary_Contact.getPersonDOB Then

                ' Prompt for screen refresh and exit.
                Common.PopupMessage(Response, "Primary Contact DOB must be earlier than the Baby DOB!")
                ' The birth date must not be before the contact's birth date; the check runs
                ' before any validation or save.
                Exit Sub

            ElseIf Not birthDate.IsFullDate Then
                ' Rejects a partial or malformed birth date before any required-field check.
                Common.PopupMessage(Response, "The birth date is either invalid or not in the correct format: mm/dd/yyyy")
                Exit Sub

            End If


            ' see if adding or editing a record
            addMode = CType(Session("babyMode"), String).Equals("add")

            ' Deceased babies are allowed in the protocol update only when editing; a new baby
            ' passes False.
            allow_deceased = False


            ' Edit mode lets updateProtocol handle a deceased baby.
            If (Not addMode) Then allow_deceased = True
            ' the baby entry instance is obtained
            If addMode Then
                ' this new uuid is only used if a new record is being inserted into the database
                newBabyID = BabyDetail1.GetNextGuid()
            Else

                ' In edit mode the id comes from the session context, which saveBabyInfo set after
                ' a successful insert.
                newBabyID = sc.Baby.Id
            End If

            'call validation to check required fields 
            If checkBabyInfo(newBabyID, addMode) Then

                ' The contact control is validated only after the baby fields pass, and its own
                ' check decides whether to stop.
                If Not Primary_Contact.PersonInfo.ValidateBeforeSave Then
                    Exit Sub
                End If
                ' if save returns no error
                If saveBabyInfo(addMode, newBabyID) Then
                    ' if insert is successful, then try to save the contact information
                    If Not saveContacts(addMode) Then
                        ' At this point the baby record is already saved even though the contacts
                        ' failed.
                        Exit Sub
                    End If
                    ' Update protocol state.
                    protocolChangeOk = False
                    Try
                        ' A protocol error only shows a popup; the save still counts as done and
                        ' the page redirects.
                        Common.updateProtocol(Session, protocolChangeOk, allow_deceased)
                    Catch ex_prot As Exception
                        Common.PopupMessage(Response, "There was an internal error when updating the baby's protocol state. Details: " & ex_prot.Message)

                    End Try

                Else
                    ' if inserting is not successful, then exit
                    Exit Sub
                End If
            Else
                Exit Sub
            End If


            ' Forces the list to reload, so the saved changes show in it.
            sc.BabyList.ReloadBabyList = True
            ' Cleared so the next baby edited on this page does not inherit this provider.
            ViewState.Remove("m_PrimaryCareProvider")

            ' return to patient list
            If showNewBabyList Then
                ' The list opened is the protocol state stored in sc.ProtocolState, with the saved
                ' baby selected.
                Response.Redirect("/HiTrack_4/HiTrack_4_Web_PL/MainPage.aspx?ListStateCode=BBBBBBBB-FA1C-4398-9230-045D3CE59643&ListStateName=Need Inpatient Screen&SelectedBaby=" & sc.Baby.Id.ToString, False)
            Else
                Response.Redirect("/HiTrack_4/HiTrack_4_Web_PL/MainPage.aspx?ListStateCode=" & sc.ProtocolState.StateId.ToString & "&ListStateName=" & sc.ProtocolState.StateName & "&SelectedBaby=" & sc.Baby.Id.ToString, False)
            End If
        End Sub

        ''' <summary>
        ''' Fires on a postback when the box changes; the date calendar is enabled together with the
        ''' box.
        ''' </summary>
        Private Sub ChkDeceased_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkDeceased.CheckedChanged
            'If the checkbox is checked, enable the date field. Else, disable it.
            If ChkDeceased.Checked = True Then
                ' Red text marks the box while it is checked.
                ChkDeceased.ForeColor = Color.Red
                calDeceased.Enabled = True
                ' Checking the box proposes today as the deceased date.
                calDeceased.CalendarDate = DateTime.Now.ToShortDateString
            Else
                ChkDeceased.ForeColor = Color.Black
                ' Unchecking resets the calendar before disabling it, so no old date stays in it.
                calDeceased.Reinitialize()
                calDeceased.Enabled = False
            End If
        End Sub

        ''' <summary>
        ''' Checks the pounds and ounces boxes, converts them to grams and writes the result into
        ''' txtWeight, where checkBabyInfo then checks the gram range.
        ''' </summary>
        Private Function BabyPoundsAndOuncesIsValid(ByRef error_message As String) As Boolean
            Dim baby_wt_pounds As Double
            Dim baby_wt_ounces As Double
            Dim baby_wt_in_grams As Double
            ' An empty box counts as 0; for example, "7" pounds with empty ounces is 7 lb 0 oz.
            If Me.txtPounds.Text = "" Then
                baby_wt_pounds = 0
            Else
                If Not BusinessLayer.Common.IsNumericString(Me.txtPounds.Text) Then
                    error_message = "Pounds must be numeric"
                    Return False
                End If
                baby_wt_pounds = Convert.ToDouble(Me.txtPounds.Text)
            End If
            If Me.txtOunces.Text = "" Then
                baby_wt_ounces = 0
            Else
                If Not BusinessLayer.Common.IsNumericString(Me.txtOunces.Text) Then
                    error_message = "Ounces must be numeric"
                    Return False
                End If
                ' Ounces above 15 are rejected, so "16" fails while "15.5" passes, since the text
                ' is read as a Double.
                If Convert.ToDouble(Me.txtOunces.Text) > 15 Then
                    error_message = "Ounces must be less than 16"
                    Return False
                End If

                baby_wt_ounces = Convert.ToDouble(Me.txtOunces.Text)
            End If
            ' The conversion itself is done by the shared helper in BusinessLayer.Common.
            baby_wt_in_grams = BusinessLayer.Common.GetGramsFromPoundsAndOunces(baby_wt_pounds, baby_wt_ounces)
            ' Zero grams, both boxes empty or both 0, clears txtWeight, so an empty weight is
            ' treated as not entered.
            If baby_wt_in_grams > 0 Then
                Me.txtWeight.Text = Convert.ToString(baby_wt_in_grams)
            Else
                Me.txtWeight.Text = ""
            End If
            Return True
        End Function

        ''' <summary>
        ''' Only warns; the contact's deceased state is saved with the contact and the primary
        ''' contact is not changed here.
        ''' </summary>
        Private Sub Primary_Contact_PersonDeceasedCheckedChanged(ByVal Checked As Boolean) Handles Primary_Contact.PersonDeceasedCheckedChanged
            If Checked Then
                Common.PopupMessage(Response, "You have marked the Primary Contact for this baby as deceased.\n\nAfter saving, please go into Contacts and assign a new Primary Contact.")
            End If
        End Sub

    End Class

End Namespace
