' Collects the general report conditions (date type and range, birth facility, inpatient screening
' site, nursery or nursery group, test technology and grouping) and turns them into output for the
' report pages. Page_Load fills the three drop-downs once from a dataset in session and appends
' "[All]" as the last, default item, which FilterItemSelected and the Guid properties treat as no
' filter. GeneralConditionWhereClause turns the selections into an AND-joined SQL condition, while
' GeneralConditionCriteria writes one readable label/value row per active condition into a
' caller's dataset. HandleConditionChanged resets any general condition that the advanced filter
' in session already names, and the remaining properties and setters let callers read, preset or
' disable single choices.
Imports System.Text
Imports System.Web.UI.WebControls

Imports HiTrack_4_Reports.Exceptions

Public Class ReportGeneralCondition
    Inherits System.Web.UI.UserControl

    Protected WithEvents radioListDate As System.Web.UI.WebControls.RadioButtonList
    Protected WithEvents listBoxRpt As System.Web.UI.WebControls.ListBox
    Protected WithEvents listBoxDataCleaningRpt As System.Web.UI.WebControls.ListBox
    Protected WithEvents ddlBirthFacility As System.Web.UI.WebControls.DropDownList
    Protected WithEvents ddlInpSite As System.Web.UI.WebControls.DropDownList
    Protected WithEvents ddlNursery As System.Web.UI.WebControls.DropDownList
    Protected WithEvents RadioButtonList1 As System.Web.UI.WebControls.RadioButtonList
    Protected WithEvents ddlGroupByOptions As System.Web.UI.WebControls.DropDownList
    Protected WithEvents RadiolistTestType As System.Web.UI.WebControls.RadioButtonList
    Protected WithEvents ddlTestTypeStage As System.Web.UI.WebControls.DropDownList
    Protected WithEvents RadiolistContact As System.Web.UI.WebControls.RadioButtonList
    Protected WithEvents RadiolistMethodDesc As System.Web.UI.WebControls.RadioButtonList
    ''' <summary>
    ''' Start and end date boxes read by the WHERE clause, the criteria rows, HandleConditionChanged
    ''' and the StartDate/EndDate properties; each is tested with IsValidDate or IsEmpty before its
    ''' CalendarDate is used.
    ''' </summary>
    Protected HTDBStartDate As Global.HiTrack_4.Controls.HTDateBox
    Protected HTDBEndDate As Global.HiTrack_4.Controls.HTDateBox

    '----------------------------------------------------------------
    ' CONSTANTS
    '----------------------------------------------------------------
#Region "Constants"

    ''' <summary>
    ''' Backing field for ShowGroupBy; only that property reads or writes it here.
    ''' </summary>
    Dim blnGroupBy As Boolean
    ''' <summary>
    ''' Longest WHERE clause, in characters, that GeneralConditionWhereClause will return; a longer
    ''' one raises QueryTooComplex. The nursery group list is the part whose length grows with the
    ''' data, one quoted id per member nursery.
    ''' </summary>
    Private Const QUERY_LIMIT As Short = 3300

    ''' <summary>
    ''' Date option labels; listBoxRpt_SelectedIndexChanged writes them back after they were
    ''' blanked, and HandleConditionChanged matches the two screening ones against advanced filter
    ''' element names.
    ''' </summary>
    Public Const INP_SCREENING_DATE As String = "Inpatient Screening Date"
    Public Const OUT_SCREENING_DATE As String = "Outpatient Screening Date"
    Public Const ENTERED_DATE As String = "Entered Date"

#End Region

    ''' <summary>
    ''' Text of the extra item appended last to each drop-down; FilterItemSelected tests its
    ''' position, not its text, so no item may be added after it.
    ''' </summary>
    Private Const No_Filter_Text_for_DDL As String = "[All]"
