' Two-list picker in which the user moves items between an "in group" grid and a "not in group"
' grid. The nested data class copies the caller's tables into working tables with fixed
' id/description/explanation string columns, and keeps the originals so the final result can be
' rebuilt in the caller's own schema. That object lives in Session under a key built from
' ClientID, is stored by BindData and restored in Page_Load on postback. Button handlers gather
' ids, check the optional maximum counts, move rows, then rebind the grids, which raises
' SelectionChanged. A BindData overload must run on the first request before any button click or
' RetrieveData.
Imports System.Collections.Specialized
Imports System.Web.UI.WebControls

Namespace Controls
Public Class GroupBuilder
    Inherits System.Web.UI.UserControl

    ''' <summary>
    ''' Holds all state for one control instance and is kept in Session between requests; the grids
    ''' and the Select filters use the fixed working column names, whatever columns the caller's
    ''' tables have.
    ''' </summary>
    Protected Friend Class GroupBuilderData

#Region "Data Members"

        ''' <summary>
        ''' dtOriginalInGroup and dtOriginalNotInGroup keep the caller's tables for
        ''' RetrieveFinalData, dtInGroup and dtNotInGroup are the working copies the moves change,
        ''' and dtNotVisible is only held and handed back.
        ''' </summary>
        Private dtInGroup, dtNotInGroup, dtOriginalInGroup, dtOriginalNotInGroup, dtNotVisible As DataTable
        Private strDisplayMember, strValueMember, strExplanationMember, strInGroupCaption, strNotInGroupCaption, strWindowTitle As String
        Private bAlphabeticalSortInGroup, bAlphabeticalSortNotInGroup, bShowCountOnInGroupCaption, bShowCountOnNotInGroupCaption As Boolean
        ''' <summary>
        ''' A value of -1 means no limit; the click handlers only enforce a maximum when it is
        ''' greater than -1.
        ''' </summary>
        Private iMaxItemsForInGroup, iMaxItemsForNotInGroup As Integer

