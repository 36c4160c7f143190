Option Strict On
Option Explicit On
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
''' <summary>
''' Builds the data set for the physician report from procPhysicianRpt, reusing ReportCommon for the
''' header, summary and method tables. Its selection lists are trimmed so that Physician is not
''' offered as a sort choice.
''' </summary>
Public Class PhysicianReport
	Inherits IReport

       Public Sub New(ByVal conn As String)
           MyBase.new(conn)
       End Sub

       '******************************************************************************
       'property ReportName
       '******************************************************************************
       Public Overrides ReadOnly Property ReportName() As String
           Get
               Return "physician.pdf"
           End Get
       End Property
       ''' <summary>
       ''' Shows the explanation section and sets its txtExplanation text object, which must be
       ''' present, to the page-per-physician note.
       ''' </summary>
       Public Overrides Sub SetExplanationText(ByRef ExplanationSection As CrystalDecisions.CrystalReports.Engine.Section)
           Dim txt As CrystalDecisions.CrystalReports.Engine.TextObject

           ExplanationSection.SectionFormat.EnableSuppress = False
           txt = CType(ExplanationSection.ReportObjects.Item("txtExplanation"), CrystalDecisions.CrystalReports.Engine.TextObject)
           txt.Text = "This report lists babies by their Primary Care Provider.  The list for each Physician or Physician Group starts on a new page."
       End Sub

       ''' <summary>
       ''' Follows the same flow as the other report classes. It checks the clause length, adds the
       ''' header, runs the stored-procedure Fill and renames tables 2 to 5 by position. It then
       ''' adds summary and method tables and sets the results flag from BabyInfo's row count. Fill
       ''' opens and closes the unopened connection itself.
       ''' </summary>
       Public Function winRun(ByVal strWhereClause As String, ByVal isContactIncluded As String, ByVal isMethodDescIncluded As Boolean, _
                              ByVal sortByColumnName As String, ByVal facilityName As String, ByVal sortByDisplayName As String, ByVal dsCriteria As DataSet, ByVal dsAdvCriteria As DataSet) As DataSet
           Dim ds As DataSet
           Dim conn As SqlClient.SqlConnection
           Dim adapter As SqlClient.SqlDataAdapter
           Dim cmd As SqlClient.SqlCommand

           ds = New DataSet("HiTrackReport")

           ' Runs before any table is added. A Nothing clause throws NullReferenceException.
           If strWhereClause.Length >= WHERECLAUSE_MAXLENGTH Then
               Throw New Exceptions.QueryTooComplex
           End If

           ReportCommon.winGenerateReportHeader(ds, "Physician Report", facilityName, sortByDisplayName, dsCriteria, dsAdvCriteria)
           conn = New SqlClient.SqlConnection
           conn.ConnectionString = ConnectionString
           adapter = New SqlClient.SqlDataAdapter
           cmd = New SqlClient.SqlCommand
           cmd.CommandText = "procPhysicianRpt"
           cmd.Parameters.Add("@protocol_id", SqlDbType.UniqueIdentifier, 16).Value = ProtocolID
           cmd.Parameters.Add("@InpStage_id", SqlDbType.UniqueIdentifier, 16).Value = New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643") ' code : InpScr
           cmd.Parameters.Add("@OutpStage_id", SqlDbType.UniqueIdentifier, 16).Value = New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59652") ' code : OutScr
           cmd.Parameters.Add("@whereClause", SqlDbType.NVarChar, 3500).Value = strWhereClause
           cmd.Parameters.Add("@includeContact", SqlDbType.Char, 1).Value = isContactIncluded
           cmd.Parameters.Add("@sortBy", SqlDbType.VarChar, 100).Value = sortByColumnName
           cmd.CommandType = CommandType.StoredProcedure
           cmd.CommandTimeout = CInt(LongCommandTimeout)
           cmd.Connection = conn

           adapter.SelectCommand = cmd
           adapter.Fill(ds)

           ' Any header tables sit ahead of the result sets, so index 2 onward must line up with
           ' the procedure's output. Fewer than six tables throws IndexOutOfRangeException.
           ds.Tables(2).TableName = "BabyInfo"
           ds.Tables(3).TableName = "DB_Inp_summary"
           ds.Tables(4).TableName = "DB_Outp_summary"
           ds.Tables(5).TableName = "Nursery_summary"
           ReportCommon.winGenerateSummaryTable(ds, "BabyInfo", "DB_Inp_summary", "DB_Outp_summary")
           ' Uses the shared ReportCommon method table rather than report-specific notes.
           ReportCommon.winGenerateMethodDescTable(ds, "method", isMethodDescIncluded)

           ResultsPresentInDataSet = CBool(IIf(ds.Tables(2).Rows.Count > 0, True, False))

           Return (ds)
       End Function
       Public Overrides Function getReportDDL() As DataSet
           Dim ds As DataSet
           Dim status_adapter As SqlDataAdapter
           Dim rownums() As DataRow

           ds = ReportCommon.getReportDDL(ConnectionString)

           ' Unlike the other two reports, this status list is for the GUID passed as
           ' @InpStage_id, and no status codes are removed from it.
           status_adapter = New SqlDataAdapter("procReportStatusDDL '" & ProtocolID.ToString & "', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643'", ConnectionString)
           status_adapter.Fill(ds, "status")

           ' Select returns every sortBy row named Physician, but only the first is removed; if
           ' none match, the table is unchanged. The sortBy table must exist in the lists from
           ' ReportCommon.getReportDDL.
           rownums = ds.Tables("sortBy").Select("name='Physician'")
           If rownums.Length > 0 Then
               ds.Tables("sortBy").Rows.Remove(rownums(0))
           End If
           Return (ds)
       End Function

       ''' <summary>
       ''' Stays False until a winRun call completes its last step.
       ''' </summary>
       Private ResultsPresentInDataSet As Boolean = False
       Public ReadOnly Property ResultsPresentInReportData() As Boolean
           Get
               Return (ResultsPresentInDataSet)
           End Get
       End Property
   End Class
