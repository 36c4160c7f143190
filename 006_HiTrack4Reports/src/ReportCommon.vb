' Shared helpers that build report DataSets and write them to disk. Data comes from SQL Server
' stored procedures through SqlDataAdapter fills (facility and nursery lists, the individual
' diagnosis report, the report list). It is then padded with placeholder rows so that every baby
' has left and right entries, plus a sound-field entry for hearing results. Header, criteria and
' summary tables are added under fixed names for the report layout to read. The "header" and
' "criteria" tables are created only when missing, so later calls add rows to them rather than
' replacing them. The CDC helpers turn a clicked section number into a filter expression on one of
' several section columns, and WriteReportToFile writes the finished DataSet to a time-stamped CSV
' or XML file and returns the resulting path.
Imports HiTrack_4

''' <summary>
''' Summary description for ReportCommon
''' </summary>
Public Module ReportCommon

    Private Const parentColumnName As String = "parentName"
    ''' <summary>
    ''' Written as the fourth value of every row that addSummaryRow appends.
    ''' </summary>
    Private Const parentColumnValue As String = "parent"
    ''' <summary>
    ''' Label text of the summary category that is left out of the outpatient total and shown with a
    ''' blank percentage.
    ''' </summary>
    Private Const NO_INFO_LABEL As String = "No Info."
    ''' <summary>
    ''' Name of the table that winGenerateReportHeader creates on first use and adds a row to on
    ''' every call.
    ''' </summary>
    Private Const headerTableName As String = "header"
    Public Const Report_Export_Folder As String = "\Temp\"
    Public Const WHERECLAUSE_MAXLENGTH As Int16 = 3500
    ''' <summary>
    ''' Counts two values as "no date": the default Date value, which the bare midnight literal
    ''' denotes, and the DATE_NULL sentinel declared at the end of this module. Any other value,
    ''' including a different time on either of those days, returns False.
    ''' </summary>
    Public Function IsNullDate(ByVal d As Date) As Boolean
        If d = #12:00:00 AM# OrElse d = DATE_NULL Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Picks the writer from the format flag and returns the path that writer reports. The prefix
    ''' should end in a file-name stem, because both writers append a timestamp and then an
    ''' extension. ds is never reassigned, so passing it ByRef has no effect on the caller.
    ''' </summary>
    Public Function WriteReportToFile(ByVal csv_format As Boolean, ByRef ds As DataSet, ByVal report_path_and_file_prefix As String, ByVal optional_only_table As String) As String
        If csv_format Then
            Return WriteReportDataSetToCSV(ds, report_path_and_file_prefix, optional_only_table)
        End If
        Return WriteReportDataSetToXML(ds, report_path_and_file_prefix, optional_only_table)

    End Function
    Private Function WriteReportDataSetToCSV(ByRef ds As DataSet, ByVal report_path_and_file_prefix As String, ByVal optional_only_table As String) As String
        ' The stamp is added once, before writing, so the file that is written and the path that
        ' is returned use the same name.
        report_path_and_file_prefix = report_path_and_file_prefix & DateTimeStamp()
        BusinessLayer.Common.WriteDataSetToCSV(ds, report_path_and_file_prefix, optional_only_table, True)
        ' With no table named and a DataSet that does not hold exactly one table, the path
        ' returned is the folder (everything before the last separator) instead of a single .csv
        ' file name. The prefix must contain a separator, or Substring(0, -1) throws.
        If Not (optional_only_table = "" AndAlso ds.Tables.Count <> 1) Then
            Return report_path_and_file_prefix & ".csv"
        End If
        Dim last_slash As Int32 = report_path_and_file_prefix.LastIndexOf(IO.Path.DirectorySeparatorChar)
        Return report_path_and_file_prefix.Substring(0, last_slash)
    End Function
    Private Function WriteReportDataSetToXML(ByRef ds As DataSet, ByVal report_path_and_file_prefix As String, ByVal optional_only_table As String) As String
        report_path_and_file_prefix = report_path_and_file_prefix & DateTimeStamp()
        Dim dsFIle As DataSet
        ' If a table name is given but ds has no table by that name, the whole DataSet is written,
        ' just as when the name is empty.
        If optional_only_table <> "" AndAlso Not ds.Tables(optional_only_table) Is Nothing Then
            dsFIle = New DataSet("HT4Report")
            ' The table is copied because a DataTable can belong to only one DataSet, and adding
            ' the original to "HT4Report" would throw. The copy also leaves ds unchanged.
            dsFIle.Tables.Add(ds.Tables(optional_only_table).Copy())
        Else
            dsFIle = ds
        End If
        BusinessLayer.Common.WriteDataSetToFile(dsFIle, report_path_and_file_prefix & ".xml")
        ' Unlike the CSV writer, this always returns a single file path, whether one table or all
        ' tables were written.
        Return report_path_and_file_prefix & ".xml"
    End Function
    Private Function DateTimeStamp() As String
        ' The parts are zero-padded to fixed widths and joined with no separators. Day 45, minute 7
        ' and millisecond 30 give "04507030".
        Dim stampNow As Date = Date.Now
        Return stampNow.DayOfYear.ToString("000") & stampNow.Minute.ToString("00") & stampNow.Millisecond.ToString("000")
    End Function
    ''' <summary>
    ''' Get formatted Date
    ''' </summary>
    ''' <param name="d"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function formatDate(ByVal d As DateTime) As String
        Dim sTemp As String

        sTemp = d.Day.ToString & " "
        Select Case d.Month
            Case 1
                sTemp = sTemp & "Jan"
            Case 2
                sTemp = sTemp & "Feb"
            Case 3
                sTemp = sTemp & "Mar"
            Case 4
                sTemp = sTemp & "Apr"
            Case 5
                sTemp = sTemp & "May"
            Case 6
                sTemp = sTemp & "Jun"
            Case 7
                sTemp = sTemp & "Jul"
            Case 8
                sTemp = sTemp & "Aug"
            Case 9
                sTemp = sTemp & "Sep"
            Case 10
                sTemp = sTemp & "Oct"
            Case 11
                sTemp = sTemp & "Nov"
            Case 12
                sTemp = sTemp & "Dec"
        End Select
        sTemp = sTemp & " " & d.Year.ToString
        Return sTemp

    End Function

    ''' <summary>
    ''' Appends one two-value row to ds's existing "criteria" table, so that table must already
    ''' exist with at least two columns. A name that is empty or only whitespace leaves the first
    ''' cell empty instead of writing a bare ":". Otherwise the name is written exactly as given,
    ''' with a colon added.
    ''' </summary>
    Public Sub InsertIntoReportCriteria(ByRef ds As DataSet, ByVal criteriaName As String, ByVal criteriaValue As String)
        Dim tblName As String = "criteria"
        Dim values As String()
        ReDim values(1)
        If criteriaName.Trim() = String.Empty Then
            values(0) = String.Empty
        Else
            values(0) = criteriaName & ":"
        End If
        values(1) = criteriaValue
        ds.Tables(tblName).Rows.Add(values)
    End Sub
    Private Function ColumnEqual(ByVal A As Object, ByVal B As Object) As Boolean
        ' Compares two values to see if they are equal. Also compares DBNULL.Value.
        ' Note: If your DataTable contains object fields, 
        '       then you must extend this function to handle them in a meaningful way if you intend to group on them.

        If A Is DBNull.Value AndAlso B Is DBNull.Value Then
            'both are dbnull
            Return True
        End If
        If A Is DBNull.Value OrElse B Is DBNull.Value Then
            'one is dbnull
            Return False
        End If
        ' Equals follows the runtime type of A, so boxed values of different numeric types, such
        ' as an Int32 5 and an Int64 5, compare as unequal.
        Return (A.Equals(B))
    End Function
    ''' <summary>
    ''' Returns a one-column table with the distinct values of FieldName, typed like the source
    ''' column. The rows are read sorted by that field, so equal values sit next to each other and
    ''' each row only needs to be compared with the last value kept. For example, source values B,
    ''' A, B give rows A and B.
    ''' </summary>
    Public Function SelectDistinct(ByVal TableName As String, ByVal SourceTable As DataTable, ByVal FieldName As String) As DataTable
        Dim dt As New DataTable(TableName)
        dt.Columns.Add(FieldName, SourceTable.Columns(FieldName).DataType)
        Dim LastValue As Object = Nothing
        For Each dr As DataRow In SourceTable.Select("", FieldName)
            ' LastValue starts as Nothing, which a cell value never is (a missing cell is
            ' DBNull.Value), so the first sorted row is always kept.
            If LastValue Is Nothing OrElse Not (ColumnEqual(LastValue, dr(FieldName))) Then
                LastValue = dr(FieldName)
                dt.Rows.Add(New Object() {LastValue})
            End If
        Next
        Return dt
    End Function

    ''' <summary>
    '''  This call works like the Excel stdev() function.  By
    ''' default, this gives you the standard deviation of a 
    ''' -sample-  as opposed to the standard deviation of the 
    ''' entire population in the given array
    '''  if SampleStdDev is False
    ''' </summary>
    ''' <param name="arr"></param>
    ''' <param name="SampleStdDev"></param>
    ''' <param name="IgnoreEmpty"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>

    Public Function ArrayStdDev( _
     ByVal arr As Object,  _
     Optional ByVal SampleStdDev As Boolean = True,  _
     Optional ByVal IgnoreEmpty As Boolean = True _
     ) As Double
        ' get the StdDev of the items in an array

        Dim i As Long
        Dim n As Long
        Dim v As Double
        Dim sum1 As Double
        Dim sum2 As Double

        ' LBound and UBound are read on the first dimension only, so arr must be a one-dimensional
        ' array; each element is converted to Double on assignment to v.
        For i = LBound(arr, 1) To UBound(arr, 1)
            v = arr(i)
            If IsNumeric(v) Then
                If IgnoreEmpty = True And IsNothing(arr(i)) Then
                Else
                    n += 1
                    sum1 += v
                    sum2 += v * v
                End If
            End If
        Next i

        If SampleStdDev = True Then
            ' Uses the one-pass formula: the sum of squares minus the square of the sum divided by
            ' n, which is then divided by n − 1 for a sample or by n for a population.
            ArrayStdDev = Math.Sqrt((sum2 - sum1 * sum1 / n) / (n - 1))
        Else
            ArrayStdDev = Math.Sqrt((sum2 - sum1 * sum1 / n) / n)
        End If
    End Function
    ''' <summary>
    ''' Makes sure dtFacility has a row for every facility in the group by appending rows for ids it
    ''' does not already contain. Only the key column and, when name_col_name is not empty, the name
    ''' column are set; all other columns keep their defaults. If the group result repeats an id,
    ''' the second copy is found by Select because the first was just added, so it is not added
    ''' twice.
    ''' </summary>
    Public Sub AddMissingFacilitiesForFacilityGroup(ByRef dtFacility As DataTable, ByVal pk_col_name As String, ByVal name_col_name As String, ByVal group_id As Guid, ByVal connectstring As String)
        Dim dtInGroup As DataTable = FacilitiesInFacilityGroup(group_id, connectstring)
        For Each DataRowGroup As DataRow In dtInGroup.Rows
            ' The id is quoted inside the filter expression, so the key column must accept
            ' comparison with a quoted literal.
            If dtFacility.Select(pk_col_name & " = '" & DataRowGroup("id").ToString() & "'").Length = 0 Then ' if row does not exist yet
                Dim drNew As DataRow = dtFacility.NewRow()
                drNew(pk_col_name) = DataRowGroup("id")
                If Not name_col_name = String.Empty Then       ' there are columns that need names
                    drNew(name_col_name) = DataRowGroup("party_name")
                End If
                dtFacility.Rows.Add(drNew)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs the procedure as command text with a named parameter. Fill opens and closes the
    ''' connection itself. The first result set is returned, and its "id" and "party_name" columns
    ''' are read by the caller.
    ''' </summary>
    Private Function FacilitiesInFacilityGroup(ByVal group_id As Guid, ByVal connectstring As String) As DataTable
        Dim saFacInGroup As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter("procFacilitiesInGroup @group_id", connectstring)
        saFacInGroup.SelectCommand.Parameters.AddWithValue("@group_id", group_id)
        Dim dsFacInGroup As DataSet = New DataSet
        saFacInGroup.Fill(dsFacInGroup, "procFacilitiesInGroup")
        Return dsFacInGroup.Tables(0)

    End Function

    ''' <summary>
    ''' For each baby row, makes sure the inpatient and outpatient result tables each have a left
    ''' and a right row for that baby. No sound-field row is added here.
    ''' </summary>
    Public Sub processScreeningResultTable(ByVal ds As DataSet, ByVal babyInfoTblName As String, _
                                           ByVal InpResultTblName As String, ByVal OutpResultTblName As String)
        Dim i As Integer
        Dim baby_id As Guid

        For i = 0 To ds.Tables(babyInfoTblName).Rows.Count - 1
            baby_id = CType(ds.Tables(babyInfoTblName).Rows(i).Item("id"), Guid)

            checkResultTable(ds, InpResultTblName, baby_id, False)
            checkResultTable(ds, OutpResultTblName, baby_id, False)

        Next
    End Sub

    ''' <summary>
    ''' Same as processScreeningResultTable, but for one hearing result table and with sound-field
    ''' rows added too.
    ''' </summary>
    Public Sub processHearingResultTable(ByVal ds As DataSet, ByVal babyInfoTblName As String, _
                                         ByVal HearingResultTblName As String)
        Dim i As Integer
        Dim baby_id As Guid

        For i = 0 To ds.Tables(babyInfoTblName).Rows.Count - 1
            baby_id = CType(ds.Tables(babyInfoTblName).Rows(i).Item("id"), Guid)
            checkResultTable(ds, HearingResultTblName, baby_id, True)
        Next
    End Sub

    ''' <summary>
    ''' Scans every row of the table to see which ear codes ("L", "R", "S") this baby already has,
    ''' then appends placeholder rows for the missing left and right codes, and for "S" only when
    ''' isSFChecked is set. The scan is repeated for each baby, so the work grows with babies times
    ''' result rows. New rows go to the end of the table and are not placed next to the baby's
    ''' existing rows.
    ''' </summary>
    Public Sub checkResultTable(ByVal ds As DataSet, ByVal tblName As String, ByVal _
                                baby_id As Guid, ByVal isSFChecked As Boolean)
        Dim hasLeft, hasRight, hasSF As Boolean
        Dim i As Integer
        Dim row As DataRow

        hasLeft = False
        hasRight = False
        hasSF = False


        For i = 0 To ds.Tables(tblName).Rows.Count - 1
            row = ds.Tables(tblName).Rows(i)

            ' The non-short-circuit And evaluates both sides, so "baby_id" and "ear" are converted
            ' on every row, even rows for other babies.
            If CType(row.Item("baby_id"), Guid).Equals(baby_id) And CType(row.Item("ear"), String) = "L" Then
                hasLeft = True
            End If
            If CType(row.Item("baby_id"), Guid).Equals(baby_id) And CType(row.Item("ear"), String) = "R" Then
                hasRight = True
            End If
            If CType(row.Item("baby_id"), Guid).Equals(baby_id) And CType(row.Item("ear"), String) = "S" Then
                hasSF = True
            End If
        Next

        If Not hasLeft Then
            'add a row for Left
            AddResultRow(ds, tblName, baby_id, "L")
        End If

        If Not hasRight Then
            'add a row for Right
            AddResultRow(ds, tblName, baby_id, "R")
        End If

        If Not hasSF And isSFChecked Then    'hearing has sf
            'add a row for sound field
            AddResultRow(ds, tblName, baby_id, "S")
        End If

    End Sub

    ''' <summary>
    ''' Sets only baby_id and the ear code. Every other column of the table must allow nulls or have
    ''' a default, or Rows.Add throws.
    ''' </summary>
    Public Sub AddResultRow(ByVal ds As DataSet, ByVal tblName As String, ByVal baby_id As Guid, ByVal strEar As String)
        Dim newRow As DataRow
        newRow = ds.Tables(tblName).NewRow
        newRow.Item("baby_id") = baby_id
        newRow.Item("ear") = strEar
        ds.Tables(tblName).Rows.Add(newRow)
    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'generate the header table for win report
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''' <summary>
    ''' generate the report's header table for win report
    ''' </summary>
    ''' <param name="ds"></param>
    ''' <param name="reportName"></param>
    ''' <param name="facilityName"></param>
    ''' <param name="sortByDisplayName"></param>
    ''' <remarks></remarks>
    Public Sub winGenerateReportHeader(ByVal ds As DataSet, ByVal reportName As String, _
                                       ByVal facilityName As String, ByVal sortByDisplayName As String, _
                                       ByVal dsCriteria As DataSet, ByVal dsAdvCriteria As DataSet)
        ' values has four elements (indexes 0 to 3), matching the four header columns created
        ' below.
        Dim values(3) As String

        ' The table is created only once per DataSet. Each later call adds another header row to
        ' the same table.
        If (Not ds.Tables.Contains(headerTableName)) Then
            'create the table if not yet created
            ds.Tables.Add(headerTableName)
            ds.Tables(headerTableName).Columns.Add("ReportName", GetType(String))
            ds.Tables(headerTableName).Columns.Add("Date", GetType(String))
            ds.Tables(headerTableName).Columns.Add("FacilityName", GetType(String))
            ds.Tables(headerTableName).Columns.Add("SortByDisplayName", GetType(String))
        End If
        values(0) = reportName
        ' The date is today's date in the formatDate style, not a timestamp.
        values(1) = "Generated on " & formatDate(Date.Today)
        values(2) = facilityName
        values(3) = "Sort by: " & sortByDisplayName
        ds.Tables(headerTableName).Rows.Add(values)
        ' Runs after the header row is added, so the criteria rows are built in the same call and
        ' land in the same DataSet.
        winProcessCriteriaAndAdvCriteriaTable(ds, dsCriteria, dsAdvCriteria)
    End Sub
#Region "private procedures - called by winGenerateReportHeader "
    ''' <summary>
    ''' process the criteria table for ingredients not in dsCriteria
    ''' </summary>
    ''' <param name="ds"></param>
    ''' <param name="dsCriteria"></param>
    ''' <remarks></remarks>
    Public Sub WinProcessGeneralCriteria(ByRef ds As DataSet, ByVal dsCriteria As DataSet)
        Dim newRow, row As DataRow
        Dim i As Integer
        Dim tblName As String = "criteria"

        If Not ds.Tables.Contains(tblName) Then
            ds.Tables.Add(tblName)
            ds.Tables(tblName).Columns.Add("criteriaName", GetType(String))
        End If

        For i = 0 To dsCriteria.Tables(tblName).Rows.Count - 1
            newRow = ds.Tables(tblName).NewRow
            row = dsCriteria.Tables(tblName).Rows(i)
            newRow(0) = CType(row(0), String) & " " & CType(row(1), String)
            ds.Tables(tblName).Rows.Add(newRow)
        Next
    End Sub
    ''' <summary>
    ''' process criteria table and advance criteria table for ingredients not in dsCriteria
    ''' </summary>
    ''' <param name="ds"></param>
    ''' <param name="dsCriteria"></param>
    ''' <param name="dsAdvCriteria"></param>
    ''' <remarks></remarks>
    Public Sub winProcessCriteriaAndAdvCriteriaTable(ByRef ds As DataSet, ByVal dsCriteria As DataSet, _
                                                     ByVal dsAdvCriteria As DataSet)
        Dim newRow, row As DataRow
        Dim i As Integer
        Dim tblName As String = "criteria"
        Dim advTblName As String = "advCriteria"
        Dim iFullRows As String


        If Not ds.Tables.Contains(tblName) Then
            ds.Tables.Add(tblName)
            ds.Tables(tblName).Columns.Add("criteriaName", GetType(String))
        End If

        For i = 0 To dsCriteria.Tables(tblName).Rows.Count - 1
            newRow = ds.Tables(tblName).NewRow
            row = dsCriteria.Tables(tblName).Rows(i)
            ' A name that is blank after trimming drops the separating space, so ("Facility:",
            ' "North") gives "Facility: North" while ("", "North") gives just "North".
            iFullRows = CType(row(0), String) & " "
            If (iFullRows.Trim() = "") Then
                iFullRows = ""
            End If

            newRow(0) = iFullRows & CType(row(1), String)

            ds.Tables(tblName).Rows.Add(newRow)
        Next
        'Check if the advance criteria select boxes are left blank that is
        'the case posting text to report only as " Advanced Selection Criteria: "
        Dim advSelRowTemp As String
        advSelRowTemp = ""
        For i = 0 To dsAdvCriteria.Tables(advTblName).Rows.Count - 1
            ' The first column of every advanced row is joined with no separator. Rows "A" and "B"
            ' give "AB", and all-empty rows give "", which suppresses the line below.
            advSelRowTemp = advSelRowTemp & CType(dsAdvCriteria.Tables(advTblName).Rows(i).Item(0), String)
        Next
        'Do not pass anything in the report
        If Not (advSelRowTemp = "") Then
            newRow = ds.Tables(tblName).NewRow
            newRow(0) = "Advanced Selection Criteria: " & advSelRowTemp
            ds.Tables(tblName).Rows.Add(newRow)
        End If
    End Sub
