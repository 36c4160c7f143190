Imports System.Data.SqlClient
Imports HiTrackTools
Imports HiTrack_4_BL
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Builds the data for a Crystal Reports quarterly summary. Generate fills a typed
''' DSQuarterlyReport in three stages. It reads per-quarter counts from the database, lays them out
''' in a fixed label order taken from cached metadata, then derives actual and expected figures for
''' each g_or_f id. Fields hold the metadata, the four quarter conditions and the running per-id
''' totals that the calculate methods share, so their order of calls matters.
''' </summary>
Public Class QuarterlyHospitalReport
    Inherits IReport


    'Stores the summary report metadata
    Dim quarterlyReportMetaData As DataSet

    ''' <summary>
    ''' The four tables below are keyed by g_or_f id. Each holds a total summed over the four
    ''' quarters by calculateCountForInpAndOutpScreening and later read by calculateIPDeceased,
    ''' calculateIPNoInfo and calculateCountForEval.
    ''' </summary>
    Dim deceasedIPCountForEachFacility As New Hashtable
    Dim deceasedOPCountForEachFacility As New Hashtable
    Dim totalBirthCountForEachFacility As New Hashtable
    Dim noInfoIPCountForEachFacility As New Hashtable

    '4 elements, one where condition for each quarter
    Dim quarter_condition(3) As String

    ''' <summary>
    ''' Stays False until Generate has run, and after that reflects only the most recent call.
    ''' </summary>
    Dim ResultsPresentInDataSet As Boolean = False

    ''' <summary>
    ''' Hands the connection string to the base class, and every database call below reads it back
    ''' through ConnectionString.
    ''' </summary>
    Public Sub New(ByVal conn As String)
        MyBase.New(conn)
    End Sub


    ''' <summary>
    ''' A fixed output file name that does not depend on any input.
    ''' </summary>
    Public Overrides ReadOnly Property ReportName() As String
        Get
            Return "quarterly_report.pdf"
        End Get
    End Property

    ''' <summary>
    ''' This and the following read-only properties return fixed explanation text.
    ''' SetExplanationText is the only code shown that places them into the report.
    ''' </summary>
    Private ReadOnly Property IPScreenedExplanation() As String
        Get
            Return "Actual:  IP Pass + IP Refer + IP Inconclusive,  Expected: Total Babies - IP Refused - IP Deceased"
        End Get
    End Property

    Private ReadOnly Property IPPassExplanation() As String
        Get
            Return "Actual:  IP Pass,  Expected:  IP Pass + IP Refer + IP Inconclusive (Same as Actual 'Screened')"
        End Get
    End Property

    Private ReadOnly Property NoInfoExplanation() As String
        Get
            Return "Totals grouped by facility are shown for infants who have no information."
        End Get
    End Property

    Private ReadOnly Property DeceasedExplanation() As String
        Get
            Return "Totals grouped by facility are shown for infants who are marked as Deceased during the IP stage."
        End Get
    End Property

    Private ReadOnly Property OPScreenedExplanation() As String
        Get
            Return "Actual:  OP Refer + OP Pass + 'No Scrn ->Dx' + OP Inconclusive,  " & _
                   "Expected:  IP Referred + IP Inconclusive + Missed + IP No-Info - OP Deceased.  " & _
                   "(Notes:  This does not include IP Transferred, allowing individual hospitals to " & _
                   "possibly show more than 100%.  Also, note that 'No Scrn -> Dx' is included to " & _
                   "account for infants with atypical evaluation.)"
        End Get
    End Property

    Private ReadOnly Property ReferredForDxExplanation() As String
        Get
            Return "Actual:  Total Recommended for Evaluation (Includes Atypical Dx),  Expected:  Total Babies - IP Deceased - OP Deceased"
        End Get
    End Property

    Private ReadOnly Property OtherDxExplanation() As String
        Get
            Return "These numbers equal totals for each respective Hearing Status section based on the Flow Chart categories."
        End Get
    End Property

    Private ReadOnly Property NoFollowUp() As String
        Get
            Return "This number includes infants from the following categories: Need to Locate, Refused, " & _
                   "Deceased, and Follow-up Discontinued."
        End Get
    End Property

    ''' <summary>
    ''' Loads three label tables, for inpatient, outpatient and evaluation, whose row order sets the
    ''' order of the report's rows. The load happens once per instance; later calls reuse the cached
    ''' DataSet.
    ''' </summary>
    Private Sub GetMetaDataForQuarterlyReport()

        ' If already loaded, no need to do that again
        If quarterlyReportMetaData IsNot Nothing Then
            ' Caching works because a failed load resets the field to Nothing, so the next call
            ' tries again instead of using a half-filled set.
            Return
        End If

        ' Instantiate a new DataSet object
        quarterlyReportMetaData = New DataSet

        Dim conn As SqlConnection
        Dim Cmd As SqlCommand

        ' Instantiate a new SQLConnection object
        conn = New SqlConnection
        ' Set the ConnectionString property
        conn.ConnectionString = ConnectionString

        ' Instantiate a new SQLDataAdapter object and declare vars
        Dim da As New SqlDataAdapter
        ' No explicit Open is needed, because SqlDataAdapter.Fill opens a closed connection itself
        ' and closes it again afterwards.
        Cmd = New SqlCommand

        Cmd.CommandText = "procGetHospitalSummaryMetaData"
        Cmd.CommandType = CommandType.StoredProcedure
        Cmd.CommandTimeout = LongCommandTimeout
        Cmd.Connection = conn
        da.SelectCommand = Cmd
        Try
            da.Fill(quarterlyReportMetaData)

            'Set Table Names
            quarterlyReportMetaData.Tables(0).TableName = "InpScreening"
            ' The tables are named by position, so the stored procedure must return at least three
            ' result sets in exactly this order.
            quarterlyReportMetaData.Tables(1).TableName = "OutpScreening"
            quarterlyReportMetaData.Tables(2).TableName = "Evaluation"

        Catch ex As Exception

            quarterlyReportMetaData = Nothing
            Throw New Exception("Cannot Get Meta Data: " & ex.Message)
        End Try

    End Sub

    Private Function CreateQuarterTableStructure() As DataTable

        Dim quarter As New DataTable("quarter")

        Dim number_column = New DataColumn("number", GetType(Integer))
        Dim month_1_column = New DataColumn("month_1", GetType(String))
        Dim month_2_column = New DataColumn("month_2", GetType(String))
        Dim month_3_column = New DataColumn("month_3", GetType(String))

        quarter.Columns.Add(number_column)
        quarter.Columns.Add(month_1_column)
        quarter.Columns.Add(month_2_column)
        quarter.Columns.Add(month_3_column)

        Return quarter

    End Function

    'Dummy function
    Public Overrides Function Run(ByVal strWhereClause As String, _
                                  ByVal isContactIncluded As String, _
                                  ByVal isMethodDescIncluded As Boolean, _
                                  ByVal isMCROnly As String, _
                                  ByVal sortByColumnName As String, _
                                  ByVal facilityName As String, _
                                  ByVal sortByDisplayName As String, _
                                  ByVal dsCriteria As DataSet, _
                                  ByVal dsAdvCriteria As DataSet) _
                                  As DataSet

        ' Every call throws, whatever its arguments; this class produces its report data through
        ' Generate instead.
        Throw New Exception("This method is provided only since it inherits IReport interface")

    End Function
    ''' <summary>
    ''' Creates the data structure containing the data that is used within the Crystal Reports file.
    ''' </summary>
    ''' <param name="strWhereClause">Conditions for the report and the stored procedure.</param>
    ''' <param name="start_date">Start date of the report.</param>
    ''' <returns>DataSet</returns>
    Public Function Generate(ByVal strWhereClause As String, _
                             ByVal start_date As DateTime, _
                             ByVal groupByOption As GROUP_BY_OPTION, _
                             ByVal groupID As Guid, _
                             ByVal dsCriteria As DataSet, _
                             ByVal dsAdvCriteria As DataSet) _
                             As DataSet


        Dim conn As SqlConnection
        ' Instantiate a new SQLCommand object and declare vars
        Dim Cmd As SqlCommand

        Dim ds As New DataSet("HiTrackReport")
        Dim dsQuarterlyReport As DSQuarterlyReport


        Dim inp_screened_table As DataTable
        Dim outp_screened_table As DataTable
        Dim eval_table As DataTable
        Dim current_g_or_f_id As Guid

        Dim QuarterCounter As Integer

        Dim temp_g_or_f_table As DataTable

        'Get the metadata for the quarterly report (If there is already existing the metadata
        'then it will not execute 
        If (strWhereClause.Length >= WHERECLAUSE_MAXLENGTH) Then
            ' An over-long filter is rejected before the metadata is loaded or any database call
            ' is made.
            Throw New Exceptions.QueryTooComplex()
        End If

        ' The metadata must be present before the loop below, because the label order drives the
        ' layout. The quarter conditions are then rebuilt into the shared field for this call.
        GetMetaDataForQuarterlyReport()

        'Set the start and end dates
        SetQuarterConditions(start_date)

        ' Instantiate a new SqlConnection object

        conn = New SqlConnection
        ' Set the ConnectionString property
        conn.ConnectionString = ConnectionString
        ' Instantiate a new SQLDataAdapter object and declare vars
        Dim da As New SqlDataAdapter
        Cmd = New SqlCommand

        'Set the command text(stored procedure name) and parameters

        Cmd.CommandText = "procQuarterlySummaryReport"
        ' The caller's filter and the four birth-date conditions built by SetQuarterConditions are
        ' passed as text for the stored procedure to apply.
        Cmd.Parameters.Add("@whereClause", SqlDbType.NVarChar, 3500).Value = strWhereClause
        Cmd.Parameters.Add("@QUARTER1_CONDITION", SqlDbType.VarChar, 150).Value = quarter_condition(0)
        Cmd.Parameters.Add("@QUARTER2_CONDITION", SqlDbType.VarChar, 150).Value = quarter_condition(1)
        Cmd.Parameters.Add("@QUARTER3_CONDITION", SqlDbType.VarChar, 150).Value = quarter_condition(2)
        Cmd.Parameters.Add("@QUARTER4_CONDITION", SqlDbType.VarChar, 150).Value = quarter_condition(3)

        ' The enum value is sent as a tiny integer. GROUP_ID travels with it, so a single
        ' procedure serves both grouped and ungrouped runs.
        Cmd.Parameters.Add("@GROUP_MODE", SqlDbType.TinyInt, 1).Value = groupByOption
        Cmd.Parameters.Add("@GROUP_ID", SqlDbType.UniqueIdentifier, 16).Value = groupID

        Cmd.CommandType = CommandType.StoredProcedure
        Cmd.CommandTimeout = LongCommandTimeout
        Cmd.Connection = conn
        da.SelectCommand = Cmd

        Try
            ' Any database failure is rethrown with only its message kept, and the rest of
            ' Generate is skipped.
            da.Fill(ds)
        Catch ex As Exception
            Throw New Exception("could not fill: " & ex.Message)
        End Try


        ' The four result sets are named by position, and the last one lists the g_or_f ids that
        ' the report will contain.
        ds.Tables(0).TableName = "InpCount"
        ds.Tables(1).TableName = "OutpCount"
        ds.Tables(2).TableName = "EvalCount"
        ds.Tables(3).TableName = "g_or_f"

        dsQuarterlyReport = New DSQuarterlyReport
        ' Constraints on the typed DataSet are switched off so that rows can be added to its
        ' tables independently, in any order.
        dsQuarterlyReport.EnforceConstraints = False

        ' Clone copies only the schema and table names, so each clone starts empty but is still
        ' called InpCount, OutpCount or EvalCount.
        inp_screened_table = ds.Tables("InpCount").Clone
        outp_screened_table = ds.Tables("OutpCount").Clone
        eval_table = ds.Tables("EvalCount").Clone

        'Supply the missed facilities returned by the sp
        If groupByOption <> GROUP_BY_OPTION.NO_GROUP Then
            ' The g_or_f table itself, not a copy, is passed here, so both loops below see any
            ' rows this call adds.
            temp_g_or_f_table = ds.Tables("g_or_f")
            ReportCommon.AddMissingFacilitiesForFacilityGroup(temp_g_or_f_table, _
                                                              "ID", _
                                                              "NAME", _
                                                              FacilityID, _
                                                              Me.ConnectionString)
        End If

        'Calculate and set the pass count in inp_screened_table
        For i As Int16 = 0 To ds.Tables("g_or_f").Rows.Count - 1 Step 1

            ' An id that has no result rows still gets its full set of zero-count rows from the
            ' two ordering methods.
            current_g_or_f_id = CType(ds.Tables("g_or_f").Rows(i).Item("id"), Guid)

            ' For each id, the inpatient and outpatient clones receive one row per metadata label
            ' per quarter, and the evaluation clone receives one row per label.
            OrderResultsForEachQuarter(current_g_or_f_id, ds.Tables("InpCount"), quarterlyReportMetaData.Tables("InpScreening"), inp_screened_table)

            OrderResultsForEachQuarter(current_g_or_f_id, ds.Tables("OutpCount"), quarterlyReportMetaData.Tables("OutpScreening"), outp_screened_table)

            OrderResults(current_g_or_f_id, ds.Tables("EvalCount"), quarterlyReportMetaData.Tables("Evaluation"), eval_table)

        Next i
        ' The raw tables are swapped for the reordered clones. Since the clones carry the same
        ' names, the calculate methods read ordered, zero-filled rows through
        ' ds.Tables("InpCount") and the others.
        ds.Tables.Remove("InpCount")
        ds.Tables.Remove("OutpCount")
        ds.Tables.Remove("EvalCount")

        ds.Tables.Add(inp_screened_table)
        ds.Tables.Add(outp_screened_table)
        ds.Tables.Add(eval_table)

        ' The running totals are reset here so that a second Generate on the same instance does
        ' not add to the first call's figures.
        deceasedIPCountForEachFacility.Clear()
        deceasedOPCountForEachFacility.Clear()
        totalBirthCountForEachFacility.Clear()
        noInfoIPCountForEachFacility.Clear()

        ' The Int16 counters in these loops overflow once there are more than 32,767 g_or_f rows.
        For FacilityCounter As Int16 = 0 To ds.Tables("g_or_f").Rows.Count - 1 Step 1
            current_g_or_f_id = CType(ds.Tables("g_or_f").Rows(FacilityCounter).Item("id"), Guid)

            ' The g_or_f row is copied by value through ItemArray, because a DataRow cannot belong
            ' to two tables.
            dsQuarterlyReport.Tables("g_or_f").Rows.Add(ds.Tables("g_or_f").Rows(FacilityCounter).ItemArray())
            ' Hashtable.Add throws on a key that is already present, so a g_or_f id repeated in
            ' the result stops the report.
            deceasedIPCountForEachFacility.Add(current_g_or_f_id, 0)

            deceasedOPCountForEachFacility.Add(current_g_or_f_id, 0)
            totalBirthCountForEachFacility.Add(current_g_or_f_id, 0)
            noInfoIPCountForEachFacility.Add(current_g_or_f_id, 0)

            ' All four quarter calls must run before the three calls below, because those calls
            ' read the totals that these calls accumulate.
            For QuarterCounter = 1 To 4 Step 1
                calculateCountForInpAndOutpScreening(dsQuarterlyReport, ds, current_g_or_f_id, QuarterCounter)
            Next QuarterCounter
            calculateIPDeceased(dsQuarterlyReport, current_g_or_f_id)
            calculateIPNoInfo(dsQuarterlyReport, current_g_or_f_id)
            calculateCountForEval(dsQuarterlyReport, ds, current_g_or_f_id)

        Next FacilityCounter

        ' A single row of twelve month labels is written, starting from start_date.
        Me.PopulateQuarterTable(dsQuarterlyReport.Tables("quarter"), start_date)

        'Process dsCriteria for window printing
        ReportCommon.winProcessCriteriaAndAdvCriteriaTable(dsQuarterlyReport, dsCriteria, dsAdvCriteria)


        'set the value for the global variable ResultsPresentInDataSet based on the number of rows 
        '  in g_or_f table
        ResultsPresentInDataSet = IIf(dsQuarterlyReport.Tables("g_or_f").Rows.Count > 0, True, False)

        ' ResultsPresentInReportData now reports whether any g_or_f rows were produced.
        Return dsQuarterlyReport

    End Function

    ''' <summary>
    ''' This method takes in data returned from the database, which is ordered by the related table's primary key and thus in
    ''' a different order than we want to present in our report, and then re-structures it in the way we want it to display
    ''' </summary>
    Private Sub OrderResultsForEachQuarter(ByVal g_or_f_id As Guid, _
                                ByVal dsResults As DataTable, _
                                ByVal descriptions As DataTable, _
                                ByRef updateTable As DataTable)

        Dim i As Integer = 0


        Dim filterString As String
        Dim rows() As DataRow

        Dim j As Integer
        ' Rows for this id are appended after rows that earlier ids have already placed in
        ' updateTable, so this offset marks where this id's block begins.
        Dim rowCounter As Integer = updateTable.Rows.Count


        ' The block is laid out label by label in metadata order and quarters 1 to 4 within each
        ' label. With 8 labels this gives 32 rows, and label index 2 in quarter 3 sits at offset
        ' 2*4+2 = 10.
        For i = 0 To descriptions.Rows.Count - 1 Step 1

            Dim description As String

            description = descriptions.Rows(i)("label")

            For j = 1 To 4 Step 1

                Dim descRow As DataRow

                'Create a new row in the table
                descRow = updateTable.NewRow()
                descRow("label") = description
                descRow("bcount") = 0
                descRow("g_or_f_id") = g_or_f_id
                descRow("quarter_number") = j

                updateTable.Rows.Add(descRow)

            Next j
        Next i

        ' The id is spliced into a DataTable.Select expression, which keeps only the result rows
        ' for this g_or_f.
        filterString = "g_or_f_id = '" & g_or_f_id.ToString() & "'"
        rows = dsResults.Select(filterString)

        'Reset the counter i
        i = 0
        'Running through rows
        For rowNo As Integer = 0 To rows.Length - 1 Step 1

            Dim label As String
            Dim quarter_number As Integer

            label = CType(rows(rowNo)("label"), String)
            quarter_number = CType(rows(rowNo)("quarter_number"), Integer)
            Dim bFound As Boolean = False

            ' The index i is not reset between result rows, so the search only moves forward. The
            ' result rows must therefore come in the same label-then-quarter order as the block,
            ' and any row without a match ahead of the last one found throws.
            Do
                Dim tempLabel As String
                Dim tempQuarterNumber As Integer

                tempLabel = updateTable.Rows(rowCounter + i)("label")
                tempQuarterNumber = updateTable.Rows(rowCounter + i)("quarter_number")

                bFound = (label = tempLabel AndAlso tempQuarterNumber = quarter_number)

                If (bFound) Then
                    'Update the count
                    updateTable.Rows(rowCounter + i)("bcount") = rows(rowNo)("bcount")
                End If
                i = i + 1
                ' The exception is raised when the scan reaches the end of updateTable without a
                ' match, and the label and quarter are named in its message.
                If (Not bFound And rowCounter + i >= updateTable.Rows.Count) Then
                    Throw New Exception("HI*TRACK ERROR:No row found with the given description,quarter_number:" & label & "," & quarter_number)
                End If
            Loop While (bFound = False)
        Next rowNo

    End Sub

    ''' <summary>
    ''' This works like OrderResultsForEachQuarter, except that evaluation counts have no quarter,
    ''' so each metadata label gets a single zero row for the id, which is then overwritten by any
    ''' matching result.
    ''' </summary>
    Private Sub OrderResults(ByVal g_or_f_id As Guid, _
                                ByVal dsResults As DataTable, _
                                ByVal descriptions As DataTable, _
                                ByRef updateTable As DataTable)


        Dim filterString As String = "g_or_f_id = '" & g_or_f_id.ToString() & "'"
        Dim rows() As DataRow = dsResults.Select(filterString)


        Dim i As Integer = 0

        ' This is the start of this id's block, so block offset i lines up with metadata row i.
        Dim rowCounter As Integer = updateTable.Rows.Count

        For i = 0 To descriptions.Rows.Count - 1 Step 1

            Dim descRow As DataRow
            Dim description As String

            description = descriptions.Rows(i)("label")

            'Create a new row in the table
            descRow = updateTable.NewRow()
            descRow("label") = description
            descRow("bcount") = 0
            descRow("g_or_f_id") = g_or_f_id

            updateTable.Rows.Add(descRow)

        Next i

        'First find the corresponding row that needs to be updated.

        i = 0

        For rowNo As Integer = 0 To rows.Length - 1 Step 1

            Dim label As String

            label = CType(rows(rowNo)("label"), String)

            Dim bFound As Boolean = False

            Do

                Dim tempLabel As String

                ' The match is made against the metadata labels rather than updateTable. That
                ' works because offset i within the block corresponds to descriptions row i.
                tempLabel = descriptions.Rows(i)("label")
                bFound = (label = tempLabel)

                If (bFound) Then

                    'Update the count
                    updateTable.Rows(rowCounter + i)("bcount") = rows(rowNo)("bcount")

                End If

                i = i + 1
                ' A result label that is not found, or found only behind the current position,
                ' runs the index past the metadata and throws.
                If (Not bFound And i >= descriptions.Rows.Count) Then
                    Throw New Exception("Descriptions do not match for the rows returned")
                End If
            Loop While (bFound = False)

        Next rowNo

    End Sub

    ''' <summary>
    ''' This computes one quarter for one id. It writes the actual and expected figures into that
    ''' quarter's columns of the inpatient screened, inpatient passed and outpatient screened rows,
    ''' then adds this quarter's figures to the four running totals.
    ''' </summary>
    Private Sub calculateCountForInpAndOutpScreening(ByRef dsQuarterlyReport As DSQuarterlyReport, _
                                       ByRef ds As DataSet, _
                                       ByVal g_or_f_id As Guid, _
                                       ByVal quarter_number As Integer)

        Dim old_ip_deceased_count As Long
        Dim old_op_deceased_count As Long
        Dim old_total_birth_count As Long
        Dim old_no_info_ip_count As Long

        Dim inp_screened_count As Long
        Dim outp_screened_count As Long
        Dim ip_pass_count As Long
        Dim ip_pass_expected_count As Long
        Dim ip_expected_count As Long
        Dim op_expected_count As Long

        ' The filter matches both the id and the quarter, and gets its rows from the reordered,
        ' zero-filled table, so eight inpatient rows always come back for a valid quarter.
        Dim filterString As String = "g_or_f_id = '" & g_or_f_id.ToString() & "' and quarter_number = " & quarter_number.ToString()

        'Filter the values from the result set
        Dim rows() As DataRow = ds.Tables("InpCount").Select(filterString)

        ' The counts are read by position, so they depend on Select returning rows in the order in
        ' which OrderResultsForEachQuarter added them, which is metadata label order.
        Dim ip_birth_refusal_count As Long = rows(0)("bcount")
        Dim ip_pass_bilt_count As Long = rows(1)("bcount")
        Dim ip_pass_hospital_count As Long = rows(2)("bcount")
        Dim ip_transfer_count As Long = rows(3)("bcount")
        Dim ip_deceased_count As Long = rows(4)("bcount")
        Dim ip_refer_count As Long = rows(5)("bcount")
        Dim ip_inconclusive_count As Long = rows(6)("bcount")
        Dim ip_no_info_count As Long = rows(7)("bcount")
        Dim inp_total_count As Long

        ' For example, if positions 0 to 7 hold 5, 40, 30, 2, 1, 6, 3 and 4, the total is 91, the
        ' screened count at positions 1 to 3 is 72, and the expected count is 91 - 1 - 5 = 85.
        inp_total_count = ip_birth_refusal_count + _
                          ip_pass_bilt_count + _
                          ip_pass_hospital_count + _
                          ip_transfer_count + _
                          ip_inconclusive_count + _
                          ip_no_info_count + _
                          ip_deceased_count + _
                          ip_refer_count

        ' The sum covers positions 1, 2 and 3 only.
        inp_screened_count = ip_pass_bilt_count + _
                             ip_pass_hospital_count + _
                             ip_transfer_count


        ip_expected_count = inp_total_count - ip_deceased_count - ip_birth_refusal_count
        ip_pass_count = ip_pass_bilt_count
        ip_pass_expected_count = inp_screened_count

        ' The row for an id is found or created, so the four quarter calls all fill the same row,
        ' each writing only its own quart N columns.
        Dim rowInpScreenedForFacility() As DataRow = dsQuarterlyReport.Tables("InpatientScreened").Select("g_or_f_id = '" & g_or_f_id.ToString() & "'")

        Dim rowInpScreened As DataRow
        If (rowInpScreenedForFacility.Length = 0) Then
            rowInpScreened = dsQuarterlyReport.Tables("InpatientScreened").NewRow()
            rowInpScreened("g_or_f_id") = g_or_f_id
            dsQuarterlyReport.Tables("InpatientScreened").Rows.Add(rowInpScreened)
        Else
            rowInpScreened = rowInpScreenedForFacility(0)
        End If

        ' The actual and expected values are Long but are narrowed to Integer inside
        ' CopyValuesIntoDataRow.
        CopyValuesIntoDataRow(rowInpScreened, inp_screened_count, ip_expected_count, quarter_number)

        Dim rowInpPassFacility() As DataRow = dsQuarterlyReport.Tables("InpatientPassed").Select("g_or_f_id = '" & g_or_f_id.ToString() & "'")

        Dim rowInpPass As DataRow
        If (rowInpPassFacility.Length = 0) Then
            rowInpPass = dsQuarterlyReport.Tables("InpatientPassed").NewRow()
            rowInpPass("g_or_f_id") = g_or_f_id
            dsQuarterlyReport.Tables("InpatientPassed").Rows.Add(rowInpPass)
        Else
            rowInpPass = rowInpPassFacility(0)
        End If

        CopyValuesIntoDataRow(rowInpPass, ip_pass_count, ip_pass_expected_count, quarter_number)


        'Filter the values from the result set
        Dim output_rows() As DataRow = ds.Tables("OutpCount").Select(filterString)


        ' Outpatient counts are also read by position. Positions 4 to 6 are skipped, and position
        ' 7 also adds to the OP running total.
        Dim op_pass_bilt_count As Long = output_rows(0)("bcount")
        Dim op_pass_hospital_count As Long = output_rows(1)("bcount")
        Dim op_refer_count As Long = output_rows(2)("bcount")
        Dim op_inconclusive_count As Long = output_rows(3)("bcount")
        Dim outp_no_scrn_dx_count As Long = output_rows(7)("bcount")

        outp_screened_count = op_pass_bilt_count + _
                              op_pass_hospital_count + _
                              op_refer_count + _
                              op_inconclusive_count

        ' Continuing the example above, with outpatient position 7 holding 2, the expected count
        ' is 30 + 2 + 3 + 4 - 2 = 37. With outpatient positions 0 to 3 holding 10, 20, 3 and 1,
        ' the actual count is 34.
        op_expected_count = ip_pass_hospital_count + _
                            ip_transfer_count + _
                            ip_inconclusive_count + _
                            ip_no_info_count - _
                            outp_no_scrn_dx_count

        Dim rowOutScreenedForFacility() As DataRow = dsQuarterlyReport.Tables("OutpatientScreened").Select("g_or_f_id = '" & g_or_f_id.ToString() & "'")
        Dim rowOutScreened As DataRow

        If (rowOutScreenedForFacility.Length = 0) Then
            rowOutScreened = dsQuarterlyReport.Tables("OutpatientScreened").NewRow()
            rowOutScreened("g_or_f_id") = g_or_f_id
            dsQuarterlyReport.Tables("OutpatientScreened").Rows.Add(rowOutScreened)
        Else
            rowOutScreened = rowOutScreenedForFacility(0)
        End If

        CopyValuesIntoDataRow(rowOutScreened, outp_screened_count, op_expected_count, quarter_number)

        'Add the count to the hashtable
        old_ip_deceased_count = deceasedIPCountForEachFacility(g_or_f_id)
        ' The IP total grows by inpatient position 0 from each quarter, and the OP total by
        ' outpatient position 7. Births grow by the inpatient total, and no-info by inpatient
        ' position 7.
        old_ip_deceased_count += ip_birth_refusal_count
        deceasedIPCountForEachFacility(g_or_f_id) = old_ip_deceased_count

        old_op_deceased_count = deceasedOPCountForEachFacility(g_or_f_id)
        old_op_deceased_count += outp_no_scrn_dx_count
        deceasedOPCountForEachFacility(g_or_f_id) = old_op_deceased_count

        old_total_birth_count = totalBirthCountForEachFacility(g_or_f_id)
        old_total_birth_count += inp_total_count
        totalBirthCountForEachFacility(g_or_f_id) = old_total_birth_count

        old_no_info_ip_count = noInfoIPCountForEachFacility(g_or_f_id)
        old_no_info_ip_count += ip_no_info_count
        noInfoIPCountForEachFacility(g_or_f_id) = old_no_info_ip_count

    End Sub


    ''' <summary>
    ''' Column names are built from the quarter number, so quarter 3 writes quart3_actual_count and
    ''' quart3_expected_count. Long values above the Integer range overflow when they are passed in.
    ''' </summary>
    Private Sub CopyValuesIntoDataRow(ByRef row As DataRow, ByVal actual_count As Integer, ByVal expected_count As Integer, ByVal quarter_number As Integer)

        Dim actual_column_name As String = "quart" & quarter_number.ToString() + "_actual_count"
        Dim expected_column_name As String = "quart" & quarter_number.ToString() + "_expected_count"

        row(actual_column_name) = actual_count
        row(expected_column_name) = expected_count
    End Sub

    ''' <summary>
    ''' This runs once per id, after all four quarters. It appends one row to each of
    ''' HearingStatusReferred and HearingStatusNotReferred, with no lookup for an existing row.
    ''' </summary>
    Private Sub calculateCountForEval(ByRef dsQuarterlyReport As DSQuarterlyReport, _
                                      ByRef ds As DataSet, _
                                      ByVal g_or_f_id As Guid)
        Dim normal_hearing_count As Integer = 0
        Dim lost_to_follow_up_count As Integer
        Dim in_process_count As Integer
        Dim confirmed_loss_count As Integer
        Dim actual_count As Integer
        Dim outp_deceased_count As Integer
        Dim ip_deceased_count As Integer
        Dim total_birth_count As Integer
        Dim expected_count As Integer

        'Filter the values from the result set
        Dim rows() As DataRow = ds.Tables("EvalCount").Select("g_or_f_id = '" & g_or_f_id.ToString() & "'")


        ' At least eight ordered rows per id are needed. OrderResults always supplies them,
        ' zero-filled, for every metadata label, as long as the metadata holds eight or more
        ' labels.
        Dim current_year_pre_3_pass_and_3_pass_count As Integer = rows(0)("bcount")
        ' Positions 1, 2, 3, 4 and 7 are summed into a single figure. Positions 0, 5 and 6 are
        ' kept as separate columns.
        lost_to_follow_up_count = CType(rows(1)("bcount") + rows(2)("bcount") + rows(3)("bcount") + rows(4)("bcount") + rows(7)("bcount"), Integer)
        in_process_count = rows(5)("bcount")
        confirmed_loss_count = rows(6)("bcount")

        Dim evalCounter As Integer
        ' The actual count adds every row for the id, including any beyond position 7.
        actual_count = 0
        For evalCounter = 0 To rows.Length - 1 Step 1

            actual_count += rows(evalCounter)("bcount")
        Next evalCounter


        ' These totals are complete only because Generate runs all four quarter calculations
        ' first.
        total_birth_count = totalBirthCountForEachFacility(g_or_f_id)
        outp_deceased_count = deceasedOPCountForEachFacility(g_or_f_id)
        ip_deceased_count = deceasedIPCountForEachFacility(g_or_f_id)

        ' For example, with 364 births, an OP total of 8 and an IP total of 20, the expected count
        ' is 336.
        expected_count = total_birth_count - outp_deceased_count - ip_deceased_count

        'Copy into dataset
        Dim referred_row As DataRow = dsQuarterlyReport.Tables("HearingStatusReferred").NewRow()
        ' The actual and expected counts go in the referred row, while the separate per-category
        ' counts go in the not-referred row below.
        referred_row("actual_count") = actual_count
        referred_row("expected_count") = expected_count
        referred_row("g_or_f_id") = g_or_f_id

        dsQuarterlyReport.Tables("HearingStatusReferred").Rows.Add(referred_row)

        ' The normal-hearing column is filled from position 0, not from normal_hearing_count.
        Dim not_referred_row As DataRow = dsQuarterlyReport.Tables("HearingStatusNotReferred").NewRow()
        not_referred_row("normal_hearing_count") = current_year_pre_3_pass_and_3_pass_count
        not_referred_row("lost_to_followup_count") = lost_to_follow_up_count
        not_referred_row("in_process_count") = in_process_count
        not_referred_row("confirmed_loss_count") = confirmed_loss_count
        not_referred_row("g_or_f_id") = g_or_f_id

        dsQuarterlyReport.Tables("HearingStatusNotReferred").Rows.Add(not_referred_row)

    End Sub

    ''' <summary>
    ''' One row per id is written, holding the IP total summed across the four quarters.
    ''' </summary>
    Private Sub calculateIPDeceased(ByRef dsQuarterlyReport As DSQuarterlyReport, ByVal g_or_f_id As Guid)
        Dim deceased_row As DataRow = dsQuarterlyReport.Tables("IPDeceased").NewRow()
        deceased_row("g_or_f_id") = g_or_f_id
        deceased_row("count") = deceasedIPCountForEachFacility(g_or_f_id)
        dsQuarterlyReport.Tables("IPDeceased").Rows.Add(deceased_row)
    End Sub

    ''' <summary>
    ''' One row per id is written, holding the no-info total summed across the four quarters.
    ''' </summary>
    Private Sub calculateIPNoInfo(ByRef dsQuarterlyReport As DSQuarterlyReport, ByVal g_or_f_id As Guid)
        Dim no_info_row As DataRow = dsQuarterlyReport.Tables("IPNoInfo").NewRow()
        no_info_row("g_or_f_id") = g_or_f_id
        no_info_row("count") = noInfoIPCountForEachFacility(g_or_f_id)
        dsQuarterlyReport.Tables("IPNoInfo").Rows.Add(no_info_row)
    End Sub

    ''' <summary>
    ''' Set the conditions based on the start date, one condition for each
    ''' of the 4 quarters, each quarter spanning 3 months
    ''' </summary>
    Private Sub SetQuarterConditions(ByVal start_date As DateTime)

        ' The quarters follow each other with no gap. Each end date becomes the next quarter's
        ' start, so four calls to AddMonths(3) cover twelve months from start_date.
        Dim quarter_start_date As DateTime = start_date

        For quarter_counter As Integer = 1 To 4 Step 1

            Dim quarter_end_date As DateTime

            ' AddMonths clamps to the last valid day. A start on the 31st of a month can therefore
            ' move the later boundaries onto shorter month-ends.
            quarter_end_date = quarter_start_date.AddMonths(3)
            quarter_condition(quarter_counter - 1) = ComputeCondition(quarter_start_date, quarter_end_date)

            quarter_start_date = quarter_end_date

        Next quarter_counter
    End Sub

    'Populates the quarter table
    Private Sub PopulateQuarterTable(ByRef quarter As DataTable, ByVal start_date As DateTime)


        Dim m As Integer

        ' A single row is written, holding twelve columns named month1 to month12.
        Dim row As DataRow = quarter.NewRow()

        For m = 1 To 12 Step 1
            ' The format is MMM, yyyy, with the month name taken from the current culture. For
            ' example, m = 4 labels the month three months after start_date.
            row("month" & m) = start_date.AddMonths(m - 1).ToString("MMM, yyyy")
        Next m

        quarter.Rows.Add(row)

    End Sub


    ''' <summary>
    ''' This builds SQL text, not a parameter. Both dates are turned into strings using the current
    ''' culture's date format, so the database must read that format the same way.
    ''' </summary>
    Private Function ComputeCondition(ByVal quarter_start_date As DateTime, ByVal quarter_end_date As DateTime) As String

        ' The upper bound is the day before the quarter's end date, at 23:59:59. A quarter from
        ' the 1st of month M therefore ends on the last day of month M+2, and the next quarter
        ' begins on the following day.
        Dim condition As String = String.Empty

        condition = "baby.birth_datetime between '" & _
                    quarter_start_date & _
                    " 00:00:00' and '" & quarter_end_date.AddDays(-1) & " 23:59:59'"

        Return condition
    End Function
    ''' <summary>
    ''' Returns the list of values for the DropDownLists used to control the values for Start Year
    ''' Quarter
    ''' </summary>
    ''' <returns>DataSet</returns>
    Public Overrides Function getReportDDL() As System.Data.DataSet
        ' The work is handed to the shared ReportCommon helper, which uses this report's
        ' connection string.
        Return ReportCommon.getReportDDL(ConnectionString)

    End Function

    ''' <summary>
    ''' The explanation section is un-suppressed and its text objects filled. Each object is looked
    ''' up by name, so the report layout must contain every one of these names.
    ''' </summary>
    Public Overrides Sub SetExplanationText(ByRef ExplanationSection As CrystalDecisions.CrystalReports.Engine.Section)

        ExplanationSection.SectionFormat.EnableSuppress = False

        Dim exp As TextObject
        ' The inconclusive text is written inline here, while every other text comes from the
        ' read-only properties above.
        exp = CType(ExplanationSection.ReportObjects("txtExpInconclusive"), TextObject)
        exp.Text = "Inconclusive = infants for whom one or both ears were coded as ""could not test"" or ""invalid"" " & _
                "are counted as having inconclusive results unless one ear referred (in which case they are considerred ""referred"")." & _
                "  Infants with entries for only one ear as Pass are also considered inconclusive."
        exp = Nothing

        exp = CType(ExplanationSection.ReportObjects("txtExpIPScreened"), TextObject)
        exp.Text = IPScreenedExplanation
        exp = Nothing

        exp = CType(ExplanationSection.ReportObjects("txtExpIPPassed"), TextObject)
        exp.Text = IPPassExplanation
        exp = Nothing

        exp = CType(ExplanationSection.ReportObjects("txtExpNoInfo"), TextObject)
        exp.Text = NoInfoExplanation
        exp = Nothing

        exp = CType(ExplanationSection.ReportObjects("txtExpDeceased"), TextObject)
        exp.Text = DeceasedExplanation
        exp = Nothing

        exp = CType(ExplanationSection.ReportObjects("txtExpOPScreened"), TextObject)
        exp.Text = OPScreenedExplanation
        exp = Nothing

        exp = CType(ExplanationSection.ReportObjects("txtExpRefDx"), TextObject)
        exp.Text = ReferredForDxExplanation
        exp = Nothing

        exp = CType(ExplanationSection.ReportObjects("txtExpOtherDx"), TextObject)
        exp.Text = OtherDxExplanation
        exp = Nothing

        exp = CType(ExplanationSection.ReportObjects("txtExpNoFollowUp"), TextObject)
        exp.Text = NoFollowUp
    End Sub


    ''' <summary>
    ''' This stays False until Generate has returned at least one g_or_f row.
    ''' </summary>
    Public ReadOnly Property ResultsPresentInReportData() As Boolean
        Get
            Return ResultsPresentInDataSet
        End Get
    End Property
End Class
