Imports CrystalDecisions.CrystalReports.Engine
Imports HiTrack_4_BL
Imports System.Data.SqlClient

Public Class ProbableDuplicatesReport

    Inherits IReport


    ''' <summary>
    ''' Set only by GenerateDataCleaningReport on each call, so ResultsPresentInReportData returns
    ''' False until a report has been generated.
    ''' </summary>
    Dim ResultsPresentInDataSet As Boolean = False

    Public Sub New(ByVal conn As String)
        MyBase.new(conn)
        'Constructor
        'Anything else we need to get accomplished should 
        'happen in here. I doubt there will be or is.
    End Sub

    Overrides ReadOnly Property ReportName() As String
        Get
            Return "ProbableDuplicates.pdf"
        End Get
    End Property

    ''' <summary>
    ''' The section is unsuppressed first so that it prints, and then the "txtExplanation" object
    ''' found in it is cast to a TextObject and given the fixed explanation.
    ''' </summary>
    Public Overrides Sub SetExplanationText(ByRef ExplanationSection As Section)
        'Unsuppress section
        ExplanationSection.SectionFormat.EnableSuppress = False
        Dim ExplanationText As TextObject = CType(ExplanationSection.ReportObjects("txtExplanation"), TextObject)
        'Enter text into "explanation" txtbox
        ExplanationText.Text = "This report includes infants who share the same last name and date of birth.  Birth order is included to help you distinguish records for twins and multiple births."
    End Sub

    ''' <summary>
    ''' Passes myData to ReportCommon for the header, then fills it from the stored procedure and
    ''' renames the first three tables by position before returning it.
    ''' </summary>
    Public Function GenerateDataCleaningReport(ByVal strWhereClause As String, ByVal facilityName As String, ByVal sortByDisplayName As String, ByVal dsCriteria As DataSet) As DataSet
        Dim myData As New DataSet("HiTrackReport")

        'Throw exception if strWhereClause is too large
        If strWhereClause.Length >= WHERECLAUSE_MAXLENGTH Then
            Throw New Exceptions.QueryTooComplex
        End If

        '''''''''''''''''''''''Report Header''''''''''''''''''''''''
        Dim dsReportHeader As New DataSet
        dsReportHeader.Tables.Add(New DataTable("advCriteria"))

        ReportCommon.winGenerateReportHeader(myData, "Probable Duplicates Report", facilityName, sortByDisplayName, dsCriteria, dsReportHeader)

        '''''''''''''Code to execute stored proc for report'''''''''''
        Dim dac As New SqlDataAdapter
        Dim cmd As New SqlCommand
        Dim myConnection As SqlConnection
        myConnection = New SqlConnection()
        myConnection.ConnectionString = ConnectionString

        'Add parameters
        cmd.CommandText = "procProbableDuplicatesRpt"
        cmd.Parameters.Add("@whereClause", SqlDbType.NVarChar, 3500).Value = strWhereClause
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandTimeout = LongCommandTimeout
        cmd.Connection = myConnection
        dac.SelectCommand = cmd
        ' Fill opens the closed connection itself and closes it again afterwards, so no explicit
        ' Open or Close is needed.
        dac.Fill(myData)
        ' The names depend on table order: index 0 becomes Header, 1 criteria and 2
        ' DuplicateMedicalId. With fewer than three tables these lines throw.
        myData.Tables(0).TableName = "Header"
        myData.Tables(1).TableName = "criteria"
        myData.Tables(2).TableName = "DuplicateMedicalId"
        ' Even one row in the third table sets the flag to True, and zero rows sets it to False.
        ResultsPresentInDataSet = IIf(myData.Tables(2).Rows.Count > 0, True, False)

        Return myData
    End Function
    Public Overrides Function getReportDDL() As DataSet

        ' Hands the work to ReportCommon along with this report's connection string.
        Return ReportCommon.getReportDDL(ConnectionString)
    End Function

    Public ReadOnly Property ResultsPresentInReportData() As Boolean
        Get
            Return ResultsPresentInDataSet
        End Get
    End Property
End Class