#End Region

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'generate the summary table for winreport
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Sub winGenerateSummaryTable(ByVal ds As DataSet, ByVal babyInfoTableName As String,
                                       ByVal DBTblInpSummary As String, ByVal DBTblOutpSummary As String)
        Dim i, total, outpCount As Integer
        Dim inpSummary, outpSummary As String

        total = ds.Tables(babyInfoTableName).Rows.Count
        outpCount = 0
        'get the total outpcount

        For i = 0 To ds.Tables(DBTblOutpSummary).Rows.Count - 1
            ' Example: outpatient rows Pass 6, Refer 2 and "No Info." 3 give outpCount 8, so Pass
            ' shows 75% and the "No Info." row shows a blank percentage.
            If (Not ds.Tables(DBTblOutpSummary).Rows(i).IsNull("label")) AndAlso _
                             ds.Tables(DBTblOutpSummary).Rows(i).Item("label") <> NO_INFO_LABEL Then
                outpCount = outpCount + CInt(ds.Tables(DBTblOutpSummary).Rows(i).Item("count"))

            End If
        Next
        inpSummary = "Inp_summary"
        outpSummary = "Outp_summary"

        winGenerateInpOutpSummaryTable(ds, DBTblInpSummary, inpSummary, total)
        winGenerateInpOutpSummaryTable(ds, DBTblOutpSummary, outpSummary, outpCount)

    End Sub

    ''' <summary>
    ''' Writes a "Total: " row carrying totalCount, then one row per source row with the label plus
    ''' ":", the count and a percentage rounded to two decimals. All three output columns are
    ''' strings. The source table must have "label" and "count" columns, and tblSummaryName must not
    ''' already exist in ds.
    ''' </summary>
    Public Sub winGenerateInpOutpSummaryTable(ByVal ds As DataSet, ByVal DBTblSummaryName As String, ByVal tblSummaryName As String, ByVal totalCount As Integer)

        Dim i, count As Integer
        Dim exist_noInfo As Boolean = False
        Dim percent As Decimal
        ' IndexOf(...) > 0 only matches "OUT" after the first character. A name that begins with
        ' "OUT" therefore does not set the "No Info." handling.
        If DBTblSummaryName.ToUpper().IndexOf("OUT") > 0 Then
            exist_noInfo = True
        End If
        Dim row As DataRow

        ds.Tables.Add(tblSummaryName)
        ds.Tables(tblSummaryName).Columns.Add("Category", GetType(String))
        ds.Tables(tblSummaryName).Columns.Add("Count", GetType(String))
        ds.Tables(tblSummaryName).Columns.Add("Percentage", GetType(String))

        row = ds.Tables(tblSummaryName).NewRow
        row(0) = "Total: "
        row(1) = totalCount.ToString
        row(2) = ""
        ds.Tables(tblSummaryName).Rows.Add(row)
        For i = 0 To ds.Tables(DBTblSummaryName).Rows.Count - 1
            row = ds.Tables(tblSummaryName).NewRow
            row(0) = CType(ds.Tables(DBTblSummaryName).Rows(i).Item("label"), String) & ":"
            count = ds.Tables(DBTblSummaryName).Rows(i).Item("count")
            row(1) = count.ToString
            ' And binds tighter than OrElse, so the percentage is blank when totalCount is zero,
            ' or when this is an "OUT" table and the row is the "No Info." row. The zero check
            ' also prevents dividing by zero.
            If totalCount = 0 OrElse exist_noInfo And ds.Tables(DBTblSummaryName).Rows(i).Item("label") = NO_INFO_LABEL Then
                row(2) = ""
            Else
                ' Integer / Integer in Visual Basic gives a Double. For example, 1 of 3 gives
                ' 33.333…, which becomes 33.33 after rounding and is shown as "33.33%". A whole
                ' result such as 2 of 8 shows as "25%".
                percent = count / totalCount * 100
                row(2) = Decimal.Round(percent, 2).ToString & "%"
            End If
            ds.Tables(tblSummaryName).Rows.Add(row)
        Next

    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'generate method description table for win report
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Sub winGenerateMethodDescTable(ByVal ds As DataSet, ByVal methodTableName As String, ByVal IncludeMethodDesc As Boolean)
        ds.Tables.Add(methodTableName)
        ds.Tables(methodTableName).Columns.Add("methodDesc", GetType(String))
    End Sub

    ''' <summary>
    ''' add one summary row, calculate percent first
    ''' </summary>
    ''' <param name="ds"></param>
    ''' <param name="tableName"></param>
    ''' <param name="categoryName"></param>
    ''' <param name="totalNo"></param>
    ''' <param name="count"></param>
    ''' <remarks></remarks>
    Public Sub addSummaryRow(ByVal ds As DataSet, ByVal tableName As String, ByVal categoryName As String, _
                                ByVal totalNo As Integer, ByVal count As Integer)
        Dim percent As Decimal
        Dim values(3) As String

        If totalNo = 0 Then
            percent = 0
        Else
            percent = count / totalNo * 100
        End If
        values(0) = categoryName
        values(1) = count.ToString
        values(2) = Convert.ToInt16(percent).ToString() & "%"
        values(3) = parentColumnValue
        ds.Tables(tableName).Rows.Add(values)

    End Sub
    ''' <summary>
    ''' Fills tableName with the result of a stored procedure that takes no parameters. Fill opens
    ''' and closes the connection. If the table already exists, the rows are added to it rather than
    ''' replacing it.
    ''' </summary>
    Public Sub getFacilityTable(ByVal ds As DataSet, ByVal connectionString As String, ByVal tableName As String)
        Dim da As New SqlClient.SqlDataAdapter
        Dim comm As New SqlClient.SqlCommand
        Dim sqlCon As New SqlClient.SqlConnection(connectionString)

        da.SelectCommand = comm
        comm.Connection = sqlCon
        comm.CommandType = CommandType.StoredProcedure
        comm.CommandText = "procFacilityOrFacilityGroupList"
        da.Fill(ds, tableName)
    End Sub
    ''' <summary>
    ''' Same pattern as getFacilityTable, using the nursery list procedure.
    ''' </summary>
    Public Sub getNurseryTable(ByVal ds As DataSet, ByVal connectionString As String, ByVal tableName As String)
        Dim da As New SqlClient.SqlDataAdapter
        Dim comm As New SqlClient.SqlCommand
        Dim sqlCon As New SqlClient.SqlConnection(connectionString)

        da.SelectCommand = comm
        comm.Connection = sqlCon
        comm.CommandType = CommandType.StoredProcedure
        comm.CommandText = "procNurseryOrNurseryGroupList"
        da.Fill(ds, tableName)
    End Sub
    ''' <summary>
    ''' Builds the sort-by drop-down: each row pairs a display name with the SQL sort expression it
    ''' stands for. One array is reused for every row, because Rows.Add copies the values into a new
    ''' row. The table is added unconditionally, so its name must not already exist.
    ''' </summary>
    Public Sub getSortByTable(ByVal DsReportDDL As DataSet, ByVal sortByTblName As String)
        DsReportDDL.Tables.Add(sortByTblName)
        DsReportDDL.Tables(sortByTblName).Columns.Add("name", GetType(String))
        DsReportDDL.Tables(sortByTblName).Columns.Add("value", GetType(String))
        Dim values(1) As String
        values(0) = "Child's Name"
        values(1) = "dbo.vwBabyFullForFacility.last_name"
        DsReportDDL.Tables(sortByTblName).Rows.Add(values)

        values(0) = "Child's Birthday"
        values(1) = "dbo.vwBabyFullForFacility.birth_datetime"
        DsReportDDL.Tables(sortByTblName).Rows.Add(values)

        values(0) = "Change Date"
        values(1) = "dbo.vwBabyFullForFacility.change_datetime"
        DsReportDDL.Tables(sortByTblName).Rows.Add(values)

        values(0) = "Inpatient Screening Date"
        values(1) = "vwMCRRpt.stage1_l_testdate"
        DsReportDDL.Tables(sortByTblName).Rows.Add(values)

        values(0) = "Medical ID"
        values(1) = "dbo.vwBabyFullForFacility.medical_id"
        DsReportDDL.Tables(sortByTblName).Rows.Add(values)

        values(0) = "Physician"
        values(1) = "dbo.funcGetPhysicianLastName(vwBabyFullForFacility.id)"
        DsReportDDL.Tables(sortByTblName).Rows.Add(values)

    End Sub
    ''' <summary>
    ''' Gathers every drop-down list for the report screen into one new DataSet. The facility list
    ''' is loaded twice, under "birth_facility" and "inp_screening_site", so the two drop-downs are
    ''' filled independently from the same procedure.
    ''' </summary>
    Public Function getReportDDL(ByVal strConn As String) As DataSet
        Dim DsReportDDL As DataSet
        DsReportDDL = New DataSet

        getFacilityTable(DsReportDDL, strConn, "birth_facility")
        getFacilityTable(DsReportDDL, strConn, "inp_screening_site")
        getNurseryTable(DsReportDDL, strConn, "nursery")
        getSortByTable(DsReportDDL, "sortBy")

        Return DsReportDDL

    End Function
    ''' <summary>
    ''' Runs the individual diagnosis procedure and maps its fourteen result sets, in order, onto
    ''' the tables of the DsIndividualDx DataSet. It then makes sure HearingLossResult has Left,
    ''' Right and Sound Field rows. For example, a result holding only a Left row gets Right and
    ''' Sound Field placeholders added for baby_id. These ear labels are full words, unlike the
    ''' "L"/"R"/"S" codes used by checkResultTable.
    ''' </summary>
    Public Function IndividualDxReport(ByVal baby_id As Guid, ByVal facility_id As Guid, ByVal connect_string As String, ByVal user_id As Guid, ByVal is_Baby_basket As Boolean) As DsIndividualDx
        Dim da As SqlClient.SqlDataAdapter
        Dim ds As New DsIndividualDx
        Dim command_String As String
        command_String = "procIndividualDxReport @baby_id, @facility_id, @user_id"
        ' The basket flag is sent as a literal 'Y' or 'N' fourth argument, not as a parameter.
        If is_Baby_basket Then
            command_String = command_String & ",'Y'"
        Else
            command_String = command_String & ",'N'"
        End If
        da = New SqlClient.SqlDataAdapter(command_String, connect_string)
        da.SelectCommand.Parameters.AddWithValue("@baby_id", baby_id)
        da.SelectCommand.Parameters.AddWithValue("@facility_id", facility_id)
        da.SelectCommand.Parameters.AddWithValue("@user_id", user_id)
        ' The mappings follow result-set order: the first set ("Table") goes to BabyInfo, and each
        ' later set goes to the next name. If the procedure returns its sets in a different order,
        ' the tables receive the wrong data.
        da.TableMappings.Add("Table", "BabyInfo")
        da.TableMappings.Add("Table1", "RiskIndicators")
        da.TableMappings.Add("Table2", "InpResult")
        da.TableMappings.Add("Table3", "OutpResult")
        da.TableMappings.Add("Table4", "DxABRResult")
        da.TableMappings.Add("Table5", "OAEResult")
        da.TableMappings.Add("Table6", "TymResult")
        da.TableMappings.Add("Table7", "BehavResult")
        da.TableMappings.Add("Table8", "HearingLossResult")
        da.TableMappings.Add("Table9", "AmplificationResult")
        da.TableMappings.Add("Table10", "Classifications")
        da.TableMappings.Add("Table11", "Notes")
        da.TableMappings.Add("Table12", "EarlyIntervention")
        da.TableMappings.Add("Table13", "RecommendedAction")
        ' Constraints are turned off before Fill, so rows that break the typed tables' keys or
        ' relations do not stop the load. They stay off for the returned DataSet.
        ds.EnforceConstraints = False
        da.Fill(ds)
        'Need at lease three result for Hearing Evaluation.
        Dim hasLeft, hasRight, hasSF As Boolean
        Dim i As Int32
        Dim drNew As DataRow
        'Check to see if 3 RECORDs exist in HearingLossResult table
        hasLeft = False
        hasRight = False
        hasSF = False

        For i = 0 To ds.Tables("HearingLossResult").Rows.Count - 1
            If CType(ds.Tables("HearingLossResult").Rows(i).Item("ear"), String) = "Left" Then
                hasLeft = True
            ElseIf CType(ds.Tables("HearingLossResult").Rows(i).Item("ear"), String) = "Right" Then
                hasRight = True
            ElseIf CType(ds.Tables("HearingLossResult").Rows(i).Item("ear"), String) = "Sound Field" Then
                hasSF = True
            End If
        Next
        If Not hasLeft Then
            drNew = ds.Tables("HearingLossResult").NewRow()
            drNew("baby_id") = baby_id
            drNew("ear") = "Left"
            ds.Tables("HearingLossResult").Rows.Add(drNew)
        End If
        If Not hasRight Then
            drNew = ds.Tables("HearingLossResult").NewRow()
            drNew("baby_id") = baby_id
            drNew("ear") = "Right"
            ds.Tables("HearingLossResult").Rows.Add(drNew)
        End If
        If Not hasSF Then
            drNew = ds.Tables("HearingLossResult").NewRow()
            drNew("baby_id") = baby_id
            drNew("ear") = "Sound Field"
            ds.Tables("HearingLossResult").Rows.Add(drNew)
        End If

        Return ds
    End Function
    ''' <summary>
    ''' Returns the where clause that filters on the given section of the CDC report.
    ''' </summary>
    ''' <param name="clicked_on_section"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function CDCSectionFilterCriteria(ByVal clicked_on_section As Int32) As String
        ' Maps a clicked section to a filter string. Section 4 returns a fixed null test. Sections
        ' that are total or miscellaneous columns, or that have sub-categories, become an
        ' inclusive range on the section's column. Every other section becomes an equality test.
        ' The column name is looked up before the section-4 check, even though that branch does
        ' not use it.
        Dim column_to_filter_on As String = CDCBrowseColumnToFilter(clicked_on_section)
        Dim console_row As String = ""
        If clicked_on_section = 4 Then  'the row with TNP, return immediately
            Return "eipass_report_section is null and hlpass_report_section is null "
        ElseIf CDCSectionIsATotalColumnOrMiscColumn(clicked_on_section) OrElse CDCSectionHasASubCategory(clicked_on_section) Then

            Dim section_starts, section_ends As Int32
            section_starts = 0
            section_ends = 0
            CDCStartAndEndSectionsForSection(clicked_on_section, section_starts, section_ends)
            ' A range that collapses to one number is widened by one each side. With starts = ends
            ' = 10 the filter becomes "col >= 9 and col <= 11". A section that
            ' CDCStartAndEndSectionsForSection does not recognize leaves both at 0, which gives
            ' the range -1 to 1.
            If section_starts = section_ends Then
                section_starts = section_starts - 1
                section_ends = section_ends + 1
            End If
            console_row = column_to_filter_on & " >= " & section_starts.ToString() & " and " & _
                    column_to_filter_on & " <= " & section_ends.ToString()
        Else
            console_row = column_to_filter_on & "=" & clicked_on_section.ToString()
        End If
        Return console_row
    End Function

    ''' <summary>
    ''' Is section a column with sub categories
    ''' </summary>
    ''' <param name="section"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function CDCSectionHasASubCategory(ByVal section As Int32) As String
        Select Case section
            Case StaticData.CDCReportSection.NO_LOSS_REPORT_SECTION_START, StaticData.CDCReportSection.YES_LOSS_REPORT_SECTION_START, StaticData.CDCReportSection.EI_RECEIVING_LATE
                Return True
            Case Else
                Return False
        End Select
    End Function


    ''' <summary>
    ''' Is section a Total Column (do not filter it), 99=first column, so it is considered a Total column
    ''' </summary>
    ''' <param name="section"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function CDCSectionIsATotalColumnOrMiscColumn(ByVal section As Int32) As Boolean
        Select Case section
            Case StaticData.CDCReportSection.DX_NO_REPORT_SECTION_START, StaticData.CDCReportSection.EI_NONPC_REPORT_SECTION_START, StaticData.CDCReportSection.EI_NO_REPORT_SECTION_START, _
                StaticData.CDCReportSection.EI_IFSP_REPORT_SECTION_START, StaticData.CDCReportSection.EI_RECEIVING_SECTION_START, StaticData.CDCReportSection.HLPASS_REPORT_SECTION_START, _
                StaticData.CDCReportSection.EIPASS_REPORT_SECTION_START, StaticData.CDCReportSection.EINODX_REPORT_SECTION_START, StaticData.CDCReportSection.EIREF_REPORT_SECTION
                Return True
            Case Else
                Return False
        End Select
    End Function
    ''' <summary>
    ''' sections with subsections, and the starting and ending section numbers they cover
    ''' </summary>
    ''' <param name="section"></param>
    ''' <param name="starts"></param>
    ''' <param name="ends"></param>
    ''' <remarks></remarks>
    Public Sub CDCStartAndEndSectionsForSection(ByVal section As Int32, ByRef starts As Int32, ByRef ends As Int32)
        If section = StaticData.CDCReportSection.NO_LOSS_REPORT_SECTION_START Then
            starts = StaticData.CDCReportSection.NO_LOSS_REPORT_SECTION_START
            ends = 39
        End If
        If section = StaticData.CDCReportSection.YES_LOSS_REPORT_SECTION_START Then
            starts = StaticData.CDCReportSection.YES_LOSS_REPORT_SECTION_START
            ends = 49
        End If
        If section = StaticData.CDCReportSection.DX_NO_REPORT_SECTION_START Then
            starts = StaticData.CDCReportSection.DX_NO_REPORT_SECTION_START
            ends = 98
        End If
        If section = StaticData.CDCReportSection.EIREF_REPORT_SECTION Then
            starts = StaticData.CDCReportSection.EIREF_REPORT_SECTION
            ends = StaticData.CDCReportSection.EIREF_REPORT_SECTION_END
        End If
        If section = StaticData.CDCReportSection.EI_RECEIVING_SECTION_START Then
            starts = StaticData.CDCReportSection.EI_RECEIVING_SECTION_START
            ends = StaticData.CDCReportSection.EI_RECEIVING_LATE_REFUSED
        End If
        If section = StaticData.CDCReportSection.EI_RECEIVING_LATE Then  'handle referred and not referred in total column under Early Intervention
            starts = StaticData.CDCReportSection.EI_RECEIVING_LATE
            ends = StaticData.CDCReportSection.EI_RECEIVING_LATE_REFUSED
        End If
        If section = StaticData.CDCReportSection.EINOTREF_REPORT_SECTION Then
            starts = StaticData.CDCReportSection.EINOTREF_REPORT_SECTION
            ends = StaticData.CDCReportSection.EINOTREF_REPORT_SECTION
        End If
        If section = StaticData.CDCReportSection.EI_IFSP_REPORT_SECTION_START Then
            starts = StaticData.CDCReportSection.EI_IFSP_REPORT_SECTION_START
            ends = 209
        End If
        If section = StaticData.CDCReportSection.EI_NONPC_REPORT_SECTION_START Then
            starts = StaticData.CDCReportSection.EI_NONPC_REPORT_SECTION_START
            ends = 399
        End If
        If section = StaticData.CDCReportSection.EI_NO_REPORT_SECTION_START Then
            starts = StaticData.CDCReportSection.EI_NO_REPORT_SECTION_START
            ends = 499
        End If
        If section = StaticData.CDCReportSection.HLPASS_REPORT_SECTION_START Then
            starts = StaticData.CDCReportSection.HLPASS_REPORT_SECTION_START
            ends = 599
        End If
        If section = StaticData.CDCReportSection.EIPASS_REPORT_SECTION_START Then
            starts = StaticData.CDCReportSection.EIPASS_REPORT_SECTION_START
            ends = 649
        End If
        If section = StaticData.CDCReportSection.EINODX_REPORT_SECTION_START Then
            starts = StaticData.CDCReportSection.EINODX_REPORT_SECTION_START
            ends = 699
        End If

    End Sub
    ''' <summary>
    ''' Returns the column to filter on for the given section
    ''' </summary>
    ''' <param name="section"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function CDCBrowseColumnToFilter(ByVal section As Int32) As String
        If section = StaticData.CDCReportSection.NOT_PASS_SECTION Then
            Return "TNP"
        End If
        If section >= StaticData.CDCReportSection.EINODX_REPORT_SECTION_START Then
            Return "einohl_report_section"
        End If
        If section >= StaticData.CDCReportSection.EIPASS_REPORT_SECTION_START Then
            Return "eipass_report_section"
        End If
        If section >= StaticData.CDCReportSection.HLPASS_REPORT_SECTION_START Then
            Return "hlpass_report_section"
        End If
        ' Because of the OrElse chain, a section goes to ei_report_section if it reaches either
        ' the EI_NO or the EI_NONPC threshold, or equals EI_MONITORINGONLY_SECTION.
        If section >= StaticData.CDCReportSection.EI_NO_REPORT_SECTION_START OrElse section = StaticData.CDCReportSection.EI_MONITORINGONLY_SECTION OrElse section >= StaticData.CDCReportSection.EI_NONPC_REPORT_SECTION_START Then  'use ei_report section to hold both section 100 and 300 of CDC report
            Return "ei_report_section"
        End If
        If section >= StaticData.CDCReportSection.EI_RECEIVING_SECTION_START Then
            Return "eirec_report_section"
        End If
        If section >= StaticData.CDCReportSection.EI_IFSP_REPORT_SECTION_START Then
            Return "ei_report_section"
        End If
        If section >= StaticData.CDCReportSection.EIREF_REPORT_SECTION Then
            Return "eiref_report_section"
        End If
        Return "dx_report_section"    ' 30-99

    End Function

#Region "Report List"

    ''' <summary>
    ''' Uses Guid.Empty as the user id and calls the two-argument overload.
    ''' </summary>
    Public Function GetReportCompleteList(ByVal connectionString As String) As DataSet
        Return GetReportCompleteList(connectionString, Guid.Empty)
    End Function
    ''' <summary>
    ''' Fills a new DataSet with the result sets of the report-list procedure. Because no table name
    ''' is given, the tables are named "Table", "Table1" and so on.
    ''' </summary>
    Public Function GetReportCompleteList(ByVal connectionString As String, ByVal gidUserID As Guid) As DataSet
        Dim da As New SqlClient.SqlDataAdapter
        Dim comm As New SqlClient.SqlCommand
        Dim sqlCon As New SqlClient.SqlConnection(connectionString)
        Dim retds As New DataSet

        da.SelectCommand = comm
        comm.Connection = sqlCon
        comm.CommandType = CommandType.StoredProcedure
        comm.CommandText = "procReportCompleteList"
        da.Fill(retds)

        Return retds
    End Function
    ''' <summary>
    ''' returns a text description for the given report id, text is used to populate a label on the report parameter screen, returns unsupported
    ''' if the given report is not supported
    ''' </summary>
    ''' <param name="ReportID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetReportDescription(ByVal ReportID As String) As String
        Select Case ReportID
            Case "1"
                Return "This report lists infants known to the current Facility or Facility Group."
            Case "2"
                Return "This report lists infants known to the current Facility or Facility Group with Outpatient screening results."
            Case "3"
                Return "This report lists babies by their Primary Care Provider.  The list for each Physician or Physician Group starts on a new page."
            Case "4"
                Return "This report may include babies with a Confirmed Loss, Confirmed Normal Hearing or Suspected Loss, depending on your selection criteria options.  Also, this report includes the Milestone and Early Intervention enrollment if it is entered.  Milestone ages are the baby's age in months for [Screening]/[Identification of Loss]/[Enrollment] respectively.  An exclamation mark (!) is noted for ages that have exceeded the target milestone."
            Case "5"
                Return "This report includes infants that are marked as 'Yes' for any Risk Indicator."
            Case "6"
                Return "This report lists babies who have Early Intervention entries filtered by either status or service type.  Deceased babies are not included in this report."
            Case "7"
                Return "This report lists babies who have Amplification entries and provides calculations for the JCIH 2007 Benchmark for Amplification.  Deceased babies are not included in this report."
            Case "8"
                Return "This report includes babies with the following classifications: 'Inpatient Referred', 'Missed Inpatient Screening', 'Inconclusive Inpatient Results', 'Refused Inpatient Screening', 'Transferred Out before/during Inpatient Screening', 'Outpatient Inconclusive Results', 'Need to Locate for Outpatient Screening', 'Scheduled for Outpatient Screening', 'No Outpatient Information'."
            Case "9"
                Return "This report includes babies with the following classifications:  'Evaluation in Process', 'Confirmed Loss after Evaluation', 'Risk Monitoring', 'Outpatient Referred', or 'No OP - > Evaluation'.  The babies are grouped by facility and the type of Action recommended.  A baby will show up for each Recommendation that is not completed."
            Case "10"
                Return "The Flow Chart lets screening program coordinators see the 'flow' of babies through a Two Stage screening protocol.  Two Stage protocols are designed to screen the baby with cheap and efficient technology (OAE) before the baby leaves the hospital (Inpatient, IP).  If the baby is not screened or refers for more screening then the hospital makes appointments to have the mom and baby come back for Outpatient (OP) screening with a more advanced technology. There are three main sections to this report: Inpatient, Outpatient and Hearing Status (Evaluation).  The Total # of infants at the top of the chart indicates how many infants are represented by this hospital.  Facilities can be grouped as Birth Facilities or IP Screening Facilities.  The OP section accounts for all infants who 'Referred', whose IP results were Inconclusive or who were 'Not Screened' during IP.  The OP results are divided vertically into two sections representing these general categories.   'Atypical - > Dx' represents infants who have an evaluation in process or a confirmed loss (including Risk Monitoring) although they (1) Passed either IP or OP, (2) were not screened at IP or OP.  For the Hearing Status section the Total Rec. for Evaluation includes infants who Referred OP, were marked as No OP -> Dx and babies who were atypically referred for Dx. Note: Hospitals giving Dx Recommendations of 'Monitor Risks' to Pass infants may see higher than expected numbers in the 'Atypical - > Dx' classification."
            Case "11"
                Return "This report shows screening outcome rates broken down by screening Facility, Screener and then the stage of screening.  Audiologists are included as Screeners on this report as well as other screens in HITRACK.  All results are counted unless filtered by technology type."
            Case "12"
                Return "This report provides a comprehensive view of Milestone timeliness.  Each Milestone, 'Screening', 'Hearing Evaluation' and 'Early Intervention Enrollment' is broken down into 'Met', 'Late', 'Overdue' and 'Due soon' categories with counts and percents.  Deceased, Refused and Transferred infants are excluded from the Milestone counts."
            Case "13"
                Return "This report shows summary information for OAE and A-ABR screening.  Each count represents a -head- screening outcome at a given stage of screening.  For example, if the Most Conclusive Ear results are both OAE then the baby is counted in the OAE column.  If the Most Conclusive Ear results are both A-ABR then the baby is counted in the A-ABR column.  Babies who have a Most Conclusive Ear result with one technology and a different technology on the other ear are counted under Mixed.  The first Totals column shows the number of infants for the facility for Inpatient and Outpatient with the number of infants not screened at each stage is listed in curly braces.  Another noteworthy count on this report is the {Non-Pass OAE} count under the A-ABR column.  This number shows the number of babies with A-ABR Most Conclusive Results that also did not pass screening with OAE."
            Case "14"
                Return "This report lets screening program coordinators see the 'flow' of kids through a Two Stage screening protocol and functions in a similar manner to the Flow Chart.  On this report each row of numbers and percentages represents a facility grouped as either a Birthing or Screening location followed by an 'All Facilities' total at the end of the report.  "
            Case "15"
                Return "This report lists screening and evaluation statistics by quarter for hospitals."
            Case "16"
                Return "If you need more information about setting criteria for the CDC report, please check the HI*TRACK 4 manual, or contact the HI*TRACK Help Desk."
            Case "17"
                Return "This report includes infants with duplicate Medical ID numbers in the system."
            Case "18"
                Return "This report includes infants who share the same last name and date of birth.  Birth order is included to help you distinguish records for twins and multiple births."
            Case "19"
                Return "This report allows users to build a duplicate list based on a variety of field combinations."
            Case "20"
                Return "This report lists babies who have lab testing results recorded and provides lab related notice history."
            Case Else
                If BusinessLayer.Common.IsStringGuid(ReportID) Then
                    Return "User Defined Report"
                Else
                    Return "unsupported"
                End If
        End Select
    End Function

#End Region

    ''' <summary>
    ''' The sentinel that IsNullDate treats as "no date", alongside the default Date value.
    ''' </summary>
    Public Const DATE_NULL As Date = #1/1/1900#

End Module
