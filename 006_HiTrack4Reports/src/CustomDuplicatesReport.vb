Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Produces the dataset for a duplicate-records report and the list of fields a user can choose to
''' match duplicates on. GenerateDataCleaningReport first adds header and criteria data through
''' ReportCommon, then runs the stored procedure procCustomDuplicatesRpt with the caller's where
''' clause and comma-separated match fields. It appends the procedure's rows and records whether any
''' came back. ResultsPresentInReportData exposes that flag, so it is only meaningful after
''' GenerateDataCleaningReport has run. MatchFields supplies the choices that callers can turn into
''' the match-field list.
''' </summary>
Public Class CustomDuplicatesReport
    Inherits IReport

    ''' <summary>
    ''' Set only by GenerateDataCleaningReport, so it stays False until a report has been generated
    ''' and is overwritten by each later run.
    ''' </summary>
    Private ResultsPresentInDataSet As Boolean = False

    ''' <summary>
    ''' The connection string is handed to the base class and read back through ConnectionString
    ''' when the query and the report drop-down data are built.
    ''' </summary>
    Public Sub New(ByVal conn As String)
        MyBase.New(conn)
    End Sub

    Public Overrides ReadOnly Property ReportName() As String
        Get
            ' Fixed output file name for this report type, returned whatever the query or
            ' facility.
            Return "CustomDuplicates.pdf"
        End Get
    End Property

    Public Overrides Sub SetExplanationText(ByRef ExplanationSection As Section)

        ' Clears suppression so the explanation section shows. The lookup below needs a text
        ' object named txtExplanation in that section and fails otherwise.
        ExplanationSection.SectionFormat.EnableSuppress = False

        'sets the text object in the reports expanation area
        DirectCast(ExplanationSection.ReportObjects("txtExplanation"), TextObject).Text = "This report includes infants who share the same last name and date of birth.  Birth order is included to help you distinguish records for twins and multiple births."
    End Sub

    ''' <summary>
    ''' The where clause and match-field CSV go to the stored procedure as they are. The facility
    ''' name, sort label and criteria dataset only feed the report header.
    ''' </summary>
    Public Function GenerateDataCleaningReport(ByVal strWhereClause As String, ByVal strMatchFieldsCSV As String, ByVal facilityName As String, ByVal sortByDisplayName As String, ByVal dsCriteria As DataSet) As DataSet

        Dim data_ds As New DataSet("HiTrackReport")

        Dim sql As SqlCommand
        Dim con As SqlConnection

        'error handling on the where clause
        If strWhereClause.Length >= WHERECLAUSE_MAXLENGTH Then
            ' The check uses >=, so a clause whose length exactly equals WHERECLAUSE_MAXLENGTH is
            ' also rejected before any database work.
            Throw New Exceptions.QueryTooComplex()
        End If

        'Where clause is not a part of the report (changed request 06/02/2011 #5)
        'and were not showing it
        Dim tmpAdvCriteriaDS As New DataSet
        ' The advCriteria table is added with no columns or rows, so the header step gets an empty
        ' advanced-criteria table and the where clause is not shown on the report.
        tmpAdvCriteriaDS.Tables.Add(New DataTable("advCriteria"))
        'Add the advCriteria table (even if it has only one column filled in)
        ReportCommon.winGenerateReportHeader(data_ds, "Custom Duplicates Report", facilityName, sortByDisplayName, dsCriteria, tmpAdvCriteriaDS)

        'add the rest of the report
        con = New SqlConnection
        ' SqlDataAdapter.Fill opens a closed connection itself and closes it afterwards, so the
        ' connection is never opened explicitly here.
        con.ConnectionString = ConnectionString
        Dim da As New SqlDataAdapter()
        sql = New SqlCommand()
        sql.CommandText = "procCustomDuplicatesRpt"

        'Add params
        sql.Parameters.Add("@whereClause", SqlDbType.NVarChar, 3500).Value = strWhereClause
        ' Both parameters are declared as NVarChar of size 3500.
        sql.Parameters.Add("@matchfields", SqlDbType.NVarChar, 3500).Value = strMatchFieldsCSV

        sql.CommandType = CommandType.StoredProcedure

        ' LongCommandTimeout is in seconds and replaces the SqlCommand default, so a long
        ' duplicate search is not cut off at the default limit.
        sql.CommandTimeout = LongCommandTimeout 'In seconds

        sql.Connection = con
        da.SelectCommand = sql

        ' Fill appends the procedure's result sets to data_ds after any tables already placed
        ' there by the header step.
        da.Fill(data_ds)

        ' The renaming depends on table position: header first, criteria second, procedure result
        ' third. If fewer than three tables exist, Tables(2) throws, and the report reads its data
        ' by these names.
        data_ds.Tables(0).TableName = "Header"
        data_ds.Tables(1).TableName = "criteria"
        data_ds.Tables(2).TableName = "CustomDuplicates"

        ' For example, 0 result rows gives False and 5 rows gives True.
        ResultsPresentInDataSet = IIf(data_ds.Tables(2).Rows.Count > 0, True, False)

        Return data_ds

    End Function

    ''' <summary>
    ''' Builds a new table on every call, with one row per AddFieldRow call (40 in all). Rows keep
    ''' the order of the calls, so reordering the calls changes the order callers see.
    ''' </summary>
    Public Function MatchFields() As DataTable

        'Build the field table with two columns (db field value and display name)
        Dim fields_dt As New DataTable("CustomMatchFields")

        fields_dt.Columns.Add(New DataColumn("field_name", GetType(String)))
        fields_dt.Columns.Add(New DataColumn("display_name", GetType(String)))
        ' The id column holds a fixed Guid per field, so each choice has the same identifier on
        ' every call.
        fields_dt.Columns.Add(New DataColumn("id", GetType(Guid)))

        'Fill in those fields that are available for match

        'columns for duplicate
        AddFieldRow("total_days_in_any_nicu", "ICU Days", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136001}"))
        AddFieldRow("current_location", "Location", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136002}"))
        AddFieldRow("nursery_desc", "Nursery", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136003}"))
        AddFieldRow("bstate_desc", "Folder", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136004}"))
        AddFieldRow("deceased", "Deceased", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136005}"))
        AddFieldRow("last_name", "Last Name", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136006}"))
        AddFieldRow("first_name", "First Name", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136007}"))
        AddFieldRow("middle_names", "Middle", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136008}"))
        AddFieldRow("gender", "Gender", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136009}"))
        AddFieldRow("entered_on", "Entered On", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136010}"))
        AddFieldRow("change_datetime", "Change Date", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136011}"))
        AddFieldRow("change_user_id", "Change User", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136012}"))
        AddFieldRow("gestation_period", "Gest. Age", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136013}"))
        'Changed the order of the next two - they were reversed - 07/22/2014
        AddFieldRow("brn", "Alt. ID", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136014}"))
        AddFieldRow("birth_datetime", "Birth Date", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136015}"))
        AddFieldRow("weight", "Weight", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136016}"))
        AddFieldRow("birth_order", "Birth Order", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136017}"))
        AddFieldRow("birth_facility_name", "Birth Facility", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136018}"))
        AddFieldRow("responsible_facility_name", "Responsible Facility", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136019}"))
        AddFieldRow("protocol_desc", "Protocol", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136020}"))
        AddFieldRow("tstatus_desc", "Action Status", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136021}"))
        'New fields - deceased date
        AddFieldRow("ht35_UniqueID", "HT35 ID", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136022}"))
        AddFieldRow("deceased_date_dy", "Deceased Day", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136023}"))
        AddFieldRow("deceased_date_mo", "Deceased Month", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136024}"))
        AddFieldRow("deceased_date_yr", "Deceased Year", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136025}"))
        AddFieldRow("src_facility_name", "Source Facility", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136026}"))
        AddFieldRow("medical_id", "Medical ID", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136027}"))
        AddFieldRow("PC_last_name", "PC Last Name", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136028}"))
        AddFieldRow("PC_first_name", "PC First Name", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136029}"))
        AddFieldRow("PC_ph_number", "PC Phone Number", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136030}"))
        AddFieldRow("PC_line_1", "PC Address Line 1", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136031}"))
        AddFieldRow("PC_line_2", "PC Address Line 2", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136032}"))
        AddFieldRow("PC_line_3", "PC Address Line 3", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136033}"))
        AddFieldRow("PC_city", "PC City", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136034}"))
        AddFieldRow("PC_state", "PC State", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136035}"))
        AddFieldRow("PC_zip", "PC Zip Code", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136036}"))
        AddFieldRow("PC_language", "PC Language", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136037}"))
        AddFieldRow("Physician_last_name", "Dr. Last Name", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136038}"))
        AddFieldRow("Physician_first_name", "Dr. First Name", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B136039}"))
        AddFieldRow("PC_DOB", "PC Birth Date", fields_dt, New Guid("{9E190B88-E754-469F-A844-70DC1B13603A}"))

        MatchFields = fields_dt

    End Function

    ''' <summary>
    ''' The column names used here must match those created in MatchFields. Adding a row for a
    ''' column name that does not exist raises an error.
    ''' </summary>
    Private Sub AddFieldRow(ByVal field_name As String, ByVal display_name As String, ByRef t As DataTable, ByVal id As Guid)

        Dim r As DataRow
        r = t.NewRow
        r("field_name") = field_name
        r("display_name") = display_name
        r("id") = id
        t.Rows.Add(r)

    End Sub

    ''' <summary>
    ''' Delegates entirely to ReportCommon, using this report's connection string.
    ''' </summary>
    Public Overrides Function getReportDDL() As System.Data.DataSet

        Return ReportCommon.getReportDDL(ConnectionString)

    End Function

    ''' <summary>
    ''' Reports whether the last GenerateDataCleaningReport call returned any duplicate rows, and is
    ''' False if none has been made.
    ''' </summary>
    Public ReadOnly Property ResultsPresentInReportData() As Boolean
        Get
            Return ResultsPresentInDataSet
        End Get
    End Property

End Class
