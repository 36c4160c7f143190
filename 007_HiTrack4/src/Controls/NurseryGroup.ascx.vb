' Code-behind for a user control that lets a logged-in user pick, add, rename, obsolete and delete
' nursery groups, and choose which nurseries belong to each. Three session keys are shared by the
' handlers. "AllNurseriesGroups" caches the group table bound to the dropdown.
' "SelectedNurseryGroup" holds the group id that the GroupBuilder lists are loaded for.
' "NurseryGroupAction" holds "Add" or "Edit" and tells the save path whether to create a group
' first. Most handlers follow the same order: write to the business object, rebind the dropdown,
' restore the selection, then rebind the builder for the selected id.
Option Strict Off
Option Explicit On 

Imports HiTrack_4.BusinessLayer.Exceptions
Imports HiTrack_4.BusinessLayer

Namespace Controls
Public Class NurseryGroup
    Inherits System.Web.UI.UserControl

    Protected WithEvents pnlGroupName As System.Web.UI.WebControls.Panel
    Protected WithEvents txtBoxGroupName As System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents btnCancelEditName As System.Web.UI.WebControls.Button
    Protected WithEvents btnSaveDescChange As System.Web.UI.WebControls.Button
    Protected WithEvents pnlSelectGroup As System.Web.UI.WebControls.Panel
    Protected WithEvents DropDownList1 As System.Web.UI.WebControls.DropDownList
    Protected WithEvents btnEditName As System.Web.UI.WebControls.Button
    Protected WithEvents btnEditGroups As System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents btnAdd As System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents btnDelete As System.Web.UI.WebControls.Button
    Protected WithEvents lblExpDate As System.Web.UI.WebControls.Label
    Protected WithEvents chkObsoleted As System.Web.UI.WebControls.CheckBox
    Protected WithEvents btnSave As System.Web.UI.WebControls.Button
    ''' <summary>
    ''' Two-list picker that shows the nurseries inside and outside the selected group;
    ''' SaveNurseries reads the user's final split back from it.
    ''' </summary>
    Protected WithEvents gbNurseryGroup As GroupBuilder

    ''' <summary>
    ''' Fetched anew from the session on every Page_Load, so each handler can rely on it being set.
    ''' </summary>
    Private m_NurseryGroup As BusinessLayer.NurseryGroup
    Private ds As DataSet
    ''' <summary>
    ''' These public flags are reset to False on every load and set to True only by handlers that
    ''' fail or reset, so a caller can check them after the postback events have run.
    ''' </summary>
    Public blnGroupSettingsChanged As Boolean
    Public blnGroupDescChangeErr As Boolean
    Public blnSaveErr As Boolean
    Private gdGroupId As Guid
    Private Const cbCol As Int16 = 0
    Private Const idCol As Int16 = 1

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    'Do not delete or move it.
    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    ''' <summary>
    ''' A missing session context redirects with "to" and a logged-out one with "lo"; passing True
    ''' ends the response, so the code below runs only for a logged-in user.
    ''' </summary>
    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim oSessionContext As SessionContext
        oSessionContext = CType(Session("sessionContext"), SessionContext)

        If oSessionContext Is Nothing Then
            Response.Redirect("Login.aspx?msg=to&from=NGroup", True)
        Else
            If Not oSessionContext.IsLoggedIn() Then
                Response.Redirect("Login.aspx?msg=lo&from=NGroup", True)
            End If
        End If

        Me.m_NurseryGroup = CType(Common.GetBLObject("NurseryGroup", Session), BusinessLayer.NurseryGroup)
        ' In edit mode the selected group id is refreshed from the posted dropdown value before
        ' any event handler reads it.
        If Not Session("NurseryGroupAction") Is Nothing AndAlso Session("NurseryGroupAction") = "Edit" Then
            Session("SelectedNurseryGroup") = Me.GetCurrentSelectedGroup
        End If
        Me.blnGroupSettingsChanged = False
        Me.blnGroupDescChangeErr = False
        Me.blnSaveErr = False
    End Sub

#Region "Data Binding"
    ''' <summary>
    ''' Passing True reloads the groups from the business layer and replaces the session cache;
    ''' passing False rebinds from that cache, which must already have been filled by an earlier
    ''' True call.
    ''' </summary>
    Public Sub BindDSForNurseryGroupDDL(ByVal FreshFromBusinessLayer As Boolean)
        Dim dtNurseryGroups As DataTable
        If FreshFromBusinessLayer Then
            dtNurseryGroups = Me.m_NurseryGroup.RetrieveNurseryGroupList
            Session.Add("AllNurseriesGroups", dtNurseryGroups)
        Else
            dtNurseryGroups = CType(Session("AllNurseriesGroups"), DataTable)
        End If

        Dim CurrentIndex As Integer
        ' The old position is captured before DataBind resets the list, so the same row can be
        ' selected again afterwards.
        CurrentIndex = Me.GetSelectedIndex

        With Me.DropDownList1
            .DataSource = dtNurseryGroups
            .DataTextField = "description"
            .DataValueField = "id"
            .DataBind()
        End With

        ' If the list shrank, the index falls back to the first item; for example, index 4 in a
        ' list that now has 4 items becomes 0.
        If CurrentIndex >= Me.DropDownList1.Items.Count Then
            CurrentIndex = 0
        End If

        If Me.DropDownList1.Items.Count > 0 Then
            Me.DropDownList1.SelectedIndex = CurrentIndex

            ' ThatObsoletedDateIsEmpty indexes the table by the dropdown's selected index, so it
            ' only works after SelectedIndex has been set on the line above.
            Me.chkObsoleted.Checked = Not ThatObsoletedDateIsEmpty(dtNurseryGroups)

            Session("SelectedNurseryGroup") = Me.GetCurrentSelectedGroup
            Session("NurseryGroupAction") = "Edit"
            Me.txtBoxGroupName.Value = Me.DropDownList1.SelectedItem.Text
        Else
            ' With no groups at all, the control switches straight into add mode.
            Me.btnAdd_ServerClick(Nothing, Nothing)
        End If
    End Sub

    Public Sub BindDSForNurseryGroups()
        ' Both lists are loaded for the id in "SelectedNurseryGroup", so callers must set that key
        ' before calling this method; nurseries are shown by "NurseryDescription" and keyed by
        ' "id".
        gbNurseryGroup.BindData(Me.m_NurseryGroup.RetrieveNurseryInGroupList(CType(Session("SelectedNurseryGroup"), System.Guid)).Tables(0), _
            Me.m_NurseryGroup.RetrieveNurseryNotInGroupList(CType(Session("SelectedNurseryGroup"), System.Guid)).Tables(0), _
            "NurseryDescription", "id", "Nurseries in Group", "Nurseries Not In Group", "Nurseries", True, True)
    End Sub

