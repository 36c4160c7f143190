Option Strict On
Option Explicit On

Imports System.Data.SqlClient

''' <summary>
''' Early Intervention report (report 6): babies with Early Intervention (Enrollment) entries,
''' filtered by status or service type. It runs procEarlyInterventionRpt and names the returned
''' tables as DsEarlyIntReport does. Deceased babies are left out by the procedure.
''' </summary>
<CLSCompliant(True)> _
Public Class EarlyInterventionReport
    Inherits IReport
    Private ResultsPresentInDataSet As Boolean = False

    Sub New(ByVal conn As String)
        MyBase.New(conn)
    End Sub

    Public Overrides ReadOnly Property ReportName() As String
        Get
            Return "EarlyIntervention.pdf"
        End Get
    End Property

    Public Overrides Sub SetExplanationText(ByRef ExplanationSection As CrystalDecisions.CrystalReports.Engine.Section)
        ExplanationSection.SectionFormat.EnableSuppress = False
        Dim t As CrystalDecisions.CrystalReports.Engine.TextObject = CType(ExplanationSection.ReportObjects("txtExplanation"), CrystalDecisions.CrystalReports.Engine.TextObject)
        t.Text = StaticData.ReportExplanationText.Early_Int
    End Sub

    ''' <summary>
    ''' Each clause must stay under 3500 characters, the size of its NVarChar(3500) parameter.
    ''' </summary>
    Public Function winRun(ByVal strBabyWhereClause As String, ByVal strEnrollmentWhereClause As String, _
                           ByVal isContactIncluded As String, ByVal FacilityID As System.Guid, _
                           ByVal isMethodDescIncluded As Boolean, ByVal sortByColumnName As String, _
                           ByVal facilityName As String, ByVal sortByDisplayName As String, _
                           ByVal dsCriteria As DataSet, ByVal dsAdvCriteria As DataSet) As DataSet

        If strBabyWhereClause.Length >= WHERECLAUSE_MAXLENGTH OrElse strEnrollmentWhereClause.Length >= WHERECLAUSE_MAXLENGTH Then
            Throw New Exceptions.QueryTooComplex
        End If

        Dim dcDataSet As New DataSet("HiTrackReport")
        ReportCommon.winGenerateReportHeader(dcDataSet, "Early Intervention Report", facilityName, sortByDisplayName, dsCriteria, dsAdvCriteria)

        Dim dcCommand As New SqlCommand("procEarlyInterventionRpt", New SqlConnection(Me.ConnectionString))
        dcCommand.Parameters.Add("@babyWhereClause", SqlDbType.NVarChar, 3500).Value = strBabyWhereClause
        dcCommand.Parameters.Add("@EnrollmentWhereClause", SqlDbType.NVarChar, 3500).Value = strEnrollmentWhereClause
        dcCommand.Parameters.Add("@includeContact", SqlDbType.Char, 1).Value = isContactIncluded
        dcCommand.Parameters.Add("@FacilityID", SqlDbType.UniqueIdentifier, 16).Value = FacilityID
        dcCommand.Parameters.Add("@sortBy", SqlDbType.VarChar, 100).Value = sortByColumnName
        dcCommand.CommandType = CommandType.StoredProcedure
        dcCommand.CommandTimeout = Me.LongCommandTimeout
        Dim daParams As New SqlDataAdapter(dcCommand)
        daParams.Fill(dcDataSet)

        ' The header and criteria tables come first, then the procedure's result sets.
        dcDataSet.Tables(2).TableName = "BabyInfo"
        If dcDataSet.Tables.Count > 3 Then
            dcDataSet.Tables(3).TableName = "EarlyIntervention"
        End If
        ResultsPresentInDataSet = dcDataSet.Tables(2).Rows.Count > 0
        Return dcDataSet
    End Function

    ''' <summary>
    ''' Keeps the babies with an Enrollment entry of one of the service types; an empty array
    ''' keeps every baby with at least one entry.
    ''' </summary>
    Public Function ServiceTypeWhereClause(ByVal SelectedServiceTypes() As Guid) As String
        Return "vwBabyFullForFacility.id in (Select baby_id From Enrollment Where " & InList("service", SelectedServiceTypes, "baby_id = vwBabyFullForFacility.id") & ")"
    End Function

    ''' <summary>
    ''' Same shape as ServiceTypeWhereClause, on the Enrollment status.
    ''' </summary>
    Public Function StatusWhereClause(ByVal SelectedStatus() As Guid) As String
        Return "vwBabyFullForFacility.id in (Select baby_id From Enrollment Where " & InList("status", SelectedStatus, "baby_id = vwBabyFullForFacility.id") & ")"
    End Function

    ''' <summary>
    ''' The clause on the Enrollment rows listed, starting with "where". An array is ignored when
    ''' it is empty or its first element is Guid.Empty; two used arrays are joined with " and ";
    ''' with both ignored the result is an empty string.
    ''' </summary>
    Public Function EnrollmentWhereClause(ByVal SelectedServiceTypes() As Guid, ByVal SelectedStatus() As Guid) As String
        Dim parts As New List(Of String)
        If SelectedServiceTypes.Length > 0 AndAlso SelectedServiceTypes(0) <> Guid.Empty Then parts.Add(InList("Enrollment.service", SelectedServiceTypes, ""))
        If SelectedStatus.Length > 0 AndAlso SelectedStatus(0) <> Guid.Empty Then parts.Add(InList("Enrollment.status", SelectedStatus, ""))
        If parts.Count = 0 Then Return String.Empty
        Return "where " & String.Join(" and ", parts.ToArray())
    End Function

    Private Shared Function InList(ByVal column As String, ByVal ids() As Guid, ByVal whenEmpty As String) As String
        If ids.Length = 0 Then Return whenEmpty
        Dim quoted(ids.Length - 1) As String
        For i As Integer = 0 To ids.Length - 1
            quoted(i) = "'" & ids(i).ToString & "'"
        Next
        Return column & " in (" & String.Join(",", quoted) & ")"
    End Function

    Public Overrides Function getReportDDL() As DataSet
        Return ReportCommon.getReportDDL(Me.ConnectionString)
    End Function

    ''' <summary>
    ''' True only after winRun has returned BabyInfo rows.
    ''' </summary>
    Public ReadOnly Property ResultsPresentInReportData() As Boolean
        Get
            Return ResultsPresentInDataSet
        End Get
    End Property

End Class
