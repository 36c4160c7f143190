Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports HiTrack_4_Reports.Exceptions

''' <summary>
''' Builds the data for the hearing status report. It calls one stored procedure and gives its
''' result tables names. The optional milestone ages stored by SetMileStones change which parameters
''' are sent, and winRun records whether any baby rows came back.
''' </summary>
Public Class HearingLossReport
    Inherits HiTrack_4_Reports.IReport
    '....................Private Class Variables and Objects.............................

    Private milestone1_age As Int16 = -1
    Private milestone2_age As Int16 = -1
    Private milestone3_age As Int16 = -1

    ''' <summary>
    ''' Stays False until winRun runs. After that it is True only when the BabyInfo table has at
    ''' least one row.
    ''' </summary>
    Private ResultsPresentInDataSet As Boolean = False

    '..........................Public Methods...........................
    Public Sub New(ByVal conn As String)
        MyBase.New(conn)
    End Sub

    Public Overrides ReadOnly Property ReportName() As String
        Get
            Return "hearingloss.pdf"
        End Get
    End Property

    Public Overrides Sub SetExplanationText(ByRef ExplanationSection As Section)
        ' Turning off suppression makes the explanation section visible in the rendered report.
        ExplanationSection.SectionFormat.EnableSuppress = False
        ' set report criteria to the criteria text
        Dim textObj As TextObject = DirectCast(ExplanationSection.ReportObjects("txtExplanation"), TextObject)

        ' This text describes the three milestone ages and the "!" marker, so keep it in step with
        ' any change to the milestone parameters.
        textObj.Text = "This report may include babies with a Confirmed Loss, Confirmed Normal Hearing or Suspected Loss, depending on your selection criteria options.  Also, this report includes the Milestone and Early Intervention enrollment if it is entered.  Milestone ages are the baby's age in months for [Screening]/[Identification of Loss]/[Enrollment] respectively.  An exclamation mark (!) is noted for ages that have exceeded the target milestone."
    End Sub

    ''' <summary>
    ''' Must be called before winRun to affect the query. Any negative value turns that milestone
    ''' off. The values are stored in Int16 fields and later sent as TinyInt, which holds 0 to 255.
    ''' </summary>
    Public Sub SetMileStones(ByVal milestone1_age_mos As Integer, ByVal milestone2_age_mos As Integer, ByVal milestone3_age_mos As Integer)
        milestone1_age = milestone1_age_mos
        milestone2_age = milestone2_age_mos
        milestone3_age = milestone3_age_mos
    End Sub

    ''' <summary>
    ''' Checks the clause length, adds the report header tables, fills the procedure's result sets
    ''' into the same DataSet, names them by position, and then derives summary and method tables.
    ''' strWhereClause must not be Nothing, because its Length is read first.
    ''' </summary>
    Public Overloads Function winRun(ByVal strWhereClause As String, ByVal strLossTypeWhereClause As String, ByVal isContactIncluded As String, ByVal isMethodDescIncluded As Boolean, ByVal sortByColumnName As String, ByVal facilityName As String, ByVal sortByDisplayName As String, ByVal dsCriteria As DataSet, ByVal dsAdvCriteria As DataSet, include_Confirmed_losses As Boolean, include_Suspected As Boolean, include_Normal As Boolean) As DataSet

        Dim sql_cmd As SqlClient.SqlCommand
        Dim sql_conn As SqlClient.SqlConnection

        Dim ds As New DataSet("HiTrackReport")

        ' WHERECLAUSE_MAXLENGTH comes from the base class. The SQL parameter itself is declared as
        ' 3500 characters.
        If strWhereClause.Length >= WHERECLAUSE_MAXLENGTH Then
            Throw New QueryTooComplex()
        End If

        ' make report header dataset
        ReportCommon.winGenerateReportHeader(ds, "Hearing Status Report", facilityName, sortByDisplayName, dsCriteria, dsAdvCriteria)

        ' The connection is never opened here. SqlDataAdapter.Fill opens a closed connection and
        ' closes it again when it finishes.
        sql_conn = New SqlClient.SqlConnection()
        sql_conn.ConnectionString = Me.ConnectionString

        Dim da As New SqlClient.SqlDataAdapter()

        sql_cmd = New SqlClient.SqlCommand()
        sql_cmd.CommandText = "procHearingLossRpt"

        sql_cmd.Parameters.Add("@protocol_id", SqlDbType.UniqueIdentifier, 16).Value = ProtocolID
        ' These two fixed GUIDs go to the stage parameters. InpatientScreeningReport sends the
        ' same values.
        sql_cmd.Parameters.Add("@InpStage_id", SqlDbType.UniqueIdentifier, 16).Value = New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643")
        sql_cmd.Parameters.Add("@OutpStage_id", SqlDbType.UniqueIdentifier, 16).Value = New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59652")

        sql_cmd.Parameters.Add("@whereClause", SqlDbType.NVarChar, 3500).Value = strWhereClause
        sql_cmd.Parameters.Add("@lossTypeWhereClause", SqlDbType.NVarChar, 3500).Value = strLossTypeWhereClause
        sql_cmd.Parameters.Add("@includeContact", SqlDbType.Char, 1).Value = isContactIncluded
        sql_cmd.Parameters.Add("@sortBy", SqlDbType.VarChar, 100).Value = sortByColumnName

        ' Each Boolean becomes a one-character "Y" or "N". For example, choosing only confirmed
        ' losses sends Y, N, N.
        If include_Confirmed_losses Then
            sql_cmd.Parameters.Add("@confirmed", SqlDbType.VarChar, 1).Value = "Y"
        Else
            sql_cmd.Parameters.Add("@confirmed", SqlDbType.VarChar, 1).Value = "N"
        End If
        If include_Suspected Then
            sql_cmd.Parameters.Add("@suspected", SqlDbType.VarChar, 1).Value = "Y"
        Else
            sql_cmd.Parameters.Add("@suspected", SqlDbType.VarChar, 1).Value = "N"
        End If
        If include_Normal Then
            sql_cmd.Parameters.Add("@normal", SqlDbType.VarChar, 1).Value = "Y"
        Else
            sql_cmd.Parameters.Add("@normal", SqlDbType.VarChar, 1).Value = "N"
        End If


        'if ages not set then no param will be passed
        If milestone1_age > -1 Then
            sql_cmd.Parameters.Add("@ms1_age", SqlDbType.TinyInt, 1).Value = milestone1_age
        End If
        If milestone2_age > -1 Then
            sql_cmd.Parameters.Add("@ms2_age", SqlDbType.TinyInt, 1).Value = milestone2_age
        End If
        If milestone3_age > -1 Then
            sql_cmd.Parameters.Add("@ms3_age", SqlDbType.TinyInt, 1).Value = milestone3_age
        End If

        sql_cmd.CommandType = CommandType.StoredProcedure
        ' LongCommandTimeout comes from the base class and is given to report queries that can run
        ' long.
        sql_cmd.CommandTimeout = Me.LongCommandTimeout
        sql_cmd.Connection = sql_conn

        da.SelectCommand = sql_cmd
        da.Fill(ds)

        ' Names are assigned by position and start at index 2, which assumes the header call left
        ' exactly two tables ahead of the procedure's results. If the procedure's result-set order
        ' changes, these names and every later lookup by name go wrong.
        ds.Tables(2).TableName = "BabyInfo"
        ds.Tables(3).TableName = "HearingLossResult"
        ds.Tables(4).TableName = "DB_Inp_summary"
        ds.Tables(5).TableName = "DB_Outp_summary"
        ds.Tables(6).TableName = "Nursery_summary"
        ds.Tables(7).TableName = "Enrollment"

        ' This must follow the renames, because it finds its input tables by name.
        ReportCommon.winGenerateSummaryTable(ds, "BabyInfo", "DB_Inp_summary", "DB_Outp_summary")
        ReportCommon.winGenerateMethodDescTable(ds, "method", isMethodDescIncluded)

        ' The flag is taken from table index 2, which is BabyInfo.
        Me.ResultsPresentInDataSet = IIf(ds.Tables(2).Rows.Count > 0, True, False)
        Return ds

    End Function

    Public Overrides Function getReportDDL() As DataSet
        ' Uses only the shared dropdown data, with no report-specific lists.
        Return ReportCommon.getReportDDL(Me.ConnectionString)
    End Function

    ''' <summary>
    ''' Reflects only the most recent winRun call.
    ''' </summary>
    ReadOnly Property ResultsPresentInReportData() As Boolean
        Get
            Return Me.ResultsPresentInDataSet
        End Get
    End Property

End Class