#End Region

#Region "Event Process"

    Private Sub DropDownList1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DropDownList1.SelectedIndexChanged
        ShowGroupEditUI()
    End Sub

#Region "A. ADD Button(btnadd)"

    ''' <summary>
    ''' Enters add mode: the name panel replaces the selector, the obsolete box is cleared and the
    ''' builder is loaded for Guid.Empty, the id a group has before it is created.
    ''' </summary>
    Private Sub btnAdd_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.ServerClick
        Me.chkObsoleted.Checked = False
        Me.pnlGroupName.Visible = True
        Me.pnlSelectGroup.Visible = False

        Session("SelectedNurseryGroup") = System.Guid.Empty
        Me.BindDSForNurseryGroups()
        Session("NurseryGroupAction") = "Add"
        Me.txtBoxGroupName.Value = ""
        Me.blnGroupSettingsChanged = False
    End Sub

#End Region

#Region "C. DELETE button(btnDelete)"

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            Me.m_NurseryGroup.DeleteNurseryGroup(CType(Session("SelectedNurseryGroup"), System.Guid))
            ' Clearing the selection makes GetSelectedIndex return 0, so after the delete the
            ' first remaining group is selected; if none remain, the rebind falls into add mode.
            Me.DropDownList1.SelectedIndex = -1
            Me.BindDSForNurseryGroupDDL(True)
            Me.BindDSForNurseryGroups()
            Me.blnGroupSettingsChanged = False
        Catch ex As Exception
            Common.PopupMessage(Response, "Error occured in NurseryGroup.Delete: " + JsText(ex.Message))
        End Try
    End Sub

#End Region

#Region "D. EDIT button (btnEditGroups)"

    Private Sub btnEditGroups_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditGroups.ServerClick
        ShowGroupEditUI()
    End Sub

