' Lists one facility's equipment in a paged DataGrid and lets the user add, edit and delete
' entries through a small form beside it. Page_Load restores the facility from session and the
' page and selection from view state, then binds the grid on the first request or only reloads its
' data set on postbacks for the handlers to read. Selecting a row stores its ID, grid index and
' data set index in view state, and the Edit and Delete handlers use them on later postbacks. The
' Add button doubles as Apply: Edit switches its text, and the Add handler branches on it.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class Equipment
    Inherits System.Web.UI.UserControl

    ''' <summary>
    ''' Guid.Empty until the host sets FacilityId or Page_Load restores it from session.
    ''' </summary>
    Private m_FacilityId As Guid
    Private m_Equip As BusinessLayer.Equipment
    Private m_DataSetIdx As Integer   ' index into the dataset of the selected row
    Private m_EquipId As Integer      ' unique id key of the selected equipment 
    Private m_GridIdx As Integer      ' index into grid of the selected row
    ''' <summary>
    ''' Read from session in Page_Load and passed to ValidateSessionForPopUp by the Add and Edit
    ''' handlers.
    ''' </summary>
    Private sc As SessionContext

    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    'Do not delete or move it.
    Private designerPlaceholderDeclaration As Object

    <DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Copies each named view state entry into the grid page or a field. A missing entry gives page
    ''' 0 or -1, meaning nothing selected. Unknown names are ignored.
    ''' </summary>
    Private Sub GetViewState(ByVal ParamArray params As String())
        Dim i As Integer
        Dim s As StateBag

        For i = 0 To params.Length - 1
            If Not IsNothing(ViewState(params(i))) Then
                s = ViewState()
                Select Case params(i)
                    Case "current_page" : grdFacilityEquip.CurrentPageIndex = CInt(s("current_page"))
                    Case "m_DataSetIdx" : m_DataSetIdx = CInt(s("m_DataSetIdx"))
                    Case "m_EquipId" : m_EquipId = CInt(s("m_EquipId"))
                    Case "m_GridIdx" : m_GridIdx = CInt(s("m_GridIdx"))
                End Select
                s = Nothing
            Else
                Select Case params(i)
                    Case "current_page" : grdFacilityEquip.CurrentPageIndex = 0
                    Case "m_DataSetIdx" : m_DataSetIdx = -1
                    Case "m_EquipId" : m_EquipId = -1
                    Case "m_GridIdx" : m_GridIdx = -1
                End Select
            End If
        Next
    End Sub

    ''' <summary>
    ''' The facility comes from the host (FacilityId), kept per control in the session across
    ''' postbacks; the selection and page come back from view state before the grid is loaded.
    ''' The grid is bound on the first request and after a change: binding it again on a postback
    ''' drops the posted select command. A postback only reloads the rows its handlers read.
    ''' </summary>
    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        sc = CType(Session("sessionContext"), SessionContext)
        ' Session is read only when the host has not already set FacilityId in this request. The
        ' key includes Me.ID, so two instances on one page keep separate facilities.
        If m_FacilityId.Equals(Guid.Empty) AndAlso Session("m_FacilityId_" & Me.ID) IsNot Nothing Then
            m_FacilityId = CType(Session("m_FacilityId_" & Me.ID), Guid)
        End If
        ' This must run before LoadGrid, which reads CurrentPageIndex and m_GridIdx.
        GetViewState("current_page", "m_DataSetIdx", "m_EquipId", "m_GridIdx")
        If Not IsPostBack Then
            LoadGrid(True)
        Else
            ' Fresh data without DataBind: ItemCommand and Edit cast DataSource back to a DataSet
            ' and read its "Equipment" table.
            m_Equip = CType(Common.GetBLObject("Equipment", Session, m_FacilityId), BusinessLayer.Equipment)
            m_Equip.LoadData(m_FacilityId)
            grdFacilityEquip.DataSource = m_Equip.MyDataSet()
        End If
    End Sub

    Public Sub LoadGrid(ByVal first_time As Boolean)
        Try
            Dim myDataSet As DataSet
            Dim ddl As DropDownList

            ' The session entry with the same name GetBLObject is asked for is removed first.
            Session.Remove("Equipment")
            m_Equip = CType(Common.GetBLObject("Equipment", Session, m_FacilityId), BusinessLayer.Equipment)
            m_Equip.LoadData(m_FacilityId)

            ' The type list is filled only once; later calls leave its items as they are.
            If first_time Then
                ddl = ddlEquipType
                Common.SetupDropDownList(ddl, m_Equip.MyDataSet(), "Equipment_Type", "Equip_Type_Name", "ID", Nothing, Nothing)
                ddlEquipType = ddl
            End If

            myDataSet = m_Equip.MyDataSet()
            With grdFacilityEquip
                .DataSource = myDataSet
                .DataMember = "Equipment"
                .DataKeyField = "id"
                ' DataBind throws HttpException when CurrentPageIndex is past the last page. For
                ' example, deleting the only row on page index 2 of three leaves PageCount 2. The
                ' index equals PageCount, so it drops to 1 and binding is retried. An index beyond
                ' PageCount jumps to the last page. Any other HttpException is rethrown.
                Do
                    Try
                        .DataBind()
                        Exit Do
                    Catch exc As HttpException
                        If .CurrentPageIndex > .PageCount Then
                            .CurrentPageIndex = .PageCount - 1
                        ElseIf .CurrentPageIndex = .PageCount Then
                            .CurrentPageIndex = .CurrentPageIndex - 1
                        Else
                            Throw exc
                        End If
                    End Try
                Loop While True

                ' Reapplies the selection restored from view state; -1 leaves Edit and Delete
                ' disabled.
                If m_GridIdx <> -1 Then
                    .SelectedIndex = m_GridIdx
                    btnEquipEdit.Enabled = True
                    btnEquipDel.Enabled = True
                Else
                    btnEquipEdit.Enabled = False
                    btnEquipDel.Enabled = False
                End If
            End With
        Catch exc As Exception
            ' The full exception goes to the IIS log and partial output is cleared before the
            ' popup is written.
            With Response
                .AppendToLog(exc.ToString())
                .ClearContent()
            End With
            Common.PopupMessage(Response, "HI*TRACK received an exception from the Equipment object while trying to load the data grid. See IIS log for details.")
        End Try
    End Sub

    Public Property FacilityId() As Guid
        Get
            FacilityId = m_FacilityId
        End Get
        Set(ByVal Value As Guid)
            ' Stored per control ID so the value survives postbacks where the host does not set it
            ' again.
            Session("m_FacilityId_" & Me.ID) = Value
            m_FacilityId = Value
        End Set
    End Property

    Private Sub grdFacilityEquip_PageIndexChanged(ByVal source As Object, _
                                                  ByVal e As System.Web.UI.WebControls.DataGridPageChangedEventArgs) _
                                                  Handles grdFacilityEquip.PageIndexChanged
        ' Saved so GetViewState restores the page on the next request. The selection is cleared
        ' because grid indexes refer to rows of the old page.
        grdFacilityEquip.CurrentPageIndex = e.NewPageIndex
        If IsNothing(ViewState("current_page")) Then
            ViewState.Add("current_page", e.NewPageIndex)
        Else
            ViewState("current_page") = e.NewPageIndex
        End If
        btnEquipEdit.Enabled = False
        btnEquipDel.Enabled = False
        grdFacilityEquip.SelectedIndex = -1
        ' Binds the data source Page_Load assigned on this postback.
        grdFacilityEquip.DataBind()
    End Sub

    Private Sub grdFacilityEquip_ItemCommand(ByVal source As Object, _
                                             ByVal e As System.Web.UI.WebControls.DataGridCommandEventArgs) _
                                             Handles grdFacilityEquip.ItemCommand
        ' CommandSource is used late bound. Every row's image is reset before the clicked one is
        ' marked.
        If e.CommandSource.CommandName = "SEL" Then
            Dim item As DataGridItem
            For Each item In grdFacilityEquip.Items
                CType(item.FindControl("ImgBtnSelect"), ImageButton).ImageUrl = "../../Images/Clipboard.gif"
            Next
            CType(e.Item.FindControl("ImgBtnSelect"), ImageButton).ImageUrl = "../../Images/ClipboardSelected.gif"
            With grdFacilityEquip
                Dim st As DataSet = CType(.DataSource, DataSet)
                .SelectedIndex = e.Item.ItemIndex
                ' DataSetIndex maps the grid row to the data set row across pages. With ten rows a
                ' page, the third row of page index 1 has ItemIndex 2 and DataSetIndex 12. These
                ' values reach the fields only on the next request, through GetViewState.
                ViewState.Add("m_EquipId", st.Tables("Equipment").Rows(.SelectedItem.DataSetIndex)("ID"))
                ViewState.Add("m_GridIdx", .SelectedIndex)
                ViewState.Add("m_DataSetIdx", .SelectedItem.DataSetIndex)
                btnEquipEdit.Enabled = True
                btnEquipDel.Enabled = True
            End With
            ' A new selection leaves edit mode by clearing the form and restoring "Add".
            If txtEquipName.Text <> "" Then clearFlds()
        End If
    End Sub

    Private Sub btnEquipAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnEquipAdd.Click
        Dim Errmsg As String = String.Empty

        If Not Common.ValidateSessionForPopUp(False, sc, Response) Then
            Exit Sub
        End If

        Dim strEquipName As String = Common.Strip(txtEquipName.Text, Nothing)
        If strEquipName.Length = 0 Then
            Common.PopupMessage(Response, "Merge Source Name cannot be blank.")
            Exit Sub
        End If

        Dim file_location As String = Common.Strip(txtPath.Text, Nothing)
        ' Ensures a trailing separator, so "C:\data" becomes "C:\data\". An empty path stays
        ' empty, because LastIndexOf returns -1, which equals Length - 1.
        If file_location.LastIndexOf(IO.Path.DirectorySeparatorChar) <> file_location.Length - 1 Then
            file_location &= IO.Path.DirectorySeparatorChar
        End If

        Dim EqType As String = ""
        Dim ok As Boolean

        ' The button text selects the path: "Add" inserts with ID 0, and "Apply" modifies
        ' m_EquipId restored from view state.
        If btnEquipAdd.Text = "Add" Then
            ok = m_Equip.AddEquipment(0, CInt(ddlEquipType.SelectedValue), strEquipName, "", "", EqType, file_location, m_FacilityId, _
                                 CStr(Session("sessionContext").user.name), Errmsg)
        Else
            ' These resets run before the save, so they hold even when ModifyEquipment fails.
            btnEquipEdit.Enabled = False
            btnEquipDel.Enabled = False
            grdFacilityEquip.SelectedIndex = -1
            btnEquipCancel.Visible = False
            grdFacilityEquip.Visible = True
            ok = m_Equip.ModifyEquipment(m_EquipId, CInt(ddlEquipType.SelectedValue), strEquipName, "", "", EqType, file_location, m_FacilityId, _
                                    CStr(Session("sessionContext").user.name), Errmsg)
        End If
        If Not ok Then
            Common.PopupMessage(Response, Errmsg)
            Exit Sub
        End If
        ' Rebinds with the saved change; false keeps the drop-down's current items.
        LoadGrid(False)
        btnEquipAdd.Text = "Add"

        clearFlds()
    End Sub

    ''' <summary>
    ''' Empties the form and leaves edit mode by restoring the button text.
    ''' </summary>
    Private Sub clearFlds()
        txtEquipName.Text = ""
        txtPath.Text = ""
        ddlEquipType.SelectedIndex = -1
        btnEquipAdd.Text = "Add"
    End Sub

    ''' <summary>
    ''' Loads the selected row into the form and hides the grid. It turns the Add button into Apply,
    ''' so the next click modifies that row.
    ''' </summary>
    Private Sub btnEquipEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEquipEdit.Click

        If Not Common.ValidateSessionForPopUp(False, sc, Response) Then
            Exit Sub
        End If

        btnEquipDel.Enabled = False
        btnEquipEdit.Enabled = False
        btnEquipCancel.Visible = True
        grdFacilityEquip.Visible = False

        With CType(grdFacilityEquip.DataSource, DataSet).Tables("Equipment")
            ' Null columns become empty text.
            If .Rows(m_DataSetIdx).IsNull("EquipmentName") Then
                txtEquipName.Text = ""
            Else
                txtEquipName.Text = CType(.Rows(m_DataSetIdx)("EquipmentName"), String)
            End If

            If .Rows(m_DataSetIdx).IsNull("File_Location") Then
                txtPath.Text = ""
            Else
                txtPath.Text = CStr(.Rows(m_DataSetIdx)("File_Location"))
            End If

            ' The integer is assigned to SelectedValue and must match one of the ID values loaded
            ' from Equipment_Type.
            ddlEquipType.SelectedValue = CInt(.Rows(m_DataSetIdx)("Equipment_Type"))
        End With
        btnEquipAdd.Text = "Apply"
    End Sub

    Private Sub btnEquipDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEquipDel.Click
        ' This local re-reads the session context and shadows the field.
        Dim sc As SessionContext = CType(Session("sessionContext"), SessionContext)

        If Not Common.ValidateSessionForPopUp(False, sc, Response) Then
            Exit Sub
        End If

        Dim Errmsg As String = String.Empty

        ' Debug.Assert is checked only in debug builds.
        Debug.Assert(m_EquipId > 0, "EquipId must be > 0")

        If Not m_Equip.DeleteEquipment(m_EquipId, Errmsg) Then
            Common.PopupMessage(Response, Errmsg)
        Else
            btnEquipEdit.Enabled = False
            btnEquipDel.Enabled = False
            grdFacilityEquip.SelectedIndex = -1
            ' Reset before LoadGrid, and in view state for the next requests, so that the deleted
            ' row's grid index is not selected again.
            m_GridIdx = -1
            ViewState.Remove("m_GridIdx")
            LoadGrid(False)
        End If
    End Sub

    Private Sub btnEquipCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEquipCancel.Click
        btnEquipCancel.Visible = False
        ' LoadGrid then sets both buttons again from m_GridIdx.
        btnEquipDel.Enabled = True
        btnEquipEdit.Enabled = True
        LoadGrid(False)
        btnEquipAdd.Text = "Add"
        ' Clears the form filled by Edit and leaves edit mode.
        clearFlds()
    End Sub
End Class
