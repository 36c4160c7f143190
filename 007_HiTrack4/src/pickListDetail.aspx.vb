Imports HiTrack_4.BusinessLayer
Imports HiTrack_4.SharedLib
Public Class codeTableDetail
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub
    Protected WithEvents Form1 As System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents lblEditInfo As System.Web.UI.WebControls.Label
    Protected WithEvents lblTableInfo As System.Web.UI.WebControls.Label
    Protected WithEvents lblError As System.Web.UI.WebControls.Label
    Protected WithEvents txtDescription As System.Web.UI.WebControls.TextBox
    Protected WithEvents chkShowed As System.Web.UI.WebControls.CheckBox
    Protected WithEvents txtAltCode As System.Web.UI.WebControls.TextBox
    Protected WithEvents btnChange As System.Web.UI.WebControls.Button
    Protected WithEvents btnCancel As System.Web.UI.WebControls.Button
    Protected CodeTable1 As CodeTable

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Private Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' NOTE: The followingh additional properties should be set in the client's aspx page so they
        ' don't affect the controls that would call this popup
        txtDescription.Attributes.Add("OnKeyUp", "return LimitTextBoxEntry(event, " & 700 & ");")
        txtDescription.Attributes.Add("OnChange", "return LimitTextBoxEntry(event, " & 700 & ");")
        txtDescription.Attributes.Add("OnFocus", "return LimitTextBoxEntry(event, " & 700 & ");")
        Dim sessionContext As SessionContext
        sessionContext = Session("sessionContext")
        If Not ValidateSessionForPopUp(False, sessionContext, Response) Then
            Exit Sub
        End If
        If Not authorized(sessionContext.User, "Administration") Then
            PopupMessage(Response, "You do not have access to Pick List details.")
            browserBack(Response)
            Exit Sub
        End If

        ' Label visibility persists across postbacks, so hide it on every request and show it
        ' again only on a new error.
        lblError.Visible = False
        If Not IsPostBack Then
            ' Only populate first time through
            Dim mode As String
            Dim dsCodeTable As Data.DataSet
            Dim i, rowIndex As Integer
            Dim codeId As Guid
            Dim dr As Data.DataRow
            Dim aGuid As Guid
            mode = Request.QueryString("mode")
            If mode = "new" Then
                lblEditInfo.Text = "Add item for "
                ' Session keys carry the clientid so tables opened from different parent pages do
                ' not overwrite each other.
                lblTableInfo.Text = Session("codeTableTitle_" & Request.QueryString("clientid"))
                txtAltCode.Text = ""
                txtAltCode.Enabled = True
                txtDescription.Text = ""
                chkShowed.Checked = True
                btnChange.Text = "Save"
            Else
                ' Displaying details of an existing record
                dsCodeTable = Session("DScodeTable_" & Request.QueryString("clientid"))
                ' Throws if the id in the query string is not a valid GUID.
                codeId = New Guid(Request.QueryString("id"))
                ' The id must match a row in the table the parent cached in session; Exit For
                ' leaves rowIndex on that row for the read below.
                For rowIndex = 0 To dsCodeTable.Tables("CodeType").Rows.Count - 1
                    aGuid = CType(dsCodeTable.Tables("CodeType").Rows(rowIndex)("code"), Guid)
                    If aGuid.Equals(codeId) Then
                        Exit For
                    End If
                Next
                dr = dsCodeTable.Tables("CodeType").Rows(rowIndex)
                If Not dr.IsNull("alt_code") Then
                    txtAltCode.Text = dr("alt_code")
                    ' Once an entry has a code it stays read-only, so edits can only add a code to
                    ' an entry that has none.
                    txtAltCode.Enabled = False
                End If
                txtDescription.Text = dr("description")
                ' Visibility is stored as a short; any nonzero value means the entry shows in
                ' drop-downs.
                chkShowed.Checked = CShort(dr("visibility")) <> 0

                If mode = "edit" Then
                    ' Allow user to change description
                    lblEditInfo.Text = "Edit item for "
                    lblTableInfo.Text = Session("codeTableTitle_" & Request.QueryString("clientid"))
                    btnChange.Text = "Change"
                ElseIf mode = "delete" Then
                    lblEditInfo.Text = "Confirm Deletion for "
                    lblTableInfo.Text = Session("codeTableTitle_" & Request.QueryString("clientid"))
                    btnChange.Text = "Delete"
                    ' Don't allow user to change any fields including the name.  The item is not used in any relationship.
                    ' so the name can be recycled if necessary.
                    txtAltCode.Enabled = False
                    txtDescription.Enabled = False
                    chkShowed.Enabled = False
                End If
            End If
        End If
    End Sub

    Private Sub btnChange_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChange.Click
        Dim sessionContext As SessionContext
        sessionContext = Session("sessionContext")
        ' Postbacks are checked again because the session may have expired or changed since the
        ' pop-up opened.
        If Not ValidateSessionForPopUp(False, sessionContext, Response) Then
            Exit Sub
        End If
        If Not authorized(sessionContext.User, "Administration") Then
            PopupMessage(Response, "You do not have access to Pick List details.")
            browserBack(Response)
            Exit Sub
        End If
        ' Trim before validating so a description of only spaces is rejected and stored values
        ' carry no padding.
        txtAltCode.Text = txtAltCode.Text.Trim
        txtDescription.Text = txtDescription.Text.Trim
        CodeTable1 = GetBLObject("CodeTable", Session)

        'check for invalid input
        lblError.Text = ""
        If txtDescription.Text = "" Then lblError.Text = "The description is required!"
        If lblError.Text <> "" Then
            lblError.Visible = True
        Else
            Dim mode As String = ""
            Dim codeId As Guid
            Try
                ' "Save" and "Delete" are set only on a first load in "new" and "delete" mode and
                ' persist across postbacks; "edit" mode takes the update branch with the id from the
                ' query string.
                If btnChange.Text = "Save" Then
                    codeId = CodeTable1.GetNextGuid
                    CodeTable1.codeTableInsert(codeId, _
                       txtAltCode.Text, _
                       txtDescription.Text, _
                      #1/1/1900#, _
                       CShort(IIf(chkShowed.Checked, 1, 0)), _
                       CStr(Session("codeTableName_" & Request.QueryString("clientid"))))
                ElseIf btnChange.Text = "Delete" Then
                    CodeTable1.codeTableDelete(New Guid(Request.QueryString("id")), CStr(Session("codeTableName_" & Request.QueryString("clientid"))))
                Else
                    codeId = New Guid(Request.QueryString("id"))
                    CodeTable1.codeTableUpdate(codeId, _
                       txtAltCode.Text, _
                       txtDescription.Text, _
                      #1/1/1900#, _
                       CShort(IIf(chkShowed.Checked, 1, 0)), _
                       CStr(Session("codeTableName_" & Request.QueryString("clientid"))))
                End If
            Catch ex As Exceptions.DuplicateEntryException
                ' Give a readable message for duplicates; any other failure shows the raw
                ' exception text below.
                lblError.Text = "An entry for this 'description' or 'code' already exists in the system."
                lblError.Visible = True
                ' Leaving here keeps the pop-up open with the entered values so the user can
                ' correct them.
                Exit Sub
            Catch ex As Exception
                lblError.Text = ex.Message
                lblError.Visible = True
                Exit Sub
            End Try

            ' Update it into our current table
            ' Since we could be deleting or updating, easier just to refresh the entire table.
            ' Ensure parent fills with the current DS, make sure this window is closed
            Session("Setup_SelectedTab") = 4
            RefreshParent(Response)
            CloseWindow(Response)
        End If

    End Sub
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        CloseWindow(Response)
    End Sub

    Public Function ShowHelpMessage() As String
        Return "If this entry is shown it will be included in drop-downs for new " & _
            "data entry.  Turning off the [Show] feature allows you to retire " & _
            "unused medical people and pick lists.  Unshown entires will retain " & _
            "their association with baby records.  A locked drop-down is shown " & _
            "within a baby record when an unshown entry is being used."
    End Function

End Class
