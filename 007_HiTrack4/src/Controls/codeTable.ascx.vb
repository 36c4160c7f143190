' Shows a code table as a sortable, selectable grid inside a user control and lets the user edit,
' delete or reload its rows. A hosting page calls InitializeDataSource with a table name and
' title. These are kept in session under keys ending in this control's ClientID, so several
' instances on one page keep separate state. The loaded DataSet is cached the same way, so sorting
' rebinds without another fetch. Selecting a row enables Edit and Delete. A change to a hidden
' field in the browser posts back through btnRefresh, which reloads the table and raises
' RefreshOccured.
Imports Microsoft.VisualBasic
Imports System.Web.UI.WebControls
Imports System.Web.UI


Namespace Controls
Public Class codeTable
    Inherits System.Web.UI.UserControl

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub
    ''' <summary>
    ''' Fetched by name through GetBLObject. It can still be Nothing when InitializeDataSource runs
    ''' before Load, so each loader fetches it if needed.
    ''' </summary>
    Protected CodeTable1 As BusinessLayer.CodeTable
    Protected conn As String
#Region "Events & Delegates"
    Public Delegate Sub RefreshOccuredEventHandler()
    ''' <summary>
    ''' Raised only at the end of refresh, after the grid has been rebound.
    ''' </summary>
    Public Event RefreshOccured As RefreshOccuredEventHandler

#End Region
    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Dim sessionCon As SessionContext = Session("sessionContext")

        ' If the pop-up session check fails, the rest of Load is skipped and the grid gets no
        ' view.
        If Not ValidateSessionForPopUp(False, sessionCon, Response) Then
            Exit Sub
        End If
        ' Each request starts with a fresh view that has no table; the loaders and the sort
        ' handler attach one. The "code" key column is what edit and delete cast to Guid.
        CodeTableDataView1 = New DataView
        dgCodeTable.DataSource = CodeTableDataView1
        dgCodeTable.DataKeyField = "code"
        lblError.Visible = False
        ' Edit and Delete start disabled on every request; only selecting a row in the
        ' item-command handler turns them on.
        setupButtonState(False)

        CodeTable1 = GetBLObject("CodeTable", Session)


        If Not IsPostBack Then
            ' A property change on the hidden field raises the same postback as clicking
            ' btnRefresh, so btnRefresh_Click reloads the grid.
            hidRefresh.Attributes.Add("onpropertychange", Page.ClientScript.GetPostBackEventReference(btnRefresh, String.Empty))
            ' Returning false when the user cancels the confirm stops the postback, so
            ' btnDelete_Click does not run.
            btnDelete.Attributes.Add("onclick", "if(confirm('Are you sure that you want to delete this record?')){}else{return false;}")
        End If
    End Sub

    Public Sub InitializeDataSource(ByVal CodeTableName As String, ByVal CodeTableTitle As String)

        Session("codeTablename_" + Me.ClientID) = CodeTableName
        Session("codeTableTitle_" + Me.ClientID) = CodeTableTitle

        Try
            setCodeTableAsDataSource(Session("codeTablename_" + Me.ClientID))
        Catch ex As Exception
            lblError.Text = ex.Message
            lblError.Visible = True

        End Try


    End Sub

    ''' <summary>
    ''' Loads the named table, caches its DataSet in session, binds it sorted by description and
    ''' clears the selection. On a fetch error the message is shown and the grid is left unbound.
    ''' </summary>
    Private Sub setCodeTableAsDataSource(ByVal name As String)

        If (IsNothing(CodeTable1)) Then
            CodeTable1 = GetBLObject("CodeTable", Session)
        End If

        Try
            CodeTableDataSet1 = CodeTable1.getFullCodeTableList(name)
        Catch ex As Exception
            lblError.Text = ex.Message
            lblError.Visible = True
            Exit Sub
        End Try

        If CodeTableDataView1 Is Nothing Then
            ' Called before this control's Load (the setup page's first load): the grid gets the view and its key here.
            CodeTableDataView1 = New DataView
            dgCodeTable.DataSource = CodeTableDataView1
            dgCodeTable.DataKeyField = "code"
        End If
        ' Only the first table of the returned set is shown.
        CodeTableDataView1.Table = CodeTableDataSet1.Tables(0)

        Session("DScodeTable_" + Me.ClientID) = CodeTableDataSet1

        CodeTableDataView1.Sort = "description"
        dgCodeTable.DataBind()
        setCheckBox()

        ' The selection is cleared after every rebind, so an old index cannot point at a different
        ' row.
        dgCodeTable.SelectedIndex = -1
    End Sub


    Private Sub dgCodeTable_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.DataGridCommandEventArgs) Handles dgCodeTable.ItemCommand
        Dim itm As DataGridItem

        If e.CommandName = "SEL" Then
            Dim imgbtnSel As ImageButton
            ' Clicking the row that is already selected deselects it and disables the buttons.
            ' Clicking any other row resets every icon, then marks the clicked one.
            If dgCodeTable.SelectedIndex = e.Item.ItemIndex Then
                imgbtnSel = e.Item.FindControl("ImageBtnSelect")
                imgbtnSel.ImageUrl = "../../Images/Clipboard.gif"
                dgCodeTable.SelectedIndex = -1
                setupButtonState(False)
            Else
                For Each itm In dgCodeTable.Items
                    imgbtnSel = itm.FindControl("ImageBtnSelect")
                    imgbtnSel.ImageUrl = "../../Images/Clipboard.gif"
                Next
                imgbtnSel = e.Item.FindControl("ImageBtnSelect")
                imgbtnSel.ImageUrl = "../../Images/ClipboardSelected.gif"

                dgCodeTable.SelectedIndex = e.Item.ItemIndex

                setupButtonState(True)
            End If

        End If

    End Sub

    Private Sub setupButtonState(ByVal needToEnable As Boolean)
        btnEdit.Enabled = needToEnable
        btnDelete.Enabled = needToEnable
    End Sub

    Private Sub dgCodeTable_SortCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.DataGridSortCommandEventArgs) Handles dgCodeTable.SortCommand


        Dim sessionCon As SessionContext = Session("sessionContext")

        If Not ValidateSessionForPopUp(False, sessionCon, Response) Then
            Exit Sub
        End If

        ' Sorting reuses the cached DataSet instead of calling the business layer again;
        ' e.SortExpression names the column to sort by.
        CodeTableDataSet1 = Session("DScodeTable_" + Me.ClientID)

        CodeTableDataView1.Table = CodeTableDataSet1.Tables(0)
        CodeTableDataView1.Sort = e.SortExpression
        dgCodeTable.DataBind()
        setCheckBox()

        dgCodeTable.SelectedIndex = -1

    End Sub

    Sub setCheckBox()
        Dim chk As CheckBox
        For j As Integer = 0 To dgCodeTable.Items.Count - 1
            chk = CType(dgCodeTable.Items(j).FindControl("chkShowed"), CheckBox)
            ' Column 4 of each row holds a number, and only 1 checks the box. For example, "1"
            ' gives checked and "0" gives unchecked; text that is not a number makes
            ' Convert.ToInt16 throw.
            chk.Checked = IIf(Convert.ToInt16(dgCodeTable.Items(j).Cells(4).Text) = 1, True, False)
        Next

    End Sub
    Public Sub refresh()

        ' With no stored name, the control falls back to the "Nursery_level" table before loading.
        If (Session("codeTableName_" + Me.ClientID) Is Nothing) Then
            InitializeDataSource("Nursery_level", "Nursery Level")

        End If
        If (IsNothing(CodeTable1)) Then
            CodeTable1 = GetBLObject("CodeTable", Session)
        End If

        Try
            CodeTableDataSet1 = CodeTable1.getFullCodeTableList(Session("codeTableName_" + Me.ClientID))


        Catch ex As Exception
            lblError.Text = ex.Message
            lblError.Visible = True

            Exit Sub
        End Try
        CodeTableDataView1.Table = CodeTableDataSet1.Tables(0)
        Session("DScodeTable_" + Me.ClientID) = CodeTableDataSet1

        CodeTableDataView1.Sort = "description"
        dgCodeTable.DataBind()
        setCheckBox()
        dgCodeTable.SelectedIndex = -1
        ' Raised only after a successful load; the error path exits before this line.
        RaiseEvent RefreshOccured()
    End Sub

    Public Function getClientID() As String

        Return Me.ClientID.ToString

    End Function

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim sessionCon As SessionContext = Session("sessionContext")

        If Not ValidateSessionForPopUp(False, sessionCon, Response) Then
            Exit Sub
        End If

        ' Opens the detail page in the window named "PickListEdit", passing the selected row's
        ' Guid key and this ClientID. It relies on a row being selected, because the button is
        ' enabled only then.
        PopupNamedWindow(Response, "CodeTableDetail.aspx", "height=250,width=500,left=50,top=25,menubar=no, resizable=no,scrollbars=no,titlebar=yes,toolbar=no", "mode=edit&id=" + CType(dgCodeTable.DataKeys(dgCodeTable.SelectedIndex), Guid).ToString + "&clientid=" + Me.ClientID, "PickListEdit")

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            ' Deletes by the selected row's key within the table name stored for this instance.
            CodeTable1.codeTableDelete(CType(dgCodeTable.DataKeys(dgCodeTable.SelectedIndex), Guid), Session("codeTableName_" + Me.ClientID))

        Catch ex As Exception
            ' An exception whose text contains "DELETE STATEMENT CONFLICTED" produces the in-use
            ' message; any other failure produces a generic message.
            If InStr(ex.ToString.ToUpper, "DELETE STATEMENT CONFLICTED") > 0 Then
                PopupMessage(Response, "This item could not be deleted because it is being used!\nTry using -Fix Unknown Codes- (in Advanced Tools)\nto move the records to a different selection and delete this entry.")
            Else
                PopupMessage(Response, "Could not delete this item!")
            End If

        Finally
            ' Runs whether or not the delete succeeded, so the grid shows the table's current rows
            ' and RefreshOccured fires.
            refresh()
            setupButtonState(False)
        End Try

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Dim sessionCon As SessionContext = Session("sessionContext")

        If Not ValidateSessionForPopUp(False, sessionCon, Response) Then
            Exit Sub
        End If
        refresh()
        setupButtonState(False)
    End Sub
End Class
End Namespace
