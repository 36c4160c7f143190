' Builds and runs the lab testing report. Helper functions turn the selected test types, results
' and test dates into SQL filter text. The caller joins that text into the baby and test
' where-clause strings that winRun passes to the procLabTestingRpt stored procedure. winRun
' rejects over-long clauses, adds the shared header tables, fills the DataSet from the procedure,
' names the returned tables and records whether any babies came back. getReportDDL supplies
' criteria lists of test types and results drawn from fixed codes.
Option Strict On
Option Explicit On 

Imports System.Data.SqlClient
Imports HiTrack_4.BusinessLayer

<CLSCompliant(True)> _
 Public Class LabTestingReport
    Inherits IReport
    ''' <summary>
    ''' Set by winRun from the BabyInfo row count and read through ResultsPresentInReportData, so it
    ''' stays False until winRun completes.
    ''' </summary>
    Private ResultsPresentInDataSet As Boolean = False

    Sub New(ByVal conn As String)
        MyBase.New(conn)
    End Sub


    Public Overrides ReadOnly Property ReportName() As String
        Get
            Return "LabTesting.pdf"
        End Get
    End Property

    ''' <summary>
    ''' Unsuppresses the section and expects it to hold a text object named txtExplanation.
    ''' </summary>
    Public Overrides Sub SetExplanationText(ByRef ExplanationSection As CrystalDecisions.CrystalReports.Engine.Section)
        ExplanationSection.SectionFormat.EnableSuppress = False
        Dim t As CrystalDecisions.CrystalReports.Engine.TextObject = CType(ExplanationSection.ReportObjects("txtExplanation"), CrystalDecisions.CrystalReports.Engine.TextObject)
        t.Text = "This report lists babies who have lab testing results recorded and provides lab related notice history."
    End Sub

    Public Function winRun(ByVal strBabyWhereClause As String, ByVal strTestWhereClause As String, _
                            ByVal isContactIncluded As String, _
                            ByVal FacilityID As System.Guid, _
                            ByVal isMethodDescIncluded As Boolean, _
                            ByVal sortByColumnName As String, _
                             ByVal facilityName As String, _
                            ByVal sortByDisplayName As String, _
                             ByVal dsCriteria As DataSet, _
                             ByVal dsAdvCriteria As DataSet) As DataSet

        ' Both clauses are checked against the inherited WHERECLAUSE_MAXLENGTH. An over-long
        ' filter raises QueryTooComplex before the header is built or the database is contacted.
        Dim dcDataSet As New DataSet("HiTrackReport")
        '   Manage the one very large string parameter issue
        If (strBabyWhereClause.Length >= WHERECLAUSE_MAXLENGTH) Then
            Throw New Exceptions.QueryTooComplex
        End If
        If (strTestWhereClause.Length >= WHERECLAUSE_MAXLENGTH) Then
            Throw New Exceptions.QueryTooComplex
        End If
        ' The header tables go into the DataSet first, so the procedure's result sets are appended
        ' after them, and the renaming below depends on that order.
        ReportCommon.winGenerateReportHeader(dcDataSet, "Lab Testing Report", facilityName, sortByDisplayName, dsCriteria, dsAdvCriteria)
        Dim dcConnection As New SqlConnection
        dcConnection.ConnectionString = Me.ConnectionString
        Dim daParams As New SqlDataAdapter
        Dim dcCommand As New SqlCommand
        dcCommand.CommandText = "procLabTestingRpt"

        dcCommand.Parameters.Add("@babyWhereClause", SqlDbType.NVarChar, 3500).Value = strBabyWhereClause
        dcCommand.Parameters.Add("@TestWhereClause", SqlDbType.NVarChar, 3500).Value = strTestWhereClause
        dcCommand.Parameters.Add("@includeContact", SqlDbType.Char, 1).Value = isContactIncluded
        dcCommand.Parameters.Add("@FacilityID", SqlDbType.UniqueIdentifier, 16).Value = FacilityID
        dcCommand.Parameters.Add("@sortBy", SqlDbType.VarChar, 100).Value = sortByColumnName

        dcCommand.CommandType = CommandType.StoredProcedure
        ' The connection is never opened here because SqlDataAdapter.Fill opens a closed
        ' connection and closes it again when done.
        dcCommand.CommandTimeout = Me.LongCommandTimeout
        dcCommand.Connection = dcConnection
        daParams.SelectCommand = dcCommand
        daParams.Fill(dcDataSet)

        ' The first table of interest is expected at index 2, and the index throws if it is
        ' absent. Tables 3 and 4 are renamed only when the procedure returned them, so users of
        ' the result must check for LabTesting and actions before reading them.
        dcDataSet.Tables(2).TableName = "BabyInfo"
        If dcDataSet.Tables.Count > 3 Then
            dcDataSet.Tables(3).TableName = "LabTesting"
        End If
        ' Only BabyInfo decides the flag, so a run with babies but no LabTesting table still
        ' counts as having results.
        ResultsPresentInDataSet = CBool(IIf(dcDataSet.Tables(2).Rows.Count > 0, True, False))


        If dcDataSet.Tables.Count > 4 Then
            dcDataSet.Tables(4).TableName = "actions"
        End If

        Return dcDataSet

    End Function


    Public Overrides Function getReportDDL() As DataSet
        ' Starts from the shared criteria lists and adds Test_Type and Test_Result tables, each
        ' limited to four fixed codes and ordered by list_order. Callers read the lists back by
        ' these table names.
        Dim dssCriteria As DataSet = ReportCommon.getReportDDL(Me.ConnectionString)

        Dim strSQL As String
        Dim adpMD As SqlClient.SqlDataAdapter
        strSQL = "Select code,description From Test_Type " & _
        "Where code in ('DAF0BBBB-FA1C-4398-9230-045D3CE596C0','DAF0BBBB-FA1C-4398-9230-045D3CE596CE'," & _
        "'DAF0BBBB-FA1C-4398-9230-045D3CE596CF','DAF0BBBB-FA1C-4398-9230-045D3CE5969E') order by list_order "
        adpMD = New SqlClient.SqlDataAdapter(strSQL, Me.ConnectionString)
        adpMD.Fill(dssCriteria, "Test_Type")
        strSQL = "Select code,description From Test_Result " & _
        "Where code in ('FAD0BBBB-FA1C-4398-9230-045D3CE59615','FAD0BBBB-FA1C-4398-9230-045D3CE59616','FAD0BBBB-FA1C-4398-9230-045D3CE59617','fad0bbbb-fa1c-4398-9230-045d3ce59800') order by list_order "
        Dim daMD As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(strSQL, Me.ConnectionString)
        daMD.Fill(dssCriteria, "Test_Result")

        Return dssCriteria

    End Function
    ''' <summary>
    ''' Keeps babies that have a vwTestListForBaby row whose test_type is one of the given ids. With
    ''' ids A and B the loop yields "test_type in ('A','B',", and Substring drops the last comma
    ''' before the list is closed. An empty array falls back to requiring any test row for the baby,
    ''' so the result is never empty.
    ''' </summary>
    Public Function TestTypeWhereClause(ByVal SelectedServiceTypes() As Guid) As String
        Dim strWhereClause As String = String.Empty
        Dim strWhere2 As String = String.Empty
        Dim IDstr As String
        If SelectedServiceTypes.Length > 0 Then
            strWhere2 = "test_type in ("
            For i As Int32 = 0 To SelectedServiceTypes.Length - 1
                IDstr = SelectedServiceTypes(i).ToString
                strWhere2 &= "'" & IDstr & "',"
            Next
            strWhere2 = strWhere2.Substring(0, strWhere2.Length - 1) & ")"
            strWhere2 = "vwBabyFullForFacility.id" & " in (Select baby_id From vwTestListForBaby Where " & strWhere2 & ")"
            strWhereClause = strWhere2
        Else
            strWhereClause = "vwBabyFullForFacility.id in (Select baby_id From vwTestListForBaby Where baby_id = vwBabyFullForFacility.id)"
        End If
        Return strWhereClause
    End Function
    ''' <summary>
    ''' Same shape as TestTypeWhereClause but matches the result column; an empty selection again
    ''' falls back to babies with at least one test row.
    ''' </summary>
    Public Function ResultWhereClause(ByVal SelectedStatus() As Guid) As String
        Dim strWhereClause As String = String.Empty
        Dim strWhere2 As String = String.Empty
        Dim IDstr As String
        If SelectedStatus.Length > 0 Then
            strWhere2 = "result in ("
            For i As Int32 = 0 To SelectedStatus.Length - 1
                IDstr = SelectedStatus(i).ToString
                strWhere2 &= "'" & IDstr & "',"
            Next
            strWhere2 = strWhere2.Substring(0, strWhere2.Length - 1) & ")"
            strWhere2 = "vwBabyFullForFacility.id" & " in (Select baby_id From vwTestListForBaby Where " & strWhere2 & ")"
            strWhereClause = strWhere2
        Else
            strWhereClause = "vwBabyFullForFacility.id in (Select baby_id From vwTestListForBaby Where baby_id = vwBabyFullForFacility.id)"
        End If
        Return strWhereClause
    End Function

    ''' <summary>
    ''' Returns a whole WHERE clause for vwTestListForBaby, keyword included, rather than a baby
    ''' filter. Each list is skipped when it is empty or its first element is Guid.Empty. The result
    ''' list is appended to the test type text already in wherestr1, so type T and result R give
    ''' "where vwTestListForBaby.test_type in ('T') and vwTestListForBaby.result in ('R')". With
    ''' both lists skipped it returns an empty string.
    ''' </summary>
    Public Function TestWhereClause(ByVal SelectedTestTypes() As Guid, ByVal SelectedResults() As Guid) As String
        Dim WhereClause As String = String.Empty
        Dim wherestr1 As String = String.Empty
        Dim IDstr As String
        If SelectedTestTypes.Length > 0 Then
            If SelectedTestTypes(0) <> Guid.Empty Then
                wherestr1 = "where vwTestListForBaby.test_type in ("
                For i As Int32 = 0 To SelectedTestTypes.Length - 1
                    IDstr = SelectedTestTypes(i).ToString
                    wherestr1 &= "'" & IDstr & "',"
                Next
                wherestr1 = wherestr1.Substring(0, wherestr1.Length - 1) & ")"
                WhereClause = wherestr1
            End If
        End If
        If SelectedResults.Length > 0 Then
            If SelectedResults(0) <> Guid.Empty Then

                If WhereClause <> String.Empty Then
                    wherestr1 &= " and vwTestListForBaby.result in ("
                Else
                    wherestr1 &= "where vwTestListForBaby.result in ("
                End If
                For i As Int32 = 0 To SelectedResults.Length - 1
                    IDstr = SelectedResults(i).ToString
                    wherestr1 &= "'" & IDstr & "',"
                Next
                wherestr1 = wherestr1.Substring(0, wherestr1.Length - 1) & ")"
                WhereClause = wherestr1
            End If
        End If


        Return WhereClause
    End Function

    ''' <summary>
    ''' Keeps babies with any test dated inside the range. SQL between makes both bounds inclusive,
    ''' and the upper bound is ToDate as adjusted by Common.EndOfDayForDate before formatting.
    ''' </summary>
    Public Function LabTestDateWhereClause(ByVal FromDate As Date, ByVal ToDate As Date) As String
        Return "vwBabyFullForFacility.id" & " in (Select baby_id From vwTestListForBaby Where " & _
            "vwTestListForBaby.test_date between '" & _
             Common.SQLDateString(FromDate) & "' and '" & Common.SQLDateString(Common.EndOfDayForDate(ToDate)) & "')"
    End Function

    ''' <summary>
    ''' Holds the value from the most recent winRun on this instance.
    ''' </summary>
    Public ReadOnly Property ResultsPresentInReportData() As Boolean
        Get
            Return ResultsPresentInDataSet
        End Get
    End Property


End Class
