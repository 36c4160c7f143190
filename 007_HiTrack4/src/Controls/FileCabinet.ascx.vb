' Builds the two drawers of a file-cabinet view from a state tree data set for the logged-in
' facility. Each drawer is a stack of folder tabs drawn as absolutely positioned HTML. Page_Init
' loads the data and then builds both drawers. Page_Load builds them again and calls DataBind, so
' the markup can pull the HTML and heights through getFolderHtml and getHeight. On the first
' request the data set is fetched through StateTreeView and kept in the session under
' "babyStateList", and postbacks read it back from there, so loadData has to run before any
' loadFolders call.
Imports HiTrack_4.BusinessLayer
Imports HiTrack_4.SessionContext
Imports System.Text
Imports System.Web
Imports System.Web.UI

Namespace Controls
Public Class FileCabinet
    Inherits System.Web.UI.UserControl


#Region " Web Form Designer Generated Code "

    Protected WithEvents AllDataLink As HtmlControls.HtmlAnchor
    Private stateView As StateTreeView
    ''' <summary>
    ''' State rows for the current facility, refetched on the first request and read back from the
    ''' session on postbacks.
    ''' </summary>
    Private dsState As DataSet
    ''' <summary>
    ''' Per-request markup and pixel heights for the action and no-action drawers, set by
    ''' loadFolders and returned by getFolderHtml and getHeight.
    ''' </summary>
    Private actionHeight As String
    Private actionHtml As String
    Private noActionHeight As String
    Private noActionHtml As String

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
        loadData()
        loadFolders("action")
        loadFolders("no_action")
    End Sub


