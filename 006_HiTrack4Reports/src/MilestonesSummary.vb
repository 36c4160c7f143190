' Produces the milestone summary by running procMilestoneSumReport once per milestone and
' collecting the rows in one typed DSMilestonesSummary. Run gathers the distinct facility ids from
' those rows, optionally passes them through the group-facility helper, then has
' GenerateFacilityTableForReport load their names into the g_or_f table. Progress is reported
' through ReportStageProcessing in five stages. Set GroupBy before calling Run, because its value
' is sent as @group_mode and decides whether group facilities are handled.
Option Strict On
Option Explicit On 

Imports System.Data.SqlClient
Imports HiTrack_4.BusinessLayer

Public Class MilestonesSummary
    Inherits IReport

    ''' <summary>
    ''' Raised with stages 1 to 3 inside the milestone loop, 4 after it, and 5 before criteria
    ''' processing, which is not reached when no facilities are found.
    ''' </summary>
    Public Event ReportStageProcessing(ByVal Stage As Short, ByVal NumStages As Short)
    ''' <summary>
    ''' Holds the zero value of GROUP_BY_OPTION until GroupBy is set.
    ''' </summary>
    Private mGroupByOption As GROUP_BY_OPTION
    Private mGroupID As System.Guid
    Private reportMetaData As DataSet
    Private ResultsPresentInDataSet As Boolean = False
    Sub New(ByVal conn As String)
        MyBase.New(conn)
    End Sub

    Public Overrides ReadOnly Property ReportName() As String
        Get
            Return "MilestonesSummary.pdf"
        End Get
    End Property

    Public Overrides Sub SetExplanationText(ByRef ExplanationSection As CrystalDecisions.CrystalReports.Engine.Section)
        ExplanationSection.SectionFormat.EnableSuppress = False
        Dim t As CrystalDecisions.CrystalReports.Engine.TextObject = CType(ExplanationSection.ReportObjects("txtExplanation"), CrystalDecisions.CrystalReports.Engine.TextObject)
        t.Text = "This report provides a comprehensive view of Milestone timeliness.  Each Milestone, 'Screening', 'Hearing Evaluation' and 'Early Intervention Enrollment' is broken down into 'Met', 'Late', 'Overdue' and 'Due soon' categories with counts and percents.  Deceased, Refused and Transferred infants are excluded from the Milestone counts.".Replace("<br>", Environment.NewLine)
    End Sub
    Public Property GroupBy() As GROUP_BY_OPTION
        Get
            Return mGroupByOption
        End Get
        Set(ByVal value As GROUP_BY_OPTION)
            mGroupByOption = value
        End Set
    End Property

    Public Function Run(ByVal known_to_facility_id As System.Guid, ByVal g_or_f_Name As String, ByVal strWhereClause As String, _
                            ByVal Milestone1 As Int16, ByVal Milestone2 As Int16, ByVal Milestone3 As Int16, _
                        ByVal dsCriteria As DataSet, _
                             ByVal dsAdvCriteria As DataSet) As DataSet
        Try
            Dim daWinrun As New SqlDataAdapter
            Dim cmd As New SqlCommand
            Dim dcConnection As New SqlClient.SqlConnection
            Dim dsResults As New DSMilestonesSummary
            Dim dcDataSet As New DataSet
            Dim dtReportData As New DataTable
            Dim rstrCriteriaText() As String = {"Met", "Late", "Overdue", "Due Soon", ""}
            ' The three entries here set how many times the procedure is run.
            Dim rstrHeaders() As String = {"Screen by " & CStr(Milestone1), "ID by " & CStr(Milestone2), "EI by " & CStr(Milestone3)}
            Dim rstrTitles() As String = {"SCREENING MILESTONE - " & CStr(Milestone1) & " Months", "HEARING EVALUATION MILESTONE - " & CStr(Milestone2) & " Months", "EARLY INTERVENTION MILESTONE - " & CStr(Milestone3) & " Months"}
            Dim LongMilestoneReportTimeout As Long = 0

            '   Manage the one very large string parameter issue
            If (strWhereClause.Length >= WHERECLAUSE_MAXLENGTH) Then
                Throw New Exceptions.QueryTooComplex
            End If

            ' One Facility_ID column gathered from every pass; duplicates are allowed until the
            ' SelectDistinct after the loop.
            dtReportData.Columns.Add("Facility_ID", System.Type.GetType("System.Guid"))

            dcConnection = New SqlClient.SqlConnection

            dcConnection.ConnectionString = MyBase.ConnectionString
            daWinrun = New SqlClient.SqlDataAdapter
            cmd = New SqlClient.SqlCommand

            cmd.CommandText = "procMilestoneSumReport"
            cmd.Parameters.Add("@whereClause", SqlDbType.NVarChar, 3500).Value = strWhereClause
            cmd.Parameters.Add("@milestone1_age", SqlDbType.TinyInt).Value = Milestone1
            cmd.Parameters.Add("@milestone2_age", SqlDbType.TinyInt).Value = Milestone2
            cmd.Parameters.Add("@milestone3_age", SqlDbType.TinyInt).Value = Milestone3
            ' @only_milestone starts at 0, but the loop overwrites it with 1, 2 and 3 before each
            ' fill.
            cmd.Parameters.Add("@report_mode", SqlDbType.TinyInt).Value = 1
            cmd.Parameters.Add("@only_milestone", SqlDbType.TinyInt).Value = 0
            cmd.Parameters.Add("@group_mode", SqlDbType.TinyInt).Value = mGroupByOption
            cmd.Parameters.Add("@known_to_facility_id", SqlDbType.UniqueIdentifier).Value = known_to_facility_id

            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = Me.LongCommandTimeout

            cmd.Connection = dcConnection
            daWinrun.SelectCommand = cmd

            Dim i As Int16
            For i = 0 To CShort(rstrHeaders.Length - 1)
                RaiseEvent ReportStageProcessing(CShort(i + 1), 5)
                ' i runs 0 to 2, so each pass requests milestone i + 1, and every other parameter
                ' on the reused command stays unchanged.
                cmd.Parameters("@only_milestone").Value = i + 1
                Dim ds As New DataSet
                ' Every Fill loads into the same Milestones table of the typed DataSet, so rows
                ' from the three passes are combined there with the typed schema's constraints not
                ' enforced.
                dsResults.EnforceConstraints = False
                daWinrun.Fill(CType(dsResults, DataSet), "Milestones")
                Dim dt As DataTable
                ' Distinct ids come from the first table of dsResults, which after later passes
                ' also holds earlier rows. The resulting repeats in dtReportData are removed after
                ' the loop.
                dt = ReportCommon.SelectDistinct(CStr(i), dsResults.Tables(0), "Facility_ID")

                Dim dr As DataRow
                Dim rowNew As DataRow

                For Each dr In dt.Rows
                    rowNew = dtReportData.NewRow
                    rowNew.Item(0) = dr.Item("Facility_ID")
                    dtReportData.Rows.Add(rowNew)
                Next
                ' For grouped reports dtReportData is also handed to
                ' ReportCommon.AddMissingFacilitiesForFacilityGroup with the base class
                ' FacilityID. This happens on every pass, and its repeats are removed by the later
                ' SelectDistinct.
                If (mGroupByOption <> GROUP_BY_OPTION.NO_GROUP) Then
                    ReportCommon.AddMissingFacilitiesForFacilityGroup(dtReportData, "Facility_ID", "", MyBase.FacilityID, ConnectionString)
                End If
            Next
            RaiseEvent ReportStageProcessing(4, 5)

            dtReportData = ReportCommon.SelectDistinct("Distinct Facilities", dtReportData, "Facility_ID")
            ' With no facility ids the run ends early and returns a new empty DSMilestonesSummary,
            ' so the collected milestone rows are not returned and criteria processing is skipped.
            If dtReportData.Rows.Count = 0 Then
                ResultsPresentInDataSet = False
                Return New DSMilestonesSummary
            End If

            Me.GenerateFacilityTableForReport(dsResults, dtReportData, g_or_f_Name)

            RaiseEvent ReportStageProcessing(5, 5)
            ReportCommon.winProcessCriteriaAndAdvCriteriaTable(CType(dsResults, DataSet), dsCriteria, dsAdvCriteria)

            dcConnection.Close()
            ' The flag depends on the first table of dsResults having rows, not on dtReportData.
            ResultsPresentInDataSet = CBool(IIf(dsResults.Tables(0).Rows.Count > 0, True, False))

            Return CType(dsResults, DataSet)

        Catch ex As Exception
            Throw ex
        End Try

    End Function
    ''' <summary>
    ''' Builds a literal IN list of the non-null, non-empty Facility_ID values and loads id and name
    ''' pairs from vwFacilityNameOrGroupName into g_or_f, sorted by party_name. A null or Guid.Empty
    ''' id is not looked up; a row with id Guid.Empty named ReplaceNullEntryNameWith is added
    ''' instead. For rows A and null, the query asks for 'A' only, and g_or_f gets A's name plus the
    ''' replacement row.
    ''' </summary>
    Private Sub GenerateFacilityTableForReport(ByRef dsDestination As DSMilestonesSummary, ByVal dtSourceData As DataTable, ByVal ReplaceNullEntryNameWith As String)
        '--   This routine appends to or replaces the data in the g_or_f table of the 
        '   target DataSet with the names of Facilities and groups that are exerpted from the 
        '   dtSourceData
        Dim daCriteria As New SqlDataAdapter
        Dim cmd As New SqlCommand
        Dim cnn As New SqlClient.SqlConnection
        Dim bHasNullEntry As Boolean = False
        '-- Compose the command that will generate the data to apply
        cmd.CommandText = "select id, party_name as name from vwFacilityNameOrGroupName where id in("
        Dim dr As DataRow
        For Each dr In dtSourceData.Rows
            If Not dr.IsNull("Facility_ID") AndAlso Not (dr.Item("Facility_ID").Equals(System.Guid.Empty)) Then
                cmd.CommandText &= "'" & dr.Item("Facility_ID").ToString & "',"
            Else
                bHasNullEntry = True
            End If
        Next
        ' The query runs for two or more rows, or for a single row with a real id. A lone null or
        ' empty id skips it because its IN list would hold nothing.
        If dtSourceData.Rows.Count > 1 Or ((dtSourceData.Rows.Count = 1) And (Not bHasNullEntry)) Then
            cnn.ConnectionString = MyBase.ConnectionString
            ' Remove drops the trailing comma left by the loop before the list is closed.
            cmd.CommandText = cmd.CommandText.Remove(cmd.CommandText.Length - 1, 1) & ") order by party_name"
            cmd.CommandType = CommandType.Text
            cmd.CommandTimeout = Me.LongCommandTimeout
            cmd.Connection = cnn
            daCriteria.SelectCommand = cmd
            daCriteria.Fill(dsDestination, "g_or_f")

        End If

        If bHasNullEntry Then           'In this case we need to add the 
            '       name of the parent Facility as 
            '       a Facility in the g_or_f table
            Dim g_or_frow As DSMilestonesSummary.g_or_fRow
            g_or_frow = dsDestination.g_or_f.Newg_or_fRow()
            g_or_frow.Item("id") = Guid.Empty
            g_or_frow.Item("name") = ReplaceNullEntryNameWith
            dsDestination.g_or_f.Addg_or_fRow(g_or_frow)
        End If
        cnn.Close()
    End Sub

    ''' <summary>
    ''' Returns the shared criteria lists with no report-specific tables added.
    ''' </summary>
    Public Overrides Function getReportDDL() As DataSet
        Return ReportCommon.getReportDDL(Me.ConnectionString)

    End Function


    ''' <summary>
    ''' Reflects the latest Run, and is also set False when Run returns early with no facilities.
    ''' </summary>
    Public ReadOnly Property ResultsPresentInReportData() As Boolean
        Get
            Return ResultsPresentInDataSet
        End Get
    End Property

End Class
