Imports System.Data.SqlClient
Imports System.Linq
Imports HiTrack_4.BusinessLayer

' What the web pages read from the business layer: the file cabinet's folders, the medical
' people list, a person saved without a birth date, a screening merged without its stage.
Public Class DbWebPageTests
    Private Shared ReadOnly MainFacility As New Guid("115A570F-AA48-547A-B5AE-B920032BB189")
    Private Const Audiologist As String = "CCCCCCCC-FA1C-4398-9230-045D3CE59642"
    Private Const NoActionMarker As String = "AD105D1A-B10F-ACE0-0000-000000000006"

    <Fact>
    Public Sub StateTreeSplitsTheDrawersAtTheMarkerAfterNoActionNeeded()
        ' Text columns are upper-cased so IndexOf can match the upper-case constants whatever case
        ' the database returns.
        Dim tree As DataTable = New StateTreeView(ConnectionString).getTreeViewDataSet(MainFacility, New DateTime(1900, 1, 1), DateTime.Today, True).Tables("procStateSelect")
        Dim codes As New List(Of String)
        For Each r As DataRow In tree.Rows
            codes.Add(r("str_code").ToString().ToUpper())
        Next
        ' IndexOf gives -1 when a code is absent. If the code before it sits at row 4, the marker
        ' must be at row 5. If both are missing, -1 + 1 = 0 differs from -1, so the assertion
        ' still fails.
        Dim marker As Integer = codes.IndexOf(NoActionMarker)
        Assert.Equal(codes.IndexOf("BBBBBBBB-FA1C-4398-9230-045D3CE59657") + 1, marker)
        ' The action drawer ends two rows above the marker, with Risk Monitoring.
        Assert.Equal("BBBBBBBB-FA1C-4398-9230-045D3CE59656", codes(marker - 2))
    End Sub

    <Fact>
    Public Sub PersonWithoutBirthDateIsSavedAndListedShown()
        ' A new facility id holds no other people, so the single row the list returns can only be
        ' the person added here.
        Dim facility As Guid = Guid.NewGuid()
        Dim pi As New PersonInfo(ConnectionString, "admin", 60)
        ' Null year, month and day fields are what make this a person saved without a birth date.
        Dim id As Guid = pi.AddPerson(Common.Hash("last_name", "Nodob", "first_name", "Ann", "is_person", "Y", "gender", "F", "deleted", "N",
            "system_use_type", New Guid(Audiologist), "birthdate_yr", DBNull.Value, "birthdate_mo", DBNull.Value, "birthdate_dy", DBNull.Value,
            "change_user_id", "admin"), facility)
        Try
            Dim rows As DataTable = New MedicalPersons(ConnectionString, 60).getMedicalPersons(New Guid(Audiologist), facility).Tables("MedicalPersons")
            Assert.Equal(1, rows.Rows.Count)
            Assert.Equal(1, CInt(rows.Rows(0)("visibility")))
            Assert.Equal("Person", rows.Rows(0)("database_table").ToString())
        Finally
            ' The tests share one database, so the person is deleted in Finally even when an
            ' assertion fails.
            pi.DeletePerson(id)
        End Try
    End Sub

    <Fact>
    Public Sub ScreeningEventWithoutStageIsListedAsInpatient()
        Dim baby As Guid = Guid.NewGuid(), ev As Guid = Guid.NewGuid()
        ' The row is inserted directly with no stage column, so any stage_code the list shows must
        ' come from the business layer.
        Exec("INSERT INTO Event (id, baby_id, facility_id, event_date, event_type) VALUES (@p0, @p1, @p2, @p3, 'S')", ev, baby, MainFacility, New DateTime(2026, 10, 2))
        Try
            Dim ds As DataSet = New EventTestFreq(ConnectionString, "admin", 60).getFreshEventTestFreqDataSet(baby, "S")
            ' For a brand-new baby id, the single inserted event is the only row expected, so
            ' Rows(0) is it.
            Assert.Equal(New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643"), CType(ds.Tables("procEventListForBabyTest").Rows(0)("stage_code"), Guid))
        Finally
            Exec("DELETE FROM Event WHERE id = @p0", ev)
        End Try
    End Sub

    ' The nursery group control lists the nurseries by NurseryDescription.
    <Fact>
    Public Sub NurseryGroupListsNameTheNurseries()
        ' A freshly generated group id has no nurseries in it, so the list should hold every
        ' nursery.
        Dim nurseries As DataTable = New NurseryGroup(ConnectionString).RetrieveNurseryNotInGroupList(Guid.NewGuid()).Tables(0)
        Assert.Contains(nurseries.Rows.Cast(Of DataRow), Function(r) r("NurseryDescription").ToString() = "NICU")
    End Sub

    Private Shared Sub Exec(ByVal sql As String, ByVal ParamArray values() As Object)
        Using cnn As New SqlConnection(ConnectionString), cmd As New SqlCommand(sql, cnn)
            For i As Integer = 0 To values.Length - 1
                ' Parameters are named @p0, @p1 and so on, following the order of values.
                ' AddWithValue takes each parameter's type from its value.
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            cnn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub
End Class