#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    ''' <summary>
    ''' Runs only on the first request, not on postbacks, so the user's selections are not
    ''' overwritten. Birth facility and inpatient screening site are both filled from the same
    ''' "birth_facility" table, and each list ends with "[All]" selected so no filter applies by
    ''' default.
    ''' </summary>
    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Put user code to initialize the page here
        If Not IsPostBack Then
            Dim ds As DataSet = CType(Session.Item("DSReportDDL"), DataSet)
            Common.SetupDropDownList(Me.ddlBirthFacility, ds, "birth_facility", "party_name", "id", Nothing, Nothing)

            Me.ddlBirthFacility.Items.Add(No_Filter_Text_for_DDL)
            Me.ddlBirthFacility.SelectedIndex = Me.ddlBirthFacility.Items.Count - 1

            Common.SetupDropDownList(Me.ddlInpSite, ds, "birth_facility", "party_name", "id", Nothing, Nothing)
            Me.ddlInpSite.Items.Add(No_Filter_Text_for_DDL)
            Me.ddlInpSite.SelectedIndex = Me.ddlInpSite.Items.Count - 1

            Common.SetupDropDownList(Me.ddlNursery, ds, "nursery", "description", "id", Nothing, Nothing)
            Me.ddlNursery.Items.Add(No_Filter_Text_for_DDL)
            Me.ddlNursery.SelectedIndex = Me.ddlNursery.Items.Count - 1

        End If

    End Sub

    ''' <summary>
    ''' Returns False when the last item, the "[All]" entry, is selected and True otherwise. An
    ''' empty list has SelectedIndex -1 and Count - 1 = -1, so it also counts as not filtered.
    ''' </summary>
    Private Function FilterItemSelected(ByRef ddl As DropDownList) As Boolean

        'note : we know the last item is "[All]" , so we don't 
        '       filter data
        If ddl.SelectedIndex = ddl.Items.Count - 1 Then
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Builds the SQL condition from the current selections and returns an empty string when
    ''' nothing is selected. Each selected value is put in single quotes with embedded quotes
    ''' doubled. For example, only an end date plus a birth facility gives "&lt;date column&gt;
    ''' &lt;= '&lt;end&gt; 23:59:59' AND dbo.vwBabyBornAtFacilityOrGroup.facility_id='&lt;id&gt;'".
    ''' Throws QueryTooComplex past QUERY_LIMIT characters, except on the nursery group error path,
    ''' which returns early.
    ''' </summary>
    Public Function GeneralConditionWhereClause() As String
        Dim strCommand As New StringBuilder(2000)
        Dim table As String = String.Empty
        Dim tmpHTDateEnd As Date
        Dim nurseryList As String
        Dim drTemp As DataRow

        Select Case radioListDate.SelectedItem.Value
            Case "B"
                table = "dbo.vwBabyFullForFacility.birth_datetime"
            Case "I"
                table = "vwBabyScreenedAtFacilityOrGroup.stage1_l_testdate"
            Case "O"
                table = "vwBabyScreenedAtFacilityOrGroup.stage2_l_testdate"
            Case "E"     ' Entered date
                table = "dbo.vwBabyFullForFacility.entered_on"
        End Select

        If HTDBStartDate.IsValidDate Then
            Dim tmpHTDate As Date

            tmpHTDate = HTDBStartDate.CalendarDate
            ' The start is bound at midnight and the end at 23:59:59 of its day, so a one-day
            ' range includes every time on that day.
            strCommand.Append(table & " >= '" & HiTrack_4.BusinessLayer.Common.SQLDateString(tmpHTDate) & " 00:00:00' ")
        End If

        If HTDBEndDate.IsValidDate Then

            tmpHTDateEnd = HTDBEndDate.CalendarDate
            ' The separator is added only when something is already in the builder, so the first
            ' condition never starts with AND; every later block repeats this check.
            If strCommand.ToString() <> "" Then strCommand.Append(" AND ")

            strCommand.Append(table & " <= '" & HiTrack_4.BusinessLayer.Common.SQLDateString(tmpHTDateEnd) & " 23:59:59'")
        End If

        If Me.FilterItemSelected(Me.ddlBirthFacility) Then
            If strCommand.ToString() <> "" Then strCommand.Append(" AND ")
            strCommand.Append("dbo.vwBabyBornAtFacilityOrGroup.facility_id='" & Me.ddlBirthFacility.SelectedItem.Value.Replace("'", "''") & "'")
        End If

        If Me.FilterItemSelected(Me.ddlInpSite) Then
            If strCommand.ToString() <> "" Then strCommand.Append(" AND ")
            strCommand.Append("dbo.vwBabyScreenedAtFacilityOrGroup.facility_id='" & Me.ddlInpSite.SelectedItem.Value.Replace("'", "''") & "'")
        End If

        If Me.FilterItemSelected(Me.ddlNursery) Then
            Dim blNursery As HiTrack_4.BusinessLayer.NurseryGroup

            ' Do we select a nursery group item from the drop-down?  The nursery group items are denoted with a 
            ' leadeing * on the description.  The nursery group is only used when selected in associateion with the
            ' completeness report.  We still apply the query condition to report on babies transfered from the 
            ' deselected nurseries to allow for data entry / cleanup.
            nurseryList = String.Empty

            ' Group entries are recognised by a leading * in the displayed text, and their value
            ' is the group's Guid, which is expanded into the member nursery ids; a plain nursery
            ' becomes a single quoted id.
            If Me.ddlNursery.SelectedItem.Text.Trim().StartsWith("*") Then
                blNursery = CType(Common.GetBLObject("NurseryGroup", Session), HiTrack_4.BusinessLayer.NurseryGroup)
                Dim dsNurs As DataSet = blNursery.RetrieveNurseryInGroupList(New Guid(Me.ddlNursery.SelectedValue.ToString()))
                ' If the group lookup returns no dataset or no table, the user is warned and the
                ' clause built so far is returned at once, so the test type condition and the
                ' QUERY_LIMIT check are skipped.
                If dsNurs Is Nothing OrElse dsNurs.Tables.Count = 0 Then
                    Common.PopupMessage(Me.Response, "An error occurred when reading Nursery Group information from the database." & ControlChars.Lf & ControlChars.Lf & _
                        "The generated report will be inaccurate!" & ControlChars.Lf & ControlChars.Lf & _
                        "Error Details: " & blNursery.ErrorMessage)
                    Return strCommand.ToString()
                Else
                    ' Build a concatenated list of nursery id's for the nursery in the group.
                    For Each drTemp In dsNurs.Tables(0).Rows
                        ' Each id is appended as 'id', and the final comma is cut off below; for
                        ' ids a and b the list becomes 'a','b'.
                        nurseryList = nurseryList & "'" & drTemp("id").ToString().Replace("'", "''") & "',"
                    Next
                    ' A group with no rows leaves the list empty, and the check further down then
                    ' adds no nursery condition at all.
                    If dsNurs.Tables(0).Rows.Count > 0 Then
                        nurseryList = nurseryList.Substring(0, nurseryList.Length - 1)
                    End If
                End If
            Else
                nurseryList = "'" & Me.ddlNursery.SelectedValue.ToString().Replace("'", "''") & "'"
            End If
            If nurseryList.Trim() <> String.Empty Then
                If strCommand.ToString() <> "" Then strCommand.Append(" AND ")

                strCommand.Append("dbo.vwBabyFullForFacility.nursery_level_code in (" & nurseryList & ")")
            End If

        End If

        ' Index 0 is the "All" technology option, so any other choice adds a condition comparing
        ' funcIsBabyTestOAEABR for the selected stage with the selected option's value.
        If RadiolistTestType.SelectedIndex <> 0 Then
            Dim strTestFunc As String = String.Empty

            strTestFunc = "dbo.funcIsBabyTestOAEABR(dbo.vwBabyFullForFacility.id, '" & Me.ddlTestTypeStage.SelectedValue.Replace("'", "''") & "')"

            If strCommand.ToString() <> "" Then strCommand.Append(" AND ")
            strCommand.Append(strTestFunc & "='" & RadiolistTestType.SelectedItem.Value.Replace("'", "''") & "'")

        End If

        If strCommand.Length > QUERY_LIMIT Then
            Throw New QueryTooComplex
        End If

        Return strCommand.ToString()
    End Function

    ''' <summary>
    ''' Adds one two-column row (label, value) per active condition to the caller's "criteria"
    ''' table, under the same tests as GeneralConditionWhereClause, plus a Group By row. The table
    ''' must already exist with two columns; reusing one array is fine because each Rows.Add builds
    ''' a new row from the array's current values.
    ''' </summary>
    Public Sub GeneralConditionCriteria(ByVal ds As DataSet)
        Dim dbTempStartDate As Date
        Dim dbTempEndDate As Date
        Dim str((2 - 1)) As String
        Dim strResult As String = ""
        Dim dateFieldPrompt As String
        Dim strGroupBy As String
        Dim strGroupByValue As String

        dateFieldPrompt = "criteria"

        ' Date results
        If Me.HTDBStartDate.IsValidDate Then
            dbTempStartDate = HTDBStartDate.CalendarDate
            ' With only a start the text is "from X ", with only an end "to Y", with both "from X
            ' to Y"; it is labelled with the chosen date option's text.
            strResult = "from " & Common.formatDate(dbTempStartDate) & " "
        End If

        If Me.HTDBEndDate.IsValidDate Then
            dbTempEndDate = HTDBEndDate.CalendarDate
            strResult = strResult + "to " & Common.formatDate(dbTempEndDate)
        End If

        If strResult <> "" Then
            str(0) = Me.radioListDate.SelectedItem.Text
            str(1) = strResult
            ds.Tables(dateFieldPrompt).Rows.Add(CType(str, Object()))
        End If

        If Me.FilterItemSelected(Me.ddlBirthFacility) Then
            str(0) = "Birth Facility"
            str(1) = Me.ddlBirthFacility.SelectedItem.Text
            ds.Tables(dateFieldPrompt).Rows.Add(CType(str, Object()))
        End If

        If Me.FilterItemSelected(Me.ddlInpSite) Then
            str(0) = "Inpatient Screening Site"
            str(1) = Me.ddlInpSite.SelectedItem.Text
            ds.Tables(dateFieldPrompt).Rows.Add(CType(str, Object()))
        End If

        If Me.FilterItemSelected(Me.ddlNursery) Then
            str(0) = "Nursery"
            str(1) = Me.ddlNursery.SelectedItem.Text
            ds.Tables(dateFieldPrompt).Rows.Add(CType(str, Object()))
        End If

        If RadiolistTestType.SelectedIndex <> 0 Then
            str(0) = "Technology"
            str(1) = RadiolistTestType.SelectedItem.Text
            ds.Tables(dateFieldPrompt).Rows.Add(CType(str, Object()))
        End If

        'grouping result
        strGroupBy = "Group By"
        strGroupByValue = ""
        ' Index 1 of RadioButtonList1 turns grouping on; option indexes 0 and 1 match
        ' SelectedGroupByOption, and any other index adds no row.
        If Me.RadioButtonList1.SelectedIndex = 1 Then
            Dim index As Integer = Me.ddlGroupByOptions.SelectedIndex

            If index = 0 Then
                strGroupByValue = "Birth Facility"
            ElseIf index = 1 Then
                strGroupByValue = "Inpatient Screening Site"
            End If
        End If

        If strGroupByValue <> String.Empty Then
            str(0) = strGroupBy
            str(1) = strGroupByValue

            ds.Tables(dateFieldPrompt).Rows.Add(CType(str, Object()))
        End If

    End Sub

    Public Function getContactInfo() As String
        Return RadiolistContact.SelectedItem.Value
    End Function

    ''' <summary>
    ''' True only when the selected method description value is "Y".
    ''' </summary>
    Public Function getMethodDesc() As Boolean
        Dim blnReturnValue As Boolean
        blnReturnValue = CType(IIf(RadiolistMethodDesc.SelectedItem.Value = "Y", True, False), Boolean)
        Return blnReturnValue
    End Function

    ''' <summary>
    ''' By the positions DateFilterOption uses, index 2 is the outpatient (O) option, which is why
    ''' listBoxRpt_SelectedIndexChanged checks for O before using it.
    ''' </summary>
    Public Sub setRadioListDateForInp()
        Me.radioListDate.Items.RemoveAt(2)
    End Sub

    Public Sub setTestTypeDisabled()
        Me.RadiolistTestType.Enabled = False
        Me.ddlTestTypeStage.Enabled = False
    End Sub

    Public Sub setContactDisabled()
        Me.RadiolistContact.Enabled = False
    End Sub

    Public Sub setCalculationExpDisabled()
        Me.RadiolistMethodDesc.Enabled = False
    End Sub

    ''' <summary>
    ''' Reads the advanced FilterCondition from session under "AdvRptCondition" and walks its
    ''' elements: a date element clears both date boxes only when its date type is the one chosen
    ''' here, and a facility, site or nursery element resets that drop-down to its last item,
    ''' "[All]".
    ''' </summary>
    Public Sub HandleConditionChanged()
        Dim filter As HiTrack_4_Reports.Reports.FilterCondition
        Dim i As Int32

        filter = CType(Session.Item("AdvRptCondition"), HiTrack_4_Reports.Reports.FilterCondition)

        For i = 0 To filter.arrFilterElements.Count - 1
            If filter.arrFilterElements(i) IsNot Nothing Then
                If filter.arrFilterElements(i).Name = "Baby Birthdate" And radioListDate.SelectedItem.Value = "B" Then
                    Call MakeDateEmty()
                ElseIf filter.arrFilterElements(i).Name = INP_SCREENING_DATE And radioListDate.SelectedItem.Value = "I" Then
                    Call MakeDateEmty()
                ElseIf filter.arrFilterElements(i).Name = OUT_SCREENING_DATE And radioListDate.SelectedItem.Value = "O" Then
                    Call MakeDateEmty()
                ElseIf filter.arrFilterElements(i).Name = "Enter Date" And radioListDate.SelectedItem.Value = "E" Then
                    Call MakeDateEmty()
                ElseIf filter.arrFilterElements(i).Name() = "Birth Facility" Then
                    Me.ddlBirthFacility.SelectedIndex = Me.ddlBirthFacility.Items.Count - 1
                ElseIf filter.arrFilterElements(i).Name() = "Inpatient Screening Site" Then
                    Me.ddlInpSite.SelectedIndex = Me.ddlInpSite.Items.Count - 1
                ElseIf filter.arrFilterElements(i).Name() = "Nursery" Then
                    Me.ddlNursery.SelectedIndex = Me.ddlNursery.Items.Count - 1
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reinitializes both date boxes, leaving no date range for the WHERE clause or the criteria
    ''' rows.
    ''' </summary>
    Private Sub MakeDateEmty()
        HTDBStartDate.Reinitialize()
        HTDBEndDate.Reinitialize()
    End Sub

    ''' <summary>
    ''' The group-by options list is usable only while grouping (index 1) is chosen.
    ''' </summary>
    Private Sub RadioButtonList1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonList1.SelectedIndexChanged
        Me.ddlGroupByOptions.Enabled = (Me.RadioButtonList1.SelectedIndex = 1)
    End Sub

    Public Property ShowGroupBy() As Boolean
        Get
            Return blnGroupBy
        End Get
        Set(ByVal Value As Boolean)
            blnGroupBy = Value
        End Set
    End Property


    ''' <summary>
    ''' Selects the report by position, so SUMMARY_TYPE member order must match the list items; the
    ''' read-only properties below cast the index back the same way.
    ''' </summary>
    Public WriteOnly Property SelectSummaryReport() As SUMMARY_TYPE
        Set(ByVal Value As SUMMARY_TYPE)
            Me.listBoxRpt.SelectedIndex = Value
        End Set
    End Property

    Public WriteOnly Property SelectDataCleaningReport() As DATACLEANING_TYPE
        Set(ByVal Value As DATACLEANING_TYPE)
            Me.listBoxDataCleaningRpt.SelectedIndex = Value
        End Set
    End Property

    Public ReadOnly Property SelectedSummaryReportType() As SUMMARY_TYPE
        Get
            Return Me.listBoxRpt.SelectedIndex

        End Get

    End Property

    Public ReadOnly Property SelectedDataCleaningReportType() As DATACLEANING_TYPE
        Get
            Return Me.listBoxDataCleaningRpt.SelectedIndex
        End Get
    End Property

    Public ReadOnly Property SelectedGroupByOption() As GROUP_BY_OPTION

        Get

            If Me.RadioButtonList1.SelectedIndex = 1 Then
                Select Case Me.ddlGroupByOptions.SelectedIndex
                    Case 0
                        Return GROUP_BY_OPTION.BIRTH_GROUP
                    Case 1
                        Return GROUP_BY_OPTION.SCREENING_GROUP
                End Select
            End If

            Return GROUP_BY_OPTION.NO_GROUP

        End Get

    End Property

    ''' <summary>
    ''' For items 2 and 4, QUARTERLY_REPORT and MILESTONES_REPORT by SUMMARY_TYPE position, every
    ''' date option after the first has its text blanked; any other report restores the labels. O
    ''' may be gone after setRadioListDateForInp, hence its Nothing check.
    ''' </summary>
    Private Sub listBoxRpt_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles listBoxRpt.SelectedIndexChanged
        If listBoxRpt.SelectedIndex = 2 Or listBoxRpt.SelectedIndex = 4 Then
            For i As Integer = 1 To radioListDate.Items.Count - 1
                radioListDate.Items(i).Text = ""
            Next
        Else
            radioListDate.Items.FindByValue("I").Text = INP_SCREENING_DATE
            If radioListDate.Items.FindByValue("O") IsNot Nothing Then radioListDate.Items.FindByValue("O").Text = OUT_SCREENING_DATE
            radioListDate.Items.FindByValue("E").Text = ENTERED_DATE
        End If
    End Sub

    ''' <summary>
    ''' #1/1/1900# means no date in both directions: the getter returns it for an empty box and the
    ''' setter clears the box when given it.
    ''' </summary>
    Public Property StartDate() As Date
        Get
            If Not Me.HTDBStartDate.IsEmpty Then
                Return Me.HTDBStartDate.CalendarDate
            Else
                Return #1/1/1900#
            End If
        End Get
        Set(ByVal Value As Date)
            'this help initialize date to empty will get non-
            'terminated trnasaction error
            If (Value = #1/1/1900#) Then
                Me.HTDBStartDate.Clear()
            Else
                Me.HTDBStartDate.CalendarDate = Value
            End If

        End Set
    End Property

    ''' <summary>
    ''' Same #1/1/1900# convention as StartDate, applied to the end date box.
    ''' </summary>
    Public Property EndDate() As Date
        Get
            If Not Me.HTDBEndDate.IsEmpty Then
                Return Me.HTDBEndDate.CalendarDate
            Else
                Return #1/1/1900#
            End If
        End Get

        Set(ByVal Value As Date)
            'this help initialize date to empty will get non-
            'terminated trnasaction error
            If (Value = #1/1/1900#) Then
                Me.HTDBEndDate.Clear()

            Else
                Me.HTDBEndDate.CalendarDate = Value
            End If
        End Set

    End Property


    ''' <summary>
    ''' Maps the selected technology value to a lowercase token, with "none" for anything unknown;
    ''' the setter picks items by position 0 to 3 in the order all, abr, oae, both, and any other
    ''' token leaves the selection unchanged.
    ''' </summary>
    Friend Property TestTypeFilterOption() As String
        Get
            Select Case Me.RadiolistTestType.SelectedItem.Value
                Case "All"
                    Return "all"
                Case "ABR"
                    Return "abr"
                Case "OAE"
                    Return "oae"
                Case "OAEABR"
                    Return "both"
                Case Else
                    Return "none"
            End Select
        End Get
        Set(ByVal Value As String)
            Select Case Value
                Case "all"
                    Me.RadiolistTestType.Items(0).Selected = True
                Case "abr"
                    Me.RadiolistTestType.Items(1).Selected = True
                Case "oae"
                    Me.RadiolistTestType.Items(2).Selected = True
                Case "both"
                    Me.RadiolistTestType.Items(3).Selected = True
            End Select

        End Set
    End Property


    ''' <summary>
    ''' Same round trip for the date option: birth_datetime, stage_1_test_datetime,
    ''' stage_2_test_datetime and entered_on map to items 0 to 3, and an unknown token leaves the
    ''' selection as it is.
    ''' </summary>
    Friend Property DateFilterOption() As String
        Get
            Select Case Me.radioListDate.SelectedItem.Value
                Case "B"
                    Return "birth_datetime"
                Case "I"
                    Return "stage_1_test_datetime"
                Case "O"
                    Return "stage_2_test_datetime"
                Case "E"
                    Return "entered_on"
                Case Else
                    Return "none"
            End Select
        End Get
        Set(ByVal Value As String)
            Select Case Value
                Case "birth_datetime"
                    Me.radioListDate.Items(0).Selected = True
                Case "stage_1_test_datetime"
                    Me.radioListDate.Items(1).Selected = True
                Case "stage_2_test_datetime"
                    Me.radioListDate.Items(2).Selected = True
                Case "entered_on"
                    Me.radioListDate.Items(3).Selected = True
            End Select

        End Set
    End Property

    ''' <summary>
    ''' These Guid properties return Guid.Empty while "[All]" is selected and, when set, select the
    ''' item whose value is the Guid's string form.
    ''' </summary>
    Friend Property Nursery() As Guid
        Get
            Return SelectedDDLValue(Me.ddlNursery)
        End Get
        Set(ByVal Value As Guid)
            Me.ddlNursery.SelectedValue = Value.ToString()
        End Set
    End Property

    Friend Property BirthFacility() As Guid
        Get
            Return SelectedDDLValue(Me.ddlBirthFacility)
        End Get
        Set(ByVal Value As Guid)
            Me.ddlBirthFacility.SelectedValue = Value.ToString()
        End Set
    End Property

    Friend Property IPScreeningSite() As Guid
        Get
            Return SelectedDDLValue(Me.ddlInpSite)
        End Get
        Set(ByVal Value As Guid)
            Me.ddlInpSite.SelectedValue = Value.ToString()
        End Set
    End Property

    ''' <summary>
    ''' Returns the selected value as a Guid, or Guid.Empty when "[All]", no item or a null value is
    ''' selected; the Guid constructor throws if the value is not in Guid format.
    ''' </summary>
    Private Function SelectedDDLValue(ByRef ddl As DropDownList) As Guid
        If Me.FilterItemSelected(ddl) AndAlso ddl.SelectedIndex <> -1 AndAlso ddl.SelectedValue IsNot Nothing Then
            Return New Guid(ddl.SelectedValue)
        Else
            Return Guid.Empty
        End If
    End Function

    ''' <summary>
    ''' Member order must follow listBoxDataCleaningRpt's items, since values are used directly as
    ''' list indexes.
    ''' </summary>
    Public Enum DATACLEANING_TYPE
        DUP_MEDID
        PROBABLE_DUP
    End Enum

    Public Enum SUMMARY_TYPE
        FLOWCHART
        HOSPITAL_SUMMARY
        QUARTERLY_REPORT
        TECHNOLOGY_REPORT
        MILESTONES_REPORT
    End Enum

    ''' <summary>
    ''' NO_GROUP is what SelectedGroupByOption returns whenever grouping is off or the option index
    ''' is neither 0 nor 1.
    ''' </summary>
    Public Enum GROUP_BY_OPTION
        NO_GROUP
        BIRTH_GROUP
        SCREENING_GROUP
    End Enum

End Class
