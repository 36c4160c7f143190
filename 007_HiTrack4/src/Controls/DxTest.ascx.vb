' Shows one baby's test records, taken through the SessionContext in Session, in four DataGrids
' (DxABR, OAE, Tym, Behav), and lets the user add, edit or delete a record. Add and edit open
' popup pages, and delete goes through a business-layer object. On the first load,
' InitializeDataGrids fetches the records, splits them into four tables by test_type and widens
' the DxABR and Behav tables with one column group per measurement. It then binds each grid and
' caches both the DataSet and the business object in Session under keys built from ClientID.
' Postbacks read the cached DataSet back, so a grid's SelectedIndex, set by the row-select
' handlers, is used directly as a row number into the matching table. Delete handlers save and
' store the tab to reopen in Session, and Page_Load consumes that value once.
Imports HiTrack_4.Utilities
Imports System.Web.UI.WebControls

Namespace Controls
''' <summary>
''' Needs a SessionContext in Session under "sessionContext". Without one, or when it is not logged
''' in, the request is sent to Login.aspx.
''' </summary>
Public Class DxTest
    Inherits System.Web.UI.UserControl

    ''' <summary>
    ''' The four grid tables built by InitializeDataGrids. It is created only on a first load and
    ''' restored from Session on postbacks, so its row order is what the edit and delete handlers
    ''' index into.
    ''' </summary>
    Dim dsGridDataSource As DataSet
    ''' <summary>
    ''' Read from Session at the start of every Page_Load. Every other method here assumes it is
    ''' set.
    ''' </summary>
    Dim sessionContext As SessionContext

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sessionContext = CType(Session("sessionContext"), SessionContext)
        If sessionContext Is Nothing Then
            ' Passing True ends the response, so nothing below runs when the context is missing.
            ' The msg value differs between the missing-context case (to) and the logged-out case
            ' (lo).
            Response.Redirect("Login.aspx?msg=to&from=DxTest", True)
        Else
            If Not sessionContext.IsLoggedIn() Then
                Response.Redirect("Login.aspx?msg=lo&from=DxTest", True)
            End If
        End If

        ' A delete handler stores the tab to reopen before refreshing. It is read and removed here
        ' so it applies to one load only. Example: deleting an OAE record stores 1, so the page
        ' opens on the second tab.
        If Not IsNothing(Session("Diagnostics_TabIndex")) Then
            TabDxTests.SelectedIndex = CInt(Session("Diagnostics_TabIndex"))
            Session.Remove("Diagnostics_TabIndex")
        End If

        'ALLOWING A USER TO DELETE WILL BE A FUNCTION OF A USER's ACCESS LEVEL
        btnDxABRDelete.Attributes.Add("onclick", "if(confirm('Do you want to delete the selected DxABR record?')){}else{return false}")
        ' Each delete button gets a browser confirm. Returning false from onclick cancels the
        ' postback, so the server Click handler runs only when the user confirms.
        btnOAEDelete.Attributes.Add("onclick", "if(confirm('Do you want to delete the selected OAE record?')){}else{return false}")
        btnTymDelete.Attributes.Add("onclick", "if(confirm('Do you want to delete the selected Tympanometry record?')){}else{return false}")
        btnBehavDelete.Attributes.Add("onclick", "if(confirm('Do you want to delete the selected Behavioral record?')){}else{return false}")

        If Not IsPostBack Then
            Session("needtorefreshETFs") = True

            ' Must run before the caching line below, because it is what creates dsGridDataSource.
            InitializeDataGrids()

            ' The key includes ClientID, so each instance of this control keeps its own copy. The
            ' Else branch reads it back on postbacks.
            Session(Me.ClientID & "_dsGridDataSource") = dsGridDataSource

            'Control the report button
            If sessionContext.User.AllowUserToViewReports Then
                btnDxReport.Visible = True
            Else
                btnDxReport.Visible = False
            End If

            'Log A View
            If sessionContext.Log_User_Views Then
                ' A logging failure is shown in a popup and does not stop the rest of the load.
                Try
                    sessionContext.Facility.ProtocolEngine.LogUserView( _
                        sessionContext.Baby.Id, "Diagnostics", _
                        sessionContext.User.Name)
                Catch logEx As Exception
                    Common.PopupMessage(Response, "Could not log user view:" & logEx.Message)
                End Try
            End If
        Else
            ' Postbacks reuse the cached tables instead of fetching again, so grid row indexes
            ' still match the rows the user saw.
            dsGridDataSource = CType(Session(Me.ClientID & "_dsGridDataSource"), DataSet)
        End If

        ' In the end set the user interface based on the access rights and the button activation status:
        SetupUIForAccessRights()

        'See if there is a message:
        If Not Session("Diagnostics_Message") Is Nothing Then
            ' The message is shown once and removed, so it does not come back on the next
            ' postback.
            lblDxMessage.Text = Session("Diagnostics_Message").ToString
            Session.Remove("Diagnostics_Message")
        End If

    End Sub

    ''' <summary>
    ''' Runs on every load, postbacks included. Add buttons follow AllowUserToAddRecords; edit and
    ''' delete buttons both follow AllowUserToEditRecords, so a user who may edit may also delete.
    ''' Only Visible is set here; Enabled for edit and delete is set by the row-select handlers.
    ''' </summary>
    Private Sub SetupUIForAccessRights()

        If sessionContext.User.AllowUserToAddRecords Then
            btnBehavAdd.Visible = True
            btnDxABRAdd.Visible = True
            btnOAEAdd.Visible = True
            btnTymAdd.Visible = True
        Else
            btnBehavAdd.Visible = False
            btnDxABRAdd.Visible = False
            btnOAEAdd.Visible = False
            btnTymAdd.Visible = False
        End If

        If sessionContext.User.AllowUserToEditRecords Then
            btnBehavEdit.Visible = True
            btnDxABREdit.Visible = True
            btnOAEEdit.Visible = True
            btnTymEdit.Visible = True
            btnBehavDelete.Visible = True
            btnDxABRDelete.Visible = True
            btnOAEDelete.Visible = True
            btnTymDelete.Visible = True
        Else
            btnBehavEdit.Visible = False
            btnDxABREdit.Visible = False
            btnOAEEdit.Visible = False
            btnTymEdit.Visible = False
            btnBehavDelete.Visible = False
            btnDxABRDelete.Visible = False
            btnOAEDelete.Visible = False
            btnTymDelete.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Builds dsGridDataSource and binds all four grids. The business object is put in Session
    ''' first because the delete handlers later call deleteTest and SaveData on that same instance.
    ''' </summary>
    Private Sub InitializeDataGrids()
        Session("HTBLEventTestFreq" & Me.ClientID) = Common.GetBLObject("EventTestFreq", Session)

        ' A late-bound call on the object held in Session, with "D" passed as is. The returned
        ' DataSet must contain the procTestListForBaby and procFrequencyMeasurementListForBaby
        ' tables, both read below.
        Dim dsEventTestFreqs As DataSet = CType(Session("HTBLEventTestFreq" & Me.ClientID).getFreshEventTestFreqDataSet( _
            sessionContext.Baby.Id, "D"), DataSet)

        Dim dtBabyDxList As DataTable = dsEventTestFreqs.Tables("procTestListForBaby")

        ' One DataTable.Select filter per grid. Entry i goes with tableNames(i) and dgArray(i), so
        ' the three arrays must stay in the same order. A row whose test_type matches none of the
        ' filters appears in no grid.
        Dim masks() As String = {"test_type = 'DAF0BBBB-FA1C-4398-9230-045D3CE59604'", _
                    "test_type = 'DAF0BBBB-FA1C-4398-9230-045D3CE59602' or test_type = 'DAF0BBBB-FA1C-4398-9230-045D3CE59601' or test_type = 'DAF0BBBB-FA1C-4398-9230-045D3CE59699'", _
                    "test_type = 'DAF0BBBB-FA1C-4398-9230-045D3CE59605'", _
                    "test_type = 'DAF0BBBB-FA1C-4398-9230-045D3CE59606' OR test_type ='DAF0BBBB-FA1C-4398-9230-045D3CE5960A' OR test_type ='DAF0BBBB-FA1C-4398-9230-045D3CE5960B' OR test_type ='DAF0BBBB-FA1C-4398-9230-045D3CE5960C'"}

        Dim tableNames() As String = {"DxABR", "OAE", "Tym", "Behav"}

        ' The order DxABR, OAE, Tym, Behav is shared by this array, tableNames, masks and the tab
        ' index each delete handler stores (0 to 3).
        Dim dgArray(3) As DataGrid
        dgArray(0) = dgDxABR
        dgArray(1) = dgOAE
        dgArray(2) = dgTym
        dgArray(3) = dgBehav
        Dim i As Int16 = 0

        'Create the grid DataSet:
        dsGridDataSource = New DataSet

        For i = 0 To tableNames.Length - 1

            ' Clone copies the columns but no rows, so each grid table starts with the source
            ' schema and then receives only its own matching rows.
            dsGridDataSource.Tables.Add(dtBabyDxList.Clone())
            ' Tables(i) is the table just added, since tables are added in loop order. This name
            ' is what the edit and delete handlers look the table up by.
            dsGridDataSource.Tables(i).TableName = tableNames(i)

            Dim ar As DataRow() = dtBabyDxList.Select(masks(i))

            Dim r As DataRow
            For Each r In ar

                ' ImportRow copies the values into a new row of the grid table. A row still
                ' belonging to dtBabyDxList could not be added to another table directly.
                dsGridDataSource.Tables(i).ImportRow(r)

            Next

            'Add code to specifically initialize the extra columns
            If i = 0 Then
                ' Only DxABR (index 0) and Behav (index 3) get extra per-frequency columns; OAE
                ' and Tym keep the source columns alone. Both helpers run after the import because
                ' they fill the new columns row by row.
                InitializeDxABR(dsGridDataSource.Tables(i), dsEventTestFreqs.Tables("procFrequencyMeasurementListForBaby"))
            End If

            If i = 3 Then
                InitializeBehav(dsGridDataSource.Tables(i), dsEventTestFreqs.Tables("procFrequencyMeasurementListForBaby"))
            End If

            ' A DefaultView with no sort or filter keeps table order, so a grid item's index
            ' equals its row index in the cached table.
            dgArray(i).DataSource = dsGridDataSource.Tables(i).DefaultView
            dgArray(i).DataBind()

        Next

        ' Stored under a fixed key, unlike the ClientID-based keys above.
        Session("FrequencyMeasurementListForBaby") = dsEventTestFreqs.Tables("procFrequencyMeasurementListForBaby")

    End Sub

    ''' <summary>
    ''' Adds five columns per group to the DxABR table and fills them from the measurements with the
    ''' same test_id. Example: a test with one measurement at 500 and one with a null frequency gets
    ''' frq500_* and frqWaveV_* filled, and its other groups stay DBNull.
    ''' </summary>
    Private Sub InitializeDxABR(ByRef dtDxABRTable As DataTable, ByRef dtFrequencyMeasurementList As DataTable)

        With dtDxABRTable.Columns

            ' The columns are created without a type, so they are String columns and every copied
            ' value is stored as text. There are thirty columns, five for each of 250, 500, 1000,
            ' 2000, 4000 and WaveV.
            .AddRange(New DataColumn() {New DataColumn("frq250"), _
                                        New DataColumn("frq250_id"), _
                                        New DataColumn("frq250_db_level"), _
                                        New DataColumn("frq250_masked"), _
                                        New DataColumn("frq250_level_qualifier"), _
                                        New DataColumn("frq500"), _
                                        New DataColumn("frq500_id"), _
                                        New DataColumn("frq500_db_level"), _
                                        New DataColumn("frq500_masked"), _
                                        New DataColumn("frq500_level_qualifier"), _
                                        New DataColumn("frq1000"), _
                                        New DataColumn("frq1000_id"), _
                                        New DataColumn("frq1000_db_level"), _
                                        New DataColumn("frq1000_masked"), _
                                        New DataColumn("frq1000_level_qualifier"), _
                                        New DataColumn("frq2000"), _
                                        New DataColumn("frq2000_id"), _
                                        New DataColumn("frq2000_db_level"), _
                                        New DataColumn("frq2000_masked"), _
                                        New DataColumn("frq2000_level_qualifier"), _
                                        New DataColumn("frq4000"), _
                                        New DataColumn("frq4000_id"), _
                                        New DataColumn("frq4000_db_level"), _
                                        New DataColumn("frq4000_masked"), _
                                        New DataColumn("frq4000_level_qualifier"), _
                                        New DataColumn("frqWaveV"), _
                                        New DataColumn("frqWaveV_id"), _
                                        New DataColumn("frqWaveV_db_level"), _
                                        New DataColumn("frqWaveV_masked"), _
                                        New DataColumn("frqWaveV_level_qualifier")})


        End With

        Dim i, j As Integer

        For i = 0 To dtDxABRTable.Rows.Count - 1

            ' The test_id is put between single quotes in the filter expression, so it is matched
            ' as text.
            Dim ar As DataRow() = dtFrequencyMeasurementList.Select("test_id = '" & dtDxABRTable.Rows(i).Item("test_id").ToString & "'")

            ' If two measurements of one test share a frequency, the later one in Select's result
            ' overwrites the earlier one's columns.
            For j = 0 To ar.Length - 1

                If Not ar(j).Item("frequency") Is DBNull.Value Then
                    ' The frequency is converted with CInt, and only the five values below have
                    ' columns.
                    Select Case CInt(ar(j).Item("frequency"))
                        Case 250
                            dtDxABRTable.Rows(i).Item("frq250") = ar(j).Item("db_description")
                            dtDxABRTable.Rows(i).Item("frq250_id") = ar(j).Item("id")
                            dtDxABRTable.Rows(i).Item("frq250_db_level") = ar(j).Item("db_level")
                            dtDxABRTable.Rows(i).Item("frq250_masked") = ar(j).Item("masked")
                            dtDxABRTable.Rows(i).Item("frq250_level_qualifier") = ar(j).Item("db_level_qualifier")
                        Case 500
                            dtDxABRTable.Rows(i).Item("frq500") = ar(j).Item("db_description")
                            dtDxABRTable.Rows(i).Item("frq500_id") = ar(j).Item("id")
                            dtDxABRTable.Rows(i).Item("frq500_db_level") = ar(j).Item("db_level")
                            dtDxABRTable.Rows(i).Item("frq500_masked") = ar(j).Item("masked")
                            dtDxABRTable.Rows(i).Item("frq500_level_qualifier") = ar(j).Item("db_level_qualifier")
                        Case 1000
                            dtDxABRTable.Rows(i).Item("frq1000") = ar(j).Item("db_description")
                            dtDxABRTable.Rows(i).Item("frq1000_id") = ar(j).Item("id")
                            dtDxABRTable.Rows(i).Item("frq1000_db_level") = ar(j).Item("db_level")
                            dtDxABRTable.Rows(i).Item("frq1000_masked") = ar(j).Item("masked")
                            dtDxABRTable.Rows(i).Item("frq1000_level_qualifier") = ar(j).Item("db_level_qualifier")
                        Case 2000
                            dtDxABRTable.Rows(i).Item("frq2000") = ar(j).Item("db_description")
                            dtDxABRTable.Rows(i).Item("frq2000_id") = ar(j).Item("id")
                            dtDxABRTable.Rows(i).Item("frq2000_db_level") = ar(j).Item("db_level")
                            dtDxABRTable.Rows(i).Item("frq2000_masked") = ar(j).Item("masked")
                            dtDxABRTable.Rows(i).Item("frq2000_level_qualifier") = ar(j).Item("db_level_qualifier")
                        Case 4000
                            dtDxABRTable.Rows(i).Item("frq4000") = ar(j).Item("db_description")
                            dtDxABRTable.Rows(i).Item("frq4000_id") = ar(j).Item("id")
                            dtDxABRTable.Rows(i).Item("frq4000_db_level") = ar(j).Item("db_level")
                            dtDxABRTable.Rows(i).Item("frq4000_masked") = ar(j).Item("masked")
                            dtDxABRTable.Rows(i).Item("frq4000_level_qualifier") = ar(j).Item("db_level_qualifier")
                        Case Else
                            ' Any other frequency is reported in a popup and skipped; the loop
                            ' continues with the next measurement.
                            Common.PopupMessage(Response, "An unexpected value: " & ar(j).Item("frequency").ToString & " was processed by RefreshDataGrid()." & Chr(10) & Chr(10) & _
                                                            "The value will not be added to the DataSet, but execution will continue.")
                    End Select
                Else
                    ' A measurement with no frequency fills the WaveV group. If a test has
                    ' several, the last one read wins.
                    dtDxABRTable.Rows(i).Item("frqWaveV") = ar(j).Item("db_description")
                    dtDxABRTable.Rows(i).Item("frqWaveV_id") = ar(j).Item("id")
                    dtDxABRTable.Rows(i).Item("frqWaveV_db_level") = ar(j).Item("db_level")
                    dtDxABRTable.Rows(i).Item("frqWaveV_masked") = ar(j).Item("masked")
                    dtDxABRTable.Rows(i).Item("frqWaveV_level_qualifier") = ar(j).Item("db_level_qualifier")
                End If

            Next

        Next

    End Sub

    ''' <summary>
    ''' Follows the same pattern as InitializeDxABR for the Behav table. Its frequency groups run
    ''' from 500 to 8000, with no 250 and with 3000, 6000 and 8000 added. Measurements without a
    ''' frequency go to one of two groups chosen by frequency_type.
    ''' </summary>
    Private Sub InitializeBehav(ByRef dtBehavTable As DataTable, ByRef dtFrequencyMeasurementList As DataTable)

        With dtBehavTable.Columns

            ' Nine groups of five untyped, and so String, columns: 45 in all. The group for 500 is
            ' named 0.5KHz, which is the value dgBehav_ItemDataBound writes into its cell.
            .AddRange(New DataColumn() {New DataColumn("0.5KHz"), _
                                        New DataColumn("0.5KHz_id"), _
                                        New DataColumn("0.5KHz_db_level"), _
                                        New DataColumn("0.5KHz_masked"), _
                                        New DataColumn("0.5KHz_level_qualifier"), _
                                        New DataColumn("1KHz"), _
                                        New DataColumn("1KHz_id"), _
                                        New DataColumn("1KHz_db_level"), _
                                        New DataColumn("1KHz_masked"), _
                                        New DataColumn("1KHz_level_qualifier"), _
                                        New DataColumn("2KHz"), _
                                        New DataColumn("2KHz_id"), _
                                        New DataColumn("2KHz_db_level"), _
                                        New DataColumn("2KHz_masked"), _
                                        New DataColumn("2KHz_level_qualifier"), _
                                        New DataColumn("3KHz"), _
                                        New DataColumn("3KHz_id"), _
                                        New DataColumn("3KHz_db_level"), _
                                        New DataColumn("3KHz_masked"), _
                                        New DataColumn("3KHz_level_qualifier"), _
                                        New DataColumn("4KHz"), _
                                        New DataColumn("4KHz_id"), _
                                        New DataColumn("4KHz_db_level"), _
                                        New DataColumn("4KHz_masked"), _
                                        New DataColumn("4KHz_level_qualifier"), _
                                        New DataColumn("6KHz"), _
                                        New DataColumn("6KHz_id"), _
                                        New DataColumn("6KHz_db_level"), _
                                        New DataColumn("6KHz_masked"), _
                                        New DataColumn("6KHz_level_qualifier"), _
                                        New DataColumn("8KHz"), _
                                        New DataColumn("8KHz_id"), _
                                        New DataColumn("8KHz_db_level"), _
                                        New DataColumn("8KHz_masked"), _
                                        New DataColumn("8KHz_level_qualifier"), _
                                        New DataColumn("SRT"), _
                                        New DataColumn("SRT_id"), _
                                        New DataColumn("SRT_db_level"), _
                                        New DataColumn("SRT_masked"), _
                                        New DataColumn("SRT_level_qualifier"), _
                                        New DataColumn("SD"), _
                                        New DataColumn("SD_id"), _
                                        New DataColumn("SD_db_level"), _
                                        New DataColumn("SD_masked"), _
                                        New DataColumn("SD_level_qualifier")})


        End With

        Dim i, j As Integer

        For i = 0 To dtBehavTable.Rows.Count - 1

            Dim ar As DataRow() = dtFrequencyMeasurementList.Select("test_id = '" & dtBehavTable.Rows(i).Item("test_id").ToString & "'")

            For j = 0 To ar.Length - 1

                If Not ar(j).Item("frequency") Is DBNull.Value Then
                    Select Case CInt(ar(j).Item("frequency"))
                        Case 500
                            dtBehavTable.Rows(i).Item("0.5KHz") = ar(j).Item("db_description")
                            dtBehavTable.Rows(i).Item("0.5KHz_id") = ar(j).Item("id")
                            dtBehavTable.Rows(i).Item("0.5KHz_db_level") = ar(j).Item("db_level")
                            dtBehavTable.Rows(i).Item("0.5KHz_masked") = ar(j).Item("masked")
                            dtBehavTable.Rows(i).Item("0.5KHz_level_qualifier") = ar(j).Item("db_level_qualifier")
                        Case 1000
                            dtBehavTable.Rows(i).Item("1KHz") = ar(j).Item("db_description")
                            dtBehavTable.Rows(i).Item("1KHz_id") = ar(j).Item("id")
                            dtBehavTable.Rows(i).Item("1KHz_db_level") = ar(j).Item("db_level")
                            dtBehavTable.Rows(i).Item("1KHz_masked") = ar(j).Item("masked")
                            dtBehavTable.Rows(i).Item("1KHz_level_qualifier") = ar(j).Item("db_level_qualifier")
                        Case 2000
                            dtBehavTable.Rows(i).Item("2KHz") = ar(j).Item("db_description")
                            dtBehavTable.Rows(i).Item("2KHz_id") = ar(j).Item("id")
                            dtBehavTable.Rows(i).Item("2KHz_db_level") = ar(j).Item("db_level")
                            dtBehavTable.Rows(i).Item("2KHz_masked") = ar(j).Item("masked")
                            dtBehavTable.Rows(i).Item("2KHz_level_qualifier") = ar(j).Item("db_level_qualifier")
                        Case 3000
                            dtBehavTable.Rows(i).Item("3KHz") = ar(j).Item("db_description")
                            dtBehavTable.Rows(i).Item("3KHz_id") = ar(j).Item("id")
                            dtBehavTable.Rows(i).Item("3KHz_db_level") = ar(j).Item("db_level")
                            dtBehavTable.Rows(i).Item("3KHz_masked") = ar(j).Item("masked")
                            dtBehavTable.Rows(i).Item("3KHz_level_qualifier") = ar(j).Item("db_level_qualifier")
                        Case 4000
                            dtBehavTable.Rows(i).Item("4KHz") = ar(j).Item("db_description")
                            dtBehavTable.Rows(i).Item("4KHz_id") = ar(j).Item("id")
                            dtBehavTable.Rows(i).Item("4KHz_db_level") = ar(j).Item("db_level")
                            dtBehavTable.Rows(i).Item("4KHz_masked") = ar(j).Item("masked")
                            dtBehavTable.Rows(i).Item("4KHz_level_qualifier") = ar(j).Item("db_level_qualifier")
                        Case 6000
                            dtBehavTable.Rows(i).Item("6KHz") = ar(j).Item("db_description")
                            dtBehavTable.Rows(i).Item("6KHz_id") = ar(j).Item("id")
                            dtBehavTable.Rows(i).Item("6KHz_db_level") = ar(j).Item("db_level")
                            dtBehavTable.Rows(i).Item("6KHz_masked") = ar(j).Item("masked")
                            dtBehavTable.Rows(i).Item("6KHz_level_qualifier") = ar(j).Item("db_level_qualifier")
                        Case 8000
                            dtBehavTable.Rows(i).Item("8KHz") = ar(j).Item("db_description")
                            dtBehavTable.Rows(i).Item("8KHz_id") = ar(j).Item("id")
                            dtBehavTable.Rows(i).Item("8KHz_db_level") = ar(j).Item("db_level")
                            dtBehavTable.Rows(i).Item("8KHz_masked") = ar(j).Item("masked")
                            dtBehavTable.Rows(i).Item("8KHz_level_qualifier") = ar(j).Item("db_level_qualifier")
                        Case Else
                            Common.PopupMessage(Response, "An unexpected value: " & ar(j).Item("frequency").ToString & " was processed by RefreshDataGrid()." & Chr(10) & Chr(10) & _
                                                            "The value will not be added to the DataSet, but execution will continue.")
                    End Select
                Else
                    ' Null-frequency measurements are told apart by frequency_type: "S" fills SRT
                    ' from the db fields and "D" fills SD.
                    Select Case CStr(ar(j).Item("frequency_type"))
                        Case "S"
                            dtBehavTable.Rows(i).Item("SRT") = ar(j).Item("db_description")
                            dtBehavTable.Rows(i).Item("SRT_id") = ar(j).Item("id")
                            dtBehavTable.Rows(i).Item("SRT_db_level") = ar(j).Item("db_level")
                            dtBehavTable.Rows(i).Item("SRT_masked") = ar(j).Item("masked")
                            dtBehavTable.Rows(i).Item("SRT_level_qualifier") = ar(j).Item("db_level_qualifier")
                        ' SD keeps the same five-column layout but takes percentage_description
                        ' and percentage_correct, so SD_db_level holds the percentage value rather
                        ' than db_level.
                        Case "D"
                            dtBehavTable.Rows(i).Item("SD") = ar(j).Item("percentage_description")
                            dtBehavTable.Rows(i).Item("SD_id") = ar(j).Item("id")
                            dtBehavTable.Rows(i).Item("SD_db_level") = ar(j).Item("percentage_correct")
                            dtBehavTable.Rows(i).Item("SD_masked") = ar(j).Item("masked")
                            dtBehavTable.Rows(i).Item("SD_level_qualifier") = ar(j).Item("db_level_qualifier")
                        Case Else
                            ' Any other type is reported and skipped, the same way as an unknown
                            ' frequency.
                            Common.PopupMessage(Response, "An unexpected value: " & ar(j).Item("frequency_type").ToString & " was processed by RefreshDataGrid()." & Chr(10) & Chr(10) & _
                                                            "The value will not be added to the DataSet, but execution will continue.")
                    End Select
                End If


            Next

        Next

    End Sub
    ''' <summary>
    ''' Passes the baby and facility from the session context, with Response, to
    ''' Common.PopUpIndividualDxReport. The button is visible only if AllowUserToViewReports was
    ''' true on the first load.
    ''' </summary>
    Private Sub btnDxReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDxReport.Click

        Common.PopUpIndividualDxReport(sessionContext.Baby.Id, _
                                        sessionContext.Facility.Id, _
                                        sessionContext.Facility.Name, _
                                        Response)

    End Sub

    ''' <summary>
    ''' Toggles row selection. Clicking the selected row's image button again clears the selection
    ''' and disables edit and delete; clicking another row marks only that row and enables them.
    ''' </summary>
    Private Sub dgDxABR_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.DataGridCommandEventArgs) Handles dgDxABR.ItemCommand
        ' CommandSource is read late-bound, and any command other than SEL is ignored.
        If e.CommandSource.CommandName() = "SEL" Then
            If dgDxABR.SelectedIndex = e.Item.ItemIndex Then
                CType(e.Item.FindControl("ImgBtnSelect"), ImageButton).ImageUrl = "../../Images/Clipboard.gif"
                ' -1 means no row is selected, matching the disabled edit and delete buttons.
                dgDxABR.SelectedIndex = -1
                btnDxABREdit.Enabled = False
                btnDxABRDelete.Enabled = False
            Else
                Dim item As DataGridItem
                ' Every row's icon is reset first, so only one row shows the selected image.
                For Each item In dgDxABR.Items
                    CType(item.FindControl("ImgBtnSelect"), ImageButton).ImageUrl = "../../Images/Clipboard.gif"
                Next
                CType(e.Item.FindControl("ImgBtnSelect"), ImageButton).ImageUrl = "../../Images/ClipboardSelected.gif"
                ' btnDxABREdit_Click and btnDxABRDelete_Click use this index as the row number in
                ' the cached DxABR table.
                dgDxABR.SelectedIndex = e.Item.ItemIndex
                btnDxABREdit.Enabled = True
                btnDxABRDelete.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The same toggle as dgDxABR_ItemCommand, for the OAE grid and its edit and delete buttons.
    ''' </summary>
    Private Sub dgOAE_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.DataGridCommandEventArgs) Handles dgOAE.ItemCommand
        If e.CommandSource.CommandName() = "SEL" Then
            If dgOAE.SelectedIndex = e.Item.ItemIndex Then
                CType(e.Item.FindControl("ImgBtnSelect"), ImageButton).ImageUrl = "../../Images/Clipboard.gif"
                dgOAE.SelectedIndex = -1
                btnOAEEdit.Enabled = False
                btnOAEDelete.Enabled = False
            Else
                Dim item As DataGridItem
                For Each item In dgOAE.Items
                    CType(item.FindControl("ImgBtnSelect"), ImageButton).ImageUrl = "../../Images/Clipboard.gif"
                Next
                CType(e.Item.FindControl("ImgBtnSelect"), ImageButton).ImageUrl = "../../Images/ClipboardSelected.gif"
                dgOAE.SelectedIndex = e.Item.ItemIndex
                btnOAEEdit.Enabled = True
                btnOAEDelete.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The same toggle as dgDxABR_ItemCommand, for the Tym grid and its edit and delete buttons.
    ''' </summary>
    Private Sub dgTym_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.DataGridCommandEventArgs) Handles dgTym.ItemCommand
        If e.CommandSource.CommandName() = "SEL" Then
            If dgTym.SelectedIndex = e.Item.ItemIndex Then
                CType(e.Item.FindControl("ImgBtnSelect"), ImageButton).ImageUrl = "../../Images/Clipboard.gif"
                dgTym.SelectedIndex = -1
                btnTymEdit.Enabled = False
                btnTymDelete.Enabled = False
            Else
                Dim item As DataGridItem
                For Each item In dgTym.Items
                    CType(item.FindControl("ImgBtnSelect"), ImageButton).ImageUrl = "../../Images/Clipboard.gif"
                Next
                CType(e.Item.FindControl("ImgBtnSelect"), ImageButton).ImageUrl = "../../Images/ClipboardSelected.gif"
                dgTym.SelectedIndex = e.Item.ItemIndex
                btnTymEdit.Enabled = True
                btnTymDelete.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mono's BoundColumn reads its field through DataBinder.Eval, which takes the dot in "0.5KHz"
    ''' for a property path, so that column's cell is filled here.
    ''' </summary>
    Private Sub dgBehav_ItemDataBound(ByVal sender As Object, ByVal e As DataGridItemEventArgs) Handles dgBehav.ItemDataBound
        ' DataItem is Nothing for header, footer and pager items, which have no row to read.
        ' HtmlEncode keeps the stored text from being read as markup.
        If e.Item.DataItem IsNot Nothing Then e.Item.Cells(7).Text = Server.HtmlEncode(CType(e.Item.DataItem, DataRowView)("0.5KHz").ToString)
    End Sub

    ''' <summary>
    ''' The same toggle as dgDxABR_ItemCommand, for the Behav grid and its edit and delete buttons.
    ''' </summary>
    Private Sub dgBehav_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.DataGridCommandEventArgs) Handles dgBehav.ItemCommand
        If e.CommandSource.CommandName() = "SEL" Then
            If dgBehav.SelectedIndex = e.Item.ItemIndex Then
                CType(e.Item.FindControl("ImgBtnSelect"), ImageButton).ImageUrl = "../../Images/Clipboard.gif"
                dgBehav.SelectedIndex = -1
                btnBehavEdit.Enabled = False
                btnBehavDelete.Enabled = False
            Else
                Dim item As DataGridItem
                For Each item In dgBehav.Items
                    CType(item.FindControl("ImgBtnSelect"), ImageButton).ImageUrl = "../../Images/Clipboard.gif"
                Next
                CType(e.Item.FindControl("ImgBtnSelect"), ImageButton).ImageUrl = "../../Images/ClipboardSelected.gif"
                dgBehav.SelectedIndex = e.Item.ItemIndex
                btnBehavEdit.Enabled = True
                btnBehavDelete.Enabled = True
            End If
        End If
    End Sub

    Private Sub btnDxABRAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDxABRAdd.Click

        ' In add mode, EditMode False is stored and no selected row is put in Session.
        Session("DxABR_EditMode") = False
        Common.PopupWindow(Response, "Controls/DxTests/DxABRDetail.aspx", "height=630,width=750,left=50,top=25,resizable=yes,scrollbars=yes", "", True)

    End Sub

    Private Sub btnDxABREdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDxABREdit.Click

        Session("DxABR_EditMode") = True
        ' The DataRow itself goes into Session, taken from the cached table by the grid's
        ' SelectedIndex. Example: selecting the third grid row gives SelectedIndex 2, and so
        ' Rows(2) of the DxABR table.
        Session("DxABR_SelectedItem") = dsGridDataSource.Tables("DxABR").Rows(dgDxABR.SelectedIndex)
        Common.PopupWindow(Response, "Controls/DxTests/DxABRDetail.aspx", "height=630,width=750,left=50,top=25,resizable=yes,scrollbars=yes", "", True)

    End Sub

    Private Sub btnDxABRDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDxABRDelete.Click

        Dim DxABRRow As DataRow = dsGridDataSource.Tables("DxABR").Rows(dgDxABR.SelectedIndex)
        ' Deletes through the business object that InitializeDataGrids cached for this control;
        ' SaveData follows so the deletion is saved.
        Session("HTBLEventTestFreq" & Me.ClientID).deleteTest(DxABRRow.Item("test_id"))
        Session("HTBLEventTestFreq" & Me.ClientID).SaveData()

        ' Tab 0 is stored so the refreshed page reopens on the DxABR tab; Page_Load removes it
        ' after use.
        Session("Diagnostics_TabIndex") = 0
        Common.RefreshPage(Response, "")

    End Sub

    Private Sub btnOAEAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOAEAdd.Click

        ' In add mode, EditMode False is stored and no selected row is put in Session.
        Session("OAE_EditMode") = False
        Common.PopupWindow(Response, "Controls/DxTests/OAEDetail.aspx", "height=345,width=620,left=50,top=125, resizable=yes, scrollbars=yes", "", True)

    End Sub

    Private Sub btnOAEEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOAEEdit.Click

        Session("OAE_EditMode") = True
        ' The selected DataRow is taken from the cached OAE table by the grid's SelectedIndex.
        Session("OAE_SelectedItem") = dsGridDataSource.Tables("OAE").Rows(dgOAE.SelectedIndex)
        Common.PopupWindow(Response, "Controls/DxTests/OAEDetail.aspx", "height=345,width=620,left=50,top=125, resizable=yes, scrollbars=yes", "", True)

    End Sub

    Private Sub btnOAEDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOAEDelete.Click

        Dim OAERow As DataRow = dsGridDataSource.Tables("OAE").Rows(dgOAE.SelectedIndex)
        ' Deletes through the cached business object, then saves.
        Session("HTBLEventTestFreq" & Me.ClientID).deleteTest(OAERow.Item("test_id"))
        Session("HTBLEventTestFreq" & Me.ClientID).SaveData()

        ' Tab 1 makes the refreshed page reopen on the OAE tab.
        Session("Diagnostics_TabIndex") = 1
        Common.RefreshPage(Response, "")

    End Sub

    Private Sub btnTymAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTymAdd.Click

        ' In add mode, EditMode False is stored and no selected row is put in Session.
        Session("Tym_EditMode") = False
        Common.PopupWindow(Response, "Controls/DxTests/TymDetail.aspx", "height=345,width=720,left=50,top=125, resizable=yes, scrollbars=yes", "", True)

    End Sub

    Private Sub btnTymEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTymEdit.Click

        Session("Tym_EditMode") = True
        ' The selected DataRow is taken from the cached Tym table by the grid's SelectedIndex.
        Session("Tym_SelectedItem") = dsGridDataSource.Tables("Tym").Rows(dgTym.SelectedIndex)
        Common.PopupWindow(Response, "Controls/DxTests/TymDetail.aspx", "height=345,width=720,left=50,top=125, resizable=yes, scrollbars=yes", "", True)

    End Sub

    Private Sub btnTymDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTymDelete.Click

        Dim TymRow As DataRow = dsGridDataSource.Tables("Tym").Rows(dgTym.SelectedIndex)
        ' Deletes through the cached business object, then saves.
        Session("HTBLEventTestFreq" & Me.ClientID).deleteTest(TymRow.Item("test_id"))
        Session("HTBLEventTestFreq" & Me.ClientID).SaveData()

        ' Tab 2 makes the refreshed page reopen on the Tym tab.
        Session("Diagnostics_TabIndex") = 2
        Common.RefreshPage(Response, "")

    End Sub

    Private Sub btnBehavAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBehavAdd.Click

        ' In add mode, EditMode False is stored and no selected row is put in Session.
        Session("Behav_EditMode") = False

        Common.PopupWindow(Response, "Controls/DxTests/BehavDetail.aspx", "height=720,width=750,left=50,top=0, resizable=yes, scrollbars=yes", "", True)

    End Sub

    Private Sub btnBehavEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBehavEdit.Click

        Session("Behav_EditMode") = True
        ' The selected DataRow, including the per-frequency columns added by InitializeBehav, is
        ' taken from the cached Behav table by the grid's SelectedIndex.
        Session("Behav_SelectedItem") = dsGridDataSource.Tables("Behav").Rows(dgBehav.SelectedIndex)
        Common.PopupWindow(Response, "Controls/DxTests/BehavDetail.aspx", "height=720,width=750,left=50,top=0, resizable=yes, scrollbars=yes", "", True)

    End Sub

    Private Sub btnBehavDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBehavDelete.Click

        Dim BehavRow As DataRow = dsGridDataSource.Tables("Behav").Rows(dgBehav.SelectedIndex)
        ' Deletes through the cached business object, then saves.
        Session("HTBLEventTestFreq" & Me.ClientID).deleteTest(BehavRow.Item("test_id"))
        Session("HTBLEventTestFreq" & Me.ClientID).SaveData()

        ' Tab 3 makes the refreshed page reopen on the Behav tab.
        Session("Diagnostics_TabIndex") = 3
        Common.RefreshPage(Response, "")

    End Sub

End Class
End Namespace
