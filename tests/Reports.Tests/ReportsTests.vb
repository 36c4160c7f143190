Imports HiTrack_4_Reports
Imports HiTrack_4_Reports.Reports

' The where-clause builders and CDC section arithmetic the reports rest on; none opens the database.
Public Class ReportsTests

    ' A CDC report cell drills down by section: TNP has its own test, total and sub-category
    ' sections become a range on their column, any other section one value.
    <Theory>
    <InlineData(4, "eipass_report_section is null and hlpass_report_section is null ")>
    <InlineData(50, "dx_report_section >= 50 and dx_report_section <= 98")>
    <InlineData(212, "eirec_report_section >= 212 and eirec_report_section <= 213")>
    <InlineData(101, "eiref_report_section=101")>
    <InlineData(35, "dx_report_section=35")>
    Public Sub CdcSectionFilter_PicksColumnAndRange(ByVal section As Integer, ByVal expected As String)
        Assert.Equal(expected, ReportCommon.CDCSectionFilterCriteria(section))
    End Sub

    ' An advanced condition joins its complete elements with AND inside parentheses: a choice
    ' compares the chosen value (not its display text), a string its typed text with quotes
    ' doubled; empty slots and incomplete elements add nothing.
    <Fact>
    Public Sub FilterCondition_JoinsCompleteElements()
        Dim gender As FilterElement = ReportFilterElement.Gender_element()
        gender.OperatorValue = "=" : gender.Value1 = "Female" : gender.Value2 = "F"
        Dim altId As FilterElement = ReportFilterElement.brn_element()
        altId.OperatorValue = "=" : altId.Value1 = "O'Neil"
        Dim noDates As FilterElement = ReportFilterElement.baby_birthdate_element()
        noDates.OperatorValue = "Between"

        Dim condition As New FilterCondition
        condition.arrFilterElements.Add(gender)
        condition.arrFilterElements.Add(Nothing)
        condition.arrFilterElements.Add(noDates)
        condition.arrFilterElements.Add(altId)

        Assert.Equal("(dbo.vwBabyFullForFacility.gender = 'F' AND dbo.vwBabyFullForFacility.brn = 'O''Neil')", condition.SQL(Nothing))
    End Sub

    ' A physician, like a facility, nursery or result, is chosen by its Guid.
    <Fact>
    Public Sub ChoiceFilter_ComparesAChosenGuid()
        Dim doctor As FilterElement = ReportFilterElement.physician_element("", Guid.Empty, Nothing)
        doctor.OperatorValue = "=" : doctor.Value1 = "Doc Abel" : doctor.Value2 = New Guid("DC73C745-1C04-4D0B-86FD-7BC7E8407C2B")
        Assert.Equal("dbo.funcGetPhysicianID(vwBabyFullForFacility.id) = 'dc73c745-1c04-4d0b-86fd-7bc7e8407c2b'", doctor.SQL(Nothing))
    End Sub

    ' A date range covers whole days: from the start of the first to the end of the last.
    <Fact>
    Public Sub DateBetween_CoversWholeDays()
        Dim birth As FilterElement = ReportFilterElement.baby_birthdate_element()
        birth.OperatorValue = "Between" : birth.Value1 = New Date(2024, 3, 5, 14, 0, 0) : birth.Value2 = New Date(2024, 3, 7)
        Assert.Equal("vwBabyFullForFacility.birth_datetime >= '2024-3-5 00:00:00' AND vwBabyFullForFacility.birth_datetime <= '2024-3-7 23:59:59'", birth.SQL(Nothing))
    End Sub

    ' The baby basket filter is the signed-in user's basket: Yes keeps the babies in it, No the others.
    <Fact>
    Public Sub BabyBasket_UsesTheSignedInUser()
        Dim session As New Hashtable
        session("userid") = "7"
        Dim basket As FilterElement = ReportFilterElement.baby_basket_element()
        Assert.Equal(FilterType.Boolean, basket.Type)
        basket.OperatorValue = "Is Not Null"
        Assert.Equal("vwBabyFullForFacility.id in (select baby_id from baby_basket where baby_basket.ht_user_id = '7')", basket.SQL(session))
        basket.OperatorValue = "Is Null"
        Assert.Equal("vwBabyFullForFacility.id not in (select baby_id from baby_basket where baby_basket.ht_user_id = '7')", basket.SQL(session))
    End Sub

    ' Saved report settings keep their conditions as text; loading one gives the same clause back.
    <Fact>
    Public Sub FilterCondition_SurvivesSaveAndLoad()
        Dim weight As FilterElement = ReportFilterElement.birth_weight_element()
        weight.OperatorValue = "Between" : weight.Value1 = 1500 : weight.Value2 = 2500
        Dim condition As New FilterCondition
        condition.Name = "Low weight"
        condition.arrFilterElements.Add(weight)

        Dim loaded As FilterCondition = FilterCondition.Deserialize(condition.Serialize())
        Assert.Equal("Low weight", loaded.Name)
        Assert.Equal("(dbo.vwBabyFullForFacility.weight >= 1500 AND dbo.vwBabyFullForFacility.weight <= 2500)", loaded.SQL(Nothing))
    End Sub

    ' A date condition (as a report launcher keeps it in its grid) comes back with its dates.
    <Fact>
    Public Sub DateCondition_SurvivesSaveAndLoad()
        Dim birth As FilterElement = ReportFilterElement.baby_birthdate_element()
        birth.OperatorValue = "Between" : birth.Value1 = New Date(2026, 12, 7) : birth.Value2 = New Date(2026, 12, 15)
        Dim condition As New FilterCondition
        condition.arrFilterElements.Add(birth)

        Dim loaded As FilterCondition = FilterCondition.Deserialize(condition.Serialize())
        Assert.Equal(condition.SQL(Nothing), loaded.SQL(Nothing))
    End Sub

    ' The lab testing report lists the tests of the chosen types with the chosen results; a list
    ' that starts with Guid.Empty means any.
    <Fact>
    Public Sub LabTestWhereClause_JoinsTypesAndResults()
        Dim report As New LabTestingReport("Data Source=127.0.0.1,1433")
        Dim abr As New Guid("DAF0BBBB-FA1C-4398-9230-045D3CE596C0")
        Dim refer As New Guid("FAD0BBBB-FA1C-4398-9230-045D3CE59616")
        Assert.Equal("where vwTestListForBaby.test_type in ('" & abr.ToString & "') and vwTestListForBaby.result in ('" & refer.ToString & "')", _
                     report.TestWhereClause(New Guid() {abr}, New Guid() {refer}))
        Assert.Equal("where vwTestListForBaby.result in ('" & refer.ToString & "')", report.TestWhereClause(New Guid() {Guid.Empty}, New Guid() {refer}))
    End Sub

End Class
