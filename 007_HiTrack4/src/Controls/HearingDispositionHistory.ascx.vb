' Shows a baby's hearing disposition history in a grid and lets the user pick the most conclusive
' outcome for the left ear, the right ear and the sound field from three drop-down lists. On the
' first request, BindDataSets fills the grid and the lists, preselects the stored outcome ids and
' re-saves when a side with choices has no valid stored id. Clicking a row's image button toggles
' that row's selection, swaps its icon and raises ItemSelected or ItemUnselected. The save button
' writes the three chosen ids through BLMCrs, updates the protocol state and rebinds.
Imports System.Web.UI.WebControls
Imports HiTrack_4.BusinessLayer

Namespace Controls
Public Class HearingDispositionHistory
    Inherits System.Web.UI.UserControl

    ''' <summary>
    ''' Fetched again on every Page_Load for the baby's responsible facility, so BindDataSets,
    ''' ReBind and SaveMCOs work only after Page_Load has run.
    ''' </summary>
    Private BLMCrs As MostConclusiveResults
    Private WithEvents myProtEngine As BabyTransitions
    ''' <summary>
    ''' Raised only from dgHDHistory_ItemCommand.
    ''' </summary>
    Public Event ItemSelected()
    Public Event ItemUnselected()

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

    Private currentContext As SessionContext

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A SessionContext with Baby, Facility and User set must already be in session; if it is
        ' missing, the member access below throws.
        Dim context As SessionContext = DirectCast(Session("SessionContext"), SessionContext)
        BLMCrs = Common.GetBLObject("MCResults", Session, context.Baby.ResponsibleFacility.Id)
        myProtEngine = Common.GetBLObject("BabyTransitions", Session, context.Facility.Id)
        ' Binding happens only on the first request, so on postbacks the grid and the lists keep
        ' their state and the user's choices until a save or ReBind.
        If Not IsPostBack Then
            Me.BindDataSets()
        End If
        If context.User.AllowUserToEditRecords Then
            btnSaveMC.Visible = True
            ddlLeft_MC.Enabled = True
            ddlRight_MC.Enabled = True
            ddlSF_MC.Enabled = True
            ' Each change in a list calls the client function enablesavemc.
            ddlLeft_MC.Attributes.Add("onchange", "enablesavemc();")
            ddlRight_MC.Attributes.Add("onchange", "enablesavemc();")
            ddlSF_MC.Attributes.Add("onchange", "enablesavemc();")
        Else
            btnSaveMC.Visible = False
            ddlLeft_MC.Enabled = False
            ddlRight_MC.Enabled = False
            ddlSF_MC.Enabled = False
        End If

    End Sub

    Public Sub ReBind()
        Me.BindDataSets()
    End Sub

    Public ReadOnly Property SelectedID() As Guid
        Get
            ' Returns Nothing when no row is selected, which for a Guid gives Guid.Empty.
            If dgHDHistory.SelectedIndex = -1 Then
                Return Nothing
            Else
                ' DataKeys holds the "id" column values, because BindDataSets sets DataKeyField
                ' before DataBind.
                Return CType(dgHDHistory.DataKeys(dgHDHistory.SelectedIndex), Guid)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Resets the selection and every row icon without raising ItemUnselected.
    ''' </summary>
    Public Sub ClearSelected()
        dgHDHistory.SelectedIndex = -1
        For Each li As DataGridItem In dgHDHistory.Items
            CType(li.FindControl("ImgBtnSelect"), ImageButton).ImageUrl = "../../Images/Clipboard.gif"
        Next
    End Sub

    Private Sub BindDataSets()
        Dim context As SessionContext = DirectCast(Session("SessionContext"), SessionContext)
        Dim myEngine As BusinessLayer.HearingDisposition = Common.GetBLObject("HearingDisposition", Session)
        Dim allEventDS As DataSet = myEngine.HearingDispositionHistory(context.Baby.Id)

        'Since I changed how dispositions get ordered (in the stored procedure),
        'the datagrid loses relative (to the datasource) source order, so I copied
        'this dataset. Later on, when I update the  current active status, given 
        'combination it ends up changing the 6th or 8th dispositions in the datagrid
        'I wanted it to change the last (1st in sorted view here) rows in the ds
        Session("Hearing_Disposition_History_dataset") = allEventDS

        ' A style attribute: Mono's DataGrid can't reload a changed ControlStyle from view state.
        dgHDHistory.Style("height") = "0px"
        dgHDHistory.DataSource = allEventDS
        dgHDHistory.DataKeyField = "id"
        dgHDHistory.DataBind()
        ' After a fresh bind, an old index could point at a different record, so the selection is
        ' dropped.
        dgHDHistory.SelectedIndex = -1

        ddlLeft_MC.DataValueField = "id"
        ddlLeft_MC.DataTextField = "mc_display"
        ddlSF_MC.DataValueField = "id"
        ddlSF_MC.DataTextField = "mc_display"
        ddlRight_MC.DataValueField = "id"
        ddlRight_MC.DataTextField = "mc_display"

        ' Each list gets its own source, keyed by the side letters L, S and R.
        ddlLeft_MC.DataSource = myEngine.GetMostConclusiveDataSource("L").DefaultView
        ddlSF_MC.DataSource = myEngine.GetMostConclusiveDataSource("S").DefaultView
        ddlRight_MC.DataSource = myEngine.GetMostConclusiveDataSource("R").DefaultView
        ddlLeft_MC.DataBind()
        ddlSF_MC.DataBind()
        ddlRight_MC.DataBind()

        ' Must be called before the three Selected...ID reads so that they refer to this baby.
        BLMCrs.SetCurrentBaby(context.Baby.Id)
        Dim left_id, right_id, sf_id As Guid
        left_id = BLMCrs.SelectedDispositionLeftID
        right_id = BLMCrs.SelectedDispositionRightID
        sf_id = BLMCrs.SelectedDispositionSoundFieldID
        ' An id missing from its freshly bound list is cleared for that side only, which forces the
        ' re-save below; any other failure in the Try clears all three ids.
        Try
            If Not left_id.Equals(Guid.Empty) Then
                If ddlLeft_MC.Items.FindByValue(left_id.ToString) Is Nothing Then left_id = Guid.Empty Else ddlLeft_MC.SelectedValue = left_id.ToString
            End If
            If Not right_id.Equals(Guid.Empty) Then
                If ddlRight_MC.Items.FindByValue(right_id.ToString) Is Nothing Then right_id = Guid.Empty Else ddlRight_MC.SelectedValue = right_id.ToString
            End If
            If Not sf_id.Equals(Guid.Empty) Then
                If ddlSF_MC.Items.FindByValue(sf_id.ToString) Is Nothing Then sf_id = Guid.Empty Else ddlSF_MC.SelectedValue = sf_id.ToString
            End If
        Catch ex As Exception
            left_id = Guid.Empty : right_id = Guid.Empty : sf_id = Guid.Empty
        End Try
        ' Re-saves when any side has items but no valid id. For example, if the stored left id is
        ' not among three left items, left_id becomes empty, SaveMCOs stores whichever left item
        ' the list now shows, and the user is asked to choose.
        If (left_id.Equals(Guid.Empty) AndAlso ddlLeft_MC.Items.Count > 0) OrElse _
          (right_id.Equals(Guid.Empty) AndAlso ddlRight_MC.Items.Count > 0) OrElse _
          (sf_id.Equals(Guid.Empty) AndAlso ddlSF_MC.Items.Count > 0) Then
            SaveMCOs(context.Baby.Id)
            Common.PopupMessage(Response, "Please make selections for most conclusive outcomes.")
        End If
    End Sub

    Private Sub dgHDHistory_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.DataGridCommandEventArgs) Handles dgHDHistory.ItemCommand
        ' Clicking the row that is already selected unselects it, so the same button both selects
        ' and clears.
        If e.CommandSource.CommandName = "SEL" Then
            If dgHDHistory.SelectedIndex = e.Item.ItemIndex Then
                CType(e.Item.FindControl("ImgBtnSelect"), ImageButton).ImageUrl = "../../Images/Clipboard.gif"
                dgHDHistory.SelectedIndex = -1
                RaiseEvent ItemUnselected()
            Else
                ' All icons are reset first, so only the newly selected row shows the selected
                ' image.
                For Each li As DataGridItem In dgHDHistory.Items
                    CType(li.FindControl("ImgBtnSelect"), ImageButton).ImageUrl = "../../Images/Clipboard.gif"
                Next
                CType(e.Item.FindControl("ImgBtnSelect"), ImageButton).ImageUrl = "../../Images/ClipboardSelected.gif"
                dgHDHistory.SelectedIndex = e.Item.ItemIndex
                RaiseEvent ItemSelected()
            End If
        End If
    End Sub

    Private Sub btnSaveMC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveMC.Click
        Dim baby As SessionContext = DirectCast(Session("SessionContext"), SessionContext)
        SaveMCOs(baby.Baby.Id)

        Dim wasMantra As Boolean = False
        Try
            ' If the protocol update fails, the outcomes are already saved; only the error popup
            ' differs, and the rebind below runs either way.
            Common.updateProtocol(Session, wasMantra, True)
            Common.PopupMessage(Response, "Most Conculsive Outcomes were saved successfully.")
        Catch ex As Exception
            Common.PopupMessage(Response, "There was an internal error when updating the baby's protocol state. Details: " + ex.Message)
        End Try

        BindDataSets()
        hidRefreshRATs.Value = baby.Baby.Id.ToString
    End Sub

    Private Sub SaveMCOs(ByVal baby_id As Guid)
        ' These Guids start as Guid.Empty, so a side whose list has no items is saved as
        ' Guid.Empty.
        Dim leftResultId, rightResultId, sfResultId As Guid

        If ddlLeft_MC.Items.Count > 0 Then
            ' New Guid throws if the selected value is not a Guid string.
            leftResultId = New Guid(ddlLeft_MC.SelectedValue.ToString)
        End If
        If ddlRight_MC.Items.Count > 0 Then
            rightResultId = New Guid(ddlRight_MC.SelectedValue.ToString)
        End If
        If ddlSF_MC.Items.Count > 0 Then
            sfResultId = New Guid(ddlSF_MC.SelectedValue.ToString)
        End If

        ' The last two arguments are always passed as Guid.Empty here.
        BLMCrs.UpdateSelectedHearingDisposition(baby_id, leftResultId, rightResultId, sfResultId, Guid.Empty, Guid.Empty)
    End Sub

End Class
End Namespace
