Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Reflection

''' <summary>
''' Builds the facility flow summary in three stages. First it loads and caches the expected row
''' labels for inpatient, outpatient and evaluation counts. Then it runs the summary procedure for
''' the current grouping and rebuilds each count table so every facility has one row per expected
''' label, in the expected order. Finally it turns those rows, by position, into one totals row per
''' facility in the typed DSHospitalSummary.
''' </summary>
Public Class HospitalSummary
        Inherits HiTrack_4_Reports.IReport

        Dim mGroupByOption As GROUP_BY_OPTION
        Dim mGroupID As Guid
        '....................Private Class Variables and Objects.............................
        Private hospitalSummaryMetaData As DataSet

        ''' <summary>
        ''' Set by Run and True when the g_or_f table has at least one row.
        ''' </summary>
        Private ResultsPresentInDataSet As Boolean = False

        Public Overloads Overrides ReadOnly Property ReportName() As String
            Get
                Return "hospitalsummary.pdf"
            End Get
        End Property

        Public Sub New(ByVal conn As String)
            MyBase.New(conn)
        End Sub

        Public Overloads Overrides Sub SetExplanationText(ByRef ExplanationSection As Section)
            ' Unsuppressing the section makes the explanation visible.
            ExplanationSection.SectionFormat.EnableSuppress = False
            ' set report criteria to the criteria text
            Dim textObj As TextObject = DirectCast(ExplanationSection.ReportObjects("txtExplanation"), TextObject)
            textObj.Text = "This report lets screening program coordinators see the 'flow' of kids through a Two Stage screening protocol and functions in a similar manner to the Flow Chart.  On this report each row of numbers and percentages represents a facility grouped as either a Birthing or Screening location followed by an 'All Facilities' total at the end of the report.  "

        End Sub
        '..........................Public Methods...........................
