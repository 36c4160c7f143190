Imports HiTrack_4_Reports

Namespace Controls
''' <summary>
''' Criteria and generation of the data cleaning reports: duplicate medical ids or probable
''' duplicate babies, as chosen in the general conditions.
''' </summary>
Public Class ReportLauncherDataCleaning
    Inherits ReportLauncherBase

    ''' <summary>
    ''' Only the duplicate medical id report is created here and kept in the session. The probable
    ''' duplicates report is built again on each run.
    ''' </summary>
    Protected Overrides Function CreateReport() As IReport
        Return New DuplicateMedicalIdReport(Common.ConnectionString)
    End Function

    ''' <summary>Preselects the data cleaning report chosen in the report list.</summary>
    Protected Overrides Sub SetupSpecific(ByVal ddl As DataSet)
        ' The report list leaves its choice in Session("SelectedReportType"). It goes through CInt
        ' to become a DATACLEANING_TYPE, and a missing session value gives 0.
        ReportGeneralCondition1.SelectDataCleaningReport = CType(CInt(Session("SelectedReportType")), ReportGeneralCondition.DATACLEANING_TYPE)
    End Sub

    Protected Overrides Sub RunReport(ByVal sortBy As String, ByVal sortByName As String)
        Dim ds As DataSet
        If ReportGeneralCondition1.SelectedDataCleaningReportType = ReportGeneralCondition.DATACLEANING_TYPE.PROBABLE_DUP Then
            ' This object is not held in the session, so it needs its own SetUpCriteria call. The
            ' base makes that call only for the object from CreateReport.
            Dim rpt As New ProbableDuplicatesReport(Common.ConnectionString)
            rpt.SetUpCriteria(sc.Facility.Id, sc.User.Id, sc.Facility.FacilityDoctors)
            ds = rpt.GenerateDataCleaningReport(whereClause(), sc.Facility.Name, "Last Name", criteria())
            If Not rpt.ResultsPresentInReportData Then
                Common.PopupMessage(Response, "No Data Retrieved. Search criteria is too narrow. Please widen your criteria")
                Exit Sub
            End If
            ' made:=rpt makes ShowCrystal take the explanation text from this report rather than
            ' from Session("Report"). Nothing means no contact section is toggled.
            ShowCrystal(New ProbableDuplicates, ds, Nothing, made:=rpt)
        Else
            Dim rpt As DuplicateMedicalIdReport = CType(Report, DuplicateMedicalIdReport)
            ds = rpt.GenerateDataCleaningReport(whereClause(), sc.Facility.Name, "Medical Id", criteria())
            ' This path finds its rows itself through MainTable: the first table not named
            ' criteria, advcriteria, header or g_or_f. A missing or empty table stops the run with
            ' the message.
            Dim main As DataTable = MainTable(ds)
            If main Is Nothing OrElse main.Rows.Count = 0 Then
                Common.PopupMessage(Response, "No Data Retrieved. Search criteria is too narrow. Please widen your criteria")
                Exit Sub
            End If
            ShowCrystal(New DuplicateMedicalId, ds, Nothing)
        End If
    End Sub
End Class
End Namespace
