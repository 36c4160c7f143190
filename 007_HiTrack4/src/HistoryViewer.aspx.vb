Imports System.Web.UI

Public Class DatabaseHistoryViewer
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    'Do not delete or move it.
    Private designerPlaceholderDeclaration As System.Object

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not IsPostBack Then
            Dim oDatabase As New HiTrack_4.BusinessLayer.Database_History(Common.ConnectionString)
            grdDatabaseHistory.DataSource = oDatabase.GetDatabaseHistory()
            grdDatabaseHistory.DataBind()
            Session.Item("DatabaseHistoryDBObject") = oDatabase
        End If
    End Sub

    Private Sub grdDatabaseHistory_SortCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.DataGridSortCommandEventArgs) Handles grdDatabaseHistory.SortCommand
        Dim sortDirection As String = " asc"
        Dim dBHistory As HiTrack_4.BusinessLayer.Database_History = Session.Item("DatabaseHistoryDBObject")
        Dim dssHistory As New DataView(dBHistory.GetDatabaseHistory())

        If Not Session("LastDatabaseHistorySort") Is Nothing Then
            Dim sSortArr As String() = Session("LastDatabaseHistorySort").ToString.Split(" "c)

            If sSortArr(0).ToLower = e.SortExpression.ToLower Then
                If sSortArr(1) = "asc" Then
                    sortDirection = " desc"
                End If
            End If
        End If

        dssHistory.Sort = e.SortExpression & sortDirection

        Session.Item("LastDatabaseHistorySort") = dssHistory.Sort

        grdDatabaseHistory.DataSource = dssHistory
        grdDatabaseHistory.DataBind()
    End Sub
End Class
