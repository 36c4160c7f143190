' Maintains a list of extra report filter conditions, shows them in a grid with Add, Edit and
' Delete buttons, and turns them into an OR-joined SQL fragment and readable criteria rows. The
' list is a Collection kept in Session under "AdvRptConditions", so every postback works on that
' same object. Add and Edit record a mode in Session and open the ReportExtraCondition.aspx popup.
' The new or edited condition comes back through Session as "AdvRptCondition" and is merged when
' HandleConditionChanged or Update runs, which then rebinds the grid and restores the selection.
#Region " Imports "
Imports System.Data.SqlClient
Imports System.Web.UI
Imports System.Web.UI.WebControls

#End Region

Public Class ReportExtraConditionGrid
    Inherits System.Web.UI.UserControl

    Protected WithEvents btnAdd As System.Web.UI.WebControls.Button
    Protected WithEvents btnEdit As System.Web.UI.WebControls.Button
    Protected WithEvents btnDelete As System.Web.UI.WebControls.Button
    Protected WithEvents dgConditions As System.Web.UI.WebControls.DataGrid

    ''' <summary>
    ''' Same Collection object that is held in Session("AdvRptConditions"); it is 1-based, while the
    ''' grid's indexes are 0-based.
    ''' </summary>
    Private m_Conditions As Collection

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Private Sub Page_Init(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

#Region " Event Handlers "
    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A style attribute: Mono's DataGrid can't reload a changed ControlStyle from view state.
        dgConditions.Style("height") = "0px"

        If Not IsPostBack Then
            SetupGridButtons()
            ' A fresh empty list on first load; later postbacks take this object back from
            ' Session, so changes made to it in place persist.
            m_Conditions = New Collection
            Session("AdvRptConditions") = m_Conditions
        Else
            m_Conditions = CType(Session("AdvRptConditions"), Collection)
        End If
    End Sub
#End Region

#Region " Public functions "
    ''' <summary>
    ''' Joins each condition's SQL with " OR " and wraps the result in parentheses only when there
    ''' is more than one, so several conditions form one grouped term. Example: A, B, C gives "(A OR
    ''' B OR C)"; a single A gives "A"; an empty list gives an empty string. Each condition's SQL is
    ''' given a hash built from "userid" and the current session user's Id.
    ''' </summary>
    Public Function ExtraConditionWhereClause() As String
        Dim ix As Integer
        Dim strCondition As String = String.Empty

        For ix = 1 To m_Conditions.Count
            If ix = 1 Then
                If (m_Conditions.Count > 1) Then strCondition += "("
            Else
                If strCondition <> "" Then strCondition += " OR "
            End If
            strCondition &= m_Conditions(ix).SQL(BusinessLayer.Common.Hash("userid", CType(Session("sessionContext"), SessionContext).User.Id))
            If ix = m_Conditions.Count And m_Conditions.Count > 1 Then
                strCondition += ")"
            End If
        Next

        Return strCondition
    End Function
    ''' <summary>
    ''' Adds one row with the readable text of each non-empty condition to the "advCriteria" table
    ''' of ds, which must already exist. It then appends " OR " to every row but the last. Example:
    ''' with three rows, rows 0 and 1 get " OR "; with zero or one row the second loop does nothing.
    ''' The second loop covers every row in the table, including rows that were there before the
    ''' call.
    ''' </summary>
    Public Sub ExtraConditionCriteria(ByVal ds As DataSet)
        Dim ix As Integer
        Dim rowCrit(0) As String

        Dim strTbl As String = "advCriteria"
        For ix = 1 To m_Conditions.Count
            If m_Conditions.Item(ix).IsEmpty = False Then
                rowCrit(0) = m_Conditions.Item(ix).PrettySQL
                ds.Tables(strTbl).Rows.Add(rowCrit)
            End If
        Next

        For ix = 0 To ds.Tables.Item(strTbl).Rows.Count - 2
            ds.Tables.Item(strTbl).Rows(ix).Item(0) += " OR "
        Next
    End Sub
#End Region

#Region " Private functions "
    ''' <summary>
    ''' Blanks the OR label on the last row, so OR shows only between conditions.
    ''' </summary>
    Private Sub ShowConditions()
        dgConditions.DataSource = m_Conditions
        dgConditions.DataBind()
        If dgConditions.Items.Count > 0 Then
            CType(dgConditions.Items(dgConditions.Items.Count - 1).Cells(0).FindControl("lblOR"), Label).Text = ""
        End If
    End Sub
    Private Sub SetupGridButtons()
        btnAdd.Visible = True
        btnEdit.Visible = False
        btnDelete.Visible = False
    End Sub
    ''' <summary>
    ''' Order matters: the list must be merged and bound before the selection is restored, because
    ''' the selection code reads the bound item count.
    ''' </summary>
    Public Sub HandleConditionChanged()
        setUpConditions()
        ShowConditions()
        setupConditionGridSelIndex()
    End Sub
