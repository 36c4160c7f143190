' Business-layer access to a newborn's risk-indicator data. It reads the indicator groups and
' indicators configured for a facility, and reads or writes a baby's risk evaluations and the
' per-indicator results inside them. Four cached typed datasets are created on first use and
' cleared on each later read. Every read returns the same instance, so a caller's earlier result
' is emptied by the next read of that kind. Grid-shaped "OpenRiskEval" tables are built from
' indicators plus any saved results, and the save methods turn each grid row back into a field
' Hashtable. Each field Hashtable is validated before being added or modified and written to the
' database.
Imports System.Data.SqlClient

Public Class RiskIndicators

    ''' <summary>
    ''' Cached typed datasets, one per entity. They are built lazily with m_ConnectionString and
    ''' reused, so they hold whatever the last Fill or AddRow left in them.
    ''' </summary>
    Private m_RiskGroup As RiskIndicatorGroupDataset
    Private m_RiskIndicator As RiskIndicatorDataset
    Private m_RiskEval As RiskEvaluationsDataset
    Private m_RiskResults As RiskIndicatorResultDataset
    Private m_ConnectionString As String
    ''' <summary>
    ''' m_Current_user and m_dbtimeout are handed to SetSessionVariables on the evaluation and
    ''' result datasets before they read or write.
    ''' </summary>
    Private m_Current_user As String
    Private m_dbtimeout As Short

    Public Sub New(ByVal ConnectionString As String, _
                   ByVal current_user_name As String, ByVal database_timeout As Short)
        m_ConnectionString = ConnectionString
        m_Current_user = current_user_name
        m_dbtimeout = database_timeout
    End Sub

    ''' <summary>
    ''' Pivots the flat rows from procGetBabyRiskAssessments (one per assessment line) into one row
    ''' per assessment, with a frozen_date column plus one string column per distinct label.
    ''' Example: rows (A,"Hearing","Y"), (A,"NICU","N"), (B,"Hearing","U") give columns frozen_date,
    ''' Hearing and NICU, and two rows: A with Y and N, and B with U and a null NICU.
    ''' </summary>
    Public Function GetAssessmentHistory(ByVal baby_id As System.Guid) As DataSet

        Dim d As SqlClient.SqlDataAdapter
        Dim cmd As New SqlClient.SqlCommand
        Dim originalDs As DataSet
        Dim newDs As DataSet
        Dim assessmentId As Guid
        Dim row As DataRow
        Dim newRow As DataRow
        Dim assessId As Guid
        Dim i As Integer
        With cmd
            .CommandText = "procGetBabyRiskAssessments"
            .CommandType = CommandType.StoredProcedure
            .Connection = New SqlClient.SqlConnection(m_ConnectionString)
            .Parameters.Add("@baby_id", SqlDbType.UniqueIdentifier, 16).Value = baby_id
        End With
        d = New SqlClient.SqlDataAdapter(cmd)

        originalDs = New DataSet
        ' Fill opens and closes the connection itself because it is passed closed.
        d.Fill(originalDs, "BabyAssessments")
        ' Massage data set.  Need to create a date row and one column for each 
        ' assessment line.  Could do this at the stored proc level, but assessments
        ' aren't application specific, so seems better not to pass ehr specific data
        ' to the stored procedure
        newRow = Nothing

        newDs = New DataSet("Assessments")
        newDs.Tables.Add(New DataTable("Assessments"))

        newDs.Tables("Assessments").Columns.Add("frozen_date", GetType(SqlTypes.SqlDateTime))
        ' The first pass builds the column set from every label, so the second pass can assign any
        ' label without checking for it.
        For i = 0 To originalDs.Tables("BabyAssessments").Rows.Count - 1
            row = originalDs.Tables("BabyAssessments").Rows(i)
            If Not newDs.Tables("Assessments").Columns.Contains(CType(row("label"), String)) Then
                newDs.Tables("Assessments").Columns.Add(CType(row("label"), String), GetType(String))
            End If
        Next
        assessmentId = Guid.Empty
        For i = 0 To originalDs.Tables("BabyAssessments").Rows.Count - 1
            row = originalDs.Tables("BabyAssessments").Rows(i)
            assessId = CType(row("assessment_id"), Guid)
            ' A new output row starts only when assessment_id differs from the previous row's. The
            ' rows of one assessment must therefore arrive adjacent, or that assessment is split
            ' into several output rows. frozen_date comes from the first row of each run.
            If Not assessId.Equals(assessmentId) Then
                assessmentId = CType(row("assessment_id"), Guid)
                newRow = newDs.Tables("Assessments").NewRow
                newRow("frozen_date") = row("date_frozen")
                newDs.Tables("Assessments").Rows.Add(newRow)
            End If
            newRow.Item(row("label")) = row("result")
        Next

        Return newDs
    End Function

