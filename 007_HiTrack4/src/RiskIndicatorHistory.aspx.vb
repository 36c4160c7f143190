' Shows, in a popup window, the risk indicator assessment history of the baby in the session. On
' the first request it validates the session, fetches the history from the business layer, binds
' the Assessments table to the grid and then colours each cell by its value. If the table has only
' one column, a no-history label is added instead. Errors from the fetch are shown in a popup and
' the window is closed.
Option Explicit On

Imports System.Drawing

Public Class RiskIndicatorHistory
    Inherits System.Web.UI.Page
    Protected WithEvents frmRiskIndicatorHistory As System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents lblRiskHist As System.Web.UI.WebControls.Label
    Protected WithEvents dgRiskHist As System.Web.UI.WebControls.DataGrid

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub
    Protected WithEvents dgdContacts As System.Web.UI.WebControls.DataGrid

    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    'Do not delete or move it.
    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ctx As SessionContext = CType(Session("sessionContext"), SessionContext)
        If Not Common.ValidateSessionForPopUp(False, ctx, Response) Then
            Exit Sub
        End If

        If Not IsPostBack Then
            ' An empty baby name leaves the heading as "Risk Indicator History" with no suffix.
            Me.lblRiskHist.Text = "Risk Indicator History" & IIf(ctx.Baby.Name = "", "", " for " & ctx.Baby.Name)

            Dim clsObj As BusinessLayer.RiskIndicators = _
                        CType(Common.GetBLObject("RiskIndicators", Session), BusinessLayer.RiskIndicators)
            If IsNothing(clsObj) Then
                Common.PopupMessage(Response, "Could not get the WSRiskIndicators web service.")
                Common.CloseWindow(Response)
            End If
            Try
                Dim temp As DataSet = clsObj.GetAssessmentHistory(ctx.Baby.Id)

                ' A table with one column or fewer is treated as no history: for example, two
                ' columns bind the grid, while a single column adds the label instead.
                If temp.Tables("Assessments").Columns.Count > 1 Then
                    dgRiskHist.DataSource = temp
                    dgRiskHist.DataMember = "Assessments"
                    dgRiskHist.DataBind()
                    ' Colouring must come after DataBind, since it reads the cell texts the
                    ' binding just produced.
                    ColorIndicators()
                Else
                    Dim nie As New System.Web.UI.WebControls.Label
                    nie.Text = "There is no risk indicator history" & IIf(ctx.Baby.Name = "", "", " for " & ctx.Baby.Name)
                    nie.CssClass = "error_text"
                    Me.Controls.Add(nie)
                End If

            Catch ex As Exception
                Common.PopupMessage(Response, ex.Message)
                Common.CloseWindow(Response)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Walks every cell of every bound row and sets its text colour: Y red, N blue, U and any other
    ''' text black. A cell showing Y turns red, and a blank cell stays black.
    ''' </summary>
    Private Sub ColorIndicators()
        Dim i As Integer = 0
        Dim j As Integer = 0
        With Me.dgRiskHist
            For i = 0 To .Items.Count - 1
                For j = 0 To .Items(i).Cells.Count - 1
                    Dim tval As String = .Items(i).Cells(j).Text
                    If tval = "Y" Then
                        .Items(i).Cells(j).ForeColor = Color.Red
                    ElseIf tval = "N" Then
                        .Items(i).Cells(j).ForeColor = Color.Blue
                    ElseIf tval = "U" Then
                        .Items(i).Cells(j).ForeColor = Color.Black
                    Else
                        .Items(i).Cells(j).ForeColor = Color.Black
                    End If
                Next j
            Next i
        End With
    End Sub
End Class
