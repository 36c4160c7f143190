' Code-behind for a popup user control that adds, edits or imports one audiogram for the baby held
' in the session context. All of the work runs in PreRender, not Load. On the first request it
' reads the posted "CreateOrEditAudiogram" and "importAudiogram" fields and the "mode" query
' string, then either fills the form or hands off to the save or import routines. GetDatasets
' fills the audiologist, stage, tests and creation date from three tables of a data set matched on
' the session's "audiogram_id". AddTestRow and AddFrequencyRow append linked rows to the unsaved
' data set kept in Session("dsEventTestFreqNotSaved"), joined through the returned test id.
Imports System.Data.SqlClient
Imports HiTrack_4.GeneralBasePage
Imports HiTrack_4.BusinessLayer
Imports HiTrack_4.Forms

Namespace Controls
Partial Public Class CreateOrEditAudiogram
    Inherits System.Web.UI.UserControl

    ''' <summary>
    ''' Protected WithEvents fields in a code-behind class are bound by ASP.NET to the markup
    ''' controls with the same id, so renaming one here or in the .ascx breaks that link.
    ''' </summary>
    Protected WithEvents f9s9nr As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents f9s10nr As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents f9s11nr As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents f10s2nr As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents f10s3nr As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents f10s4nr As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents f10s5nr As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents f10s6nr As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents f10s7nr As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents f10s8nr As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents f10s9nr As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents f10s10nr As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents f10s11nr As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents f11s2nr As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents f11s3nr As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents f11s4nr As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents f11s5nr As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents f11s6nr As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents f11s7nr As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents f11s8nr As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents f11s9nr As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents f11s10nr As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents f11s11nr As System.Web.UI.HtmlControls.HtmlInputHidden

#Region "Web Form Designer Generated Code"

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region