#Region " RiskEvaluations "
    ''' <summary>
    ''' Reuses the cached dataset, clearing it before it is refilled by baby_id. Session variables
    ''' are reapplied on every call, not only on creation.
    ''' </summary>
    Public Function GetRiskEvaluation(ByVal babyId As System.Guid) As RiskEvaluationsDataset

        If m_RiskEval Is Nothing Then
            m_RiskEval = New RiskEvaluationsDataset(m_ConnectionString)
        Else
            m_RiskEval.Clear()
        End If

        m_RiskEval.SetSessionVariables(m_Current_user, m_dbtimeout)

        m_RiskEval.Fill(Common.Hash("baby_id", babyId))

        Return m_RiskEval
    End Function

    ''' <summary>
    ''' Inserts one evaluation row and returns its id. baby_id is required, and change_user_id is
    ''' required and checked by ValidateCommon. When no "id" key is supplied, a new Guid is fetched
    ''' from BaseDataSet.GetNextGuid and written back into flds, so the caller's Hashtable also
    ''' holds it afterwards.
    ''' </summary>
    Public Function AddRiskEvaluation(ByVal flds As Collections.Hashtable) As System.Guid
        Dim strErr As String = String.Empty

        If m_RiskEval Is Nothing Then
            m_RiskEval = New RiskEvaluationsDataset(m_ConnectionString)
            m_RiskEval.SetSessionVariables(m_Current_user, m_dbtimeout)
        End If

        If Not flds.ContainsKey("baby_id") Then
            Throw New BusinessLayer.Exceptions.IllegalParameterException("Field 'baby_id' must be specified.")
        End If

        Try
            If ValidateRiskEvalFields(flds, strErr) Then
                Try

                    If Not flds.Contains("id") Then flds("id") = BaseDataSet.GetNextGuid(m_ConnectionString)
                    ' The return value is set before the insert. If AddRow or Update throws, the
                    ' exception still propagates, so the id is never seen by a caller unless the
                    ' save succeeded.
                    AddRiskEvaluation = CType(flds("id"), System.Guid)
                    m_RiskEval.AddRow("Risk_Evaluations", flds)
                    m_RiskEval.Update("Risk_Evaluations")

                Catch tdnfe As Exceptions.TableDoesNotExistException
                    Throw tdnfe
                Catch sqle As Exceptions.SQLException
                    strErr = "HiTrack received the following SQL exception from database.  "
                    strErr = strErr + "No risk_indicators data was saved to the database." + sqle.ToString
                    Throw New Exceptions.SQLException(strErr)
                Catch hte As Exceptions.HiTrackException
                    strErr = "HiTrack received the following exception.  "
                    strErr = strErr + "No risk_indicators data was saved to the database." + hte.ToString
                    Throw New Exceptions.SQLException(strErr)
                End Try
            Else
                Throw New Exceptions.FieldValidationFailureException(strErr)
            End If

        Catch ipe As Exceptions.IllegalParameterException
            Throw ipe
        End Try
    End Function

    ''' <summary>
    ''' Updates an existing evaluation row keyed by flds("id"). m_RiskEval must already have been
    ''' created and hold that row, loaded by GetRiskEvaluation or added by AddRiskEvaluation. Any
    ''' failure is rethrown as SQLException, without the original exception's text.
    ''' </summary>
    Public Sub ModifyRiskEvaluation(ByVal flds As Collections.Hashtable)
        Dim strErr As String = String.Empty

        If Not flds.ContainsKey("id") Then
            Throw New BusinessLayer.Exceptions.IllegalParameterException("Field 'id' must be specified.")
        End If

        Try
            If ValidateRiskEvalFields(flds, strErr) Then
                Try
                    m_RiskEval.ModifyRow(flds("id"), "Risk_Evaluations", flds)
                    m_RiskEval.Update()
                Catch sqle As Exceptions.SQLException
                    strErr = "Received an SQL exception.  No risk_indicators information has been "
                    strErr = strErr + "changed in the database."
                    Throw New Exceptions.SQLException(strErr)
                Catch hte As Exceptions.HiTrackException
                    strErr = "Received an exception.  No risk_indicators information has been "
                    strErr = strErr + "changed in the database."
                    Throw New Exceptions.SQLException(strErr)
                End Try
            Else
                Throw New Exceptions.FieldValidationFailureException(strErr)
            End If
        Catch ipe As Exceptions.IllegalParameterException
            Throw ipe
        End Try
    End Sub

    ''' <summary>
    ''' Evaluations have no checks of their own beyond ValidateCommon. Messages are appended to the
    ''' caller's strErr with a line break, and False is returned on any failure.
    ''' </summary>
    Private Function ValidateRiskEvalFields(ByVal flds As Collections.Hashtable, ByRef strErr As String) As Boolean
        Dim bResult As Boolean = True
        Dim err_message As String = String.Empty
        If Not ValidateCommon(flds, err_message) Then
            strErr = strErr + err_message + vbCrLf
            bResult = False
        End If

        Return bResult
    End Function

#End Region

#Region " RiskResults "

    ''' <summary>
    ''' Loads the saved results for one evaluation (indicators_id) within one indicator group,
    ''' replacing anything m_RiskResults held. UpdateRiskResults relies on this cache to tell new
    ''' results from existing ones.
    ''' </summary>
    Public Function GetRiskResults(ByVal indicatorsId As System.Guid, ByVal groupId As Guid) As RiskIndicatorResultDataset

        If m_RiskResults Is Nothing Then
            m_RiskResults = New RiskIndicatorResultDataset(m_ConnectionString)
        Else
            m_RiskResults.Clear()
        End If

        m_RiskResults.SetSessionVariables(m_Current_user, m_dbtimeout)

        m_RiskResults.Fill(Common.Hash("indicators_id", _
            indicatorsId, "group_id", groupId))

        Return m_RiskResults
    End Function

    ''' <summary>
    ''' Validates and inserts one result row, then writes it. Validation failures become
    ''' FieldValidationFailureException carrying all accumulated messages. Missing keys throw
    ''' IllegalParameterException directly from the validator.
    ''' </summary>
    Public Sub AddRiskResult(ByVal flds As Collections.Hashtable)
        Dim strErr As String = String.Empty

        If m_RiskResults Is Nothing Then
            m_RiskResults = New RiskIndicatorResultDataset(m_ConnectionString)
            m_RiskResults.SetSessionVariables(m_Current_user, m_dbtimeout)
        End If

        If ValidateRiskResultFields(flds, strErr) Then

            Try
                m_RiskResults.AddRow("Risk_Indicator_Result", flds)
                m_RiskResults.Update("Risk_Indicator_Result")
            Catch tdnfe As Exceptions.TableDoesNotExistException
                Throw tdnfe
            Catch sqle As Exceptions.SQLException
                strErr = "HiTrack received the following SQL exception from database.  "
                strErr = strErr + "No risk_indicator_result data was saved to the database." + sqle.ToString
                Throw New Exceptions.SQLException(strErr)
            Catch hte As Exceptions.HiTrackException
                strErr = "HiTrack received the following exception.  "
                strErr = strErr + "No risk_indicator_result data was saved to the database." + hte.ToString
                Throw New Exceptions.SQLException(strErr)
            End Try
        Else
            Throw New Exceptions.FieldValidationFailureException(strErr)
        End If
    End Sub

    ''' <summary>
    ''' Updates the cached result row found by the composite key, indicators_id then indicator_id.
    ''' The row must already be in m_RiskResults, normally loaded by GetRiskResults. The wrapped
    ''' exception text includes the original message.
    ''' </summary>
    Private Sub ModifyRiskResult(ByVal flds As Collections.Hashtable)
        Dim strErr As String = String.Empty

        If m_RiskResults Is Nothing Then
            m_RiskResults = New RiskIndicatorResultDataset(m_ConnectionString)
            m_RiskResults.SetSessionVariables(m_Current_user, m_dbtimeout)
        End If

        If ValidateRiskResultFields(flds, strErr) Then
            Dim keys() As Object

            Try
                keys = New Object() {flds("indicators_id"), flds("indicator_id")}
                m_RiskResults.ModifyRow(keys, "Risk_Indicator_Result", flds)
                m_RiskResults.Update()
            Catch sqle As Exceptions.SQLException
                strErr = "Received an SQL exception.  No risk_indicator_results information has been "
                strErr = strErr + "changed in the database." + vbCrLf + sqle.Message
                Throw New Exceptions.SQLException(strErr)
            Catch hte As Exceptions.HiTrackException
                strErr = "Received an exception.  No risk_indicator_results information has been "
                strErr = strErr + "changed in the database." + vbCrLf + hte.Message
                Throw New Exceptions.SQLException(strErr)
            End Try
        Else
            Throw New Exceptions.FieldValidationFailureException(strErr)
        End If

    End Sub

    ''' <summary>
    ''' Validation mixes two styles. Missing required keys (change_user_id, indicators_id,
    ''' indicator_id, result) throw IllegalParameterException. Bad values only append to strErr and
    ''' return False, so several problems can be reported together.
    ''' </summary>
    Private Function ValidateRiskResultFields(ByVal flds As Collections.Hashtable, ByRef strErr As String) As Boolean
        Dim bResult As Boolean = True
        Dim err_message As String = String.Empty

        If Not ValidateCommon(flds, err_message) Then
            strErr = strErr + err_message + vbCrLf
            bResult = False
        End If

        If Not flds.ContainsKey("indicators_id") Or Not flds.ContainsKey("indicator_id") Then
            Throw New Exceptions.IllegalParameterException("'indicators_id' and 'indicator_id' must be " & _
                                                           "specified.")
        End If

        'result - number; 'Y' or 'N'
        If flds.ContainsKey("result") Then
            ' Both checks run independently. "YY" fails the length test and the value test, adding
            ' two messages. "y" passes the length test but fails the value test because the
            ' comparison is case-sensitive.
            If CStr(flds("result")).Length > 1 Or CStr(flds("result")).Length = 0 Then
                strErr &= "Result must be 1 character in length.  Result='" & flds("result") & "'" & vbCrLf
                bResult = False
            End If

            If flds("result") <> "N" And flds("result") <> "Y" And flds("result") <> "U" Then
                strErr &= "Result must be either N, Y, or U.  Result='" & flds("result") & "'" & vbCrLf
                bResult = False
            End If
        Else
            Throw New Exceptions.IllegalParameterException("'result' must be specified")
        End If

        'details - string, length constraint
        If Not flds("details") Is DBNull.Value Then
            If CStr(flds("details")).Length > 64 Then
                strErr &= "Result must be no more than 64 characters in length.  Result='" & _
                    flds("details") & "'" & vbCrLf
                bResult = False
            End If
        End If

        Return bResult
    End Function

#End Region

#Region " RiskIndicators "

    ''' <summary>
    ''' Loads indicator groups for a facility into the cached group dataset. Unlike the evaluation
    ''' and result reads, no session variables are set here.
    ''' </summary>
    Public Function GetRiskIndicatorGroups(ByVal facilityId As System.Guid) As RiskIndicatorGroupDataset

        If m_RiskGroup Is Nothing Then
            m_RiskGroup = New RiskIndicatorGroupDataset(m_ConnectionString)
        Else
            m_RiskGroup.Clear()
        End If

        ' Constraint enforcement is turned off before filling, so rows that would break the typed
        ' dataset's keys or relations load without an exception.
        m_RiskGroup.EnforceConstraints = False

        m_RiskGroup.Fill(Common.Hash("facility_id", facilityId))

        Return m_RiskGroup
    End Function

    ''' <summary>
    ''' Loads the indicators of one group. The cached instance is shared by SetupRiskGroup and
    ''' SetupNewRiskEval, which read it straight after this call.
    ''' </summary>
    Public Function GetRiskIndicators(ByVal groupId As System.Guid) As RiskIndicatorDataset

        If m_RiskIndicator Is Nothing Then
            m_RiskIndicator = New RiskIndicatorDataset(m_ConnectionString)
        Else
            m_RiskIndicator.Clear()
        End If

        m_RiskIndicator.Fill(Common.Hash("group_id", groupId))

        Return m_RiskIndicator
    End Function

#End Region

    ''' <summary>
    ''' change_user_id is required for every evaluation and result write and is limited to 30
    ''' characters. An empty string passes, which UpdateRiskResults relies on when a row has no
    ''' user.
    ''' </summary>
    Private Function ValidateCommon(ByVal flds As Collections.Hashtable, ByRef strErr As String) As Boolean
        Dim bResult As Boolean = True


        'change_user_id - string; keys get validated against security, and security 
        'always passes a non-null value to the data layer.  Can therefore assume a valid
        'user here.
        If flds.ContainsKey("change_user_id") Then
            If CStr(flds("change_user_id")).Length > 30 Then
                strErr = strErr + "Change_user_id can't be longer than 30 characters.  "
                strErr &= "Change_user_id = " & flds("change_user_id")
                bResult = False
            End If
        Else
            Throw New BusinessLayer.Exceptions.IllegalParameterException("Change_user_id must be specified")
        End If

        Return bResult
    End Function

    ''' <summary>
    ''' Returns the id of the first evaluation loaded for the baby, or Guid.Empty when there is
    ''' none. UpdateRiskResults treats Guid.Empty as "create the evaluation first". As a side
    ''' effect, m_RiskEval is reloaded for this baby.
    ''' </summary>
    Public Function GetRiskEval(ByVal babyId As System.Guid, _
                                Optional ByVal evalFlds As Collections.Hashtable = Nothing) As System.Guid
        Dim ds As RiskEvaluationsDataset
        Dim retVal As Guid
        ds = GetRiskEvaluation(babyId)

        If ds.Risk_Evaluations.Rows.Count = 0 Then
            retVal = Guid.Empty
        Else
            retVal = CType(ds.Risk_Evaluations.Rows(0)("id"), Guid)
        End If

        Return retVal


    End Function

    ''' <summary>
    ''' Builds the editing grid for one group of an evaluation: one OpenRiskEval row per indicator,
    ''' in indicator order. A group with no indicators yields the empty table, not an error.
    ''' </summary>
    Public Function SetupRiskGroup(ByVal groupId As Guid, ByVal evalId As Guid, _
                                           ByVal babyId As Guid) As DataSet

        Dim inds As RiskIndicatorDataset = GetRiskIndicators(groupId)

        Dim numInds As Integer = inds.Risk_Indicator.Rows.Count
        Dim ds As DataSet = CreateOpenRiskEvalDataset()
        ' Make risk evaluation row for each item
        If inds.Risk_Indicator.Rows.Count = 0 Then
            Return ds
        End If

        ' Saved results are loaded once and matched to each indicator by indicator_id through a
        ' DataTable.Select filter on the Guid's string form.
        Dim results As RiskIndicatorResultDataset = GetRiskResults(evalId, groupId)
        Dim numResults As Integer = results.Tables(0).Rows.Count
        Dim newRow As DataRow

        Dim i As Integer
        Dim riskIndNew As DataAccess.DsRiskIndicator.Risk_IndicatorDataTable = inds.Risk_Indicator
        Dim riskResult() As DataRow

        For i = 0 To inds.Risk_Indicator.Rows.Count - 1
            newRow = ds.Tables("OpenRiskEval").NewRow
            newRow("indicator_id") = riskIndNew.Rows(i)("id")
            ' The label shown is the indicator label and description joined by one space, for
            ' example "A" and "B" give "A B".
            newRow("label") = riskIndNew.Rows(i)("label") & " " & riskIndNew.Rows(i)("description")
            newRow("indicators_id") = evalId
            newRow("modifiable") = True

            riskResult = results.Risk_Indicator_Result.Select("indicator_id = '" & _
                                        riskIndNew.Rows(i)("id").ToString & "'")

            If riskResult.Length > 0 Then
                newRow("is_new") = False
                newRow("result") = riskResult(0)("result")
                newRow("change_datetime") = riskResult(0)("change_datetime")
                newRow("details") = riskResult(0)("details")
                ' A saved result whose details are exactly "auto-gen" is marked not modifiable.
                ' AndAlso stops a null details value from reaching the string comparison.
                If Not riskResult(0).IsNull("details") AndAlso riskResult(0)("details") = "auto-gen" Then
                    newRow("modifiable") = False
                End If
            Else
                newRow("is_new") = True
                ' Indicators with no saved result get the indicator's default_value and a fixed
                ' placeholder time of 1900-01-01 01:01:01. They are flagged is_new so the save
                ' path inserts them instead of modifying them.
                newRow("change_datetime") = New DateTime(1900, 1, 1, 1, 1, 1)
                newRow("result") = riskIndNew.Rows(i)("default_value")
            End If
            ds.Tables("OpenRiskEval").Rows.Add(newRow)
            newRow = Nothing
        Next
        riskIndNew = Nothing
        Return ds
    End Function

    ''' <summary>
    ''' Creates a new evaluation from evalFlds and returns a grid of default values for every
    ''' indicator in the group. The indicator check runs before AddRiskEvaluation, so an empty group
    ''' throws without writing any evaluation row.
    ''' </summary>
    Private Function SetupNewRiskEval(ByVal groupId As Guid, ByVal babyId As Guid, _
                                                ByVal evalFlds As Collections.Hashtable) As DataSet
        ' Used when a new evaluation is started, prepopulates with default values

        'Return value
        Dim newDs As DataSet
        Dim evalId As System.Guid
        Dim i As Integer

        ' Get risk indicators to get row count
        Dim inds As RiskIndicatorDataset = GetRiskIndicators(groupId)
        If inds.Risk_Indicator.Rows.Count = 0 Then
            Throw New Exceptions.DataException("No risk indicators for group: " + groupId.ToString)
        End If
        ' Add risk evaluation record
        evalId = AddRiskEvaluation(evalFlds)

        If evalId.Equals(Guid.Empty) Then
            Throw New Exceptions.DataException("AddRiskEvaluation returned an empty Guid")
        End If

        ' Make risk evaluation row for each item
        Dim newRow As DataRow
        newDs = CreateOpenRiskEvalDataset()

        Dim riskInd As DataAccess.DsRiskIndicator.Risk_IndicatorDataTable = inds.Risk_Indicator

        For i = 0 To inds.Risk_Indicator.Rows.Count - 1
            newRow = newDs.Tables("OpenRiskEval").NewRow
            newRow("indicator_id") = riskInd.Rows(i)("id")
            ' Unlike SetupRiskGroup, the label here is the bare indicator label. Details and
            ' change_datetime stay null.
            newRow("label") = riskInd.Rows(i)("label")
            newRow("indicators_id") = evalId
            newRow("is_new") = True
            newRow("result") = inds.Risk_Indicator.Rows(i)("default_value")
            newRow("modifiable") = True
            newDs.Tables("OpenRiskEval").Rows.Add(newRow)
            newRow = Nothing
        Next
        riskInd = Nothing
        Return newDs

    End Function

    ''' <summary>
    ''' Saves an OpenRiskEval-shaped table. is_new picks insert or update per row, and date_assessed
    ''' and source_id are always sent as DBNull. Each row is written by its own Update call, so an
    ''' exception partway leaves the earlier rows saved.
    ''' </summary>
    Public Sub ModifyRiskResults(ByVal ds As DataSet)
        Dim flds As Hashtable
        Dim i As Integer
        Dim table As DataTable = ds.Tables(0)

        For i = 0 To table.Rows.Count - 1
            flds = New Hashtable
            flds.Add("indicator_id", table.Rows(i)("indicator_id"))
            flds.Add("indicators_id", table.Rows(i)("indicators_id"))
            flds.Add("result", table.Rows(i)("result"))
            flds.Add("details", table.Rows(i)("details"))
            flds.Add("change_datetime", table.Rows(i)("change_datetime"))
            flds.Add("date_assessed", DBNull.Value)
            flds.Add("source_id", DBNull.Value)
            flds.Add("change_user_id", table.Rows(i)("change_user_id"))
            If CBool(table.Rows(i)("is_new")) Then
                AddRiskResult(flds)
            Else
                ModifyRiskResult(flds)
            End If
        Next
        table = Nothing
    End Sub

    ''' <summary>
    ''' Same mapping as ModifyRiskResults, but every row is inserted whatever its is_new flag says.
    ''' </summary>
    Public Sub AddRiskResults(ByVal ds As DataSet)
        Dim flds As Hashtable
        Dim i As Integer
        Dim table As DataTable = ds.Tables(0)

        For i = 0 To table.Rows.Count - 1
            flds = New Hashtable
            flds.Add("indicator_id", table.Rows(i)("indicator_id"))
            flds.Add("indicators_id", table.Rows(i)("indicators_id"))
            flds.Add("result", table.Rows(i)("result"))
            flds.Add("details", table.Rows(i)("details"))
            flds.Add("change_datetime", table.Rows(i)("change_datetime"))
            flds.Add("date_assessed", DBNull.Value)
            flds.Add("source_id", DBNull.Value)
            flds.Add("change_user_id", table.Rows(i)("change_user_id"))
            AddRiskResult(flds)
        Next
        table = Nothing
    End Sub

    ''' <summary>
    ''' Saves a grid, creating the evaluation first when evalId is Guid.Empty. Insert or update is
    ''' decided per row against the results loaded into m_RiskResults by GetRiskResults at the
    ''' start.
    ''' </summary>
    Public Sub UpdateRiskResults(ByVal ds As DataSet, ByVal evalId As Guid, ByVal groupId As Guid, _
                                 ByVal babyId As Guid)
        Dim flds As Hashtable
        Dim i As Integer
        Dim table As DataTable = ds.Tables(0)

        ' This call refills m_RiskResults with the evaluation's existing rows. The Select below
        ' searches that cache, so it must run before the loop.
        Dim results As RiskIndicatorResultDataset = GetRiskResults(evalId, groupId)
        Dim foundRow() As DataAccess.DsRiskIndicatorResult.Risk_Indicator_ResultRow


        'If the eval is a new row in the database, then add it and retrieve the allocated guid
        If evalId = Guid.Empty Then
            Dim evalFlds As Collections.Hashtable = New Collections.Hashtable
            evalFlds.Add("baby_id", babyId)
            ' i is still 0 here, so the new evaluation takes the first grid row's change_user_id.
            ' A DBNull value becomes an empty string so ValidateCommon does not throw.
            If table.Rows(i)("change_user_id") Is DBNull.Value Then
                evalFlds.Add("change_user_id", String.Empty)
            Else
                evalFlds.Add("change_user_id", table.Rows(i)("change_user_id"))
            End If
            evalId = AddRiskEvaluation(evalFlds)
        End If

        For i = 0 To table.Rows.Count - 1
            flds = New Hashtable
            flds.Add("indicator_id", table.Rows(i)("indicator_id"))
            ' Rows whose indicators_id is Guid.Empty are attached to evalId, which may be the
            ' evaluation just created above.
            If CType(table.Rows(i)("indicators_id"), Guid) = Guid.Empty Then
                flds.Add("indicators_id", evalId)
            Else
                flds.Add("indicators_id", table.Rows(i)("indicators_id"))
            End If
            flds.Add("result", table.Rows(i)("result"))
            flds.Add("details", table.Rows(i)("details"))
            flds.Add("date_assessed", DBNull.Value)
            flds.Add("source_id", DBNull.Value)
            If table.Rows(i)("change_user_id") Is DBNull.Value Then
                flds.Add("change_user_id", String.Empty)
            Else
                flds.Add("change_user_id", table.Rows(i)("change_user_id"))
            End If

            ' The lookup uses the row's own indicators_id and indicator_id. A match means the
            ' result already exists and is modified; no match means it is inserted.
            foundRow = CType(m_RiskResults.Tables(0).Select("indicators_id = '" & _
                    CType(table.Rows(i)("indicators_id"), System.Guid).ToString() & "' and indicator_id = '" & _
                    CType(table.Rows(i)("indicator_id"), System.Guid).ToString() & "'", ""), _
                    DataAccess.DsRiskIndicatorResult.Risk_Indicator_ResultRow())


            If foundRow.Length = 0 Then
                ' Only inserted rows receive change_datetime, set to the current local time.
                ' Modified rows send no change_datetime key.
                flds.Add("change_datetime", System.DateTime.Now)
                AddRiskResult(flds)
            Else
                ModifyRiskResult(flds)
            End If
        Next
        table = Nothing

    End Sub

    ''' <summary>
    ''' Defines the OpenRiskEval grid schema shared by SetupRiskGroup and SetupNewRiskEval.
    ''' ModifyRiskResults and UpdateRiskResults read these column names back, so renaming a column
    ''' here breaks those save methods. No primary key is defined.
    ''' </summary>
    Private Function CreateOpenRiskEvalDataset() As DataSet
        Dim ds As DataSet

        ds = New DataSet("OpenRiskEval")
        ds.Tables.Add(New DataTable("OpenRiskEval"))
        With ds.Tables("OpenRiskEval")
            'Keys
            .Columns.Add("indicator_id", GetType(System.Guid))
            .Columns.Add("indicators_id", GetType(System.Guid))
            'Visible fields
            .Columns.Add("result", GetType(String))
            .Columns.Add("modifiable", GetType(Boolean))
            .Columns.Add("label", GetType(String))
            'Detail fields
            .Columns.Add("details", GetType(String))
            .Columns.Add("change_datetime", GetType(System.DateTime))
            .Columns.Add("change_user_id", GetType(String))
            .Columns.Add("is_new", GetType(Boolean))
        End With
        Return ds
    End Function

    Public Sub SaveAutoFillRisks(ByVal baby_id As System.Guid, ByVal user_id As String, ByVal ManualEntry As Boolean)

        Dim cmd As New SqlClient.SqlCommand
        With cmd

            .CommandText = "procSaveAutoFillRisks"
            .CommandType = CommandType.StoredProcedure
            .Connection = New SqlClient.SqlConnection(m_ConnectionString)
            .Parameters.Add("@baby_id", SqlDbType.UniqueIdentifier, 16).Value = baby_id
            .Parameters.Add("@user_id", SqlDbType.VarChar, 64).Value = user_id
            If (ManualEntry) Then
                .Parameters.AddWithValue("@MANUAL_ENTRY", "Y")
            End If


        End With
        ' The connection is opened explicitly because ExecuteNonQuery needs an open connection.
        ' Finally closes it whether or not the procedure throws.
        cmd.Connection.Open()
        Try
            cmd.ExecuteNonQuery()
        Finally
            cmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Leaves the connection string, user and timeout at their defaults. The data methods would
    ''' then pass an unset connection string to the datasets and commands they create.
    ''' </summary>
    Public Sub New()

    End Sub
End Class
