Imports System.Web.Configuration
Imports System.Web.UI.WebControls

''' <summary>
''' Staff page for one pending import batch. All state that must survive a postback is kept in
''' Session under "mm_" and "mmp_" keys. The first GET builds it in MyInit and saves it with
''' SetMemberVars, and each postback restores it with GetMemberVars.
''' </summary>
Public Class ManualMerge
    Inherits System.Web.UI.Page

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

    Protected WithEvents mainForm As System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents mainContext As Controls.Context
    Protected WithEvents lblMessage As System.Web.UI.WebControls.Label
    Protected WithEvents dgdStatusCounts As System.Web.UI.WebControls.DataGrid
    Protected WithEvents lblRowLimit As System.Web.UI.WebControls.Label
    Protected WithEvents dgdMergeData As System.Web.UI.WebControls.DataGrid
    Protected WithEvents btnMergeExisting As System.Web.UI.WebControls.Button
    Protected WithEvents btnCleanMergeDB As System.Web.UI.WebControls.Button


    Protected WithEvents FileCabinet1 As Controls.FileCabinet

#Region " Class Level Variable declarations "
    ' Dependancy loader class-level vars

    'Class level variable to hold a data set
    'Class level variable to holds current facility ID
    'Class level variable to holds current protocol ID
    'Class level dataset to hold our merging views
    'Class level dataset to hold actual field values we get from merge views
    'Class level dataset to hold actual values.  Used for comparing what user changed.
    'Class level dataset to hold object preview information
    'Class level dataset to hold a row in the data set
    'Class level dataset to hold candidate information
    'Class level dataset to hold a row that represents the 'StatusCounts' table of dgdStatusCounts.

    'Class level variable to hold current maximum number of rows
    'Class level variable to hold current merge row
    'Class level variable to hold current field value row
    'Class level variable to hold current merge status to filter merge data
    'Class level variable to hold current Batch ID
    'Class level variable to hold batch's merge level
    'Class level variable to hold real row index.  
    'Class level variable to hold the current merge view
    'Class level variable to hold current merge status to filter merge data

    Private mMergerWS As WSMerger
    Private mdsMerge As DataSet
    Private mdsCounts As DataSet
    Private mgidFacility As Guid
    Private mgidProtocol As Guid
    Private mdsViews As DataSet
    Private mdsFieldValues As DataSet
    Private mdsRealFieldValues As DataSet
    Private mdsObjectPreview As DataSet
    Private mdsCandidates As DataSet

    Private mintMaxRows As Int32
    Private mdrwCurrentMergeRow As DataRow
    Private mdrwCurrentFieldValueRow As DataRow
    Private mgidBatchID As Guid
    Private mintBatchML As BusinessLayer.Merger.MergeLevel
    Private mintRealRowIndex As Integer
    Private mdrwMergeView As DataRow
    Private mmsCurrentMergeStatus As BusinessLayer.Merger.MergeRowStatus
    Private mdvStatusCounts As DataView
    Private mstrBatchTitle As String
    Dim mDependancyLoader As BusinessLayer.Merger

#End Region

#Region " Embedded Resource Function "

    Public Function getPageTitle() As String

        Return "Pending data for '" & mstrBatchTitle & "' batch."

    End Function

    Public Function getMainHeight() As String
        Return "height:100%;"
    End Function

    Public Function getMessages() As String
        Return ""
    End Function

    Public Function getWidth() As String
        Return "width:100%;"
    End Function

#End Region


#Region " Page_Load "
    ''' <summary>
    ''' Order matters here. The session is validated first, the buttons are wired next, and only
    ''' then does a first GET either leave for another page or build state. On a postback the
    ''' MergeStarted and MergeResult flags are ignored.
    ''' </summary>
    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim MergeResults As Boolean = False
        Dim Started As Boolean = False

        Dim sessionContext As SessionContext
        sessionContext = CType(Session.Item("sessionContext"), SessionContext)
        ' Exits before any control is touched, so an invalid session never reaches the buttons or
        ' Session reads below.
        If Not ValidateSessionForPopUp(True, sessionContext, Response) Then Exit Sub

        ' The explicit postback reference makes the click still post back after DisableBtn
        ' disables the button on the client.
        btnMergeExisting.Attributes.Add("onclick", "DisableBtn(this);" & Page.ClientScript.GetPostBackEventReference(btnMergeExisting, String.Empty))
        ' This only hides the button. btnCleanMergeDB_Click checks the same "Clear Merge Data"
        ' right again on the server.
        If Not Common.authorized(Session.Item("sessionContext").User, New String() {"Clear Merge Data"}) Then
            btnCleanMergeDB.Visible = False
        Else
            btnCleanMergeDB.Visible = True
        End If

        'We know where this page was requested from (lstMergeOptions), if the requesting page 
        'indicated that we should keep the User in the merge progress page, then redirect them
        'back there if there's no results to the merge...

        If Session("MergeStarted") Is Nothing = False Then
            Started = True
        End If
        If Session("MergeResult") Is Nothing = False Then
            MergeResults = True
        End If
        If Not IsPostBack Then
            If Started = True Then
                Session("merge_progress_pagetitle") = "Merging..."
                ' Passing False to Response.Redirect does not end the response, so the rest of
                ' Page_Load still runs. MyInit is skipped because it sits in the other branch.
                Response.Redirect("MergeInProgress.aspx", False)
            ElseIf MergeResults = True Then
                Response.Redirect("MergeData.aspx", False)
            Else
                'First time in.
                MyInit()
                'Make sure we keep track of member variables.
                SetMemberVars()
            End If
        Else
            'Every other time in.
            GetMemberVars()
        End If

    End Sub

    ''' <summary>
    ''' Builds all page state for the first GET. The order is: web service, merging level, views,
    ''' code tables, counts, dependency loader, counts grid, then a default selection. An early Exit
    ''' Sub leaves the later members Nothing, and Page_Load still saves them with SetMemberVars.
    ''' </summary>
    Private Sub MyInit()

        Dim strError As String = String.Empty
        Dim strCurrConnection As String
        Dim strMergeConnection As String
        Dim strMergeLogLocation As String
        Dim sessionContext As SessionContext

        ' The same cap limits both the merge data fetch and the candidate lookup.
        mintMaxRows = 200

        ' Setup current facility and protocol info
        mgidFacility = CType(Session.Item("merger_mgidMergingFacilityID"), Guid)
        mgidProtocol = CType(Session.Item("merger_mgidMergingProtocol"), Guid)

        ' Setup DLoader class collection
        With Session
            mMergerWS = CType(GetBLObject("WSMerger", Session, New Object() {}), WSMerger)
            ' Each batch value is copied only when its key exists, otherwise it keeps its default,
            ' such as Guid.Empty for the batch ID.
            If .Item("merger_mgidBatchID") Is Nothing = False Then mgidBatchID = CType(.Item("merger_mgidBatchID"), System.Guid)
            If .Item("merger_mintBatchML") Is Nothing = False Then mintBatchML = CType(.Item("merger_mintBatchML"), BusinessLayer.Merger.MergeLevel)
            If .Item("merger_mstrBatchTitle") Is Nothing = False Then mstrBatchTitle = CType(.Item("merger_mstrBatchTitle"), String)
        End With

        If Not mMergerWS.InitDBObjects(strError) Then
            DisplayMessage(strError)
            Exit Sub
        End If
        mMergerWS.MergingLevelSet(CType(mintBatchML, Int16))
        ' Set up dataviews used in this page
        mdsViews = mMergerWS.GetMergeViewsDataSet()
        ' No Merge_View rows stops initialization. strError here still holds whatever
        ' InitDBObjects left in it.
        If mdsViews.Tables("Merge_View").Rows.Count = 0 Then
            DisplayMessage("Could not load meta-data " & strError)
            Exit Sub
        End If

        ' Starts empty, so on the first load GetMergeData finds no existing table to clear.
        mdsMerge = New DataSet()
        If Not mMergerWS.LoadCodeTableValues(True, True) Then
            DisplayMessage(strError)
            Exit Sub
        End If

        ' Must run before BindObjectCountsToGrid, which reads mdsCounts.
        LoadViewCounts()
        If mdsCounts Is Nothing Then Exit Sub

        ' Set up dataview to hold a type of data
        mdsFieldValues = New DataSet("FieldValues")
        ' Schema of the "FV" table: field_name, field_value, flag, overwrite_option, user_ow and
        ' read_only.
        Dim tbl As DataTable = New DataTable("FV")
        tbl.Columns.Add(New DataColumn("field_name", GetType(String), Nothing, MappingType.Element))
        tbl.Columns.Add(New DataColumn("field_value", GetType(Object), Nothing, MappingType.Element))
        tbl.Columns.Add(New DataColumn("flag", GetType(String), Nothing, MappingType.Element))
        tbl.Columns.Add(New DataColumn("overwrite_option", GetType(String), Nothing, MappingType.Element))
        tbl.Columns.Add(New DataColumn("user_ow", GetType(Boolean), Nothing, MappingType.Element))
        tbl.Columns.Add(New DataColumn("read_only", GetType(Boolean), Nothing, MappingType.Element))
        mdsFieldValues.Tables.Add(tbl)

        ' Clone dataset will hold exact values of object
        mdsRealFieldValues = mdsFieldValues.Clone()

        'Clone dataset will hold Object Preview data
        mdsObjectPreview = New DataSet("ObjectPreview")
        ' dgdMergeData binds to this "OP" table. It holds one row per merge row, in the same
        ' order.
        Dim tbl2 As DataTable = New DataTable("OP")
        tbl2.Columns.Add(New DataColumn("pk", GetType(String), Nothing, MappingType.Element))
        tbl2.Columns.Add(New DataColumn("preview_data", GetType(String), Nothing, MappingType.Element))
        mdsObjectPreview.Tables.Add(tbl2)
        sessionContext = CType(Session("sessionContext"), SessionContext)

        'Set up the Dependencancy loader class and ask it to load its code table field values

        strCurrConnection = WebConfigurationManager.AppSettings.Item("ConnectionString")
        ' The merge database string is derived by replacing every case-sensitive "HiTrack_4" in
        ' the main connection string with "HT4Merge".
        strMergeConnection = strCurrConnection.Replace("HiTrack_4", "HT4Merge")

        strMergeLogLocation = WebConfigurationManager.AppSettings.Item("MergeLogLocation")

        ' The log name is built from several parts. Guid.ToString gives 36 characters, so
        ' Substring(31) keeps the last 5. The month is not padded, so month 3 gives "3" followed
        ' by the four-digit year. Example: "MLog" & "abcde" & "-" & "3" & year & ".log".
        strMergeLogLocation = strMergeLogLocation & "MLog" & mgidFacility.ToString.Substring(31) & "-" & _
                                Microsoft.VisualBasic.Now.Month.ToString & Now.Year.ToString & ".log"

        mDependancyLoader = New BusinessLayer.Merger(strCurrConnection, strMergeConnection, mgidFacility, _
                                                     mgidProtocol, strMergeLogLocation, 50, "deploader")

        mDependancyLoader.SetFacility(mgidFacility, mgidFacility, mgidProtocol, True, "deploader")
        ' A failure here is shown but initialization continues.
        If Not mDependancyLoader.InitDBObjects(strError) Then DisplayMessage(strError)

        mDependancyLoader.CurrentUser = sessionContext.User.Id
        mDependancyLoader.BatchID = mgidBatchID
        mDependancyLoader.LoadCodeTableValues(True, True)

        BindObjectCountsToGrid()
        ' Reads back the DataView that BindObjectCountsToGrid just stored, so it must follow that
        ' call. Row 0 of this view, sorted by view_name, becomes the default selection below.
        mdvStatusCounts = CType(Session.Item("mm_mdvStatusCounts"), DataView)

        ' get current merge view and status information - from 'filter'
        GetCurrentMergeViewAndStatusFromGrid(0)
        ' get new data for 'merge data' grid
        UpdateObjectDataGrid()

    End Sub

    ''' <summary>
    ''' Reads the batch ID and merge level straight from Session, not from the members. On an
    ''' exception mdsCounts keeps its previous value, which is Nothing on the first load.
    ''' </summary>
    Private Sub LoadViewCounts()
        Try

            mdsCounts = mMergerWS.GetMergeStatusCountsDataSet(CType(Session("merger_mgidBatchID"), System.Guid), _
                                                   CType(Session("merger_mintBatchML"), Int16), True)
            Session("mm_mdsCounts") = mdsCounts
        Catch ex As Exception
            PopupMessage(Response, "Could not get counts! " & IIf(ex.Message.Length > 100, ex.Message.Substring(0, 100), ex.Message))
            Exit Sub
        End Try

    End Sub
#End Region

#Region " Member variable handling "

    ''' <summary>
    ''' Each member here has a matching read in GetMemberVars and a removal in
    ''' ClearOutSessionMergeObjects. A new member needs all three.
    ''' </summary>
    Private Sub SetMemberVars()
        With Session
            .Item("mm_mdsMerge") = mdsMerge
            .Item("mm_mdsViews") = mdsViews
            ' Kept so postbacks reuse the same loader. ClearTempBLObjects removes it before
            ' merging or once a delete succeeds.
            .Item("mm_DepLoader") = mDependancyLoader
            .Item("mm_mdsFieldValues") = mdsFieldValues
            .Item("mm_mdsRealFieldValues") = mdsRealFieldValues
            .Item("mm_mdsCandidates") = mdsCandidates

            .Item("mm_mintMaxRows") = mintMaxRows
            .Item("mm_mdrwCurrentMergeRow") = mdrwCurrentMergeRow
            .Item("mm_mdrwCurrentFieldValueRow") = mdrwCurrentFieldValueRow
            .Item("mmp_mintMergeTaskCode") = mmsCurrentMergeStatus
            .Item("mm_mintRealRowIndex") = mintRealRowIndex
            .Item("mm_mdrwMergeView") = mdrwMergeView
            .Item("mm_mdsCounts") = mdsCounts
            .Item("mm_mdsObjectPreview") = mdsObjectPreview
            .Item("mm_mdvStatusCounts") = mdvStatusCounts
        End With
    End Sub

    ''' <summary>
    ''' Restores the members saved by SetMemberVars. The web service is fetched again through
    ''' GetBLObject rather than read from a "mm_" key.
    ''' </summary>
    Private Sub GetMemberVars()
        With Session
            mMergerWS = CType(GetBLObject("WSMerger", Session, Nothing), WSMerger)
            mdsMerge = CType(.Item("mm_mdsMerge"), DataSet)
            mgidFacility = CType(.Item("merger_mgidMergingFacilityID"), Guid)
            mgidProtocol = CType(.Item("merger_mgidMergingProtocol"), Guid)
            mdsViews = CType(.Item("mm_mdsViews"), DataSet)
            mdsFieldValues = CType(.Item("mm_mdsFieldValues"), DataSet)
            mdsRealFieldValues = CType(.Item("mm_mdsRealFieldValues"), DataSet)
            mdsCandidates = CType(.Item("mm_mdsCandidates"), DataSet)

            ' CType(Nothing, Int32) yields 0, so a missing key gives a row cap of 0.
            mintMaxRows = CType(.Item("mm_mintMaxRows"), Int32)
            mdrwCurrentMergeRow = CType(.Item("mm_mdrwCurrentMergeRow"), DataRow)
            mdrwCurrentFieldValueRow = CType(.Item("mm_mdrwCurrentFieldValueRow"), DataRow)
            mdsCounts = CType(.Item("mm_mdsCounts"), DataSet)
            mmsCurrentMergeStatus = CType(.Item("mmp_mintMergeTaskCode"), BusinessLayer.Merger.MergeRowStatus)
            mintRealRowIndex = CType(.Item("mm_mintRealRowIndex"), Int32)
            mdrwMergeView = CType(.Item("mm_mdrwMergeView"), DataRow)
            mdsObjectPreview = CType(.Item("mm_mdsObjectPreview"), DataSet)
            mdvStatusCounts = CType(.Item("mm_mdvStatusCounts"), DataView)
            mgidBatchID = CType(.Item("merger_mgidBatchID"), System.Guid)
            mintBatchML = CType(.Item("merger_mintBatchML"), BusinessLayer.Merger.MergeLevel)
            mstrBatchTitle = CType(.Item("merger_mstrBatchTitle"), String)
            mDependancyLoader = CType(.Item("mm_DepLoader"), BusinessLayer.Merger)
        End With
    End Sub

#End Region

#Region " Object preview/grid method(s) "

    ' Gets merge data for current merge data view and status of selected object in status counts grid.
    ' Data will be placed in variable, as well as bound to 'merge data' grid.
    Private Sub GetMergeData(ByVal MergeStatus As BusinessLayer.Merger.MergeRowStatus)
        Dim strError As String = String.Empty

        ' Clear out merge data table, if exists
        If mdsMerge.Tables(MergeTableName()) Is Nothing = False Then _
            mdsMerge.Tables(MergeTableName()).Clear()

        'Get Merge Data
        mdsMerge = mMergerWS.GetMergeDataSetByStatus(mgidBatchID, mintMaxRows, MergeStatus, True, strError, mdrwMergeView("view_name"))
        ' Any non-empty error aborts the load. mdsMerge has already been replaced by the returned
        ' set, but Session is not updated.
        If strError <> "" Then
            DisplayMessage("Cannot load data")
            Exit Sub
        End If

        ' Stored at once because the grid indices used on later postbacks refer to rows of this
        ' set.
        Session("mm_mdsMerge") = mdsMerge

        dgdMergeData.Visible = True
    End Sub

    ''' <summary>
    ''' Does nothing when no merge view is selected.
    ''' </summary>
    Private Sub UpdateObjectDataGrid()
        SetCurrentMergeView()

        If mdrwMergeView Is Nothing = False Then

            GetMergeData(mmsCurrentMergeStatus)

            ' A count equal to the cap means the fetch may have been cut off. Exactly 200 pending
            ' items also shows the banner.
            If mdsMerge.Tables(MergeTableName()).Rows.Count = mintMaxRows Then
                lblRowLimit.Text = "Only working with the first " & mintMaxRows.ToString & " items."
                lblRowLimit.Visible = True
            Else
                lblRowLimit.Visible = False
            End If

            ' Must follow GetMergeData, because it reads the view's table in mdsMerge.
            FillObjectPreviewDataSet()

            ' Bind current object data to grid
            dgdMergeData.DataMember = "OP"
            dgdMergeData.DataSource = mdsObjectPreview
            dgdMergeData.DataBind()

            dgdMergeData.Visible = True

        End If
    End Sub

    Private Sub PrepareMergeObjectsDataGrid(ByVal mv As BusinessLayer.Merger.MergeViews)
        With dgdMergeData.Columns
            Dim dgcRow As DataGridColumn = Nothing
            Select Case mv
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Copies the schema only, with no rows. It requires mdrwCurrentMergeRow to be set.
    ''' </summary>
    Private Function CloneCurrentMergeTable() As DataTable
        Return mdrwCurrentMergeRow.Table.Clone()
    End Function

    ''' <summary>
    ''' Returns a detached copy of the current merge row, so translating code values never alters
    ''' the row in mdsMerge.
    ''' </summary>
    Private Function CopyCurrentMergeRow(ByVal blnTranslateCodeValues As Boolean, ByVal blnTranslateToEnglish As Boolean, _
                                      ByRef strUnknownCodeFields() As String) As DataRow
        Dim drCopy As DataRow
        Dim dsMerge As DataSet
        Dim dtCopy As DataTable = CloneCurrentMergeTable()
        drCopy = dtCopy.NewRow()
        CopyDataRow(mdrwCurrentMergeRow, drCopy, -1)
        dtCopy.Rows.Add(drCopy)

        ' Stuff row back into a temp merge data set
        dsMerge = New DataSet
        ' The cloned table belongs to no DataSet yet, so it can be added here. A DataTable can be
        ' in only one DataSet.
        dsMerge.Tables.Add(drCopy.Table)

        If blnTranslateCodeValues Then
            'Translate current code value for our new, copied row. Need to make sure current view is set.
            SetCurrentMergeView()
            If Not mdrwMergeView Is Nothing Then
                ' Translation is done on the copy and uses the current view's "ID".
                mDependancyLoader.TranslateCodeValuesForRow(drCopy, CType(mdrwMergeView("ID"), Integer), True, False, Nothing)
            End If
        End If

        Return drCopy

    End Function

    ' Takes the current index in the objPreview grid, and gets exactly the 
    ' row that the user clicked in the mergeData table.
    Private Sub SetCurrentMergeObjectFromGrid()
        ' The grid's DataSetIndex equals the row index in mdsMerge's view table. This holds
        ' because the "OP" rows are built one-to-one, in order, from that table. An index of -1
        ' clears the selection.
        Dim intObjSelectedRow As Integer

        'Get data from session var into local var to make routine easier to read.
        If Session("mm_SelectedMOIndex") Is Nothing = False Then
            intObjSelectedRow = CType(Session("mm_SelectedMOIndex"), Integer)
        Else
            Exit Sub
        End If

        SetCurrentMergeView()

        If mdrwMergeView Is Nothing Then Exit Sub

        If intObjSelectedRow = -1 Then
            mdrwCurrentMergeRow = Nothing
        Else
            ' Valid only while mdsMerge is the same set the grid was bound from.
            mdrwCurrentMergeRow = mdsMerge.Tables(MergeTableName()).Rows(intObjSelectedRow)

            Session("mm_mdrwCurrentMergeRow") = mdrwCurrentMergeRow
        End If

    End Sub

    ' The merge data set's table of the current view (views 20 and 40 share one).
    Private Function MergeTableName() As String
        Return mDependancyLoader.GetBaseDataBaseTableName(mDependancyLoader.Merge_ViewDataRow(CInt(mdrwMergeView("ID"))), True)
    End Function

    Private Sub SetCurrentMergeView()
        Session("mm_drwMergeView") = mdrwMergeView
    End Sub

    ' Takes the current index in the objPreview grid, and gets exactly the 
    ' row that the user clicked in the mergeData table.
    Private Sub GetRealCandidatesForSelectedObject()
        ' Loads match candidates for the current merge row by sending a one-row copy of it. It
        ' resets mintRealRowIndex to 0 and clears the old candidates first.
        Dim fCandidatesLoaded As Boolean
        Dim strError As String
        Dim dsTempMerge As DataSet
        Dim dtTempMerge As DataTable
        Dim drTempMerge As DataRow
        Dim lngRecordCount As Long
        Dim strMessage As String
        Dim strPrimaryKey As String

        Dim intMergeCandidatesCount As Integer
        Dim intMergeRowCount As Integer

        strError = String.Empty

        'Create dataset, table to hold object data sent
        dsTempMerge = New DataSet("MergeData")
        dtTempMerge = CloneCurrentMergeTable()
        drTempMerge = dtTempMerge.NewRow()
        lngRecordCount = 0

        ' Stuff row back into a temp merge data set
        CopyDataRow(mdrwCurrentMergeRow, drTempMerge, -1)
        dtTempMerge.Rows.Add(drTempMerge)
        dsTempMerge.Tables.Add(dtTempMerge)

        mintRealRowIndex = 0


        fCandidatesLoaded = False

        If Not mdsCandidates Is Nothing Then
            mdsCandidates.Clear()
        End If

        ' Because merging currently doesn't work for composite primary key objects, in
        ' the case that a merge object has a composite primary key (i.e. Protocol_Software_Object)
        ' for the purposes of finding match candidates, we reference this pk as a single value.

        strPrimaryKey = mdrwMergeView("primary_keys").ToString().Split(CChar(","))(0)
        ' On failure mdsCandidates stays cleared and is saved that way.
        If Not mMergerWS.LoadMatchCandidatesForObject(dsTempMerge, mintMaxRows, lngRecordCount, strPrimaryKey, strError) Then
            DisplayMessage("Could not load match candidates " & strError)
        Else
            mdsCandidates = mMergerWS.GetCurrentObjectCandidatesDataSet()
            If Not mdsCandidates.Tables("Merge") Is Nothing Then
                intMergeRowCount = mdsCandidates.Tables("Merge").Rows.Count
                intMergeCandidatesCount = mdsCandidates.Tables("Match_Candidate").Rows.Count

                ' One merge row with zero candidates sets the row's merge_status back to Imported
                ' in memory. Example: 3 merge rows with 2 candidates gives "1 of 3!", while 3 with
                ' 3 gives "1 of 3".
                If intMergeRowCount > 0 Then
                    ' Are we missing candidate data for this item?
                    If intMergeRowCount = 1 AndAlso intMergeCandidatesCount = 0 Then
                        ' This has the funky state this row of data is missing from match candidate.
                        ' Rewrite merge status to 'imported'
                        mdrwCurrentMergeRow("merge_status") = BusinessLayer.Merger.MergeRowStatus.Imported
                        strMessage = "Missing Candidates, Re-merge!"
                        fCandidatesLoaded = False
                    ElseIf intMergeRowCount <> intMergeCandidatesCount Then
                        strMessage = "1 of " & intMergeRowCount.ToString & "!"
                        fCandidatesLoaded = True
                    Else
                        strMessage = "1 of " & intMergeRowCount.ToString
                        fCandidatesLoaded = True
                    End If
                Else
                    strMessage = "none"
                    fCandidatesLoaded = False
                End If
            Else
                mdsCandidates = Nothing
                fCandidatesLoaded = False
            End If
        End If

        ' Persists the candidates and the reset row index for later postbacks.
        SetMemberVars()

    End Sub

#End Region

#Region " Grid item command event handlers "

    Private Sub dgdMergeData_ItemCommand(ByVal source As System.Object, ByVal e As System.Web.UI.WebControls.DataGridCommandEventArgs) Handles dgdMergeData.ItemCommand

        ' DataSetIndex is the item's position in the bound data source, which maps to the "OP" row
        ' order.
        Session("mm_SelectedMOIndex") = e.Item.DataSetIndex

        SetCurrentMergeObjectFromGrid()

        GoToSideBySideView()
    End Sub

    ''' <summary>
    ''' Candidates are fetched only for rows waiting for manual resolution. The row copy and
    ''' unknown-field list go into "mmp_" keys before the popup opens.
    ''' </summary>
    Private Sub GoToSideBySideView()
        ' This function is called after the Row Command is entered into the dgdMergeData grid
        ' The current merge row will already be selected.

        ' Get match candidate and candidate data
        If mmsCurrentMergeStatus = BusinessLayer.Merger.MergeRowStatus.WaitingForManualResolution Then
            GetRealCandidatesForSelectedObject()
            If mdsCandidates Is Nothing Then
            End If
        End If
        ' Reads the selection again from "mm_SelectedMOIndex" after the candidate lookup.
        SetCurrentMergeObjectFromGrid()

        ' Get field values for row
        Dim unknownCodeFields(0) As String 'This variable will be populated in the following function.
        Session("mmp_MergeRowCopy") = CopyCurrentMergeRow(True, True, unknownCodeFields)
        Session("mmp_mstrUCProblems") = unknownCodeFields

        PopupNamedWindow(Response, "Popups/ManualMergeDetail.aspx", _
        "height=600,width=800,menubar=no, resizable=yes,scrollbars=yes,titlebar=no,toolbar=no", _
        "", "Item_Details")


    End Sub

    Private Sub SetFieldValuesForRow(ByRef dr As DataRow, ByVal objFieldValues() As Object)
        For key As Int16 = 0 To CType(dr.Table.Columns.Count - 1, Int16)
            If (dr.IsNull(key) OrElse objFieldValues Is Nothing OrElse objFieldValues(key).ToString.Trim = "") = False Then
                dr(key) = objFieldValues(key)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Nothing is ignored. An empty string still raises a popup.
    ''' </summary>
    Private Sub DisplayMessage(ByVal strM As String)
        If strM Is Nothing Then Exit Sub
        PopupMessage(Response, strM)
    End Sub

    Private Sub dgdStatusCounts_ItemCommand(ByVal source As System.Object, ByVal e As System.Web.UI.WebControls.DataGridCommandEventArgs) Handles dgdStatusCounts.ItemCommand
        ' The index points into mdvStatusCounts, the same sorted DataView bound to this grid, so
        ' it selects the clicked row.
        GetCurrentMergeViewAndStatusFromGrid(CType(e.Item.DataSetIndex, Int16))
        UpdateObjectDataGrid()
    End Sub

    ''' <summary>
    ''' An index outside the view returns False. If the view lookup throws, the error is shown and
    ''' mdrwMergeView keeps its previous row.
    ''' </summary>
    Private Function GetCurrentMergeViewAndStatusFromGrid(ByVal intStatusDataViewIndex As Int16) As Boolean
        Dim drwMergeView As DataRowView
        Try
            drwMergeView = mdvStatusCounts(intStatusDataViewIndex)
        Catch ex As Exception
            Exit Function
        End Try

        Try
            ' Manage the merge view data row
            mdrwMergeView = mdsViews.Tables("Merge_View").Select("view_name='" & drwMergeView("view_name") & "'")(0)
            If mdrwMergeView Is Nothing Then Return False
            Session("mm_mdrwMergeView") = mdrwMergeView
        Catch ex As Exception
            DisplayMessage("could not set mv row" & ex.Message)
        End Try

        'Manage merge status
        mmsCurrentMergeStatus = CType(drwMergeView("merge_status"), BusinessLayer.Merger.MergeRowStatus)
        ' The status is stored even when the view lookup above failed.
        Session("mmp_mintMergeTaskCode") = (mmsCurrentMergeStatus)


        Return True
    End Function

    ''' <summary>
    ''' Rebuilds "OP" from mdsMerge. It returns False, leaving the table empty, when the view has no
    ''' rows.
    ''' </summary>
    Private Function FillObjectPreviewDataSet() As Boolean
        Dim drRow As DataRow
        Dim drFields() As DataRow
        Dim intField As Int16
        Dim intRowIndex As Int32
        Dim strPreviewData As String
        Dim strKeyField As String
        Dim intViewMergeTask As Int32
        Dim strTemp As String
        Dim strCountFields() As String
        Dim strViewName As String
        Dim dtView As DataTable
        Dim intEndIndex As Int32

        mdsObjectPreview.Tables(0).Clear()

        'Filter the view fields down to fields that matter.
        'Get results from dataview, where using a copy of 
        'the calling view.
        With mdrwMergeView
            strViewName = CType(.Item("view_name"), String)
            ' primary_keys is comma-separated. The "pk" column joins each key's value with ",", so
            ' keys "a,b" with values 7 and 12 give "7,12".
            strCountFields = (.Item("primary_keys").ToString().Split(CChar(",")))
            intViewMergeTask = CType(.Item("id"), Int32)
        End With

        ' Filter the merge view fields down to those we want to see (User or Primary)
        drFields = mdsViews.Tables("Merge_View_Field").Select("view_id = " & _
                    mdrwMergeView("ID").ToString & " and ui_usage in ('P','U')")

        ' The table must exist, so GetMergeData has to have loaded this view first.
        dtView = mdsMerge.Tables(MergeTableName())
        If dtView.Rows.Count = 0 Then
            Return False
        End If

        intEndIndex = dtView.Rows.Count - 1

        'Looped here, for every record coming back in the view data dataset
        For intRowIndex = 0 To intEndIndex
            strPreviewData = ""

            ' Loop here and append all of the values together as we go.
            For intField = 0 To CType(drFields.Length - 1, Int16)
                ' The separator is added before every field once the text is non-empty, so a null
                ' between "A" and "B" gives "A, , B". Leading nulls add nothing.
                If strPreviewData <> "" Then strPreviewData = strPreviewData & ", "
                strTemp = ""
                ' Check for null
                If Not dtView.Rows(intRowIndex).IsNull(drFields(intField)("merge_field")) Then

                    Select Case mDependancyLoader.TranslateCodeValuesForField( _
                                    CType(drFields(intField)("merge_field"), String), _
                                    dtView.Rows(intRowIndex).Item(drFields(intField)("merge_field")), _
                                    strTemp, intViewMergeTask, True, True)

                        ' Removing "12:00:00 AM" strips the midnight time that date-only values
                        ' show in their ToString text.
                        Case Common.CodeTables.NoCodeTable
                            'Non-code field
                            strPreviewData = strPreviewData & dtView.Rows(intRowIndex).Item(drFields(intField)("merge_field")).ToString.Replace("12:00:00 AM", "")

                        Case Common.CodeTables.Translated
                            'Code value successfully translated
                            strPreviewData = strPreviewData & strTemp

                        ' An untranslated code shows its raw value with "?" appended, so 7 shows
                        ' as "7?".
                        Case Else 'Common.CodeTables.CodeTable
                            strPreviewData = strPreviewData & _
                                dtView.Rows(intRowIndex).Item(drFields(intField)("merge_field")).ToString() & "?"

                    End Select
                End If
            Next intField

            Dim dr2 As DataRow = Me.mdsObjectPreview.Tables(0).NewRow()
            dr2("preview_data") = strPreviewData

            strPreviewData = ""

            'Check assertion that this object is a candidate
            For intField = 0 To CType(strCountFields.Length - 1, Int16)
                If strPreviewData <> "" Then strPreviewData = strPreviewData & ","

                strPreviewData = strPreviewData & dtView.Rows(intRowIndex).Item(strCountFields(intField)).ToString()
            Next intField

            dr2("pk") = strPreviewData.ToString
            Me.mdsObjectPreview.Tables(0).Rows.Add(dr2)

        Next intRowIndex

        dtView = Nothing
        Return True

    End Function

    Private Sub tsManualMerge_SelectedIndexChange(ByVal sender As Object, ByVal e As System.EventArgs)
        BindObjectCountsToGrid()
        dgdMergeData.Visible = False
    End Sub

    ''' <summary>
    ''' Sorts by view_name and stores this same DataView object, so grid item indices match the row
    ''' order shown.
    ''' </summary>
    Private Sub BindObjectCountsToGrid()

        Dim tmpView As DataView = New DataView(mdsCounts.Tables("View_Status_Counts"), "", "view_name", DataViewRowState.CurrentRows)
        dgdStatusCounts.DataMember = "View_Status_Counts"
        dgdStatusCounts.DataSource = tmpView
        dgdStatusCounts.DataBind()
        dgdMergeData.Visible = False

        Session("mm_mdvStatusCounts") = tmpView

    End Sub