#End Region

    ''' <summary>
    ''' 1900-01-01 marks a group that is not obsolete; ThatObsoletedDateIsEmpty treats the same date
    ''' as empty, so ticking the box stores today's date and unticking it stores the marker.
    ''' </summary>
    Private Function GetObsoletedDate() As Date
        If Me.chkObsoleted.Checked Then
            GetObsoletedDate = Today.Date
        Else
            GetObsoletedDate = New Date(1900, 1, 1)
        End If
    End Function

#Region "B. SAVE button (btnSave)"

    ''' <summary>
    ''' The session action decides the path: "Add" creates the group and then updates it, while
    ''' anything else updates the group currently selected in the dropdown. Validation errors set
    ''' blnSaveErr in add mode and blnGroupDescChangeErr in edit mode.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim gdGroupId As Guid
        Dim nIndex As Integer
        Dim strDesc As String
        Dim strErrMsg As String = ""
        Dim boolAdd As Boolean = False
        Dim obsoletedDate As Date

        If Session("NurseryGroupAction") = "Add" Then
            boolAdd = True
        End If

        If boolAdd Then
            ' The duplicate check reads the cached "AllNurseriesGroups" table, so a name added by
            ' another user since the last rebind is not seen here.
            If CheckIfNameExists_Add() Then
                Me.blnSaveErr = True
                Common.PopupMessage(Response, "Group description '" & JsText(Trim(Me.txtBoxGroupName.Value)) & "' already exists!\n\nPlease try another name.")
                Exit Sub
            ElseIf Trim(Me.txtBoxGroupName.Value) = "" Then
                Me.blnSaveErr = True
                Common.PopupMessage(Response, "Please enter the group name!")
                Exit Sub
            End If
        Else
            If CheckIfNameExists_Edit() Then
                Common.PopupMessage(Response, "Group description '" & JsText(Trim(Me.txtBoxGroupName.Value)) & "' already exists!\n\nPlease try another name.")
                Me.blnGroupDescChangeErr = True
                Exit Sub
            ElseIf Trim(Me.txtBoxGroupName.Value) = "" Then
                Common.PopupMessage(Response, "Please enter the group name!")
                Me.blnGroupDescChangeErr = True
                Exit Sub
            End If
        End If

        ' The index is saved before BindDSForNurseryGroupDDL(True) resets the dropdown, and is
        ' restored afterwards for an edit.
        nIndex = Me.DropDownList1.SelectedIndex

        If Not Me.txtBoxGroupName Is Nothing Then
            strDesc = Trim(Me.txtBoxGroupName.Value)
        Else
            strDesc = Me.DropDownList1.SelectedItem.Text
        End If

        Try
            If boolAdd Then
                gdGroupId = Me.m_NurseryGroup.CreateNurseryGroup(Trim(Me.txtBoxGroupName.Value), Me.GetObsoletedDate)
            Else
                gdGroupId = Me.GetCurrentSelectedGroup()
            End If

            ' Uses the same today-or-1900-01-01 rule as GetObsoletedDate, so the update also
            ' applies to a newly created group.
            obsoletedDate = CDate(IIf(Me.chkObsoleted.Checked, Date.Today.Date, New Date(1900, 1, 1)))

            If Not Me.m_NurseryGroup.UpdateNurseryGroup(gdGroupId, obsoletedDate, strDesc) Then
                Common.PopupMessage(Response, "An error occured when updating Nursery Group. Details: " & JsText(Me.m_NurseryGroup.ErrorMessage))
                Exit Sub
            End If

            ' Membership is saved after the group row exists and has been updated, so a new
            ' group's id is valid for the add and remove calls.
            Me.SaveNurseries(gdGroupId)
            Me.BindDSForNurseryGroupDDL(True)
            If boolAdd Then
                ' The new group is selected by its id, wherever the list sorts it.
                Me.DropDownList1.SelectedIndex = Me.DropDownList1.Items.IndexOf(Me.DropDownList1.Items.FindByValue(gdGroupId.ToString))
            Else
                Me.DropDownList1.SelectedIndex = nIndex
            End If
            ' After the rebind, the session id and the builder are realigned to the row that is
            ' now selected, and the control goes back to edit mode.
            Session("SelectedNurseryGroup") = Me.GetCurrentSelectedGroup()
            Me.BindDSForNurseryGroups()
            Me.blnGroupSettingsChanged = False
            Session("NurseryGroupAction") = "Edit"
            Me.ShowGroupEditUI()
        Catch ex As DBConcurrencyException
            Me.blnSaveErr = True
            Common.PopupMessage(Response, "The changes you want to make to this group are cancelled because another user had modified this data. The new data will be retrieved.\n\n" & JsText(ex.Message))
            Exit Sub
        Catch ex As Exception
            Me.blnSaveErr = True
            Common.PopupMessage(Response, "Error in saving the Group! " & JsText(ex.Message))
            Exit Sub
        End Try

        If Not Me.txtBoxGroupName Is Nothing Then
            strDesc = Trim(Me.txtBoxGroupName.Value)
        Else
            strDesc = Me.DropDownList1.SelectedItem.Text
        End If

        Common.PopupMessage(Response, "Nursery Group '" & JsText(strDesc) & "' has been saved successfully!" & strErrMsg)

    End Sub

    ''' <summary>
    ''' Compares the builder's current split against the database for every nursery and writes only
    ''' the differences. Stops at the first failed call, so nurseries later in the list are left
    ''' unchanged and earlier changes stay in place.
    ''' </summary>
    Private Sub SaveNurseries(ByVal gdGroupID As Guid)
        Dim boolIsSuccessful As Boolean = False
        Dim dtAllNurseries, dtAllNurseriesInGroup, dtAllNurseriesNotInGroup As DataTable

        dtAllNurseries = Me.m_NurseryGroup.RetrieveNurseryList
        dtAllNurseriesInGroup = Me.m_NurseryGroup.RetrieveNurseryInGroupList(gdGroupID).Tables(0)
        dtAllNurseriesNotInGroup = Me.m_NurseryGroup.RetrieveNurseryNotInGroupList(gdGroupID).Tables(0)

        Dim dtInGroup As DataTable = Nothing
        Dim dtNotInGroup As DataTable = Nothing
        ' Or does not short-circuit, but none of these checks dereference anything, so all three
        ' can be tested safely together.
        If dtAllNurseries Is Nothing Or _
            dtAllNurseriesInGroup Is Nothing Or _
            dtAllNurseriesNotInGroup Is Nothing Then
            Common.PopupMessage(Response, "An error occurred when loading Nursery Groups." & vbLf & vbLf & "Details: " & JsText(Me.m_NurseryGroup.ErrorMessage))
            Exit Sub
        End If

        ' The loop below reads dtInGroup, so it relies on this call filling both tables with the
        ' user's current selection.
        Me.gbNurseryGroup.RetrieveData(dtInGroup, dtNotInGroup)
        Dim dr As DataRow

        For Each dr In dtAllNurseries.Rows
            ' Reset on every pass, so a nursery that needs no change counts as a success.
            boolIsSuccessful = True
            ' Nursery "code" values are matched against the "id" column. For example, a nursery
            ' ticked into the group that is missing from the database's in-group list is added.
            If dtInGroup.Select("id='" & dr("code").ToString & "'").Length > 0 Then
                If dtAllNurseriesInGroup.Select("id='" & dr("code").ToString & "'").Length = 0 Then
                    boolIsSuccessful = Me.m_NurseryGroup.AddNurseryToNurseryGroup(gdGroupID, New Guid(dr("code").ToString))
                End If
            Else
                ' A nursery that is not ticked but is also missing from the database's
                ' not-in-group list is currently a member, so it is removed.
                If dtAllNurseriesNotInGroup.Select("id='" & dr("code").ToString & "'").Length = 0 Then
                    boolIsSuccessful = Me.m_NurseryGroup.RemoveNurseryFromNurseryGroup(gdGroupID, New Guid(dr("code").ToString))
                End If
            End If

            If Not boolIsSuccessful Then
                Common.PopupMessage(Response, "An error occurred when saving Nurseries into a Nursery Group." & vbLf & vbLf & "Details: " & JsText(Me.m_NurseryGroup.ErrorMessage))
                Exit Sub
            End If
        Next dr
    End Sub

#End Region

#Region "E. CANCEL button (btnCancelEditName)"
    Private Sub btnCancelEditName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelEditName.Click
        Me.pnlGroupName.Visible = False
        Me.pnlSelectGroup.Visible = True
        Me.blnGroupSettingsChanged = False
    End Sub
#End Region

    ''' <summary>
    ''' The session id is taken from the dropdown before the builder is rebound, so the builder
    ''' shows the group being switched to. The dropdown is rebound from the cache with False, with
    ''' no fresh database read.
    ''' </summary>
    Private Sub ShowGroupEditUI()
        Me.pnlSelectGroup.Visible = True
        Session("SelectedNurseryGroup") = Me.GetCurrentSelectedGroup()
        Me.BindDSForNurseryGroupDDL(False)
        Me.BindDSForNurseryGroups()

        Dim itemExists As Integer
        If Me.DropDownList1 Is Nothing OrElse Me.DropDownList1.SelectedItem Is Nothing Then
            itemExists = 0
        Else
            itemExists = 1
        End If

        ' itemExists is an Integer used as a condition: 1 is true and 0 is false.
        If itemExists Then
            Me.txtBoxGroupName.Value = Me.DropDownList1.SelectedItem.Text
        Else
            Me.txtBoxGroupName.Value = ""
        End If

        Me.pnlGroupName.Visible = False
        Me.blnGroupSettingsChanged = False
    End Sub

    ''' <summary>
    ''' Renames the selected group in place and keeps its obsolete state from the checkbox; the
    ''' membership lists are left untouched.
    ''' </summary>
    Private Sub btnSaveDescChange_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveDescChange.Click
        Dim gdGroupId As Guid
        Dim nIndex As Integer
        If CheckIfNameExists_Edit() Then
            Common.PopupMessage(Response, "Group description '" & JsText(Trim(Me.txtBoxGroupName.Value)) & "' already exists!\n\nPlease try another name.")
            Me.blnGroupDescChangeErr = True
        ElseIf Trim(Me.txtBoxGroupName.Value) = "" Then
            Common.PopupMessage(Response, "Please enter the group name!")
            Me.blnGroupDescChangeErr = True
        Else
            Try
                gdGroupId = Me.GetCurrentSelectedGroup()
                nIndex = Me.DropDownList1.SelectedIndex
                Dim obsoletedDate As Date

                obsoletedDate = CDate(IIf(Me.chkObsoleted.Checked, Date.Today.Date, New Date(1900, 1, 1)))

                Me.m_NurseryGroup.UpdateNurseryGroup(gdGroupId, obsoletedDate, Trim(Me.txtBoxGroupName.Value))

                ' The message is built before the dropdown is rebound, so SelectedItem.Text still
                ' holds the old name.
                Common.PopupMessage(Response, "Group name has been changed successfully from\n'" + JsText(Me.DropDownList1.SelectedItem.Text) + "' to '" + JsText(Trim(Me.txtBoxGroupName.Value)) + "'")

                Me.BindDSForNurseryGroupDDL(True)
                ' The index is restored after the rebind, and the session id and builder are then
                ' refreshed for that row.
                Me.DropDownList1.SelectedIndex = nIndex

                Session("SelectedNurseryGroup") = Me.GetCurrentSelectedGroup()
                Me.BindDSForNurseryGroups()
            Catch ex As Exception
                Me.blnGroupDescChangeErr = True
                Common.PopupMessage(Response, JsText(ex.Message))
            End Try
        End If
    End Sub