#End Region

        ''' <summary>
        ''' Stores the not-visible table, then delegates to the full overload with caption counts
        ''' off and no limits.
        ''' </summary>
        Public Sub BindData(ByVal InGroup As DataTable, ByVal NotInGroup As DataTable, ByVal NotVisible As DataTable, ByVal DisplayMember As String, ByVal ValueMember As String, ByVal ExplanationMember As String, _
            ByVal InGroupCaption As String, ByVal NotInGroupCaption As String, ByVal WindowTitle As String, ByVal AlphabeticalSortInGroup As Boolean, ByVal AlphabeticalSortNotInGroup As Boolean)

            dtNotVisible = NotVisible
            BindData(InGroup, NotInGroup, DisplayMember, ValueMember, ExplanationMember, InGroupCaption, NotInGroupCaption, WindowTitle, AlphabeticalSortInGroup, AlphabeticalSortNotInGroup, False, False, -1, -1)

        End Sub

        ''' <summary>
        ''' Stores the not-visible table and goes through the overload below, which passes
        ''' String.Empty as the explanation member.
        ''' </summary>
        Public Sub BindData(ByVal InGroup As DataTable, ByVal NotInGroup As DataTable, ByVal NotVisible As DataTable, ByVal DisplayMember As String, ByVal ValueMember As String, ByVal InGroupCaption As String, ByVal NotInGroupCaption As String, ByVal WindowTitle As String, ByVal AlphabeticalSortInGroup As Boolean, ByVal AlphabeticalSortNotInGroup As Boolean)

            dtNotVisible = NotVisible
            BindData(InGroup, NotInGroup, DisplayMember, ValueMember, InGroupCaption, NotInGroupCaption, WindowTitle, AlphabeticalSortInGroup, AlphabeticalSortNotInGroup)

        End Sub

        ''' <summary>
        ''' An empty explanation member makes every working row's explanation an empty string.
        ''' </summary>
        Public Sub BindData(ByVal InGroup As DataTable, ByVal NotInGroup As DataTable, ByVal DisplayMember As String, ByVal ValueMember As String, ByVal InGroupCaption As String, ByVal NotInGroupCaption As String, ByVal WindowTitle As String, ByVal AlphabeticalSortInGroup As Boolean, ByVal AlphabeticalSortNotInGroup As Boolean)

            BindData(InGroup, NotInGroup, DisplayMember, ValueMember, String.Empty, InGroupCaption, NotInGroupCaption, WindowTitle, AlphabeticalSortInGroup, AlphabeticalSortNotInGroup, False, False, -1, -1)

        End Sub

        ''' <summary>
        ''' Full overload: saves every setting, builds both working tables from the originals, then
        ''' sorts them if asked; the other overloads all end here.
        ''' </summary>
        Public Sub BindData(ByVal InGroup As DataTable, ByVal NotInGroup As DataTable, ByVal DisplayMember As String, ByVal ValueMember As String, ByVal ExplanationMember As String, ByVal InGroupCaption As String, ByVal NotInGroupCaption As String, ByVal WindowTitle As String, ByVal AlphabeticalSortInGroup As Boolean, ByVal AlphabeticalSortNotInGroup As Boolean, _
            ByVal ShowCountOnInGroupCaption As Boolean, ByVal ShowCountOnNotInGroupCaption As Boolean, ByVal MaxItemsForInGroup As Integer, ByVal MaxItemsForNotInGroup As Integer)

            dtOriginalInGroup = InGroup
            dtOriginalNotInGroup = NotInGroup
            strDisplayMember = DisplayMember
            strValueMember = ValueMember
            strExplanationMember = ExplanationMember
            strInGroupCaption = InGroupCaption
            strNotInGroupCaption = NotInGroupCaption
            strWindowTitle = WindowTitle
            bAlphabeticalSortInGroup = AlphabeticalSortInGroup
            bAlphabeticalSortNotInGroup = AlphabeticalSortNotInGroup
            bShowCountOnInGroupCaption = ShowCountOnInGroupCaption
            bShowCountOnNotInGroupCaption = ShowCountOnNotInGroupCaption
            iMaxItemsForInGroup = MaxItemsForInGroup
            iMaxItemsForNotInGroup = MaxItemsForNotInGroup

            ' Clone copies the three-column schema without rows, so both working tables share the
            ' same layout and rows can move between them by ItemArray.
            dtInGroup = New DataTable()
            dtInGroup.Columns.Add("id", GetType(String))
            dtInGroup.Columns.Add("description", GetType(String))
            dtInGroup.Columns.Add("explanation", GetType(String))
            dtNotInGroup = dtInGroup.Clone()

            ' ValueMember and DisplayMember must name columns in both original tables; id and
            ' description go through ToString, so an integer key 42 becomes "42".
            For Each drOriginal As DataRow In dtOriginalInGroup.Rows
                Dim drNew As DataRow = dtInGroup.NewRow()
                drNew("id") = drOriginal.Item(ValueMember).ToString()
                drNew("description") = drOriginal.Item(DisplayMember).ToString()
                If ExplanationMember = String.Empty Then
                    drNew("explanation") = String.Empty
                Else
                    drNew("explanation") = drOriginal.Item(ExplanationMember)
                End If
                dtInGroup.Rows.Add(drNew)
            Next

            For Each drOriginal As DataRow In dtOriginalNotInGroup.Rows
                Dim drNew As DataRow = dtNotInGroup.NewRow()
                drNew("id") = drOriginal.Item(ValueMember).ToString()
                drNew("description") = drOriginal.Item(DisplayMember).ToString()
                If ExplanationMember = String.Empty Then
                    drNew("explanation") = String.Empty
                Else
                    drNew("explanation") = drOriginal.Item(ExplanationMember)
                End If
                dtNotInGroup.Rows.Add(drNew)
            Next

            ' Sorting runs once both tables are filled; later moves re-sort only the table that
            ' received rows.
            If AlphabeticalSortInGroup = True Then
                Common.ResortDataTableIntoAlphabeticalOrder(dtInGroup, "description")
            End If
            If AlphabeticalSortNotInGroup = True Then
                Common.ResortDataTableIntoAlphabeticalOrder(dtNotInGroup, "description")
            End If

        End Sub

        Public ReadOnly Property RetrieveWindowTitle() As String
            Get
                Return strWindowTitle
            End Get
        End Property

        Public ReadOnly Property RetrieveInGroupForControl() As DataTable
            Get
                Return dtInGroup
            End Get
        End Property

        Public ReadOnly Property RetrieveNotInGroupForControl() As DataTable
            Get
                Return dtNotInGroup
            End Get
        End Property

        Public ReadOnly Property RetrieveInGroupCaption() As String
            Get
                Return strInGroupCaption
            End Get
        End Property

        Public ReadOnly Property RetrieveNotInGroupCaption() As String
            Get
                Return strNotInGroupCaption
            End Get
        End Property

        Public ReadOnly Property RetrieveDisplayMember() As String
            Get
                Return strDisplayMember
            End Get
        End Property

        Public ReadOnly Property RetrieveValueMember() As String
            Get
                Return strValueMember
            End Get
        End Property

        ''' <summary>
        ''' Gives a new empty table when none was bound, so callers can read its Rows without
        ''' checking for Nothing.
        ''' </summary>
        Public ReadOnly Property RetrieveNotVisible() As DataTable
            Get
                If IsNothing(dtNotVisible) = True Then
                    Return New DataTable()
                Else
                    Return dtNotVisible
                End If
            End Get
        End Property

        Public ReadOnly Property RetrieveExplanantionMember() As String
            Get
                Return strExplanationMember
            End Get
        End Property

        Public ReadOnly Property RetrieveShowCountOnInGroupCaption() As Boolean
            Get
                Return bShowCountOnInGroupCaption
            End Get
        End Property

        Public ReadOnly Property RetrieveShowCountOnNotInGroupCaption() As Boolean
            Get
                Return bShowCountOnNotInGroupCaption
            End Get
        End Property

        Public ReadOnly Property RetrieveMaxItemsForInGroup() As Integer
            Get
                Return iMaxItemsForInGroup
            End Get
        End Property

        Public ReadOnly Property RetrieveMaxItemsForNotInGroup() As Integer
            Get
                Return iMaxItemsForNotInGroup
            End Get
        End Property

        ''' <summary>
        ''' Builds the result from the caller's original rows, so every original column survives.
        ''' Both originals are copied, all original in-group rows are pooled into the not-in-group
        ''' copy, and the in-group copy is emptied. Each working in-group id, in its current order,
        ''' then pulls its pooled row back into InGroup; what remains is the not-in-group result.
        ''' Example: originals in {A}, not-in {B, C}; the user adds C, so working in is {A, C}; pool
        ''' is {B, C, A}; InGroup gets A then C, NotInGroup keeps B.
        ''' </summary>
        Public Sub RetrieveFinalData(ByRef InGroup As DataTable, ByRef NotInGroup As DataTable)

            ' Copy keeps schema and rows, so the Clear and Remove below leave the caller's
            ' original tables untouched.
            InGroup = dtOriginalInGroup.Copy()
            NotInGroup = dtOriginalNotInGroup.Copy()
            Dim drOriginal, drNotInGroupRow, drNew As DataRow

            For Each drOriginal In InGroup.Rows
                drNew = NotInGroup.NewRow()
                ' Rows from the in-group original are copied into the not-in-group schema by
                ' position, so both original tables need matching column layouts.
                drNew.ItemArray = drOriginal.ItemArray
                NotInGroup.Rows.Add(drNew)
            Next

            InGroup.Rows.Clear()

            For Each drOriginal In dtInGroup.Rows
                drNew = InGroup.NewRow()
                ' Looks up the pooled row whose ValueMember equals the working id, quoted as a
                ' string; when several rows share a value, the first match is taken.
                drNotInGroupRow = NotInGroup.Select("" & strValueMember & "='" & drOriginal.Item("id").ToString() & "'")(0)
                drNew.ItemArray = drNotInGroupRow.ItemArray
                InGroup.Rows.Add(drNew)
                NotInGroup.Rows.Remove(drNotInGroupRow)
            Next

        End Sub

        ''' <summary>
        ''' Each id is looked up in the working not-in-group table; ids not found are skipped, so an
        ''' id listed twice moves once. Moved rows are appended to the end of the in-group table and
        ''' keep that position unless alphabetical sorting is on.
        ''' </summary>
        Public Sub MoveItemsToInGroup(ByVal ItemIDs As StringCollection)

            Dim ItemId As String
            Dim drFound() As DataRow
            Dim drNew As DataRow

            For Each ItemId In ItemIDs
                drFound = dtNotInGroup.Select("id='" & ItemId & "'")
                If drFound.Length() > 0 Then
                    drNew = dtInGroup.NewRow()
                    drNew.ItemArray = drFound(0).ItemArray()
                    dtInGroup.Rows.Add(drNew)
                    dtNotInGroup.Rows.Remove(drFound(0))
                End If
            Next

            If bAlphabeticalSortInGroup = True Then
                Common.ResortDataTableIntoAlphabeticalOrder(dtInGroup, "description")
            End If

        End Sub

        ''' <summary>
        ''' Mirror of MoveItemsToInGroup: rows go from in-group to not-in-group, and only the
        ''' not-in-group table is re-sorted.
        ''' </summary>
        Public Sub MoveItemsFromInGroup(ByVal ItemIDs As StringCollection)

            Dim ItemId As String
            Dim drFound() As DataRow
            Dim drNew As DataRow

            For Each ItemId In ItemIDs
                drFound = dtInGroup.Select("id='" & ItemId & "'")
                If drFound.Length() > 0 Then
                    drNew = dtNotInGroup.NewRow()
                    drNew.ItemArray = drFound(0).ItemArray()
                    dtNotInGroup.Rows.Add(drNew)
                    dtInGroup.Rows.Remove(drFound(0))
                End If
            Next

            If bAlphabeticalSortNotInGroup = True Then
                Common.ResortDataTableIntoAlphabeticalOrder(dtNotInGroup, "description")
            End If

        End Sub

    End Class

    ''' <summary>
    ''' Raised at the end of every RebindDataGrids, so after each bind and each move, but not when a
    ''' limit check stops a move.
    ''' </summary>
    Public Event SelectionChanged()

    ''' <summary>
    ''' Set by BindData and restored from Session on postback; the key includes ClientID, so several
    ''' instances on one page keep separate state.
    ''' </summary>
    Private gbControlData As GroupBuilderData