#End Region

#Region " Button Click/Submit/Merge Event Handlers "

    ' User clicks this button to go and merge.  The current data we have gathered to date.
    Private Sub btnMergeExisting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMergeExisting.Click
        Dim sessionContext As SessionContext
        sessionContext = CType(Session.Item("sessionContext"), SessionContext)

        ' The derived string is used only when Common.MergeConnectionString is Nothing. An empty
        ' string is kept as is.
        Dim strMergeConnection As String = Common.MergeConnectionString
        Dim strMergeLogLocation As String

        If strMergeConnection Is Nothing Then
            strMergeConnection = Replace(Common.ConnectionString, "HiTrack_4", "HT4Merge", 1, -1, CompareMethod.Binary)
        End If

        ' Builds a new web service with explicit constructor arguments. The timeout below is set
        ' in seconds and multiplied to milliseconds, so "600" gives 600000. A value above 32767
        ' fails the Int16 conversion.
        mMergerWS = CType(GetBLObject("WSMerger", Page.Session, _
                New Object() {Common.ConnectionString, strMergeConnection, mgidFacility, mgidProtocol, _
                WebConfigurationManager.AppSettings.Item("MergeLogLocation") & "Mlog" & mgidFacility.ToString.Substring(31) & _
                "-" & Microsoft.VisualBasic.Now.Month.ToString & Now.Year.ToString & ".log", mintBatchML}), WSMerger)

        ' Set Web Service Timeout
        mMergerWS.Timeout = CType(WebConfigurationManager.AppSettings.Item("CleanUpMergeTimeout"), Int16) * 1000

        ' Stale status keys are removed before the new status text is set.
        If Not Session("ImportResults") Is Nothing Then
            Session.Remove("ImportResults")
        End If

        If Not Session("DecrptFinished") Is Nothing Then
            Session.Remove("DecrptFinished")
        End If

        ' The loader must leave Session before the merge page runs.
        ClearTempBLObjects()

        Session("ImportResults") = "Merging Pending Data..."
        ' Server.Transfer ends this request, so code after it never runs. MergeData.aspx runs with
        ' the same Session.
        Server.Transfer("MergeData.aspx")
    End Sub

    Private Sub ClearTempBLObjects()
        ' Local business layer objects need to be removed from the session
        If Not Session("mm_DepLoader") Is Nothing Then
            Session.Remove("mm_DepLoader")
        End If

        mDependancyLoader = Nothing

    End Sub

    ''' <summary>
    ''' Repeats the authorization check, so a postback for this button from a user without the right
    ''' does nothing.
    ''' </summary>
    Private Sub btnCleanMergeDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCleanMergeDB.Click
        ' Clear out merge results, session variales

        If Not Common.authorized(Session.Item("sessionContext").User, New String() {"Clear Merge Data"}) Then
            btnCleanMergeDB.Visible = False
            Exit Sub
        End If

        Try
            ' Merge data for the batch is cleared before the batch itself is deleted.
            mMergerWS.ClearMergeDataBase(mgidBatchID, -1)
            If Not mMergerWS.DeleteBatch(mgidBatchID, mgidFacility) Then
                PopupMessage(Response, "Could not delete batch!")
            Else
                ' Session state is cleared only when the delete succeeds.
                'Call another deletion class for temporary BL objects created on this page
                ClearTempBLObjects()
                ClearOutSessionMergeObjects()
                ' With endResponse False, execution continues, so the line below still runs.
                Response.Redirect("MergeData.aspx", False)
            End If
            dgdStatusCounts.Visible = False

        Catch thrExp As System.Threading.ThreadAbortException
            PopupMessage(Response, "ThreadAbortException occurred.  Please try again later.")

        Catch ex As Exception
            PopupMessage(Response, "Could not clear merge data! " & IIf(ex.Message.Length > 100, ex.Message.Substring(0, 100), ex.Message))
        End Try

    End Sub

    ''' <summary>
    ''' Removes the page's result and member keys under the session lock. The "merger_" batch keys
    ''' are left in place, and "mm_DepLoader" is removed earlier by ClearTempBLObjects.
    ''' </summary>
    Private Sub ClearOutSessionMergeObjects()

        Try
            SyncLock Session.SyncRoot
                ' Merge Result/Grid Session Variables
                If Session("MergeResultsDataSet") Is Nothing = False Then Session.Remove("MergeResultsDataSet")
                If Session("MergeResult") Is Nothing = False Then Session.Remove("MergeResult")
                If Session("MergeResultMsg") Is Nothing = False Then Session.Remove("MergeResultMsg")
                If Session("ImportResults") Is Nothing = False Then Session.Remove("ImportResults")
                If Session("DecrptFinished") Is Nothing = False Then Session.Remove("DecrptFinished")

                ' Class Level var 'Members'
                With Session
                    .Remove("mm_mdsMerge")
                    .Remove("mm_mdsViews")
                    .Remove("mm_mdsFieldValues")
                    .Remove("mm_mdsRealFieldValues")
                    .Remove("mm_mdsCandidates")

                    .Remove("mm_mintMaxRows")
                    .Remove("mm_mdrwCurrentMergeRow")
                    .Remove("mm_mdrwCurrentFieldValueRow")
                    .Remove("mmp_mintMergeTaskCode")
                    .Remove("mm_mintRealRowIndex")
                    .Remove("mm_mdrwMergeView")
                    .Remove("mm_mdsCounts")
                    .Remove("mm_mdsObjectPreview")
                    .Remove("mm_mdvStatusCounts")
                End With
            End SyncLock
        Catch ex As Exception
            ' Session timeout more than likely
            Exit Sub
        End Try

    End Sub

#End Region

End Class
