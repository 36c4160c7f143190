' Adds or edits hearing disposition records for the baby held in the session, using three
' instances of the EditHearingDisposition user control: right ear, left ear and sound field.
' Page_Load sets the mode from the HDID query value. On the first request, SetTempCtl binds the
' code lists and then fills each control through RefreshHearingDisposition. In edit mode, only the
' right-ear control is used: it takes the record's row from a session dataset, and the other two
' controls are hidden. That row's change_datetime is kept in session and read back on postback, so
' Save can pass it to ModifyHearingDisposition. btnSave_Click validates every control that has
' data entered, saves each one that passed, updates the protocol, refreshes the opener and closes
' the window.
Partial Public Class EditHearingDisposition
    Inherits System.Web.UI.Page

    Private sc As SessionContext
    Private m_CodeTable As BusinessLayer.CodeTable

    Private m_Facility As BusinessLayer.Facility
    Private m_HearingDisposition As BusinessLayer.HearingDisposition

    Private m_Baby As Guid
    Private m_HDID As Guid
    ''' <summary>
    ''' Holds the change_datetime of the edited row. It is filled from session only on an edit-mode
    ''' postback. Otherwise it keeps the Date default, and that default is what Save sends.
    ''' </summary>
    Private m_changedatetime As Date

    ''' <summary>
    ''' True when a non-empty HDID came in the query string. This decides which controls are filled
    ''' and whether Save creates or modifies records.
    ''' </summary>
    Private bEditMode As Boolean

    ''' <summary>
    ''' Page_Load has no Handles clause, so it is wired to Load here. Without this line the page
    ''' would never run its load logic.
    ''' </summary>
    Public Sub New()
        AddHandler MyBase.Load, AddressOf Page_Load
    End Sub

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

    ''' <summary>
    ''' HDID in the query string edits that record; without it a new one is entered for each ear.
    ''' The lists are bound and the record loaded on the first request only.
    ''' </summary>
    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        sc = CType(Session("sessionContext"), SessionContext)
        If Not Common.ValidateSessionForPopUp(False, sc, Response) Then Exit Sub

        m_CodeTable = CType(Common.GetBLObject("CodeTable", Session), BusinessLayer.CodeTable)
        m_Facility = CType(Common.GetBLObject("Facility", Session), BusinessLayer.Facility)
        m_HearingDisposition = CType(Common.GetBLObject("HearingDisposition", Session), BusinessLayer.HearingDisposition)
        m_Baby = sc.Baby.Id
        ' A missing or empty HDID means add mode. A non-empty value that is not a Guid makes New
        ' Guid throw a FormatException.
        If Request.QueryString("HDID") Is Nothing OrElse Request.QueryString("HDID") = "" Then
            m_HDID = Guid.Empty
        Else
            m_HDID = New Guid(Request.QueryString("HDID"))
        End If
        ' Recomputed on every request from the query string, because nothing else carries the mode
        ' across postbacks.
        bEditMode = Not m_HDID.Equals(Guid.Empty)

        If Not IsPostBack Then
            lblBaby.Text = Server.HtmlEncode(sc.Baby.Name)
            lblHeader.Text = If(bEditMode, "Edit Hearing Disposition", "Add Hearing Disposition")
            ' Ear codes are set before the controls are filled. In add mode these codes are what
            ' Save writes as "ear". In edit mode RefreshHearingDisposition overwrites the
            ' right-ear code with the stored row's value.
            EditHearingDispositionRightEar.Ear = "R"
            EditHearingDispositionLeftEar.Ear = "L"
            EditHearingDispositionSoundField.Ear = "S"
            ' The right-ear control is filled in both modes, since in edit mode it is the one that
            ' shows the loaded record.
            SetTempCtl(EditHearingDispositionRightEar)
            EditHearingDispositionRightEar.SetDateParameters()
            If Not bEditMode Then
                SetTempCtl(EditHearingDispositionLeftEar)
                SetTempCtl(EditHearingDispositionSoundField)
                EditHearingDispositionLeftEar.SetDateParameters()
                EditHearingDispositionSoundField.SetDateParameters()
            End If
        ElseIf bEditMode AndAlso Session("m_changedatetime") IsNot Nothing Then
            m_changedatetime = CDate(Session("m_changedatetime"))
        End If
    End Sub

