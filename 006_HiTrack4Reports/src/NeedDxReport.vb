' Runs the needing-evaluation report and builds the SQL fragments used to filter it.
' SpecificConditionWhereClause returns a filter on baby ids. ActionWhereClause,
' ActionDateWhereClause and ReferredToWhereClause return pieces that begin with and, so they can
' only follow an existing condition. winRun checks clause lengths, adds the header tables, runs
' procNeedDxRpt and names the returned tables. getReportDDL adds an action type list whose
' Guid.Empty entry the clause builders read as the choice of babies without a recommended action.
Option Strict On
Option Explicit On 

Imports System.Data
Imports HiTrack_4.BusinessLayer

<CLSCompliant(True)> _
Public Class NeedDxReport
    Inherits IReport

    ''' <summary>
    ''' Set by winRun from the BabyInfo row count and read through ResultsPresentInReportData.
    ''' </summary>
    Private ResultsPresentInDataSet As Boolean = False
    Sub New(ByVal conn As String)
        MyBase.New(conn)
    End Sub


    Public Overrides ReadOnly Property ReportName() As String
        Get
            Return "NeedDx.pdf"
        End Get
    End Property

    Public Overrides Sub SetExplanationText(ByRef ExplanationSection As CrystalDecisions.CrystalReports.Engine.Section)
        ExplanationSection.SectionFormat.EnableSuppress = False
        Dim t As CrystalDecisions.CrystalReports.Engine.TextObject = CType(ExplanationSection.ReportObjects("txtExplanation"), CrystalDecisions.CrystalReports.Engine.TextObject)
        t.Text = "This report includes babies with the following classifications:  'Evaluation in Process', 'Confirmed Loss after Evaluation', 'Risk Monitoring', 'Outpatient Referred', or 'No OP - > Evaluation'.  The babies are grouped by facility and the type of Action recommended.  A baby will show up for each Recommendation that is not completed."
    End Sub

    Public Function winRun(ByVal strBabyWhereClause As String, _
                           ByVal strActionWhereClause As String, _
                            ByVal isContactIncluded As String, _
                             ByVal isNotesIncluded As String, _
                            ByVal isMethodDescIncluded As Boolean, _
                            ByVal sortByColumnName As String, _
                            ByVal facilityName As String, _
                            ByVal sortByDisplayName As String, _
                             ByVal dsCriteria As DataSet, _
                             ByVal dsAdvCriteria As DataSet, _
                             ByVal blnDefaultReminderMode As Boolean, _
                             ByVal g_or_f_id As System.Guid) As DataSet

        ' An over-long baby or action clause raises QueryTooComplex before the header tables are
        ' added or the database is contacted.
        Dim dcDataSet As New DataSet("HiTrackReport")
        '   Manage the one very large string parameter issue
        If (strBabyWhereClause.Length >= WHERECLAUSE_MAXLENGTH) Then
            Throw New Exceptions.QueryTooComplex
        End If
        If (strActionWhereClause.Length >= WHERECLAUSE_MAXLENGTH) Then
            Throw New Exceptions.QueryTooComplex
        End If
        ' Header tables are added first, so the renaming below relies on the procedure's first
        ' result set sitting at index 2.
        ReportCommon.winGenerateReportHeader(dcDataSet, "Needing Evaluation Report", facilityName, sortByDisplayName, dsCriteria, dsAdvCriteria)
        Dim dcConnection As New SqlClient.SqlConnection
        dcConnection.ConnectionString = Me.ConnectionString
        Dim daParams As New SqlClient.SqlDataAdapter
        Dim dcCommand As New SqlClient.SqlCommand
        dcCommand.CommandText = "procNeedDxRpt"

        dcCommand.Parameters.Add("@babyWhereClause", SqlDbType.NVarChar, 3500).Value = strBabyWhereClause
        dcCommand.Parameters.Add("@actionWhereClause", SqlDbType.NVarChar, 3500).Value = strActionWhereClause
        dcCommand.Parameters.Add("@includeContact", SqlDbType.Char, 1).Value = isContactIncluded
        dcCommand.Parameters.Add("@includeNotes", SqlDbType.Char, 1).Value = isNotesIncluded
        dcCommand.Parameters.Add("@sortBy", SqlDbType.VarChar, 100).Value = sortByColumnName
        ' In default reminder mode @showall is left out of the call entirely; otherwise it is sent
        ' as Y.
        If Not blnDefaultReminderMode Then
            dcCommand.Parameters.Add("@showall", SqlDbType.Char, 1).Value = "Y"
        End If
        dcCommand.Parameters.Add("@g_or_f_id", SqlDbType.UniqueIdentifier, 36).Value = g_or_f_id

        dcCommand.CommandType = CommandType.StoredProcedure
        dcCommand.CommandTimeout = Me.LongCommandTimeout
        dcCommand.Connection = dcConnection
        daParams.SelectCommand = dcCommand
        daParams.Fill(dcDataSet)

        ' Tables(2) must exist or the index throws; Notes is named only when a table exists at
        ' index 3.
        dcDataSet.Tables(2).TableName = "BabyInfo"
        If dcDataSet.Tables.Count > 3 Then
            dcDataSet.Tables(3).TableName = "Notes"
        End If
        ' Only BabyInfo rows decide the flag.
        ResultsPresentInDataSet = CBool(IIf(dcDataSet.Tables(2).Rows.Count > 0, True, False))

        Return dcDataSet

    End Function


    ''' <summary>
    ''' Adds an action_type table of action types with visibility = 1 to the shared lists, then
    ''' appends a row whose code is Guid.Empty. SpecificConditionWhereClause and ActionWhereClause
    ''' recognise that code as the no-recommendation choice.
    ''' </summary>
    Public Overrides Function getReportDDL() As DataSet
        Dim dssCriteria As DataSet = ReportCommon.getReportDDL(Me.ConnectionString)

        '--  Define the Action Type Criteria Source
        Dim strSQL As String
        Dim adpCT As SqlClient.SqlDataAdapter
        Dim drCT As DataRow
        strSQL = "Select Code,description From Action_Type Where visibility = 1"
        adpCT = New SqlClient.SqlDataAdapter(strSQL, Me.ConnectionString)
        adpCT.Fill(dssCriteria, "action_type")
        drCT = dssCriteria.Tables("action_type").NewRow()
        drCT.Item("code") = Guid.Empty
        drCT.Item("description") = "Referred without a Dx recommendation"
        dssCriteria.Tables("action_type").Rows.Add(drCT)

        Return dssCriteria

    End Function
    ''' <summary>
    ''' Real ids become an IN test on recommended_action.type, and Guid.Empty becomes a test that
    ''' the baby has no recommended_action row. A plus Guid.Empty gives "(vwBabyFullForFacility.id
    ''' in (Select baby_id From recommended_action Where type in ('A'))or(Not Exists (...)))"; the
    ''' parentheses on each side of or make spaces unnecessary. An empty array returns an empty
    ''' string.
    ''' </summary>
    Public Function SpecificConditionWhereClause(ByVal SelectedActionTypes() As Guid) As String
        Dim bStatusSelected As Boolean = False
        Dim bStatusPresent As Boolean = False
        Dim strWhereClause As String = String.Empty
        Dim strWhere3 As String = String.Empty
        Dim strWhere2 As String = String.Empty
        Dim IDstr As String
        strWhere2 = "type in ("

        For i As Int32 = 0 To SelectedActionTypes.Length - 1
            IDstr = SelectedActionTypes(i).ToString
            'If we have not selected the Status Directly with a real value
            ' assume that the choose was "Specific Condition" and add the extra clause
            Select Case IDstr
                ' Comparison is by string form, and Guid.Empty only sets a flag without adding to
                ' the IN list.
                Case Guid.Empty.ToString
                    bStatusSelected = True
                Case Else
                    strWhere2 &= "'" & IDstr & "',"
                    bStatusPresent = True
            End Select
        Next
        If bStatusSelected Then
            strWhere3 = "(Not Exists (Select baby_id From recommended_action Where baby_id = vwBabyFullForFacility.id))"
            strWhereClause = strWhere3
        End If

        If bStatusPresent Then
            strWhere2 = strWhere2.Substring(0, strWhere2.Length - 1) & ")"
            strWhere2 = "vwBabyFullForFacility.id" & " in (Select baby_id From recommended_action Where " & strWhere2 & ")"
            strWhereClause = strWhere2
        End If

        ' When both kinds are chosen, the two earlier assignments are replaced by their
        ' or-combination.
        If bStatusPresent And bStatusSelected Then
            strWhereClause = "(" & strWhere2 & "or" & strWhere3 & ")"
        End If
        Return strWhereClause
    End Function


    ''' <summary>
    ''' Limits recommended_action.type to the real selected ids. Guid.Empty alone produces nothing,
    ''' because the clause is built only when at least one real id exists. A plus Guid.Empty gives
    ''' "and (recommended_action.type in ('A') or type is null)", which also keeps rows without a
    ''' type. An empty array returns an empty string.
    ''' </summary>
    Public Function ActionWhereClause(ByVal SelectedActionTypes() As Guid) As String
        Dim bStatusSelected As Boolean = False
        Dim bStatusPresent As Boolean = False
        Dim strWhereClause As String = String.Empty
        Dim strWhere2 As String = String.Empty
        Dim IDstr As String
        strWhere2 = "and (recommended_action.type" & " in ("

        For i As Int32 = 0 To SelectedActionTypes.Length - 1
            IDstr = SelectedActionTypes(i).ToString
            'If we have not selected the Status Directly with a real value
            ' assume that the choose was "Specific Condition" and add the extra clause
            Select Case IDstr
                Case Guid.Empty.ToString
                    bStatusSelected = True
                Case Else
                    strWhere2 &= "'" & IDstr & "',"
                    bStatusPresent = True
            End Select
        Next
        If bStatusPresent Then
            strWhere2 = strWhere2.Substring(0, strWhere2.Length - 1) & ")"
            If bStatusSelected Then

                strWhere2 &= " or type is null"
            End If
            ' Closes the parenthesis opened in the prefix, so the optional or stays inside the
            ' and.
            strWhere2 &= ")"
            strWhereClause = strWhere2
        End If

        Return strWhereClause
    End Function
    ''' <summary>
    ''' A date equal to 1 Jan 1900 marks an unset bound and adds nothing. A set start adds
    ''' field_name &gt;= that date at 00:00:00, and a set end adds &lt;= that date at 23:59:59, so
    ''' the whole end day counts. Both also require recommended_action.id to be non-null, and
    ''' field_name is copied into the text unchanged.
    ''' </summary>
    Public Function ActionDateWhereClause(ByVal action_start_date_nullable As Date, _
                                           ByVal action_end_date_nullable As Date, ByVal field_name As String) As String

        Dim result As String = ""
        If Not action_start_date_nullable.Equals(New Date(1900, 1, 1)) Then
            result = result & " and (" & field_name & ">= '" & Common.SQLDateString(action_start_date_nullable) & " 00:00:00' and recommended_action.id is not null) "
        End If
        If Not action_end_date_nullable.Equals(New Date(1900, 1, 1)) Then
            result = result & " and (" & field_name & "<= '" & Common.SQLDateString(action_end_date_nullable) & " 23:59:59' and recommended_action.id is not null) "
        End If
        Return result
    End Function

    ''' <summary>
    ''' Guid.Empty means no filter for either argument. Each set id replaces result rather than
    ''' appending, so with both set the fragment tests resp_party_id alone, and with neither set it
    ''' is empty.
    ''' </summary>
    Public Function ReferredToWhereClause(ByVal refPerson As System.Guid, _
                                        ByVal refParty As System.Guid) As String
        Dim result As String = ""

        If Not refPerson.Equals(Guid.Empty) Then result = " and recommended_action.resp_person_id='" + refPerson.ToString + "'"
        If Not refParty.Equals(Guid.Empty) Then result = " and recommended_action.resp_party_id='" + refParty.ToString + "'"
        Return result
    End Function

    ''' <summary>
    ''' Holds the value from the most recent winRun on this instance.
    ''' </summary>
    Public ReadOnly Property ResultsPresentInReportData() As Boolean
        Get
            Return ResultsPresentInDataSet
        End Get
    End Property


End Class
