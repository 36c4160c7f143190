' A user control for entering one screening test: stage, test type, a result, test ID and screener
' for each ear, equipment, facility, and date and time. On the first request, PreRender builds the
' dropdowns from a DataSet fetched through the session "EventTestFreq" object and caches it in
' session as "ScreeningDDL". It then resets the inputs to defaults. The test types offered depend
' on the selected stage, and the results offered depend on the selected type. On every render,
' fields that site settings mark as required are colored. A host page reads and writes values
' through the public properties, calls ValidEventDataEntry and ValidTestDataEntry, and reads
' Messages when either returns False.
Imports HiTrack_4.BusinessLayer

Public Class BabyScreeningResultsEntry
    Inherits System.Web.UI.UserControl

    Protected WithEvents lblStage As System.Web.UI.WebControls.Label
    Protected WithEvents ddlStage As System.Web.UI.WebControls.DropDownList
    Protected WithEvents lblType As System.Web.UI.WebControls.Label
    Protected WithEvents lblFacility As System.Web.UI.WebControls.Label
    Protected WithEvents Label6 As System.Web.UI.WebControls.Label
    Protected WithEvents lblTestTime As System.Web.UI.WebControls.Label
    Protected WithEvents ddlHours As System.Web.UI.WebControls.DropDownList
    Protected WithEvents ddlMinutes As System.Web.UI.WebControls.DropDownList
    Protected WithEvents lblResult As System.Web.UI.WebControls.Label
    Protected WithEvents lblScreener As System.Web.UI.WebControls.Label
    Protected WithEvents lblRight As System.Web.UI.WebControls.Label
    ''' <summary>
    ''' The left and right result lists are bound from the same filtered table, and each ends with
    ''' an appended "[blank]" item that the result properties map to Guid.Empty.
    ''' </summary>
    Protected WithEvents ddlTestResultsR As System.Web.UI.WebControls.DropDownList
    Protected WithEvents txtRightID As System.Web.UI.WebControls.TextBox
    Protected WithEvents lblLeft As System.Web.UI.WebControls.Label
    Protected WithEvents ddlTestResultsL As System.Web.UI.WebControls.DropDownList
    Protected WithEvents txtLeftID As System.Web.UI.WebControls.TextBox
    Protected WithEvents lblSF As System.Web.UI.WebControls.Label
    Protected WithEvents ddlSF As System.Web.UI.WebControls.DropDownList
    Protected WithEvents txtSFID As System.Web.UI.WebControls.TextBox
    Protected WithEvents lblSource As System.Web.UI.WebControls.Label
    Protected WithEvents ddlSource As System.Web.UI.WebControls.DropDownList

    ''' <summary>
    ''' Both event and test ids are only stored and handed back through the EventID and TestID
    ''' properties; nothing inside the control reads them.
    ''' </summary>
    Protected guidEventID As Guid
    Protected guidTestID As Guid
    ''' <summary>
    ''' Set only by the two validation functions, and only when they fail; a passing check leaves
    ''' the previous text in place.
    ''' </summary>
    Protected mstrMessages As String
    Protected WithEvents lblEar As System.Web.UI.WebControls.Label
    ''' <summary>
    ''' Assigned only in SetupDataEntry, so it is filled on the first request and not on postbacks.
    ''' </summary>
    Protected BabyEventTests As BusinessLayer.EventTestFreq

    'code updated for MR 118
    Protected blnCompactMode As Boolean = False

    ''' <summary>
    ''' Supplies the date part of EventDate; its allowed range runs from the baby's birth date to
    ''' now.
    ''' </summary>
    Protected HTDateBox1 As Controls.HTDateBox
    Protected gidFacilityID As Guid
    ''' <summary>
    ''' A plain field that is not kept in ViewState, so the False set on first render lasts only for
    ''' that request.
    ''' </summary>
    Public LeftScreenerUnknown As Boolean

    ''' <summary>
    ''' The screener pickers have locking turned off in setup, in reset and in both Set*Screener
    ''' methods; the type picker has it turned off only when a reset includes screener and type.
    ''' </summary>
    Protected WithEvents lckFacility As Controls.LockableDDL
    Protected WithEvents lckRScreener As Controls.LockableDDL
    Protected WithEvents lckLScreener As Controls.LockableDDL
    ''' <summary>
    ''' Filled in Page_Load; ColorRequiredFields and SetupDataEntry depend on it, and both run
    ''' later, from PreRender.
    ''' </summary>
    Protected sc As SessionContext
    Protected WithEvents lckType As Controls.LockableDDL

#Region " Web Form Designer Generated Code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Private Sub Page_Init(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Private Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If the session has no "SessionContext" entry, this leaves sc as Nothing and the
        ' PreRender work fails on first use.
        sc = CType(Session.Item("SessionContext"), SessionContext)
    End Sub

    ''' <summary>
    ''' PreRender runs after any postback event handlers, so the coloring reflects values the user
    ''' has just changed.
    ''' </summary>
    Private Sub Page_PreRender(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.PreRender

        ' Lists are built only on the first request; postbacks rely on the controls' saved state,
        ' and rebuilding would append a second set of hour and minute items.
        If Not Page.IsPostBack Then
            ' Must run before ResetDataEntry, which selects within the type, result and equipment
            ' lists bound here and restores the default facility stored here.
            SetupDataEntry()
            ' Must run before ResetDataEntry, which selects index 0 in both time lists.
            FillTimeDlls()
            ResetDataEntry(True)

            HTDateBox1.CalendarDate = Date.Now
            ' Earliest allowed screening date is the baby's birth date, read late-bound from the
            ' session context.
            HTDateBox1.SetLimitStartRangeFromDate(CType(Session.Item("sessionContext").baby.dob, DateTime))
            HTDateBox1.SetLimitEndRangeFromDate(Date.Now)

            LeftScreenerUnknown = False
        End If

        ColorRequiredFields()
    End Sub

    Private Sub ColorRequiredFields()
        ' VB arrays take the upper bound, so this declares 12 slots, indices 0 to 11, holding six
        ' name/value pairs.
        Const TOTAL As Byte = 11
        Dim flds(TOTAL) As Object
        GetRequiredFields(flds)
        ' Gets the required-field names for the "Screening_Test" area for this site, facility and
        ' user. The current field values are passed along in flds.
        Dim reqArea As String = Common.getRequiredFieldsForArea("Screening_Test", _
            sc.Site.Id, sc.Baby.ResponsibleFacility.Id, Guid.Empty, sc.User.Id, flds, Session)
        Dim tmpBln As Boolean = False
        Dim tmpStr As String = sc.Facility.Settings.RequestSettingValue("Required_Field_Color", sc.Site.Id, sc.Baby.ResponsibleFacility.Id, System.Guid.Empty, sc.User.Id, tmpBln)
        ' The color setting arrives as text and is turned into a Color here; the same color is
        ' used for every required field.
        Dim uiColor As System.Drawing.Color = BusinessLayer.Common.DecodeColorFromParameterValue(tmpStr)
        ' Splits the pipe-separated result, e.g.
        ' "Screener_Name_Required|Screening_Result_Required" gives two names, each matched below.
        Dim reqFlds() As String = reqArea.Split(CType("|", Char))

        Dim i As Int16
        For i = 0 To reqFlds.Length - 1
            ' Only the screener and result names change anything here; any other name in the list
            ' is ignored by this loop.
            Select Case reqFlds(i)
                Case "Screener_Name_Required"
                    lckLScreener.BackColor = uiColor
                    lckRScreener.BackColor = uiColor
                    lckLScreener.ForeColor = Drawing.Color.Black
                    lckRScreener.ForeColor = Drawing.Color.Black
                Case "Screening_Result_Required"
                    ddlTestResultsL.BackColor = uiColor
                    ddlTestResultsR.BackColor = uiColor
                    ddlTestResultsL.ForeColor = Drawing.Color.Black
                    ddlTestResultsR.ForeColor = Drawing.Color.Black
            End Select
        Next

        ' Stage, type, time and facility are colored whatever the required list contains.
        ddlStage.BackColor = uiColor
        ddlStage.ForeColor = Drawing.Color.Black

        lckType.BackColor = uiColor
        lckType.ForeColor = Drawing.Color.Black

        ddlMinutes.BackColor = uiColor
        ddlMinutes.ForeColor = Drawing.Color.Black

        ddlHours.BackColor = uiColor
        ddlHours.ForeColor = Drawing.Color.Black

        lckFacility.BackColor = uiColor
        lckFacility.ForeColor = Drawing.Color.Black
    End Sub

    ''' <summary>
    ''' Writes each field name at an even index and its current value at the next odd index, for the
    ''' required-fields lookup.
    ''' </summary>
    Private Sub GetRequiredFields(ByVal flds() As Object)
        ' The left screener's text is used when one is chosen (value not Guid.Empty); otherwise
        ' the right screener's text is used, even if that is blank too.
        flds(0) = "Screener_Name_Required" : If Not lckLScreener.SelectedValue.Equals(Guid.Empty) Then
            flds(1) = lckLScreener.Text
        Else
            flds(1) = lckRScreener.Text
        End If

        flds(2) = "Screening_Date_Required" : flds(3) = HTDateBox1.CalendarDate.ToShortDateString()
        ' Item text is used, so hour index 7 and minute index 5 give "07:05".
        flds(4) = "Screening_Time_Required" : flds(5) = ddlHours.Items(ddlHours.SelectedIndex).Text & ":" & ddlMinutes.Items(ddlMinutes.SelectedIndex).Text
        flds(6) = "Screening_Type_Required" : flds(7) = lckType.Text
        ' Only indices above 0 count; the left result wins over the right, and when neither
        ' qualifies slot 9 stays Nothing.
        flds(8) = "Screening_Result_Required" : If ddlTestResultsL.SelectedIndex > 0 Then
            flds(9) = ddlTestResultsL.Items(ddlTestResultsL.SelectedIndex).Text
        Else
            If ddlTestResultsR.SelectedIndex > 0 Then
                flds(9) = ddlTestResultsR.Items(ddlTestResultsR.SelectedIndex).Text
            End If
        End If

        flds(10) = "Screening_Facility_Required" : flds(11) = lckFacility.Text

    End Sub

#Region "   PROPERTIES"

    Public Property LeftLabelColor() As System.Drawing.Color
        Get
            LeftLabelColor = lblLeft.ForeColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            lblLeft.ForeColor = Value
        End Set
    End Property

    Public Property RightLabelColor() As System.Drawing.Color
        Get
            RightLabelColor = lblRight.ForeColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            lblRight.ForeColor = Value
        End Set
    End Property

    Public Property ResultLabelText() As String
        Get
            ResultLabelText = lblResult.Text
        End Get
        Set(ByVal Value As String)
            lblResult.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Checks only the date format, not the birth-date or today limits that ValidEventDataEntry
    ''' enforces.
    ''' </summary>
    Public Function ValidateDate() As Boolean
        ValidateDate = HTDateBox1.IsValidDate()
    End Function

#Region "   Read-Only"

    ''' <summary>
    ''' Adds "00" to "23" and "00" to "59", so each item's index equals its hour or minute;
    ''' EventDate relies on that.
    ''' </summary>
    Private Sub FillTimeDlls()
        Dim intCount As Short = 0
        While intCount <= 23
            Me.ddlHours.Items.Add(New System.Web.UI.WebControls.ListItem(Format(intCount, "00")))
            intCount += 1
        End While

        intCount = 0
        While intCount <= 59
            Me.ddlMinutes.Items.Add(New System.Web.UI.WebControls.ListItem(Format(intCount, "00")))
            intCount += 1
        End While
    End Sub

    ''' <summary>
    ''' Binds stage, equipment, screener and facility lists from one DataSet, picks the default
    ''' facility, then loads the types for the selected stage and the results for the selected type.
    ''' </summary>
    Private Sub SetupDataEntry()
        'fill dropdowns that contain multiple fields

        Dim stateID As Guid = Session.Item("SessionContext").Baby.ProtocolState.StateId
        Dim rowView As System.Data.DataRowView

        ' The page must have stored an EventTestFreq under this key before the first render, or
        ' the next call fails.
        BabyEventTests = CType(Session("EventTestFreq"), BusinessLayer.EventTestFreq)

        ' Queried by current facility, protocol state and protocol; the tables used from it are
        ' "Screener", "EHDI_Stage", "procEquipmentList", "TestTypes4Stages" and
        ' "TestResults4Types".
        Dim ds As DataSet = BabyEventTests.GetScreeningDDL( _
            Session.Item("SessionContext").Facility.Id, _
            Session.Item("SessionContext").Baby.ProtocolState.StateId, _
            Session.Item("SessionContext").Protocol.Id)

        ' Both screener pickers share one table and a "-Blank-" entry whose value is Guid.Empty;
        ' GetRequiredFields tests that value.
        lckRScreener.SetParameters(ds.Tables("Screener"), "-Blank-", Guid.Empty, "ScreenerName", "id")
        lckRScreener.LockingAvailable = False
        lckLScreener.SetParameters(ds.Tables("Screener"), "-Blank-", Guid.Empty, "ScreenerName", "id")
        lckLScreener.LockingAvailable = False


        ' DataSource plus DataMember binds each list to one named table of the DataSet.
        ddlSource.DataSource = ds
        ddlStage.DataSource = ds
        ddlStage.DataMember = "EHDI_Stage"
        ddlSource.DataMember = "procEquipmentList"
        ddlSource.DataBind()

        ddlStage.DataBind()

        'cache ds for later reuse
        Session.Item("ScreeningDDL") = ds

        'code to handle default facility for screening only query
        Dim temptable As New DataTable
        Dim i As Integer

        i = 0
        ' Clone copies only the schema, and the loop then copies in the row behind each visible
        ' facility. The result is a standalone table for the facility picker.
        temptable = sc.VisibleFacilityList.Table.Clone

        For i = 0 To sc.VisibleFacilityList.Count - 1
            temptable.ImportRow(sc.VisibleFacilityList.Item(i).Row)
        Next

        lckFacility.SetParameters(temptable, "party_name", "id")

        Dim tmpBln As Boolean = False
        Dim tmpStr As String = _
            sc.Facility.Settings.RequestSettingValue("Screening_Facility_Auto-Fill", _
                                                     sc.Site.Id, sc.Facility.Id, Guid.Empty, _
                                                     sc.User.Id, tmpBln)
        ' With no setting found or an empty value, the baby's responsible facility becomes the
        ' default.
        If tmpBln = False Or tmpStr = "" Then
            Session.Item("Screening_DefaultFacilityID") = sc.Baby.ResponsibleFacility.Id
        Else
            ' Single quotes are doubled for the DataTable filter syntax, so "Children's Unit"
            ' becomes party_name='Children''s Unit'. The search is over FacilityList, not the
            ' visible list.
            Dim facRows() As DataRow = sc.FacilityList.Select("party_name='" & tmpStr.Replace("'", "''") & "'")
            If facRows.Length > 0 Then
                ' The first matching row wins; with no match, the responsible facility is used
                ' instead.
                Session.Item("Screening_DefaultFacilityID") = New Guid(facRows(0).Item("id").ToString)
            Else
                Session.Item("Screening_DefaultFacilityID") = sc.Baby.ResponsibleFacility.Id
            End If
        End If

        ' The default is held in session so that ResetDataEntry can restore it on later requests
        ' without repeating the lookup.
        lckFacility.SelectedValue = Session.Item("Screening_DefaultFacilityID")
        lckFacility.LockedText = GetFacilityNameFromID(Session, Session("Screening_DefaultFacilityID"))

        ' The facility picker and its label appear only when the current facility instance
        ' represents a group.
        lckFacility.Visible = sc.Facility.InstanceRepresentsAGroup()
        lblFacility.Visible = sc.Facility.InstanceRepresentsAGroup
        'set to current stage
        Common.SetDDLIndexForValue(ddlStage, sc.Baby.EHDIStage.StageName, -1)

        ' Needs "ScreeningDDL" already in session and a stage selected; the types must load before
        ' the results, which are filtered by the chosen type.
        LoadPossibleTestTypes()
        LoadPossibleResults()

        ' Inserted after binding so "-Blank-" sits at index 0, which the equipment properties
        ' treat as no selection and ResetDataEntry selects.
        ddlSource.Items.Insert(0, "-Blank-")
    End Sub

    ''' <summary>
    ''' Shows or hides result, label, test ID and screener for one ear together, so no ear is left
    ''' half shown.
    ''' </summary>
    Public Sub ShowLeftEar(ByVal value As Boolean)
        ddlTestResultsL.Visible = value
        lblLeft.Visible = value
        txtLeftID.Visible = value
        lckLScreener.Visible = value
    End Sub

    Public Sub ShowRightEar(ByVal value As Boolean)
        ddlTestResultsR.Visible = value
        lblRight.Visible = value
        txtRightID.Visible = value
        lckRScreener.Visible = value
    End Sub

    Public Property Enabled() As Boolean
        Get

        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    Public ReadOnly Property FacilityID() As Guid
        Get
            ' The selected value goes through its string form; text that is not a GUID makes New
            ' Guid throw a FormatException.
            FacilityID = New Guid(lckFacility.SelectedValue.ToString)
        End Get
    End Property

    ''' <summary>
    ''' Sets the locked display text along with the value, so both read consistently.
    ''' </summary>
    Public Sub SetFacilityID(ByVal Value As Guid, ByVal LockedText As String)
        lckFacility.LockedText = LockedText
        lckFacility.SelectedValue = Value

    End Sub

    Public ReadOnly Property FacilityName() As String
        Get
            FacilityName = lckFacility.Text
        End Get
    End Property

    Public Property EventID() As Guid
        Get
            EventID = guidEventID
        End Get
        Set(ByVal Value As Guid)
            guidEventID = Value
        End Set
    End Property

    Public Property TestID() As Guid
        Get
            TestID = guidTestID
        End Get
        Set(ByVal Value As Guid)
            guidTestID = Value
        End Set
    End Property

    Public Property EventDate() As Date
        Get
            ' Adds the hour and minute list indexes to the date box value; with date 2/3 at
            ' midnight, hour index 14 and minute index 30 give 2/3 14:30.
            EventDate = HTDateBox1.CalendarDate
            EventDate = DateAdd(DateInterval.Hour, ddlHours.SelectedIndex, EventDate)
            EventDate = DateAdd(DateInterval.Minute, ddlMinutes.SelectedIndex, EventDate)
            Return EventDate
        End Get
        Set(ByVal Value As Date)
            ' The date box is updated only when its current content is a valid full date; the time
            ' lists below are set in either case.
            If HTDateBox1.IsValidDate = True And HTDateBox1.IsFullDate Then
                HTDateBox1.CalendarDate = Value
                HTDateBox1.SetLimitStartRangeFromDate(CType(Session.Item("sessionContext").baby.dob, DateTime))
                HTDateBox1.SetLimitEndRangeFromDate(Date.Now)
            End If

            ' Hour and minute map straight to list indexes because FillTimeDlls adds items in
            ' order from "00".
            ddlHours.SelectedIndex = Value.Hour
            ddlMinutes.SelectedIndex = Value.Minute
        End Set
    End Property

    Public Property TestType() As Guid
        Get
            TestType = New Guid(lckType.SelectedValue.ToString)
        End Get
        Set(ByVal Value As Guid)
            lckType.SelectedValue = Value
        End Set
    End Property

    Public ReadOnly Property TestTypeDesc() As String
        Get
            TestTypeDesc = lckType.Text
        End Get
    End Property

    Public ReadOnly Property RightResultDesc() As String
        Get
            RightResultDesc = ddlTestResultsR.SelectedItem.Text
        End Get
    End Property

    Public ReadOnly Property LeftResultDesc() As String
        Get
            LeftResultDesc = ddlTestResultsL.SelectedItem.Text
        End Get
    End Property

    Public Property RightTestResult() As Guid
        Get
            ' The appended "[blank]" item has no separate value, so its value equals its text; it
            ' maps to Guid.Empty, and any other value is parsed as a GUID.
            If ddlTestResultsR.SelectedValue = "[blank]" Then
                RightTestResult = Guid.Empty
            Else
                RightTestResult = New Guid(ddlTestResultsR.SelectedItem.Value)
            End If
        End Get
        Set(ByVal Value As Guid)
            Common.SetDDLIndexForValue(ddlTestResultsR, Value, -1)
        End Set
    End Property

    Public Property LeftTestResult() As Guid
        Get
            If ddlTestResultsL.SelectedValue = "[blank]" Then
                LeftTestResult = Guid.Empty
            Else
                LeftTestResult = New Guid(ddlTestResultsL.SelectedItem.Value)
            End If
        End Get
        Set(ByVal Value As Guid)
            Common.SetDDLIndexForValue(ddlTestResultsL, Value, -1)
        End Set
    End Property

    Public Property LeftTestID() As String
        Get
            LeftTestID = txtLeftID.Text
        End Get
        Set(ByVal Value As String)
            txtLeftID.Text = Value
        End Set
    End Property

    Public Property RightTestID() As String
        Get
            RightTestID = txtRightID.Text
        End Get
        Set(ByVal Value As String)
            txtRightID.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the result properties, there is no empty check; the "-Blank-" entry yields
    ''' Guid.Empty.
    ''' </summary>
    Public ReadOnly Property LeftScreener() As Guid
        Get
            LeftScreener = New Guid(lckLScreener.SelectedValue.ToString)
        End Get
    End Property

    ''' <summary>
    ''' Turns locking off before setting the display text and value, the same as SetRightScreener.
    ''' </summary>
    Public Sub SetLeftScreener(ByVal Value As System.Guid, ByVal DisplayName As String)
        lckLScreener.LockingAvailable = False
        lckLScreener.LockedText = DisplayName
        lckLScreener.SelectedValue = Value
    End Sub

    Public ReadOnly Property LeftScreenerName() As String
        Get
            Return lckLScreener.Text
        End Get
    End Property

    Public ReadOnly Property RightScreener() As Guid
        Get
            RightScreener = New Guid(lckRScreener.SelectedValue.ToString)
        End Get
    End Property

    Public Sub SetRightScreener(ByVal Value As System.Guid, ByVal DisplayName As String)
        lckRScreener.LockingAvailable = False
        lckRScreener.LockedText = DisplayName
        lckRScreener.SelectedValue = Value
    End Sub

    Public ReadOnly Property RightScreenerName() As String
        Get
            Return lckRScreener.Text
        End Get
    End Property

    ''' <summary>
    ''' Returns -1 when the list is missing or "-Blank-" (index 0) is selected; other item values
    ''' must be numeric text to convert to Short.
    ''' </summary>
    Public Property Equipment() As Short
        Get
            If ddlSource Is Nothing Then
                Return -1
            End If

            If ddlSource.SelectedIndex < 1 Then
                Return -1
            Else
                Return CShort(ddlSource.SelectedItem.Value)
            End If
        End Get
        Set(ByVal Value As Short)
            Common.SetDDLIndexForValue(ddlSource, Value, -1)
        End Set
    End Property

    ''' <summary>
    ''' Returns an empty string in the same cases where Equipment returns -1.
    ''' </summary>
    Public Property EquipmentName() As String
        Get
            If ddlSource Is Nothing Then
                Return ""
            End If
            If ddlSource.SelectedIndex < 1 Then
                Return ""
            Else
                Return ddlSource.SelectedItem.Text
            End If
        End Get
        Set(ByVal Value As String)
            Common.SetDDLIndexForText(ddlSource, Value, -1)
        End Set
    End Property

    Public ReadOnly Property RightResultIsSelected() As Boolean
        Get
            ' SelectedItem.ToString returns the item text; after ResetDataEntry the last item,
            ' "[blank]", is selected, so this returns False.
            If ddlTestResultsR.SelectedItem Is Nothing OrElse ddlTestResultsR.SelectedIndex = -1 OrElse ddlTestResultsR.SelectedItem.ToString = "[blank]" Then
                Return False
            End If
            Return True
        End Get
    End Property

    Public ReadOnly Property LeftResultIsSelected() As Boolean
        Get
            If ddlTestResultsL.SelectedItem Is Nothing Then
                Return False
            End If
            If ddlTestResultsL.SelectedIndex = -1 OrElse ddlTestResultsL.SelectedItem.ToString = "[blank]" Then
                Return False
            End If
            Return True
        End Get
    End Property

    Public ReadOnly Property TypeIsSelected() As Boolean
        Get
            ' False when the type picker holds Guid.Empty.
            Return Not lckType.SelectedValue.Equals(Guid.Empty)
        End Get
    End Property

    Public ReadOnly Property EHDIStageSelected() As Boolean
        Get
            ' Any bound stage counts as selected; only an empty selection (index -1) returns
            ' False.
            If Me.ddlStage.SelectedIndex = -1 Then
                Return False
            End If
            Return True

        End Get
    End Property

    Public ReadOnly Property EquipmentSelected() As Boolean
        Get
            ' Returns False when nothing or the inserted blank at index 0 is selected, when the
            ' "[blank]" text is selected, or when the value is -1.
            If ddlSource.SelectedItem Is Nothing OrElse ddlSource.SelectedIndex < 1 OrElse ddlSource.SelectedItem.ToString = "[blank]" OrElse ddlSource.SelectedItem.Value = -1 Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property

    Public Property EHDIStage() As Guid
        Get
            ' With no stage selected this returns Guid.Empty instead of parsing.
            If Me.ddlStage.SelectedIndex > -1 Then
                EHDIStage = New Guid(Me.ddlStage.SelectedItem.Value)
            Else
                EHDIStage = Guid.Empty
            End If
        End Get
        Set(ByVal Value As Guid)
            Common.SetDDLIndexForValue(Me.ddlStage, Value, -1)
        End Set
    End Property

    Public Property EHDIStageDesc() As String
        Get
            If Me.ddlStage.SelectedIndex > -1 Then
                Return Me.ddlStage.SelectedItem.Text
            End If
            Return ""
        End Get
        Set(ByVal Value As String)
            Common.SetDDLIndexForText(Me.ddlStage, Value, -1)

        End Set
    End Property

    ''' <summary>
    ''' Holds the text from the last failed validation.
    ''' </summary>
    Public ReadOnly Property Messages() As String
        Get
            Return mstrMessages
        End Get
    End Property

#End Region
#End Region

    ''' <summary>
    ''' Returns the inputs to defaults between entries; with ResetScreenerAndType False, the
    ''' screeners keep their current choice.
    ''' </summary>
    Public Sub ResetDataEntry(Optional ByVal ResetScreenerAndType As Boolean = True)
        If lckRScreener.LockingAvailable Then lckRScreener.LockingAvailable = False
        If lckLScreener.LockingAvailable Then lckLScreener.LockingAvailable = False

        If ResetScreenerAndType Then
            lckType.LockingAvailable = False
            lckLScreener.SelectedIndex = 0
            lckRScreener.SelectedIndex = 0
            lckType.SelectedIndex = 0
        End If
        ddlSource.SelectedIndex = 0
        ' The last item is the "[blank]" that LoadPossibleResults appends, so both ears start with
        ' no result.
        ddlTestResultsR.SelectedIndex = ddlTestResultsR.Items.Count - 1
        ddlTestResultsL.SelectedIndex = ddlTestResultsL.Items.Count - 1
        txtRightID.Text = ""
        txtLeftID.Text = ""

        ' Both ears are shown again after any earlier ShowLeftEar or ShowRightEar call hid one.
        ShowLeftEar(True)
        ShowRightEar(True)
        lblLeft.ForeColor = Drawing.Color.Black
        lblRight.ForeColor = Drawing.Color.Black
        lblResult.Text = "Result"

        Dim tmpBln As Boolean = False
        ' A local copy read from session that shadows the sc field for the rest of this method.
        Dim sc As SessionContext = CType(Session("sessionContext"), SessionContext)
        Dim tmpStr As String = sc.Facility.Settings.RequestSettingValue("Test_Type_Auto-fill", sc.Site.Id, sc.Baby.ResponsibleFacility.Id, System.Guid.Empty, sc.User.Id, tmpBln)
        Dim mostCommondID As Guid

        ' This runs whatever the flag, so the test type is re-applied from the
        ' "Test_Type_Auto-fill" setting even when ResetScreenerAndType is False. An empty setting
        ' selects a fixed type id; otherwise the type is picked by its display text.
        If tmpStr = String.Empty Then
            mostCommondID = New Guid("DAF0BBBB-FA1C-4398-9230-045D3CE59601")
            lckType.SelectedValue = mostCommondID
        Else
            lckType.SelectedText = tmpStr
        End If

        ' Time resets to 00:00.
        ddlHours.SelectedIndex = 0
        ddlMinutes.SelectedIndex = 0

        ' Reads the default stored by SetupDataEntry; if that has not run in this session, the
        ' value is Nothing.
        lckFacility.SelectedValue = Session.Item("Screening_DefaultFacilityID")
        lckFacility.LockedText = GetFacilityNameFromID(Session, Session("Screening_DefaultFacilityID"))

    End Sub

#Region "   FILLING TEST TYPE AND TEST RESULTS DROPDOWNS"

    Public Sub ResetLabelColors()

        lblLeft.ForeColor = Drawing.Color.Black
        lblRight.ForeColor = Drawing.Color.Black
    End Sub

    ''' <summary>
    ''' Returns False only when both ears have a result and both carry the same fixed result id. The
    ''' values are upper-cased, so the match ignores case. Every other combination returns True.
    ''' </summary>
    Public Function ValidTestDataEntry() As Boolean
        'valid test: a test without at least one ear selected is invalid... at least one ear is needed for a screener and type
        If Me.LeftResultIsSelected AndAlso Me.ddlTestResultsL.SelectedValue.ToUpper = "FAD0BBBB-FA1C-4398-9230-045D3CE59613".Replace("}", "").Replace("{", "").ToUpper AndAlso Me.RightResultIsSelected AndAlso Me.ddlTestResultsR.SelectedValue.ToUpper = "FAD0BBBB-FA1C-4398-9230-045D3CE59613".Replace("}", "").Replace("{", "").ToUpper Then
            mstrMessages = "One ear is required"
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Checks run in order: empty, bad format, after today, before birth. The first failure sets
    ''' Messages and returns False. Only the date box is checked; the time lists are not.
    ''' </summary>
    Public Function ValidEventDataEntry(ByVal dob As Date) As Boolean

        If HTDateBox1.IsEmpty Then
            mstrMessages = "The Screening Results date cannot be empty!   "
            Return False
        End If

        If Not HTDateBox1.IsValidDate Then
            mstrMessages = "The Screening Results date you entered is either invalid or not in the correct date format: MM/DD/YYYY   "
            Return False
        End If

        ' A comparison result of -1 against today's date is treated as a date later than today.
        If HTDateBox1.ComparePassedDateToInternalDate(CType(Date.Now.Month, Int16), CType(Date.Now.Day, Int16), CType(Date.Now.Year, Int16)) = -1 Then
            mstrMessages = "The Screening Results date you entered cannot be later than today's date!   "
            Return False
        End If

        ' A comparison result of 1 against the birth date is treated as a date before birth.
        If HTDateBox1.ComparePassedDateToInternalDate(CType(dob.Month, Int16), CType(dob.Day, Int16), CType(dob.Year, Int16)) = 1 Then
            mstrMessages = "The Screening Results date you entered cannot be earlier than the baby's birthdate!   "
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Does nothing when no stage is selected; otherwise it filters the cached "TestTypes4Stages"
    ''' table by the stage id and rebinds the type picker.
    ''' </summary>
    Private Sub LoadPossibleTestTypes()
        'dynamic ddl load and bind for types and results
        'code updated for MR 051 to load test types on stage change
        If Not ddlStage.SelectedItem Is Nothing Then
            ' The call goes through the Object returned by Session.Item, so it is late-bound and
            ' resolved at run time.
            Dim ds As DataSet = CType(Session.Item("EventTestFreq").GetTestTypesforStage(CType(Session.Item("ScreeningDDL"), DataSet).Tables("TestTypes4Stages"), New Guid(ddlStage.SelectedItem.Value)), DataSet)

            lckType.SetParameters(ds.Tables("TestTypes4Stages"), "description", "test_type_code", "OAE")

            'code inserted for MR 095
            Dim tmpBln As Boolean = False
            Dim sc As SessionContext = CType(Session("sessionContext"), SessionContext)
            Dim tmpStr As String = sc.Facility.Settings.RequestSettingValue("Test_Type_Auto-fill", sc.Site.Id, sc.Baby.ResponsibleFacility.Id, System.Guid.Empty, sc.User.Id, tmpBln)
            Dim mostCommondID As Guid
            ' Same auto-fill rule as ResetDataEntry: an empty setting selects a fixed type id, and
            ' otherwise the type is matched by text.
            If tmpStr = String.Empty Then
                mostCommondID = New Guid("DAF0BBBB-FA1C-4398-9230-045D3CE59601")
                lckType.SelectedValue = mostCommondID
            Else
                lckType.SelectedText = tmpStr
            End If

            ' Results depend on the type just chosen, so they are reloaded here.
            LoadPossibleResults()
        End If
    End Sub

    ''' <summary>
    ''' Stops when no type is chosen; otherwise it rebinds both result lists for the current type
    ''' and keeps each ear's previous choice where the new list allows.
    ''' </summary>
    Private Sub LoadPossibleResults()
        If lckType.SelectedValue.Equals(Guid.Empty) OrElse lckType.SelectedValue.Equals(String.Empty) Then
            Exit Sub
        End If
        'store selection of the results ddls before they refresh so we can reselect the current value after
        If Not ddlTestResultsR.SelectedItem Is Nothing Then
            ' Session is used only as temporary storage within this call; the saved keys are
            ' removed once restored below.
            Session.Item("BSRE_RightResult") = ddlTestResultsR.SelectedItem.Value
        ElseIf Not Session.Item("BSRE_RightResult") Is Nothing Then
            Session.Item("BSRE_RightResult") = Nothing
        End If


        If Not ddlTestResultsL.SelectedItem Is Nothing Then
            Session.Item("BSRE_LeftResult") = ddlTestResultsL.SelectedItem.Value
        ElseIf Not Session.Item("BSRE_LeftResult") Is Nothing Then
            Session.Item("BSRE_LeftResult") = Nothing
        End If

        Dim ds As DataSet = CType(Session.Item("EventTestFreq").GetTestResultsforTestType(Session.Item("ScreeningDDL").Tables("TestResults4Types"), New Guid(lckType.SelectedValue.ToString)), DataSet)
        ddlTestResultsR.DataSource = ds
        ddlTestResultsL.DataSource = ds
        ddlTestResultsR.DataMember = "TestResults4Types"
        ddlTestResultsL.DataMember = "TestResults4Types"
        ddlTestResultsR.DataBind()
        ddlTestResultsL.DataBind()
        ' "[blank]" is added after DataBind so it is always last; ResetDataEntry selects it
        ' through Items.Count - 1.
        ddlTestResultsL.Items.Add("[blank]")
        ddlTestResultsR.Items.Add("[blank]")

        'reset the results ddls to appropriate value based on what is on clipboard objects (session object)
        If Not Session.Item("BSRE_RightResult") Is Nothing Then
            ' Reselects the saved value in the new list, so switching to a type whose results
            ' include the old value keeps it selected.
            Common.SetDDLIndexForValue(ddlTestResultsR, Session.Item("BSRE_RightResult"), -1)
            Session.Remove("BSRE_RightResult")
        End If

        If Not Session.Item("BSRE_LeftResult") Is Nothing Then
            Common.SetDDLIndexForValue(ddlTestResultsL, Session.Item("BSRE_LeftResult"), -1)
            Session.Remove("BSRE_LeftResult")
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Enables or disables every input together, including the date box and the lockable pickers.
    ''' </summary>
    Public WriteOnly Property AllowEditing() As Boolean
        Set(ByVal Value As Boolean)
            'code updated for CP 145
            Me.ddlHours.Enabled = Value
            Me.ddlMinutes.Enabled = Value
            Me.ddlSF.Enabled = Value
            Me.ddlSource.Enabled = Value
            Me.ddlSource.Enabled = Value
            Me.ddlStage.Enabled = Value
            Me.ddlTestResultsL.Enabled = Value
            Me.ddlTestResultsR.Enabled = Value
            Me.txtLeftID.Enabled = Value
            Me.txtRightID.Enabled = Value
            Me.txtSFID.Enabled = Value
            Me.lckFacility.Enabled = Value         'CP 145
            Me.lckLScreener.Enabled = Value
            Me.lckRScreener.Enabled = Value
            Me.lckType.Enabled = Value
            Me.HTDateBox1.Enabled = Value
        End Set
    End Property

End Class
