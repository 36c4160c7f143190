''' <summary>
''' User control that shows a baby's most conclusive results in a data grid. On init it checks the
''' session context and sends the user to the login page when the context is missing or not logged
''' in. On first load it fetches a business object for the baby's responsible facility, generates
''' the "NiceMCRs" table and binds it. On postback it only fetches that object again. CalcMCRs
''' recalculates through the object stored in the session under "MCResults" and rebinds the grid.
''' </summary>
Public Class MCResults
    Inherits System.Web.UI.UserControl

    Protected WithEvents dgdMCRs As System.Web.UI.WebControls.DataGrid

    Dim mcrs As BusinessLayer.MostConclusiveResults
    Dim dsmcrs As DataSet


#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

#End Region

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        Dim currentContext As SessionContext = CType(Session("sessionContext"), SessionContext)

        If currentContext Is Nothing Then
            ' Passing True ends the response, so the rest of init never runs without a context;
            ' the msg value differs from the logged-out case.
            Response.Redirect("Login.aspx?msg=to&from=MCRs", True)
        Else
            If Not currentContext.IsLoggedIn() Then
                Response.Redirect("Login.aspx?msg=lo&from=MCRs", True)
            End If
        End If

        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()

        'Put user code to initialize the page here
        If Not Page.IsPostBack Then
            Try
                mcrs = Common.GetBLObject("MCResults", Session, currentContext.Baby.ResponsibleFacility.Id)
                mcrs.SetCurrentBaby(currentContext.Baby.Id)
                mcrs.GenerateNiceMCRsForCurrentBaby()
                dsmcrs = mcrs.MyDataSet()

                If dsmcrs Is Nothing = False Then
                    SetDataGridSource(dsmcrs)

                    If dgdMCRs.Columns.Count > 0 Then
                        dgdMCRs.Columns(1).HeaderText = "Result"
                    End If
                End If
            Catch ex As Exception
                ' Errors are only traced, and clearing the "MCResults" session entry makes
                ' CalcMCRs skip any recalculation.
                System.Diagnostics.Trace.WriteLine(ex.ToString(), "MCResults")
                Session("MCResults") = Nothing
            End Try
        Else
            If Session("sessionContext").baby.id Is Nothing Or currentContext.Baby.Id.Equals(System.Guid.Empty) Then
            End If
            mcrs = Common.GetBLObject("MCResults", Session, currentContext.Baby.ResponsibleFacility.Id)
        End If
    End Sub

    Public Function CalcMCRs(ByRef strMEssage As String) As Boolean
        If Session("MCResults") Is Nothing = False Then
            Dim baby As BabyContext = CType(Session("sessionContext").baby, BabyContext)
            ' Rebinding happens only when a baby context exists and CalculateMCRs reports success;
            ' strMEssage comes back to the caller by reference.
            If Not baby Is Nothing AndAlso baby.CalculateMCRs(Session("MCResults"), strMEssage) Then
                Session("MCResults").GenerateNiceMCRsForCurrentBaby()
                Dim mcrDS As DataSet = CType(Session("MCResults").MyDataSet, DataSet)

                Me.SetDataGridSource(mcrDS)
                Return True
            End If

            Return False
        Else
        End If
    End Function

    Private Sub SetDataGridSource(ByVal ds As DataSet)
        dgdMCRs.DataSource = ds
        ' Binds the table that GenerateNiceMCRsForCurrentBaby is called to produce before each
        ' bind.
        dgdMCRs.DataMember = "NiceMCRs"
        dgdMCRs.DataBind()
    End Sub

    Public ReadOnly Property MCRBLObject() As BusinessLayer.MostConclusiveResults
        Get
            ' Nothing when the fetch at init threw.
            Return mcrs
        End Get
    End Property
End Class
