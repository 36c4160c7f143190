Imports HiTrack_4_Reports
Imports HiTrack_4_Reports.Reports

''' <summary>
''' Wraps the general-condition control and the advanced-condition grid. It builds one WHERE clause
''' that is always limited to the current facility, and the criteria DataSets that list what was
''' chosen.
''' </summary>
Public Class UserDefinedReportSelectionCriteria
    Inherits System.Web.UI.UserControl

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

    Protected WithEvents ReportGeneralCondition1 As ReportGeneralCondition

    Protected WithEvents ReportExtraConditionGrid1 As ReportExtraConditionGrid

    Protected sc As SessionContext


    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Read again on every request, postbacks included, because whereClause and criteria both
        ' use it. If the session entry is missing, sc is Nothing and those calls fail.
        sc = CType(Session("sessionContext"), SessionContext)

        If Not IsPostBack Then

            ' When client script changes a hidden field, these handlers post back as if its hidden
            ' button were clicked. That routes the change to the matching Click handler.
            ' onpropertychange is an Internet Explorer event, so the condition field also gets
            ' onchange.
            hidReport.Attributes.Add("onpropertychange", Page.ClientScript.GetPostBackEventReference(Me.btnReport, String.Empty))
            hidConditionChange.Attributes.Add("onpropertychange", Page.ClientScript.GetPostBackEventReference(Me.btnConditionChange, String.Empty))
            hidConditionChange.Attributes.Add("onchange", Page.ClientScript.GetPostBackEventReference(Me.btnConditionChange, String.Empty))

            ' Loaded only on the first request and kept in session under "DSReportDDL". Any reader
            ' must use the same key.
            Dim dsReportDDL As DataSet = ReportCommon.getReportDDL(Common.ConnectionString)
            Session.Add("DSReportDDL", dsReportDDL)

            'Disable calculation period for normal report
            ReportGeneralCondition1.setCalculationExpDisabled()
            ' Contact conditions are disabled here as well.
            ReportGeneralCondition1.setContactDisabled()


        End If


    End Sub

    Private Sub HandleConditionChanged()

        Dim filterCondition As FilterCondition = CType(Session("AdvRptCondition"), FilterCondition)

        Dim iCount As Integer

        For iCount = 0 To filterCondition.arrFilterElements.Count - 1

            If filterCondition.arrFilterElements(iCount) IsNot Nothing Then

            End If

        Next iCount

    End Sub

    ''' <summary>
    ''' Stores the WHERE clause for the report selected criteria.
    ''' </summary>
    ''' <returns>String; the WHERE clause.</returns>
    ''' <remarks></remarks>
    Public Function whereClause() As String
        Dim WC As String = ReportGeneralCondition1.GeneralConditionWhereClause
        Dim WCSpecific As String = SpecificConditionWhereClause()

        ' Each part is joined only when it is non-empty, so no stray AND appears. General "a" with
        ' empty specific gives "a"; "a" and "b" give "a AND b".
        If WC = "" Then
            WC = WCSpecific
        ElseIf Not WCSpecific = "" Then
            WC = WC & " AND " & WCSpecific
        End If

        ' Set the advance criteria
        WCSpecific = ReportExtraConditionGrid1.ExtraConditionWhereClause()
        If WC = "" Then
            WC = WCSpecific
        ElseIf Not WCSpecific = "" Then
            WC = WC & " AND " & WCSpecific
        End If

        ' A trailing AND is added only when earlier parts exist, because the facility filter below
        ' is always appended. The result is therefore never empty: "x" becomes "x AND
        ' dbo.vwBabyFullForFacility.facility_id = '<id>'".
        If Not WC = "" Then
            WC = WC & " AND "
        End If

        'from vwBabyFullForFacility to avoid baby_ids duplication
        WC &= "dbo.vwBabyFullForFacility.facility_id = '" & sc.Facility.Id.ToString & "'"

        Dim value As String
        Dim ignoreDefault As Boolean = False
        ' Any value other than "Y", including an empty one, excludes babies still needing
        ' inpatient screening. criteria() reads the same setting, so the listed criteria match the
        ' filter.
        value = sc.Facility.Settings.RequestSettingValue("Include_IP_Babies_in_Reports", _
                                    sc.Facility.Id, _
                                    sc.Facility.Id, _
                                    Guid.Empty, sc.User.Id, ignoreDefault)

        If value <> "Y" Then
            ' Appended with no joining AND, so this fragment must start with its own connector.
            WC &= BusinessLayer.Common.GenerateExcludeIPBabiesWhereClause("dbo.vwBabyFullForFacility", sc.Facility.Id)
        End If

        Return WC

    End Function

    ''' <summary>
    ''' Defines the Specific WHERE clause for selected criteria and stores it.
    ''' </summary>
    ''' <returns>String; the WHERE clause.</returns>
    ''' <remarks></remarks>
    Private Function SpecificConditionWhereClause() As String

        Dim whetherClause As String = ""

        Return whetherClause

    End Function

    ''' <summary>
    ''' Defines the Selected Criteria for the extra selection criteria and stores it.
    ''' </summary>
    ''' <param name="ds">DataSet; stores the extra selected criteria.</param>
    ''' <remarks></remarks>
    Public Sub SpecificConditionCriteria(ByVal ds As DataSet)
        Dim arrParam(1) As String
        Dim SpecificConditionCriteria As String = ""
        Dim Label As String = "criteria"

    End Sub

    ''' <summary>
    ''' Defines the selected UserDefinedReportSelectionCriteria criteria.
    ''' </summary>
    ''' <returns>DataSet; stores seleted user's criteria.</returns>
    ''' <remarks></remarks>
    Public Function criteria() As DataSet
        ' Single "criteria" table with name/value string columns. General rows come first, then
        ' specific ones, and the inpatient note comes last.
        Dim ds As New DataSet
        Dim Label As String = "criteria"
        ds.Tables.Add(Label)
        ds.Tables(Label).Columns.Add("criteriaName", GetType(String))
        ds.Tables(Label).Columns.Add("criteriaValue", GetType(String))

        ReportGeneralCondition1.GeneralConditionCriteria(ds)
        SpecificConditionCriteria(ds)

        Dim value As String
        Dim ignoreDefault As Boolean = False
        value = sc.Facility.Settings.RequestSettingValue("Include_IP_Babies_in_Reports", _
                                                         sc.Facility.Id, _
                                                         sc.Facility.Id, _
                                                         Guid.Empty, sc.User.Id, _
                                                         ignoreDefault)

        ' A row is added only when inpatient babies are included. Exclusion is not listed.
        If value = "Y" Then
            ReportCommon.InsertIntoReportCriteria(ds, String.Empty, "Babies needing Inpatient screening are included.")
        End If

        Return ds
    End Function


    ''' <summary>
    ''' Advanced conditions go in their own "advCriteria" table with one description column, filled
    ''' by the grid.
    ''' </summary>
    Public Function advCriteria() As DataSet

        Dim ds As New DataSet
        Dim label As String = "advCriteria"
        ds.Tables.Add(label)
        ds.Tables(label).Columns.Add("criteriaDesc", GetType(String))

        ReportExtraConditionGrid1.ExtraConditionCriteria(ds)

        Return ds

    End Function

    Private Sub btnConditionChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConditionChange.Click

        If Session("AdvRptCondition") IsNot Nothing Then
            ' Handle the change if any of the condition are changing 
            ReportGeneralCondition1.HandleConditionChanged()
            HandleConditionChanged()
            ' Advanced condition
            ReportExtraConditionGrid1.HandleConditionChanged()
        Else
            ' Reach this point because we delete the last condition from the grid, and after that HandleCondtionChanged() is called 
            ' So we need to delete manaully the condition from the database.
            ReportExtraConditionGrid1.deleteSelectedCondition()
        End If

    End Sub

#Region " Properties "

    ''' <summary>
    ''' These properties pass straight through to ReportGeneralCondition1 and keep no state of their
    ''' own.
    ''' </summary>
    Public Property StartDate() As Date
        Get
            Return ReportGeneralCondition1.StartDate
        End Get
        Set(ByVal Value As Date)
            ReportGeneralCondition1.StartDate = Value
        End Set
    End Property

    Public Property EndDate() As Date
        Get
            Return ReportGeneralCondition1.EndDate
        End Get
        Set(ByVal Value As Date)
            ReportGeneralCondition1.EndDate = Value
        End Set
    End Property

    Friend Property TestTypeFilterOption() As String
        Get
            Return ReportGeneralCondition1.TestTypeFilterOption
        End Get
        Set(ByVal Value As String)
            ReportGeneralCondition1.TestTypeFilterOption = Value
        End Set
    End Property

    Friend Property DateFilterOption() As String
        Get
            Return ReportGeneralCondition1.DateFilterOption
        End Get
        Set(ByVal Value As String)
            ReportGeneralCondition1.DateFilterOption = Value
        End Set
    End Property

    Friend Property Nursery() As System.Guid
        Get
            Return ReportGeneralCondition1.Nursery
        End Get
        Set(ByVal Value As System.Guid)
            ReportGeneralCondition1.Nursery = Value
        End Set
    End Property

    Friend Property BirthFacility() As System.Guid
        Get
            Return ReportGeneralCondition1.BirthFacility
        End Get
        Set(ByVal Value As System.Guid)
            ReportGeneralCondition1.BirthFacility = Value
        End Set
    End Property

    Friend Property IPScreeningSite() As System.Guid
        Get
            Return ReportGeneralCondition1.IPScreeningSite
        End Get
        Set(ByVal Value As System.Guid)
            ReportGeneralCondition1.IPScreeningSite = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Update the advanced condition.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub UpdateAdvancedCriteraFromSession()

        ReportExtraConditionGrid1.Update()

    End Sub

    ''' <summary>
    ''' Cleanup the session that store the advanced condition.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub CleanupConditionSessions()

        ReportExtraConditionGrid1.CleanupConditionSessions()

    End Sub

End Class
