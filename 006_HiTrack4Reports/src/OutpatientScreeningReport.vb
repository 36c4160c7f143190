Option Strict On
Option Explicit On
Imports System.Data.SqlClient
''' <summary>
''' Builds the data set for the outpatient screening results report. winRun fills it from
''' procOutpatientScreeningRpt and adds header, summary and method tables. getReportDDL returns the
''' selection lists with a trimmed status table. ResultsPresentInReportData tells the caller
''' afterwards whether the baby table had rows.
''' </summary>
Public Class OutpatientScreeningReport
	Inherits IReport

       ''' <summary>
       ''' Only forwards the connection string to IReport. Later calls use the inherited
       ''' ConnectionString, ProtocolID and LongCommandTimeout.
       ''' </summary>
       Public Sub New(ByVal conn As String)
           MyBase.new(conn)
       End Sub

       '******************************************************************************
       'property ReportName
       '******************************************************************************
       Public Overrides ReadOnly Property ReportName() As String
           Get
               ' This is the same output file name that NeedOutpatientScreeningReport returns.
               Return "outpscrn.pdf"
           End Get
       End Property
       ''' <summary>
       ''' Unsuppresses the explanation section and sets the text object txtExplanation, which must
       ''' exist in that section. The text is a two-part note joined by Environment.NewLine.
       ''' </summary>
       Public Overrides Sub SetExplanationText(ByRef ExplanationSection As CrystalDecisions.CrystalReports.Engine.Section)
           Dim txt As CrystalDecisions.CrystalReports.Engine.TextObject

           ' Clearing EnableSuppress is what lets the section appear in the output at all.
           ExplanationSection.SectionFormat.EnableSuppress = False
           txt = CType(ExplanationSection.ReportObjects.Item("txtExplanation"), CrystalDecisions.CrystalReports.Engine.TextObject)
           txt.Text = "This report lists infants known to the current Facility or Facility Group with Outpatient screening results." & _
           Environment.NewLine & _
           "Inconclusive = infants for whom one or both ears were coded as ""could not test"" or ""invalid"" are counted as having " & _
           "inconclusive results unless one ear referred (in which case they are considerred ""referred"")." & _
           "  Infants with entries for only one ear as Pass are also considered inconclusive."
       End Sub

       ''' <summary>
       ''' Tallies the rows of babyInfoTableName into inpatient and outpatient categories from
       ''' single-letter codes. It then creates inpTableName and outpTableName with Category, Count,
       ''' Percentage and parentName text columns, each with a leading TOTAL row and one
       ''' addSummaryRow call per category. Neither name may already be in ds, since adding a
       ''' duplicate table name throws. A DBNull status value throws InvalidCastException during the
       ''' string conversion.
       ''' </summary>
       Private Sub generateInpOutpSummaryTable(ByVal ds As DataSet, ByVal babyInfoTableName As String, ByVal InpStatusColumnName As String, ByVal OutpStatusColumnName As String, _
                                              ByVal inpTableName As String, ByVal outpTableName As String)
           Dim DD As DataRow
           Dim DB_Inp, DB_Outp, DB_Nursery As Integer
           Dim Dead_Inp As Integer
           Dim Refu_Inp, Refu_Outp, Refu_Nursery As Integer
           Dim Trans_Nursery As Integer
           Dim Pass_Inp, Pass_Outp As Integer
           Dim Fail_Inp, Fail_Outp, Fail_Nursery As Integer
           Dim Inc_Inp, Inc_Outp, Inc_Nursery As Integer
           Dim Missed_Inp As Integer
           Dim Empty_Inp, NoOutpInfo_Nursery As Integer
           Dim ToLoc_Outp As Integer
           Dim Discont_Outp As Integer
           Dim CouldntLoc_Nursery, Schd_Nursery As Integer
           Dim i As Integer
           Dim inpResult, outpResult As String

           ' counters for total summary
           Dim TOTAL_INP As Integer = 0
           Dim TOTAL_NURSERY As Integer = 0

           ' initialize counters
           ' INPATIENT
           ' status desc / meaning
           ' Dead / Deceased
           ' Transferred / Transferred
           ' Referred / Referred
           ' Pass / Passed
           ' Inconcl / Inconclusive
           ' Missed / Missed
           ' refused / refused
           ' No Screen / empty
           ' no info / no info
           DB_Inp = 0
           Refu_Inp = 0
           Trans_Nursery = 0
           Pass_Inp = 0
           Fail_Inp = 0
           Inc_Inp = 0
           Missed_Inp = 0
           Empty_Inp = 0
           NoOutpInfo_Nursery = 0


           ' OUTPATIENT
           ' status meaning / status desc
           ' Dead / Deceased
           ' Refused / Refused
           ' To Loc / Need to Locate
           ' Pass / Passed
           ' Fail / Referred
           ' Inconcl / Inconclusive 
           ' Schd / Scheduled
           ' Discont / Discontinue
           DB_Outp = 0
           Refu_Outp = 0
           ToLoc_Outp = 0
           Pass_Outp = 0
           Fail_Outp = 0
           Inc_Outp = 0
           CouldntLoc_Nursery = 0
           Schd_Nursery = 0
           Discont_Outp = 0


           ' An array of four strings (upper bound 3), one per summary column, reused for both
           ' TOTAL rows.
           Dim tmp(3) As String
           ' count total
           TOTAL_NURSERY = ds.Tables(babyInfoTableName).Rows.Count
           ' The denominator for every summary row is the raw row count, including rows whose
           ' codes fall into no category.
           TOTAL_INP = TOTAL_NURSERY

           For i = 0 To ds.Tables(babyInfoTableName).Rows.Count - 1
               DD = ds.Tables(babyInfoTableName).Rows(i)

               'INPATIENT/inpatient screening status 
               inpResult = CType(DD(InpStatusColumnName), String)

               ' Chained tests pick one counter per row, and unlisted codes are ignored. Worked
               ' case: 5 rows coded D, D, T, P, Z give DECEASED 2, TRANSFERRED 1, PASSED 1 and
               ' TOTAL 5; Z is counted nowhere.
               If inpResult = "D" Then
                   'status meaning / status desc
                   'Dead / Deceased
                   DB_Inp = DB_Inp + 1
               ElseIf inpResult = "R" Then
                   'Refused / Refused
                   Refu_Inp = Refu_Inp + 1
               ElseIf inpResult = "T" Then
                   'Transferred Out
                   Trans_Nursery = Trans_Nursery + 1
               ElseIf inpResult = "P" Then
                   'Pass / Passed
                   Pass_Inp = Pass_Inp + 1
               ElseIf inpResult = "F" Then
                   'Fail / Referred
                   Fail_Inp = Fail_Inp + 1
               ElseIf inpResult = "I" Then
                   'Inconcl / Inconclusive
                   Inc_Inp = Inc_Inp + 1
               ElseIf inpResult = "M" Then
                   'Missed Screening
                   Missed_Inp = Missed_Inp + 1
               ElseIf inpResult = "N" Then
                   ' N is shown under the NO INFO label.
                   Empty_Inp = Empty_Inp + 1
               End If

               'OUTPATIENT/outpatient screening status 
               outpResult = CType(DD(OutpStatusColumnName), String)

               ' The outpatient status comes from a second column of the same row and is tallied
               ' separately from the inpatient one.
               If outpResult = "D" Then
                   'status meaning / status desc
                   'Dead / Deceased
                   DB_Outp = DB_Outp + 1
               ElseIf outpResult = "R" Then
                   'Refused / Refused
                   Refu_Outp = Refu_Outp + 1
               ElseIf outpResult = "L" Then
                   ' L is tallied as DISCONTINUED.
                   Discont_Outp = Discont_Outp + 1
               ElseIf outpResult = "P" Then
                   'Pass / Passed
                   Pass_Outp = Pass_Outp + 1
               ElseIf outpResult = "F" Then
                   'Fail / Referred
                   Fail_Outp = Fail_Outp + 1
               ElseIf outpResult = "I" Then
                   'Inconcl / Inconclusive 
                   Inc_Outp = Inc_Outp + 1
               ElseIf outpResult = "C" Then
                   ' C is tallied as NEED TO LOCATE.
                   CouldntLoc_Nursery = CouldntLoc_Nursery + 1
               ElseIf outpResult = "S" Then
                   ' S is tallied as SCHEDULED.
                   Schd_Nursery = Schd_Nursery + 1
               End If

           Next

           ' for INPATIENT
           ' create table for inpatient screen summary
           ds.Tables.Add(inpTableName)
           ' set up table columns
           ds.Tables(inpTableName).Columns.Add("Category", GetType(String))
           ' Every column is String, so numbers are written as text.
           ds.Tables(inpTableName).Columns.Add("Count", GetType(String))
           ds.Tables(inpTableName).Columns.Add("Percentage", GetType(String))
           ds.Tables(inpTableName).Columns.Add("parentName", GetType(String))

           ' TOTAL comes first, with an empty Percentage and parentName set to parent. Later rows
           ' appear in the order of the calls below.
           tmp(0) = "TOTAL:"
           tmp(1) = TOTAL_INP.ToString
           tmp(2) = ""
           tmp(3) = "parent"
           ds.Tables(inpTableName).Rows.Add(tmp)

           '  " PASSED: "
           ReportCommon.addSummaryRow(ds, inpTableName, "PASSED:", TOTAL_INP, Pass_Inp)
           ' " REFERRED: "
           ReportCommon.addSummaryRow(ds, inpTableName, "REFERRED:", TOTAL_INP, Fail_Inp)
           ' " INCONCLUSIVE: "
           ReportCommon.addSummaryRow(ds, inpTableName, "INCONCLUSIVE:", TOTAL_INP, Inc_Inp)
           '  " MISSED: "
           ReportCommon.addSummaryRow(ds, inpTableName, "MISSED:", TOTAL_INP, Missed_Inp)
           ' " REFUSED: "
           ReportCommon.addSummaryRow(ds, inpTableName, "REFUSED:", TOTAL_INP, Refu_Inp)
           ' " TRANSFERRED: "
           ReportCommon.addSummaryRow(ds, inpTableName, "TRANSFERRED:", TOTAL_INP, Trans_Nursery)
           ' " DECEASED: "
           ReportCommon.addSummaryRow(ds, inpTableName, "DECEASED:", TOTAL_INP, DB_Inp)
           ' " NO INFO: "
           ReportCommon.addSummaryRow(ds, inpTableName, "NO INFO:", TOTAL_INP, Empty_Inp)

           ' for OUTPATIENT
           ' create table for outpatient screen summary
           ds.Tables.Add(outpTableName)
           ' set up table columns
           ds.Tables(outpTableName).Columns.Add("Category", GetType(String))
           ds.Tables(outpTableName).Columns.Add("Count", GetType(String))
           ds.Tables(outpTableName).Columns.Add("Percentage", GetType(String))
           ds.Tables(outpTableName).Columns.Add("parentName", GetType(String))

           tmp(0) = "TOTAL:"
           ' The outpatient TOTAL equals the inpatient TOTAL, since both are the full row count.
           tmp(1) = TOTAL_NURSERY.ToString
           tmp(2) = ""
           tmp(3) = "parent"
           ds.Tables(outpTableName).Rows.Add(tmp)

           '  " PASSED: "
           ReportCommon.addSummaryRow(ds, outpTableName, "PASSED:", TOTAL_NURSERY, Pass_Outp)
           ' " REFERRED: "
           ReportCommon.addSummaryRow(ds, outpTableName, "REFERRED:", TOTAL_NURSERY, Fail_Outp)
           ' " INCONCLUSIVE: "
           ReportCommon.addSummaryRow(ds, outpTableName, "INCONCLUSIVE:", TOTAL_NURSERY, Inc_Outp)
           ' " SCHEDULED: " 
           ReportCommon.addSummaryRow(ds, outpTableName, "SCHEDULED:", TOTAL_NURSERY, Schd_Nursery)
           ' " NEED TO LOCATE: "
           ReportCommon.addSummaryRow(ds, outpTableName, "NEED TO LOCATE:", TOTAL_NURSERY, CouldntLoc_Nursery)
           ' " DISCONTINUED: "
           ReportCommon.addSummaryRow(ds, outpTableName, "DISCONTINUED:", TOTAL_NURSERY, Discont_Outp)
           ' " REFUSED: "
           ReportCommon.addSummaryRow(ds, outpTableName, "REFUSED:", TOTAL_NURSERY, Refu_Outp)
           ' " DECEASED: "
           ReportCommon.addSummaryRow(ds, outpTableName, "DECEASED:", TOTAL_NURSERY, DB_Outp)
       End Sub

       ''' <summary>
       ''' Creates the method table with a single methodDesc column, holding one row per note line
       ''' when isMethodDescIncluded is True.
       ''' </summary>
       Private Sub winGenerateMethodDescTable(ByVal ds As DataSet, ByVal methodTblName As String, ByVal isMethodDescIncluded As Boolean)
           ds.Tables.Add(methodTblName)
           ds.Tables(methodTblName).Columns.Add("methodDesc", GetType(String))
           Dim tmp(0) As String
           If isMethodDescIncluded = True Then
               tmp(0) = "Inconclusive = infants for whom one or both ears were coded as ""could not test"" or ""invalid"" are counted as having " & _
              "inconclusive results unless one ear referred (in which case they are considerred ""referred"") "
               ds.Tables(methodTblName).Rows.Add(tmp)
               ' Unlike the need-outpatient version, these lines describe babies left out by the
               ' two listed categories.
               tmp(0) = "The outpatient screening results report select babies who satisfy user-specified criteria and NOT satisfy any of " & _
                   "the following criteria:"
               ds.Tables(methodTblName).Rows.Add(tmp)
               tmp(0) = "1. Fall into the category of NO OUTP.->Dx at the outpatient level"
               ds.Tables(methodTblName).Rows.Add(tmp)
               tmp(0) = "2. Fall into the category of NO INFO at the outpatient level"
               ds.Tables(methodTblName).Rows.Add(tmp)
           Else
               ' Excluded notes still produce one empty row, so the table always has a row.
               tmp(0) = String.Empty
               ds.Tables(methodTblName).Rows.Add(tmp)
           End If
       End Sub

       ''' <summary>
       ''' Rejects an overlong where clause, adds header tables and fills ds from
       ''' procOutpatientScreeningRpt. It then renames the result tables by position, adds summary
       ''' and method tables, and sets the results flag.
       ''' </summary>
       Public Function winRun(ByVal strWhereClause As String, ByVal isContactIncluded As String, _
                              ByVal isMethodDescIncluded As Boolean, ByVal sortByColumnName As String, _
                              ByVal facilityName As String, ByVal sortByDisplayName As String, ByVal dsCriteria As DataSet, ByVal dsAdvCriteria As DataSet) As DataSet
           Dim ds As DataSet
           Dim conn As SqlClient.SqlConnection
           Dim adapter As SqlClient.SqlDataAdapter
           Dim cmd As SqlClient.SqlCommand

           ds = New DataSet("HiTrackReport")

           ' Checked first, so nothing is added to ds or sent to the server for an overlong
           ' clause. A Nothing clause throws NullReferenceException here.
           If strWhereClause.Length >= WHERECLAUSE_MAXLENGTH Then
               Throw New Exceptions.QueryTooComplex
           End If

           ' Tables added by this call precede the Fill results in ds and count toward the
           ' positions used by the renaming below.
           ReportCommon.winGenerateReportHeader(ds, "Outpatient Screening Results Report", facilityName, sortByDisplayName, dsCriteria, dsAdvCriteria)
           conn = New SqlClient.SqlConnection
           ' There is no Open call. Fill opens the closed connection itself and closes it
           ' afterwards.
           conn.ConnectionString = ConnectionString
           adapter = New SqlClient.SqlDataAdapter
           cmd = New SqlClient.SqlCommand
           cmd.CommandText = "procOutpatientScreeningRpt"
           cmd.Parameters.Add("@protocol_id", SqlDbType.UniqueIdentifier, 16).Value = ProtocolID
           ' These stage identifiers are the same fixed values the other two reports send.
           cmd.Parameters.Add("@InpStage_id", SqlDbType.UniqueIdentifier, 16).Value = New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643") ' code : InpScr
           cmd.Parameters.Add("@OutpStage_id", SqlDbType.UniqueIdentifier, 16).Value = New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59652") ' code : OutScr
           ' The where clause goes as NVarChar of size 3500, the sort column as VarChar of 100 and
           ' isContactIncluded as Char of 1.
           cmd.Parameters.Add("@whereClause", SqlDbType.NVarChar, 3500).Value = strWhereClause
           cmd.Parameters.Add("@includeContact", SqlDbType.Char, 1).Value = isContactIncluded
           cmd.Parameters.Add("@sortBy", SqlDbType.VarChar, 100).Value = sortByColumnName
           cmd.CommandType = CommandType.StoredProcedure
           ' The value is in seconds. Under Option Strict On, CInt is required whenever
           ' LongCommandTimeout is not an Integer.
           cmd.CommandTimeout = CInt(LongCommandTimeout)
           cmd.Connection = conn

           adapter.SelectCommand = cmd
           ' Each result set becomes a new table named Table, Table1 and onward.
           adapter.Fill(ds)

           ' Positions 2 to 5 include any header tables. A change in the header table count or in
           ' the procedure's result-set order renames the wrong tables. Fewer than six tables
           ' throws IndexOutOfRangeException.
           ds.Tables(2).TableName = "BabyInfo"
           ds.Tables(3).TableName = "DB_Inp_summary"
           ds.Tables(4).TableName = "DB_Outp_summary"
           ds.Tables(5).TableName = "Nursery_summary"
           ' The shared summary builder is given the three renamed tables, so these names must not
           ' change.
           ReportCommon.winGenerateSummaryTable(ds, "BabyInfo", "DB_Inp_summary", "DB_Outp_summary")
           winGenerateMethodDescTable(ds, "method", isMethodDescIncluded)

           ' True only when BabyInfo has at least one row.
           ResultsPresentInDataSet = CBool(IIf(ds.Tables(2).Rows.Count > 0, True, False))

           Return (ds)
       End Function
       Public Overrides Function getReportDDL() As DataSet
           Dim ds As DataSet
           Dim status_adapter As SqlDataAdapter
           Dim i, count As Integer

           ds = ReportCommon.getReportDDL(ConnectionString)

           ' The procedure call is written as text with both identifiers quoted inline.
           status_adapter = New SqlDataAdapter("procReportStatusDDL '" & ProtocolID.ToString & "', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652'", ConnectionString)
           status_adapter.Fill(ds, "status")
           i = 0
           ' The last valid index, which is -1 on an empty table and skips the loop.
           count = ds.Tables("status").Rows.Count - 1
           Do While i <= count
               ' Every row checked must hold a Guid in code. DBNull there throws
               ' InvalidCastException.
               If CType(ds.Tables("status").Rows.Item(i)("code"), Guid).Equals(New Guid("A1D54BAB-E500-0000-0000-000000000069")) Then
                   ds.Tables("status").Rows.RemoveAt(i)
                   ' Exiting at once keeps the stale count from indexing past the removed row. It
                   ' also limits removal to the first match.
                   Exit Do
               End If
               i = i + 1
           Loop
           i = 0
           count = ds.Tables("status").Rows.Count - 1
           Do While i <= count
               ' The second code is removed the same way. count is recomputed first because the
               ' table may be one row shorter.
               If CType(ds.Tables("status").Rows.Item(i)("code"), Guid).Equals(New Guid("A1D54BAB-E500-0000-0000-00000000006A")) Then
                   ds.Tables("status").Rows.RemoveAt(i)
                   Exit Do
               End If
               i = i + 1
           Loop

           Return (ds)
       End Function

       ''' <summary>
       ''' Stays False until a winRun call reaches its final step.
       ''' </summary>
       Private ResultsPresentInDataSet As Boolean = False
       Public ReadOnly Property ResultsPresentInReportData() As Boolean
           Get
               Return (ResultsPresentInDataSet)
           End Get
       End Property
   End Class