#End Region

    Private Shared Function JsText(ByVal value As String) As String
        If value Is Nothing Then Return String.Empty
        Dim sb As New System.Text.StringBuilder(value.Length)
        For Each c As Char In value
            Select Case c
                Case "\"c
                    sb.Append("\\")
                Case "'"c
                    sb.Append("\'")
                Case """"c
                    sb.Append("\""")
                Case "<"c
                    sb.Append("\x3c")
                Case ">"c
                    sb.Append("\x3e")
                Case ControlChars.Cr
                    sb.Append("\r")
                Case ControlChars.Lf
                    sb.Append("\n")
                Case Else
                    ' U+2028 and U+2029 count as line terminators in JavaScript strings, so they
                    ' are escaped like control characters.
                    If AscW(c) < 32 OrElse AscW(c) = &H2028 OrElse AscW(c) = &H2029 Then
                        sb.Append("\u" & AscW(c).ToString("x4"))
                    Else
                        sb.Append(c)
                    End If
            End Select
        Next
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Exact match after trimming the input only, so case and stored spaces matter: "North" and
    ''' "north" count as different names.
    ''' </summary>
    Private Function CheckIfNameExists_Add() As Boolean
        For Each dr As DataRow In Session("AllNurseriesGroups").Rows
            If dr("description").ToString = Trim(txtBoxGroupName.Value) Then
                Return True
            End If
        Next dr
        Return False
    End Function

    ''' <summary>
    ''' The row at the dropdown's selected index is skipped, so a group may keep its own name. With
    ''' A, B, C and B selected, typing "B" passes while typing "C" fails. This relies on the cached
    ''' table and the dropdown having the same row order.
    ''' </summary>
    Private Function CheckIfNameExists_Edit() As Boolean
        Dim n As Integer = 0

        For Each dr As DataRow In Session("AllNurseriesGroups").Rows
            If n <> Me.DropDownList1.SelectedIndex Then
                If dr("description").ToString = Trim(Me.txtBoxGroupName.Value) Then
                    Return True
                End If
            End If
            n += 1
        Next
        Return False
    End Function

    ''' <summary>
    ''' An empty value or one that cannot be parsed as a Guid returns Guid.Empty, the same id that
    ''' add mode uses.
    ''' </summary>
    Private Function GetCurrentSelectedGroup() As Guid
        Dim GroupId As Guid = System.Guid.Empty
        If Me.DropDownList1.SelectedValue.Trim.Length = 0 Then
            Return System.Guid.Empty
        Else
            Try
                GroupId = New Guid(Me.DropDownList1.SelectedValue)
            Catch ex As Exception
                Return GroupId
            End Try
            Return GroupId
        End If
    End Function

    ''' <summary>
    ''' Only apostrophes are escaped, with a backslash, so the result suits a single-quoted script
    ''' string but not other contexts.
    ''' </summary>
    Public Function GetSelectedGroupName() As String
        GetSelectedGroupName = ""
        If IsNothing(Me.DropDownList1.SelectedItem) OrElse Me.DropDownList1.SelectedItem.Text.Trim.Length = 0 Then
            Return String.Empty
        Else
            Try
                GetSelectedGroupName = Me.DropDownList1.SelectedItem.Text.Replace("'", "\'")
            Catch ex As Exception
                Return GetSelectedGroupName
            End Try
            Return GetSelectedGroupName
        End If
    End Function

    ''' <summary>
    ''' Maps "nothing selected" (-1) to 0, so a rebind that follows selects the first item.
    ''' </summary>
    Public Function GetSelectedIndex() As Integer
        Dim nIndex As Integer

        nIndex = Me.DropDownList1.SelectedIndex
        If nIndex < 0 Then
            nIndex = 0
        End If
        Return nIndex
    End Function

    ''' <summary>
    ''' True when no group is selected, the date is DBNull, Date.MinValue or 1900-01-01, or reading the row
    ''' fails for any reason. It indexes the table by the dropdown's selected index.
    ''' </summary>
    Private Function ThatObsoletedDateIsEmpty(ByRef dt As DataTable) As Boolean
        Try
            If GetCurrentSelectedGroup().ToString <> Guid.Empty.ToString Then
                If Not dt.Rows(Me.DropDownList1.SelectedIndex)("date_obsoleted") Is DBNull.Value Then
                    Dim obsoletedDate As Date = CDate(dt.Rows(Me.DropDownList1.SelectedIndex)("date_obsoleted"))
                    ' Only the date part is compared with the marker, so a stored value of
                    ' 1900-01-01 10:00 still counts as empty.
                    If obsoletedDate <> Date.MinValue AndAlso obsoletedDate.Date <> New Date(1900, 1, 1) Then
                        Return False
                    Else
                        Return True
                    End If
                Else
                    Return True
                End If
            Else
                Return True
            End If
        Catch ex As Exception
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Switches to the name panel, filled with the selected group's name, without changing the
    ''' session action, so a following save goes through the edit path.
    ''' </summary>
    Private Sub btnEditName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditName.Click
        Dim itemExists As Integer
        If Me.DropDownList1 Is Nothing OrElse Me.DropDownList1.SelectedItem Is Nothing Then
            itemExists = 0
        Else
            itemExists = 1
        End If

        If itemExists Then
            Me.txtBoxGroupName.Value = Me.DropDownList1.SelectedItem.Text
        Else
            Me.txtBoxGroupName.Value = ""
        End If

        Me.pnlGroupName.Visible = True
        Me.pnlSelectGroup.Visible = False
    End Sub
End Class
End Namespace