#End Region

#Region " Private functions that access Database "
    ''' <summary>
    ''' Re-reads the list from Session and merges a condition returned by the editor popup. If
    ''' "EditCondition" is present, the list is rebuilt with the element that is the same object
    ''' (compared with Is, not by equality) replaced in its position. Otherwise the new condition is
    ''' appended. Elements of any other type raise a popup message and are left out of the rebuilt
    ''' list.
    ''' </summary>
    Private Sub setUpConditions()
        Dim ix As Integer
        Dim col As New Collection

        m_Conditions = CType(Session("AdvRptConditions"), Collection)
        If Common.IsInSession(Session, "AdvRptCondition") Then
            If Common.IsInSession(Session, "EditCondition") Then
                For ix = 1 To m_Conditions.Count
                    Select Case m_Conditions.Item(ix).GetType().ToString
                        Case "HiTrack_4_Reports.Reports.FilterElement"
                            If (m_Conditions.Item(ix) Is CType(Session("EditCondition"), HiTrack_4_Reports.Reports.FilterElement)) Then
                                col.Add(Session("AdvRptCondition"))
                            Else
                                col.Add(m_Conditions.Item(ix))
                            End If
                        Case "HiTrack_4_Reports.Reports.FilterCondition"
                            If (m_Conditions.Item(ix) Is CType(Session("EditCondition"), HiTrack_4_Reports.Reports.FilterCondition)) Then
                                col.Add(Session("AdvRptCondition"))
                            Else
                                col.Add(m_Conditions.Item(ix))
                            End If
                        Case Else
                            Common.PopupMessage(Response, "An unknown variable type -" + m_Conditions.Item(ix).GetType().ToString() + "- could not be processed by setUpConditions()")
                    End Select
                Next

                m_Conditions = col
                Session.Remove("EditCondition")
            Else
                m_Conditions.Add(Session("AdvRptCondition"))
            End If
            Session.Remove("AdvRptCondition")
        End If
        ' Every condition is compacted, and the list is stored back, which is needed when it was
        ' replaced by the rebuilt collection.
        For ix = 1 To m_Conditions.Count
            m_Conditions.Item(ix).Compact()
        Next
        Session("AdvRptConditions") = m_Conditions
    End Sub
    Private Sub dgConditions_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.DataGridCommandEventArgs) Handles dgConditions.ItemCommand
        If e.CommandName = "SelectCondition" Then
            If dgConditions.SelectedIndex = e.Item.ItemIndex Then
                '-- It is a toggle, we deselect
                setupConditionGrid(-1)
            Else
                setupConditionGrid(e.Item.ItemIndex)
            End If
        End If
    End Sub
    ''' <summary>
    ''' In "new" mode the last row, the appended condition, is selected; in "edit" mode the saved
    ''' index is restored. Both Session keys are consumed. With no mode recorded, indexToSelect
    ''' keeps its default of 0, so the first row is selected whenever rows exist.
    ''' </summary>
    Private Sub setupConditionGridSelIndex()
        Dim indexToSelect As Int16
        Dim extraConditionMode As String

        extraConditionMode = CType(Session("extraConditionMode"), String)
        If extraConditionMode <> "" Then
            Session.Remove("extraConditionMode")
            If extraConditionMode = "new" Then
                indexToSelect = dgConditions.Items.Count - 1
            ElseIf extraConditionMode = "edit" Then
                indexToSelect = Session("extraConditionSelIndex")
                Session.Remove("extraConditionSelIndex")
            End If
        End If
        If dgConditions.Items.Count = 0 Then indexToSelect = -1
        setupConditionGrid(indexToSelect)
    End Sub
    ''' <summary>
    ''' The bounds check guards only the image change; SelectedIndex and the Edit and Delete buttons
    ''' are set for any index other than -1.
    ''' </summary>
    Private Sub setupConditionGrid(ByVal indexToSelect As Int16)
        '1. Must set all Images to Clipboard.gif
        Dim dgi As DataGridItem
        For Each dgi In dgConditions.Items
            CType(dgi.FindControl("ImgBtnSel"), ImageButton).ImageUrl = "../../Images/Clipboard.gif"
        Next

        '2. Set selected image (in the grid) if index not -1
        '   And show/hide Edit and Delete buttons
        If indexToSelect = -1 Then
            dgConditions.SelectedIndex = -1
            btnEdit.Visible = False
            btnDelete.Visible = False
        Else
            dgConditions.SelectedIndex = indexToSelect
            If (dgConditions.Items.Count > 0) AndAlso _
                (indexToSelect < dgConditions.Items.Count) Then
                CType(dgConditions.Items(indexToSelect).FindControl("ImgBtnSel"), ImageButton).ImageUrl = "../../Images/ClipboardSelected.gif"
            End If
            btnEdit.Visible = True
            btnDelete.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Deletes the condition being edited and acts only when the recorded mode is "edit". It
    ''' restores the saved grid index so that btnDelete_Click removes the right item, and it clears
    ''' the edit keys from Session.
    ''' </summary>
    Public Sub deleteSelectedCondition()
        Dim extraConditionMode As String
        Dim intSelectedIx As Int16

        extraConditionMode = CType(Session("extraConditionMode"), String)
        Session.Remove("extraConditionMode")
        If extraConditionMode = "edit" Then
            intSelectedIx = Session("extraConditionSelIndex")
            Session.Remove("extraConditionSelIndex")
            '--Remove Session("EditCondition")
            Session.Remove("EditCondition")
            dgConditions.SelectedIndex = intSelectedIx
            btnDelete_Click(Me, Nothing)
        End If
    End Sub
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' The grid index is 0-based and the Collection is 1-based, so selected row 2 removes item
        ' 3. Because m_Conditions is the object held in Session, the removal persists.
        m_Conditions.Remove(dgConditions.SelectedIndex + 1)
        dgConditions.SelectedIndex = -1
        ShowConditions()
        btnEdit.Visible = False
        btnDelete.Visible = False
    End Sub
    ''' <summary>
    ''' Stores the selected element in Session so that setUpConditions can find it with Is when the
    ''' edited version comes back.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        '-- Add the selected extra condition to the Session
        '-- As EditCondition. So that it can be shown in the condition editing form
        Session.Add("EditCondition", m_Conditions.Item(dgConditions.SelectedIndex + 1))

        '-- Record mode and selIndex in Session to reload them on Page_Load
        Session("extraConditionMode") = "edit"
        Session("extraConditionSelIndex") = dgConditions.SelectedIndex

        Dim strScript As String
        strScript = "<script language='javascript'>"
        strScript += "window.open('ReportExtraCondition.aspx', null, 'height=400,width=700,left=250,top=150, resizable=yes,scrollbars=yes');"
        strScript += "<" & "/script>"
        ' The script goes into the response output and opens the editor popup once the page loads
        ' in the browser.
        Response.Write(strScript)
    End Sub
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        '-- Record mode in Session to reload it on Page_Load
        Session("extraConditionMode") = "new"

        Dim strScript As String
        strScript = "<script language='javascript'>"
        strScript += "window.open('ReportExtraCondition.aspx', null, 'height=400,width=700,left=250,top=150, resizable=yes,scrollbars=yes');"
        strScript += "<" & "/script>"
        Response.Write(strScript)
    End Sub
#End Region

    ''' <summary>
    ''' Runs the merge only when the query string carries a non-empty id.
    ''' </summary>
    Public Sub Update()
        If Not (Request.QueryString("id") Is Nothing) AndAlso Request.QueryString("id") <> "" Then
            m_Conditions = CType(Session("AdvRptConditions"), Collection)
            HandleConditionChanged()
        End If
    End Sub
    ''' <summary>
    ''' Removes the condition list and the "Report" entry from Session.
    ''' </summary>
    Public Sub CleanupConditionSessions()
        '-- Cleanup Session by removing unnecessary elements
        Session.Remove("AdvRptConditions")
        Session.Remove("Report")
    End Sub
End Class
