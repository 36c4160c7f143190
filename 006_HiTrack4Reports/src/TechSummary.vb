' Builds the data for the technology summary report. Run rejects an over-long where clause, then
' calls the stored procedure procTechSummaryReport with the where clause, the GroupBy mode and the
' GroupID. It maps the two result sets it gets back into the TechSummary and g_or_f tables of a
' DSTechSummary. When grouping is on, it pads both tables for missing facilities and sets null
' totals to zero. Callers must set GroupBy and GroupID before Run and read
' ResultsPresentInReportData after it.
Imports HiTrack_4_Reports.ReportCommon
Imports HiTrack_4_Reports.DSTechSummary
Imports System.Data.SqlClient
Imports HiTrack_4_Reports.OracleDirect

Public Class TechSummary
    Inherits IReport
    Private mGroupByOption As GROUP_BY_OPTION
    Public Sub New(ByVal conn As String)
        MyBase.New(conn)
        ' Starts as False, so ResultsPresentInReportData reports no results until Run has filled a
        ' data set.
        ResultsPresentInDataSet = False
    End Sub

    Public Overrides ReadOnly Property ReportName() As String
        Get
            Return "TechSummary.pdf"
        End Get
    End Property

    ' *********************************************************
    ' Retrieve Explanation section text.
    ' *********************************************************
    Public Overrides Sub SetExplanationText(ByRef ExplanationSection As CrystalDecisions.CrystalReports.Engine.Section)
        ' Turns off suppression so the explanation section is printed when this report renders.
        ExplanationSection.SectionFormat.EnableSuppress = False
        ' The report layout must contain a text object named txtExplanation, and this line writes
        ' the explanation into it. The wording repeats ReportExplanationText.Technology_Summary as
        ' a separate literal, so the two must be edited together.
        CType(ExplanationSection.ReportObjects("txtExplanation"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = _
            "This report shows summary information for OAE and A-ABR screening.  Each count represents a -head- screening outcome at a given stage of screening.  For example, if the Most Conclusive Ear results are both OAE then the baby is counted in the OAE column.  If the Most Conclusive Ear results are both A-ABR then the baby is counted in the A-ABR column.  Babies who have a Most Conclusive Ear result with one technology and a different technology on the other ear are counted under Mixed.  The first Totals column shows the number of infants for the facility for Inpatient and Outpatient with the number of infants not screened at each stage is listed in curly braces.  Another noteworthy count on this report is the {Non-Pass OAE} count under the A-ABR column.  This number shows the number of babies with A-ABR Most Conclusive Results that also did not pass screening with OAE."
    End Sub
    Private mGroupID As System.Guid
    Public Property GroupBy() As GROUP_BY_OPTION
        Get
            GroupBy = mGroupByOption
        End Get
        Set(ByVal Value As GROUP_BY_OPTION)
            mGroupByOption = Value
        End Set

    End Property
    Public Property GroupID() As System.Guid
        Get
            GroupID = mGroupID
        End Get
        Set(ByVal Value As System.Guid)
            mGroupID = Value
        End Set
    End Property
    ' *********************************************************
    ' Retrieve data from the database.
    ' *********************************************************
    Private reportMetaData As DataSet
    Private ResultsPresentInDataSet As Boolean
    Public Overrides Function Run(ByVal strWhereClause As String, _
                                  ByVal isContactIncluded As String, _
                                  ByVal isMethodDescIncluded As Boolean, _
                                  ByVal isMCROnly As String, _
                                  ByVal sortByColumnName As String, _
                                  ByVal facilityName As String, _
                                  ByVal sortByDisplayName As String, _
                                  ByVal dsCriteria As DataSet, _
                                  ByVal dsAdvCriteria As DataSet) As DataSet

        ' The length limit is checked before any connection is made, and reaching
        ' WHERECLAUSE_MAXLENGTH raises QueryTooComplex. The parameter below is declared as
        ' NVarChar of 3500.
        If strWhereClause.Length >= WHERECLAUSE_MAXLENGTH Then
            Throw New Exceptions.QueryTooComplex
        End If

        ' The connection is never opened here, because SqlDataAdapter.Fill opens a closed
        ' connection itself and closes it again afterwards.
        Dim SQLConn As New SqlClient.SqlConnection
        SQLConn.ConnectionString = Me.ConnectionString
        Dim SQLAdapter As New SqlClient.SqlDataAdapter
        Dim SQLNewCommand As New SqlClient.SqlCommand
        SQLNewCommand.CommandText = "procTechSummaryReport"
        SQLNewCommand.Parameters.Add("@whereClause", SqlDbType.NVarChar, 3500).Value = strWhereClause
        ' The enum value is sent as a tinyint, so the procedure receives the numeric
        ' GROUP_BY_OPTION value.
        SQLNewCommand.Parameters.Add("@GROUP_MODE", SqlDbType.TinyInt, 1).Value = mGroupByOption
        SQLNewCommand.Parameters.Add("@GROUP_ID", SqlDbType.UniqueIdentifier, 16).Value = mGroupID

        SQLNewCommand.CommandType = System.Data.CommandType.StoredProcedure
        SQLNewCommand.CommandTimeout = Me.LongCommandTimeout
        SQLNewCommand.Connection = SQLConn
        SQLAdapter.SelectCommand = SQLNewCommand
        ' The first result set goes into TechSummary and the second into g_or_f, so the procedure
        ' must return them in that order.
        SQLAdapter.TableMappings.Add("Table", "TechSummary")
        SQLAdapter.TableMappings.Add("Table1", "g_or_f")
        Dim dsTechSummary As New DSTechSummary
        ' With constraints off, Fill does not throw when the returned rows break keys or rules
        ' defined in the typed data set.
        dsTechSummary.EnforceConstraints = False
        Try
            SQLAdapter.Fill(dsTechSummary)
        Catch ex As Exception
            ' Only the message of the failed fill is kept in the new exception, not the original
            ' exception object.
            Throw New Exception("could not fill: " & ex.Message)
        End Try

        If Not mGroupByOption = GROUP_BY_OPTION.NO_GROUP Then

            ' The helper runs first on g_or_f, keyed by ID with NAME as the name column. It then
            ' runs on TechSummary, keyed by g_or_f_id with no name column, and both calls use the
            ' same FacilityID and connection.
            AddMissingFacilitiesForFacilityGroup(dsTechSummary.Tables("g_or_f"), _
                                                 "ID", "NAME", _
                                                 Me.FacilityID, Me.ConnectionString)

            AddMissingFacilitiesForFacilityGroup(dsTechSummary.Tables("TechSummary"), _
                                                 "g_or_f_id", "", _
                                                 Me.FacilityID, Me.ConnectionString)

            ' Every TechSummary row whose total_babies is still null is set to 0, so those rows
            ' show zero rather than blank.
            Dim missingFacilityRows As DataRow() = dsTechSummary.Tables("TechSummary").Select("total_babies is null")
            Dim i As Int16
            For i = 0 To missingFacilityRows.Length - 1
                missingFacilityRows(i)("total_babies") = 0
            Next

        End If

        ' The parentheses pass dsTechSummary as an expression. If that parameter is ByRef, the
        ' callee cannot replace this variable, though it can still change the data set's contents.
        winProcessCriteriaAndAdvCriteriaTable((dsTechSummary), dsCriteria, dsAdvCriteria)
        ' Only the g_or_f table decides the flag, so it becomes True when at least one
        ' group-or-facility row exists, whatever TechSummary holds.
        Me.ResultsPresentInDataSet = IIf(dsTechSummary.Tables("g_or_f").Rows.Count > 0, True, False)

        Return dsTechSummary

    End Function

    Public Overrides Function getReportDDL() As DataSet
        Return ReportCommon.getReportDDL(Me.ConnectionString)
    End Function

    Public ReadOnly Property ResultsPresentInReportData() As Boolean
        Get
            Return Me.ResultsPresentInDataSet
        End Get
    End Property
End Class
