' Popup page for adding or editing one custom field. On first display, the query-string mode picks
' between a blank form ("new") and a form filled from the row whose code Guid matches, looked up
' in a DataTable kept in session. Save sends the fields to the business object's add or modify
' call. On success it refreshes the opener and closes the popup; on failure it shows the error and
' the popup stays open. A missing or logged-out session closes the window and ends the request.
Imports HiTrack_4.BusinessLayer

Public Class CustomFieldDetail
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region
    ''' <summary>
    ''' Business object fetched on every request in Page_Load, which runs before btnSave_Click uses
    ''' it.
    ''' </summary>
    Protected BLObjectPropertyName As ObjectPropertyName


    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sessionCtxt As SessionContext = CType(Session("sessionContext"), SessionContext)

        ' A missing session and a logged-out session are handled the same way: refresh the opener,
        ' close the popup and stop the request so nothing below runs.
        If sessionCtxt Is Nothing Then
            Common.RefreshParent(Response, "")
            Common.CloseWindow(Response)
            Response.End()
        ElseIf Not sessionCtxt.IsLoggedIn() Then
            Common.RefreshParent(Response, "")
            Common.CloseWindow(Response)
            Response.End()
        End If

        BLObjectPropertyName = CType(Common.GetBLObject("ObjPropertyName", Session, New Object() {}), ObjectPropertyName)
        Me.lblError.Visible = False

        ' Controls are filled only on first display, so on postback Save reads the values the user
        ' typed.
        If Not Page.IsPostBack Then
            Dim mode As String = Request.QueryString("mode")
            ' Any other mode, including none, is treated as an edit and needs a "code" query value
            ' that parses as a Guid.
            If mode = "new" Then
                Me.lblEditInfo.Text = "Add Custom Field"
                Me.txtFieldName.Text = String.Empty
                Me.txtValues.Text = String.Empty
                Me.chkShow.Checked = True
                Me.txtAltCode.Text = String.Empty
            Else
                Dim codeTable As DataTable = CType(Session("dtCodeTableSource"), DataTable)
                Dim code As System.Guid = New System.Guid(Request.QueryString("code"))
                ' The filter text comes from Guid.ToString, so it holds only hex digits and
                ' hyphens.
                Dim rows() As DataRow = codeTable.Select("code='" & code.ToString() & "'")
                ' With no match, the user is told, the opener is refreshed and the popup is closed
                ' without filling the form.
                If rows.Length <= 0 Then
                    Common.PopupMessage(Response, "The row you selected for editing cannot be found in the database - it may have been deleted by another user." & _
                                        "\n\nThe Custom Field view will be refreshed when you click OK.")
                    Common.RefreshParent(Response, "")
                    Common.CloseWindow(Response)
                    Exit Sub
                End If
                Dim row As DataRow = rows(0)
                Me.txtFieldName.Text = Common.NullValueString(row, "description")
                Me.txtValues.Text = Common.NullValueString(row, "possible_values")
                ' Visibility is stored as a number; any non-zero value ticks the box.
                Me.chkShow.Checked = CShort(row("visibility")) <> 0
                Me.txtAltCode.Text = Common.NullValueString(row, "alt_code")
                Me.lblEditInfo.Text = "Edit Custom Field"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mode is read again from the query string, which is still present on postback, to choose add
    ''' or modify.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim mode As String = Request.QueryString("mode")
        If mode = "new" Then
            ' Success is signalled by a non-empty Guid. Only the alternate code is trimmed.
            Dim objId As Guid = Me.BLObjectPropertyName.AddObjectPropertyName(txtFieldName.Text, #1/1/1900#, chkShow.Checked, -1, txtValues.Text, CStr(Session("sessionContext").User.Name), txtAltCode.Text.Trim)
            If objId.Equals(System.Guid.Empty) Then
                Common.PopupMessage(Response, "The entry could not be saved." & vbLf & vbLf & _
                                                     "Details: " + Me.BLObjectPropertyName.ErrorMessages)
                Exit Sub
            End If
        Else
            ' Modify targets the same code Guid used to load the form and reports failure by
            ' returning False.
            If (Me.BLObjectPropertyName.ModifyObjectPropertyName(New Guid(Request.QueryString("code")), txtFieldName.Text, #1/1/1900#, chkShow.Checked, -1, txtValues.Text, CStr(Session("sessionContext").User.Name), txtAltCode.Text.Trim) = False) Then
                Common.PopupMessage(Response, "The entry could not be saved." & vbLf & vbLf & _
                                                     "Details: " + Me.BLObjectPropertyName.ErrorMessages)
                Exit Sub
            End If
        End If
        ' Reached only after a successful save.
        Common.RefreshParent(Response, "")
        Common.CloseWindow(Response)
    End Sub
End Class
