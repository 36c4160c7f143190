Imports HiTrack_4

' WSImporter, the import service of the site's merge pages, called as its proxy calls it.
Public Class WSImporterTests

    <Fact>
    Public Sub InitKeepsTheImporterInTheSessionForTheLaterCalls()
        ' The session items are kept so that the second request can resume this session with a new
        ' service instance.
        Dim session = NewRequest()
        Dim first As New WSImporter()
        Assert.False(first.Validate())
        Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Function() first.RowsTranslated())
        Assert.Contains("HT4Importer session variable is Nothing", ex.Message)
        first.Init(MainFacility, AdminId, "admin", 60)

        ' Passing the saved items back builds a new HttpContext over the same session, so a fresh
        ' WSImporter finds the importer that Init stored there.
        NewRequest(session)
        Dim later As New WSImporter()
        Assert.True(later.Validate())
        Assert.Equal(0L, later.RowsTranslated())
    End Sub

    <Fact>
    Public Sub ClearMergeLogDeletesTheFacilitysMergeLog()
        NewRequest()
        Dim service As New WSImporter()
        service.Init(MainFacility, AdminId, "admin", 60)
        ' The expected name takes the guid's last five characters and appends month then year with
        ' no padding, so March 2024 gives -32024.
        Dim log As String = Setting("MergeLogLocation") & "MLog" & MainFacility.ToString.Substring(31) & "-" & Now.Month & Now.Year & ".log"
        Directory.CreateDirectory(Setting("MergeLogLocation"))
        File.WriteAllText(log, "earlier merge")
        service.ClearMergeLog()
        Assert.False(File.Exists(log))
    End Sub

    <Fact>
    Public Sub LoadTranslationRulesReportsAnUndefinedDataModel()
        NewRequest()
        Dim service As New WSImporter()
        service.Init(MainFacility, AdminId, "admin", 60)
        Dim msg As String = ""
        ' The test expects data model 9999 to be undefined, so the call returns False and fills
        ' msg.
        Assert.False(service.LoadTranslationRules(9999, 1, msg))
        Assert.Contains("Undefined Import Data Model", msg)
    End Sub

    <Fact>
    Public Sub DumpHT4DataReadsTheFileFromTheMergingFacilitysFolderAndRefusesOneWithoutData()
        NewRequest()
        Dim service As New WSImporter()
        service.Init(MainFacility, AdminId, "admin", 60)
        ' The file goes in a folder named by the merging facility's guid under
        ' ImporterTempLocation.
        Dim folder As String = Setting("ImporterTempLocation") & MainFacility.ToString & "/"
        Directory.CreateDirectory(folder)
        ' An empty HT4MergeDataSet root in the dataset's namespace holds no rows, so the dump must
        ' throw.
        File.WriteAllText(folder & "empty.xml", "<HT4MergeDataSet xmlns=""http://tempuri.org/HT4MergeDataSet.xsd"" />")
        Dim facility As Guid = MainFacility
        Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Function() service.DumpHT4DataIntoHiTrackMergeDatabase("empty.xml", 1, 50, False, False, AdminId, facility, Default2Stage))
        Assert.Contains("No data detected", ex.Message)
    End Sub
End Class
