Imports System.Web.UI.WebControls
Imports System.Web.UI
Imports HiTrack_4.businessLayer

Public Class ScreeningEntryPage
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    Protected WithEvents ddlCodeTable As System.Web.UI.WebControls.DropDownList
    Protected WithEvents BabyScreenForm1 As HiTrack_4.BabyScreenForm
    Protected WithEvents lblMostConcResults As System.Web.UI.WebControls.Label
    Protected WithEvents MCResults1 As HiTrack_4.MCResults
    Protected WithEvents ProtocolEngine As BusinessLayer.BabyTransitions
    Protected WithEvents btnOverrideMCRs As System.Web.UI.WebControls.Button
    Protected WithEvents btnResetMCRs As System.Web.UI.WebControls.Button
    Protected WithEvents pnlMCResults As System.Web.UI.WebControls.Panel
    Protected WithEvents pnlMCROverride As System.Web.UI.WebControls.Panel
    Protected WithEvents ddlIPMCRHead As System.Web.UI.WebControls.DropDownList
    Protected WithEvents ddlOPMCRHead As System.Web.UI.WebControls.DropDownList
    Protected WithEvents ddlIPMCRRight As System.Web.UI.WebControls.DropDownList
    Protected WithEvents ddlOPMCRRight As System.Web.UI.WebControls.DropDownList
    Protected WithEvents ddlIPMCRLeft As System.Web.UI.WebControls.DropDownList
    Protected WithEvents ddlOPMCRLeft As System.Web.UI.WebControls.DropDownList
    Protected WithEvents chkOverrideIP As System.Web.UI.WebControls.CheckBox
    Protected WithEvents chkOverrideOP As System.Web.UI.WebControls.CheckBox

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
        'Short Circuit if there is no sessionContext
        Dim sc As SessionContext = CType(Session("sessionContext"), SessionContext)
        If sc Is Nothing Then
            Response.Redirect("Login.aspx?msg=to&from=Screening", True)
        ElseIf (Not sc.IsLoggedIn) Then
            Response.Redirect("Login.aspx?msg=lo&from=Screening", True)
        End If
        'Short Circuit if the user does not have access to the page
        If Not authorized(sc.User, New String() {"Screening"}) Then
            popupMessage(Response, "You do not have access to Screening.")
            browserBack(Response)
            Response.End()
        End If

        If Not IsPostBack Then
            'Screening has no edit buttons or grid, so it makes sense to allow the user
            'to override MCRS on load.
            EnableOverrideMCRsButton()
        End If

        ProtocolEngine = CType(getBLObject("BabyTransitions", Session), BusinessLayer.BabyTransitions)

        ' Outside override editing, whenever any MCR is overridden, every load shows view mode
        ' with the override label instead of the plain heading. A postback while overrides are
        ' being edited keeps the editor for its Save or Cancel.
        If IsPostBack AndAlso Session("bMCREditMode") = True Then
        ElseIf MCResults1.MCRBLObject.AnyMCRsAreOverridden() Then
            PrepareEditMCRMode(False)
        Else
            lblMostConcResults.Text = "Most Conclusive Results"
        End If

        'Allows the edit buttons to be hidden in read-only mode.
        If sc.User.AllowUserToEditRecords Then
            ' btnOverrideMCRs.Visible is set after PrepareEditMCRMode so that read-only users
            ' never see the button.
            btnOverrideMCRs.Visible = True
        Else
            btnOverrideMCRs.Visible = False
            btnResetMCRs.Visible = False
        End If

    End Sub

    Public Function getPageTitle() As String
        Dim retVal As String = String.Empty
        ' When the baby has no name, the title falls back to "Screening Tests".
        If Session("sessionContext").Baby.Name <> "" Then
            retVal &= ("Screening Tests for " & Session("sessionContext").Baby.Name)
        Else
            retVal += "Screening Tests"
        End If
        Return retVal
    End Function
    Public Function getMainHeight() As String
        Return "height:100%;"
    End Function
    Public Function getMessages() As String
        Return ""
    End Function
    Public Function getWidth() As String
        Return "width:700px;"
    End Function

    Private Sub BabyScreenForm1_ScreeningResultsSaved() Handles BabyScreenForm1.ScreeningResultsSaved

        'Attempt to (re-)calculate MCRs any time screening results are saved.  MCR caluclation code
        'was formerly called when the page loaded in case MCR calculation results were missing, but called very
        'rarely, merely to refresh the display.  However, in some rare cases existing screening results can
        'somehow be saved to the database without having MCRs initially calculated, especially in this page
        'or in the Bilirubin grid.  This page *may* have been more consistent in recalculating the MCR tables
        'in SQL, therefore triggering a calculation issue.  This change seems harmless, but may not be necessary,
        'and will only be of limited benefit if e.g. a patient is transferred before returning to hearing screening.
        Dim tempstring As String = String.Empty
        EnableOverrideMCRsButton()
        Dim sc As SessionContext = CType(Session("sessionContext"), SessionContext)
        ' This flag makes the baby list reload so it shows the new results and any change of
        ' stage.
        sc.BabyList.ReloadBabyList = True

        If Not MCResults1.CalcMCRs(tempstring) Then
            lblMostConcResults.Text = "Could not cal MCRs = " & tempstring
        Else
            If MCResults1.MCRBLObject.AnyMCRsAreOverridden() Then
                lblMostConcResults.Text = "Most Conclusive Results - Overridden"
            Else
                lblMostConcResults.Text = "Most Conclusive Results"
            End If

            ' Do Protocol Updates
            ' Monitor changes to protocol state
            Dim OldState As Boolean = False
            Dim NewState As Boolean = True
            Dim updateBabyRowInDatabase As Boolean = True

            Try

                ' A failed protocol update is shown as a popup, but the MCR label set above stays
                ' in place.
                Common.updateProtocol(Session, OldState, updateBabyRowInDatabase)

            Catch ex As Exception

                Common.popupMessage(Response, ex.Message)

            End Try

            ' Do doc state changed
            If OldState Then
                Session("ShowPopupMessage") = "This baby has been moved to " & _
                sc.Baby.ProtocolState.StateName & "!"
            End If
        End If

    End Sub

    ''' <summary>
    ''' This setter only passes the value on to BabyScreenForm1.AllowEditing.
    ''' </summary>
    Private WriteOnly Property EditingUIEnabled() As Boolean
        'This is a convenience property to make enabling/disabling of child control editing
        'easier - to do this with the render method seems impossible.
        Set(ByVal Value As Boolean)
            BabyScreenForm1.AllowEditing = Value
        End Set
    End Property
    Private Sub PrepareEditMCRMode(ByVal Editing As Boolean)

        If Editing = True Then
            Session("bMCREditMode") = True

            btnOverrideMCRs.Text = "Save"
            btnResetMCRs.Text = "Cancel"
            btnResetMCRs.Visible = True
            ' Screening result editing is turned off while MCRs are being overridden, so results
            ' cannot change under the override.
            EditingUIEnabled = False
            pnlMCResults.Visible = False
            pnlMCROverride.Visible = True

            Dim Freqs As EventTestFreq = CType(Session("EventTestFreq"), EventTestFreq)
            ' The event data set is reloaded so the override dropdowns are built from the infant's
            ' current screening tests.
            Freqs.getFreshEventTestFreqDataSet(CType(Session("sessionContext").baby.id, Guid), "S")
            'Cool new line of code to just grab the data I need from one call.
            'Freq for MCRs don't need to be accurate on this screen.
            Dim ds As DataSet = Freqs.getMCROverrideDDLs(CType(Session("sessionContext").baby.id, Guid), MCResults1.MCRBLObject)
            ddlIPMCRHead.DataTextField = "description"
            ddlIPMCRLeft.DataTextField = "description"
            ddlIPMCRRight.DataTextField = "description"
            ddlOPMCRHead.DataTextField = "description"
            ddlOPMCRLeft.DataTextField = "description"
            ddlOPMCRRight.DataTextField = "description"

            ddlIPMCRHead.DataValueField = "test_id"
            ddlIPMCRLeft.DataValueField = "test_id"
            ddlIPMCRRight.DataValueField = "test_id"
            ddlOPMCRHead.DataValueField = "test_id"
            ddlOPMCRLeft.DataValueField = "test_id"
            ddlOPMCRRight.DataValueField = "test_id"

            ddlIPMCRHead.DataSource = ds.Tables("Inpatient_Head_Result")
            ddlIPMCRLeft.DataSource = ds.Tables("Inpatient_Left_Ear")
            ddlIPMCRRight.DataSource = ds.Tables("Inpatient_Right_Ear")
            ddlOPMCRHead.DataSource = ds.Tables("Outpatient_Head_Result")
            ddlOPMCRLeft.DataSource = ds.Tables("Outpatient_Left_Ear")
            ddlOPMCRRight.DataSource = ds.Tables("Outpatient_Right_Ear")
            ddlIPMCRHead.DataBind()
            ddlIPMCRLeft.DataBind()
            ddlIPMCRRight.DataBind()
            ddlOPMCRHead.DataBind()
            ddlOPMCRLeft.DataBind()
            ddlOPMCRRight.DataBind()

            ' These two GUIDs are the inpatient and outpatient MCR sets, paired with chkOverrideIP
            ' and chkOverrideOP. The same values appear in the save and label code and must stay
            ' in step.
            chkOverrideIP.Checked = MCResults1.MCRBLObject.MCRsAreOverridden(New System.Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643"))
            chkOverrideOP.Checked = MCResults1.MCRBLObject.MCRsAreOverridden(New System.Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59652"))
        Else
            Session("bMCREditMode") = False
            btnOverrideMCRs.Text = "Override MCRs"
            btnOverrideMCRs.Enabled = True
            btnResetMCRs.Text = "Reset MCRs"
            btnResetMCRs.Visible = True
            EditingUIEnabled = True
            pnlMCResults.Visible = True
            pnlMCROverride.Visible = False

            Dim strIPOverride As String = ""
            Dim strOPOverride As String = ""
            If MCResults1.MCRBLObject.MCRsAreOverridden(New System.Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643")) Then strIPOverride = "IP"
            If MCResults1.MCRBLObject.MCRsAreOverridden(New System.Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59652")) Then
                ' Label examples: IP only gives "Most Conclusive Results - IP Overridden", OP only
                ' gives "... - OP Overridden", and both give "... - IP & OP Overridden".
                strOPOverride = If(strIPOverride = "", "OP", " & OP")
            End If
            lblMostConcResults.Text = If(strIPOverride & strOPOverride = "", "Most Conclusive Results", "Most Conclusive Results - " & strIPOverride & strOPOverride & " Overridden")
        End If
    End Sub

    Private Function SaveMCROverrideDDL(ByRef DDLToSave As DropDownList, ByVal for_ear As String, ByRef Messages As String) As Boolean
        If MCResults1 Is Nothing Then Return False
        Dim ds As DataSet
        ' An empty dropdown has nothing to save, so it counts as success.
        If DDLToSave.Items.Count = 0 Then Return True
        ' The click handler always stores a fresh DataSet under this key and removes it after
        ' saving. This branch only fills the key when the method is reached without it.
        If Session("MCROverrideDDLs") Is Nothing Then
            Session.Add("MCROverrideDDLs", Session("EventTestFreq").getMCROverrideDDLs(Session("sessionContext").baby.id))
            'This adds the collections of all of the necessary test results and MCRs for dropdown lists to the session.
            'I'll load this into each EventTestFreq object from the session state as I need it.
        End If
        ds = CType(Session("MCROverrideDDLs"), DataSet)

        Dim selectedtestid As String = DDLToSave.SelectedItem.Value.ToString()
        Dim ddlid As String = DDLToSave.ID
        Dim dt As DataTable
        Select Case ddlid
            Case "ddlIPMCRHead"
                dt = ds.Tables("Inpatient_Head_Result")
            Case "ddlIPMCRLeft"
                dt = ds.Tables("Inpatient_Left_Ear")
            Case "ddlIPMCRRight"
                dt = ds.Tables("Inpatient_Right_Ear")
            Case "ddlOPMCRHead"
                dt = ds.Tables("Outpatient_Head_Result")
            Case "ddlOPMCRLeft"
                dt = ds.Tables("Outpatient_Left_Ear")
            Case "ddlOPMCRRight"
                dt = ds.Tables("Outpatient_Right_Ear")
            Case Else
                Messages = Messages & "The DDL ID: " & DDLToSave.ID & " does not match to a case in the select statement."
                Return False
        End Select
        ' Single quotes are doubled so a test_id containing an apostrophe still forms a valid
        ' filter expression. Exactly one row must match; zero matches or duplicate matches both
        ' fail.
        Dim dr() As DataRow = dt.Select("test_id = '" & selectedtestid.Replace("'", "''") & "'")
        If dr.Length <> 1 Then
            Messages = Messages & "The selected test id " & selectedtestid & " could not be located in the data set."
            Return False
        End If

        'Don't allow setting head results to "Not Required"
        If for_ear = "B" AndAlso dr(0)("result").ToString.ToUpper = "FAD0BBBB-FA1C-4398-9230-045D3CE59613" Then
            ' This message replaces Messages rather than appending to it, so earlier details are
            ' dropped and only this one is shown.
            Messages = "'Not Required' is not allowed for Head results." & Environment.NewLine & "Please select a different result."
            Return False
        End If

        Return MCResults1.MCRBLObject.AddManualMCR(New Guid(dr(0)("method_id").ToString), New Guid(dr(0)("test_id").ToString), for_ear, New Guid(dr(0)("stage_id").ToString), False, Messages)
    End Function

    ''' <summary>
    ''' View state is kept in Session under one key for this page instead of in the page itself. Two
    ''' open copies of the page in one session share and overwrite the same slot.
    ''' </summary>
    Protected Overrides Sub SavePageStateToPersistenceMedium(ByVal viewState As Object)
        Session("ScreeningEntryPage.aspx") = viewState
    End Sub

    Protected Overrides Function LoadPageStateFromPersistenceMedium() As Object
        Return Session("ScreeningEntryPage.aspx")
    End Function

#Region "Screening Methods for MCR Override"

    Private Sub btnOverrideMCRs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOverrideMCRs.Click

        ' Before the first edit this session value is Nothing, and in VB Nothing = False is True,
        ' so the first click opens the override panel.
        If Session("bMCREditMode") = False Then

            ' Overrides are refused while a result is being edited or has unsaved changes, as the
            ' messages tell the user.
            If Session("ScreeningEditMode") = 1 Then

                popupMessage( _
                Response, _
                "You are currently editing a screening result." & _
                "  Before overriding MCRs, you must apply your changes and save.")
                Return

            ElseIf Session("ScreeningUnsavedChanges") = 1 Then

                popupMessage( _
                Response, _
                "You have unsaved changes." & _
                "  Before overriding MCRs, you must save your changes.")
                Return

            End If

            PrepareEditMCRMode(True)
        Else
            Dim Freqs As EventTestFreq = CType(Session("EventTestFreq"), EventTestFreq)
            Freqs.getFreshEventTestFreqDataSet(CType(Session("sessionContext").baby.id, Guid), "S")
            ' The override DataSet is rebuilt just before saving, so each selected test_id is
            ' matched against current test rows rather than a copy from when the panel opened.
            Session.Add("MCROverrideDDLs", Freqs.getMCROverrideDDLs(CType(Session("sessionContext").baby.id, Guid), MCResults1.MCRBLObject))
            Dim Messages As String = String.Empty
            'Readjusting loops to work only with checkboxes if 'override' is selcted.

            If chkOverrideIP.Checked Then
                ' VB's Or does not short-circuit, so all three dropdowns are saved even when one
                ' fails, and Messages collects every failure. OrElse would stop at the first
                ' failure and leave the other ears unsaved.
                If Not SaveMCROverrideDDL(ddlIPMCRHead, "B", Messages) Or Not SaveMCROverrideDDL(ddlIPMCRLeft, "L", Messages) Or Not SaveMCROverrideDDL(ddlIPMCRRight, "R", Messages) Then
                    popupMessage(Response, "An error occured when saving IP MCRs." & Chr(10).ToString() & Chr(10).ToString() & "Details: " & Messages)
                    ' Returning here leaves the page in override mode, so the user can change the
                    ' selection and save again.
                    Return
                End If
            Else
                'Reset IP records
                MCResults1.MCRBLObject.ResetMCRRecords(Messages, New System.Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643"))
            End If

            If chkOverrideOP.Checked Then
                If Not SaveMCROverrideDDL(ddlOPMCRHead, "B", Messages) Or Not SaveMCROverrideDDL(ddlOPMCRLeft, "L", Messages) Or Not SaveMCROverrideDDL(ddlOPMCRRight, "R", Messages) Then
                    popupMessage(Response, "An error occured when saving OP MCRs." & Chr(10).ToString() & Chr(10).ToString() & "Details: " & Messages)
                    Return
                End If
            Else
                'Reset OP records
                MCResults1.MCRBLObject.ResetMCRRecords(Messages, New System.Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59652"))
            End If

            ' The key is removed so the next save cannot match against these rows.
            Session.Remove("MCROverrideDDLs")
            Dim baby As System.Guid = CType(Session("sessionContext").baby.id, Guid)
            MCResults1.MCRBLObject.SetCurrentBaby(baby)

            ' This recalculates the MCRs, marks the baby list for reload and runs the protocol
            ' update, which may move the infant to a new stage.
            BabyScreenForm1_ScreeningResultsSaved()

            Messages = String.Empty

            If Not MCResults1.CalcMCRs(Messages) Then
                popupMessage(Response, "An error occured when refreshing the MCRs data grid\n\nDetails: " & Messages)
            End If

            PrepareEditMCRMode(False)
        End If
    End Sub
    Private Sub ResetMCRs() Handles BabyScreenForm1.ResetMCRs
        Dim Messages As String = String.Empty
        Dim hasError As Boolean = False
        ' In edit mode the Reset button reads "Cancel", so this block is skipped and only the
        ' view-mode UI below is restored.
        If Session("bMCREditMode") = False Then
            popupMessage(Response, "By Resetting the MCRs, HI*TRACK will automatically calculate the MCR based on available screening data.")
            Dim ds As DataSet = MCResults1.MCRBLObject.MyDataSet
            ' The loop keeps going after a failed removal so every row in NiceMCRs is tried. Any
            ' failure stops the reset before MCRs are regenerated.
            For i As Int32 = 0 To (ds.Tables("NiceMCRs").Rows.Count - 1)
                If Not MCResults1.MCRBLObject.RemoveMCR(New System.Guid(ds.Tables("NiceMCRs").Rows(i)("MCRID").ToString), Messages) Then
                    hasError = True
                End If
            Next

            If hasError Then
                popupMessage(Response, "An error occured when removing overridden MCRs." & Chr(10).ToString() & Chr(10).ToString() & "Details: " & Messages)
                Return
            End If

            Messages = String.Empty
            ' Or does not short-circuit here either, so GenerateMCRsForBaby runs even when
            ' SetCurrentBaby returns False. The popup appears if either call fails.
            If (Not MCResults1.MCRBLObject.SetCurrentBaby(CType(Session("sessionContext").Baby.Id, Guid))) Or Not MCResults1.MCRBLObject.GenerateMCRsForBaby(CType(Session("sessionContext").Baby.Id, Guid), Messages) Then
                popupMessage(Response, "An error occured when recalculating MCRs." & Chr(10).ToString() & Chr(10).ToString() & "Details: " & Messages)
            End If

            Messages = String.Empty

            If Not MCResults1.CalcMCRs(Messages) Then
                popupMessage(Response, "An error occured when refreshing the MCRs data grid\n\nDetails: " & Messages)
            End If

            MCResults1.MCRBLObject.SetCurrentBaby(CType(Session("sessionContext").baby.id, Guid))
            BabyScreenForm1_ScreeningResultsSaved()

        End If

        Session("bMCREditMode") = False
        btnOverrideMCRs.Text = "Override MCRs"
        EnableOverrideMCRsButton()
        btnResetMCRs.Text = "Reset MCRs"
        ' After a reset or cancel the Reset button is hidden, unlike the view mode set by
        ' PrepareEditMCRMode(False).
        btnResetMCRs.Visible = False
        EditingUIEnabled = True
        pnlMCResults.Visible = True
        pnlMCROverride.Visible = False
        lblMostConcResults.Text = "Most Conclusive Results"
    End Sub

    'This subroutine and button is to override any false negatives or false positives in patients.
    Private Sub EnableOverrideMCRsButton()
        btnOverrideMCRs.Enabled = True
    End Sub

#End Region

    Private Sub btnResetMCRs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnResetMCRs.Click
        ResetMCRs()
    End Sub

    ''' <summary>
    ''' The inpatient dropdowns can only be changed while their override box is checked; an
    ''' unchecked set is reset on save.
    ''' </summary>
    Private Sub chkOverrideIP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOverrideIP.CheckedChanged
        ddlIPMCRHead.Enabled = chkOverrideIP.Checked
        ddlIPMCRLeft.Enabled = chkOverrideIP.Checked
        ddlIPMCRRight.Enabled = chkOverrideIP.Checked
    End Sub

    ''' <summary>
    ''' The outpatient dropdowns follow the same rule as the inpatient ones.
    ''' </summary>
    Private Sub chkOverrideOP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOverrideOP.CheckedChanged
        ddlOPMCRHead.Enabled = chkOverrideOP.Checked
        ddlOPMCRLeft.Enabled = chkOverrideOP.Checked
        ddlOPMCRRight.Enabled = chkOverrideOP.Checked
    End Sub
End Class
