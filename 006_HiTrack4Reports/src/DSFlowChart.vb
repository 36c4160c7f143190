''' <summary>
''' The flow chart's output: g_or_f lists the facilities or groups, criteria the selection text, and
''' each count table holds one label, bcount and g_or_f_id row per box of the chart, as
''' FlowChartReport adds them. Run replaces AllBabies with the babies it counted.
''' </summary>
<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class DSFlowChart
    Inherits Global.System.Data.DataSet

    Private Shared ReadOnly CountTableNames() As String = {"InpScreened", "InpNotScreened", "InpCount", "TotalCount", "InpReferredToOP", _
        "OutpLNotScreened", "OutpLCount", "OutpRNotScreened", "OutpRCount", "RiskIndicatorCount", "NotEval", "EvalSubCategory", _
        "TotalEvalCount", "EvalInProcess", "AtypicalCount", "ConfirmedLoss"}

    Public Sub New()
        MyBase.New("DSFlowChart")
        Dim g_or_f As DataTable = Me.Tables.Add("g_or_f")
        g_or_f.Columns.Add("id", GetType(Guid))
        g_or_f.Columns.Add("name", GetType(String))
        For Each tableName As String In CountTableNames
            Dim counts As DataTable = Me.Tables.Add(tableName)
            counts.Columns.Add("label", GetType(String))
            counts.Columns.Add("bcount", GetType(Integer))
            counts.Columns.Add("g_or_f_id", GetType(Guid))
        Next
        Me.Tables.Add("AllBabies").Columns.Add("g_or_f_id", GetType(Guid))
        Me.Tables.Add("criteria").Columns.Add("criteriaName", GetType(String))
    End Sub

    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub
End Class
