Imports System
Imports HiTrack_4_BL
Imports HiTrack_4_BL.BO
Imports HiTrack_4_BL.BO.BabyList.BabyDetails
Imports HiTrack_4_BL.BO.Classifications
Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports HiTrack_4_Reports.StaticData.HT_Classification

''' <summary>
''' Builds the Risk Indicator report data set. It runs procRiskIndicatorReport and names the result
''' tables it needs. It nests risk and contact rows under their baby. It then derives a one-row
''' "Summary" table whose nested child tables hold the gender, risk, diagnostic-method, disposition
''' and degree counts the report layout reads.
''' </summary>
Public Class RiskIndicatorReport
        Inherits IReport

        ''' <summary>
        ''' Column added to every summary child table; it always holds parentColumnValue so each
        ''' child row links to the single Summary row through a nested relation.
        ''' </summary>
        Private Const parentColumnName As String = "parentName"
        ''' <summary>
        ''' Stored both as the Summary table's only "name" value and in every child's parentName
        ''' column; the relations built in generateSummaryTableForRiskReport put a foreign key on
        ''' it, so a child row carrying any other value would break that constraint.
        ''' </summary>
        Private Const parentColumnValue As String = "parent"
        ''' <summary>
        ''' Set only at the end of Run and exposed through ResultsPresentInReportData, so it reads
        ''' False until Run has completed once.
        ''' </summary>
        Dim ResultsPresentInDataSet As Boolean


        ''' <summary>
        ''' Hands the connection string to the base class, which exposes it as ConnectionString for
        ''' both the report query and the drop-down query.
        ''' </summary>
        Public Sub New(ByVal conn As String)
                MyBase.New(conn)
        End Sub


        ''' <summary>
        ''' File name under which the rendered report is produced.
        ''' </summary>
        Public Overrides ReadOnly Property ReportName() As String
                Get
                        Return "riskindicator.pdf"
                End Get
        End Property

        ''' <summary>
        ''' Unsuppresses the explanation section and writes the fixed description into its
        ''' "txtExplanation" object; the section must hold an object by that name of type TextObject
        ''' or the CType cast fails.
        ''' </summary>
        Public Overrides Sub SetExplanationText(ByRef ExplanationSection As Section)
                ExplanationSection.SectionFormat.EnableSuppress = False
                Dim txtExplanation As TextObject
                txtExplanation = CType(ExplanationSection.ReportObjects("txtExplanation"), TextObject)
                txtExplanation.Text = "This report includes infants that are marked as 'Yes' for any Risk Indicator."
        End Sub


        ''' <summary>
        ''' Returns the filled data set; the ContactInfo table and its relation are set up only when
        ''' isContactIncluded is exactly "Y".
        ''' </summary>
        Public Overrides Function Run(ByVal strWhereClause As String, ByVal isContactIncluded As String, ByVal isMethodDescIncluded As Boolean, ByVal isMCROnly As String, ByVal sortByColumnName As String, ByVal facilityName As String, ByVal sortByDisplayName As String, ByVal dsCriteria As DataSet, ByVal dsAdvCriteria As DataSet) As DataSet
                Dim ds As DataSet = New DataSet("HiTrackReport")
                ' The length check runs before the header or any database work, so an over-long
                ' filter yields an exception and no partial data set.
                If strWhereClause.Length >= WHERECLAUSE_MAXLENGTH Then
                        Throw New Exceptions.QueryTooComplex()
                End If


                ' The header is written into ds before Fill, so the procedure's result sets are
                ' appended after whatever tables this call has already placed in ds.
                ReportCommon.winGenerateReportHeader(ds, "Risk Indicator Report", facilityName, sortByDisplayName, dsCriteria, dsAdvCriteria)

                ' The connection is not opened here; SqlDataAdapter.Fill opens a closed connection
                ' itself and closes it again when it finishes.
                Dim connection = New SqlConnection
                connection.ConnectionString = Me.ConnectionString

                Dim da As New SqlDataAdapter
                Dim cmd As New SqlCommand
                cmd.CommandText = "procRiskIndicatorReport"
                ' The filter text goes to the stored procedure as a parameter, together with the
                ' contact flag, the sort column and the current facility or facility group id
                ' taken from the base class.
                cmd.Parameters.Add("@whereClause", SqlDbType.NVarChar, 3500).Value = strWhereClause
                cmd.Parameters.Add("@includeContact", SqlDbType.Char, 1).Value = isContactIncluded
                cmd.Parameters.Add("@sortBy", SqlDbType.VarChar, 100).Value = sortByColumnName
                cmd.Parameters.Add("@g_or_f_id", SqlDbType.UniqueIdentifier, 16).Value = Me.FacilityID
                cmd.CommandType = CommandType.StoredProcedure
                ' Uses the base class's long timeout instead of the command's default.
                cmd.CommandTimeout = Me.LongCommandTimeout
                cmd.Connection = connection
                da.SelectCommand = cmd
                ' Fill with no table name adds one table per result set, in the order the
                ' procedure returns them.
                da.Fill(ds)

                ' Fixed positions 2 to 7, and 9 below, depend on how many tables ds held before
                ' Fill and on the procedure's result-set order; a change to either shifts every
                ' name. Table 8 keeps its default name.
                ds.Tables(2).TableName = "BabyInfo"
                ds.Tables(3).TableName = "RiskIndicator_list"
                ds.Tables(4).TableName = "RiskIndicator_summary"
                ds.Tables(5).TableName = "DispositionType_summary"
                ds.Tables(6).TableName = "DegreeType_summary"
                ds.Tables(7).TableName = "Nursery_summary"

                ' Relations.Add creates a unique constraint on BabyInfo.id and a foreign key on
                ' RiskIndicator_list.baby_id, so ids must be unique and every risk row must belong
                ' to a listed baby; Nested places the risk rows inside their baby when the data is
                ' read as XML.
                ds.Relations.Add("baby_riskIndicator", ds.Tables("BabyInfo").Columns("id"), ds.Tables("RiskIndicator_list").Columns("baby_id"))
                ds.Relations("baby_riskIndicator").Nested = True
                ' Exact string comparison, so only "Y" links the contact table to the babies.
                If isContactIncluded = "Y" Then
                        ds.Tables(9).TableName = "ContactInfo"
                        ds.Relations.Add("baby_contactInfo", ds.Tables("BabyInfo").Columns("id"), ds.Tables("ContactInfo").Columns("baby_id"))
                        ds.Relations("baby_contactInfo").Nested = True
                End If

                ' Copies the raw summary result sets into new Summary_* tables under one parent
                ' row; it must run before the removals below, which drop the source tables it
                ' reads.
                generateSummaryTableForRiskReport(ds, "BabyInfo", "gender", "BabyDxTestType", "RiskIndicator_summary", "DispositionType_summary", "DegreeType_summary", "Nursery_summary", isMethodDescIncluded)

                ' The three copied sources are dropped so they do not sit beside their Summary_*
                ' copies, while Nursery_summary stays. Removing positions 4 to 6 leaves BabyInfo
                ' at position 2, which the flag below relies on.
                ds.Tables.Remove("RiskIndicator_summary")
                ds.Tables.Remove("DispositionType_summary")
                ds.Tables.Remove("DegreeType_summary")

                ' Counts babies, not risk rows, because ds.Tables(2) is still BabyInfo at this
                ' point.
                Me.ResultsPresentInDataSet = IIf(ds.Tables(2).Rows.Count > 0, True, False)

                Return ds
        End Function



        ''' <summary>
        ''' Loads the common drop-down lists and adds a "risk_indicator" table filled by
        ''' procRiskIndicatorDDLForFaciltyOrFacilityGroup for the current FacilityID.
        ''' </summary>
        Private Function getReportDDL_Facility(ByVal facility_id As System.Guid) As System.Data.DataSet
                Dim dsListItems As DataSet = ReportCommon.getReportDDL(Me.ConnectionString)
                Dim SQLQuery As String = "procRiskIndicatorDDLForFaciltyOrFacilityGroup '" & Me.FacilityID.ToString & "'"
                Dim myDataAdapter As New SqlDataAdapter(SQLQuery, Me.ConnectionString)
                myDataAdapter.Fill(dsListItems, "risk_indicator")
                Return dsListItems
        End Function



        ''' <summary>
        ''' Flattens per-risk rows into one row per baby. For example, source rows (A, "X"), (A,
        ''' "Y"), (B, "Z") give (A, "X, Y") and (B, "Z"). Only adjacent rows are merged, so the
        ''' source must be ordered by baby_id; a baby whose rows are split apart gets more than one
        ''' output row.
        ''' </summary>
        Private Sub generateRiskList(ByVal ds As DataSet, ByVal DBTblRiskIndicator As String, ByVal riskListTableName As String)
                ' Note -- DBTblRiskIndicator is the name of table in ds which represent the data for the 'rileRpt_01_RiskLabel'
                ds.Tables.Add(riskListTableName)
                ds.Tables(riskListTableName).Columns.Add("baby_id", GetType(System.Guid))
                ds.Tables(riskListTableName).Columns.Add("riskList", GetType(System.String))

                Dim tmpDr As DataRow
                Dim curDr As DataRow
                Dim firstBaby_id As System.Guid
                Dim secondBaby_id As System.Guid
                Dim riskString As String

                Dim i As Integer = 0
                ' Each pass of the outer loop builds one output row, and on entry i always points
                ' at the first row of a group not yet processed.
                Do While i <= ds.Tables(DBTblRiskIndicator).Rows.Count - 1
                        curDr = ds.Tables(DBTblRiskIndicator).Rows(i)
                        tmpDr = ds.Tables(riskListTableName).NewRow

                        firstBaby_id = CType(curDr("baby_id"), System.Guid)
                        ' Cleared for every baby so labels never carry over between groups.
                        riskString = ""

                        ' Note:  for each block of rows with the same baby_id in DBTblRiskIndicator, we generate only one row in the data table riskListTableName
                        Do While i <> ds.Tables(DBTblRiskIndicator).Rows.Count
                                curDr = ds.Tables(DBTblRiskIndicator).Rows(i)
                                secondBaby_id = CType(curDr("baby_id"), System.Guid)

                                ' The first inner pass always matches, because curDr is the row
                                ' firstBaby_id was read from, so every group contributes at least
                                ' one label.
                                If secondBaby_id.Equals(firstBaby_id) Then
                                        ' data in this row belong to the same baby_id
                                        If riskString <> "" Then
                                                riskString += ", "
                                        End If
                                        ' Labels are joined with ", " only between items, never
                                        ' before the first one.
                                        riskString += CType(curDr("indicator_label"), String)
                                Else
                                        Exit Do
                                End If
                                i = i + 1
                        Loop
                        ' need to minus i by 1 here, because on the last iteration of the inner 'Do While', i has already been increased by 1. 
                        i = i - 1

                        tmpDr("baby_id") = firstBaby_id
                        tmpDr("riskList") = riskString
                        ds.Tables(riskListTableName).Rows.Add(tmpDr)

                        ' Together with the decrement above, this leaves i on the first row of the
                        ' next baby, or one past the end, which ends the outer loop.
                        i = i + 1
                Loop
        End Sub


        ''' <summary>
        ''' Builds a Summary table with a single row and fills five child summary tables. It then
        ''' links each child to that row through nested relations, so the report finds every count
        ''' under one parent. The method table is created and linked last. The parameters name the
        ''' source tables and columns already in ds.
        ''' </summary>
        Private Sub generateSummaryTableForRiskReport(ByVal ds As DataSet, ByVal babyInfoTableName As String, ByVal genderColumnName As String, ByVal BabyDxTypeColumnName As String, ByVal DBTblRiskSummaryName As String, ByVal DBTblDisTypeSummaryName As String, ByVal DBTblDegreeTypeSummaryName As String, ByVal DBTblNurserySummaryName As String, ByVal isMethodDescIncluded As Boolean)
                Dim strSummaryTblName As String = "Summary"
                Dim strGenderSummaryTblName As String
                Dim strRiskSummaryTblName As String
                Dim strDxSummaryTblName As String
                Dim strDisTypeSummaryTblName As String
                Dim strDegreeTypeSummaryTblName As String
                Dim strMethodDescTblName As String

                ds.Tables.Add(strSummaryTblName)
                ds.Tables(strSummaryTblName).Columns.Add("name", GetType(System.String))
                ' This one row is the parent of every relation added below, and its "name" value
                ' must stay unique because each relation puts a unique constraint on that column.
                ds.Tables(strSummaryTblName).Rows.Add(New String() {parentColumnValue})

                strGenderSummaryTblName = "Summary_gender_count"
                ' Each generate call creates its own target table, so the matching relation can
                ' only be added afterwards, once both tables are in ds.
                generateGenderSummary(ds, babyInfoTableName, genderColumnName, strGenderSummaryTblName)

                strRiskSummaryTblName = "Summary_risk_count"
                generateRiskSummary(ds, DBTblRiskSummaryName, strRiskSummaryTblName)

                strDxSummaryTblName = "Summary_DxType_count"
                generateDxTypeSummary(ds, babyInfoTableName, BabyDxTypeColumnName, strDxSummaryTblName)

                strDisTypeSummaryTblName = "Summary_disType_count"
                generateDisTypeSummary(ds, DBTblDisTypeSummaryName, strDisTypeSummaryTblName)

                strDegreeTypeSummaryTblName = "Summary_degreeType_count"
                generateDegreeTypeSummary(ds, DBTblDegreeTypeSummaryName, strDegreeTypeSummaryTblName)

                ' add relation between the Summary table and the *_summary tables
                ds.Relations.Add(strGenderSummaryTblName, ds.Tables(strSummaryTblName).Columns("name"), ds.Tables(strGenderSummaryTblName).Columns(parentColumnName))
                ds.Relations.Add(strRiskSummaryTblName, ds.Tables(strSummaryTblName).Columns("name"), ds.Tables(strRiskSummaryTblName).Columns(parentColumnName))
                ds.Relations.Add(strDxSummaryTblName, ds.Tables(strSummaryTblName).Columns("name"), ds.Tables(strDxSummaryTblName).Columns(parentColumnName))
                ds.Relations.Add(strDisTypeSummaryTblName, ds.Tables(strSummaryTblName).Columns("name"), ds.Tables(strDisTypeSummaryTblName).Columns(parentColumnName))
                ds.Relations.Add(strDegreeTypeSummaryTblName, ds.Tables(strSummaryTblName).Columns("name"), ds.Tables(strDegreeTypeSummaryTblName).Columns(parentColumnName))


                ' Nested lets every child table render inside the single Summary row when the data
                ' set is read as XML.
                ds.Relations(strGenderSummaryTblName).Nested = True
                ds.Relations(strRiskSummaryTblName).Nested = True
                ds.Relations(strDxSummaryTblName).Nested = True
                ds.Relations(strDisTypeSummaryTblName).Nested = True
                ds.Relations(strDegreeTypeSummaryTblName).Nested = True


                ' Created the method desc table here, but after the relation between Summary and sub data tables are created
                ' this is because if the two tables with relation between them are nested, the child table has to be the second one added in relation
                strMethodDescTblName = "method"
                ' The table is created with one row already carrying parentColumnValue, so the
                ' relation on the next line finds its parent.
                generateMethodDescTable(ds, strMethodDescTblName, isMethodDescIncluded)
                ds.Relations.Add("summary_method_desc", ds.Tables(strSummaryTblName).Columns("name"), ds.Tables(strMethodDescTblName).Columns(parentColumnName))
                ds.Relations("summary_method_desc").Nested = True
        End Sub


        ''' <summary>
        ''' Counts the BabyInfo rows by gender into a one-row table. "M" and "F" are counted
        ''' directly, and nulls and any other value fall into unspecified, which is derived by
        ''' subtraction. For example, 10 rows with four "M", five "F" and one null give 10, 4, 5, 1.
        ''' </summary>
        Private Sub generateGenderSummary(ByVal ds As DataSet, ByVal babyInfoTableName As String, ByVal genderColumnName As String, ByVal genderTableName As String)
                ' assume that there is only one row in the Summary datatable
                Dim i As Integer
                Dim totalBabies As Integer
                Dim maleCount As Integer = 0
                Dim femaleCount As Integer = 0
                Dim unspecifiedCount As Integer

                ds.Tables.Add(genderTableName)
                ds.Tables(genderTableName).Columns.Add("totalCount", GetType(System.Int32))
                ds.Tables(genderTableName).Columns.Add("maleCount", GetType(System.Int32))
                ds.Tables(genderTableName).Columns.Add("femaleCount", GetType(System.Int32))
                ds.Tables(genderTableName).Columns.Add("unspecifiedCount", GetType(System.Int32))
                ds.Tables(genderTableName).Columns.Add(parentColumnName, GetType(System.String))


                ' Get total number of babies
                totalBabies = ds.Tables(babyInfoTableName).Rows.Count

                For i = 0 To totalBabies - 1
                        ' Null genders are skipped here, so they end up in unspecifiedCount.
                        If ds.Tables(babyInfoTableName).Rows(i).IsNull(genderColumnName) = False Then
                                If ds.Tables(babyInfoTableName).Rows(i)(genderColumnName) = "M" Then
                                        maleCount = maleCount + 1
                                ElseIf ds.Tables(babyInfoTableName).Rows(i)(genderColumnName) = "F" Then
                                        femaleCount = femaleCount + 1
                                End If
                        End If
                Next

                unspecifiedCount = totalBabies - maleCount - femaleCount
                ' Values must follow the column order above: total, male, female, unspecified,
                ' parent.
                ds.Tables(genderTableName).Rows.Add(totalBabies, maleCount, femaleCount, unspecifiedCount, parentColumnValue)
        End Sub


        ''' <summary>
        ''' Copies the raw risk summary row by row and adds the parent link. The source's first
        ''' three columns are taken by position as id, label and count, so the procedure must return
        ''' them in that order.
        ''' </summary>
        Private Sub generateRiskSummary(ByVal ds As DataSet, ByVal DBTblRiskSummaryName As String, ByVal riskTableName As String)
                Dim i As Integer
                Dim tmpDr As DataRow
                Dim curDr As DataRow

                ds.Tables.Add(riskTableName)
                ds.Tables(riskTableName).Columns.Add("id", GetType(System.Guid))
                ds.Tables(riskTableName).Columns.Add("risk_label", GetType(System.String))
                ds.Tables(riskTableName).Columns.Add("risk_count", GetType(System.Int32))
                ds.Tables(riskTableName).Columns.Add(parentColumnName, GetType(System.String))

                i = 0
                Do While i <= ds.Tables(DBTblRiskSummaryName).Rows.Count - 1
                        curDr = ds.Tables(DBTblRiskSummaryName).Rows(i)
                        tmpDr = ds.Tables(riskTableName).NewRow

                        tmpDr(0) = curDr(0)
                        tmpDr(1) = curDr(1)
                        tmpDr(2) = curDr(2)
                        tmpDr(3) = parentColumnValue
                        ds.Tables(riskTableName).Rows.Add(tmpDr)

                        i += 1
                Loop
        End Sub


        ''' <summary>
        ''' Counts babies per diagnostic method from the BabyDxTestType string: "D", "O", "T" and
        ''' "B" each add one to DxABR_count, OAE_count, Tym_count and Behav_count. A value of "DO"
        ''' adds one to both DxABR_count and OAE_count, and a baby counts at most once per method.
        ''' </summary>
        Private Sub generateDxTypeSummary(ByVal ds As DataSet, ByVal babyInfoTableName As String, ByVal BabyDxTypeColumnName As String, ByVal DxTypeTableName As String)
                Dim abrCount As Integer = 0
                Dim tymCount As Integer = 0
                Dim oaeCount As Integer = 0
                Dim behavCount As Integer = 0


                For j As Integer = 0 To ds.Tables(babyInfoTableName).Rows.Count - 1
                        ' The column must be non-null in every row, since CType cannot turn DBNull
                        ' into a String.
                        Dim DxTypes As String = CType(ds.Tables(babyInfoTableName).Rows(j)(BabyDxTypeColumnName), String)
                        ' Used only as a presence test; where the letter sits in the string does
                        ' not matter.
                        If DxTypes.LastIndexOf("D") <> -1 Then
                                abrCount = abrCount + 1
                        End If
                        If DxTypes.LastIndexOf("O") <> -1 Then
                                oaeCount = oaeCount + 1
                        End If
                        If DxTypes.LastIndexOf("T") <> -1 Then
                                tymCount = tymCount + 1
                        End If
                        If DxTypes.LastIndexOf("B") <> -1 Then
                                behavCount = behavCount + 1
                        End If
                Next


                ds.Tables.Add(DxTypeTableName)
                ds.Tables(DxTypeTableName).Columns.Add("DxABR_count", GetType(System.Int32))
                ds.Tables(DxTypeTableName).Columns.Add("OAE_count", GetType(System.Int32))
                ds.Tables(DxTypeTableName).Columns.Add("Tym_count", GetType(System.Int32))
                ds.Tables(DxTypeTableName).Columns.Add("Behav_count", GetType(System.Int32))
                ds.Tables(DxTypeTableName).Columns.Add(parentColumnName, GetType(System.String))

                ' Argument order follows the column order (ABR, OAE, Tym, Behav, parent), which
                ' differs from the order the counters were declared in.
                ds.Tables(DxTypeTableName).Rows.Add(abrCount, oaeCount, tymCount, behavCount, parentColumnValue)
        End Sub


        ''' <summary>
        ''' Folds the disposition summary into one row per label. Source rows come in threes: the
        ''' first gives the label and R count, and the next two give the L and S counts. Rows (x,
        ''' 5), (x, 2), (x, 1) become (x, 5, 2, 1). The row count must be a multiple of three with
        ''' each triple ordered R, L, S, and the labels of the second and third rows are never read.
        ''' </summary>
        Private Sub generateDisTypeSummary(ByVal ds As DataSet, ByVal DBTblDisTypeSummaryName As String, ByVal disTypeTableName As String)
                Dim i As Integer
                Dim tmpDr As DataRow
                Dim curDr As DataRow

                ds.Tables.Add(disTypeTableName)
                ds.Tables(disTypeTableName).Columns.Add("disType_label", GetType(System.String))
                ds.Tables(disTypeTableName).Columns.Add("disType_R_count", GetType(System.Int32))
                ds.Tables(disTypeTableName).Columns.Add("disType_L_count", GetType(System.Int32))
                ds.Tables(disTypeTableName).Columns.Add("disType_S_count", GetType(System.Int32))
                ds.Tables(disTypeTableName).Columns.Add(parentColumnName, GetType(System.String))

                i = 0
                Do While i <= ds.Tables(DBTblDisTypeSummaryName).Rows.Count - 1
                        tmpDr = ds.Tables(disTypeTableName).NewRow

                        curDr = ds.Tables(DBTblDisTypeSummaryName).Rows(i)
                        tmpDr("disType_label") = curDr("description")
                        tmpDr("disType_R_count") = curDr("disposition_type_count")

                        curDr = ds.Tables(DBTblDisTypeSummaryName).Rows(i + 1)
                        tmpDr("disType_L_count") = curDr("disposition_type_count")

                        curDr = ds.Tables(DBTblDisTypeSummaryName).Rows(i + 2)
                        tmpDr("disType_S_count") = curDr("disposition_type_count")

                        tmpDr(parentColumnName) = parentColumnValue

                        ds.Tables(disTypeTableName).Rows.Add(tmpDr)
                        ' Jumps to the first row of the next triple.
                        i = i + 3
                Loop
        End Sub


        ''' <summary>
        ''' Same triple folding as generateDisTypeSummary, reading degree_type_count instead: row i
        ''' gives the label and R count, and rows i + 1 and i + 2 give the L and S counts.
        ''' </summary>
        Private Sub generateDegreeTypeSummary(ByVal ds As DataSet, ByVal DBTblDegreeTypeSummaryName As String, ByVal degreeTypeTableName As String)
                Dim i As Integer
                Dim tmpDr As DataRow
                Dim curDr As DataRow

                ds.Tables.Add(degreeTypeTableName)
                ds.Tables(degreeTypeTableName).Columns.Add("degreeType_label", GetType(System.String))
                ds.Tables(degreeTypeTableName).Columns.Add("degreeType_R_count", GetType(System.Int32))
                ds.Tables(degreeTypeTableName).Columns.Add("degreeType_L_count", GetType(System.Int32))
                ds.Tables(degreeTypeTableName).Columns.Add("degreeType_S_count", GetType(System.Int32))
                ds.Tables(degreeTypeTableName).Columns.Add(parentColumnName, GetType(System.String))

                i = 0
                Do While i <= ds.Tables(DBTblDegreeTypeSummaryName).Rows.Count - 1
                        tmpDr = ds.Tables(degreeTypeTableName).NewRow

                        curDr = ds.Tables(DBTblDegreeTypeSummaryName).Rows(i)
                        tmpDr("degreeType_label") = curDr("description")
                        tmpDr("degreeType_R_count") = curDr("degree_type_count")

                        curDr = ds.Tables(DBTblDegreeTypeSummaryName).Rows(i + 1)
                        tmpDr("degreeType_L_count") = curDr("degree_type_count")

                        curDr = ds.Tables(DBTblDegreeTypeSummaryName).Rows(i + 2)
                        tmpDr("degreeType_S_count") = curDr("degree_type_count")

                        tmpDr(parentColumnName) = parentColumnValue

                        ds.Tables(degreeTypeTableName).Rows.Add(tmpDr)
                        i = i + 3
                Loop
        End Sub


        ''' <summary>
        ''' Creates the "method" table with one row whose methodDesc is empty and whose parentName
        ''' ties it to the Summary row.
        ''' </summary>
        Private Sub generateMethodDescTable(ByVal ds As DataSet, ByVal methodTableName As String, ByVal isMethodDescIncluded As Boolean)
                ds.Tables.Add(methodTableName)
                ds.Tables(methodTableName).Columns.Add("methodDesc", GetType(System.String))
                ds.Tables(methodTableName).Columns.Add(parentColumnName, GetType(System.String))

                With ds.Tables(methodTableName)
                        ' create a single blank row in the table
                        .Rows.Add(New String() {String.Empty, parentColumnValue})
                End With

        End Sub


        ''' <summary>
        ''' Delegates to getReportDDL_Facility for the current FacilityID.
        ''' </summary>
        Public Overrides Function getReportDDL() As System.Data.DataSet
                Return getReportDDL_Facility(Me.FacilityID)
        End Function

        ''' <summary>
        ''' True when the last Run returned at least one BabyInfo row; False before any run.
        ''' </summary>
        Public ReadOnly Property ResultsPresentInReportData() As Boolean
                Get
                        Return Me.ResultsPresentInDataSet
                End Get
        End Property
End Class
