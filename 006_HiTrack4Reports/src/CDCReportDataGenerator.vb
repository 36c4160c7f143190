' Builds a typed dsCDC report dataset by running three stored procedures over one shared
' connection and then reshaping the tables they return. The constructor sets up the commands,
' their parameters and the adapter table mappings. GetData fills the main export data first;
' unless only main data is asked for, it then loads the demographics and hearing-loss data and
' lists ids that appear in only one of HLP1 and HLP2. It raises SectionProcessed before each
' stage. AddBrowseableCountInfo is called separately on a filled dataset to mark rows for
' browsing, and ResultsPresentInReportData exposes a flag set at the end of GetData.
Imports System.Data.SqlClient

Partial Public Class CDCReportDataGenerator

    ''' <summary>
    ''' Adapter for procCDCHearingLossType; its table mappings name the five result sets that
    ''' procedure returns, in order.
    ''' </summary>
    Private DaHearingLossType As New SqlDataAdapter
    ''' <summary>
    ''' Shared by all three commands. Fill opens a closed connection and closes it again afterwards,
    ''' so no caller has to manage it.
    ''' </summary>
    Private SqlConnection1 As New SqlConnection
    Private SqlSelectCommand1 As New SqlCommand
    Private SqlSelectCommand2 As New SqlCommand
    Private cmdDemographics As New SqlCommand
    Private DaCDC As New SqlDataAdapter

    ''' <summary>
    ''' Stays False until GetData has run; afterwards it reflects only the most recent call.
    ''' </summary>
    Private ResultsPresentInDataSet As Boolean

    ''' <summary>
    ''' Every raise in this class passes 3 as the total. GetData raises stages 0 through 3, and
    ''' AddBrowseableCountInfo raises stage 2.
    ''' </summary>
    Public Event SectionProcessed(ByVal section_number As Short, ByVal total_sections As Short) 'This let's our report know that a certain part of the report has been processed

    ''' <summary>
    ''' Written into the "browseable" column of procCDCDataForExport rows that the report may offer
    ''' for browsing.
    ''' </summary>
    Private Const BROWSEABLE_Indicator As String = ">>>"

    Private Const LOSS_TYPE_COUNT As Integer = 5

    Private Enum LateralityTypes
        Unilateral
        Bilateral
        Unknown
    End Enum

    Private Enum EarDistinctionTypes
        Left
        Right
        NA
    End Enum

    ''' <summary>
    ''' Every command gets the same timeout and the shared connection. Parameters are declared here
    ''' without values; GetMainData and GetDemographicsData set the values before each Fill, so one
    ''' instance can serve repeated GetData calls.
    ''' </summary>
    Public Sub New(ByVal ConnectionString As String, ByVal CommandTimeOut As Integer)
        '
        'Initialization has to be handled by us.  The DataSetGenerator component 
        'is unable to handle it for us.
        '

        SqlSelectCommand1.CommandTimeout = CommandTimeOut
        SqlSelectCommand2.CommandTimeout = CommandTimeOut

        cmdDemographics.CommandTimeout = CommandTimeOut

        '
        'DaHearingLossType
        '
        Me.DaHearingLossType.SelectCommand = Me.SqlSelectCommand1
        ' A multi-result procedure names its result sets "Table", "Table1" and so on, in the order
        ' returned. These mappings send each one into a named typed table, so the procedure's
        ' result order must match them.
        Me.DaHearingLossType.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "HLP2", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id")})})
        Me.DaHearingLossType.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table1", "Babies_With_Hearing_Loss", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Total_Babies_With_Hearing_Loss", "Total_Babies_With_Hearing_Loss")}), New System.Data.Common.DataTableMapping("Table2", "Babies_In_Report", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Total_Babies_In_Report", "Total_Babies_In_Report")}), New System.Data.Common.DataTableMapping("Table3", "Ears_With_Unknown_Type", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Total_Ears_With_Unknown_Type", "Total_Ears_With_Unknown_Type")}), New System.Data.Common.DataTableMapping("Table4", "Hearing_Loss_Counts", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ear", "ear"), New System.Data.Common.DataColumnMapping("laterality", "laterality"), New System.Data.Common.DataColumnMapping("type", "type"), New System.Data.Common.DataColumnMapping("degree", "degree"), New System.Data.Common.DataColumnMapping("n", "n")})})
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = ConnectionString
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "[procCDCHearingLossType]"
        Me.SqlSelectCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' Dates, the facility id, the fluctuating flag, the user and the home-birth id are the
        ' same inputs that the other two commands take.
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_date", System.Data.SqlDbType.DateTime, 8))
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@end_date", System.Data.SqlDbType.DateTime, 8))
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@g_or_f_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IncludeFluctuating", System.Data.SqlDbType.Char, 1))
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht_user_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@homebirth_gorf_id", System.Data.SqlDbType.UniqueIdentifier, 16))

        '
        'DaCDC
        '
        Me.DaCDC.SelectCommand = Me.SqlSelectCommand2
        ' The first result set holds the N / report_item / report_section rows that
        ' AddBrowseableCountInfo and GetData's final check read. Later result sets go to LtFUList,
        ' HLP1 and categorized, in that order.
        Me.DaCDC.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "procCDCDataForExport", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("N", "N"), New System.Data.Common.DataColumnMapping("report_item", "report_item"), New System.Data.Common.DataColumnMapping("report_section", "report_section")})})
        Me.DaCDC.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table1", "LtFUList", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("FullName", "FullName")})})
        Me.DaCDC.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table2", "HLP1", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id")})})
        Me.DaCDC.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table3", "categorized", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id")})})
        '
        'SqlSelectCommand2
        '
        Me.SqlSelectCommand2.CommandText = "[procCDCDataForExport]"
        Me.SqlSelectCommand2.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand2.Connection = Me.SqlConnection1
        Me.SqlSelectCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_date", System.Data.SqlDbType.DateTime, 8))
        Me.SqlSelectCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@end_date", System.Data.SqlDbType.DateTime, 8))
        Me.SqlSelectCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@g_or_f_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.SqlSelectCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IncludeFluctuating", System.Data.SqlDbType.Char, 1))
        Me.SqlSelectCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht_user_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        ' Only the main export command takes state parameters; GetMainData sends an empty state
        ' string as DBNull.
        Me.SqlSelectCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@stateabbr", System.Data.SqlDbType.VarChar, 20))
        Me.SqlSelectCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@statename", System.Data.SqlDbType.VarChar, 20))
        Me.SqlSelectCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@homebirth_gorf_id", System.Data.SqlDbType.UniqueIdentifier, 16))


        'cmdDemographics
        '
        cmdDemographics.CommandText = "[procCDCDemographicsData]"
        cmdDemographics.CommandType = System.Data.CommandType.StoredProcedure
        cmdDemographics.Connection = Me.SqlConnection1
        cmdDemographics.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        cmdDemographics.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_date", System.Data.SqlDbType.DateTime, 8))
        cmdDemographics.Parameters.Add(New System.Data.SqlClient.SqlParameter("@end_date", System.Data.SqlDbType.DateTime, 8))
        cmdDemographics.Parameters.Add(New System.Data.SqlClient.SqlParameter("@g_or_f_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        cmdDemographics.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IncludeFluctuating", System.Data.SqlDbType.Char, 1))
        cmdDemographics.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht_user_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        cmdDemographics.Parameters.Add(New System.Data.SqlClient.SqlParameter("@homebirth_gorf_id", System.Data.SqlDbType.UniqueIdentifier, 16))

        ResultsPresentInDataSet = False
    End Sub

    ''' <summary>
    ''' Copies the first source row that matches laterality, type and degree, plus any extra ear
    ''' condition, into a new destination row. A matching row must exist, or indexing the Select
    ''' result with (0) throws. The whole ItemArray is copied, so both tables need columns in the
    ''' same order.
    ''' </summary>
    Private Sub InsertLossTypeReportRow(ByRef source_table As DataTable, ByRef dest_table As dsCDC.Hearing_Loss_CountsDataTable, ByVal laterality As String, ByVal type_of_loss As Guid, ByVal degree_of_loss As String, Optional ByVal ear_filter As String = "")
        ' A non-empty ear_filter becomes an extra " and ..." clause of the Select expression; an
        ' empty one adds no condition.
        If ear_filter <> "" Then
            ear_filter = " and " & ear_filter
        End If

        Dim row As dsCDC.Hearing_Loss_CountsRow = dest_table.NewRow()


        row.ItemArray = source_table.Select("Laterality = '" & laterality & "' and type = '" & _
        type_of_loss.ToString() & "' and degree ='" & degree_of_loss & "'" + ear_filter)(0).ItemArray

        ' For the three listed degree ids, the n of a second row is added. That row has the same
        ' laterality, type and ear clause but the paired degree id. For example, n of 4 plus a
        ' paired n of 2 stores 6. Any other degree is copied unchanged.
        Select Case degree_of_loss
            Case "00DABBBB-FA1C-4398-9230-045D3CE59602"
                'if MildModerate, combine with Mild, Moderate columns as well
                row("n") += source_table.Select("Laterality = '" & laterality & "' and type = '" & type_of_loss.ToString() & "' and degree ='00DABBBB-FA1C-4398-9230-045D3CE59606'" + ear_filter)(0)("n")
            Case "00DABBBB-FA1C-4398-9230-045D3CE59604"
                'if Moderate, combine with Moderately severe, Moderate columns as well
                row("n") += source_table.Select("Laterality = '" & laterality & "' and type = '" & type_of_loss.ToString() & "' and degree ='00dabbbb-fa1c-4398-9230-045d3ce59610'" + ear_filter)(0)("n")
            Case "00DABBBB-FA1C-4398-9230-045D3CE59603"
                'if Severe, combine with Severe, Profound column as well
                row("n") += source_table.Select("Laterality = '" & laterality & "' and type = '" & type_of_loss.ToString() & "' and degree ='00DABBBB-FA1C-4398-9230-045D3CE59608'" + ear_filter)(0)("n")
        End Select

        ' The row is added only after n holds its combined value.
        dest_table.Rows.Add(row)
    End Sub

    ''' <summary>
    ''' Adds "browseable" and "filterexpression" columns to procCDCDataForExport and sets them row
    ''' by row from the section number. Calling this twice on the same dataset fails, because the
    ''' columns already exist.
    ''' </summary>
    Public Sub AddBrowseableCountInfo(ByRef filleddataset As DataSet)
        Dim data_table As DataTable = filleddataset.Tables("procCDCDataForExport")
        Dim cat_table As DataTable = filleddataset.Tables("categorized")

        data_table.Columns.Add("browseable", GetType(String))
        data_table.Columns.Add("filterexpression", GetType(String))

        Dim section_number As Integer
        Dim start_section As Integer = 0
        Dim end_section As Integer = 0
        Dim base_filter_name As String = ""

        For Each row As DataRow In data_table.Rows
            ' report_section must be a non-null integer; its value picks the filter name and the
            ' section bounds.
            section_number = row("report_section")

            base_filter_name = ReportCommon.CDCBrowseColumnToFilter(section_number)


            ' TNP rows always get the marker and a fixed filter expression, whatever their section
            ' number. Rows below section 30 that are not TNP are left blank.
            If base_filter_name = "TNP" Then
                row("browseable") = BROWSEABLE_Indicator
                row("filterexpression") = "alltnp|4"
            ElseIf section_number >= 30 Then
                'See if we should mark this as browseable at the section level
                If cat_table.Select(base_filter_name & " = " & section_number).Length > 0 Then
                    'Display browse button
                    row("browseable") = BROWSEABLE_Indicator
                End If

                ' Reset before each use, because the ByRef call below writes into them.
                start_section = 0 : end_section = 0

                ' A null or zero N gets no filter expression. The section-level marker set just
                ' above may still stay on the row.
                If Not row("N").Equals(DBNull.Value) AndAlso row("N") > 0 Then
                    'See if we should mark this at the subsection level
                    If ReportCommon.CDCSectionIsATotalColumnOrMiscColumn(section_number) OrElse ReportCommon.CDCSectionHasASubCategory(section_number) Then

                        'Display browse button
                        row("browseable") = BROWSEABLE_Indicator

                        ' Fills start_section and end_section through ByRef parameters.
                        ReportCommon.CDCStartAndEndSectionsForSection(section_number, start_section, end_section)

                        ' Gives name|start|end. For example, a filter name F with bounds 31 and 34
                        ' gives "F|31|34".
                        row("filterexpression") = base_filter_name & "|" & start_section.ToString & "|" & end_section.ToString
                    Else
                        ' A plain subsection gives name|section, such as "F|35".
                        row("filterexpression") = base_filter_name & "|" & section_number.ToString
                    End If
                End If
            End If
        Next
        ' Reports stage 2 of 3 once every row has been marked.
        RaiseEvent SectionProcessed(CType(2, Short), CType(3, Short))
    End Sub

    ''' <summary>
    ''' Returns a new dsCDC on each call. The main data is always loaded; get_only_main_data=True
    ''' skips the demographics and hearing-loss stages and the LtFUList additions.
    ''' </summary>
    Public Function GetData(ByVal facilityID As System.Guid, ByVal start_date As DateTime, ByVal end_date As DateTime, ByVal IncludeFluctuating As Char, ByVal user_id As Guid, ByVal stateabbr As String, ByVal statename As String, ByVal get_only_main_data As Boolean, ByVal homebirth_gorf_id As Guid) As dsCDC
        Dim ds As New dsCDC

        Dim IncludeFluctuating_str As String = IncludeFluctuating

        ' Widens the range to whole days. A start of 08:30 becomes 00:00:00 of that day, and an
        ' end of 14:10 becomes 23:59:59 of its day.
        start_date = New DateTime(start_date.Year, start_date.Month, start_date.Day, 0, 0, 0)
        end_date = New DateTime(end_date.Year, end_date.Month, end_date.Day, 23, 59, 59)

        Dim HearingLossP1, HearingLossP2 As DataTable
        Dim rowP1() As DataRow
        Dim rowP2() As DataRow
        Dim table As DataTable
        Dim newRow, row2P1, row2P2 As DataRow


        ' Each stage raises progress before it runs, so stage n means "starting n".
        RaiseEvent SectionProcessed(CType(0, Short), CType(3, Short))
        GetMainData(facilityID, start_date, end_date, IncludeFluctuating_str, ds, user_id, stateabbr, statename, homebirth_gorf_id)


        If Not get_only_main_data Then

            RaiseEvent SectionProcessed(CType(1, Short), CType(3, Short))
            GetDemographicsData(facilityID, start_date, end_date, IncludeFluctuating_str, ds, user_id, homebirth_gorf_id)

            RaiseEvent SectionProcessed(CType(2, Short), CType(3, Short))
            GetHearingLossData(facilityID, start_date, end_date, IncludeFluctuating_str, ds, user_id, homebirth_gorf_id)

            RaiseEvent SectionProcessed(CType(3, Short), CType(3, Short))
            ' LtFUList was filled by the main data as the second result set; the loops below
            ' append rows to it.
            table = ds.Tables.Item("LtFUList")

            HearingLossP1 = ds.Tables.Item("HLP1")
            HearingLossP2 = ds.Tables.Item("HLP2")


            ' Adds a row for each HLP2 row whose id has no match in HLP1, labelled "Not a Loss on
            ' Part 1". HLP2 needs a FullName column and LtFUList a clue column.
            For Each row2P2 In HearingLossP2.Rows
                ' The id is quoted as a string inside the filter expression.
                rowP1 = HearingLossP1.Select("id='" & row2P2("id").ToString() & "'")
                If rowP1.Length = 0 Then
                    newRow = table.NewRow
                    newRow("id") = row2P2("id")
                    newRow("FullName") = row2P2("FullName").ToString
                    newRow("clue") = "Not a Loss on Part 1"
                    table.Rows.Add(newRow)
                End If
            Next

            ' The reverse check: each HLP1 id missing from HLP2 is added as "Not a Loss on Part
            ' 2". Ids present in both tables are never listed.
            For Each row2P1 In HearingLossP1.Rows
                rowP2 = HearingLossP2.Select("id='" & row2P1("id").ToString() & "'")
                If rowP2.Length = 0 Then
                    newRow = table.NewRow
                    newRow("id") = row2P1("id")
                    newRow("FullName") = row2P1("FullName").ToString
                    newRow("clue") = "Not a Loss on Part 2"
                    table.Rows.Add(newRow)
                End If
            Next
        End If

        ' Runs even when only main data was loaded. It reads the first column of the first row
        ' whose report_item is 'Total Occurrent Births'. If no such row exists, the (0) index
        ' throws.
        ResultsPresentInDataSet = IIf(ds.Tables.Item("procCDCDataForExport").Select("report_item='Total Occurrent Births'")(0)(0) > 0, True, False)
        Return ds
    End Function

    ''' <summary>
    ''' An empty Guid for the user or home-birth id and an empty state string are each sent as
    ''' DBNull, not as a value.
    ''' </summary>
    Private Sub GetMainData(ByVal facilityID As System.Guid, ByVal start_date As DateTime, ByVal end_date As DateTime, ByVal IncludeFluctuating As Char, ByRef ds As dsCDC, ByVal user_id As Guid, ByVal stateabbr As String, ByVal statename As String, ByVal homebirth_gorf_id As Guid)


        With SqlSelectCommand2.Parameters
            .Item("@g_or_f_Id").Value = facilityID
            .Item("@start_date").Value = start_date
            .Item("@end_date").Value = end_date
            .Item("@IncludeFluctuating").Value = IncludeFluctuating

            If user_id.Equals(System.Guid.Empty) Then
                .Item("@ht_user_id").Value = DBNull.Value
            Else 'otherwise just use it
                .Item("@ht_user_id").Value = user_id
            End If

            'State abbreviation
            If stateabbr <> "" Then
                .Item("@stateabbr").Value = stateabbr
            Else
                .Item("@stateabbr").Value = DBNull.Value
            End If

            'State name
            If statename <> "" Then
                .Item("@statename").Value = statename
            Else
                .Item("@statename").Value = DBNull.Value
            End If

            If Not homebirth_gorf_id.Equals(System.Guid.Empty) Then
                .Item("@homebirth_gorf_id").Value = homebirth_gorf_id
            Else
                .Item("@homebirth_gorf_id").Value = DBNull.Value
            End If
        End With

        ' Fill adds rows to the mapped tables of ds. A fresh ds from GetData therefore holds one
        ' copy of the main data.
        DaCDC.Fill(ds)
    End Sub

    ''' <summary>
    ''' Works by table position. The demographics result sets must land at dataset positions 11 to
    ''' 101: thirteen groups of seven tables, where the seventh table of each group holds languages.
    ''' In every table, column 0 is a label, column 1 a count and column 2 an id.
    ''' </summary>
    Private Sub GetDemographicsData(ByVal facilityID As System.Guid, ByVal start_date As DateTime, ByVal end_date As DateTime, ByVal IncludeFluctuating As Char, ByRef ds As dsCDC, ByVal user_id As System.Guid, ByVal homebirth_gorf_id As Guid)
        'Load Demographics (attributes that we will place into the hearing data sections)
        'We use this data adapter because this is the same stored procedure as used in the hearing loss section, but with
        'columns filtered out depending on whether the columns are supposed to appear in the final section or not
        Dim daDemographics As New SqlClient.SqlDataAdapter(cmdDemographics)

        With cmdDemographics.Parameters
            .Item("@g_or_f_Id").Value = facilityID
            .Item("@start_date").Value = start_date
            .Item("@end_date").Value = end_date
            .Item("@IncludeFluctuating").Value = IncludeFluctuating

            If user_id.Equals(System.Guid.Empty) Then
                .Item("@ht_user_id").Value = DBNull.Value
            Else 'otherwise just use it
                .Item("@ht_user_id").Value = user_id
            End If

            If Not homebirth_gorf_id.Equals(System.Guid.Empty) Then
                .Item("@homebirth_gorf_id").Value = homebirth_gorf_id
            Else
                .Item("@homebirth_gorf_id").Value = DBNull.Value
            End If
        End With

        daDemographics.Fill(ds)

        Dim index_to_gender As Integer = 0

        'Gender into Demographics Data
        Const gender_starting_index As Short = 11
        Const gender_total_indicies As Short = 7
        ' 11 + 7 - 1 = 17, the language table of the first group.
        Const lang_index As Short = gender_starting_index + gender_total_indicies - 1

        Dim demographic_data As DataTable

        Dim eng_count As Integer = 0
        Dim span_count As Integer = 0
        Dim other_count As Integer = 0

        Const eng_guid As String = "CCCCBBBB-FA1C-4398-9230-045D3CE59600"
        Const span_guid As String = "CCCCBBBB-FA1C-4398-9230-045D3CE59601"

        'Update Language information
        Dim newtable As New DataTable

        ' Runs for positions 17, 24, ..., 101, thirteen tables. The bound 91 + 16 = 107 stops the
        ' step before 108.
        For mega_loop_index As Integer = lang_index To (7 * 13) + (lang_index - 1) Step 7
            ' Clone copies only the schema, so newtable ends up holding just the three summary
            ' rows.
            newtable = ds.Tables(mega_loop_index).Clone
            For rowsLang_index As Integer = 0 To ds.Tables(mega_loop_index).Rows.Count - 1
                ' Ids are upper-cased before comparing with eng_guid and span_guid; every other id
                ' counts as Other. For example, counts 5 (English), 2 (Spanish), 1 and 3 (others)
                ' give 5, 2 and 4.
                If ds.Tables(mega_loop_index).Rows(rowsLang_index).Item(2).ToString.ToUpper = eng_guid Then
                    eng_count += ds.Tables(mega_loop_index).Rows(rowsLang_index).Item(1)
                ElseIf ds.Tables(mega_loop_index).Rows(rowsLang_index).Item(2).ToString.ToUpper = span_guid Then
                    span_count += ds.Tables(mega_loop_index).Rows(rowsLang_index).Item(1)
                Else
                    other_count += ds.Tables(mega_loop_index).Rows(rowsLang_index).Item(1)
                End If
            Next
            Dim traw As DataRow

            traw = newtable.NewRow
            traw(0) = "English"
            traw(1) = eng_count
            newtable.Rows.Add(traw)

            traw = newtable.NewRow
            traw(0) = "Spanish"
            traw(1) = span_count
            newtable.Rows.Add(traw)

            traw = newtable.NewRow
            traw(0) = "Other"
            traw(1) = other_count
            newtable.Rows.Add(traw)

            ' The language table is replaced by exactly three rows in a fixed order: English,
            ' Spanish, Other. Every group therefore has the same language row layout.
            ds.Tables(mega_loop_index).Rows.Clear()
            For Each rawer As DataRow In newtable.Rows
                ds.Tables(mega_loop_index).ImportRow(rawer)
            Next
            ' The counts are reset so each group's table gets only its own totals.
            eng_count = 0
            span_count = 0
            other_count = 0
        Next

        Dim RowToAdd As dsCDC.DemographicsRow

        ' Builds the Demographics rows from the first group (tables 11 to 17). Table 11 gets no
        ' heading row. Each of tables 12 to 17 gets a heading row from demographic_cat_list, in
        ' list order, followed by one row per label. The list's last entry, Nothing, is never
        ' reached.
        With ds.Demographics
            Dim demographic_cat_list() As String = {"Sex", "Maternal Age", "Mother's Education", "Maternal Ethnicity", "Maternal Race", "Maternal Language", Nothing}

            'For attributes
            For tableIndex As Short = gender_starting_index To lang_index

                'For each attribute
                demographic_data = ds.Tables(tableIndex)

                If Not (tableIndex = gender_starting_index) Then
                    RowToAdd = .NewDemographicsRow
                    RowToAdd.Category = demographic_cat_list(index_to_gender)
                    .AddDemographicsRow(RowToAdd)
                    index_to_gender += 1
                End If

                For rowIndex As Integer = 0 To demographic_data.Rows.Count - 1
                    RowToAdd = .NewDemographicsRow
                    RowToAdd.Category = demographic_data.Rows(rowIndex).Item(0)
                    .AddDemographicsRow(RowToAdd)
                Next
            Next


            Dim lang_table As DataTable
            Dim demo_row_index As Integer = 0
            Dim lang_count As Integer = 1
            Dim table_index As Integer = 0
            ' Writes the counts for group LangLoop into Demographics column LangLoop. The group's
            ' seven tables start at 11 + table_index, with table_index stepping by 7.
            For LangLoop As Integer = 1 To 13
                For LangLoop2 As Integer = 0 To 6
                    lang_table = ds.Tables(gender_starting_index + table_index + LangLoop2) 'get next language table (7 gender)
                    For langLoop3 As Integer = 0 To lang_table.Rows.Count - 1
                        ' At the start of every table except the first, one row is skipped to pass
                        ' the heading row. Every group's tables must have the same row counts as
                        ' the first group's, or counts land in the wrong rows.
                        If langLoop3 = 0 And Not (LangLoop2 = 0) Then
                            demo_row_index = demo_row_index + 1
                        End If
                        ' For example, with two rows each in the first two tables, table 11 writes
                        ' rows 0 and 1. The index then skips heading row 2, and table 12 writes
                        ' rows 3 and 4.
                        .Rows(demo_row_index).Item(lang_count) = lang_table.Rows(langLoop3).Item(1) 'start at row  0
                        demo_row_index = demo_row_index + 1
                    Next
                Next
                lang_count = lang_count + 1
                table_index = table_index + 7
                ' Each group starts again at Demographics row 0, in the next column.
                demo_row_index = 0
            Next

        End With
    End Sub

    ''' <summary>
    ''' False until GetData has run; afterwards it tells whether that call's total of occurrent
    ''' births was above zero.
    ''' </summary>
    Public ReadOnly Property ResultsPresentInReportData() As Boolean
        Get
            Return ResultsPresentInDataSet
        End Get
    End Property
End Class
