Imports HiTrack_4
Imports HiTrack_4.BusinessLayer

' WSMergeCompanion, called as the Merge Companion calls it, for a merge source of the main facility
' that these tests add: an equipment type whose file is data.txt, one device of it used there.
Public Class WSMergeCompanionTests
    Implements IDisposable

    Private Const SourceId As Integer = 9101
    ''' <summary>
    ''' The upload lands here under the facility's folder, named by the source type's file_name, so
    ''' the tests can read or delete it directly.
    ''' </summary>
    Private ReadOnly WaitingFile As String = Setting("ImporterTempLocation") & MainFacility.ToString & "/data.txt"

    ''' <summary>
    ''' xUnit builds a new instance for each fact and disposes it afterwards, so every test starts
    ''' from a freshly seeded source. RemoveSource runs first so that rows left by an earlier
    ''' aborted run do not clash with the fixed ID.
    ''' </summary>
    Public Sub New()
        NewRequest()
        RemoveSource()
        ' Rows are inserted parent first: the type, then equipment that refers to it (ID and type
        ' both use SourceId), then its link to the main facility. RemoveSource deletes them in the
        ' reverse order.
        Execute("INSERT INTO Equipment_Type (ID, Data_Model_Used, Equip_Type_Name, file_name, uses_merge_level) VALUES (@p0, 2, 'Test source type', 'data.txt', 20)", SourceId)
        Execute("INSERT INTO Equipment (ID, Equipment_Type, EquipmentName, File_Location) VALUES (@p0, @p0, 'Test source', 'C:\Merge\')", SourceId)
        Execute("INSERT INTO Equipment_Used_At_Facility (equip_id, facility_id) VALUES (@p0, @p1)", SourceId, MainFacility)
        ' Clearing any waiting file matters because a file still waiting makes UploadFile refuse
        ' with 0, and ProcessFile would find something to merge.
        If File.Exists(WaitingFile) Then File.Delete(WaitingFile)
    End Sub

    Private Sub RemoveSource()
        Execute("DELETE FROM Equipment_Used_At_Facility WHERE equip_id = @p0", SourceId)
        Execute("DELETE FROM Equipment WHERE ID = @p0", SourceId)
        Execute("DELETE FROM Equipment_Type WHERE ID = @p0", SourceId)
    End Sub

    ''' <summary>
    ''' Only the database rows are removed here; a waiting file left by a test is cleared by the
    ''' next constructor.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        RemoveSource()
    End Sub

    <Fact>
    Public Sub ValidateSaysTheServiceIsConfigured()
        Assert.True(New WSMergeCompanion().Validate())
    End Sub

    <Fact>
    Public Sub MergeSourcesListGivesTheFacilitysSources()
        Dim ds As DataSet = New WSMergeCompanion().MergeSourcesList("admin", "Main Facility")
        ' Filtering on ID ignores any other sources the facility already has.
        Dim rows As DataRow() = ds.Tables("Equipment").Select("ID = " & SourceId)
        Assert.Single(rows)
        Assert.Equal("data.txt", rows(0)("file_name"))
        Assert.Equal("C:\Merge\", rows(0)("File_Location"))
    End Sub

    <Fact>
    Public Sub UploadFileStoresTheSourcesFileAndRefusesASecondOneWhileItWaits()
        Dim service As New WSMergeCompanion()
        Dim data As Byte() = System.Text.Encoding.ASCII.GetBytes("a,b,c" & vbCrLf)
        ' A return of 2 means the bytes were stored, which the next assertion confirms byte for
        ' byte.
        Assert.Equal(2, service.UploadFile(SourceId, "admin", "Main Facility", CompanionPassword("admin"), "data.txt", data))
        Assert.Equal(data, File.ReadAllBytes(WaitingFile))
        ' The first file has not been processed yet, so the same upload is refused with 0.
        Assert.Equal(0, service.UploadFile(SourceId, "admin", "Main Facility", CompanionPassword("admin"), "data.txt", data))
    End Sub

    <Fact>
    Public Sub UploadFileRefusesAWrongPassword()
        Dim data As Byte() = System.Text.Encoding.ASCII.GetBytes("a,b,c")
        ' A wrong password returns 1 and, as the next line checks, writes no file.
        Assert.Equal(1, New WSMergeCompanion().UploadFile(SourceId, "admin", "Main Facility", CompanionPassword("wrong"), "data.txt", data))
        Assert.False(File.Exists(WaitingFile))
    End Sub

    <Fact>
    Public Sub ProcessFileWithAWrongPasswordIsBadConnections()
        Dim m As String = Nothing
        ' m is filled in by ProcessFile and carries the reason for the status.
        Assert.Equal(CInt(Merger.BatchStatus.BadConnections), New WSMergeCompanion().ProcessFile(SourceId, "admin", CompanionPassword("wrong"), "Main Facility", "", m))
        Assert.Equal("Invalid user name, password or facility.", m)
    End Sub

    <Fact>
    Public Sub ProcessFileWithNoUploadedFileHasNothingToMerge()
        Dim m As String = Nothing
        ' The constructor deleted any waiting file, so the merge finds nothing and names the
        ' missing file in m.
        Assert.Equal(CInt(Merger.BatchStatus.NoRowsToMerge), New WSMergeCompanion().ProcessFile(SourceId, "admin", CompanionPassword("admin"), "Main Facility", "", m))
        Assert.Equal("File not found: data.txt", m)
    End Sub

    ' The seeded source 1 (screening equipment XML): its uploaded file is imported and merged.
    <Fact>
    Public Sub ProcessFileMergesTheUploadedFileIntoHiTrack4()
        ' The random suffix makes the last name unique, so a count of exactly 1 proves this run's
        ' merge created the Baby row.
        Dim last As String = "C" & Guid.NewGuid().ToString("N").Substring(0, 10)
        Dim xml As String = "<Screenings><Screening><MRN>" & last & "</MRN><LastName>" & last & "</LastName><FirstName>Ida</FirstName>" &
            "<Gender>F</Gender><BirthDate>2026-10-01T08:30:00</BirthDate><TestType>TEOAE</TestType><Ear>L</Ear><Result>Pass</Result>" &
            "<TestDate>2026-10-02T09:00:00</TestDate><TestID>L1</TestID></Screening></Screenings>"
        Dim service As New WSMergeCompanion()
        Dim m As String = Nothing
        Assert.Equal(2, service.UploadFile(1, "admin", "Main Facility", CompanionPassword("admin"), "screening.xml", System.Text.Encoding.ASCII.GetBytes(xml)))
        Assert.Equal(CInt(Merger.BatchStatus.MergeSuccessfulNoProblems), service.ProcessFile(1, "admin", CompanionPassword("admin"), "Main Facility", "", m))
        Using cnn As New SqlClient.SqlConnection(Setting("WSConnectionString")), cmd As New SqlClient.SqlCommand("SELECT COUNT(*) FROM Baby WHERE last_name = @p0", cnn)
            cmd.Parameters.AddWithValue("@p0", last)
            cnn.Open()
            Assert.Equal(1, CInt(cmd.ExecuteScalar()))
        End Using
    End Sub
End Class