#Region "Public Properties and Methods"

        ''' <summary>
        ''' Only read by Run, so changing it afterwards has no effect on a dataset that was already
        ''' returned.
        ''' </summary>
        Public Property GroupBy() As GROUP_BY_OPTION
            Get
                Return mGroupByOption
            End Get
            Set(ByVal Value As GROUP_BY_OPTION)
                mGroupByOption = Value
            End Set
        End Property

        Public Property GroupID() As Guid
            Get
                Return mGroupID
            End Get
            Set(ByVal Value As Guid)
                mGroupID = Value
            End Set
        End Property

        ''' <summary>
        ''' Loads the label lists once per instance and caches them in hospitalSummaryMetaData. The
        ''' three tables give the order that OrderResults imposes and that the calculateCount
        ''' methods depend on by index.
        ''' </summary>
        Private Sub GetMetaDataForHospitalSummary()
            ' A cached copy means the database is not queried again.
            If Not Me.hospitalSummaryMetaData Is Nothing Then
                Exit Sub
            End If

            ' The field is assigned before Fill so the Fill target exists. If Fill fails, the
            ' field is reset so a later call retries instead of seeing an empty cache.
            Me.hospitalSummaryMetaData = New DataSet

            Dim sql_cmd As SqlClient.SqlCommand
            Dim sql_conn As SqlClient.SqlConnection

            sql_conn = New SqlClient.SqlConnection()
            sql_conn.ConnectionString = Me.ConnectionString

            Dim da As New SqlClient.SqlDataAdapter()

            sql_cmd = New SqlClient.SqlCommand()
            sql_cmd.CommandText = "procGetHospitalSummaryMetaData"
            sql_cmd.CommandType = CommandType.StoredProcedure
            sql_cmd.CommandTimeout = Me.LongCommandTimeout
            sql_cmd.Connection = sql_conn
            da.SelectCommand = sql_cmd
            Try
                da.Fill(hospitalSummaryMetaData)
            Catch ex As Exception
                ' Without this reset, the early exit above would keep an empty DataSet, and the
                ' table renames would fail on every later run.
                Me.hospitalSummaryMetaData = Nothing
                Throw New Exception("Cannot Get Meta Data For Hitrack: " + ex.Message)
            End Try

            ' Tables are named by position: inpatient, outpatient, then evaluation labels.
            hospitalSummaryMetaData.Tables(0).TableName = "InpScreening"
            hospitalSummaryMetaData.Tables(1).TableName = "OutpScreening"
            hospitalSummaryMetaData.Tables(2).TableName = "Evaluation"
        End Sub
        ''' <summary>
        ''' Flow: check the clause length, make sure the metadata is loaded, run the procedure, pad
        ''' and reorder the three count tables per facility or group, then compute one totals row
        ''' per id in each result table of the typed dataset. The criteria tables are added last.
        ''' </summary>
        Public Overloads Overrides Function Run(ByVal strWhereClause As String, _
                ByVal isContactIncluded As String, ByVal isMethodDescIncluded As Boolean, _
                ByVal isMCROnly As String, ByVal sortByColumnName As String, _
                ByVal facilityName As String, ByVal sortByDisplayName As String, _
                ByVal dsCriteria As DataSet, ByVal dsAdvCriteria As DataSet) As DataSet

            Dim sql_cmd As SqlClient.SqlCommand
            Dim sql_conn As SqlClient.SqlConnection


            Dim ds As New DataSet("HiTrackReport")

            ' strWhereClause must not be Nothing. Clauses at or over the base-class limit are
            ' refused before any database call.
            If strWhereClause.Length >= WHERECLAUSE_MAXLENGTH Then
                Throw New Exceptions.QueryTooComplex
            End If
            ' This must run before OrderResults, which reads the cached label tables.
            GetMetaDataForHospitalSummary()

            sql_conn = New SqlClient.SqlConnection()
            sql_conn.ConnectionString = Me.ConnectionString

            Dim da As New SqlClient.SqlDataAdapter()

            sql_cmd = New SqlClient.SqlCommand()
            sql_cmd.CommandText = "procHospitalSummaryReport"

            sql_cmd.Parameters.Add("@whereClause", SqlDbType.NVarChar, 3500).Value = strWhereClause
            ' The enum value is sent as a TinyInt.
            sql_cmd.Parameters.Add("@GROUP_MODE", SqlDbType.TinyInt, 1).Value = mGroupByOption
            sql_cmd.Parameters.Add("@GROUP_ID", SqlDbType.UniqueIdentifier, 16).Value = mGroupID
            sql_cmd.CommandType = CommandType.StoredProcedure
            sql_cmd.CommandTimeout = Me.LongCommandTimeout
            sql_cmd.Connection = sql_conn
            da.SelectCommand = sql_cmd
            Try
                da.Fill(ds)
            Catch ex As Exception
                Throw New Exception("could not fill: " + ex.Message)
            End Try


            ' Result sets are mapped by position. The fourth one lists the ids and names of the
            ' groups or facilities being reported.
            ds.Tables(0).TableName = "InpCount"
            ds.Tables(1).TableName = "OutpCount"
            ds.Tables(2).TableName = "EvalCount"
            ds.Tables(3).TableName = "g_or_f"

            Dim dsHospitalSummary As New DSHospitalSummary
            ' Constraints are disabled so rows can be added to the typed tables in any order
            ' without constraint checks.
            dsHospitalSummary.EnforceConstraints = False

            ' In grouped mode, ReportCommon adds any facility of the group that is missing from
            ' g_or_f, using FacilityID and the ID and NAME columns. Those facilities then get zero
            ' rows from OrderResults.
            If Not Me.mGroupByOption = GROUP_BY_OPTION.NO_GROUP Then
                'handle union problem here
                ReportCommon.AddMissingFacilitiesForFacilityGroup(ds.Tables("g_or_f"), "ID", "NAME", Me.FacilityID, Me.ConnectionString)
            End If

            Dim dbInpScreening, dbOutpScreening As DataTable
            Dim dbEval As DataTable
            Dim index As Short
            Dim g_or_f_id As System.Guid
            'before calculating count, reorder the results
            dbInpScreening = ds.Tables("InpCount").Clone()
            dbOutpScreening = ds.Tables("OutpCount").Clone()
            dbEval = ds.Tables("EvalCount").Clone()

            ' For each id in g_or_f, each count table gets one row per metadata label. Labels with
            ' no result get a count of 0.
            For index = 0 To ds.Tables("g_or_f").Rows.Count - 1
                g_or_f_id = CType(ds.Tables("g_or_f").Rows(index)("id"), Guid)
                'handle the union by left joining the facilities missing in the result set
                OrderResults(g_or_f_id, ds.Tables("InpCount"), Me.hospitalSummaryMetaData.Tables("InpScreening"), dbInpScreening)
                OrderResults(g_or_f_id, ds.Tables("OutpCount"), Me.hospitalSummaryMetaData.Tables("OutpScreening"), dbOutpScreening)
                OrderResults(g_or_f_id, ds.Tables("EvalCount"), Me.hospitalSummaryMetaData.Tables("Evaluation"), dbEval)
            Next

            ' The raw tables must be removed before the clones are added, because the clones carry
            ' the same table names and a DataSet does not allow duplicate names.
            ds.Tables.Remove("InpCount")
            ds.Tables.Remove("OutpCount")
            ds.Tables.Remove("EvalCount")

            ds.Tables.Add(dbInpScreening)
            ds.Tables.Add(dbOutpScreening)
            ds.Tables.Add(dbEval)


            ' At this point every id has a full, ordered block of rows, so the calculate methods
            ' can read fixed positions. The g_or_f row is copied first so the totals rows have a
            ' matching facility row.
            For index = 0 To ds.Tables("g_or_f").Rows.Count - 1
                g_or_f_id = CType(ds.Tables("g_or_f").Rows(index)("id"), Guid)
                dsHospitalSummary.Tables("g_or_f").Rows.Add(ds.Tables("g_or_f").Rows(index).ItemArray)
                calculateCountForInpScreening(dsHospitalSummary, ds, g_or_f_id)
                calculateCountForOutpScreening(dsHospitalSummary, ds, g_or_f_id)
                calculateCountForEval(dsHospitalSummary, ds, g_or_f_id)
            Next


            ' Copies the criteria and advanced criteria into the returned typed dataset.
            ReportCommon.winProcessCriteriaAndAdvCriteriaTable(CType(dsHospitalSummary, DataSet), dsCriteria, dsAdvCriteria)
            Me.ResultsPresentInDataSet = IIf(ds.Tables("g_or_f").Rows.Count > 0, True, False)
            Return dsHospitalSummary

        End Function
        ''' <summary>
        ''' Appends one block to updateTable for a single id. It first adds a zero-count row for
        ''' every description label, in description order, then copies bcount from each matching
        ''' result row. Results must come in the same relative order as the descriptions, because
        ''' the search position only moves forward. For example, with descriptions A, B, C and
        ''' results B=5, C=2, the rows become A=0, B=5, C=2. With results C, B, C matches at
        ''' position 2 and the search for B starts at 3, which raises the exception.
        ''' </summary>
        Private Sub OrderResults(ByVal g_or_f_id As Guid, ByVal dsResults As DataTable, ByVal descriptions As DataTable, ByRef updateTable As DataTable)
            Dim index, calculation_index As Integer
            Dim strFilter As String
            Dim selectResult() As DataRow
            Dim interim(descriptions.Rows.Count - 1) As DataRow
            Dim start_index As Integer
            Dim label As String
            Dim emptyResult As DataRow

            ' The filter compares the g_or_f_id column with the Guid's string form.
            strFilter = "g_or_f_id = '" & g_or_f_id.ToString() & "'"

            selectResult = dsResults.Select(strFilter)

            ' insert 'missing' group_by items (though they appear in group order)
            'prepopulate the updateTable with zero counts for each result in the descriptions
            index = 0
            ' updateTable already holds the blocks of earlier ids, so this id's rows start at the
            ' current row count.
            start_index = updateTable.Rows.Count
            For index = 0 To descriptions.Rows.Count - 1
                label = descriptions.Rows(index).Item("label")
                emptyResult = updateTable.NewRow()
                emptyResult("label") = label
                emptyResult("bcount") = 0
                emptyResult("g_or_f_id") = g_or_f_id
                updateTable.Rows.Add(emptyResult)
            Next


            ' The search position is shared across all result rows for this id and is never
            ' rewound between them.
            index = 0
            For calculation_index = 0 To selectResult.Length - 1
                Dim label_of_result As String, label_of_description As String
                Dim match As Boolean = False
                label_of_result = selectResult(calculation_index).Item("label")
                Do
                    'still going through the rows
                    ' get the label for the corresponding index
                    label_of_description = descriptions.Rows(index).Item("label")
                    ' if equal then mark as match and copy the row
                    ' else, continue the inner loop
                    match = label_of_result = label_of_description
                    If match Then
                        ' Overwrites the placeholder zero at the same offset inside this id's
                        ' block.
                        updateTable.Rows(start_index + index)("bcount") = selectResult(calculation_index).Item("bcount")
                    End If
                    index = index + 1
                    ' This is reached when a result label matches none of the remaining
                    ' descriptions.
                    If match = False And index >= descriptions.Rows.Count Then
                        Throw New Exception("Descriptions do not match for the rows returned")
                    End If

                Loop Until match = True
            Next

        End Sub

        ''' <summary>
        ''' Reads the ordered block for one id by fixed position: deceased, passed, referred and
        ''' inconclusive first, then every later label added into "not screened". For example,
        ''' counts 1, 50, 3, 2, 4, 5 give testTotal 55, notscreened_total 9 and Total 65. The block
        ''' must contain at least four rows, or the index reads fail.
        ''' </summary>
        Private Sub calculateCountForInpScreening(ByRef dsHospitalSummary As DSHospitalSummary, ByRef ds As DataSet, ByVal g_or_f_id As System.Guid)
            Const DECEASED_INDEX = 0
            Const PASSED_INDEX = 1
            Const REFERRED_INDEX = 2
            Const INCONCLUSIVE_INDEX = 3
            Const CALCULATION_START_INDEX = INCONCLUSIVE_INDEX + 1

            ' grab the major variables (referred,inconclusive ... ) and grab deceased too
            Dim deceased As Long
            Dim inconclusive As Long
            Dim referred As Long
            Dim passed As Long

            Dim result_index As Integer
            Dim notscreened_total As Long
            Dim row As DataRow
            Dim strFilter As String
            Dim selectResult() As DataRow

            strFilter = "g_or_f_id = '" & g_or_f_id.ToString() & "'"

            selectResult = ds.Tables("InpCount").Select(strFilter)
            deceased = selectResult(DECEASED_INDEX).Item("bcount")
            passed = selectResult(PASSED_INDEX).Item("bcount")
            referred = selectResult(REFERRED_INDEX).Item("bcount")
            inconclusive = selectResult(INCONCLUSIVE_INDEX).Item("bcount")

            ' Calculate those not screened, total, and testTotal
            Dim testTotal, total As Long

            ' Counts babies with a test result.
            testTotal = passed + referred + inconclusive
            notscreened_total = 0
            ' Every row after the first four counts as not screened, whatever its label.
            For result_index = CALCULATION_START_INDEX To selectResult.Length - 1
                notscreened_total = notscreened_total + CType(selectResult(result_index).Item("bcount"), Integer)
            Next
            'calculate grand total
            total = testTotal + deceased + notscreened_total

            row = dsHospitalSummary.Tables("InpResults").NewRow()
            row("Passed") = passed
            row("Deceased") = deceased
            row("Referred") = referred
            row("Inconclusive") = inconclusive
            row("NotScreened") = notscreened_total
            row("Total") = total
            row("g_or_f_id") = g_or_f_id
            dsHospitalSummary.Tables("InpResults").Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Reads positions 0 to 3 as passed, inconclusive, referred and not-screened, and sums
        ''' positions 4 onward separately. The report has no separate inconclusive column: position
        ''' 1 and position 3 are folded into Referred. For example, counts 40, 2, 3, 1, 5 give
        ''' Referred 6, NotScreened 5 and Total 51.
        ''' </summary>
        Private Sub calculateCountForOutpScreening(ByRef dsHospitalSummary As DSHospitalSummary, ByRef ds As DataSet, ByVal g_or_f_id As System.Guid)
            Dim notscreened_total As Integer
            Const PASSED_INDEX = 0, INCONCLUSIVE_INDEX = 1, REFERRED_INDEX = 2, NOT_SCREENED_INDEX = 3, CALCULATION_START_INDEX = NOT_SCREENED_INDEX + 1
            ' Append row to add new counts at end of ds

            Dim passed As Integer
            Dim inconclusive As Integer
            Dim referred As Integer
            Dim notScreened As Integer

            Dim result_index As Integer


            notscreened_total = 0
            Dim row As DataRow
            Dim strFilter As String
            Dim selectResult() As DataRow

            strFilter = "g_or_f_id = '" & g_or_f_id.ToString() & "'"

            selectResult = ds.Tables("OutpCount").Select(strFilter)
            passed = selectResult(PASSED_INDEX).Item("bcount")
            inconclusive = selectResult(INCONCLUSIVE_INDEX).Item("bcount")
            referred = selectResult(REFERRED_INDEX).Item("bcount")
            notScreened = selectResult(NOT_SCREENED_INDEX).Item("bcount")


            For result_index = CALCULATION_START_INDEX To selectResult.Length - 1
                notscreened_total = notscreened_total + CType(selectResult(result_index).Item("bcount"), Integer)
            Next

            row = dsHospitalSummary.Tables("OutpResults").NewRow()
            row("Passed") = passed
            ' Position 3 is included in Referred here, not in the NotScreened column.
            row("Referred") = inconclusive + notScreened + referred
            row("NotScreened") = notscreened_total
            ' Every counted row appears exactly once, so Total equals Passed plus Referred plus
            ' NotScreened.
            row("Total") = passed + inconclusive + notscreened_total + notScreened + referred
            row("g_or_f_id") = g_or_f_id
            dsHospitalSummary.Tables("OutpResults").Rows.Add(row)

        End Sub

        ''' <summary>
        ''' Reads position 0 as normal hearing, position 5 as in process and position 6 as confirmed
        ''' loss, and sums positions 1 to 4 as not evaluated. Rows after position 6 are not counted.
        ''' For example, counts 30, 1, 2, 3, 4, 5, 6 give NotEvaluated 10 and Total 51.
        ''' </summary>
        Private Sub calculateCountForEval(ByRef dsHospitalSummary As DSHospitalSummary, ByRef ds As DataSet, ByVal g_or_f_id As System.Guid)
            Const NORMAL_HEARING_INDEX = 0, CONFIRMED_LOSS_INDEX = 6, INPROCESS_INDEX = 5, CALCULATION_STARTINDEX = 1, CALCULATION_ENDINDEX = 4

            ' Append row to add new counts at end of ds

            Dim normalHearing As Integer
            Dim confirmedLoss As Integer
            Dim inProcess As Integer
            Dim index As Integer
            Dim notEvaluated As Integer


            notEvaluated = 0
            Dim row As DataRow
            Dim strFilter As String
            Dim selectResult() As DataRow

            strFilter = "g_or_f_id = '" & g_or_f_id.ToString() & "'"

            selectResult = ds.Tables("EvalCount").Select(strFilter)

            normalHearing = selectResult(NORMAL_HEARING_INDEX).Item("bcount")
            inProcess = selectResult(INPROCESS_INDEX).Item("bcount")
            confirmedLoss = selectResult(CONFIRMED_LOSS_INDEX).Item("bcount")

            'case normal hearing handled, prepare not evaluated
            For index = CALCULATION_STARTINDEX To CALCULATION_ENDINDEX
                notEvaluated = notEvaluated + CType(selectResult(index).Item("bcount"), Integer)
            Next

            ' Total covers only positions 0 to 6.
            Dim total As Integer = normalHearing + inProcess + confirmedLoss + notEvaluated

            row = dsHospitalSummary.Tables("HearingStatusResults").NewRow()
            row("NormalHearing") = normalHearing
            row("NotEvaluated") = notEvaluated
            row("InProcess") = inProcess
            row("ConfirmedLoss") = confirmedLoss
            row("Total") = total
            row("g_or_f_id") = g_or_f_id
            dsHospitalSummary.Tables("HearingStatusResults").Rows.Add(row)

        End Sub

        Public Overrides Function getReportDDL() As DataSet
            ' Supplies the shared dropdown data only.
            Return ReportCommon.getReportDDL(Me.ConnectionString)
        End Function
        ''' <summary>
        ''' Reflects only the most recent Run call.
        ''' </summary>
        ReadOnly Property ResultsPresentInReportData() As Boolean
            Get
                Return Me.ResultsPresentInDataSet
            End Get
        End Property

#End Region


    End Class