#Region "  Setup controls"

    ''' <summary>
    ''' Binding has to come before refreshing: the refresh selects values that must already exist in
    ''' the bound lists.
    ''' </summary>
    Private Sub SetTempCtl(ByRef TempCtl As HiTrack_4.Controls.EditHearingDisposition)
        BindDataSets(TempCtl)
        RefreshHearingDisposition(TempCtl)
    End Sub

    ''' <summary>
    ''' Fills four lists on one control. Degree of loss and configuration of loss each get a
    ''' "[blank]" entry whose value is Guid.Empty as a string. The audiologist list holds the people
    ''' known to the session's facility for the fixed system-use type Guid.
    ''' </summary>
    Private Sub BindDataSets(ByRef TempCtl As HiTrack_4.Controls.EditHearingDisposition)
        'drop down list Hearing Disposition Degree of Loss
        Common.SetupDropDownList(TempCtl.ddHDDegree, m_CodeTable.getCodeTableList("Degree_Of_Loss"), _
                    "CodeType", "description", "code", Guid.Empty.ToString, "[blank]")

        'disposition type
        TempCtl.lckTypeOfLoss.DataSourceAsView = New DataView(m_CodeTable.getCodeTableList("Disposition_Type"). _
            Tables("CodeType"))
        TempCtl.lckTypeOfLoss.DisplayMember = "description"
        TempCtl.lckTypeOfLoss.ValueMember = "code"

        'configuration of loss
        TempCtl.lckConfigurationOfLoss.SetParameters( _
            m_CodeTable.getCodeTableList("Configuration_Of_Loss").Tables("CodeType"), "[blank]", _
            Guid.Empty.ToString, "description", "code")

        'audiologist
        TempCtl.lckAudiologist.SetParameters(m_Facility.PersonKnownToFacilityBySystemUseType(sc.Facility.Id, _
                                        New Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59642")).Tables(0), "FullName", "id")
    End Sub

    ''' <summary>
    ''' In add mode this sets defaults on the given control. In edit mode it copies one row into it.
    ''' Both modes then apply the control's confirmed-date and enablement rules.
    ''' </summary>
    Public Sub RefreshHearingDisposition(ByRef TempCtl As HiTrack_4.Controls.EditHearingDisposition)
        ' just going to refresh the selected one, could be both
        On Error Resume Next
        ' On Error Resume Next is in force. A statement that throws (such as a value that is not a
        ' Guid) is skipped and the rest still run, leaving the control partly filled. A missing
        ' session dataset or matching row stops the load and disables Save.
        If m_HDID.Equals(Guid.Empty) Then
            TempCtl.ddHDDegree.SelectedValue = (Guid.Empty.ToString)
            ' New records start with this fixed disposition type Guid already selected.
            TempCtl.lckTypeOfLoss.SelectedValue = New Guid("0DD0BBBB-FA1C-4398-9230-045D3CE59603")
            TempCtl.lckConfigurationOfLoss.LockingAvailable = False
            TempCtl.lckAudiologist.LockingAvailable = False
            TempCtl.lckConfigurationOfLoss.SelectedValue = Guid.Empty
            TempCtl.lckAudiologist.SelectedIndex = 0
            ' These three labels are set on every add-mode call, so with three controls they are
            ' written three times with the same text.
            EditHearingDispositionLeftEar.lblEar.Text = "Left"
            EditHearingDispositionRightEar.lblEar.Text = "Right"
            EditHearingDispositionSoundField.lblEar.Text = "Sound Field"

            TempCtl.cbConfirmed.Checked = False
        Else
            ' Edit mode works on a single record, so only the right-ear control stays visible.
            EditHearingDispositionLeftEar.Visible = False
            EditHearingDispositionSoundField.Visible = False
            ' should only happen once per page
            Dim ds As DataSet = Session("Hearing_Disposition_History_dataset")
            ' The filter is built from m_HDID's canonical Guid string, so it can match at most the
            ' row whose id equals it.
            Dim drHD As DataRow() = ds.Tables("Hearing_Disposition").Select("id = '" & m_HDID.ToString & "'")
            If drHD Is Nothing OrElse drHD.Length = 0 Then
                btnSave.Enabled = False
                Common.PopupMessage(Response, "The hearing disposition record could not be loaded.")
                Exit Sub
            End If

            'here is a test to see if when we change a Typeofloss, we can save the changed datetime
            Session("m_changedatetime") = drHD(0).Item("change_datetime")

            ' Selects the dropdown item whose value is the row's degree_of_loss, with -1 passed as
            ' the fallback.
            Common.SetDDLIndexForValue(TempCtl.ddHDDegree, drHD(0).Item("degree_of_loss"), -1)

            'have to check if the current tol is not and invasive loss, if so then
            ' must setup filter for the tol lockable ddl
            If New Guid(TempCtl.ddHDDegree.SelectedValue.ToString) = _
                        New Guid("00DABBBB-FA1C-4398-9230-045D3CE59603".ToString) Then
                TempCtl.SetRowFilterForTypeOfLoss()
            End If
            ' LockedText is set alongside SelectedValue so the lockable list also carries the
            ' stored description.
            TempCtl.lckTypeOfLoss.LockedText = drHD(0).Item("Disposition_Type_description")
            TempCtl.lckTypeOfLoss.SelectedValue = drHD(0).Item("disposition_type")

            ' An empty configuration in the row maps to Guid.Empty, the value of the "[blank]"
            ' entry bound earlier.
            If drHD(0).Item("configuration_of_loss").ToString = String.Empty Then
                TempCtl.lckConfigurationOfLoss.SelectedValue = Guid.Empty
            Else
                TempCtl.lckConfigurationOfLoss.LockedText = drHD(0).Item("Configuration_of_Loss_description")
                TempCtl.lckConfigurationOfLoss.SelectedValue = drHD(0).Item("configuration_of_loss")
            End If

            TempCtl.lckAudiologist.LockedText = drHD(0).Item("confirmed_by_person_FullName")
            TempCtl.lckAudiologist.SelectedValue = drHD(0).Item("confirmed_by_person_id")

            ' The control's Ear comes from the record rather than the "R" set in Page_Load, so
            ' Save writes back the stored ear. The label shows that raw code.
            TempCtl.Ear = drHD(0).Item("ear")
            TempCtl.lblEar.Text = TempCtl.Ear
            ' Only the exact string "Yes" checks the box; any other value leaves it unchecked.
            If drHD(0).Item("confirmed") = "Yes" Then
                TempCtl.cbConfirmed.Checked = True
            Else
                TempCtl.cbConfirmed.Checked = False
            End If

            ' Both DBNull and the application's null-date check are tested, so placeholder dates
            ' leave the calendar untouched.
            If Not drHD(0).Item("date_confirmed") Is DBNull.Value Then
                If Not Common.IsNullDate(drHD(0).Item("date_confirmed")) Then
                    TempCtl.DateConfirmed.CalendarDate = drHD(0).Item("date_confirmed")
                End If
            End If

            If Not drHD(0).Item("date_evaluated") Is DBNull.Value Then
                If Not Common.IsNullDate(drHD(0).Item("date_evaluated")) Then
                    TempCtl.DateEvaluated.CalendarDate = drHD(0).Item("date_evaluated")
                End If
            End If

        End If
        'modified RefreshHearingDisposition to enable Confirmed field
        TempCtl.ConfirmedDateVisible()
        ' This runs in both modes, after values are set, so enablement reflects the selections
        ' just made.
        TempCtl.SetTypeAndConfigurationOfLossEnabled()
    End Sub

#End Region

#Region "  Button event handlers"

    ''' <summary>
    ''' Validation runs first for all controls, and saving starts only after every control with data
    ''' has passed. One failing control therefore means nothing is saved.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim tControls() As HiTrack_4.Controls.EditHearingDisposition = _
            {EditHearingDispositionRightEar, EditHearingDispositionLeftEar, EditHearingDispositionSoundField}
        Dim bValidationResult() As Boolean = {False, False, False}
        Dim bValidate As Boolean = False
        If Not Common.ValidateSessionForPopUp(False, sc, Response) Then Exit Sub
        ' Example: in add mode the value is 2, so the loops cover indexes 0, 1 and 2 (all three
        ' controls). In edit mode it is 0, so only the right-ear control is checked and saved.
        Dim iControlLoopsNeeded As Int16 = CType(IIf(m_HDID.Equals(Guid.Empty), 2, 0), Int16)
        Dim n As Int16 = 0

        'validate controls before saving data
        For n = 0 To iControlLoopsNeeded
            If (tControls(n).CheckForDataEntered()) Then
                ' Or does not short-circuit, so all three checks run even after one fails.
                If (Not tControls(n).CheckAudiologist() Or Not tControls(n).CheckDates() Or _
                    Not tControls(n).CheckForValidDispositionType()) Then
                    Exit Sub
                Else
                    bValidationResult(n) = True
                    bValidate = True
                End If
            End If
        Next

        'save data, if control validation was successful (i.e. no errors).
        If Not bValidate Then
            ' Reached when no control had data entered, or none passed.
            Common.PopupMessage(Response, "Degree of Loss field cannot be [blank].")
        Else
            For n = 0 To iControlLoopsNeeded
                If (bValidationResult(n)) Then
                    ' Only controls flagged in bValidationResult are saved. A control left empty
                    ' creates no record.
                    If Not Save(tControls(n)) Then Exit Sub
                End If
            Next

            ' Called once after all saves, not per record.
            Common.updateProtocol(Session, False, True)

            Common.RefreshParent(Response, "")
            Common.CloseWindow(Response)
        End If
    End Sub

