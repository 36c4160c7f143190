' Runs the upload, import and merge screen for equipment data files. The chosen equipment entry
' fixes the receiving facility, protocol, merge level and expected file name. The file is saved
' into that facility's temporary merge folder, then imported and merged by asynchronous business
' objects while the browser moves to MergeInProgress.aspx. State crosses postbacks and pages only
' through Session keys (WSMerger, MergeFilename, ImportResults, MergeResult and the merger_* ids),
' which Page_Load restores on every request. The first request binds the equipment list,
' configures the WSMerger and shows history, pending batches and any finished merge result, and
' UpdateUploadUI reads the disk to offer either upload or restart.
Imports Microsoft.VisualBasic
Imports System.Data
Imports HiTrack_4.BusinessLayer
Imports HiTrack_4.Common
Imports HiTrack_4.BusinessLayer.Merger
Imports System.Web
Imports System.Web.SessionState
Imports HiTrack_4.BusinessLayer.Common
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Web.Configuration

Public Class MergeData
    Inherits System.Web.UI.Page

    Protected WithEvents mainForm As System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents mainContext As Controls.Context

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

    Protected WithEvents lblImportMessage As System.Web.UI.WebControls.Label
    Protected WithEvents Label1 As System.Web.UI.WebControls.Label
    Protected WithEvents ddlMergeEquipment As System.Web.UI.WebControls.DropDownList
    Protected WithEvents lblExistingFileInfo As System.Web.UI.WebControls.Label
    Protected WithEvents upload_file_panel As System.Web.UI.WebControls.Panel
    Protected WithEvents pnlImport As System.Web.UI.WebControls.Panel
    Protected WithEvents fupUpload As System.Web.UI.HtmlControls.HtmlInputFile
    Protected WithEvents btnStartOver As System.Web.UI.WebControls.Button
    Protected WithEvents btnUploadFile As System.Web.UI.WebControls.Button
    Protected WithEvents btnStartImport As System.Web.UI.WebControls.Button
    Protected WithEvents btnStartMerge As System.Web.UI.WebControls.Button
    Protected WithEvents dgdMergeReport As System.Web.UI.WebControls.DataGrid
    Protected WithEvents dgdStatusCounts As System.Web.UI.WebControls.DataGrid
    Protected WithEvents btnClearAndGo As System.Web.UI.WebControls.Button
    Protected WithEvents btnWordOnPending As System.Web.UI.WebControls.Button
    Protected WithEvents dgdHistory As System.Web.UI.WebControls.DataGrid
    Protected WithEvents btnClearHistory As System.Web.UI.WebControls.Button
    Protected WithEvents FileCabinet1 As Controls.FileCabinet
    <System.CLSCompliant(False)> Protected WithEvents tsUpload As Microsoft.Web.UI.WebControls.TabStrip
    <System.CLSCompliant(False)> Protected WithEvents TabPages As Microsoft.Web.UI.WebControls.MultiPage
    Protected WithEvents ddlCodeTable As System.Web.UI.WebControls.DropDownList
    Protected WithEvents Form2 As System.Web.UI.HtmlControls.HtmlForm
    ''' <summary>
    ''' Per-facility temporary merge folder, set in Page_Load from the merging facility. It is
    ''' joined to file names by plain concatenation (for example with "Schema.ini"), so the path
    ''' must already end with a separator.
    ''' </summary>
    Protected mstrBaseDir As String
    Protected mstrLogDir As String
    Protected mstrMergeFilePath As String
    ''' <summary>
    ''' Expected upload name for the selected equipment, filled by Equipment.GetFileName in
    ''' btnUploadFile_Click and replaced there by the import alias when one exists.
    ''' </summary>
    Protected mstrMergeFileName As String
    Protected WithEvents Label3 As System.Web.UI.WebControls.Label
    Protected WithEvents Label2 As System.Web.UI.WebControls.Label
    Protected mMergeResult, mImportResult, mDecrptResult As IAsyncResult
    ''' <summary>
    ''' The one WSMerger of this session, built and configured on the first request and kept in
    ''' Session("WSMerger"); postbacks and PerformMerging work on that stored instance.
    ''' </summary>
    Protected mMerger As WSMerger
    ''' <summary>
    ''' Created anew by each ImportData call and handed to the session under "Importer" together
    ''' with its async result.
    ''' </summary>
    Protected mImporter As WSImporter
    ''' <summary>
    ''' When non-empty, this name replaces the expected file name as the name the upload is saved
    ''' under.
    ''' </summary>
    Private mstrImport_Alias As String

    ''' <summary>
    ''' Assigning Nothing to a Guid gives Guid.Empty, which PerformMerging and Page_Load treat as
    ''' "not set".
    ''' </summary>
    Protected mgidBatchID As Guid = Nothing
    Protected mgidMergingFacilityID As Guid = Nothing
    Protected mgidMergingProtocol As Guid = Nothing
    ''' <summary>
    ''' Merge level of the current batch, restored from Session("merger_mintBatchML") and rewritten
    ''' whenever the equipment selection or a pending batch is chosen.
    ''' </summary>
    Private mintBatchML As BusinessLayer.Merger.MergeLevel

    ''' <summary>
    ''' When ImportResults holds exactly this text, Page_Load starts the merge but keeps loading the
    ''' page instead of leaving early, and the uploaded file is not renamed.
    ''' </summary>
    Public Const MergePendingMessage As String = "Merging Pending Data..."

    Protected Equipment As BusinessLayer.Equipment
    Protected Merge As BusinessLayer.Merger
    Protected sc As SessionContext

    ''' <summary>
    ''' Restores the session keys on every request, handles a pending import result once, and on the
    ''' first request alone builds the equipment list and the configured merger. Steps after the
    ''' import-result block run only when no result was waiting or the result was the pending
    ''' message.
    ''' </summary>
    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Put user code to initialize the page here

        sc = Session("sessionContext")

        ' A missing session context sends the user to login with msg=to, a signed-out one with
        ' msg=lo; the True argument ends this response at that point.
        If sc Is Nothing Then
            Response.Redirect("Login.aspx?msg=to&from=Merge", True)
        ElseIf Not sc.IsLoggedIn Then
            Response.Redirect("Login.aspx?msg=lo&from=Merge", True)
        End If

        ' Without the "Merge Data" right the user gets a popup and a browser-back script, and
        ' Response.End stops any further page processing.
        If Not (authorized(sc.User, "Baby", "Screening", "Merge Data")) Then
            PopupMessage(Response, "You do not have access to Merge.")
            browserBack(Response)
            Response.End()
        End If
        mstrLogDir = System.Web.Configuration.WebConfigurationManager.AppSettings("MergeLogLocation")
        ' The Equipment object must exist before the dropdown is bound and before any file-name,
        ' merge-level or source-path lookup below.
        Equipment = Common.GetBLObject("Equipment", Session, sc.Facility.Id)
        ' The markup binds the import controls' style (GetVisibiltyForTable); bound before the
        ' merge sources are, so they aren't bound twice.
        pnlImport.DataBind()

        ' On postbacks the merger configured on the first request is taken back from the session;
        ' only a first request marks Merge as the current module.
        If IsPostBack Then
            mMerger = CType(Session("WSMerger"), WSMerger)
        Else
            sc.CurrentModule = HTModule.Merge
        End If

        Dim ses As SessionState.HttpSessionState = Session
        ' The batch id is taken only when present and non-empty, so mgidBatchID stays Guid.Empty
        ' when no batch was picked.
        If ses("merger_mgidBatchID") IsNot Nothing AndAlso Not ses("merger_mgidBatchID").Equals(Guid.Empty) Then
            mgidBatchID = CType(Session("merger_mgidBatchID"), System.Guid)
        End If
        ' The merge level can be copied straight from a DataRow in dgdStatusCounts_ItemCommand, so
        ' a DBNull value is skipped rather than cast.
        If ses("merger_mintBatchML") IsNot Nothing AndAlso Not ses("merger_mintBatchML").Equals(DBNull.Value) Then
            mintBatchML = CType(ses("merger_mintBatchML"), BusinessLayer.Merger.MergeLevel)
        End If
        ses = Nothing
        ' Without an equipment or batch choice in the session, the signed-in facility and its
        ' current protocol receive the merge.
        If Not Session("merger_mgidMergingFacilityID") Is Nothing Then
            mgidMergingFacilityID = CType(Session("merger_mgidMergingFacilityID"), Guid)
        Else
            mgidMergingFacilityID = sc.Facility.Id()
        End If
        If Not Session("merger_mgidMergingProtocol") Is Nothing Then
            mgidMergingProtocol = CType(Session("merger_mgidMergingProtocol"), Guid)
        Else
            mgidMergingProtocol = sc.Facility.CurrentProtocol.id
        End If
        ' Computed only after the merging facility is known, because each facility has its own
        ' temporary folder.
        mstrBaseDir = GetMergeTempPathForFacility(mgidMergingFacilityID)
        ' A waiting import result is handled once: the key is removed, the text is shown, and the
        ' merge may start at once.
        If (Not Session("ImportResults") Is Nothing) Then
            Dim strResults As String = Session("ImportResults")
            Dim strImportedfile As String

            mMerger = CType(Session("WSMerger"), WSMerger)
            lblImportMessage.Text = ""

            If mMerger Is Nothing Then
                lblImportMessage.Text = "Please log out and then return to this page.  (Session Merge Object is missing)."
            End If
            If strResults <> MergePendingMessage Then
                strImportedfile = mstrBaseDir & Session("MergeFilename")
                ' Strips the extension text from the file name, e.g. "DATA.ETF" becomes "DATA", so
                ' the unique suffix is added in front of nothing.
                Dim strFilename As String = Replace(System.IO.Path.GetFileName(strImportedfile), System.IO.Path.GetExtension(strImportedfile), "")
                Try
                    ' The upload is renamed with a unique suffix so it no longer matches the
                    ' expected file name, and a later upload of the same type is not rejected as
                    ' "already uploaded". The name is replaced ignoring case; the folder keeps its
                    ' case (the server's file system tells cases apart).
                    Rename(strImportedfile, Replace(strImportedfile, Session("MergeFilename"), strFilename.ToString & UniqueFilename(Now, "imptd"), 1, -1, CompareMethod.Text))
                Catch ex As Exception
                    lblImportMessage.Text = "Server could not rename uploaded file! "
                End Try
            End If
            lblImportMessage.Visible = True
            lblImportMessage.Text &= strResults

            Session.Remove("ImportResults")
            ' Checks the upper-cased result for "INFANTS I", e.g. "12 infants imported" becomes
            ' "12 INFANTS IMPORTED", which matches; such a result or the pending message starts
            ' the merge. The handler is called with Nothing arguments since it reads neither.
            If InStr(strResults.ToUpper, "INFANTS I", CompareMethod.Text) > 0 OrElse strResults = MergePendingMessage Then
                btnStartMerge_Click(Nothing, Nothing)
            End If

            ' For a finished import the rest of the load (list binding, merger setup) is skipped;
            ' only the pending message continues.
            If strResults <> MergePendingMessage Then Exit Sub
        End If


        If Not Page.IsPostBack Then
            Equipment.StartTrans()
            Equipment.LoadData(sc.Facility.Id)
            ' The dropdown shows EquipmentName and posts the numeric Id, which every later lookup
            ' (merge level, file name, alias, source path) takes as its key.
            ddlMergeEquipment.DataSource = Equipment.MyDataSetCentralized()
            ddlMergeEquipment.DataMember = "Equipment"
            ddlMergeEquipment.DataValueField = "Id"
            ddlMergeEquipment.DataTextField = "EquipmentName"
            ddlMergeEquipment.DataBind()
            'NOTE if user selects a data source then later attempts to upload a file having a different data source,
            'it should cause an error.  However, one cannot save the file info in cookie without knowing ALL the
            'users ony one datasource in a time as now.
            If Session("merger_mintDataSourceID") IsNot Nothing Then
                ddlMergeEquipment.SelectedValue = Session("merger_mintDataSourceID")
            End If

            ' The facility is settled before UpdateUploadUI, because the upload check looks in
            ' that facility's temporary folder.
            SetFacilityForEquipment()
            UpdateUploadUI()
            Dim strCnn As String = Common.MergeConnectionString
            If strCnn Is Nothing Then strCnn = Replace(Common.ConnectionString, "HiTrack_4", "HT4Merge")
            Try
                Dim facSettings As BusinessLayer.Settings = sc.Facility.Settings
                Dim strLeaveEmptyIfNormal As String = ""
                Dim blnMIsDefault As Boolean = False
                ' Builds a comma list of letter fields: both settings at "Y" give
                ' "Med_ID_On_Physician_Letters,PC_Info_On_Physician_Letters", only the second
                ' gives ",PC_Info_On_Physician_Letters".
                If facSettings.RequestSettingValue("Med_ID_On_Physician_Letters", sc.Facility.Id, sc.Facility.Id, Guid.Empty, sc.User.Id, blnMIsDefault) = "Y" Then _
                    strLeaveEmptyIfNormal = "Med_ID_On_Physician_Letters"
                If facSettings.RequestSettingValue("PC_Info_On_Physician_Letters", sc.Facility.Id, sc.Facility.Id, Guid.Empty, sc.User.Id, blnMIsDefault) = "Y" Then _
                    strLeaveEmptyIfNormal &= ",PC_Info_On_Physician_Letters"
                ' The merger is set up for the signed-in facility as both facility arguments; the
                ' same field list is kept in the session so PerformMerging can repeat Setup for a
                ' group facility.
                mMerger = Common.GetBLObject("WSMerger", Session)
                mMerger.Setup(True, sc.Facility.Id, sc.Facility.Id, sc.Protocol.Id, 19, sc.User.Id, sc.Use_Current_Facility_For_Letters, sc.User.Name, strLeaveEmptyIfNormal)
                Session("merger_letter_fields_csv") = strLeaveEmptyIfNormal

                Dim strProcessAuto As String
                Dim blMDefault As Boolean = False
                strProcessAuto = sc.Facility.Settings.RequestSettingValue("Automatic_Risk_Indicators", sc.Facility.Id, sc.Facility.Id, Guid.Empty, sc.User.Id, blMDefault)
                ' Automatic risk indicator processing is switched on only when the facility
                ' setting reads exactly "Y".
                If strProcessAuto = "Y" Then
                    mMerger.SetProcessAutoRiskValue(True)
                End If
            Catch e1 As Exception
                Dim sMsg As String = e1.Message
                ' The error text is cut to 300 characters for the popup, and the method leaves
                ' before the merger is stored in the session or any list is shown.
                If sMsg.Length > 300 Then sMsg = sMsg.Substring(0, 300)
                PopupMessage(Response, "Could not initialize Merger! Please contact your database administrator.\n" & sMsg)
                browserBack(Response)
                Exit Sub
            End Try

            ' Sets and Uses separate Timeouts for async Conn. strings
            Const ONE_SECOND As Integer = 1000

            ' The settings are in seconds: Timeout takes milliseconds, so a value of 600 gives
            ' 600000, while the three connection timeouts take the seconds as they are. CType to
            ' Int16 limits each setting to 32767.
            mMerger.Timeout = CType(WebConfigurationManager.AppSettings("CleanUpMergeTimeout"), Int16) * ONE_SECOND
            mMerger.SetCandidateConnectionTimeout(CType(WebConfigurationManager.AppSettings("CandidateMergeTimeout"), Int16))
            mMerger.SetCleanUpConnectionTimeout(CType(WebConfigurationManager.AppSettings("CleanUpMergeTimeout"), Int16))
            mMerger.SetMergeConnectionTimeout(CType(WebConfigurationManager.AppSettings("MergeTimeout"), Int16))
            ' A normal merge does not force a new merge process; only btnClearAndGo_Click turns
            ' that on.
            mMerger.SetForceNewMergeProcess(False)
            ' Storing the configured merger here is what lets postbacks, PerformMerging and
            ' ShowPendingBatches reach it.
            Session("WSMerger") = mMerger
            Try
                ' A failure to read the history shows a message but does not stop the pending
                ' batches and merge results from being shown.
                UpdateMergeHistoryList()
            Catch e0 As Exception
                lblImportMessage.Text = "Could not retrieve status counts."
                lblImportMessage.Visible = True
            End Try
            ShowPendingBatches()
            ShowMergeResults()
        End If
        ' Runs on every request so Session("MergeFilePath") follows the current dropdown
        ' selection.
        SetMergeFilePath()
        If Not authorized(sc.User, "Resolve Merge Data") Then
            btnWordOnPending.Visible = False
        End If

        ' Letter margins are sent to the merger once per session; the merger_letter_margins_set
        ' flag stops repeats on later requests.
        If Not mMerger Is Nothing AndAlso Session("merger_letter_margins_set") Is Nothing Then
            Dim sets As BusinessLayer.Settings = sc.Facility.Settings
            Dim marginDescription As New BusinessLayer.Common.MarginDescription
            Dim blnMIsDefault As Boolean = False
            ' Margins are read as inch strings for the site and facility and handed over in twips,
            ' where one inch is 1440 twips.
            marginDescription.SetMarginsFromStringsInInches( _
                           sets.RequestSettingValue("Left_Letter_Margin_(inches)", _
            sc.Site.Id, sc.Facility.Id, Guid.Empty, sc.User.Id, blnMIsDefault), _
                                                           sets.RequestSettingValue("Right_Letter_Margin_(inches)", _
            sc.Site.Id, sc.Facility.Id, Guid.Empty, sc.User.Id, blnMIsDefault), _
                                                           sets.RequestSettingValue("Top_Letter_Margin_(inches)", _
            sc.Site.Id, sc.Facility.Id, Guid.Empty, sc.User.Id, blnMIsDefault), _
                                                           sets.RequestSettingValue("Bottom_Letter_Margin_(inches)", _
            sc.Site.Id, sc.Facility.Id, Guid.Empty, sc.User.Id, blnMIsDefault))
            mMerger.LetterSettings(marginDescription.LeftTwips, marginDescription.RightTwips, _
                                       marginDescription.TopTwips, marginDescription.BottomTwips, _
                                       sc.Facility.Id, sc.Use_Current_Facility_For_Letters)
            Session("merger_letter_margins_set") = True
        End If

        ' Users lacking either the add or the edit right cannot clear the merge history.
        If Not sc.User.AllowUserToAddRecords Or Not sc.User.AllowUserToEditRecords Then
            btnClearHistory.Visible = False
        End If

    End Sub

    ' Their batches are drawn without grid lines, set once the page's state is saved: Mono's DataGrid
    ' can't load its state on the next postback when its style was changed before that.
    Private Sub Page_SaveStateComplete(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SaveStateComplete
        ' Same rights test as the one that hides btnClearHistory in Page_Load.
        If Not sc.User.AllowUserToAddRecords Or Not sc.User.AllowUserToEditRecords Then dgdStatusCounts.GridLines = GridLines.None
    End Sub

    ''' <summary>
    ''' Starts the merge and sends the browser to the progress page; Redirect with False lets the
    ''' request finish normally instead of ending the thread.
    ''' </summary>
    Private Sub btnStartMerge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartMerge.Click
        If Me.PerformMerging() Then
            ' The progress page title is the current label text with " --Merging" added, e.g.
            ' after an import message.
            Session("merge_progress_pagetitle") = lblImportMessage.Text & " --Merging"
            Response.Redirect("MergeInProgress.aspx", False)
        End If
    End Sub

    ''' <summary>
    ''' Shows import batches created within the last 300 days for this facility
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ShowPendingBatches()
        ' Replaces the session copy of the pending batches with a fresh read covering the last 300
        ' days; dgdStatusCounts_ItemCommand looks rows up in this same DataSet by index, so both
        ' must come from one read.
        Dim dsBatches As DataSet
        If Session("merger_Batches") IsNot Nothing Then
            ' The old DataSet is cleared before the key is dropped, so rows held elsewhere from it
            ' are emptied too.
            Session("merger_Batches").Clear()
            Session("merger_Batches") = Nothing
        End If
        dsBatches = mMerger.GetFacilityBatchPendingCounts(Now.Subtract(New TimeSpan(300, 0, 0, 0)))
        Session("merger_Batches") = dsBatches
        If Not dsBatches Is Nothing Then
            dgdStatusCounts.DataMember = "Import_Batch"
            dgdStatusCounts.DataSource = dsBatches
            ' Binding reads the Import_Batch table with id as the row key.
            dgdStatusCounts.DataKeyField = "id"
            dgdStatusCounts.DataBind()
        End If
    End Sub

    ''' <summary>
    ''' Clears any earlier merge result, re-targets the merger for group facilities and starts the
    ''' asynchronous merge. Past the guards it always returns True, whether or not the merge later
    ''' succeeds.
    ''' </summary>
    Private Function PerformMerging() As Boolean
        If sc Is Nothing Then Response.Redirect("Login.aspx?msg=to&from=MergeDataFunction", True)

        'Disallow merging to all protocols
        If mgidMergingProtocol.Equals(Guid.Empty) Then
            lblImportMessage.Text = "Error while preparing for merge.  Protocol not set."
            Return False
        End If
        ' The baby list is flagged for reloading since the merge can add or change babies.
        sc.BabyList.ReloadBabyList = True
        Dim oLockObject As Object
        oLockObject = Session.SyncRoot
        ' The old result keys are removed under the session's SyncRoot lock, so the result reader
        ' in ShowMergeResults never sees a mix of old and new keys.
        SyncLock (oLockObject)
            If Session("MergeResultsDataSet") IsNot Nothing Then
                Session.Remove("MergeResultsDataSet")
            End If
            If Session("MergeResult") IsNot Nothing Then
                Session.Remove("MergeResult")
            End If
            If Session("MergeResultMsg") IsNot Nothing Then
                Session.Remove("MergeResultMsg")
            End If
        End SyncLock
        Dim strAlias As String = String.Empty

        ' For a group facility the merger is set up again with the member facility and protocol
        ' that receive the data, the batch's merge level and the saved letter fields.
        If sc.Facility.InstanceRepresentsAGroup Then
            mMerger.Setup(False, mgidMergingFacilityID, sc.Facility.Id, mgidMergingProtocol, mintBatchML, sc.User.Id, sc.Use_Current_Facility_For_Letters, sc.User.Name, CStr(Session("merger_letter_fields_csv")))
        End If
        ' mgidBatchID can still be Guid.Empty when no batch was chosen; the empty alias and
        ' Nothing callback and state go to the merger as they are.
        Dim oMergeResult As IAsyncResult = mMerger.BeginExecuteMerge(mgidBatchID, mintBatchML, False, True, strAlias, Nothing, Nothing)
        ' The async handle and merger are stored under MergeStarted and AsyncMerger for whatever
        ' polls the merge after the redirect.
        Session("MergeStarted") = oMergeResult
        Session("AsyncMerger") = mMerger
        Return True
    End Function

    ''' <summary>
    ''' Shows a finished merge only when MergeResultsDataSet is in the session, then removes the
    ''' result keys so the same result is shown once.
    ''' </summary>
    Private Sub ShowMergeResults()
        Dim strResultMessage As String = ""
        Dim MergeAddedPlaceHolders As Boolean = False
        If Session("MergeResultsDataSet") IsNot Nothing Then
            Try
                Dim ds As DataSet = CType(Session("MergeResultsDataSet"), DataSet)
                ' Placeholders count as created when any row of the first table is a Facility or
                ' System_Person view with Added above 0, e.g. view_name 'Facility' with Added = 2.
                If ds.Tables(0).Select("(view_name = 'Facility' and Added>0) or (view_name ='System_Person' and Added>0) ").Length > 0 Then _
                  MergeAddedPlaceHolders = True
                dgdMergeReport.DataSource = ds
                dgdMergeReport.DataKeyField = "ID"
                dgdMergeReport.DataBind()
            Catch ex As Exception
                'no datagrid rows to show.
            End Try
            lblImportMessage.Visible = True
            ' The absence of MergeResultIsStatus means MergeResult holds a whole-batch
            ' BatchStatus; otherwise it holds a single row's MergeRowStatus.
            If Session("MergeResultIsStatus") Is Nothing Then
                ' MERGE ENTIRE BATCH Result.
                Select Case CType(Session("MergeResult"), BatchStatus)
                    ' These statuses are shown as problems, with the enum name added, e.g.
                    ' "Problems encountered:NoRowsToMerge".
                    Case BatchStatus.BadConnections, BatchStatus.ErrorOccured, BatchStatus.UserAbortedBecauseOfError, BatchStatus.MergeInProgress, BatchStatus.NoRowsToMerge
                        strResultMessage = "Problems encountered:" & CType(Session("MergeResult"), BatchStatus).ToString
                    Case BatchStatus.WaitingForManualResolution
                        strResultMessage = "Successfully Merged but some data must be resolved manually."
                    Case BatchStatus.MergeSuccessfulNoProblems
                        strResultMessage = "Successfully Merged!"
                    Case BatchStatus.FacilityAlreadyMerging
                        ' The facility-busy case writes the label, and may show the Clear-and-Go
                        ' button, before its text is copied into the result message.
                        ShowFacilityAlreadyMergingMessage(True, Session("MergeResultMsg"))
                        strResultMessage = lblImportMessage.Text
                End Select
                ' Every batch result except a conversion into a blank database also asks the user
                ' to rename the uploaded file locally.
                If mintBatchML <> MergeLevel.Conversion_into_Blank_HT4_DB Then _
                  strResultMessage &= "  Please use your computer to locate and RENAME the file you uploaded."
            Else
                ' MERGE ROW STATUS Result.
                Select Case CType(Session("MergeResult"), MergeRowStatus) 'Returns a MergeRowStatus Value
                    Case MergeRowStatus.MergerErrorOccurred
                        strResultMessage = "Problems encountered:" & CType(Session("MergeResult"), MergeRowStatus).ToString
                    Case MergeRowStatus.WaitingForManualResolution, MergeRowStatus.WaitingForDependants
                        strResultMessage = "Successfully Merged but some data must be resolved manually."
                    Case MergeRowStatus.Matched, MergeRowStatus.NoMatchFoundAdded
                        strResultMessage = "Successfully Merged!"
                    Case MergeRowStatus.UnknownCodes
                        strResultMessage = "There are unknown codes in this row!"
                    Case MergeRowStatus.RowSkipped
                        ' A skipped row is reported with the same facility-busy message and button
                        ' logic as a whole batch.
                        ShowFacilityAlreadyMergingMessage(True, Session("MergeResultMsg"))
                        strResultMessage = lblImportMessage.Text
                End Select
            End If
            If MergeAddedPlaceHolders Then strResultMessage &= " Warning! Placeholders created."
            lblImportMessage.Text = strResultMessage
            Try
                Dim oLockObject As Object
                oLockObject = Session.SyncRoot
                ' The keys are removed under the same SyncRoot lock used in PerformMerging.
                SyncLock (oLockObject)
                    If Session("MergeResultsDataSet") IsNot Nothing Then
                        Session.Remove("MergeResultsDataSet")
                    End If
                    If Session("MergeResult") IsNot Nothing Then
                        Session.Remove("MergeResult")
                    End If
                    If Session("MergeResultMsg") IsNot Nothing Then
                        Session.Remove("MergeResultMsg")
                    End If
                End SyncLock
            Catch ex As Exception
            End Try
            btnUploadFile.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' With blnShow True the label gets the given message, or a default busy text when it is
    ''' Nothing, and users with "Clear Merge Data" see the Clear-and-Go button; False hides that
    ''' button.
    ''' </summary>
    Private Sub ShowFacilityAlreadyMergingMessage(ByVal blnShow As Boolean, ByVal Message As Object)
        If blnShow Then
            If (Message Is Nothing) Then
                lblImportMessage.Text = "A merge from your facility is already in progress.  Please try again later."
            Else
                lblImportMessage.Text = Message.ToString
            End If
            If authorized(sc.User, "Clear Merge Data") Then _
                btnClearAndGo.Visible = True
        Else
            btnClearAndGo.Visible = False
        End If
    End Sub

    Private Sub ShowImportResults()
        If Not Session("ImportResults") Is Nothing Then
            lblImportMessage.Text = Session("ImportResults")
        End If
    End Sub

    ''' <summary>
    ''' Starts importing the file named in Session("MergeFilename"), which the upload or the file
    ''' check must have set, since ToString on a missing value fails. Supplement files are imported
    ''' asynchronously; XML and ETF4 files are dumped at once into the merge database and the merge
    ''' is started here.
    ''' </summary>
    Private Function ImportData() As Boolean
        If Not Session("ImportResults") Is Nothing Then
            Session.Remove("ImportResults")
        End If
        mImporter = Common.GetBLObject("WSImporter", Session)
        ' The importer writes for the merging facility, which may be a member of a group rather
        ' than the signed-in one.
        mImporter.Init(mgidMergingFacilityID, sc.User.Id, sc.User.Name, sc.DatabaseTimeout)
        Dim strWarning As String = ""
        Dim strFileName As String = Session("MergeFilename").ToString

        ' This is True when neither ".xml" nor ".etf4" (an encrypted transfer file) starts past
        ' index 1. For example, "data.etf" gives -1 and takes the supplement path, while
        ' "batch.xml" and "batch.etf4" give 5 and take the transfer file's dump path.
        Dim blImportSupplement As Boolean = (strFileName.ToLower.IndexOf(".xml") <= 1 AndAlso strFileName.ToLower.IndexOf(".etf4") <= 1)
        If blImportSupplement Then
            ' The supplement path reads its data model, strategy and merge level from the selected
            ' equipment, so without a selection nothing is imported.
            If ddlMergeEquipment.SelectedItem Is Nothing Then Return False
            Dim shtModel As Int16 = Equipment.GetDataModel(ddlMergeEquipment.SelectedItem.Value)
            Dim shtStrategy As Int16 = mImporter.GetCurrentStrategyForDataModel(shtModel)
            ' Merge level and data source are written back to the session so the next request
            ' restores what this import used.
            Session("merger_mintBatchML") = Equipment.GetMergeLevel(ddlMergeEquipment.SelectedItem.Value)
            mintBatchML = CType(Session("merger_mintBatchML"), BusinessLayer.Merger.MergeLevel)
            Session("merger_mintDataSourceID") = ddlMergeEquipment.SelectedItem.Value
            ' Translation rules for the equipment's data model and current strategy must load
            ' first; on failure the warning text is shown and nothing starts.
            If Not mImporter.LoadTranslationRules(shtModel, shtStrategy, strWarning) Then
                lblImportMessage.Text = "Could not prepare for import:" & strWarning
                Return False
            End If
            ' The client's file name is passed along when known, else the server name; the handle
            ' and importer go to the session for the progress page.
            mImportResult = mImporter.BeginImportData(strFileName, CType(Session("merger_mintDataSourceID"), Int16), mintBatchML, strWarning, Nothing, If(CType(Session("ClientFileName"), String), strFileName), Nothing, Nothing)
            Session("ImportStarted") = mImportResult
            Session("Importer") = mImporter
        Else
            Dim oMergeId As Guid
            Try
                ' The dump runs synchronously and returns the new batch id, which the merge then
                ' uses.
                oMergeId = mImporter.DumpHT4DataIntoHiTrackMergeDatabase(strFileName, _
                                                                     Convert.ToInt32(ddlMergeEquipment.SelectedItem.Value), _
                                                                     mintBatchML, False, _
                                                                     sc.Facility.InstanceRepresentsAGroup, sc.User.Id, mgidMergingFacilityID, _
                                                                     mgidMergingProtocol)
            Catch ex As Exception
                ' An error whose text contains "IllegalParameterException" gets a plain
                ' explanation; any other error shows its own message.
                If ex.Message.IndexOf("IllegalParameterException") > 0 Then lblImportMessage.Text = "Cannot merge because of an invalid facility or incompatible XML file." Else lblImportMessage.Text = ex.Message
                Return False
            End Try
            ' The new batch id is kept both in the session and in the field PerformMerging passes
            ' to the merger.
            Session("merger_mgidBatchID") = oMergeId
            mgidBatchID = oMergeId
            ' The result text is set to "Merging XML...", which never equals the pending message,
            ' so the uploaded file is always renamed in this branch.
            Session("ImportResults") = "Merging XML..."
            Dim strResults As String = Session("ImportResults")
            Dim strImportedfile As String

            mMerger = CType(Session("WSMerger"), WSMerger)
            lblImportMessage.Text = ""

            If mMerger Is Nothing Then
                lblImportMessage.Text = "Please log out and then return to this page.  (Session Merge Object is missing)."
            End If
            If strResults <> MergePendingMessage Then
                strImportedfile = mstrBaseDir & Session("MergeFilename")
                Dim strBareFilename As String = Replace(System.IO.Path.GetFileName(strImportedfile), System.IO.Path.GetExtension(strImportedfile), "")
                Try
                    Rename(strImportedfile, Replace(strImportedfile, Session("MergeFilename"), strBareFilename.ToString & UniqueFilename(Now, "imptd"), 1, -1, CompareMethod.Text))
                Catch ex As Exception
                    lblImportMessage.Text = "Could not rename uploaded file!"
                End Try
            End If
            lblImportMessage.Visible = True
            lblImportMessage.Text &= strResults

            Session.Remove("ImportResults")
            ' The merge starts directly here, redirecting to the progress page from inside the
            ' import.
            btnStartMerge_Click(Nothing, Nothing)

            If strResults <> MergePendingMessage Then Exit Function
        End If
        Return True
    End Function

    ''' <summary>
    ''' Saves the posted file into the facility's temporary folder under the name the equipment
    ''' expects, unless a file of that type is already there, then refreshes the upload controls.
    ''' </summary>
    Private Sub btnUploadFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUploadFile.Click
        If ddlMergeEquipment.SelectedItem Is Nothing Then Exit Sub
        Dim strFullFileName As String
        Try
            ' A missing posted file raises an exception here, which is reported as "Please select
            ' a file to upload."
            strFullFileName = fupUpload.PostedFile.FileName.ToLower()
            Session("ClientFileName") = strFullFileName
        Catch ex As Exception
            PopupMessage(Response, "Please select a file to upload.")
            Exit Sub
        End Try

        ' The expected name is stored in the session before any alias is applied.
        Equipment.GetFileName(ddlMergeEquipment.SelectedItem.Value, mstrMergeFileName)
        Session("MergeFileName") = mstrMergeFileName
        Equipment.GetImport_Alias(ddlMergeEquipment.SelectedItem.Value, mstrImport_Alias)
        ' A client path that does not contain the expected name only draws a warning, not a
        ' refusal; XML sources and names containing htxfer.mdb are not checked. For example
        ' "c:\exports\data.etf" passes for an expected "DATA.ETF", because InStr ignores case.
        If InStr(strFullFileName, mstrMergeFileName.ToLower(), CompareMethod.Text) = 0 AndAlso Not mstrMergeFileName = "XML" AndAlso Not InStr(mstrMergeFileName.ToLower, "htxfer.mdb", CompareMethod.Text) <> 0 Then
            PopupMessage(Response, " Warning!! This file is does not appear to be a(n) " & ddlMergeEquipment.SelectedItem.Text & " merge file.")
        End If
        Dim strFileSaveToName As String
        If Trim(strFullFileName) <> "" Then
            If mstrImport_Alias <> "" Then
                mstrMergeFileName = mstrImport_Alias
            End If
            ' XML and htxfer.mdb uploads keep the client's own file name; every other type is
            ' saved under the fixed expected name, which is the name CheckFileOnServerReadytoMerge
            ' looks for.
            If mstrMergeFileName = "htxfer.mdb" OrElse mstrMergeFileName = "XML" Then
                strFileSaveToName = mstrBaseDir & System.IO.Path.GetFileName(strFullFileName)
                Session("MergeFilename") = System.IO.Path.GetFileName(strFullFileName)
            Else
                strFileSaveToName = mstrBaseDir & mstrMergeFileName
                Session("MergeFilename") = mstrMergeFileName
            End If
            Dim strMsg = String.Empty

            ' An existing file of the same name blocks a new upload; the user must merge it or use
            ' Restart Upload first.
            If Not System.IO.File.Exists(strFileSaveToName) Then
                ' The folder is (re)created when either the folder or its Schema.ini is missing.
                If Not System.IO.Directory.Exists(mstrBaseDir) Or Not System.IO.File.Exists(mstrBaseDir & "Schema.ini") Then
                    If Not Common.CreateMergeTempForFacility(mgidMergingFacilityID, strMsg) Then
                        PopupMessage(Response, "Error creating temporary merge directory on the server!\n\nDetails: " & strMsg)
                        Exit Sub
                    End If
                End If


                If UploadFile(strFileSaveToName) Then
                    btnStartMerge.Enabled = True
                    btnStartImport.Enabled = True
                    PopupMessage(Response, " Upload Successful, Click -" & btnStartImport.Text & "- to continue.")
                    ' The client file name is kept in the mUploadFile cookie.
                    Response.Cookies.Add(New HttpCookie("mUploadFile", strFullFileName))

                Else
                    PopupMessage(Response, "File could not be uploaded! Please Try again.")
                End If
            Else
                'user has uploaded this file type
                Response.Cookies.Add(New HttpCookie("mUploadFile", strFullFileName))
                PopupMessage(Response, "You have already uploaded a file of this type.  Click on 'Merge Data' to continue.  You may click 'Restart Upload' to delete this file and start over.")

                btnStartMerge.Enabled = True
                btnStartImport.Enabled = True
            End If
        Else
            PopupMessage(Response, "Please select a file to upload.")
        End If
        UpdateUploadUI()

    End Sub

    ''' <summary>
    ''' Moves the waiting upload aside so a new one can be sent: the file is renamed with a time
    ''' stamp and ".sov", so it no longer matches the expected name and UpdateUploadUI offers the
    ''' upload panel again.
    ''' </summary>
    Private Sub btnStartOver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStartOver.Click
        btnStartMerge.Enabled = False
        Dim strExt As String = System.IO.Path.GetExtension(CStr(Session("MergeFileName")))

        Try
            lblImportMessage.Text = String.Empty
            ' E.g. "DATA.ETF" at 14:05:09 becomes "DATA1459.sov", since hour, minute and second
            ' are joined without padding.
            Rename(mstrBaseDir & Session("MergeFileName"), mstrBaseDir & Replace(UCase(Session("MergeFileName")), UCase(strExt), Now.Hour.ToString & Now.Minute.ToString & Now.Second.ToString & ".sov"))
            ' The files beside it under the same name (DATA.* for DATA.ETF) are deleted.
            If strExt.ToUpper = ".ETF" Then
                ' The renamed "DATA1459.sov" no longer matches the "DATA.*" pattern, so only the
                ' remaining companions are deleted.
                For Each strCompanion As String In System.IO.Directory.GetFiles(mstrBaseDir, Replace(UCase(Session("MergeFileName")), UCase(strExt), ".*"))
                    System.IO.File.Delete(strCompanion)
                Next
            End If
        Catch exc As Exception
            ' A failed rename or delete shows its message, and the upload controls are still
            ' refreshed.
            lblImportMessage.Text = exc.Message
        End Try
        UpdateUploadUI()
    End Sub


    ''' <summary>
    ''' Saves the posted file to the given full path and returns True only when a file with a name
    ''' and non-zero length was saved. A Nothing PostedFile reaches the end of the function, which
    ''' gives Boolean's default False.
    ''' </summary>
    Private Function UploadFile(ByVal strSaveToFileName As String) As Boolean
        Try
            If Not fupUpload.PostedFile Is Nothing Then
                If fupUpload.PostedFile.FileName.Trim.Length > 0 And fupUpload.PostedFile.ContentLength > 0 Then
                    Dim strServerFileName As String = System.IO.Path.GetFileName(fupUpload.PostedFile.FileName)
                    Dim strFileExt As String = System.IO.Path.GetExtension(fupUpload.PostedFile.FileName)
                    fupUpload.PostedFile.SaveAs(strSaveToFileName)

                    Return True
                Else
                    Return False
                End If
            End If
        Catch ioex As Exception
            ' Save errors become a popup and a False result rather than an exception.
            PopupMessage(Response, "Could not upload file:" & ioex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Joins the user name with spaces turned to underscores and the day of the month, e.g. "first
    ''' last" on the 7th gives "first_last7".
    ''' </summary>
    Private Function getUserFileNamePart() As String
        Return Replace(sc.User.Name, " ", "_") & Now.Date.Day.ToString
    End Function

    ''' <summary>
    ''' Stores the selected equipment's source path under MergeFilePath; "A:\" is used when nothing
    ''' is selected or Equipment is missing.
    ''' </summary>
    Private Sub SetMergeFilePath()
        Dim shtSourceId As Int16
        Dim strPath As String
        If ddlMergeEquipment.SelectedItem IsNot Nothing Then
            ' The selected value is converted to Int16, so the dropdown must post numeric ids.
            shtSourceId = ddlMergeEquipment.SelectedItem.Value
            If Not Equipment Is Nothing Then
                strPath = Equipment.GetSourcePath(shtSourceId)
            Else
                strPath = "A:\"
            End If
        Else
            strPath = "A:\"
        End If
        ' Session.Add overwrites the earlier value, so the key always holds the latest path.
        Session.Add("MergeFilePath", strPath)
    End Sub

    ''' <summary>
    ''' Binds the last 30 days of merge history and enables clearing it only when rows exist and the
    ''' facility is not a group.
    ''' </summary>
    Private Sub UpdateMergeHistoryList()
        Dim ds As DataSet = mMerger.GetMergeHistory(Now.Subtract(New TimeSpan(30, 0, 0, 0)))
        If Not ds Is Nothing Then
            dgdHistory.DataSource = ds
            dgdHistory.DataMember = ds.Tables(0).TableName
            dgdHistory.DataBind()
        End If
        If ds.Tables(0).Rows.Count = 0 Then
            btnClearHistory.Enabled = False
        Else
            If sc.Facility.InstanceRepresentsAGroup Then
                btnClearHistory.Enabled = False
            Else
                btnClearHistory.Enabled = True
            End If
        End If
    End Sub

#Region "UI Attributes"

    ''' <summary>
    ''' Fixed title, size and message strings returned for the page layout.
    ''' </summary>
    Public Function getPageTitle() As String
        Return "Import and Merge Data"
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

    ''' <summary>
    ''' The selected equipment's facility receives the merged data (in a facility group, the member
    ''' facility that uses it), with that facility's protocol; else the signed-in facility.
    ''' </summary>
    Private Sub SetFacilityForEquipment()
        ' Each call starts again from the signed-in facility and its current protocol, so an
        ' earlier member facility does not linger.
        mgidMergingFacilityID = sc.Facility.Id
        mgidMergingProtocol = sc.Facility.CurrentProtocol.Id
        ' The numeric check matters because the value is placed in a filter expression, e.g. "7"
        ' gives "ID = 7".
        If ddlMergeEquipment.SelectedItem IsNot Nothing AndAlso IsNumeric(ddlMergeEquipment.SelectedItem.Value) Then
            Dim rows() As DataRow = Equipment.MyDataSet().Tables("Equipment").Select("ID = " & CInt(ddlMergeEquipment.SelectedItem.Value))
            ' An empty used_at_facility_id keeps the signed-in facility; a different facility has
            ' its own protocol looked up.
            If rows.Length > 0 AndAlso Not rows(0).IsNull("used_at_facility_id") Then
                mgidMergingFacilityID = CType(rows(0)("used_at_facility_id"), Guid)
                If Not mgidMergingFacilityID.Equals(sc.Facility.Id) Then
                    Dim starting_state As Guid
                    sc.Facility.ProtocolIDForFacility(Common.ConnectionString, mgidMergingFacilityID, mgidMergingProtocol, starting_state)
                End If
            End If
        End If
        ' Both ids go to the session so Page_Load restores them and the temporary folder follows
        ' the selection.
        Session("merger_mgidMergingFacilityID") = mgidMergingFacilityID
        Session("merger_mgidMergingProtocol") = mgidMergingProtocol
    End Sub

    ''' <summary>
    ''' Applies a new equipment choice: merge level and data source go to the session, the receiving
    ''' facility is set, then the upload controls are rebuilt against that facility's folder.
    ''' </summary>
    Private Sub ddlMergeEquipment_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddlMergeEquipment.SelectedIndexChanged
        Session("merger_mintBatchML") = Equipment.GetMergeLevel(ddlMergeEquipment.SelectedItem.Value)
        mintBatchML = CType(Session("merger_mintBatchML"), BusinessLayer.Merger.MergeLevel)
        Session("merger_mintDataSourceID") = ddlMergeEquipment.SelectedItem.Value
        SetFacilityForEquipment()
        UpdateUploadUI()

    End Sub

    ''' <summary>
    ''' Shows the waiting-file text with Restart Upload and an enabled import button when a file is
    ''' ready; otherwise shows the upload panel and disables import.
    ''' </summary>
    Private Sub UpdateUploadUI()
        Dim file_info As String = ""
        If CheckFileOnServerReadytoMerge(file_info) Then
            upload_file_panel.Visible = False
            lblExistingFileInfo.Visible = True
            lblExistingFileInfo.Text = file_info
            btnUploadFile.Visible = False
            btnStartOver.Visible = True
            btnStartImport.Enabled = True
        Else
            upload_file_panel.Visible = True

            lblExistingFileInfo.Visible = False
            btnUploadFile.Visible = True
            btnStartOver.Visible = False
            btnStartImport.Enabled = False

        End If
    End Sub


    ''' <summary>
    ''' Verifies that the dropdown has a data source id, and that the file exists on the server
    ''' returns filename of server file in file_info.
    ''' </summary>
    ''' <param name="file_info"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CheckFileOnServerReadytoMerge(ByRef file_info As String) As Boolean
        ' Without a usable selection there is nothing to check, so the file counts as not ready.
        If (ddlMergeEquipment.SelectedItem Is Nothing OrElse _
           ddlMergeEquipment.SelectedItem.Value Is Nothing OrElse _
           ddlMergeEquipment.SelectedItem.Value.Equals(DBNull.Value)) Then Return False

        ' Every check also refreshes the merge level, data source and local mintBatchML from the
        ' selection.
        Session("merger_mintBatchML") = Equipment.GetMergeLevel(ddlMergeEquipment.SelectedItem.Value)
        mintBatchML = CType(Session("merger_mintBatchML"), BusinessLayer.Merger.MergeLevel)
        Session("merger_mintDataSourceID") = ddlMergeEquipment.SelectedItem.Value

        Dim DataSource_Source_ID As Integer = Session("merger_mintDataSourceID")
        Dim MergeTypeLevel As BusinessLayer.Merger.MergeLevel = Session("merger_mintBatchML")

        Dim mergeFileName As String = ""
        Dim mstrAlias As String = ""
        Dim facilityTempDirectory As String = GetMergeTempPathForFacility(mgidMergingFacilityID)
        Dim strFileCopiedToServer As String = ""
        Dim FileExists As Boolean = False
        Dim blnAliasUsed As Boolean = False

        Equipment.GetFileName(DataSource_Source_ID, mergeFileName)
        Equipment.GetImport_Alias(DataSource_Source_ID, mstrAlias)
        If mstrAlias <> "" Then
            blnAliasUsed = True
            mergeFileName = mstrAlias
        End If

        ' XML and htxfer.mdb uploads keep the client's file name, so the check uses the name saved
        ' in Session("MergeFilename") rather than a fixed one.
        If mergeFileName = "XML" OrElse mergeFileName = "htxfer.mdb" Then
            strFileCopiedToServer = mstrBaseDir & Session("MergeFilename")
            FileExists = System.IO.File.Exists(strFileCopiedToServer)
            If FileExists Then
                If mergeFileName = "XML" Then
                    file_info = " XML file waiting to be merged:" & System.IO.File.GetLastWriteTime(strFileCopiedToServer).ToShortDateString
                Else
                    file_info = " ETF file waiting to be merged:" & System.IO.File.GetLastWriteTime(strFileCopiedToServer).ToShortDateString
                End If
            Else
                file_info = ""
            End If
            Return FileExists

        ElseIf mergeFileName <> "" AndAlso MergeTypeLevel <> MergeLevel.Conversion_into_Blank_HT4_DB AndAlso MergeTypeLevel <> MergeLevel.HT3X_Upstream_Transfer_Data AndAlso MergeTypeLevel <> MergeLevel.HT4X_Upstream_Transfer_Data Then
            'If the merge file name is null the data was imported and file deleted from server.
            'If BatchML is Merge_into_blank_HiTrack_4, then we don't need to look for a server file => set file exist to true
            'disabling Restart Upload button. Future merges will likely require an upload, but if they
            'make mistakes, they can leave and come back and click "Restart upload" button to start over.
            If Not System.IO.Directory.Exists(facilityTempDirectory) Then
                ' A missing folder is created and the answer is "not ready", since a new folder
                ' holds no file.
                CreateMergeTempForFacility(mgidMergingFacilityID, strFileCopiedToServer)
                Return False
            End If

            FileExists = System.IO.File.Exists(facilityTempDirectory & mergeFileName)
            If FileExists Then
                ' The session file name is reset to the expected name so import and Restart Upload
                ' act on the file found here.
                Session("MergeFileName") = mergeFileName
                Dim mergeFileNameText As String = mergeFileName
                ' With an alias, "Date:" is shown instead of the file name.
                If blnAliasUsed Then mergeFileNameText = "Date:"
                file_info = " Uploaded file waiting to be merged:" & "<br>" & mergeFileNameText & " " & System.IO.File.GetLastWriteTime(facilityTempDirectory & mergeFileName).ToShortDateString
            Else
                file_info = ""

            End If
            Return FileExists
        Else
            'Don't change label lblExistingFileInfo
            'OK to start importing file, it will pass errors back
        End If
    End Function

    ''' <summary>
    ''' Starts the import; on success the browser goes to the progress page, otherwise " Could not
    ''' import data" is added to whatever message ImportData left.
    ''' </summary>
    Private Sub btnStartImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStartImport.Click
        If Me.ImportData Then
            Session("merge_progress_pagetitle") = "Importing data..."
            Response.Redirect("MergeInProgress.aspx", False)
        Else
            lblImportMessage.Text &= " Could not import data"
            lblImportMessage.Visible = True
        End If
    End Sub


    ''' <summary>
    ''' Forces a new merge process on the stored merger before starting the merge again, for use
    ''' after a facility-busy result.
    ''' </summary>
    Private Sub btnClearAndGo_Click(sender As Object, ByVal e As System.EventArgs) Handles btnClearAndGo.Click
        mMerger.SetForceNewMergeProcess(True)
        btnStartMerge_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Deletes the signed-in facility's merge history and rebinds the list, which also disables the
    ''' button when no rows remain.
    ''' </summary>
    Private Sub btnClearHistory_Click(sender As Object, ByVal e As System.EventArgs) Handles btnClearHistory.Click
        mMerger.DeleteMergeHistory(sc.Facility.Id)
        UpdateMergeHistoryList()
    End Sub

    ''' <summary>
    ''' Opens manual merging for the clicked pending batch, copying its id, title, merge level,
    ''' facility and protocol into the session first.
    ''' </summary>
    Private Sub dgdStatusCounts_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.DataGridCommandEventArgs) Handles dgdStatusCounts.ItemCommand
        sc.BabyList.ReloadBabyList = True
        Dim myRow As DataRow
        Try
            ' The clicked item's DataSetIndex picks the row from the session copy stored by
            ' ShowPendingBatches, so grid rows must follow that DataSet's row order.
            myRow = CType(Session("merger_Batches").tables("Import_Batch").Rows(e.Item.DataSetIndex), DataRow)
            Session("merger_mgidBatchID") = myRow("id")
            ' The title joins the data source and the start date and time with one space.
            Session("merger_mstrBatchTitle") = myRow("data_source") & " " & myRow("start_datetime")

            Session("merger_mintBatchML") = myRow("uses_merge_level")
            mintBatchML = CType(Session("merger_mintBatchML"), MergeLevel)
            mgidBatchID = Session("merger_mgidBatchID")
            mgidMergingFacilityID = myRow("facility_id")
            mgidMergingProtocol = myRow("protocol_id")


            Session("merger_mgidMergingFacilityID") = mgidMergingFacilityID
            Session("merger_mgidMergingProtocol") = mgidMergingProtocol
            ' Redirect with False lets this request finish; the session values set above carry the
            ' batch to ManualMerge.aspx.
            Response.Redirect("ManualMerge.aspx", False)

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Page state is kept in the session under one key for this page instead of in the page, so a
    ''' second window of this page in the same session overwrites it.
    ''' </summary>
    Protected Overrides Sub SavePageStateToPersistenceMedium(ByVal viewState As Object)
        Session("MergeData.aspx") = viewState
    End Sub

    ''' <summary>
    ''' Returns the state saved by the override above; it is gone once the session ends.
    ''' </summary>
    Protected Overrides Function LoadPageStateFromPersistenceMedium() As Object
        Return Session("MergeData.aspx")
    End Function

    ''' <summary>
    ''' The table is visible only to users with both the add and the edit right.
    ''' </summary>
    Protected Function GetVisibiltyForTable() As String
        If (sc.User.AllowUserToAddRecords And sc.User.AllowUserToEditRecords) Then
            Return "visibility: visible;"
        Else
            Return "visibility: hidden;"
        End If
    End Function

    ''' <summary>
    ''' The same rights test sets the table's top offset: 388px with both rights, 10px otherwise.
    ''' </summary>
    Protected Function GetLocationForTable() As String
        If (sc.User.AllowUserToAddRecords And sc.User.AllowUserToEditRecords) Then
            Return "TOP: 388px"
        Else
            Return "TOP: 10px"
        End If
    End Function

End Class
