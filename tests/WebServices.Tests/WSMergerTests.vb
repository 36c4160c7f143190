Imports HiTrack_4

' WSMerger keeps the Merger that Setup makes in the Session; the site's later calls find it there.
Public Class WSMergerTests

    <Fact>
    Public Sub SetupKeepsTheMergerInTheSessionForTheLaterCalls()
        Dim session = NewRequest()
        Dim first As New WSMerger()
        Assert.False(first.Validate())
        first.Setup(True, MainFacility, MainFacility, Default2Stage, 20, AdminId, True, "admin", "")

        NewRequest(session)
        Assert.True(New WSMerger().Validate())
    End Sub
End Class