#End Region

#Region "  DataSet methods"
    'called by savehearingdisposition
    Public Function Save(ByRef TempCtl As HiTrack_4.Controls.EditHearingDisposition) As Boolean

        Dim config As Guid = Guid.Empty

        ' Configuration stays Guid.Empty when "[blank]" is selected. Otherwise it is taken from
        ' the selected value's string form.
        If Not TempCtl.lckConfigurationOfLoss.SelectedValue.Equals(Guid.Empty) Then
            config = New Guid(TempCtl.lckConfigurationOfLoss.SelectedValue.ToString)
        End If
        Dim thisTOL As Guid = New Guid(TempCtl.lckTypeOfLoss.SelectedValue.ToString)
        ' Flagged before any write, so the baby list reloads on its next use.
        sc.BabyList.ReloadBabyList = True

        If m_HDID.Equals(Guid.Empty) Then
            ' A record counts as confirmed only when the box is checked and a real date is
            ' entered. In every other case the create call leaves out date_confirmed.
            If (Not TempCtl.cbConfirmed.Checked) Or Common.IsNullDate(TempCtl.DateConfirmed.CalendarDate) Then
                m_HearingDisposition.CreateHearingDisposition(Common.CreateArray( _
                                                "baby_id", m_Baby, _
                                                "confirmed", IIf(TempCtl.cbConfirmed.Checked, "Y", "N"), _
                                                "ear", TempCtl.Ear, _
                                                "confirmed_by_person_id", New Guid(TempCtl.lckAudiologist.SelectedValue.ToString), _
                                                "disposition_type", thisTOL, _
                                                "degree_of_loss", New Guid(TempCtl.ddHDDegree.SelectedItem.Value), _
                                                "configuration_of_loss", config, _
                                                "date_evaluated", TempCtl.DateEvaluated.CalendarDate))
            Else
                m_HearingDisposition.CreateHearingDisposition(Common.CreateArray( _
                                                "baby_id", m_Baby, _
                                                "confirmed", IIf(TempCtl.cbConfirmed.Checked, "Y", "N"), _
                                                "ear", TempCtl.Ear, _
                                                "confirmed_by_person_id", New Guid(TempCtl.lckAudiologist.SelectedValue.ToString), _
                                                "disposition_type", thisTOL, _
                                                "degree_of_loss", New Guid(TempCtl.ddHDDegree.SelectedItem.Value), _
                                                "date_confirmed", TempCtl.DateConfirmed.CalendarDate, _
                                                "configuration_of_loss", config, _
                                                "date_evaluated", TempCtl.DateEvaluated.CalendarDate))
            End If

        Else
            ' On modify, date_confirmed is sent as Nothing when unconfirmed or undated.
            ' change_datetime from the first load goes with both modify calls.
            If (Not TempCtl.cbConfirmed.Checked) Or Common.IsNullDate(TempCtl.DateConfirmed.CalendarDate) Then
                ' edit mode
                m_HearingDisposition.ModifyHearingDisposition(m_HDID, Common.CreateArray( _
                                                "baby_id", m_Baby, _
                                                "confirmed", IIf(TempCtl.cbConfirmed.Checked, "Y", "N"), _
                                                "ear", TempCtl.Ear, _
                                                "confirmed_by_person_id", New Guid(TempCtl.lckAudiologist.SelectedValue.ToString), _
                                                "disposition_type", thisTOL, _
                                                "degree_of_loss", New Guid(TempCtl.ddHDDegree.SelectedItem.Value), _
                                                "configuration_of_loss", config, _
                                                "date_confirmed", Nothing, _
                                                "change_datetime", m_changedatetime, _
                                                "date_evaluated", TempCtl.DateEvaluated.CalendarDate))
            Else
                m_HearingDisposition.ModifyHearingDisposition(m_HDID, Common.CreateArray( _
                                                "baby_id", m_Baby, _
                                                "confirmed", IIf(TempCtl.cbConfirmed.Checked, "Y", "N"), _
                                                "ear", TempCtl.Ear, _
                                                "confirmed_by_person_id", New Guid(TempCtl.lckAudiologist.SelectedValue.ToString), _
                                                "disposition_type", thisTOL, _
                                                "degree_of_loss", New Guid(TempCtl.ddHDDegree.SelectedItem.Value), _
                                                "configuration_of_loss", config, _
                                                "date_confirmed", TempCtl.DateConfirmed.CalendarDate, _
                                                "change_datetime", m_changedatetime, _
                                                "date_evaluated", TempCtl.DateEvaluated.CalendarDate))
            End If

        End If
        ' Every path that reaches this line returns True; an exception from a call above
        ' propagates out instead.
        Return (True)
    End Function
#End Region

#Region "  Button event handlers"

    ''' <summary>
    ''' Closes without saving anything, but still refreshes the opener.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Common.RefreshParent(Response, "")
        Common.CloseWindow(Response)
    End Sub

#End Region


End Class
