Imports System.Web.UI.WebControls

Namespace Controls
Public Class RecomAction
    Inherits System.Web.UI.UserControl

    ''' <summary>
    ''' Business-layer object, fetched from the session through GetBLObject just before each fetch
    ''' or delete rather than kept between requests.
    ''' </summary>
    Private RecomAction1 As BusinessLayer.RecomAction
    ''' <summary>
    ''' Filled from the business layer on the first request and after a delete, and from the session
    ''' on postbacks; RowDataBound and BtnDelete_Click index into it, so it must be set before the
    ''' grid binds or a delete runs.
    ''' </summary>
    Private RecomActionDataSet1 As DataSet
    Protected WithEvents dgRecomActionList As System.Web.UI.WebControls.GridView
    Protected WithEvents BtnDelete As System.Web.UI.WebControls.Button
    Protected WithEvents hidSelectedRow As System.Web.UI.WebControls.HiddenField

    Protected sc As SessionContext

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        sc = Session.Item("sessionContext")
        If sc Is Nothing Then
            ' Passing True ends the response here, so the rest of Page_Load does not run without a
            ' logged-in context.
            Response.Redirect("Login.aspx?msg=to&from=RAction", True)
        ElseIf Not (sc.IsLoggedIn()) Then
            Response.Redirect("Login.aspx?msg=lo&from=RAction", True)
        End If
        ' When the user cancels the confirm dialog, the handler returns false, which stops the
        ' button's postback, so BtnDelete_Click never fires.
        BtnDelete.Attributes.Add("onclick", "if(confirm('Do you want to delete the selected Recommended Action?')){}else{return false}")

        ' Hides the server-side delete button entirely, unlike the Add and Edit buttons, whose
        ' visibility is set through the style strings below.
        BtnDelete.Visible = sc.User.AllowUserToEditRecords()

        ' The first request reads fresh data and caches it in the session; postbacks rebind from
        ' that cached copy, so the row indexes the browser posts back match the rows it was shown.
        If (Not IsPostBack) Then
            RecomAction1 = GetBLObject("RecomAction", Session)
            RecomActionDataSet1 = RecomAction1.getRecomAction(sc.Baby.Id)
            Session("RecomActionDataSet1") = RecomActionDataSet1
            Me.dgRecomActionList.DataSource = RecomActionDataSet1
            Me.dgRecomActionList.DataBind()
            If sc.Log_User_Views Then
                Try
                    sc.Facility.ProtocolEngine.LogUserView(sc.Baby.Id, "Recommended Actions", sc.User.Name)
                Catch ex As Exception
                    ' A logging failure only shows a popup; the grid is already bound and the page
                    ' still loads.
                    PopupMessage(Response, "Could not log user view:" + ex.Message)
                End Try
            End If
        Else
            RecomActionDataSet1 = CType(Session("RecomActionDataSet1"), DataSet)
            ' Its DefaultView: Mono binds a typed table's rows themselves, whose getters throw on nulls.
            Me.dgRecomActionList.DataSource = RecomActionDataSet1.Tables(0).DefaultView
            Me.dgRecomActionList.DataBind()
        End If
        ' The markup binds the Add and Edit buttons' style (GetVisibilty...).
        DataBind()
    End Sub

    ''' <summary>
    ''' "visibility: hidden" keeps the button's layout space while hiding it, so the layout does not
    ''' shift between users with different rights.
    ''' </summary>
    Protected Function GetVisibiltyForAddButton() As String
        If (Me.sc.User.AllowUserToAddRecords()) Then
            Return ("visibility: visible;")
        Else
            Return ("visibility: hidden;")
        End If
    End Function

    Protected Function GetVisibiltyForEditAndDeleteButtons() As String
        If (Me.sc.User.AllowUserToEditRecords()) Then
            Return ("visibility: visible;")
        Else
            Return ("visibility: hidden;")
        End If
    End Function


    Private Sub dgRecomActionList_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles dgRecomActionList.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            e.Row.Attributes.Add("style", "cursor:pointer")
            ' The grid row index is used directly as the table row index, so grid rows must be in
            ' table order. For example, the third data row has RowIndex 2 and takes its recom_id
            ' from Rows(2).
            e.Row.Attributes("onclick") = "rowSelected('" & RecomActionDataSet1.Tables(0).Rows(e.Row.RowIndex).Item("recom_id").ToString() & "','" & sc.Baby.Id.ToString() & "'," & e.Row.RowIndex & ", false);"
        End If
    End Sub

    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        ' An empty hidden field means no row was clicked, so nothing is deleted.
        If String.IsNullOrEmpty(Me.hidSelectedRow.Value) Then
            Exit Sub
        End If
        RecomAction1 = GetBLObject("RecomAction", Session)
        ' The hidden field's text is converted implicitly to a row index into the session copy
        ' loaded in Page_Load, which runs before this handler; for example, "2" selects Rows(2).
        RecomAction1.deleteRecomAction(RecomActionDataSet1.Tables(0).Rows(Me.hidSelectedRow.Value).Item("recom_id"))

        ' Refetches after the delete so that both the grid and the session cache drop the deleted
        ' row.
        RecomActionDataSet1 = RecomAction1.getRecomAction(sc.Baby.Id)
        Session("RecomActionDataSet1") = RecomActionDataSet1
        Me.dgRecomActionList.DataSource = RecomActionDataSet1
        Me.dgRecomActionList.DataBind()

        Dim updateCreatedProtocol As Boolean = False
        updateProtocol(Session, updateCreatedProtocol, True)
        ' The popup appears only if the flag is True once updateProtocol returns.
        If updateCreatedProtocol Then
            PopupMessage(Response, "This baby has been moved to " + sc.Baby.ProtocolState.StateName + "!")
        End If
        sc.BabyList.ReloadBabyList = True
    End Sub

End Class
End Namespace
