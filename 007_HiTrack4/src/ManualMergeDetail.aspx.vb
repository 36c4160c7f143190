Imports System.Drawing
Imports System.Web
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports HiTrack_4.BusinessLayer.DataAccess

''' <summary>
''' Popup page for one imported row that could not merge on its own: fix codes or values, then merge
''' into a candidate, add as new, or discard.
''' </summary>
Public Class ManualMergeDetail
    Inherits System.Web.UI.Page
    Protected WithEvents Form1 As System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents btnUseThisCandidate As System.Web.UI.WebControls.Button
    Protected WithEvents dgdFieldValues As System.Web.UI.WebControls.DataGrid
    Protected WithEvents dgdCandidates As System.Web.UI.WebControls.DataGrid
    Protected WithEvents lblEditMessage As System.Web.UI.WebControls.Label
    Protected WithEvents fraFix As System.Web.UI.WebControls.Panel
    Protected WithEvents txtFix As System.Web.UI.WebControls.TextBox
    Protected WithEvents btnFix As System.Web.UI.WebControls.Button
    Protected WithEvents fraCandidateControls As System.Web.UI.WebControls.Panel
    Protected WithEvents btnPrevCandidate As System.Web.UI.WebControls.Button
    Protected WithEvents btnNextCandidate As System.Web.UI.WebControls.Button
    Protected WithEvents lblCandidates As System.Web.UI.WebControls.Label
    Protected WithEvents btnDiscardCandidates As System.Web.UI.WebControls.Button
    Protected WithEvents chkEnableUserOverwrite As System.Web.UI.WebControls.CheckBox
    Protected WithEvents btnDiscardMergeRow As Button
    Protected WithEvents btnJustAddNew As Button
    Protected WithEvents btnClose As Button

    'Private members used by this form:
    Private mMergerWS As WSMerger
    Private mdsMerge As DataSet         ' hold onto the mds created in the subjview merger, prevents extra queries
    Private gidFacility As Guid         ' pass in to web service for custom fields
    Private gidProtocol As Guid         ' passed to web service

    Private mdsViews As DataSet         ' mergeview struct used in PickMergeRow() and MergeSingleRow()

    Private mdsFieldValues As DataSet   ' for crafting side by side editing view
    Private mdsRealFieldValues As DataSet   ' modified FieldValues for data, with matched code description

    Private mdsCandidates As DataSet    ' match candidates, parallel dataset to mddFieldValues
    Private mintMaxRows As Integer      ' rows in current subject view
    Private mdrwCurrentMergeRow As DataRow      ' current row being edited manually
    Private mdrwCurrentFieldValueRow As DataRow ' current row FROM the FieldValue structure, includes beg, end date columns as well
    Private mintRealRowIndex As Integer

    Private mdrwMergeView As DataRow   ' mergeview for current merge_view_id subjview being examined

    ' This is basically a copy of the passed origional merge row.
    ' All edits are made to copy and then written back to MDR
    Private mdrwMergeRowCopy As DataRow

    Private mintMergeTaskCode As BusinessLayer.Merger.MergeRowStatus      ' unk codes or candidates to resolve
    Private mstrUCProblems() As String  ' list of unk codes in current row needing fixed

    Private Const mstrUnknownCodeFlag As String = "*Unknown"
    Private Const mstrDependantHeaderFlag As String = "~"
    Private Const mstrDependantFieldFlag As String = " "
    Private mblnDataChanged As Boolean  ' set to true if fields have been changed working with unknown code or candidates
    Private mgidBatchID As Guid
    Private mintBatchML As BusinessLayer.Merger.MergeLevel
    Private dsMergeData As BusinessLayer.HT4MergeDataSet
    Private mDepLoader As BusinessLayer.Merger

    Private Const DEFAULT_EDIT_MESSAGE As String = "Select an item above to make a correction"

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub
    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sessionCtx As SessionContext = Session("sessionContext")

        'Validate user object is set
        If Common.ValidateSessionForPopUp(True, sessionCtx, Response) = False Then Exit Sub

        If Not Common.authorized(sessionCtx.User, "Merge Data", "Clear Merge Data", "Resolve Merge Data") Then
            DisplayMessage("You are not authorized to resolve incoming data.")
            CloseWindow(False)
            Exit Sub
        End If

        GetMemberVars()

        If Not IsPostBack Then
            UpdateSideBySideView()
            ' Stale merge results from a previous row are removed on first load. Otherwise the
            ' check below would close the window on the first postback.
            ClearOutSessionMergeResults()

        Else
            ' if there is a mergeresult Then the user has thrashed the page, they have already closed this window.
            ' lets close the current window so that we can view the recently saved row
            If Not Session("MergeResult") Is Nothing Then CloseWindow(True)
        End If

        ' Opening the page needs any one of three rights; discarding a row needs "Clear Merge
        ' Data".
        If Not Common.authorized(sessionCtx.User, "Clear Merge Data") Then
            Me.btnDiscardMergeRow.Visible = False
        Else
            Me.btnDiscardMergeRow.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' All page state comes from Session on every request. A missing key yields Nothing, which
    ''' becomes Guid.Empty or 0 for value types, so an unset protocol is caught by the Guid.Empty
    ''' check in MergeSingleRow.
    ''' </summary>
    Private Sub GetMemberVars()
        With Session()
            mMergerWS = CType(Common.GetBLObject("WSMerger", Session(), Nothing), WSMerger)

            mdsMerge = CType(.Item("mm_mdsMerge"), DataSet)
            ' try to access the stored MergeLoader if it is still around
            mDepLoader = CType(.Item("mm_DepLoader"), BusinessLayer.Merger)

            gidFacility = .Item("merger_mgidMergingFacilityID")
            gidProtocol = .Item("merger_mgidMergingProtocol")

            mdsViews = .Item("mm_mdsViews")
            mdsFieldValues = .Item("mm_mdsFieldValues")
            mdsRealFieldValues = .Item("mm_mdsRealFieldValues")
            mdsCandidates = .Item("mm_mdsCandidates")
            mintMaxRows = .Item("mm_mintMaxRows")
            mdrwCurrentMergeRow = .Item("mm_mdrwCurrentMergeRow")


            mdrwCurrentFieldValueRow = .Item("mm_mdrwCurrentFieldValueRow")
            mintRealRowIndex = .Item("mm_mintRealRowIndex")

            mdrwMergeView = .Item("mm_mdrwMergeView")
            mblnDataChanged = .Item("mm_mblnDataChanged")

            mdrwMergeRowCopy = .Item("mmp_MergeRowCopy")
            mintMergeTaskCode = .Item("mmp_mintMergeTaskCode")
            mstrUCProblems = .Item("mmp_mstrUCProblems")

            mgidBatchID = .Item("merger_mgidBatchID")
            mintBatchML = .Item("merger_mintBatchML")
        End With
    End Sub

    Private Function CreateCurrentMergeRowDataSet() As DataSet

        Dim drwRow As DataRow = mdrwCurrentMergeRow
        Dim newDS As DataSet
        Dim drw As DataRow

        newDS = New DataSet("DsHT4Merge")
        ' Clone copies only the schema, so the DataSet sent to the service holds just the current
        ' row.
        newDS.Tables.Add(drwRow.Table.Clone)
        ' add a copy of the current row
        drw = newDS.Tables(0).NewRow
        Common.CopyDataRow(mdrwCurrentMergeRow, drw)
        newDS.Tables(0).Rows.Add(drw)
        Return newDS
    End Function
    Private Sub DisplayMessage(ByVal strM As String)
        If strM Is Nothing Then Exit Sub
        Common.PopupMessage(Response, strM)
    End Sub

    Private Sub btnDiscardMergeRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDiscardMergeRow.Click
        Dim msg As String = String.Empty
        ' The window closes only when the delete succeeds; on False it stays open.
        If mMergerWS.DeleteMergeRow(CreateCurrentMergeRowDataSet, CInt(mdrwMergeView.Item("ID")), True, msg) Then
            CloseWindow(True)
        Else
            DisplayMessage(msg)
        End If
    End Sub

    Private Sub btnFixUC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFix.Click
        Dim strField As String
        Dim objValue As Object
        Dim e2 As Exception
        Dim drDatarow As DataRow

        ' "[blank]" is the token UpdateFieldEntryUI shows for a null value. Mapping it back to an
        ' empty string makes the change path below store DBNull rather than the literal text.
        If txtFix.Text = "[blank]" Then
            txtFix.Text = ""
        Else
            txtFix.Text = txtFix.Text.Trim
        End If

        drDatarow = mdrwCurrentFieldValueRow
        ' Display names have underscores turned into spaces, so this restores the column name,
        ' e.g. "Birth Date" becomes "Birth_Date".
        strField = drDatarow.Item("field_name").ToString.Replace(" ", "_")

        ' The button caption decides the path. UpdateFieldEntryUI sets "Fix" for unknown-code
        ' fields and "Change" for other fields, so renaming either caption changes which branch
        ' runs. "Fix" sends the corrected code to the service for the whole view and closes the
        ' window; "Change" edits only this row in session.
        If mintMergeTaskCode = BusinessLayer.Merger.MergeRowStatus.UnknownCodes And InStr(btnFix.Text.ToUpper, "CHANGE") = 0 Then
            If mMergerWS.UpdateCodeManuallyForView(mgidBatchID, strField, drDatarow.Item("field_value"), txtFix.Text, mdrwMergeView.Item("ID")) Then
                ' refresh displayed fields with newly fixed value
                CloseWindow(True)
            Else
                DisplayMessage("Could not update unknown code!")
            End If
        Else
            ' treat user modified data with change button same as unknown codes
            ' update current row source with new values
            Try
                If txtFix.Text <> "" Then
                    objValue = txtFix.Text
                Else
                    objValue = System.DBNull.Value
                End If
                ' The value goes to three rows: the grid row shown, the merge row that
                ' CreateCurrentMergeRowDataSet sends to the service, and the copy that
                ' FillCurrentMergeFieldValues rebuilds the display from. Skipping the copy would
                ' make the refresh below show the old value.
                mdrwCurrentFieldValueRow("field_value") = objValue
                mdrwCurrentMergeRow(strField) = objValue
                mdrwMergeRowCopy(strField) = objValue
                ' update everywhere else
                Session("mm_mdrwCurrentFieldValueRow") = mdrwCurrentFieldValueRow
                Session("mm_mdrwCurrentMergeRow") = mdrwCurrentMergeRow
                Session("mmp_MergeRowCopy") = mdrwMergeRowCopy
                ' set data changed flag
                mblnDataChanged = True
                Session("mm_mblnDataChanged") = True

                fraFix.Visible = False
                Me.lblEditMessage.Text = DEFAULT_EDIT_MESSAGE

                ' refresh displayed fields with newly fixed value
                FillCurrentMergeFieldValues(mintMergeTaskCode)
                Me.dgdFieldValues.DataSource = mdsFieldValues
                dgdFieldValues.DataMember = "FV"
                dgdFieldValues.DataBind()
                dgdFieldValues.Visible = True
            Catch e2
                DisplayMessage("Could not update unknown value! Verify the entry is valid for this type of data." & vbCr & vbCr & e2.Message)
                Exit Sub
            End Try
        End If
        drDatarow = Nothing
    End Sub

    Private Sub ClearOutSessionMergeResults()
        SyncLock Session.SyncRoot
            If Not Session("MergeResultsDataSet") Is Nothing Then
                Session.Remove("MergeResultsDataSet")
            End If
            If Not Session("MergeResult") Is Nothing Then
                Session.Remove("MergeResult")
            End If
            If Not Session("MergeResultMsg") Is Nothing Then
                Session.Remove("MergeResultMsg")
            End If
        End SyncLock
    End Sub

    ' Called to see if the current row can be merged as new
    Private Function MergeSingleRow(ByVal blnForceNewRow As Boolean) As Boolean
        Dim toResult As IAsyncResult
        Dim sessionCtx As SessionContext = Session("sessionContext")

        ' Redirect with endResponse True ends the request here.
        If sessionCtx Is Nothing Then
            Response.Redirect("Login.aspx?msg=to&from=MergeRow", True)
        End If
        If gidProtocol.Equals(Guid.Empty) Then
            Common.PopupMessage(Response, "Error while preparing for merge.  Protocol not set.")
            Return False
        End If

        ClearOutSessionMergeResults()
        Try
            If Not mdsCandidates Is Nothing Then
                ' The first comma-separated entry of primary_keys names the candidate column
                ' holding the key. For example, "subject_id,visit" gives "subject_id".
                Dim strPKs As String = mdrwMergeView.Item("primary_keys").ToString()
                Dim strPKNoKeyName As String = strPKs.Split(",")(0)
                Dim intMVID As Integer = CInt(mdrwMergeView.Item("ID"))
                ' Candidates are cleared before the row is added as new. A failure, or an index
                ' past the last candidate, aborts the merge.
                If Not mMergerWS.ClearObjectCandidates(CType(mdsCandidates.Tables("Merge").Rows(mintRealRowIndex).Item(strPKNoKeyName), Guid), intMVID, True) Then
                    DisplayMessage("Cannot clear candidates!")
                    Return False
                End If
            End If
        Catch e As Exception
            DisplayMessage("Cannot clear" & vbTab & "candidates! ex")
            Return False
        End Try

        Dim e2U As String = String.Empty
        ' The merge runs asynchronously. The IAsyncResult and the proxy are kept in session under
        ' the same lock ClearOutSessionMergeResults uses, and GoMerge then closes this window
        ' without waiting.
        toResult = mMergerWS.BeginManualMergeSingleRowIntoView(mgidBatchID, CreateCurrentMergeRowDataSet(), CInt(mdrwMergeView.Item("ID")), blnForceNewRow, mintBatchML, e2U, Nothing, Nothing)
        SyncLock Session.SyncRoot
            Session("MergeStarted") = toResult
            Session("AsyncMergerSingleRow") = mMergerWS
        End SyncLock
        GoMerge()
        Return True
    End Function

    Private Sub UpdateFieldEntryUI()
        ' The edit panel stays hidden when nothing is selected or the selected row is read-only.
        ' Dependant rows are always read-only, so they never open the editor.
        If Not (Not mdrwCurrentFieldValueRow Is Nothing AndAlso (mdrwCurrentFieldValueRow Is Nothing OrElse Not mdrwCurrentFieldValueRow("read_only") = True)) Then
            fraFix.Visible = False
            Me.lblEditMessage.Text = DEFAULT_EDIT_MESSAGE
        Else
            Me.lblEditMessage.Text = "Modify " & mdrwCurrentFieldValueRow.Item("field_name").ToString
            If Not mdrwCurrentFieldValueRow.IsNull("flag") AndAlso mdrwCurrentFieldValueRow.Item("flag") = mstrUnknownCodeFlag Then
                fraFix.Visible = True
                txtFix.Text = mdrwCurrentFieldValueRow.Item("field_value")
                btnFix.Text = "  Fix  "
            ElseIf Not mdrwCurrentFieldValueRow.IsNull("field_value") AndAlso _
                    (mdrwCurrentFieldValueRow.Item("field_name").ToString.ToUpper = "IDNUMBER") AndAlso _
                    InStr(1, mdrwCurrentFieldValueRow("field_value"), ",") > 0 Then
                ' There is a list of ID numbers for the current subject.
                fraFix.Visible = False
            Else
                fraFix.Visible = True
                If mdrwCurrentFieldValueRow.IsNull("field_value") Then
                    txtFix.Text = "[blank]"
                Else
                    txtFix.Text = mdrwCurrentFieldValueRow.Item("field_value")
                End If
                btnFix.Text = "  Change  "
            End If
        End If
    End Sub

    Private Sub btnUseThisCandidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUseThisCandidate.Click
        ' Edits are saved first so the merge sends the edited values.
        If SaveEdits() Then
            If Not MergeTheRows() Then

            End If
        Else
            DisplayMessage("Could not save changes prior to merging!")
        End If
    End Sub

    Private Function MergeTheRows() As Boolean
        Dim drCandidate, DrChangesRow As DataRow
        Dim dsChangesDataSet As DataSet
        Dim toResult As IAsyncResult
        Dim strPhysTable As String = String.Empty
        ClearOutSessionMergeResults()

        ' get the candidate row so we can get the MatchID
        Try
            drCandidate = mdsCandidates.Tables("Merge").Rows(mintRealRowIndex)
            If drCandidate Is Nothing Then
                DisplayMessage("The candidates for this data could not be found." + _
                                "  \nThey may have changed after this data was imported." + _
                                " \nTry merging this row as a new row")
                Exit Function
            End If
        Catch ex As Exception
            DisplayMessage("The candidates for this data could not be found." + _
                           "  \nThey may have changed after this data was imported." + _
                           " \nTry merging this row as a new row")
            Exit Function
        End Try

        dsChangesDataSet = New DataSet("DsHT4Merge")
        dsChangesDataSet.EnforceConstraints = False ' need to violate contraints to clear child tables
        dsChangesDataSet.Tables.Add(mdrwCurrentMergeRow.Table.Clone)
        ' add a copy of the current row

        DrChangesRow = dsChangesDataSet.Tables(0).NewRow
        Common.CopyDataRow(mdrwCurrentMergeRow, DrChangesRow)
        dsChangesDataSet.Tables(0).Rows.Add(DrChangesRow)

        ' Translate the values back into codes if needed
        Dim currH As String() = Nothing
        ' Displayed descriptions are turned back into codes on the row being sent only;
        ' mdrwCurrentMergeRow keeps its display values.
        mDepLoader.TranslateCodeValuesForRow(DrChangesRow, CInt(mdrwMergeView.Item("ID")), True, False, currH)


        ' match_id of the candidate shown picks the existing record the row is merged into.
        toResult = mMergerWS.BeginManualMergeFromMatchCandidate(mgidBatchID, dsChangesDataSet, CType(drCandidate("match_id"), Guid), CInt(mdrwMergeView.Item("ID")), mintBatchML, strPhysTable, GetUserSpecifiedOverwriteFieldsParamArray(), Nothing, Nothing)
        SyncLock Session.SyncRoot
            Session("MergeStarted") = toResult
            Session("AsyncMergerCandRow") = mMergerWS
        End SyncLock
        GoMerge()
        Return True
    End Function


    ''' <summary>
    ''' Returns Nothing when the overwrite checkbox is off or no row is checked. Otherwise each
    ''' checked field name appears twice, in consecutive slots. For example, checking "Birth Date"
    ''' and "Birth Weight" gives {"Birth_Date","Birth_Date","Birth_Weight","Birth_Weight"}.
    ''' </summary>
    Private Function GetUserSpecifiedOverwriteFieldsParamArray() As String()
        Dim ev() As String = Nothing
        Dim ic, ec As Short

        If Me.chkEnableUserOverwrite.Checked Then
            ec = 0
            For ic = 0 To Me.dgdFieldValues.Items.Count() - 1
                If CType(dgdFieldValues.Items(ic).Cells(5).Controls(1), CheckBox).Checked Then
                    ' Grows the array by two slots per checked row. With ec = 2 this makes ev(3),
                    ' which is four slots.
                    ReDim Preserve ev(ec + 1)
                    ev(ec) = dgdFieldValues.Items(ic).Cells(1).Text.Replace(" ", "_")
                    ev(ec + 1) = dgdFieldValues.Items(ic).Cells(1).Text.Replace(" ", "_")
                    ec += 2
                End If
            Next ic
        End If
        Return ev
    End Function

    ''' <summary>
    ''' Refreshes the parent and closes this window while the merge started just before still runs.
    ''' </summary>
    Private Sub GoMerge()
        ' pass in a parameter to the response functions
        Common.RefreshParent(Response, "")
        Call Common.CloseWindow(Response)
    End Sub

    Private Sub bindDGDCandidates()
        Me.dgdCandidates.DataSource = mdsRealFieldValues
        Me.dgdCandidates.DataMember = "FV"
        Me.dgdCandidates.DataBind()
        Me.dgdCandidates.Visible = True
    End Sub

    Private Sub setUpCurPageInfoForCandidates()
        FillCurrentCandidateFieldValues()
        bindDGDCandidates()

        Dim intNumberOfCandidates As Integer = mdsCandidates.Tables("Merge").Rows.Count

        ' If this is the first time the data has been shown don't allow switching
        If Not IsPostBack AndAlso intNumberOfCandidates = 1 Then
            btnPrevCandidate.Visible = False
            btnNextCandidate.Visible = False
            Exit Sub
        End If

        'previous only if not first.  Next only if not last.
        If mintRealRowIndex = 0 Then
            btnPrevCandidate.Enabled = False
        Else
            btnPrevCandidate.Enabled = True
        End If
        If mintRealRowIndex = intNumberOfCandidates - 1 Then
            btnNextCandidate.Enabled = False
        Else
            btnNextCandidate.Enabled = True
        End If
    End Sub

    Private Sub btnNextCandidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextCandidate.Click
        If mdsCandidates Is Nothing Then Exit Sub
        ' The index stays in range only because the Enabled states below block stepping past
        ' either end.
        mintRealRowIndex = mintRealRowIndex + 1
        Session("mm_mintRealRowIndex") = mintRealRowIndex
        setUpCurPageInfoForCandidates()

    End Sub

    Private Sub btnPrevCandidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevCandidate.Click
        If mdsCandidates Is Nothing Then Exit Sub
        mintRealRowIndex = mintRealRowIndex - 1
        Session("mm_mintRealRowIndex") = mintRealRowIndex
        setUpCurPageInfoForCandidates()

    End Sub

    Private Sub SetCurrentFieldValueFromGrid(ByVal intDataSetIndex As Integer)
        If intDataSetIndex < 0 Then
            mdrwCurrentFieldValueRow = Nothing
        Else
            Try
                mdrwCurrentFieldValueRow = mdsFieldValues.Tables(0).Rows(intDataSetIndex)
            Catch e As Exception
                ' cause a refersh of this data row
                Common.PopupMessage(Response, "This data needs to be re-loaded, please select this item again.")
                Common.CloseWindow(Response)
            End Try
            Session("mm_mdrwCurrentFieldValueRow") = mdrwCurrentFieldValueRow
        End If
    End Sub

    Private Sub FillCurrentCandidateFieldValues()
        ' Cleared before the range check, so an index past the last candidate leaves the candidate
        ' grid empty.
        mdsRealFieldValues.Tables(0).Clear()

        ' get candidates row from the dataset
        Dim tblCandidates As DataTable
        tblCandidates = mdsCandidates.Tables("Merge")
        Dim intMergeViewID As Short = CShort(mdrwMergeView("ID"))

        ' loop through each field in the merge view. We will pick them up from the subject row by name
        If tblCandidates Is Nothing OrElse mintRealRowIndex >= tblCandidates.Rows.Count Then Exit Sub
        Dim drwNewRow As DataRow
        Dim drMergeViewFields() As DataRow
        Dim i As Short
        Dim strField As String = ""
        Dim intMergeTask As BusinessLayer.Merger.MergeRowStatus
        Dim strValue As String

        ' Same ui_usage filter and UI_sequence order as FillCurrentMergeFieldValues, so candidate
        ' rows line up with the incoming row's fields. Candidates are read by dest_field, the
        ' incoming row by merge_field.
        drMergeViewFields = mdsViews.Tables("Merge_View_Field").Select("view_id = " & mdrwMergeView.Item("ID").ToString & " and (ui_usage ='P' or ui_usage='L' or ui_usage='U')", "UI_sequence")

        With mdsRealFieldValues.Tables(0)
            For i = 0 To drMergeViewFields.Length - 1
                Try
                    drwNewRow = .NewRow
                    strField = drMergeViewFields(i).Item("dest_field").ToString
                    drwNewRow("field_name") = strField.Replace("_", " ")
                    ' test if current field is a valid candidate field
                    strValue = ""
                    If tblCandidates.Columns.Contains(strField) AndAlso Not tblCandidates.Rows(mintRealRowIndex).IsNull(strField) Then
                        intMergeTask = mDepLoader.TranslateCodeValuesForField(strField, tblCandidates.Rows(mintRealRowIndex).Item(drMergeViewFields(i).Item("dest_field")), strValue, intMergeViewID, True, True)
                        ' A Matched code with a blank translation, or any other status, leaves the
                        ' candidate value empty.
                        Select Case intMergeTask
                            Case BusinessLayer.Merger.MergeRowStatus.Matched
                                ' Use the translated value
                                If strValue.Trim <> "" Then
                                    drwNewRow.Item("field_value") = strValue
                                End If

                            Case BusinessLayer.Merger.MergeRowStatus.Imported, BusinessLayer.Merger.MergeRowStatus.UnknownCodes
                                ' Use raw value
                                drwNewRow.Item("field_value") = tblCandidates.Rows(mintRealRowIndex).Item(strField)
                        End Select
                    End If
                    .Rows.Add(drwNewRow)
                Catch e As Exception
                    DisplayMessage("cannot fill CFV: " & e.Message)
                End Try
            Next
        End With
        ' Column 0 of the candidate row is matched against candidate_id1 to find its human_clue
        ' text.
        Dim drIndexedCand As DataRow() = mdsCandidates.Tables("Match_Candidate").Select("candidate_id1 = '" + tblCandidates.Rows(mintRealRowIndex).Item(0).ToString + "'")
        If drIndexedCand.Length > 0 AndAlso Not drIndexedCand(0).IsNull("human_clue") Then
            Me.lblCandidates.Text = CStr(drIndexedCand(0)("human_clue"))
            Me.lblCandidates.Visible = True
        Else
            Me.lblCandidates.Text = ""
            Me.lblCandidates.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Puts the match candidates aside: none of them is used, and the row can still be added as a
    ''' new record.
    ''' </summary>
    Private Sub btnDiscardCandidates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDiscardCandidates.Click
        Me.dgdCandidates.Visible = False
        Me.fraCandidateControls.Visible = False
        Me.btnUseThisCandidate.Visible = False
        Me.chkEnableUserOverwrite.Visible = False
    End Sub

    Private Sub ShowCandidatesUI(ByVal blnShow As Boolean)
        Me.btnJustAddNew.Visible = blnShow
        Me.fraCandidateControls.Visible = blnShow
        If blnShow Then
            Me.btnClose.Text = "Done"
        End If
        Me.btnUseThisCandidate.Visible = blnShow
        Me.chkEnableUserOverwrite.Visible = blnShow
    End Sub

    ' Create a copy of the current merge row with all formatting/descriptions (for code ID's)
    ' This is for Merge Resolution.
    Private Sub FillCurrentMergeFieldValues(ByVal ms As BusinessLayer.Merger.MergeRowStatus)
        Dim dtFV As DataTable
        Dim i As Short
        Dim intMergeViewID As Integer
        Dim dtmMergeDate As DateTime
        Dim strData As String = "", strFver As String
        Dim drwFV As DataRow

        ' get valid columns from merge view
        mdsFieldValues.Tables(0).Clear()
        intMergeViewID = CInt(mdrwMergeView.Item("ID"))
        ' 1/1/1900 serves as the "no date" value. Dates equal to it, or later than now, are
        ' flagged "!" below.
        dtmMergeDate = #1/1/1900#

        Dim drMergeViewFields() As DataRow
        drMergeViewFields = mdsViews.Tables("Merge_View_Field").Select("view_id = " & intMergeViewID.ToString & " and (ui_usage ='P' or ui_usage='L' or ui_usage='U' )", "UI_sequence")

        For i = 0 To drMergeViewFields.Length - 1
            dtFV = mdsFieldValues.Tables(0)
            drwFV = dtFV.NewRow

            Try ' add fields, values to fields values collection
                drwFV("field_name") = drMergeViewFields(i).Item("merge_field").ToString.Replace("_", " ")
                strData = ""
                If Not mdrwMergeRowCopy.IsNull(drMergeViewFields(i).Item("merge_field")) Then
                    ' ms is overwritten for each non-null field; the caller's variable is
                    ' unaffected because it is passed ByVal.
                    ms = mDepLoader.TranslateCodeValuesForField(CStr(drMergeViewFields(i).Item("merge_field")), mdrwMergeRowCopy.Item(drMergeViewFields(i).Item("merge_field")), strData, intMergeViewID, True, True)
                    If ms <> BusinessLayer.Merger.MergeRowStatus.Matched Then
                        ' this code will show values that were matched by BP and ID.
                        ' These values were typos or (hopefully) name changes and need to be shown/updated to current/code properly
                        strData = strData & mdrwMergeRowCopy.Item(drMergeViewFields(i).Item("merge_field")).ToString
                        If ms = BusinessLayer.Merger.MergeRowStatus.UnknownCodes Then
                            drwFV("flag") = mstrUnknownCodeFlag
                        End If
                    End If
                End If
                drwFV("field_value") = strData

                ' Only fields with an overwrite option become editable (read_only False). "X" and
                ' unknown options show as blank, which later disables the overwrite checkbox.
                If Not drMergeViewFields(i).IsNull("overwrite_option") Then
                    strFver = drMergeViewFields(i).Item("overwrite_option")
                    Select Case strFver
                        Case "A"
                            strFver = "Always"
                        Case "N"
                            strFver = "If newer"
                        Case "B"
                            strFver = "If blank"
                        Case "X"
                            strFver = ""    'no override allowed
                        Case "F"
                            strFver = "If field newer"
                        Case Else
                            strFver = ""
                    End Select
                    drwFV("read_only") = False
                    drwFV("overwrite_option") = strFver
                End If

                ' A null field is DBNull here, so it never counts as a date.
                If mdrwMergeRowCopy.Item(drMergeViewFields(i).Item("merge_field")).GetType().ToString() = "System.DateTime" Then
                    dtmMergeDate = CDate(mdrwMergeRowCopy.Item(drMergeViewFields(i).Item("merge_field")))
                    If dtmMergeDate.CompareTo(DateTime.Now) > 0 OrElse dtmMergeDate.CompareTo(Convert.ToDateTime(#1/1/1900#)) = 0 Then
                        ' Set after the unknown-code flag, so "!" replaces "*Unknown" when both
                        ' apply.
                        drwFV("flag") = "!"
                    End If
                End If
                dtFV.Rows.Add(drwFV)
            Catch e As Exception
                DisplayMessage("Could not fil MFV " & e.Message)
            End Try
            dtFV = Nothing
        Next
        ' Dependant rows are appended after the view's own fields.
        AddInformationalDependantRows()
    End Sub

    Private Sub UpdateSideBySideView()
        'fill out field stuff
        FillCurrentMergeFieldValues(mintMergeTaskCode)


        If mintMergeTaskCode = BusinessLayer.Merger.MergeRowStatus.WaitingForManualResolution Then
            ' If there are candidates, show those.  If no candidates are to be found
            ' the vast majority of the time, the row can be merged as new.
            If Not mdsCandidates Is Nothing AndAlso Not mdsCandidates.Tables("Merge") Is Nothing Then
                ShowCandidatesUI(True)
                setUpCurPageInfoForCandidates()
            Else
                ShowCandidatesUI(False)
                ' The Baby view gets a longer warning because some of its fields stay read-only.
                If mdrwMergeView.Item("ID") = BusinessLayer.Merger.MergeViews.Baby Then
                    Me.lblEditMessage.Text = "Data entry errors found in this row!  WARNING: Some fields are read-only. <br>Common reasons for this are invalid Birth Date, blank Deceased Date or invalid Birth Weight.<br>Select an item above to make a correction"
                Else
                    Me.lblEditMessage.Text = DEFAULT_EDIT_MESSAGE
                End If
            End If
        Else
            ShowCandidatesUI(False)
        End If

        ' if just corrrecting codees, it may help to allow the user to just save.
        ' so change the comand button caption to be not as scary.
        If mintMergeTaskCode = BusinessLayer.Merger.MergeRowStatus.UnknownCodes Then Me.btnClose.Text = "Done"

        Me.dgdFieldValues.DataSource = mdsFieldValues
        dgdFieldValues.DataMember = "FV"
        dgdFieldValues.DataBind()
        dgdFieldValues.Visible = True

        ' If a dependant comes up, change it and hide check box
        Dim fieldItem As System.Web.UI.WebControls.DataGridItem
        For Each fieldItem In dgdFieldValues.Items
            ' Dependant header
            If fieldItem.Cells(4).Text = "~" Then
                fieldItem.BackColor = System.Drawing.Color.FromArgb(235, 208, 181)
                fieldItem.Cells(0).Controls(1).Visible = False
                ' Dependant Field
            ElseIf fieldItem.Cells(4).Text = " " Then
                fieldItem.Cells(0).Controls(1).Visible = False
            End If
        Next
    End Sub

    ' This sub will take the data in the MVR and put it into the temp MDR row. used for candidate lists.
    Private Sub SetFieldValuesForRow(ByRef dr As DataRow, ByVal objFieldValues() As Object)
        Dim i As Short
        ' Go throuigh all the fields and assign the values to the selected merge row
        For i = 0 To dr.Table.Columns.Count - 1
            ' A column is changed only when it is already non-null and the incoming value is not
            ' blank. A Nothing array leaves the row untouched.
            If Not (dr.IsNull(i) OrElse objFieldValues Is Nothing OrElse objFieldValues(i).ToString.Trim = "") Then
                dr.Item(i) = objFieldValues(i)
            End If
        Next i
    End Sub

    Private Sub dgdFieldValues_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgdFieldValues.SelectedIndexChanged
        ' Selecting a field opens editing only for unknown codes or manual resolution.
        If mintMergeTaskCode = BusinessLayer.Merger.MergeRowStatus.UnknownCodes Or mintMergeTaskCode = BusinessLayer.Merger.MergeRowStatus.WaitingForManualResolution Then
            UpdateFieldEntryUI()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        If Not SaveEdits() Then
            DisplayMessage("Could not save changes.  Please check your data entry and try again.")
        Else
            ' If there are changes pending then soem flavor of merge is about to happen.  Discard edits.
            CloseWindow(True)
        End If
    End Sub

    Private Sub CloseWindow(ByVal blnRefreshParent As Boolean)
        If blnRefreshParent Then
            Common.RefreshParent(Response, "")
        End If
        Call Common.CloseWindow(Response)
    End Sub

    Private Sub btnJustAddNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJustAddNew.Click
        ' Edits are saved first; True forces the row to be added as a new record.
        If SaveEdits() Then
            MergeSingleRow(True)
        Else
            DisplayMessage("Could not save changes prior to merging!")
        End If
    End Sub

    Private Sub dgdFieldValues_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.DataGridCommandEventArgs) Handles dgdFieldValues.ItemCommand
        If e.CommandSource.CommandName = "SEL" Then
            ' Clicking the selected row again deselects it; clicking another row moves the
            ' highlighted image to it.
            If Me.dgdFieldValues.SelectedIndex = e.Item.ItemIndex Then
                ' was selected, is being deselected
                CType(e.Item.FindControl("ImgBtnSelect"), ImageButton).ImageUrl = "../Images/Clipboard.gif"
                Me.dgdFieldValues.SelectedIndex = -1
            Else
                For Each i As System.Web.UI.WebControls.DataGridItem In Me.dgdFieldValues.Items
                    CType(i.FindControl("ImgBtnSelect"), ImageButton).ImageUrl = "../Images/Clipboard.gif"
                Next
                CType(e.Item.FindControl("ImgBtnSelect"), ImageButton).ImageUrl = "../Images/ClipboardSelected.gif"
                Me.dgdFieldValues.SelectedIndex = e.Item.ItemIndex
            End If
        End If
        Session("mm_SelectedFieldIndex") = e.Item.DataSetIndex

        SetCurrentFieldValueFromGrid(e.Item.DataSetIndex)
        UpdateFieldEntryUI()
    End Sub

    ''' <summary>
    ''' Nothing is sent when no field changed. Only NoRowsToMerge, BadConnections and ErrorOccured
    ''' count as failure; any other status is success.
    ''' </summary>
    Private Function SaveEdits() As Boolean
        If mblnDataChanged Then
            Dim mrs As BusinessLayer.Merger.BatchStatus = CType(mMergerWS.ManualUpdateMergeRow( _
                CreateCurrentMergeRowDataSet, CInt(mdrwMergeView.Item("ID")), mdrwCurrentMergeRow.Table.TableName, mgidBatchID), BusinessLayer.Merger.BatchStatus)
            If mrs = BusinessLayer.Merger.BatchStatus.NoRowsToMerge OrElse _
                mrs = BusinessLayer.Merger.BatchStatus.BadConnections OrElse _
                mrs = BusinessLayer.Merger.BatchStatus.ErrorOccured Then
                ' no changes made to these rows.
                Return False
            End If
        End If
        Return True
    End Function

    Private Sub chkEnableUserOverwrite_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableUserOverwrite.CheckedChanged
        ' Column 4 shows the overwrite option text and column 5 the checkbox template. The two are
        ' swapped rather than shown together.
        Dim dgc As DataGridColumn = dgdFieldValues.Columns(4)
        Dim tc As TemplateColumn = dgdFieldValues.Columns(5)
        If Me.chkEnableUserOverwrite.Checked Then
            dgc.Visible = False
            tc.Visible = True

            ' update the UI. Show all fields, disabling if no incoming value or the record exists and fields are readonly
            Dim ic As Short
            For ic = 0 To Me.dgdFieldValues.Items.Count() - 1
                ' Cell 2 is the value and cell 4 the overwrite option text, which is blank for
                ' option "X", unknown options and dependant fields. HtmlDecode turns the grid's
                ' "&nbsp;" for empty cells into a space that Trim removes, so those rows count as
                ' blank and get a disabled checkbox.
                If HttpUtility.HtmlDecode(Me.dgdFieldValues.Items(ic).Cells(2).Text).Trim() = String.Empty OrElse _
                    HttpUtility.HtmlDecode(Me.dgdFieldValues.Items(ic).Cells(4).Text).Trim() = String.Empty Then
                    CType(dgdFieldValues.Items(ic).Cells(5).Controls(1), CheckBox).Enabled = False
                Else
                    CType(dgdFieldValues.Items(ic).Cells(5).Controls(1), CheckBox).Enabled = True
                End If
                ' Every checkbox is reset each time overwrite mode is switched on, so earlier
                ' choices do not carry over.
                CType(dgdFieldValues.Items(ic).Cells(5).Controls(1), CheckBox).Checked = False
            Next
            ' show instructions
            Common.PopupMessage(Response, "Use the checkboxes to specify which \nincoming fields will overwrite existing field contents.")
        Else
            dgc.Visible = True
            tc.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Builds a key set from the view's primary keys with the current row's values, loads its
    ''' dependants, then lists them under the fields.
    ''' </summary>
    Private Sub AddInformationalDependantRows()
        Dim drwMV As DsMergeViews.Merge_ViewRow
        Dim hfilt As New BusinessLayer.Common.HTKeySet

        drwMV = CastToStupidMerge_ViewRow(mdrwMergeView)
        hfilt.ClearAll()
        hfilt.AddEmptyKeys(drwMV.primary_keys)
        hfilt.GetValuesFromRow(mdrwCurrentMergeRow)

        mDepLoader.FillMergeDataSetDependencies(hfilt, drwMV, "")

        AddDependentRowsForMV(drwMV, hfilt)
    End Sub

    ''' <summary>
    ''' Header row is added only when the view has ui_usage 'P' fields. All rows are read-only and
    ''' tagged by overwrite_option for UpdateSideBySideView.
    ''' </summary>
    Private Sub AddDependantFieldsToFieldList(ByVal table_name As String, ByVal merge_view_id As Integer, ByRef merge_data_row As DataRow)
        ' for all primary columns in this merge view, add them in
        Dim drDFVfields() As DataRow
        Dim drValuesRows As DataRow
        ' get the valid columns
        drDFVfields = mdsViews.Tables("Merge_View_Field").Select("view_id = " & merge_view_id.ToString & " and (ui_usage ='P' )", "UI_sequence")
        ' if the table has valid columns...
        If drDFVfields.Length > 0 Then
            ' add the header name
            drValuesRows = mdsFieldValues.Tables(0).NewRow
            ' add the dependancy header with a name.
            drValuesRows("field_name") = table_name.Replace("_", " ")
            drValuesRows("field_value") = ""
            drValuesRows("overwrite_option") = mstrDependantHeaderFlag
            drValuesRows("read_only") = True
            'add it.
            mdsFieldValues.Tables(0).Rows.Add(drValuesRows)
        End If

        Dim strDecodedValue As String = ""
        Dim i As Integer
        Dim strData As String = ""

        For i = 0 To drDFVfields.Length - 1
            Dim dt As DataTable = mdsFieldValues.Tables(0)
            drValuesRows = dt.NewRow
            Try 'add fields, values to fields values collection
                strData = ""
                strDecodedValue = CStr(drDFVfields(i).Item("merge_field"))
                drValuesRows("field_name") = strDecodedValue.ToString.Replace("_", " ")
                ' Before adding the value, search for the database for a code table.  If one exists, show the code
                If Not merge_data_row.IsNull(strDecodedValue) Then
                    If mDepLoader.TranslateCodeValuesForField(strDecodedValue, merge_data_row.Item(strDecodedValue), strData, merge_view_id, True, True) <> BusinessLayer.Merger.MergeRowStatus.Matched Then
                        ' if this failed to find a code for the value, it leaves the original value alone.
                        strData = CStr(merge_data_row.Item(strDecodedValue))
                    End If
                End If
                ' Drops the midnight time so date-only values show as dates, e.g. "3/4/2005
                ' 12:00:00 AM" becomes "3/4/2005 ".
                drValuesRows("field_value") = strData.Replace("12:00:00 AM", "")
                drValuesRows("overwrite_option") = mstrDependantFieldFlag
                drValuesRows("read_only") = True
                dt.Rows.Add(drValuesRows)
            Catch ex As Exception
                DisplayMessage("Could not fil MFV " & ex.Message)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Recurses with AddDependentRowsForMV through the dependency tree, so Merge_View_Dependency
    ''' must not lead back to a view already being listed. Deleted rows are skipped.
    ''' </summary>
    Private Sub AddMergeViewRows(ByVal drwMV As DsMergeViews.Merge_ViewRow, _
                    ByVal independant_view As Boolean, _
                    ByVal dependantfilter As BusinessLayer.Common.HTKeySet)
        Dim drMerge(), drSingleRow As DataRow
        Dim dtMerge As DataTable
        Dim x As Long
        Dim htk As New BusinessLayer.Common.HTKeySet
        Dim svm As New BusinessLayer.SubjectViewMerger(mDepLoader, False)

        ' create clean copy of ds
        dsMergeData = mDepLoader.GetMergeDataSet
        Dim l As Long = 0L
        x = 0L

        ' fill out each independant/dependant field for the merge view
        ' transitively, the dependant views also get filled.  Other dependants will be done by update
        ' determine if there is any data at all
        If Not dsMergeData.Tables(mDepLoader.GetBaseDataBaseTableName(drwMV, True)) Is Nothing Then
            ' we can skip the dts part of the merge mess...
            dtMerge = dsMergeData.Tables(mDepLoader.GetBaseDataBaseTableName(drwMV, True))
            If svm.GetRowsToMergeForView(drMerge, drwMV, independant_view, dependantfilter, False, False) = BusinessLayer.Merger.BatchStatus.MergeInProgress Then

                ' there are multiple rows for this subject view. they can be added booh
                ' there are a list of 0 or more rows to display
                l = drMerge.Length
                If l > 0 Then
                    For x = 0 To l - 1
                        If drMerge(CInt(x)).RowState <> DataRowState.Deleted Then
                            htk.ClearAll()
                            htk.AddEmptyKeys(drwMV.primary_keys)
                            htk.GetValuesFromRow(drMerge(CInt(x)))
                            drSingleRow = drMerge(CInt(x))
                            AddDependantFieldsToFieldList(drwMV.view_name, drwMV.ID, drSingleRow)

                            ' add dependents as well
                            If independant_view Then
                                ' Only an independent view loads its dependants here; dependant
                                ' views were filled by their parent.
                                mDepLoader.FillMergeDataSetDependencies(htk, drwMV, "")
                            End If
                            AddDependentRowsForMV(drwMV, htk)

                            ' dependant subjects must be cleared when we change
                            mDepLoader.ClearCachedRowsForParent(htk, drwMV)

                        End If
                    Next
                End If
            End If
        Else
            ' do the whole dts shtickth
        End If
    End Sub

    ''' <summary>
    ''' Copies by column position into a typed Merge_View row. It relies on the Merge_View table in
    ''' mdsViews having the same column order as the typed table and no extra columns. The result is
    ''' never added to a table.
    ''' </summary>
    Private Function CastToStupidMerge_ViewRow(ByVal plain_old_vanilla_merge_view_data_row As DataRow) As DsMergeViews.Merge_ViewRow
        ' jeez, you would think that a 2.0 app wouldn't have these dumb ass problems :(
        Dim drwData As DataRow = mdsViews.Tables("Merge_View").Select("id=" + plain_old_vanilla_merge_view_data_row("ID").ToString)(0)
        If drwData Is Nothing Then Return Nothing

        Dim ds As New BusinessLayer.MergeViewsDataSet("", Guid.Empty)
        Dim drwresult As DsMergeViews.Merge_ViewRow = ds.Merge_View.NewMerge_ViewRow()

        Dim i As Short

        For i = 0 To mdsViews.Tables("Merge_View").Columns.Count - 1
            drwresult(i) = drwData(i)
        Next

        Return drwresult
    End Function

    ''' <summary>
    ''' Only dependencies of type 'M' are followed, in dep_order. A view id that does not match
    ''' exactly one Merge_View row is skipped.
    ''' </summary>
    Private Sub AddDependentRowsForMV(ByVal drwMV As DsMergeViews.Merge_ViewRow, ByVal parent_key As BusinessLayer.Common.HTKeySet)
        Dim drwVData() As DataRow
        'fill out dependants
        'create mv dependant key filter
        Dim this_dep_view_data() As DataRow = mdsViews.Tables("Merge_View_Dependency").Select("dep_type = 'M' and dependant_on_view = " + drwMV.ID.ToString, "dep_order")
        Dim x As Short
        Dim hfilt As BusinessLayer.Common.HTKeySet
        For x = 0 To this_dep_view_data.Length - 1
            drwVData = mdsViews.Tables("Merge_View").Select("ID = " + this_dep_view_data(x)("view_id").ToString)
            If drwVData.Length = 1 Then
                hfilt = New BusinessLayer.Common.HTKeySet
                ' need to set up hfilt keys for each of the applicable primary keys in this_dep_view_data(x)("prim_key"), to values from PK in the parent...
                hfilt.AddKeySet(this_dep_view_data(x)("for_key").ToString, parent_key.ItemByKeyName(this_dep_view_data(x)("prim_key").ToString))
                'added filter, now fully add the dependant view.
                AddMergeViewRows(CastToStupidMerge_ViewRow(drwVData(0)), False, hfilt)
            End If
        Next x
    End Sub
End Class
