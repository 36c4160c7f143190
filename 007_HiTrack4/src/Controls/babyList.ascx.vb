Imports System.Web.UI.WebControls
Imports HiTrack_4.BusinessLayer
Imports HiTrack_4.BusinessLayer.Context

Namespace Controls
''' <summary>
''' The babies of the current facility in the file-cabinet folder the page names
''' (ListStateCode/ListStateName), a page at a time, with a name filter. Choosing a baby makes it
''' the session's baby and opens its overview.
''' </summary>
Public Class babyList
    Inherits System.Web.UI.UserControl

    ''' <summary>
    ''' Set in Page_Load. The event handlers run after Load, so they use the value set there.
    ''' </summary>
    Private sc As SessionContext

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sc = CType(Session("sessionContext"), SessionContext)
        If sc Is Nothing OrElse Not sc.IsLoggedIn Then Exit Sub
        If Not IsPostBack Then
            Dim code As String = Request.QueryString("ListStateCode")
            ' A folder code different from the stored one switches folders and forces a new query.
            ' Repeating the same code keeps the cached list.
            If code IsNot Nothing AndAlso code <> String.Empty AndAlso code <> sc.BabyList.StateCode Then
                sc.BabyList.StateCode = code
                sc.BabyList.StateName = Request.QueryString("ListStateName")
                sc.BabyList.ReloadBabyList = True
            End If
            ' With no folder chosen yet, the All_Children folder is used.
            If sc.BabyList.StateCode = String.Empty Then
                sc.BabyList.StateCode = StaticData.ProtocolState.All_Children
                sc.BabyList.StateName = "All Babies"
            End If
            ' With LoadList=N and a pending reload, the user is asked to pick a folder instead of
            ' running the query.
            If Request.QueryString("LoadList") = "N" AndAlso sc.BabyList.ReloadBabyList Then
                lblTitle.Text = "Choose a folder to list its babies."
                dgBabies.Visible = False
                Exit Sub
            End If
            ShowList(Request.QueryString("SelectedBaby"))
        End If
    End Sub

    ''' <summary>Queries the list when the context asks for it, else shows the one kept.</summary>
    Private Sub ShowList(ByVal selected_baby As String)
        ' The database is queried only when a reload is flagged or no cached view or table exists.
        ' Otherwise paging and searching reuse the cached view.
        If sc.BabyList.ReloadBabyList OrElse sc.BabyList.LastBabyList Is Nothing OrElse sc.BabyList.LastBabyList.Table Is Nothing Then
            Dim bl As New BusinessLayer.babyList(Common.ConnectionString, sc.User.Name, sc.DatabaseTimeout)
            ' An unset date (Date.MinValue) is replaced by 1 January 1000, which the query
            ' receives in place of a real bound.
            Dim empty_date As New Date(1000, 1, 1)
            Dim start_date As Date = IIf(sc.BabyList.StartDate = Date.MinValue, empty_date, sc.BabyList.StartDate)
            Dim end_date As Date = IIf(sc.BabyList.EndDate = Date.MinValue, empty_date, sc.BabyList.EndDate)
            bl.fillBabyListDataSet(sc.Facility.Id, start_date, end_date, sc.Facility.InstanceRepresentsAGroup(), String.Empty, New Guid(sc.BabyList.StateCode), "N", -1, -1, -1, -1)
            ' The view is kept in the session context so later requests can page and filter
            ' without querying again.
            sc.BabyList.LastBabyList = New DataView(CType(bl.BabyListDataSet, DataSet).Tables(0))
            ' BabyCount is the unfiltered total. lblCount below shows the count after the name
            ' filter.
            sc.BabyList.BabyCount = sc.BabyList.LastBabyList.Count
            sc.BabyList.ReloadBabyList = False
        End If
        ' The filter is set on the cached view each time, so clearing the text box removes the
        ' filter.
        sc.BabyList.LastBabyList.RowFilter = NameFilter(txtSearchName.Text)
        lblTitle.Text = Server.HtmlEncode(sc.BabyList.StateName.Replace("_", " "))
        lblCount.Text = "(" & sc.BabyList.LastBabyList.Count & ")"
        dgBabies.Visible = True
        dgBabies.SelectedIndex = -1
        ' Finds the chosen baby in the filtered view and shows the page that holds it. For
        ' example, with PageSize 10, i = 23 gives page 2, row 3.
        If selected_baby IsNot Nothing AndAlso selected_baby <> String.Empty Then
            For i As Integer = 0 To sc.BabyList.LastBabyList.Count - 1
                If sc.BabyList.LastBabyList(i)("id").ToString.Equals(selected_baby, StringComparison.OrdinalIgnoreCase) Then
                    dgBabies.CurrentPageIndex = i \ dgBabies.PageSize
                    dgBabies.SelectedIndex = i Mod dgBabies.PageSize
                    Exit For
                End If
            Next
        End If
        ' A page past the last row falls back to page 0. For example, 15 rows on page 2 gives 20
        ' >= 15, so page 0. Math.Max keeps page 0 valid for an empty list (0 >= 1 is false).
        If dgBabies.CurrentPageIndex * dgBabies.PageSize >= Math.Max(1, sc.BabyList.LastBabyList.Count) Then dgBabies.CurrentPageIndex = 0
        dgBabies.DataSource = sc.BabyList.LastBabyList
        dgBabies.DataBind()
    End Sub

    ''' <summary>A DataView filter for names containing text; empty for no text.</summary>
    Public Shared Function NameFilter(ByVal text As String) As String
        ' Blank or whitespace text removes the filter.
        If text Is Nothing OrElse text.Trim = String.Empty Then Return String.Empty
        Dim escaped As New System.Text.StringBuilder
        For Each c As Char In text.Trim
            Select Case c
                ' A quote is doubled to stay inside the literal. LIKE wildcards are wrapped in
                ' brackets so they match literally. For example, "O'Br*" becomes "FullName LIKE
                ' '%O''Br[*]%'".
                Case "'"c
                    escaped.Append("''")
                Case "*"c, "%"c, "["c, "]"c
                    escaped.Append("[").Append(c).Append("]")
                Case Else
                    escaped.Append(c)
            End Select
        Next
        Return "FullName LIKE '%" & escaped.ToString & "%'"
    End Function

    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' Goes back to page 0 because the filtered list may have fewer pages.
        dgBabies.CurrentPageIndex = 0
        ShowList(Nothing)
    End Sub

    Private Sub btnShowAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        txtSearchName.Text = String.Empty
        ' Clears the name and flags a reload, so ShowList queries the database again.
        sc.BabyList.ReloadBabyList = True
        dgBabies.CurrentPageIndex = 0
        ShowList(Nothing)
    End Sub

    Private Sub dgBabies_PageIndexChanged(ByVal source As Object, ByVal e As DataGridPageChangedEventArgs) Handles dgBabies.PageIndexChanged
        ' The new page is shown from the cached view, with no new query.
        dgBabies.CurrentPageIndex = e.NewPageIndex
        ShowList(Nothing)
    End Sub

    ''' <summary>The name is stored text, shown as written rather than read as markup.</summary>
    Private Sub dgBabies_ItemDataBound(ByVal sender As Object, ByVal e As DataGridItemEventArgs) Handles dgBabies.ItemDataBound
        ' Only data rows have the name link.
        If e.Item.ItemType = ListItemType.Header OrElse e.Item.ItemType = ListItemType.Footer OrElse e.Item.ItemType = ListItemType.Pager Then Exit Sub
        ' The LinkButton is the first control of column 0. Its bound text is encoded before it is
        ' rendered.
        Dim name As LinkButton = CType(e.Item.Cells(0).Controls(0), LinkButton)
        name.Text = Server.HtmlEncode(name.Text)
    End Sub

    Private Sub dgBabies_ItemCommand(ByVal source As Object, ByVal e As DataGridCommandEventArgs) Handles dgBabies.ItemCommand
        If e.CommandName <> "Select" Then Exit Sub
        ' DataKeys is indexed by the row's position on the current page.
        Dim id As String = dgBabies.DataKeys(e.Item.ItemIndex).ToString
        ' Parsing and re-formatting the Guid means only Guid text reaches the filter string.
        ' Table.Select searches the whole table, ignoring the view's name filter.
        Dim rows() As DataRow = sc.BabyList.LastBabyList.Table.Select("id = '" & New Guid(id).ToString & "'")
        ' If the baby is no longer in the cached table, nothing happens.
        If rows.Length = 0 Then Exit Sub
        SetSessionBaby(rows(0))
        ' Redirect with False lets the request finish after the session baby has been set.
        Response.Redirect("BabySummary2.aspx", False)
    End Sub

    ''' <summary>Makes the baby of a list row the session's baby.</summary>
    Private Sub SetSessionBaby(ByVal row As DataRow)
        Dim protocol As New ProtocolContext("", GuidOf(row, "protocol_used"))
        Dim baby As New BabyContext(TextOf(row, "FullName"), CType(row("id"), Guid), _
            New ProtocolStateContext(TextOf(row, "stateName"), GuidOf(row, "stateCode")), _
            New EHDIStageContext(TextOf(row, "baby_stageName"), GuidOf(row, "baby_stageCode")), _
            String.Empty, New TestContext, New RecommendedActionContext, _
            IIf(IsDBNull(row("birth_datetime")), Date.Now, row("birth_datetime")), protocol)
        baby.TrackingStatus = New TrackingStatusContext(TextOf(row, "tracking_status"), GuidOf(row, "tsc"))
        baby.BirthFacility = New FacilityContext(GuidOf(row, "birthing_facility_id"), TextOf(row, "birth_facility"))
        Dim responsible As Guid = GuidOf(row, "responsible_facility")
        ' The responsible facility's name is looked up from its id instead of being taken from the
        ' row.
        baby.ResponsibleFacility = New FacilityContext(responsible, Common.GetFacilityNameFromID(Session, responsible))
        sc.Baby = baby
        ' For a group instance, the protocol gets empty starting stage and state and becomes the
        ' session's protocol.
        If sc.Facility.InstanceRepresentsAGroup() Then
            protocol.StartingEHDIStage = New EHDIStageContext
            protocol.StartingProtocolState = New ProtocolStateContext
            sc.Protocol = protocol
        End If
    End Sub

    Private Shared Function TextOf(ByVal row As DataRow, ByVal column As String) As String
        ' A missing column gives an empty string. DBNull also gives an empty string through
        ' ToString.
        If Not row.Table.Columns.Contains(column) Then Return String.Empty
        Return row(column).ToString
    End Function

    Private Shared Function GuidOf(ByVal row As DataRow, ByVal column As String) As Guid
        ' A missing column or DBNull gives Guid.Empty. Text that is not a Guid makes New Guid
        ' throw.
        If Not row.Table.Columns.Contains(column) OrElse IsDBNull(row(column)) Then Return Guid.Empty
        Return New Guid(row(column).ToString)
    End Function
End Class
End Namespace
