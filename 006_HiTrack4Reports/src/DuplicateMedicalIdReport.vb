Imports HiTrack_4_BL.ReportCommon
Imports HiTrack_4_BL.ReportCommon.CommonReportFields
''' <summary>
''' Builds the dataset for the duplicate Medical ID report and supplies its file name and
''' explanation text. GenerateDataCleaningReport first calls the common header routine on the new
''' dataset, then lets the stored procedure's results fill the same dataset. It then renames the
''' first three tables by position, so that order of steps matters.
''' </summary>
Public Class DuplicateMedicalIdReport
    Inherits IReport
    Sub New(ByVal conn As String)
        MyBase.New(conn)
    End Sub
    ''' <summary>
    ''' A Const Overload for forcing code to check to make
    ''' sure they are using this report's name.
    ''' </summary>
    Overrides ReadOnly Property ReportName() As String
        Get
            Return "DuplicateMedicalId.pdf"
        End Get
    End Property

    Overrides Sub SetExplanationText(ByRef ExplanationSection As CrystalDecisions.CrystalReports.Engine.Section)
        ' Unsuppress the section so that the explanation text shows in the rendered report.
        ExplanationSection.SectionFormat.EnableSuppress = False
        Dim txtExplanation As CrystalDecisions.CrystalReports.Engine.TextObject
        txtExplanation = CType(ExplanationSection.ReportObjects("txtExplanation"), CrystalDecisions.CrystalReports.Engine.TextObject)

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '                               ENTER EXPLANATION 
        '                               HERE FOR EACH REPORT.
        '
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        txtExplanation.Text = "This report includes infants with duplicate Medical ID numbers in the system."
    End Sub

    Public Function GenerateDataCleaningReport(ByVal strWhereClause As String, ByVal facilityName As String, ByVal sortByDisplayName As String, ByVal dsCriteria As DataSet) As DataSet
        Dim dsReport As New DataSet("HiTrackReport")

        ' Oversized filters are rejected before any header or database work is done; a length
        ' exactly equal to the limit also throws.
        If strWhereClause.Length >= WHERECLAUSE_MAXLENGTH Then
            Throw New HiTrack_4_Reports.Exceptions.QueryTooComplex
        End If

        ' PREPARE THE SELECTION CRITERIA.
        Dim dsAdvancedCriteria As New DataSet   ' DEFAULT TO AN EMPTY DATASET.

        ' An empty advCriteria table is passed so that the header gets a criteria set with no
        ' rows.
        dsAdvancedCriteria.Tables.Add(New DataTable("advCriteria"))

        ReportCommon.winGenerateReportHeader(dsReport, "Duplicate Medical Id Report", facilityName, sortByDisplayName, dsCriteria, dsAdvancedCriteria)


        Dim sqlConn As New SqlClient.SqlConnection
        sqlConn.ConnectionString = ConnectionString
        Dim sqlDA As New SqlClient.SqlDataAdapter
        Dim sqlCmd As New SqlClient.SqlCommand
        sqlCmd.CommandText = "procDuplicateMedicalIdRpt"
        sqlCmd.Parameters.Add("@whereClause", SqlDbType.NVarChar, 3500).Value = strWhereClause
        sqlCmd.CommandType = CommandType.StoredProcedure
        ' The filter goes in unchanged as one NVarChar parameter of size 3500.
        sqlCmd.CommandTimeout = LongCommandTimeout
        sqlCmd.Connection = sqlConn
        ' The adapter opens and closes the connection itself during Fill, so the connection is
        ' never opened explicitly.
        sqlDA.SelectCommand = sqlCmd

        'run the procedure
        sqlDA.Fill(dsReport)

        ' The positions assume the header call added two tables before Fill appended the
        ' procedure's result as the third.
        dsReport.Tables(0).TableName = "Header"
        dsReport.Tables(1).TableName = "criteria"
        dsReport.Tables(2).TableName = "DuplicateMedicalId"

        Return dsReport

    End Function

    Public Overrides Function getReportDDL() As DataSet
        Return ReportCommon.getReportDDL(ConnectionString)
    End Function
End Class
