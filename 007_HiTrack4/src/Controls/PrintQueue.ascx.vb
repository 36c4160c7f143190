#Region " Namespaces "

Imports HiTrack_4.BusinessLayer
Imports System.Web.HttpContext
Imports System.Web.UI.WebControls

#End Region

Namespace Controls
''' <summary>
''' User control over the facility's pending-letter queue and letter history; its state across
''' postbacks lives in Session and in the grids' ViewState.
''' </summary>
Public Class PrintQueue
    Inherits System.Web.UI.UserControl

#Region " Windows Form Designer generated code "

    'This call is required by the Windows Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    'NOTE: The following procedure is required by the Web Form Designer
    'Do not modify it using the code editor.
    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region


#Region " Page Event Handlers "

    Private sc As SessionContext

    ''' <summary>
    ''' Values double as tab indexes for TabPages and tsBabyLetters, so their order must match the
    ''' tab order in the markup.
    ''' </summary>
    Public Enum LetterTabs
        PendingLetters = 0
        LetterHistory
    End Enum

    Private m_DefaultTab As LetterTabs

    Private m_LetterGenerator As LetterGenerator

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sc = CType(Session("SessionContext"), SessionContext)
        grdHistory.AutoGenerateColumns = False
        grdPending.AutoGenerateColumns = False
        ' Heights go in as style attributes: Mono's DataGrid can't reload a changed ControlStyle from view state.
        grdHistory.Style("height") = "0px"
        grdPending.Style("height") = "0px"
        m_LetterGenerator = sc.Facility.LetterGen

        If Not IsPostBack Then
            ' Clearing the remembered sorts makes the first click on any column sort ascending.
            Session.Remove("LastHistorySort")
            Session.Remove("LastPendingSort")
            ' Default history window is the last 90 days, e.g. a first load on 1 March starts the
            ' filter on 1 December.
            HistoryStartDate.CalendarDate = Date.Today.AddDays(-90)
            HistoryEndDate.CalendarDate = Date.Today
            ' Paging and sorting read the range from Session, not from the date boxes.
            Session("LetterHistoryStartDate") = HistoryStartDate.CalendarDate
            Session("LetterHistoryEndDate") = HistoryEndDate.CalendarDate
            BindDataSets()
            ' DefaultTab only takes effect on the first load, so the host must set it before this
            ' control's Load runs.
            TabPages.SelectedIndex = m_DefaultTab
        Else
            EnableButtons()
        End If

        'Check user's access and restrictions
        If sc.User.AllowUserToAddRecords = True Then
            Me.btnProcessHistory.Visible = True
            Me.btnProcessPending.Visible = True
        Else
            Me.btnProcessHistory.Visible = False
            Me.btnProcessPending.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Items holds only the rows of the grid's current page when paging is on.
    ''' </summary>
    Public Function getLetterCountString() As String
        Return Me.grdPending.Items.Count.ToString
    End Function

    Public Property DefaultTab() As LetterTabs
        Get
            Return m_DefaultTab
        End Get
        Set(ByVal Value As LetterTabs)
            m_DefaultTab = Value
        End Set
    End Property
#End Region

#Region " Private Bind Procs "

    Private Sub BindDataSets()
        Dim sc As SessionContext = CType(Session("SessionContext"), SessionContext)
        Dim babyid As Guid = sc.Baby.Id
        Dim hasSpecialLetters As Boolean = False
        Dim numSpecialHits As Integer = 0

        'Bind pending letters grid!
        Me.grdPending.DataSource = m_LetterGenerator.PendingLetters("F"c, sc.Facility.Id, sc.Facility.Id, hasSpecialLetters, numSpecialHits, BusinessLayer.Common.DATE_NULL, BusinessLayer.Common.DATE_NULL)
        ' This key is what PendingLetterStateChange and letterIDList receive for each row.
        Me.grdPending.DataKeyField = "Letter_Copy_id"
        Me.grdPending.DataMember = "procPendingLetters"
        Me.grdPending.DataBind()
        Me.grdPending.Visible = True
        ' The Individual Dx option needs both special letters in the queue and report access; the
        ' click handler only reads it while enabled.
        If hasSpecialLetters AndAlso sc.User.AllowUserToViewReports = True Then
            Me.cbxIncludeIndDx.Enabled = True
        Else
            Me.cbxIncludeIndDx.Enabled = False
        End If

        'Bind History grid!
        bindDsHistory()

        'Reset heights!

        Me.PanelTabStrip.Height = 0
        Me.TabPages.Height = 0
        Me.grdHistory.Style("height") = "0px"
        Me.grdPending.Style("height") = "0px"
        Me.panelBabyLetters.Height = 0

        'Reset the enable and disabled buttons, in case any are added.
        EnableButtons()

    End Sub

    Private Sub bindDsHistory()

        Dim sDate As Date = Session("LetterHistoryStartDate")
        Dim edate As Date = Session("LetterHistoryEndDate")

        ' The date arguments come from Session, so paging and sorting keep using the last accepted
        ' filter.
        Me.grdHistory.DataSource = m_LetterGenerator.LetterHistory("F", sc.Facility.Id, sDate, edate).Tables(0)
        Me.grdHistory.DataKeyField = "Letter_Copy_letter_id"
        Me.grdHistory.DataMember = "Letter_History"
        Me.grdHistory.DataBind()
        Me.grdHistory.Visible = True
        ' Must run after DataBind, because binding recreates the row controls this pass adjusts.
        processHistoryGrid()
    End Sub

#End Region

#Region " Helper Methods "

    Private Sub processHistoryGrid()
        Dim dscheck As CheckBox
        Dim pendingLetterArchive As Boolean = False
        Dim pendingDeceased As Boolean = False
        For Each Item As DataGridItem In Me.grdHistory.Items
            ' The deceased flag takes precedence: the resend checkbox is hidden as well as
            ' cleared, so the row cannot be queued.
            If Item.Cells(12).Text = "Y" Then
                CType(Item.Cells(0).FindControl("missFileIco"), Image).Visible = True
                CType(Item.Cells(0).FindControl("missFileIco"), Image).ImageUrl = "../../Images/BabyDeceased.gif"
                dsCheck = CType(Item.Cells(7).FindControl("cbPending"), CheckBox)
                dsCheck.Checked = False
                dsCheck.Visible = False
                pendingDeceased = True
            ElseIf Item.Cells(8).Text = "N" Then
                CType(Item.Cells(0).FindControl("missFileIco"), Image).Visible = True
                CType(Item.Cells(0).FindControl("missFileIco"), Image).ImageUrl = "../../Images/fileMissed.ico"
                dsCheck = CType(Item.Cells(7).FindControl("cbPending"), CheckBox)
                dsCheck.Checked = False
                pendingLetterArchive = True
            End If
        Next
        ' The warnings reflect only the rows on the current page.
        Me.pnlArchiveWarning.Visible = pendingLetterArchive
        Me.pnlDeceasedWarning.Visible = pendingDeceased

    End Sub

#End Region


#Region " Process Letters after verify "

    ' Updated for fix of: Cannot add letters back to the History tab
    Private Sub btnProcessHistory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnProcessHistory.Click
        Dim sc As SessionContext = CType(Session("SessionContext"), SessionContext)
        Dim idx As Long
        Dim somethingChecked As Boolean = False
        Dim strError As String = String.Empty
        Dim LetterDate As Date
        Dim LetterID As Guid

        For idx = 0 To Me.grdHistory.Items.Count - 1
            Try
                ' Position-based lookup: the checkbox must stay the second control in column 6.
                Dim chkBox As CheckBox = CType(Me.grdHistory.Items(idx).Cells(6).Controls(1), CheckBox)
                If chkBox.Checked = True Then
                    LetterID = New Guid(Me.grdHistory.Items(idx).Cells(7).Text)
                    ' Non-GUID or non-date text throws here and is caught below, so one bad row
                    ' does not stop the others.
                    LetterDate = Convert.ToDateTime(Me.grdHistory.Items(idx).Cells(4).Text)

                    m_LetterGenerator.AddResendLetter(LetterID, LetterDate, sc.Facility.Id)
                    somethingChecked = True
                End If
            Catch ex As Exception
                strError = strError & "Letter " & Me.grdHistory.Items(idx).Cells(1).Text & " produced an error:" & ex.Message
            End Try
        Next

        If strError <> "" Then
            Common.PopupMessage(Response, strError)
        End If

        ' somethingChecked is set only after AddResendLetter succeeds, so if every checked row
        ' fails, both popups appear and UpdateResendLetter is skipped.
        If Not somethingChecked Then
            Common.PopupMessage(Response, "No letters to process!")
        Else
            m_LetterGenerator.UpdateResendLetter()

            'rebind pending letters
            BindDataSets()

            tsBabyLetters.SelectedIndex = LetterTabs.PendingLetters
        End If

    End Sub

    Private Sub btnProcessPending_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnProcessPending.Click
        'Call sproc on Pending_Letter table for each Selected row.  If Map, then run report to gen map file, and add to PrintList!
        Dim idx As Long
        Dim rgLetters As New ArrayList
        Dim rgRTF As New ArrayList
        Dim letterIDList As New Hashtable
        Dim errorMsg As String = String.Empty
        Dim bSomethingChecked As Boolean = False
        Dim cnt As Integer = 0
        Dim letterFormat As String = "RTF"
        Dim isRelatedLetter As Boolean
        Dim linkedLetterID As Guid
        Dim trigger As LetterGenerationTriggerAction
        Dim letterID As Guid

        'Check each row to see if the NewState radiobutton is selected 
        For idx = 0 To Me.grdPending.Items.Count - 1
            Dim rb As RadioButtonList = CType(Me.grdPending.Items(idx).Cells(6).Controls(1), RadioButtonList)

            ' Never-print is saved at once, before generation and confirmation; btnNo_Click does
            ' not undo it.
            If rb.Items(2).Selected = True Then
                ' Case (1) This letter is marked for Never Print
                m_LetterGenerator.PendingLetterStateChange(Me.grdPending.DataKeys(idx), "N")
                bSomethingChecked = True
                ' Counted but added to neither list, so a submit with only never-print rows takes
                ' the rebind path instead of generation.
                cnt = cnt + 1
            Else
                ' Cases: (2) This letter is completed and ready to print, this might be part of an 
                ' (2) Detail-type letter and thus have a ParentLetterID set
                ' Case (3) this user chose "detail-letters" option and set id=ParentLetterID in a temp table to Y

                ' SessionContext should be set in the web page or user control page_load
                If grdPending.Items(idx).Cells(16).Text.Trim = "" OrElse grdPending.Items(idx).Cells(16).Text.Trim = "&nbsp;" Then
                    ' There is no valid informatin in the Parent_Letter_ID column, thus this is not a detail-letter
                    isRelatedLetter = False
                Else
                    ' Non-GUID text throws here uncaught; this value is only a marker and is
                    ' replaced on the next GUID read.
                    letterID = New Guid(Me.grdPending.Items(idx).Cells(16).Text)
                    isRelatedLetter = True
                End If

                ' Get the format.
                If grdPending.Items(idx).Cells(15).Text.Trim = "" OrElse grdPending.Items(idx).Cells(15).Text.Trim = "&nbsp;" Then
                    letterFormat = "RTF"
                Else
                    letterFormat = grdPending.Items(idx).Cells(15).Text.Trim
                End If

                ' Verify that this letter is not in done for a trigger
                letterID = New Guid(Me.grdPending.Items(idx).Cells(0).Text)
                If Not isRelatedLetter Then
                    If rb.Items(0).Selected = True Then
                        ' Case (2) do a letters in this queue will be printed, may include child-letters
                        If cbxIncludeIndDx.Enabled AndAlso cbxIncludeIndDx.Checked Then
                            ' Case(2a) ID the case where the letter is a trigger for an action while printing
                            ' if the nav action is Individual Dx, pop up this report
                            trigger = m_LetterGenerator.CheckForTriggerAction(New Guid(Me.grdPending.Items(idx).Cells(9).Text))

                            If Not trigger Is Nothing Then
                                ' Only navigation action 2006 opens the Individual Dx report;
                                ' other triggers are ignored here.
                                If trigger.Navigation_Action_ID = 2006 Then
                                    ' Case(2a) popup report and then proceed
                                    linkedLetterID = New Guid(Me.grdPending.Items(idx).Cells(10).Text)
                                    Common.PopUpIndividualDxReport(linkedLetterID, sc.Facility.Id, sc.Facility.Name, Response)
                                    trigger = Nothing
                                End If
                            End If
                        End If

                        ' Case (2) the balance of this case
                        rgLetters.Add(letterID)
                        ' Index-1 rows only fill letterIDList and are not counted, so a submit
                        ' with only those rows rebinds without generating.
                        cnt = cnt + 1
                    ElseIf rb.Items(1).Selected = True Then
                        ' Case (3) use Me.grdPending.DataKeys(idx) to set Pending_Letter.Parent_Letter_ID to 'Y'
                        ' And create a new letter of type letterID, should follow similar logic to detail
                        letterIDList.Add(Me.grdPending.DataKeys(idx), Me.grdPending.DataKeys(idx))
                    End If
                ElseIf letterFormat = "RTF" AndAlso rb.Items(0).Selected Then
                    ' For a Detail Letter, if it is RTF, we will include it with rest of print job, otherwise launch it independently
                    If m_LetterGenerator.RTFMode Then
                        ' rgLetters holds the format that matches RTFMode and rgRTF holds the
                        ' other one; DOCX below is the mirror image. A detail letter in any other
                        ' format is skipped.
                        rgLetters.Add(letterID)
                    Else
                        rgRTF.Add(letterID)
                    End If
                    cnt = cnt + 1   'Needed to keep track of number of letters processed for this facility...not for user
                ElseIf letterFormat = "DOCX" AndAlso rb.Items(0).Selected Then
                    If m_LetterGenerator.RTFMode Then
                        rgRTF.Add(letterID)
                    Else
                        rgLetters.Add(letterID)
                    End If
                    cnt = cnt + 1   'Needed to keep track of number of letters processed for this facility...not for user
                End If
            End If
        Next

        ' Processing
        If cnt = 0 OrElse (rgLetters.Count = 0 AndAlso rgRTF.Count = 0) Then
            ' Nothing was selected 
            BindDataSets()
        Else
            'Generate letters
            Common.GenerateAndLaunchSelectedLetters(Response, sc.Facility.Id, False, rgLetters, rgRTF, m_LetterGenerator.RTFMode, letterIDList, m_LetterGenerator, Guid.Empty)

            'Show veryify buttons
            Me.grdPending.Enabled = False
            ' The grid is not rebound while awaiting Yes or No, so btnYes_Click reads the same
            ' rows and choices that were just generated.
            Me.panelVerifyPrint.Visible = True
            Me.panelHelperButtons.Visible = False

        End If
    End Sub

    Private Sub btnNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNo.Click
        ' Do not mark any of the skipped letters print left checked for the next print process
        ' but reload the history and pending grids only
        Me.panelVerifyPrint.Visible = False
        Me.panelHelperButtons.Visible = True
        Me.grdPending.Enabled = True
        BindDataSets()
    End Sub

    Private Sub btnYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYes.Click
        Dim idx As Long

        'Check each row to see if the NewState radiobutton is selected 
        For idx = 0 To Me.grdPending.Items.Count - 1
            Dim rb As RadioButtonList = CType(Me.grdPending.Items(idx).Cells(6).Controls(1), RadioButtonList)
            ' Only index-0 rows are marked printed; index-1 rows stay pending.
            If rb.Items(0).Selected = True Then
                m_LetterGenerator.PendingLetterStateChange(Me.grdPending.DataKeys(idx), "Y")
            End If
        Next

        Me.grdPending.Enabled = True
        BindDataSets()
        Me.panelVerifyPrint.Visible = False
        Me.panelHelperButtons.Visible = True
        ' After confirmation, the view moves to history, where the printed letters now appear.
        Me.tsBabyLetters.SelectedIndex = LetterTabs.LetterHistory

    End Sub


#End Region

#Region " History Grid Toolbar "

    Private Sub btnHistoryReload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHistoryReload.Click
        'Check if datebox value is a valid date 
        Dim strError As String = ""
        checkDates(strError)
        If strError <> "" Then
            Common.PopupMessage(Response, strError)
        Else
            ' IIf evaluates both arguments, so CalendarDate is read even when the box is empty; an
            ' empty box is stored as 1 Jan 1000.
            Session("LetterHistoryStartDate") = IIf(Me.HistoryStartDate.IsEmpty, New Date(1000, 1, 1), Me.HistoryStartDate.CalendarDate)
            Session("LetterHistoryEndDate") = IIf(Me.HistoryEndDate.IsEmpty, New Date(1000, 1, 1), Me.HistoryEndDate.CalendarDate)
            ' A new filter can yield fewer pages, and DataBind throws if CurrentPageIndex is past
            ' the last page.
            grdHistory.CurrentPageIndex = 0
            bindDsHistory()
            EnableButtons()
        End If

    End Sub

    Private Sub checkDates(ByRef strError As String)
        If Not HistoryStartDate.IsEmpty Then
            If Not HistoryStartDate.IsFullDate Then
                strError &= "The start date is not valid! \r\n"
            Else
                If HistoryStartDate.CalendarDate > Date.Today Then
                    strError &= "The start date should not be later than today's date! \r\n"
                End If
            End If
        End If

        If Not HistoryEndDate.IsEmpty Then
            If Not HistoryEndDate.IsFullDate Then
                strError &= "The end date is not valid! \r\n"
            Else
                If HistoryEndDate.CalendarDate > Date.Today Then
                    strError &= "The end date should not be later than today's date! \r\n"
                End If
            End If
        End If

        ' The order check runs only when both boxes hold full dates; an empty box skips it.
        If HistoryStartDate.IsFullDate AndAlso HistoryEndDate.IsFullDate Then
            If HistoryStartDate.CalendarDate > HistoryEndDate.CalendarDate Then
                strError &= "The start date should not be later than the end date! \r\n"
            End If
        End If
    End Sub

#End Region

#Region "Button Verifications "

    Private Sub EnableButtons()
        Me.btnProcessPending.Enabled = (Me.grdPending.Items.Count > 0)
        Me.btnProcessHistory.Enabled = (Me.grdHistory.Items.Count > 0)
    End Sub

#End Region

#Region " History Grid Event Handlers "

    Private Sub grdHistory_PageIndexChanged(ByVal source As System.Object, ByVal e As System.Web.UI.WebControls.DataGridPageChangedEventArgs) Handles grdHistory.PageIndexChanged
        grdHistory.CurrentPageIndex = e.NewPageIndex
        bindDsHistory()
    End Sub

    Private Sub grdHistory_SortCommand(ByVal source As System.Object, ByVal e As System.Web.UI.WebControls.DataGridSortCommandEventArgs) Handles grdHistory.SortCommand

        Dim sc As SessionContext = CType(Session("SessionContext"), SessionContext)
        Dim babyid As Guid = sc.Baby.Id
        Dim dvSort As System.Data.DataView
        Dim strSort As String = " asc"
        Dim sDate As Date = Session("LetterHistoryStartDate")
        Dim edate As Date = Session("LetterHistoryEndDate")

        ' Sorting queries again with the stored range instead of reusing the bound data.
        dvSort = New System.Data.DataView(m_LetterGenerator.LetterHistory("F", sc.Facility.Id, sDate, edate).Tables(0))

        If Not Session("LastHistorySort") Is Nothing Then
            ' The stored value is "expression asc" or "expression desc". Clicking the same column
            ' flips asc to desc; desc, or a different column, gives asc.
            Dim sa() As String = Session("LastHistorySort").ToString.Split(" "c)
            If sa(0).ToLower = e.SortExpression.ToLower Then
                If sa(1) = "asc" Then strSort = " desc"
            End If
        End If

        dvSort.Sort = e.SortExpression & strSort
        Session("LastHistorySort") = dvSort.Sort

        ' Bind History grid!
        Me.grdHistory.DataSource = dvSort
        Me.grdHistory.DataKeyField = "Letter_Copy_letter_id"
        Me.grdHistory.DataBind()
        Me.grdHistory.Visible = True
        ' Re-applies icons and warnings, which binding discarded.
        processHistoryGrid()

    End Sub

#End Region

#Region " Pending Grid Event Handlers "

    Private Sub grdPending_SortCommand(ByVal source As System.Object, ByVal e As System.Web.UI.WebControls.DataGridSortCommandEventArgs) Handles grdPending.SortCommand

        Dim sc As SessionContext = CType(Session("SessionContext"), SessionContext)
        Dim babyid As Guid = sc.Baby.Id
        Dim dvSort As System.Data.DataView
        Dim strSort As String = " asc"
        Dim hasSpecialLetters As Boolean = False
        Dim numSpecialHits As Integer = 0

        ' The table name must match the DataMember used in BindDataSets.
        dvSort = New System.Data.DataView(m_LetterGenerator.PendingLetters("F"c, sc.Facility.Id, sc.Facility.Id, hasSpecialLetters, numSpecialHits, BusinessLayer.Common.DATE_NULL, BusinessLayer.Common.DATE_NULL).Tables("procPendingLetters"))
        If Not Session("LastPendingSort") Is Nothing Then
            Dim sa() As String = Session("LastPendingSort").ToString.Split(" "c)
            If sa(0).ToLower = e.SortExpression.ToLower Then
                If sa(1) = "asc" Then strSort = " desc"
            End If
        End If

        dvSort.Sort = e.SortExpression & strSort
        Session("LastPendingSort") = dvSort.Sort

        ' Sorting returns to the first page.
        grdPending.CurrentPageIndex = 0
        ' Bind Pending grid!
        Me.grdPending.DataSource = dvSort
        Me.grdPending.DataKeyField = "Letter_Copy_id"
        Me.grdPending.DataBind()
        Me.grdPending.Visible = True

    End Sub

    Private Sub btnAllNeverPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllNeverPrint.Click
        SetChecks(2)

    End Sub

    ''' <summary>
    ''' Sets the same radio index on every row of the current page; btnProcessPending_Click reads
    ''' indexes 0, 1 and 2 as the row's choice.
    ''' </summary>
    Private Sub SetChecks(ByVal which_one As Integer)
        Dim idx As Long
        For idx = 0 To Me.grdPending.Items.Count - 1
            Dim rb As RadioButtonList = CType(Me.grdPending.Items(idx).Cells(6).Controls(1), RadioButtonList)
            rb.SelectedIndex = which_one
        Next

    End Sub


    Private Sub btnAlltoPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlltoPrint.Click
        SetChecks(0)
    End Sub

    Private Sub btnResetPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetPrint.Click
        SetChecks(1)
    End Sub

#End Region

End Class
End Namespace