#Region "Private_Methods"
    Private Sub Page_PreRender(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.PreRender
        ' The session context is read again on every request, because the audiologist lookup, the
        ' baby's DOB and the protocol id all come from it; ValidateSessionForPopUp decides whether
        ' the rest of the handler may run.
        sc = CType(Session("sessionContext"), SessionContext)
        If Not ValidateSessionForPopUp(False, sc, Response) Then
            Exit Sub
        End If

        ' The creation date is limited to the range from the baby's date of birth up to today, set
        ' on every request before any branch can assign a date.
        CreateDate.SetLimitStartRangeFromDate(sc.Baby.DOB)
        CreateDate.SetLimitEndRangeFromDate(Now.Date)

        ' Both business objects come from the session through GetBLObject, and they must be set
        ' before the Bind and GetDatasets calls below use them.
        m_Audiogram = DirectCast(GetBLObject("Audiogram", Session), Audiogram)
        m_EventTestFreq = DirectCast(GetBLObject("EventTestFreq", Session), EventTestFreq)

        ' The form is built only on the first request. Later postbacks skip this block and rely on
        ' view state, which is also why BindStagesDDL and BindTestDescDDL check IsPostBack.
        If Not IsPostBack Then

            ' A first request can still carry form data posted from another page. The hidden field
            ' "CreateOrEditAudiogram" equal to its own name means save, and "importAudiogram"
            ' equal to "import" means import.
            vvalue = Request.Form("CreateOrEditAudiogram")
            importValue = Request.Form("importAudiogram")

            If importValue = "import" Then

                CreateDate.CalendarDate = Now
                'If there are any test + freq in the audiogram to be imported
                If Not ddlTestDesc.SelectedItem Is Nothing Then
                    importAudiogram()
                Else
                    PopupMessage(Response, "Nothing to import!")
                End If
            Else
                ' Any branch other than import resets the import test counter held in the session
                ' to zero.
                Session("test_count_for_import") = 0

                ' Only the query string values "edit" and "new" do anything here. Any other mode,
                ' or a missing one, leaves the form unbound after the counter reset.
                If getQueryString() = "edit" Then
                    If Not vvalue = "CreateOrEditAudiogram" Then    'init edit page

                        BindDDLs()
                        TitleLbl.Text = "Edit Audiogram Entry "
                        GetDatasets(False, False)
                        vvalue = "abc"
                    Else        'save edit page

                        EditAudiogram(False)
                    End If
                End If
                If getQueryString() = "new" Then

                    If Not vvalue = "CreateOrEditAudiogram" Then    'init add new page
                        ' Opening a new audiogram is refused, and the popup closed, when the
                        ' facility has no person of this system-use type. The Guid is the same one
                        ' BindAudiologistsDDL uses, so this check matches the list that would be
                        ' shown.
                        Dim Fac As New BusinessLayer.Facility(ConnectionString, sc.User.Name, sc.DatabaseTimeout)
                        Dim dtAudiologists As DataTable = Fac.PersonKnownToFacilityBySystemUseType(sc.Facility.Id, New Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59642")).Tables(0)

                        If dtAudiologists.Rows.Count <= 0 Then
                            PopupMessage(Response, "No Audiologist medical people are currently available.\n\nAudiologist medical people can be managed by going to Settings->Medical People.\n\nYou will not be able to add new Audiograms until Audiologist medical people are available.")
                            CloseWindow(Response)
                            Exit Sub
                        End If

                        BindDDLs()
                        TitleLbl.Text = "Add Audiogram Entry "
                        vvalue = "abc"
                        CreateDate.CalendarDate = Now

                    Else        'save add new page

                        createAudiogram(False)
                    End If
                End If


            End If
        End If


    End Sub

    ''' <summary>
    ''' Returns the raw "mode" query string value, which can be Nothing when the parameter is
    ''' absent, and Page_PreRender compares that result with "edit" and "new".
    ''' </summary>
    Private Function getQueryString() As String
        Return Request.QueryString("mode")
    End Function
    ''' <summary>
    ''' Copies the posted title, symbol grids, audiologist, stage and test description into member
    ''' fields. It reads only Request.Form, so those fields reflect the last post.
    ''' </summary>
    Private Sub getHiddenVariableValues()

        title = Request.Form("title")
        getfrequencySymbol()
        getSymbolsSelected()
        getfrequencySymbolNoResponse()
        getAudiologistAndStageSelected()
        TestDesc = Request.Form("TestDesc")
    End Sub
    ''' <summary>
    ''' Fills ffs(symbol, column) from fields named "ff&lt;k&gt;s&lt;j&gt;", with j running 1 to 10
    ''' and k running 1 to sym_num + 1; for example kk = 2 and jj = 4 read "ff3s5" into ffs(3, 5).
    ''' </summary>
    Private Sub getfrequencySymbol()
        Dim jj As Integer
        Dim kk As Integer
        For jj = 0 To 9
            For kk = 0 To sym_num
                ffs(kk + 1, jj + 1) = Request.Form("ff" & kk + 1 & "s" & jj + 1)
            Next kk
        Next jj

    End Sub

    '***************************************************************
    '*Procedure:	getSymbolsSelected()
    '*Purpose:	get the selected symbols and store them in the
    '*          variable ss(.)
    '*Parameters:	none
    '*Returns:	none
    '*********************************
    Private Sub getSymbolsSelected()
        ' Reads the fields "ssym1" to "ssym10" into ss(1) to ss(10); index 0 is never written.
        Dim i As Integer

        For i = 0 To 9
            ss(i + 1) = Request.Form("ssym" & i + 1)
        Next i

    End Sub

    '***************************************************************
    '*Procedure:	getfrequencySymbolNoResponse()
    '*Purpose:	get the symbols for frequency with no response
    '*Parameters:	none
    '*Returns:	none
    '*********************************
    Private Sub getfrequencySymbolNoResponse()
        ' Same walk as getfrequencySymbol, but with the "nr" suffix, so "ff3s5nr" goes into
        ' ffsnr(3, 5).
        Dim jj As Integer
        Dim kk As Integer
        For jj = 0 To 9
            For kk = 0 To sym_num
                ffsnr(kk + 1, jj + 1) = Request.Form("ff" & kk + 1 & "s" & jj + 1 & "nr")
            Next kk
        Next jj
    End Sub

    '***************************************************************
    '*Procedure:	getAudiologistAndStageSelected()
    '*Purpose:	get audiologist and stage_code
    '*Parameters:	none
    '*Returns:	none
    '*********************************
    Private Sub getAudiologistAndStageSelected()

        ' Both values are kept as posted strings and are not converted here; a missing field gives
        ' Nothing.
        audiologist = Request.Form("audiologist")
        baby_stage = Request.Form("baby_stage")


    End Sub

    ''' <summary>
    ''' Binds the audiologist and stage lists; the test-description list is bound separately by
    ''' BindTestDescDDL.
    ''' </summary>
    Private Sub BindDDLs()

        BindAudiologistsDDL()
        BindStagesDDL()

    End Sub
    Private Sub BindAudiologistsDDL()
        ' The locking list is bound from the first table of the lookup, with "FullName" shown and
        ' "id" as the value, and locking is switched off for it.
        Dim Fac As New BusinessLayer.Facility(ConnectionString, sc.User.Name, sc.DatabaseTimeout)
        Dim dt As DataTable = Fac.PersonKnownToFacilityBySystemUseType(sc.Facility.Id, New Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59642")).Tables(0)
        lckAudiologist.SetParameters(dt, "FullName", "id")
        lckAudiologist.LockingAvailable = False

    End Sub

    Private Sub BindStagesDDL()

        ' Binding only on the first request keeps the user's posted selection; binding again on a
        ' postback would reset the list.
        If Not IsPostBack Then
            Dim ds As DataSet
            ds = m_EventTestFreq.getDDLForStage(sc.Protocol.Id)
            ' The DataMember argument picks the table by name inside the returned DataSet, so the
            ' business layer must return a table called "EHDI_Stage".
            BindingDDL(ds, Me.ddlStage, "EHDI_Stage", "description", "code")
        End If

    End Sub
    Private Sub BindTestDescDDL()

        'bind the DDL in the ascx file to individual audiogram tests
        If Not IsPostBack Then
            Dim ds As DataSet
            ' Lists the tests of the session's baby, using "TestDesc_ForAudiogram" as the display
            ' text and "test_id" as the value.
            ds = m_Audiogram.getDDLForTestDescription(sc.Baby.Id)
            Call BindingDDL(ds, Me.ddlTestDesc, "AudiogramTestList", "TestDesc_ForAudiogram", "test_id")
        End If

    End Sub
    ''' <summary>
    ''' Shared helper that binds a drop-down to one named table of a DataSet, with the display and
    ''' value column names given by the caller.
    ''' </summary>
    Private Sub BindingDDL(ByVal ds As DataSet, ByVal ddl As System.Web.UI.WebControls.DropDownList, ByVal DataMember As String, ByVal DataTextField As String, ByVal DataValueField As String)
        With ddl
            .DataSource = ds
            .DataMember = DataMember
            .DataTextField = DataTextField
            .DataValueField = DataValueField
            .DataBind()
        End With
    End Sub

    ''' <summary>
    ''' With import False, the data comes fresh from the database for the baby with type "A"; with
    ''' import True, it comes from the unsaved session data set. Every table is matched against
    ''' Session("audiogram_id").
    ''' </summary>
    Private Sub GetDatasets(ByVal import As Boolean, Optional ByVal MaskErrors As Boolean = False)

        Dim ds As New DataSet
        Dim myRowCount, myRowCount_UP, myRowCount_Result, rowIndex As Integer
        Dim baby_id, audiogram_id As Guid
        ' These locals hide any member with the same name, so the audiologist field set by
        ' getAudiologistAndStageSelected is not changed here.
        Dim stage, audiologist As Guid
        Dim bFoundEvent As Boolean = False


        myRowCount = 0
        'get baby_id from session

        baby_id = CType(Session("baby_id"), Guid)
        audiogram_id = CType(Session("audiogram_id"), Guid)

        If IsNothing(m_EventTestFreq) Then
            m_EventTestFreq = DirectCast(GetBLObject("EventTestFreq", Session), EventTestFreq)
        End If

        'get dataset
        If Not import Then
            ds = m_EventTestFreq.getFreshEventTestFreqDataSet(baby_id, "A")
        Else
            ds = Session("dsEventTestFreqNotSaved")
        End If

        getTitle.Value = Session("audiogram_title")

        myRowCount = ds.Tables("procEventListForBabyTest").Rows.Count

        'populate stage, audiologist
        bFoundEvent = False
        For rowIndex = 0 To myRowCount - 1 ' loop to find the corresponding protocol for the event and set the appropriate dropdown values
            If ds.Tables("procEventListForBabyTest").Rows(rowIndex)("id").Equals(audiogram_id) Then
                ' IIf evaluates both of its branches, and a DBNull medical_person_id becomes
                ' Guid.Empty, whose string form is then set as the selected value.
                audiologist = IIf(Not ds.Tables("procEventListForBabyTest").Rows(rowIndex)("medical_person_id") Is DBNull.Value, ds.Tables("procEventListForBabyTest").Rows(rowIndex)("medical_person_id"), Guid.Empty)
                stage = ds.Tables("procEventListForBabyTest").Rows(rowIndex)("stage_code")
                lckAudiologist.Enabled = True
                lckAudiologist.SelectedValue = audiologist.ToString
                ' A non-null FullName is shown as the locked text. If the control reports it as
                ' locked, the selector is disabled and the user is warned.
                If Not ds.Tables("procEventListForBabyTest").Rows(rowIndex)("FullName").Equals(DBNull.Value) Then
                    lckAudiologist.LockedText = CType(ds.Tables("procEventListForBabyTest").Rows(rowIndex)("FullName"), String)
                    If lckAudiologist.Locked Then
                        lckAudiologist.Enabled = False
                        PopupMessage(Response, "The audiologist associated with this audiogram is set to not show.\n\nA limitation of Web audiograms disallows unlocking the available audiologist list - you will have to use the locked audiologist when editing this record.\n\nIf you need to save this audiogram with a different audiologist, you can either set this audiologist to Show in HI*TRACK Setup, or you can unlock the available audiologist list in HI*TRACK for Windows.")
                    End If
                Else
                    ' With no audiologist name on the event, the selector is disabled and blank
                    ' text is shown, so the record can only be saved without an audiologist.
                    lckAudiologist.Enabled = False
                    lckAudiologist.LockedText = " "
                    PopupMessage(Response, "No audiologist is currently associated with this audiogram.\n\nA limitation of Web audiograms disallows unlocking the available audiologist list - as such, if you want to save this record with an audiologist, you will have to edit the record in HI*TRACK for Windows.")
                End If
                ddlStage.SelectedValue = stage.ToString
                bFoundEvent = True
            End If
        Next rowIndex

        myRowCount_UP = ds.Tables("procTestListForBaby").Rows.Count
        'populate testes
        For rowIndex = 0 To myRowCount_UP - 1
            ' Each test row of this event is passed to TestAndFrequency with its row index, so the
            ' tests and their frequencies come from the same data set.
            If ds.Tables("procTestListForBaby").Rows(rowIndex)("event_id").Equals(audiogram_id) Then
                TestAndFrequency(ds, rowIndex, import, False)
                bFoundEvent = True
            End If
        Next rowIndex

        myRowCount_Result = ds.Tables("procAudiogramSelect").Rows.Count
        For rowIndex = 0 To myRowCount_Result - 1
            If ds.Tables("procAudiogramSelect").Rows(rowIndex)("id").Equals(audiogram_id) Then
                ' The date is used only when it is present and not DBNull; otherwise the date
                ' control is reinitialized rather than left holding an earlier value.
                If Not IsNothing(ds.Tables("procAudiogramSelect").Rows(rowIndex)("date_created")) And Not ds.Tables("procAudiogramSelect").Rows(rowIndex)("date_created") Is DBNull.Value Then
                    CreateDate.CalendarDate = ds.Tables("procAudiogramSelect").Rows(rowIndex)("date_created")

                Else
                    CreateDate.Reinitialize()
                End If



                bFoundEvent = True
            End If
        Next rowIndex

        ' bFoundEvent is True if any of the three tables had a matching row. If none did and
        ' errors are not masked, the user is told, the parent is refreshed and the popup closes.
        If Not bFoundEvent And Not MaskErrors Then
            PopupMessage(Response, "HiTrack was unable to load this audiogram for editing.\n\nThis usually occurs because another user modified the audiogram after HiTrack had already loaded it for viewing.\n\nThe audiogram view will be updated when you click OK.")
            RefreshParent(Response, "")
            CloseWindow(Response)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Adds a test row to the unsaved session data set under the current audiogram, and returns the
    ''' new test id so that AddFrequencyRow can attach measurements to it. The row lives in memory
    ''' only until it is saved.
    ''' </summary>
    Public Function AddTestRow(ByVal ear As String, ByVal conduction As Char, ByVal test_type As Guid, ByVal result As Guid) As Guid
        Dim row As DataRow = Session("dsEventTestFreqNotSaved").tables("procTestListForBaby").newrow


        Dim test_id As Guid
        test_id = m_Audiogram.getNextGuid
        row("event_id") = Session("audiogram_id")
        row("test_id") = test_id
        row("baby_id") = Session("baby_id")
        row("ear") = ear
        row("conduction") = conduction
        row("test_type") = test_type
        ' Guid.Empty means no result, so the result column is left unassigned instead of holding
        ' an empty Guid.
        If Not result.Equals(Guid.Empty) Then
            row("result") = result
        End If

        ' Session objects are accessed late bound here, so the table name must match exactly at
        ' run time.
        Session("dsEventTestFreqNotSaved").tables("procTestListForBaby").rows.add(row)
        Return test_id
    End Function

    ''' <summary>
    ''' Adds one frequency measurement row, with a fresh id from getNextGuid, and ties it to a test
    ''' through newTestId. The value given should be one returned by AddTestRow, so the row belongs
    ''' to a test in the same unsaved data set.
    ''' </summary>
    Public Sub AddFrequencyRow(ByVal newTestId As Guid, ByVal fre As Integer, ByVal masked As String, ByVal frequency_type As String, ByVal db_level As Integer, ByVal db_level_qualifier As Guid, ByVal Response_Type_desc As String)
        Dim row As DataRow = Session("dsEventTestFreqNotSaved").tables("procFrequencyMeasurementListForBaby").newrow
        row("id") = m_Audiogram.getNextGuid
        row("test_id") = newTestId
        row("frequency") = fre
        row("masked") = masked
        row("Response_Type_desc") = Response_Type_desc
        row("frequency_type") = frequency_type
        row("db_level") = db_level
        row("db_Level_qualifier") = db_level_qualifier

        Session("dsEventTestFreqNotSaved").tables("procFrequencyMeasurementListForBaby").rows.add(row)


    End Sub

#End Region

End Class
End Namespace