#End Region

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The markup binds the drawers' folders (getFolderHtml/getHeight).
        loadFolders("action")
        loadFolders("no_action")
        DataBind()
    End Sub

    Public Sub loadData()
        Dim context As SessionContext = CType(Session("sessionContext"), SessionContext)
        If context Is Nothing Then
            ' Passing True ends the response, so a missing or logged-out session never reaches the
            ' data load below.
            Response.Redirect("Login.aspx?msg=to&from=FileCabinet", True)
        ElseIf Not context.IsLoggedIn Then
            Response.Redirect("Login.aspx?msg=lo&from=FileCabinet", True)
        End If

        stateView = GetBLObject("StateTreeView", Session)
        If Not IsPostBack Then
            refresh()
        Else
            dsState = Session("babyStateList")
        End If
    End Sub

    Private Sub refresh()
        Dim id As Guid

        Dim objSessionContext As SessionContext = CType(Session("sessionContext"), SessionContext)
        If IsNothing(stateView) Then stateView = GetBLObject("StateTreeView", Session)
        If Not objSessionContext.Facility.InstanceRepresentsAGroup Then
            id = objSessionContext.Protocol.Id
        Else
            id = Guid.Empty
        End If
        ' Unset list dates (Date.MinValue) count every baby born up to today.
        Dim start_date As Date = IIf(objSessionContext.BabyList.StartDate = Date.MinValue, New Date(1900, 1, 1), objSessionContext.BabyList.StartDate)
        Dim end_date As Date = IIf(objSessionContext.BabyList.EndDate = Date.MinValue, Date.Today, objSessionContext.BabyList.EndDate)
        ' The end date goes through EndOfDayForDate before the query. The result is cached in the
        ' session so that postbacks can rebuild the drawers without querying again.
        dsState = stateView.getTreeViewDataSet(objSessionContext.Facility.Id, start_date, BusinessLayer.Common.EndOfDayForDate(end_date), objSessionContext.Facility.LoadFolderCounts)
        Session("babyStateList") = dsState
    End Sub

    Sub loadFolders(ByVal drawer As String)
        Dim folderHeight As Short = 18 'in px
        Dim numStateRows As Short
        Dim i As Short, firstIndex As Short, lastIndex As Short
        Dim stateRow As DataRow
        Dim stateTable As DataTable
        Dim z As Short, totalTabs As Short
        Dim curTabPos As String
        Dim backgroundImg As String
        Dim tabMarginLeft As String
        Dim fontWeight As String
        Dim html As New StringBuilder
        Dim context As SessionContext = CType(Session("sessionContext"), SessionContext)

        stateTable = dsState.Tables("procStateSelect")
        numStateRows = stateTable.Rows.Count - 1
        ' Finds the rows holding the two marker codes. If a code is absent, its index stays 0.
        For i = 0 To numStateRows Step 1
            If stateTable.Rows(i).Item("str_code") = "BBBBBBBB-FA1C-4398-9230-045D3CE59642" Then
                firstIndex = i 'Action
            End If
            If stateTable.Rows(i).Item("str_code") = "AD105D1A-B10F-ACE0-0000-000000000006" Then
                lastIndex = i 'NoAction
            End If
        Next
        If drawer = "action" Then
            i = firstIndex
            z = lastIndex - 1
        ElseIf drawer = "no_action" Then
            ' The no_action drawer runs from its marker row to the last row, because z equals the
            ' row count.
            i = lastIndex
            z = numStateRows + 1
        End If
        totalTabs = 0
        Do While i < z
            stateRow = stateTable.Rows(i)
            ' Each tab sits one folder height below the one before it, so the fourth tab
            ' (totalTabs 3) is placed at 54px.
            curTabPos = totalTabs * folderHeight & "px"
            ' Rows deeper than level 2 get the right-cut image, a 55px indent and normal weight.
            ' Rows at level 2 or above are left-cut and bold.
            If stateRow.Item("UITreeDepth") > 2 Then
                backgroundImg = "Folder-RightCut.gif"
                tabMarginLeft = "55px"
                fontWeight = "normal"
            Else
                backgroundImg = "Folder-LeftCut.gif"
                tabMarginLeft = "10px" 'default for level 2 state
                fontWeight = "bold"
            End If

            html.Append("<div style=""LEFT: 0px; BACKGROUND-IMAGE: url(graphics/" & backgroundImg & "); WIDTH: 188px; ")
            html.Append("BACKGROUND-REPEAT: no-repeat; POSITION: absolute; TOP: " & curTabPos & "; HEIGHT: 50px"" > ")
            html.Append("<span class=""older-label"" style=""LEFT:" & tabMarginLeft & ";FONT-WEIGHT:" & fontWeight & ";WIDTH:188px;POSITION:absolute;TOP:2px; COLOR: #625958;")
            html.Append("TEXT-ALIGN:left; CURSOR: hand"" onmouseover=""javascript:this.style.color='#E789AA';"" ")
            ' Clicking a tab calls the page script getBabies with the row's code and description,
            ' written into the attribute exactly as they are stored.
            html.Append("onmouseout=""javascript:this.style.color='#625958';"" onclick=""javascript:getBabies('" & stateRow.Item("str_code") & "','" & stateRow.Item("description") & "',true);"" >")
            html.Append(stateRow.Item("label") & "&nbsp;</span></div>")

            totalTabs += 1
            i += 1
        Loop

        stateTable = Nothing

        If drawer = "action" Then
            ' A drawer's height is its tab count times 18px, so four tabs give 72px.
            actionHeight = totalTabs * folderHeight & "px"
            actionHtml = html.ToString
        ElseIf drawer = "no_action" Then
            noActionHeight = totalTabs * folderHeight & "px"
            noActionHtml = html.ToString
        End If
        ' Both cookies are rewritten on every call with whatever heights the fields hold at that
        ' moment.
        Response.SetCookie(New HttpCookie("actionHeight", actionHeight))
        Response.SetCookie(New HttpCookie("noActionHeight", noActionHeight))
    End Sub

    ''' <summary>
    ''' Any drawer name other than "action" gets the no-action HTML, and getHeight behaves the same
    ''' way.
    ''' </summary>
    Public Function getFolderHtml(ByVal drawer As String) As String
        If drawer = "action" Then
            Return actionHtml
        Else
            Return noActionHtml
        End If
    End Function
    Public Function getHeight(ByVal drawer As String) As String
        If drawer = "action" Then
            Return actionHeight
        Else
            Return noActionHeight
        End If
    End Function
End Class
End Namespace
