Imports System.Linq
Imports System.Xml
Imports HiTrack_4.BusinessLayer

' What a baby's pages in the web application (007) save and read through the business layer: the
' most conclusive results of the screening page, the behavioural test types and the edit of the
' diagnostics pop-ups, and the audiograms.
Public Class DbBabyPagesTests
    Private Shared ReadOnly MainFacility As New Guid("115A570F-AA48-547A-B5AE-B920032BB189")
    Private Shared ReadOnly Default2Stage As New Guid("ABABABAB-FA1C-4398-9230-045D31321600")
    Private Shared ReadOnly PreDiagnosisStage As New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59655")
    Private Shared ReadOnly StaffAudiologist As New Guid("F066E1A3-4091-4F04-A595-E4346D0BCF17")
    Private Shared ReadOnly BehavioralVRA As New Guid("DAF0BBBB-FA1C-4398-9230-045D3CE5960C")

    ' 007's own connection string, pointed at the test server.
    Private Shared Function WebConnectionString() As String
        Dim config As New XmlDocument
        config.Load(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../007_HiTrack4/src/Web.config"))
        Return config.SelectSingleNode("//appSettings/add[@key='ConnectionString']/@value").Value.Replace("127.0.0.1,1433", Server)
    End Function

    ' The MCR list opens a connection of its own from an open one's connection string, which
    ' keeps its password only when the configured string says so.
    <Fact>
    Public Sub MCRListIsMadeWithTheWebConnectionString()
        Dim cs As String = WebConnectionString()
        Dim settings As New Settings(cs, "admin", 60)
        settings.LoadData()
        Dim mcrs As New MostConclusiveResults(cs, MainFacility, settings, "admin", 60)
        mcrs.SetCurrentBaby(Guid.NewGuid())
        mcrs.GenerateNiceMCRsForCurrentBaby()
        Assert.NotNull(mcrs.MyDataSet().Tables("NiceMCRs"))
    End Sub

    ' The pop-up lists the behavioural test types by the part of their name after "Behavioral - ".
    <Fact>
    Public Sub BehavioralTestTypesAreListedByKind()
        Dim ddl As DataSet = New EventTestFreq(ConnectionString, "admin", 60).getDxTestDDL(MainFacility, PreDiagnosisStage, Default2Stage)
        Dim kinds As String() = ddl.Tables("BehavTestType").Rows.Cast(Of DataRow).Select(Function(r) r("description").ToString()).OrderBy(Function(s) s).ToArray()
        Assert.Equal(New String() {"BOA", "Conventional", "Play", "VRA"}, kinds)
    End Sub

    ' The diagnostic pop-ups update a test through a late-bound call that passes no scale.
    <Fact>
    Public Sub DiagnosticTestIsUpdatedAsThePopUpsCallIt()
        Dim baby As Guid = Guid.NewGuid()
        Dim etf As New EventTestFreq(ConnectionString, "admin", 60)
        etf.getFreshEventTestFreqDataSet(baby, "D")
        Dim eventId As Guid = etf.GetNextGuid(), testId As Guid
        Assert.True(etf.insertEventTest(eventId, MainFacility, "Main Facility", PreDiagnosisStage, "Pre-Diagnosis", Guid.Empty, "D", "Behavioral", testId, BehavioralVRA, "",
                                        StaffAudiologist, "", "R", "Right", Guid.Empty, "", "", "", "", "", "A", "Air", -1, "", -1, "", DateTime.Today, "admin"), etf.GetErrorMessages())
        Assert.True(etf.SaveData(), etf.GetErrorMessages())

        Dim popup As Object = New EventTestFreq(ConnectionString, "admin", 60)
        popup.getFreshEventTestFreqDataSet(baby, "D")
        Assert.True(popup.updateEventTest(eventId, MainFacility, "Main Facility", PreDiagnosisStage, "Pre-Diagnosis", Guid.Empty, "D", "Behavioral", testId, BehavioralVRA, "",
                                          StaffAudiologist, "", "L", "Left", Guid.Empty, "", "", "", "", "", "A", "Air", -1, "", -1, "", DateTime.Today, "admin"))
        Assert.True(popup.SaveData(), popup.GetErrorMessages())
        Assert.Equal("L", New EventTestFreq(ConnectionString, "admin", 60).getFreshEventTestFreqDataSet(baby, "D").Tables("procTestListForBaby").Rows(0)("ear").ToString())
    End Sub

    ' A behavioural test with Soundfield conduction is listed with the conduction's name.
    <Fact>
    Public Sub SoundfieldConductionIsListedByName()
        Dim baby As Guid = Guid.NewGuid()
        Dim etf As New EventTestFreq(ConnectionString, "admin", 60)
        etf.getFreshEventTestFreqDataSet(baby, "D")
        Assert.True(etf.insertEventTest(etf.GetNextGuid(), MainFacility, "Main Facility", PreDiagnosisStage, "Pre-Diagnosis", Guid.Empty, "D", "Behavioral", Guid.Empty, BehavioralVRA, "",
                                        StaffAudiologist, "", "S", "Sound Field", Guid.Empty, "", "", "", "", "", "S", "Soundfield", -1, "", -1, "", DateTime.Today, "admin"), etf.GetErrorMessages())
        Assert.True(etf.SaveData(), etf.GetErrorMessages())
        Assert.Equal("Soundfield", New EventTestFreq(ConnectionString, "admin", 60).getFreshEventTestFreqDataSet(baby, "D").Tables("procTestListForBaby").Rows(0)("conduction_desc").ToString())
    End Sub

    ' An audiogram is saved as the audiogram page saves it (its event, then the audiogram under the
    ' event's id) and is then listed for its baby, with its audiologist's name.
    <Fact>
    Public Sub AudiogramIsListedForItsBabyWithItsAudiologist()
        Dim baby As Guid = Guid.NewGuid()
        Dim etf As New EventTestFreq(ConnectionString, "admin", 60)
        etf.getFreshEventTestFreqDataSet(baby, "A")
        Dim eventId As Guid
        Assert.True(etf.insertEvent(eventId, MainFacility, StaffAudiologist, Guid.Empty, PreDiagnosisStage, Guid.Empty, DateTime.Today, "A"), etf.GetErrorMessages())
        Assert.True(etf.insertAudiogram(eventId, DateTime.Today, "Both ears"), etf.GetErrorMessages())
        Assert.True(etf.SaveData(), etf.GetErrorMessages())

        Dim ds As DataSet = New EventTestFreq(ConnectionString, "admin", 60).getFreshEventTestFreqDataSet(baby, "A")
        Assert.Equal("Both ears", ds.Tables("procAudiogramSelect").Rows.Cast(Of DataRow).Single()("title").ToString())
        Assert.Equal("Staff Audiologist", ds.Tables("procEventListForBabyTest").Rows.Cast(Of DataRow).Single()("FullName").ToString())
    End Sub
End Class
