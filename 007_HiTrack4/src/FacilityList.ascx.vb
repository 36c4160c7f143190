' Lists facilities in a paged grid where one row at a time can be selected; a selection enables
' the edit and add-equipment buttons, which open popup forms. The selection, facility name, grid
' index and page number live in ViewState between postbacks and are read back at the start of each
' Page_Load. The grid is fully bound only on the first request. On postbacks Page_Load sets
' DataSource to a fresh FacilityList data set, so the item command and paging handlers can read
' rows from its "Facility" table. BindGrid and the paging handler both finish with markVisibility,
' which ticks each row's checkbox from that row's visibility value.
Imports HiTrack_4.Common
Imports HiTrack_4.BusinessLayer
Imports HiTrack_4.SessionContext
Imports System.Collections.Generic
Imports System.Data.SqlDbType
Imports System.Diagnostics
Imports System.Web
Imports System.Web.UI.WebControls

Public Class FacilityList
    Inherits System.Web.UI.UserControl

    Protected WithEvents btnNew As System.Web.UI.WebControls.Button
    Protected WithEvents btnEdit As System.Web.UI.WebControls.Button
    Protected WithEvents btnAddEquip As System.Web.UI.WebControls.Button

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    End Sub
    Protected WithEvents grdFacility As System.Web.UI.WebControls.DataGrid
    Private designerPlaceholderDeclaration As System.Object
    Private m_Facility As Facility
    ''' <summary>
    ''' Selected facility id, name and grid row index, copied from ViewState in Page_Load. m_GridIdx
    ''' is -1 when nothing is selected.
    ''' </summary>
    Private m_SelectedFacilityId As Guid
    Private m_FacilityName As String
    Private m_GridIdx As Integer

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Session.Remove("Facility")
        m_Facility = GetBLObject("Facility", Session)
        If Not IsPostBack Then
            BindDropDownList()
        End If
        ' These values were stored by the item command and paging handlers during the previous
        ' postback.
        If Not IsNothing(ViewState("m_SelectedFacilityId")) Then _
            m_SelectedFacilityId = CType(ViewState("m_SelectedFacilityId"), Guid)
        If Not IsNothing(ViewState("m_FacilityName")) Then _
            m_FacilityName = CType(ViewState("m_FacilityName"), String)

        If Not IsNothing(ViewState("current_page")) Then _
            grdFacility.CurrentPageIndex = CType(ViewState("current_page"), Integer)
        If Not IsNothing(ViewState("m_GridIdx")) Then _
            m_GridIdx = CType(ViewState("m_GridIdx"), Integer) Else m_GridIdx = -1
        ' Binds on the first request only: binding again on a postback drops the posted select
        ' command. Later handlers still read DataSource as a DataSet with the "Facility" table.
        If Not IsPostBack Then
            BindGrid()
        Else
            grdFacility.DataSource = m_Facility.FacilityList()
        End If
    End Sub
    Private Sub BindDropDownList()
        Dim ds As DataSet = m_Facility.GetFacilityTypes
    End Sub
    Private Sub BindGrid()
        Dim ds As DataSet
        With grdFacility
            ds = m_Facility.FacilityList()
            .DataSource = ds
            .DataMember = "Facility"
            .DataKeyField = "id"
            ' DataBind throws an HttpException when the stored page index is past the last page,
            ' for example after rows were removed. The loop then moves the index back and binds
            ' again.
            Do
                Try
                    .DataBind()
                Catch ex As HttpException
                    ' With PageCount 3, index 5 is clamped to page 2 and index 3 steps back to 2.
                    ' Any other HttpException is rethrown.
                    If .CurrentPageIndex > .PageCount Then
                        .CurrentPageIndex = Math.Max(.PageCount - 1, 0)
                    ElseIf .CurrentPageIndex = .PageCount Then
                        .CurrentPageIndex -= 1
                    Else
                        Throw ex
                    End If
                    Continue Do
                End Try
                Exit Do
            Loop
            ' Restores the selected row from ViewState, and -1 clears any selection.
            If Not m_GridIdx = -1 Then
                .SelectedIndex = m_GridIdx
            Else
                .SelectedIndex = -1
            End If
        End With
        markVisibility()
    End Sub
    ''' <summary>
    ''' Needs DataSource to still be the DataSet. The grid's Items hold only the rows of the current
    ''' page.
    ''' </summary>
    Private Sub markVisibility()
        Dim ds As DataSet = grdFacility.DataSource
        Dim liLoop, liDsRow As Integer
        With grdFacility
            For liLoop = 0 To .Items.Count - 1
                ' Maps a page item to its data set row: item 3 on page 2 with PageSize 10 is row
                ' 23.
                liDsRow = liLoop + .CurrentPageIndex * .PageSize
                If CType(ds.Tables("Facility").Rows(liDsRow).Item("visibility"), Short) = 1 Then
                    ' A visibility of 1 ticks the checkbox at Controls(1) of the sixth cell, and
                    ' any other value clears it.
                    CType(.Items(liLoop).Cells(5).Controls(1), CheckBox).Checked = True
                Else
                    CType(.Items(liLoop).Cells(5).Controls(1), CheckBox).Checked = False
                End If
            Next
        End With
    End Sub
    Private Sub grdFacility_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.DataGridCommandEventArgs) Handles grdFacility.ItemCommand
        If e.CommandSource.CommandName = "SEL" Then
            ' Clicking the selected row again deselects it and clears the stored selection, so the
            ' next Page_Load restores no selection.
            If grdFacility.SelectedIndex = e.Item.ItemIndex Then
                CType(e.Item.FindControl("ImgBtnSelect"), ImageButton).ImageUrl = "../../Images/Clipboard.gif"
                grdFacility.SelectedIndex = -1
                btnEdit.Enabled = False
                btnAddEquip.Enabled = False
                With ViewState()
                    .Remove("m_FacilityName")
                    .Remove("m_GridIdx")
                    .Remove("m_SelectedFacilityId")
                End With
            Else
                Dim item As DataGridItem
                ' Resets every icon first, so only the newly chosen row shows the selected image.
                For Each item In grdFacility.Items
                    CType(item.FindControl("ImgBtnSelect"), ImageButton).ImageUrl = "../../Images/Clipboard.gif"
                Next
                CType(e.Item.FindControl("ImgBtnSelect"), ImageButton).ImageUrl = "../../Images/ClipboardSelected.gif"
                With grdFacility
                    .SelectedIndex = e.Item.ItemIndex
                    ' The name is read by its column, the id by position 0. DataSetIndex is
                    ' the absolute row, so this works on any page.
                    ViewState.Add("m_FacilityName", CType(.DataSource, DataSet).Tables("Facility").Rows(.SelectedItem.DataSetIndex).Item("party_name"))
                    ViewState.Add("m_GridIdx", .SelectedIndex)
                    ViewState.Add("m_SelectedFacilityId", CType(.DataSource, DataSet).Tables("Facility").Rows(.SelectedItem.DataSetIndex).Item(0))
                    enableButtons(True)
                End With
            End If
        End If
    End Sub
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ' Opens the facility form without an id, whereas the edit popup adds the selected id as
        ' fid.
        PopupWindow(Response, "Popups/AddEditFacility.aspx", _
                        "height=575,width=710,menubar=no,resizable=no,scrollbars=no,titlebar=yes,toolbar=no", _
                         "fmode=0&PersonType=htp", False)

    End Sub
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' Uses the id restored from ViewState in Page_Load, which was set when a row was selected.
        PopupWindow(Response, "Popups/AddEditFacility.aspx", _
            "height=575,width=710,menubar=no,resizable=no,scrollbars=no,titlebar=yes,toolbar=no", _
            "fmode=1&PersonType=htp&fid=" & Server.UrlEncode(m_SelectedFacilityId.ToString), False)
    End Sub
    Private Sub enableButtons(ByVal flag As Boolean)
        btnEdit.Enabled = flag
        btnAddEquip.Enabled = flag
    End Sub
    Private Sub grdFacility_PageIndexChanged(ByVal source As Object, ByVal e As System.Web.UI.WebControls.DataGridPageChangedEventArgs) _
            Handles grdFacility.PageIndexChanged
        With grdFacility
            ' Old item indexes point at rows of the previous page, so the selection is dropped and
            ' the buttons disabled before rebinding.
            .CurrentPageIndex = e.NewPageIndex
            .SelectedIndex = -1
            m_GridIdx = -1
            With ViewState()
                .Remove("m_FacilityName")
                .Remove("m_GridIdx")
                .Remove("m_SelectedFacilityId")
            End With
            enableButtons(False)
            ' Stores the page so Page_Load restores it on the next postback, before any binding.
            If Not IsNothing(ViewState("current_page")) Then
                ViewState("current_page") = e.NewPageIndex
            Else
                ViewState.Add("current_page", e.NewPageIndex)
            End If
            ' Binds the DataSource that Page_Load assigned on this postback.
            .DataBind()
        End With
        markVisibility()
    End Sub

    Private Sub btnAddEquip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddEquip.Click
        ' The name comes from ViewState, set at selection, and its apostrophes become backticks
        ' before URL encoding.
        PopupWindow(Response, "Popups/AddEditEquipment.aspx", _
                        "height=375,width=650,menubar=no,resizable=no,scrollbars=no,titlebar=yes,toolbar=no", _
                        "fid=" & Server.UrlEncode(m_SelectedFacilityId.ToString) & "&fn=" & Server.UrlEncode(m_FacilityName.Replace("'", "`")), False)
    End Sub
End Class
