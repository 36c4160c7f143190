Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports HiTrack_4_Reports.Exceptions

''' <summary>
''' Produces the screening results report. winRun runs one stored procedure, names its result tables
''' by position and adds the derived summary and method tables. getReportDDL adds a status dropdown
''' list to the shared dropdown data.
''' </summary>
Public Class InpatientScreeningReport
        Inherits HiTrack_4_Reports.IReport

        ''' <summary>
        ''' Set by winRun from the BabyInfo row count.
        ''' </summary>
        Private ResultsPresentInDataSet As Boolean = False

        '..................Methods................
        Public Sub New(ByVal conn As String)
            MyBase.New(conn)
        End Sub

        Public Overloads Overrides ReadOnly Property ReportName() As String
            Get
                Return "inpscrn.pdf"
            End Get
        End Property

        Public Overloads Overrides Sub SetExplanationText(ByRef ExplanationSection As Section)
            ' Unsuppressing the section makes the explanation text visible.
            ExplanationSection.SectionFormat.EnableSuppress = False
            ' set report criteria to the criteria text
            Dim textObj As TextObject = DirectCast(ExplanationSection.ReportObjects("txtExplanation"), TextObject)

            textObj.Text = "This report lists infants known to the current Facility or Facility Group." & System.Environment.NewLine & "Inconclusive = infants for whom one or both ears were coded as ""could not test"" or ""invalid"" are counted as having inconclusive results unless one ear referred (in which case they are considerred ""referred"").  Infants with entries for only one ear as Pass are also considered inconclusive."
        End Sub

        ''' <summary>
        ''' Same sequence as the other report builders. It guards the clause length, writes the
        ''' header tables, fills the procedure's results, names tables 2 to 5 and derives summary
        ''' tables. strWhereClause must not be Nothing.
        ''' </summary>
        Public Overloads Function winRun(ByVal strWhereClause As String, _
                    ByVal isContactIncluded As String, ByVal isMethodDescIncluded As Boolean, _
                    ByVal sortByColumnName As String, ByVal facilityName As String, _
                    ByVal sortByDisplayName As String, ByVal dsCriteria As DataSet, _
                    ByVal dsAdvCriteria As DataSet) As DataSet

            Dim sql_cmd As SqlClient.SqlCommand
            Dim sql_conn As SqlClient.SqlConnection
            Dim ds As New DataSet("HiTrackReport")

            ' The base-class limit is checked before any database work.
            If strWhereClause.Length >= WHERECLAUSE_MAXLENGTH Then
                Throw New QueryTooComplex()
            End If

            ' make report header dataset
            ReportCommon.winGenerateReportHeader(ds, _
               "Screening Results Report", facilityName, sortByDisplayName, dsCriteria, dsAdvCriteria)

            sql_conn = New SqlClient.SqlConnection()
            sql_conn.ConnectionString = Me.ConnectionString

            Dim da As New SqlClient.SqlDataAdapter()
            sql_cmd = New SqlClient.SqlCommand()
            sql_cmd.CommandText = "procInpatientScreeningRpt"

            sql_cmd.Parameters.Add("@protocol_id", SqlDbType.UniqueIdentifier, 16).Value = ProtocolID
            ' Fixed stage GUIDs. The first is also hard-coded in getReportDDL below.
            sql_cmd.Parameters.Add("@InpStage_id", SqlDbType.UniqueIdentifier, 16).Value = New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643")
            sql_cmd.Parameters.Add("@OutpStage_id", SqlDbType.UniqueIdentifier, 16).Value = New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59652")

            sql_cmd.Parameters.Add("@whereClause", SqlDbType.NVarChar, 3500).Value = strWhereClause
            sql_cmd.Parameters.Add("@includeContact", SqlDbType.Char, 1).Value = isContactIncluded
            sql_cmd.Parameters.Add("@sortBy", SqlDbType.VarChar, 100).Value = sortByColumnName

            sql_cmd.CommandType = CommandType.StoredProcedure
            sql_cmd.CommandTimeout = Me.LongCommandTimeout
            sql_cmd.Connection = sql_conn
            da.SelectCommand = sql_cmd
            ' Fill opens and closes the connection itself.
            da.Fill(ds)

            ' Naming starts at index 2, which assumes the header call added exactly two tables
            ' first.
            ds.Tables(2).TableName = "BabyInfo"
            ds.Tables(3).TableName = "DB_Inp_summary"
            ds.Tables(4).TableName = "DB_Outp_summary"
            ds.Tables(5).TableName = "Nursery_summary"

            ' This must come after the renames, because these helpers look up tables by name.
            ReportCommon.winGenerateSummaryTable(ds, "BabyInfo", "DB_Inp_summary", "DB_Outp_summary")
            ReportCommon.winGenerateMethodDescTable(ds, "method", isMethodDescIncluded)

            ' True only when BabyInfo, table index 2, has rows.
            Me.ResultsPresentInDataSet = IIf(ds.Tables(2).Rows.Count > 0, True, False)
            Return ds
        End Function

        ''' <summary>
        ''' Starts from the shared dropdown tables and adds a "status" table loaded for the current
        ''' protocol.
        ''' </summary>
        Public Overloads Overrides Function getReportDDL() As DataSet

            Dim ds As DataSet = ReportCommon.getReportDDL(Me.ConnectionString)

            'load the datacollectionstatus dropdown
            Dim da As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter("EXEC procReportStatusDDL @protocol_id, 'BBBBBBBB-FA1C-4398-9230-045D3CE59643'", Me.ConnectionString)
            da.SelectCommand.Parameters.Add("@protocol_id", SqlDbType.UniqueIdentifier, 16).Value = Me.ProtocolID
            ' The rows land in a table named "status". The adapter opens and closes its own
            ' connection, built from the connection string.
            da.Fill(ds, "status")

            Return ds

        End Function

        ReadOnly Property ResultsPresentInReportData() As Boolean
            Get
                Return Me.ResultsPresentInDataSet
            End Get
        End Property

    End Class
