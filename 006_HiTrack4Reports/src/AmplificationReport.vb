Imports HiTrack_4_BL
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

<CLSCompliant(True)> _
Public Class AmplificationReport
    Inherits IReport

    ''' <summary>
    ''' Hands the connection string to the base class; the ConnectionString that winRun uses comes
    ''' from there.
    ''' </summary>
    Public Sub New(ByVal conn As String)
        MyBase.New(conn)
    End Sub

    ''' <summary>
    ''' Stays False until winRun runs, then holds whether the BabyInfo table from the most recent
    ''' run had any rows.
    ''' </summary>
    Private ResultsPresentInDataSet As Boolean = False

    Public Overrides ReadOnly Property ReportName() As String
        Get
            Return "Amplification.pdf"
        End Get
    End Property

    ''' <summary>
    ''' Un-suppresses the explanation section and fills the text object named "txtExplanation" in
    ''' it, so the report layout must contain an object with that name.
    ''' </summary>
    Public Overloads Overrides Sub SetExplanationText(ByRef ExplanationSection As Section)
        ExplanationSection.SectionFormat.EnableSuppress = False
        Dim txtExplanation As TextObject = ExplanationSection.ReportObjects.Item("txtExplanation")
        txtExplanation.Text = "This report lists babies who have Amplification entries and provides calculations " _
                    & "for the JCIH 2007 Benchmark for Amplification.  Deceased babies are not " _
                    & "included in this report."

    End Sub

    ''' <summary>
    ''' Rejects an over-long filter, builds the header tables, runs the stored procedure into the
    ''' same DataSet, names the result tables and records whether any babies were returned.
    ''' </summary>
    Public Overloads Function winRun(ByVal strBabyWhereClause As String, ByVal isContactIncluded As String, _
                                                ByVal FacilityID As Guid, ByVal isMethodDescIncluded As Boolean, ByVal sortByColumnName As String, ByVal facilityName As String, _
                                                ByVal sortByDisplayName As String, ByVal dsCriteria As DataSet, ByVal dsAdvCriteria As DataSet) As DataSet

        Dim ReportDataSet As New DataSet("HiTrackReport")
        Dim myDataAdapter As SqlClient.SqlDataAdapter
        Dim myCommand As SqlClient.SqlCommand
        Dim myTable As DataTable
        Dim HiTrackConnection As SqlClient.SqlConnection

        'Check to make certain that we're not going to generate a query greater than 4000 characters, if so then throw an error.

        If strBabyWhereClause.Length >= WHERECLAUSE_MAXLENGTH Then
            ' Thrown before any header or database work is done.
            Throw New Exceptions.QueryTooComplex()
        End If

        ' The header tables are added to ReportDataSet before Fill, so the stored procedure's
        ' result sets are appended after them; the index-based renaming below relies on this
        ' order.
        ReportCommon.winGenerateReportHeader(ReportDataSet, "Amplification Report", facilityName, sortByDisplayName, dsCriteria, dsAdvCriteria)

        HiTrackConnection = New SqlClient.SqlConnection
        HiTrackConnection.ConnectionString = ConnectionString
        myDataAdapter = New SqlClient.SqlDataAdapter
        myCommand = New SqlClient.SqlCommand


        myCommand.CommandText = "procAmplificationRpt"
        ' The baby filter goes to the procedure as a parameter value, limited here to 3500
        ' characters.
        myCommand.Parameters.Add("@babyWhereClause", SqlDbType.NVarChar, 3500).Value = strBabyWhereClause
        myCommand.Parameters.Add("@includeContact", SqlDbType.Char, 1).Value = isContactIncluded
        myCommand.Parameters.Add("@FacilityID", SqlDbType.UniqueIdentifier, 16).Value = FacilityID
        myCommand.Parameters.Add("@sortBy", SqlDbType.VarChar, 100).Value = sortByColumnName
        myCommand.CommandType = CommandType.StoredProcedure
        ' A long timeout applies because the procedure runs with a caller-built filter over the
        ' baby data.
        myCommand.CommandTimeout = LongCommandTimeout
        myCommand.Connection = HiTrackConnection

        myDataAdapter.SelectCommand = myCommand
        ' Fill opens the closed connection itself and closes it again when it is done.
        myDataAdapter.Fill(ReportDataSet)

        'By default our Report will output tables as CriteriaTable - and for DataSource errors this is what i used to show the report.
        'Declaring just the index for the 2 main indexes so Schema Errors are picked up as errors
        ReportDataSet.Tables(2).TableName = "BabyInfo"
        ' The detail and summary tables are named only when the procedure returned more than three
        ' tables in total.
        If ReportDataSet.Tables.Count > 3 Then
            ReportDataSet.Tables(3).TableName = "Amplification"
            ReportDataSet.Tables(4).TableName = "AmplificationSummary"
        End If

        ' For example, zero BabyInfo rows gives False and one or more gives True.
        ResultsPresentInDataSet = IIf(ReportDataSet.Tables(2).Rows.Count > 0, True, False)

        Return ReportDataSet

    End Function

    Public Overrides Function getReportDDL() As DataSet
        ' Delegates to the shared routine, using this report's connection string.
        Return ReportCommon.getReportDDL(ConnectionString)
    End Function

    ''' <summary>
    ''' Only meaningful after winRun has run; before that it returns False.
    ''' </summary>
    Public ReadOnly Property ResultsPresentInReportData() As Boolean
        Get
            Return ResultsPresentInDataSet
        End Get
    End Property

End Class