#Region " Web Form Designer Generated Code "

    Protected WithEvents lblInGroup As System.Web.UI.WebControls.Label
    Protected WithEvents lblNotInGroup As System.Web.UI.WebControls.Label
    Protected WithEvents dgInGroup As System.Web.UI.WebControls.DataGrid
    Protected WithEvents btnAddAll As System.Web.UI.WebControls.Button
    Protected WithEvents btnAddChecked As System.Web.UI.WebControls.Button
    Protected WithEvents btnRemoveChecked As System.Web.UI.WebControls.Button
    Protected WithEvents btnRemoveAll As System.Web.UI.WebControls.Button
    Protected WithEvents dgNotInGroup As System.Web.UI.WebControls.DataGrid
    Protected WithEvents lblExplanation As System.Web.UI.WebControls.Label

    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    'Do not delete or move it.
    Private designerPlaceholderDeclaration As System.Object

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim sessionContext As SessionContext = Session("sessionContext")

        ' When validation fails the method exits before restoring state; each button handler
        ' repeats the same check and exits as well.
        If Common.ValidateSessionForPopUp(False, sessionContext, Response) = False Then
            Exit Sub
        End If

        ' On the first request nothing is restored, and the host page's BindData call supplies the
        ' state.
        If IsPostBack = True Then
            gbControlData = Session("gbControlData_" & Me.ClientID)
        End If

        ' A fixed table layout keeps column widths from the markup instead of sizing them to cell
        ' content.
        dgInGroup.Style.Add("table-layout", "fixed")
        dgNotInGroup.Style.Add("table-layout", "fixed")

    End Sub

    ''' <summary>
    ''' Every public BindData overload creates a new data object, stores it in Session under the
    ''' ClientID key, and rebinds the grids, which raises SelectionChanged.
    ''' </summary>
    Public Sub BindData(ByVal InGroup As DataTable, ByVal NotInGroup As DataTable, ByVal DisplayMember As String, ByVal ValueMember As String, ByVal ExplanationMember As String, ByVal InGroupCaption As String, ByVal NotInGroupCaption As String, ByVal WindowTitle As String, ByVal AlphabeticalSortInGroup As Boolean, ByVal AlphabeticalSortNotInGroup As Boolean, ByVal ShowCountOnInGroupCaption As Boolean, ByVal ShowCountOnNotInGroupCaption As Boolean, ByVal MaxItemsForInGroup As Integer, ByVal MaxItemsForNotInGroup As Integer)

        gbControlData = New GroupBuilderData()
        gbControlData.BindData(InGroup, NotInGroup, DisplayMember, ValueMember, ExplanationMember, InGroupCaption, NotInGroupCaption, WindowTitle, AlphabeticalSortInGroup, AlphabeticalSortNotInGroup, ShowCountOnInGroupCaption, ShowCountOnNotInGroupCaption, MaxItemsForInGroup, MaxItemsForNotInGroup)
        Session("gbControlData_" & Me.ClientID) = gbControlData
        RebindDataGrids()

    End Sub

    ''' <summary>
    ''' Binds with caption counts off and no limits (-1) on either list.
    ''' </summary>
    Public Sub BindData(ByVal InGroup As DataTable, ByVal NotInGroup As DataTable, ByVal DisplayMember As String, ByVal ValueMember As String, ByVal ExplanationMember As String, ByVal InGroupCaption As String, ByVal NotInGroupCaption As String, ByVal WindowTitle As String, ByVal AlphabeticalSortInGroup As Boolean, ByVal AlphabeticalSortNotInGroup As Boolean)

        gbControlData = New GroupBuilderData()
        gbControlData.BindData(InGroup, NotInGroup, DisplayMember, ValueMember, ExplanationMember, InGroupCaption, NotInGroupCaption, WindowTitle, AlphabeticalSortInGroup, AlphabeticalSortNotInGroup, False, False, -1, -1)
        Session("gbControlData_" & Me.ClientID) = gbControlData
        RebindDataGrids()

    End Sub

    ''' <summary>
    ''' Binds without an explanation member, so every explanation is empty.
    ''' </summary>
    Public Sub BindData(ByVal InGroup As DataTable, ByVal NotInGroup As DataTable, ByVal DisplayMember As String, ByVal ValueMember As String, ByVal InGroupCaption As String, ByVal NotInGroupCaption As String, ByVal WindowTitle As String, ByVal AlphabeticalSortInGroup As Boolean, ByVal AlphabeticalSortNotInGroup As Boolean)

        gbControlData = New GroupBuilderData()
        gbControlData.BindData(InGroup, NotInGroup, DisplayMember, ValueMember, InGroupCaption, NotInGroupCaption, WindowTitle, AlphabeticalSortInGroup, AlphabeticalSortNotInGroup)
        Session("gbControlData_" & Me.ClientID) = gbControlData
        RebindDataGrids()

    End Sub

    ''' <summary>
    ''' Reuses a data object built elsewhere, keeping any moves already made in it; the ByRef
    ''' argument is not reassigned.
    ''' </summary>
    Protected Friend Sub BindData(ByRef GroupBuilderDataObject As GroupBuilder.GroupBuilderData)

        gbControlData = GroupBuilderDataObject
        Session("gbControlData_" & Me.ClientID) = gbControlData
        RebindDataGrids()

    End Sub

    ''' <summary>
    ''' The two new tables are replaced, because RetrieveFinalData assigns its own copies to the
    ''' ByRef parameters.
    ''' </summary>
    Public Sub RetrieveData(ByRef InGroup As DataTable, ByRef NotInGroup As DataTable)

        InGroup = New DataTable()
        NotInGroup = New DataTable()
        gbControlData.RetrieveFinalData(InGroup, NotInGroup)

    End Sub

    ''' <summary>
    ''' Adding everything is all or nothing: the count of ids plus the rows already in the group
    ''' must not exceed the maximum. Example: max 5, three in the group and three outside gives 6
    ''' &gt; 5, so a popup shows and nothing moves.
    ''' </summary>
    Private Sub btnAddAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAll.Click

        Dim sessionContext As SessionContext = Session("sessionContext")

        If Common.ValidateSessionForPopUp(False, sessionContext, Response) = False Then
            Exit Sub
        End If

        Dim scItemIDs As New StringCollection
        Dim dtNotInGroup As DataTable = gbControlData.RetrieveNotInGroupForControl()
        For Each drRow As DataRow In dtNotInGroup.Rows()
            scItemIDs.Add(drRow("id").ToString())
        Next
        If gbControlData.RetrieveMaxItemsForInGroup > -1 Then
            Dim dtInGroup As DataTable = gbControlData.RetrieveInGroupForControl()
            If scItemIDs.Count() + dtInGroup.Rows.Count() > gbControlData.RetrieveMaxItemsForInGroup Then
                Common.PopupMessage(Response, "No more than " & gbControlData.RetrieveMaxItemsForInGroup & " elements are allowed.")
                Exit Sub
            End If
        End If
        gbControlData.MoveItemsToInGroup(scItemIDs)
        RebindDataGrids()

    End Sub

    Private Sub btnAddChecked_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddChecked.Click

        Dim sessionContext As SessionContext = Session("sessionContext")

        If Common.ValidateSessionForPopUp(False, sessionContext, Response) = False Then
            Exit Sub
        End If

        ' Grid item i is paired with working row i, which holds because the grid was last bound to
        ' this same table and the table has not changed since; the checkbox is looked up by its ID
        ' in the row's first cell.
        Dim scItemIDs As New StringCollection
        Dim dtNotInGroup As DataTable = gbControlData.RetrieveNotInGroupForControl()
        Dim bRow As Int16 = 0
        For bRow = 0 To dgNotInGroup.Items.Count - 1
            Dim cbItem As CheckBox = dgNotInGroup.Items(bRow).Cells(0).FindControl("cbNotInGroupItem")
            If cbItem.Checked = True Then
                scItemIDs.Add(dtNotInGroup.Rows(bRow)("id").ToString())
            End If
        Next
        ' Only the checked ids count toward the limit, so with max 5 and three in the group,
        ' checking two passes and checking three is refused.
        If gbControlData.RetrieveMaxItemsForInGroup > -1 Then
            Dim dtInGroup As DataTable = gbControlData.RetrieveInGroupForControl()
            If scItemIDs.Count() + dtInGroup.Rows.Count() > gbControlData.RetrieveMaxItemsForInGroup Then
                Common.PopupMessage(Response, "No more than " & gbControlData.RetrieveMaxItemsForInGroup & " elements are allowed.")
                Exit Sub
            End If
        End If
        gbControlData.MoveItemsToInGroup(scItemIDs)
        RebindDataGrids()

    End Sub

    ''' <summary>
    ''' Removing everything is checked against the not-in-group maximum: moved ids plus rows already
    ''' outside the group must not exceed it.
    ''' </summary>
    Private Sub btnRemoveAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveAll.Click

        Dim sessionContext As SessionContext = Session("sessionContext")

        If Common.ValidateSessionForPopUp(False, sessionContext, Response) = False Then
            Exit Sub
        End If

        Dim scItemIDs As New StringCollection
        Dim dtInGroup As DataTable = gbControlData.RetrieveInGroupForControl()
        For Each drRow As DataRow In dtInGroup.Rows()
            scItemIDs.Add(drRow("id").ToString())
        Next
        If gbControlData.RetrieveMaxItemsForNotInGroup > -1 Then
            Dim dtNotInGroup As DataTable = gbControlData.RetrieveNotInGroupForControl()
            If scItemIDs.Count() + dtNotInGroup.Rows.Count() > gbControlData.RetrieveMaxItemsForNotInGroup Then
                Common.PopupMessage(Response, "No more than " & gbControlData.RetrieveMaxItemsForNotInGroup & " elements are allowed.")
                Exit Sub
            End If
        End If
        gbControlData.MoveItemsFromInGroup(scItemIDs)
        RebindDataGrids()

    End Sub

    ''' <summary>
    ''' Same row-index pairing as the add-checked handler, read from the in-group grid's checkboxes.
    ''' </summary>
    Private Sub btnRemoveChecked_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveChecked.Click

        Dim sessionContext As SessionContext = Session("sessionContext")

        If Common.ValidateSessionForPopUp(False, sessionContext, Response) = False Then
            Exit Sub
        End If

        Dim scItemIDs As New StringCollection
        Dim dtInGroup As DataTable = gbControlData.RetrieveInGroupForControl()
        Dim bRow As Int16 = 0
        For bRow = 0 To dgInGroup.Items.Count - 1
            Dim cbItem As CheckBox = dgInGroup.Items(bRow).Cells(0).FindControl("cbInGroupItem")
            If cbItem.Checked = True Then
                scItemIDs.Add(dtInGroup.Rows(bRow)("id").ToString())
            End If
        Next
        ' The checked count plus the current not-in-group rows is compared with the not-in-group
        ' maximum before anything moves.
        If gbControlData.RetrieveMaxItemsForNotInGroup > -1 Then
            Dim dtNotInGroup As DataTable = gbControlData.RetrieveNotInGroupForControl()
            If scItemIDs.Count() + dtNotInGroup.Rows.Count() > gbControlData.RetrieveMaxItemsForNotInGroup Then
                Common.PopupMessage(Response, "No more than " & gbControlData.RetrieveMaxItemsForNotInGroup & " elements are allowed.")
                Exit Sub
            End If
        End If
        gbControlData.MoveItemsFromInGroup(scItemIDs)
        RebindDataGrids()

    End Sub

    ''' <summary>
    ''' Binds both grids to the working tables and rebuilds both captions from the current row
    ''' counts, so every path that changes the lists must call it to keep grids and captions in
    ''' step.
    ''' </summary>
    Private Sub RebindDataGrids()

        Dim dtInGroup As DataTable = gbControlData.RetrieveInGroupForControl()
        Dim dtNotInGroup As DataTable = gbControlData.RetrieveNotInGroupForControl()
        dgInGroup.DataSource = dtInGroup
        dgNotInGroup.DataSource = dtNotInGroup
        dgInGroup.DataBind()
        dgNotInGroup.DataBind()
        ' Example: caption "Members" with three rows gives "Members (3 / 5)" when the maximum is
        ' 5, and "Members (3)" when it is -1.
        If gbControlData.RetrieveShowCountOnInGroupCaption = True Then
            If gbControlData.RetrieveMaxItemsForInGroup > -1 Then
                lblInGroup.Text = gbControlData.RetrieveInGroupCaption() & " (" & dtInGroup.Rows.Count.ToString() & " / " & gbControlData.RetrieveMaxItemsForInGroup.ToString() & ")"
            Else
                lblInGroup.Text = gbControlData.RetrieveInGroupCaption() & " (" & dtInGroup.Rows.Count.ToString() & ")"
            End If
        Else
            lblInGroup.Text = gbControlData.RetrieveInGroupCaption()
        End If
        ' Same caption rule for the not-in-group label, using its own show-count flag and maximum.
        If gbControlData.RetrieveShowCountOnNotInGroupCaption = True Then
            If gbControlData.RetrieveMaxItemsForNotInGroup > -1 Then
                lblNotInGroup.Text = gbControlData.RetrieveNotInGroupCaption() & " (" & dtNotInGroup.Rows.Count.ToString() & " / " & gbControlData.RetrieveMaxItemsForNotInGroup.ToString() & ")"
            Else
                lblNotInGroup.Text = gbControlData.RetrieveNotInGroupCaption() & " (" & dtNotInGroup.Rows.Count.ToString() & ")"
            End If
        Else
            lblNotInGroup.Text = gbControlData.RetrieveNotInGroupCaption()
        End If

        ' Raised after every rebind, including the one inside BindData, so handlers also run on
        ' the initial bind.
        RaiseEvent SelectionChanged()

    End Sub

    ''' <summary>
    ''' Each row gets a mouse-move handler that calls a page script function with the row index and
    ''' the client IDs of the explanation label and this grid; header and footer items have an
    ''' ItemIndex of -1.
    ''' </summary>
    Private Sub dgInGroup_ItemDataBound(ByVal sender As System.Object, ByVal e As System.Web.UI.WebControls.DataGridItemEventArgs) Handles dgInGroup.ItemDataBound

        e.Item.Attributes.Add("onMouseMove", "InGroupRowOn(" & e.Item.ItemIndex & ",'" & lblExplanation.ClientID().ToString() & "', '" & dgInGroup.ClientID().ToString() & "');")

    End Sub

    ''' <summary>
    ''' Same as the in-group handler, but calls the not-in-group script function and passes this
    ''' grid's client ID.
    ''' </summary>
    Private Sub dgNotInGroup_ItemDataBound(ByVal sender As System.Object, ByVal e As System.Web.UI.WebControls.DataGridItemEventArgs) Handles dgNotInGroup.ItemDataBound

        e.Item.Attributes.Add("onMouseMove", "NotInGroupRowOn(" & e.Item.ItemIndex & ",'" & lblExplanation.ClientID().ToString() & "', '" & dgNotInGroup.ClientID().ToString() & "');")

    End Sub

End Class
End Namespace
