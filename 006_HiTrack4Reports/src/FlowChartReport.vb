' Builds the hearing-screening flow chart report. Run loads the label metadata once, calls the
' report stored procedure for the current grouping, reorders and zero-pads the per-group leaf
' counts into metadata order, and derives totals into a DSFlowChart dataset.
' FormatProcessedDataForHTMLOutput turns one group's rows from that dataset into absolutely
' positioned HTML boxes whose links carry a FlowChartDrillDownTypes value. GetDrillDownBabies
' answers such a link by filtering the AllBabies table kept from the last Run. The steps share
' instance state: GroupBy and GroupID must be set before Run, Run must come before drill-downs,
' and the description flag that Run stores is read later by the HTML builder.
Imports System.Text
Imports HiTrack_4.BusinessLayer
Imports System.Data.SqlClient
Imports HiTrack_4.DataTransferObjects
''' <summary>
''' Overrides ReportName, SetExplanationText, Run and getReportDDL from IReport; the drill-down and
''' HTML members are specific to the flow chart.
''' </summary>
Public Class FlowChartReport
    Inherits IReport
#Region " Flow Chart Drill Down Support "
    ' ]] Drill Down Types ...
    Public Enum FlowChartDrillDownTypes
        ''' <summary>
        ''' Each value is also an index into DrillDownTitles and FlowChartLabels, and
        ''' GetDrillDownTitle chooses its prefix by value ranges. Members must therefore keep this
        ''' order and implicit numbering: AllBabies 0, inpatient 1-11, AtypicalToDx 12, left
        ''' outpatient 13-23, right outpatient 24-34, evaluation and risk 35-59. Inserting a member
        ''' shifts every later number, and with it the link values already written into generated
        ''' HTML.
        ''' </summary>
        AllBabies = 0
        '^^ IP Screening Column Types (1-11)...

        InpScreened
        InpDeceased
        InpNotScreened
        InpRefused
        InpTransferredOut
        InpMissed
        InpNoInfo
        InpNICU
        InpPassed
        InpInconclusive
        InpReferred

        ''' <summary>
        ''' AtypicalToDx is 12 and sits between the inpatient and outpatient blocks.
        ''' GetDrillDownTitle's range tests exclude it, so its title gets no prefix.
        ''' </summary>
        AtypicalToDx
        '^^ Outpatient Screening Left Column Types (13-23)...

        OutpLPassed
        OutpLNoScreen
        OutpLBrokenAppt
        OutpLRefused
        OutpLScheduled
        OutpLDeceased
        OutpLDiscontinued
        OutpLNoInfo
        OutpLInconclusive
        OutpLReferred
        ''' <summary>
        ''' OutpLNoScrnToEval is 23, the end of the left block. GetDrillDownTitle uses it as the
        ''' lower bound of the right-column range.
        ''' </summary>
        OutpLNoScrnToEval
        '^^ Outpatient Screening Right Column Types (24-34)...

        OutpRPassed
        OutpRNoScreen
        OutpRBrokenAppt
        OutpRRefused
        OutpRScheduled
        OutpRDeceased
        OutpRDiscontinued
        OutpRNoInfo
        OutpRInconclusive
        OutpRReferred
        ''' <summary>
        ''' OutpRNoScrnToEval is 34. GetDrillDownTitle gives 'Eval ' to values above it and below
        ''' EvalRiskUnmonitored.
        ''' </summary>
        OutpRNoScrnToEval
        '^^ Hearing Status (Evaluation Column )Types (35-59)...

        EvalTotal
        EvalNormal
        EvalNotEval
        EvalNeedToLocate
        EvalDiscontinued
        EvalRefusedDx
        EvalDeceased
        EvalInProcess
        EvalNeedsDxABR
        EvalNeedsBehav
        EvalNeedsOAE
        EvalMedFollowup
        EvalMonRisks
        EvalAmpPresc
        EvalRefWODx
        EvalConfLoss
        EvalSensor
        EvalMixed
        EvalPermConduct
        EvalFluctConduct
        EvalOther
        ''' <summary>
        ''' EvalRiskUnmonitored (56) and EvalRiskPass (57) are the only values that get the 'Risk '
        ''' prefix.
        ''' </summary>
        EvalRiskUnmonitored
        EvalRiskPass
        ''' <summary>
        ''' EvalOutofJ (58) and EvalNeural (59) fall after the risk range, so their titles carry no
        ''' prefix. Both title arrays end with their entries in this same order, 60 entries in all.
        ''' </summary>
        EvalOutofJ
        EvalNeural
    End Enum
#Region " Drill Down Type Titles "
    ' ]] 10Jun2009 Added "No Out. Scrn->Eval" for tblNonEval
    ' ]] Drill Down Titles for use in BasicExcel ...
    Private Shared ReadOnly DrillDownTitles() As String = _
        { _
            "All Babies", _
            "Screened", "Deceased", "Not Screened", "Refused", "Transferred Out", "Missed", "No Info", "NICU", "Passed", "Inconclusive", "Referred", _
            "Atypical->Dx", _
            "Passed", "Not Screened", "Broken Appt.", "Refused", "Scheduled", "Deceased", "Discontinued", "No Info", "Inconclusive", "Referred", "No Scrn->Eval", _
            "Passed", "Not Screened", "Broken Appt.", "Refused", "Scheduled", "Deceased", "Discontinued", "No Info", "Inconclusive", "Referred", "No Scrn->Eval", _
            "Total", "Normal", "Not Eval", "Need to Locate", "Discontinued", "Refused Dx", "Deceased", "In Process", "Needs DxABR", "Needs Behav", "Needs OAE", "Med Follow-up", "Monitor Risks", "Amp Prescr", "Ref W/O Dx", "Conf Loss", _
            "Sensor", "Mixed", "Perm Conductive", "Fluct Conductive", "Other", "Unmonitored Babies", "Pass Babies", _
            "Out of Juris. - No Eval.", _
            "Neural" _
        }
    ' ]] Drill Down Titles for use in HTML Reports Only ...
    Private Shared ReadOnly FlowChartLabels() As String = _
        { _
            "Babies", _
            "Screened", "Deceased", "Not Screened", "Refused", "Transferred Out", "Missed", "No Info.", "NICU", "Passed", "Inconclusive", "Referred", _
            "Atypical&rarr;Dx", _
            "Passed", "Not Screened", "Broken Appt.", "Refused", "Scheduled", "Deceased", "Discontinued", "No Info.", "Inconclusive", "Referred", "No Out<br/>Scrn&rarr;Eval", _
            "Passed", "Not Screened", "Broken Appt.", "Refused", "Scheduled", "Deceased", "Discontinued", "No Info.", "Inconclusive", "Referred", "No Out<br/>Scrn&rarr;Eval", _
            "Total Recommended for Evaluation", "Normal Hearing", "Not Evaluated", "Need to Locate", "Discontinued", "Refused Dx", "Deceased", "In Process", "Needs DxABR", "Needs Behavioral", "Needs OAE(Dx)", "Medical Follow-up", "Monitor Risks", "Amplification<br/>prescription", "Referred without a DX<br/>Rec. and Other", "Confirmed Loss", _
            "Sensorineural", "Mixed", "Permanent Conductive", "Fluctuating Conductive", "Other", "Unmonitored Babies with Risk Indicators", "Pass Babies Monitored for Risk Indicators", _
            "Out of Jurisiction", _
            "Neural" _
        }
#End Region
    ' ]] Delegate to be used as Progress notifier ...
    Public Delegate Sub ProgressChangedEventHandler(ByVal Title As String, ByVal Count As Long, ByVal Total As Long)
    ' ]] This event notifies the GUI layer (winReports) of the current Cnt and Total to fill the Progress bar ...
    Public Event ProgressChanged As ProgressChangedEventHandler
#End Region

    Private mGroupByOption As GROUP_BY_OPTION
    Private mGroupID As Guid

    ''' <summary>
    ''' Cached label metadata, loaded on the first Run and reused by later Runs on the same
    ''' instance, so label changes in the database show only in a new instance. Its five tables fix
    ''' the row order that every per-group count table follows.
    ''' </summary>
    Private flowChartMetaData As DataSet
    ''' <summary>
    ''' Result of the latest Run. GetDrillDownBabies reads its AllBabies table, so calling that
    ''' method before any Run fails on a null reference.
    ''' </summary>
    Private flowChartOutputData As DSFlowChart

    ''' <summary>
    ''' Label looked up in the EvalInProcess table for the Monitor Risks row. It has to equal the
    ''' label the RecommendedActions metadata supplies for that action, or the box shows -1.
    ''' </summary>
    Private Const MONITOR_RISKS_LABEL As String = "Monitor Risks"

    ''' <summary>
    ''' Only hands the connection string to IReport; nothing is queried until Run.
    ''' </summary>
    Public Sub New(ByVal conn As String)
        MyBase.New(conn)
    End Sub

    ''' <summary>
    ''' False until a Run ends with at least one group or facility row. Exposed through
    ''' ResultsPresentInReportData.
    ''' </summary>
    Private ResultsPresentInDataSet As Boolean = False
    ''' <summary>
    ''' Group or facility whose counts the HTML helpers read. It is set at the start of
    ''' FormatProcessedDataForHTMLOutput and used as a filter by GetCountAsIntFromDS.
    ''' </summary>
    Private Current_g_or_f_id As Guid = Guid.Empty
    ''' <summary>
    ''' Set by Run from isMethodDescIncluded and read later by FormatProcessedDataForHTMLOutput. The
    ''' explanation box therefore follows the flag of the last Run, not anything passed to the HTML
    ''' call.
    ''' </summary>
    Private bShowMethodDesc As Boolean = False
    ''' <summary>
    ''' Set by FormatProcessedDataForHTMLOutput and read by GenerateLinkRow, which uses it to choose
    ''' between a postback link and a plain href.
    ''' </summary>
    Private bRenderForHTWeb As Boolean = False

    Public Overrides ReadOnly Property ReportName() As String
        Get
            Return "flowchart.pdf"
        End Get
    End Property

    ' ]] Flow Chart explanation is baked into the HTML, not Crystal Report,
    ' ]] as Shaded [BackgroundImage] text is not thr Rptr's forte ...
    ' ]] So, do nothing here, to avoid testing for FlowChartReport upstream ...
    Public Overrides Sub SetExplanationText(ByRef ExplanationSection As CrystalDecisions.CrystalReports.Engine.Section)
        ' do nothing ...
    End Sub

    ''' <summary>
    ''' Must be set before Run. Changing it afterwards leaves flowChartOutputData unchanged until
    ''' Run is called again.
    ''' </summary>
    Public Property GroupBy() As GROUP_BY_OPTION
        Get
            Return mGroupByOption
        End Get
        Set(ByVal Value As GROUP_BY_OPTION)
            mGroupByOption = Value
        End Set
    End Property
    Public Property GroupID() As Guid
        Get
            Return mGroupID
        End Get
        Set(ByVal Value As Guid)
            mGroupID = Value
        End Set
    End Property
    ''' <summary>
    ''' Loads the five label tables once per instance from procGetFlowChartMetaData. On a fill error
    ''' the cache is reset to Nothing before rethrowing, so the next Run retries instead of reusing
    ''' a half-filled dataset. Each table's label order becomes the row order that OrderResults
    ''' imposes and that the calculate methods index into by position.
    ''' </summary>
    Private Sub GetMetaDataForFlowChart()
        ' Exits early when metadata is already cached. The check comes before a new DataSet is
        ' created, so an existing cache is never replaced.
        If flowChartMetaData Is Nothing = False Then
            Exit Sub
        Else
            flowChartMetaData = New DataSet
        End If

        Dim _objCmd As SqlClient.SqlCommand
        Dim objConnection As New SqlClient.SqlConnection
        objConnection.ConnectionString = ConnectionString
        Dim objDA As New SqlClient.SqlDataAdapter
        _objCmd = New SqlClient.SqlCommand
        _objCmd.CommandText = "procGetFlowChartMetaData"
        _objCmd.CommandType = CommandType.StoredProcedure
        ' LongCommandTimeout comes from IReport; Run uses the same timeout for the report query.
        _objCmd.CommandTimeout = LongCommandTimeout
        _objCmd.Connection = objConnection
        objDA.SelectCommand = _objCmd
        Try
            ' SqlDataAdapter.Fill opens the closed connection itself and closes it again
            ' afterwards, so no explicit Open or Close is needed.
            objDA.Fill(flowChartMetaData)
        Catch ex As System.Exception
            flowChartMetaData = Nothing
            Throw New Exception("Cannot get Meta Data for Hitrack: " + ex.Message)
        End Try

        ' setup table names for meta data
        flowChartMetaData.Tables(0).TableName = "InpScreening"
        ' Result sets are renamed by index. The procedure must return at least five of them in
        ' this order: inpatient, outpatient, evaluation, recommended actions, hearing losses.
        ' Fewer raises an IndexOutOfRangeException.
        flowChartMetaData.Tables(1).TableName = "OutpScreening"
        flowChartMetaData.Tables(2).TableName = "Evaluation"
        flowChartMetaData.Tables(3).TableName = "RecommendedActions"
        flowChartMetaData.Tables(4).TableName = "HearingLosses"
    End Sub
    ''' <summary>
    ''' Produces flowChartOutputData for every group or facility the query returns. It rejects an
    ''' over-long filter, ensures metadata is loaded, and fills nine result sets from
    ''' procFlowChartReport. It then rebuilds the six leaf-count tables so each group has exactly
    ''' one row per metadata label in metadata order. Finally, group by group in name order, it
    ''' copies the group row and derives the inpatient, outpatient and evaluation figures. The
    ''' returned DSFlowChart is the same object later searched by drill-downs.
    ''' </summary>
    Public Overrides Function Run(ByVal strWhereClause As String, _
            ByVal isContactIncluded As String, ByVal isMethodDescIncluded As Boolean, _
            ByVal isMCROnly As String, ByVal sortByColumnName As String, _
            ByVal facilityName As String, ByVal sortByDisplayName As String, _
            ByVal dsCriteria As DataSet, ByVal dsAdvCriteria As DataSet) As DataSet

        Dim dsFlowChartBase As DataSet

        ' ]]dataset to get the flow chart hitrack row data ...
        dsFlowChartBase = New DataSet("HiTrackReport")

        ' ]] Added 14Aug2007 for PIR 1884 ...
        If strWhereClause.Length >= WHERECLAUSE_MAXLENGTH Then
            ' A filter at or above WHERECLAUSE_MAXLENGTH characters is refused before any database
            ' work, including the metadata load.
            Throw New Exceptions.QueryTooComplex
        End If

        ' Stored now because the HTML step has no such parameter and decides from this flag
        ' whether to add the explanation box.
        bShowMethodDesc = isMethodDescIncluded
        ' read the metaData and check for currrency etc ...
        Call GetMetaDataForFlowChart()

        Dim _objCmd As SqlClient.SqlCommand
        Dim objConnection As New SqlClient.SqlConnection
        objConnection.ConnectionString = ConnectionString
        Dim objDA As New SqlClient.SqlDataAdapter

        _objCmd = New SqlClient.SqlCommand
        _objCmd.CommandText = "procFlowChartReport"
        ' The filter text goes to the procedure as one nvarchar parameter declared with size 3500.
        _objCmd.Parameters.Add("@whereClause", SqlDbType.NVarChar, 3500).Value = strWhereClause
        ' The GROUP_BY_OPTION value is sent as its underlying number in a tinyint parameter, so
        ' its values must stay within 0-255.
        _objCmd.Parameters.Add("@GROUP_MODE", SqlDbType.TinyInt, 1).Value = mGroupByOption
        _objCmd.Parameters.Add("@GROUP_ID", SqlDbType.UniqueIdentifier, 16).Value = mGroupID

        _objCmd.CommandType = CommandType.StoredProcedure
        _objCmd.CommandTimeout = LongCommandTimeout
        _objCmd.Connection = objConnection

        objDA.SelectCommand = _objCmd

        Try
            objDA.Fill(dsFlowChartBase)
        Catch ex As System.Exception
            Throw New Exception("could not fill: " + ex.Message)
        End Try

        ' ]] 26Nov2007 ..
        dsFlowChartBase.Tables(0).TableName = "InpLeafCount"
        ' The nine sets are named by position. The first six are leaf counts with label, bcount
        ' and g_or_f_id columns. The seventh holds risk counts split by monitored_pass, the eighth
        ' the groups or facilities with id and name, and the ninth the per-baby rows used for
        ' drill-down.
        dsFlowChartBase.Tables(1).TableName = "OutpLeftLeafCount"
        dsFlowChartBase.Tables(2).TableName = "OutpRightLeafCount"
        dsFlowChartBase.Tables(3).TableName = "EvalLeafCount"
        dsFlowChartBase.Tables(4).TableName = "RecomCount"
        dsFlowChartBase.Tables(5).TableName = "ConfirmedCount"
        dsFlowChartBase.Tables(6).TableName = "RiskIndicatorCount"
        dsFlowChartBase.Tables(7).TableName = "g_or_f"
        dsFlowChartBase.Tables(8).TableName = "AllBabies"

        ' actual flowchart  tables initialized with data to be returned initialized
        flowChartOutputData = New DSFlowChart
        ' Constraint checking is off for the build, so rows appended by ItemArray into the typed
        ' tables are not checked against whatever constraints DSFlowChart defines.
        flowChartOutputData.EnforceConstraints = False

        ' Clone copies only the schema and table name. This gives empty tables with the same
        ' label, bcount and g_or_f_id columns, which OrderResults then fills group by group.
        Dim reorderedInpLeafCountDT As DataTable = dsFlowChartBase.Tables("InpLeafCount").Clone
        Dim reorderedOutpLeftLeafCountDT As DataTable = dsFlowChartBase.Tables("OutpLeftLeafCount").Clone
        Dim reorderedOutpRightLeafCountDT As DataTable = dsFlowChartBase.Tables("OutpRightLeafCount").Clone
        Dim reorderedEvalLeafCountDT As DataTable = dsFlowChartBase.Tables("EvalLeafCount").Clone
        Dim reorderedRecomCountDT As DataTable = dsFlowChartBase.Tables("RecomCount").Clone
        Dim reorderedConfirmedCountDT As DataTable = dsFlowChartBase.Tables("ConfirmedCount").Clone

        ' By Friend Facility
        If mGroupByOption <> GROUP_BY_OPTION.NO_GROUP Then  ' add missing facilities for facility group
            Dim dt As DataTable
            dt = dsFlowChartBase.Tables("g_or_f")
            ' Only in grouped mode is the group list passed, with its ID and NAME column names, to
            ' AddMissingFacilitiesForFacilityGroup. Both loops below then process the table's rows
            ' as the call leaves them.
            ReportCommon.AddMissingFacilitiesForFacilityGroup(dt, "ID", "NAME", MyBase.FacilityID, ConnectionString)
        End If

        Dim g_or_f_id As Guid
        ' First pass: for each group, each leaf table gets one row per metadata label, with zero
        ' where the procedure returned nothing for that label. The two outpatient columns share
        ' the OutpScreening label list, so their rows line up position for position.
        For i As Short = 0 To dsFlowChartBase.Tables("g_or_f").Rows.Count - 1
            g_or_f_id = CType(dsFlowChartBase.Tables("g_or_f").Rows(i).Item("id"), Guid)

            OrderResults(g_or_f_id, dsFlowChartBase.Tables("InpLeafCount"), Me.flowChartMetaData.Tables("InpScreening"), reorderedInpLeafCountDT)
            OrderResults(g_or_f_id, dsFlowChartBase.Tables("OutpLeftLeafCount"), Me.flowChartMetaData.Tables("OutpScreening"), reorderedOutpLeftLeafCountDT)
            OrderResults(g_or_f_id, dsFlowChartBase.Tables("OutpRightLeafCount"), Me.flowChartMetaData.Tables("OutpScreening"), reorderedOutpRightLeafCountDT)
            OrderResults(g_or_f_id, dsFlowChartBase.Tables("EvalLeafCount"), Me.flowChartMetaData.Tables("Evaluation"), reorderedEvalLeafCountDT)
            OrderResults(g_or_f_id, dsFlowChartBase.Tables("RecomCount"), Me.flowChartMetaData.Tables("RecommendedActions"), reorderedRecomCountDT)
            OrderResults(g_or_f_id, dsFlowChartBase.Tables("ConfirmedCount"), Me.flowChartMetaData.Tables("HearingLosses"), reorderedConfirmedCountDT)
        Next

        ' The originals must be removed before the clones are added, because a DataSet cannot hold
        ' two tables with the same name and the clones kept the original names. Later code finds
        ' the reordered tables under the old names.
        dsFlowChartBase.Tables.Remove("InpLeafCount")
        dsFlowChartBase.Tables.Remove("OutpLeftLeafCount")
        dsFlowChartBase.Tables.Remove("OutpRightLeafCount")
        dsFlowChartBase.Tables.Remove("EvalLeafCount")
        dsFlowChartBase.Tables.Remove("RecomCount")
        dsFlowChartBase.Tables.Remove("ConfirmedCount")

        dsFlowChartBase.Tables.Add(reorderedInpLeafCountDT)
        dsFlowChartBase.Tables.Add(reorderedOutpLeftLeafCountDT)
        dsFlowChartBase.Tables.Add(reorderedOutpRightLeafCountDT)
        dsFlowChartBase.Tables.Add(reorderedEvalLeafCountDT)
        dsFlowChartBase.Tables.Add(reorderedRecomCountDT)
        dsFlowChartBase.Tables.Add(reorderedConfirmedCountDT)

        ' The second pass reads the group list after this call, so the order of groups in the
        ' output follows this ordering on the name column.
        HiTrack_4.BusinessLayer.Common.ResortDataTableIntoAlphabeticalOrder(dsFlowChartBase.Tables("g_or_f"), "name")

        ' ]] 28Nov2007 Rewrite All Revisions ...
        'total flow chart calculations come her e...
        For i As Short = 0 To dsFlowChartBase.Tables("g_or_f").Rows.Count - 1
            g_or_f_id = CType(dsFlowChartBase.Tables("g_or_f").Rows(i).Item("id"), Guid)

            ' The group row is copied into the output first, so the HTML header can look up the
            ' group's NAME by its ID.
            flowChartOutputData.Tables("g_or_f").Rows.Add(dsFlowChartBase.Tables("g_or_f").Rows(i).ItemArray())

            ' Each calculation reads only the reordered tables in dsFlowChartBase and appends to
            ' its own output tables, so their relative order changes no count. All three index
            ' rows by position and so depend on the metadata order.
            calculateCountForInpScreening(flowChartOutputData, dsFlowChartBase, g_or_f_id)
            calculateCountForOutpScreening(flowChartOutputData, dsFlowChartBase, g_or_f_id)
            calculateCountForEval(flowChartOutputData, dsFlowChartBase, g_or_f_id)
        Next

        ' The typed AllBabies table is replaced by a copy of the procedure's result set, data
        ' included. Drill-down filters then run against exactly the columns the procedure
        ' returned.
        flowChartOutputData.Tables.Remove("AllBabies")
        flowChartOutputData.Tables.Add(dsFlowChartBase.Tables("AllBabies").Copy())

        'appending the selection crieteria to the output dataset
        ReportCommon.winProcessCriteriaAndAdvCriteriaTable(flowChartOutputData, dsCriteria, dsAdvCriteria)

        ' True when at least one group row exists at this point, after any grouped-mode additions.
        ResultsPresentInDataSet = IIf(dsFlowChartBase.Tables("g_or_f").Rows.Count > 0, True, False)

        Return flowChartOutputData
    End Function

    ''' <summary>
    ''' Appends to updateTable one block for g_or_f_id: one row per metadata label in metadata
    ''' order, each starting at zero. It then overwrites the bcount of every label the procedure
    ''' returned. For example, labels Passed, Inconclusive, Referred with results Referred=5 and
    ''' Passed=7 give the block Passed 7, Inconclusive 0, Referred 5. This fixed layout lets the
    ''' calculate methods address counts by position.
    ''' </summary>
    Private Sub OrderResults(ByVal g_or_f_id As Guid, ByVal dsResults As DataTable, ByVal descriptions As DataTable, ByRef updateTable As DataTable)
        Dim boundCheck As Integer
        Dim tmpArray(descriptions.Rows.Count - 1) As DataRow
        ' Select expression that limits result rows to this group; the tab is only whitespace
        ' inside the expression.
        Dim whereClause As String = "g_or_f_id" & vbTab & "= '" + g_or_f_id.ToString() + "'"

        Dim tmpPtArray() As DataRow = dsResults.Select(whereClause)
        boundCheck = 0

        Dim i, internalIndex As Integer
        ' Row count before this group's block is appended. internalIndex + position then addresses
        ' this group's row for a label even when earlier groups' blocks are already in the table.
        internalIndex = updateTable.Rows.Count
        For boundCheck = 0 To descriptions.Rows.Count - 1
            Dim desc As String
            desc = descriptions.Rows(boundCheck).Item("label")

            Dim newRow As DataRow
            newRow = updateTable.NewRow
            newRow("label") = desc
            newRow("bcount") = 0
            newRow("g_or_f_id") = g_or_f_id
            updateTable.Rows.Add(newRow)
        Next


        ' Each result label is searched for linearly in the metadata. The first equal label wins,
        ' and a repeated result label overwrites the earlier count for that position.
        For i = 0 To tmpPtArray.Length - 1
            boundCheck = 0
            Dim label As String
            label = tmpPtArray(i).Item("label")
            Dim found As Boolean = False
            Do
                Dim desc As String
                desc = CType(descriptions.Rows(boundCheck).Item("label"), String)
                found = (label = desc)

                If found = True Then
                    updateTable.Rows(internalIndex + boundCheck).Item("bcount") = tmpPtArray(i).Item("bcount")
                End If
                boundCheck = boundCheck + 1
                ' A result label missing from the metadata raises an exception after the last
                ' comparison. A label added to the procedure but not to the metadata therefore
                ' stops the whole Run.
                If found = False And boundCheck >= descriptions.Rows.Count Then
                    Throw New Exception("Descriptions do not match for the rows returned")
                End If
            Loop Until found

        Next
    End Sub

    ' ]] 27th Nov2007 ...
    Private Sub calculateCountForInpScreening(ByRef dsFlowChart As DSFlowChart, ByRef ds As DataSet, ByVal g_or_f_id As Guid)
        Dim passCor As Integer
        Const PASSED_ROW_INDEX As Short = 0
        Const INCONCLUSIVE_ROW_INDEX As Short = 1
        Const REFERRED_ROW_INDEX As Short = 2
        Const NOT_SCREENED_ROW_INDEX As Short = 3

        Dim whereClause As String = "g_or_f_id" & vbTab & "= '" + g_or_f_id.ToString() + "'"
        Dim rows() As DataRow = ds.Tables("InpLeafCount").Select(whereClause)

        ' The constants name positions in the reordered block, so the labels behind them are
        ' whatever the metadata lists at those positions. Fewer than four metadata rows makes
        ' these fixed indexes fail.
        passCor = CType(rows(PASSED_ROW_INDEX).Item("bcount"), Integer)
        Dim passed, inconclusive, refer As Integer
        passed = CType(rows(INCONCLUSIVE_ROW_INDEX).Item("bcount"), Integer)
        inconclusive = CType(rows(REFERRED_ROW_INDEX).Item("bcount"), Integer)
        refer = CType(rows(NOT_SCREENED_ROW_INDEX).Item("bcount"), Integer)

        Dim screened, totalNotScreened As Integer
        Dim total As Long
        'screened -- Reffered + Passed + Inconclusive

        screened = passed + inconclusive + refer

        ' The three screened-result rows keep their metadata labels, and the HTML looks up Passed,
        ' Inconclusive and Referred in InpScreened by those labels.
        dsFlowChart.Tables("InpScreened").Rows.Add(rows(INCONCLUSIVE_ROW_INDEX).ItemArray())
        dsFlowChart.Tables("InpScreened").Rows.Add(rows(REFERRED_ROW_INDEX).ItemArray())
        dsFlowChart.Tables("InpScreened").Rows.Add(rows(NOT_SCREENED_ROW_INDEX).ItemArray())

        totalNotScreened = 0
        ' Any number of trailing rows is accepted. With exactly four metadata rows the loop does
        ' nothing and Not Screened is 0.
        For i As Integer = NOT_SCREENED_ROW_INDEX + 1 To rows.Length - 1
            dsFlowChart.Tables("InpNotScreened").Rows.Add(rows(i).ItemArray())
            totalNotScreened = totalNotScreened + CInt(rows(i).Item("bcount"))
        Next

        ' InpCount receives Screened, then the position-0 row under its own metadata label, then
        ' Not Screened. The HTML's Deceased lookup finds the middle row only if that metadata
        ' label reads Deceased.
        addFlowChartNewRow(dsFlowChart, "InpCount", "Screened", screened, g_or_f_id)
        ' ]] 27Mar2009 ..
        dsFlowChart.Tables("InpCount").Rows.Add(rows(0).ItemArray())

        addFlowChartNewRow(dsFlowChart, "InpCount", "Not Screened", totalNotScreened, g_or_f_id)

        ' Total infants is the sum of every position in the block. It is computed as Long and
        ' narrowed to Integer for the row.
        total = screened + passCor + totalNotScreened

        addFlowChartNewRow(dsFlowChart, "TotalCount", "Infants", CType(total, Integer), g_or_f_id)

        ' ]] 22May2009
        addFlowChartNewRow(dsFlowChart, "InpReferredToOP", "InpRefer+InpIconc", inconclusive + refer, g_or_f_id)
    End Sub
    ' ]] 27th Nov2007 ...
    Private Sub calculateCountForOutpScreening(ByRef dsFlowChart As DSFlowChart, ByRef ds As DataSet, ByVal g_or_f_id As Guid)
        ' Derives both outpatient columns for one group from blocks in OutpScreening metadata
        ' order. Positions 4 and up are copied to the column's NotScreened table and summed.
        ' OutpLCount and OutpRCount receive position 0, the NotScreened total, then positions 1, 3
        ' and 2. Example: left counts 50, 3, 8, 2, 1, 4 give NotScreened 1+4=5. Each block needs
        ' at least four rows for the fixed indexes.
        Dim whereClause As String = "g_or_f_id" & vbTab & "= '" + g_or_f_id.ToString() + "'"
        Const PASSED_ROW_INDEX As Short = 0
        Const INCONCLUSIVE_ROW_INDEX As Short = 1
        Const REFERRED_ROW_INDEX As Short = 2
        Const NO_OUT_SCRN_ROW_INDEX As Short = 3
        Const NOT_SCREENED_ROW_INDEX As Short = 4

        Dim rowsLeftEyeCount() As DataRow = ds.Tables("OutpLeftLeafCount").Select(whereClause)
        Dim rowsRightEyeCount() As DataRow = ds.Tables("OutpRightLeafCount").Select(whereClause)

        Dim total As Integer = 0
        ' NOT_SCREENED_ROW_INDEX is also where the not-screened tail starts, so positions 0 to 3
        ' are the only ones kept as single rows.
        For i As Integer = NOT_SCREENED_ROW_INDEX To rowsLeftEyeCount.Length - 1
            dsFlowChart.Tables("OutpLNotScreened").Rows.Add(rowsLeftEyeCount(i).ItemArray())
            total = total + CInt(rowsLeftEyeCount(i).Item("bcount"))
        Next
        dsFlowChart.Tables("OutpLCount").Rows.Add(rowsLeftEyeCount(PASSED_ROW_INDEX).ItemArray())
        addFlowChartNewRow(dsFlowChart, "OutpLCount", "NotScreened", total, g_or_f_id)
        ' ]] 27Mar2009 ..
        dsFlowChart.Tables("OutpLCount").Rows.Add(rowsLeftEyeCount(INCONCLUSIVE_ROW_INDEX).ItemArray())
        dsFlowChart.Tables("OutpLCount").Rows.Add(rowsLeftEyeCount(NO_OUT_SCRN_ROW_INDEX).ItemArray())
        dsFlowChart.Tables("OutpLCount").Rows.Add(rowsLeftEyeCount(REFERRED_ROW_INDEX).ItemArray())

        ' The total is reset before the right column so the two columns never mix. The right
        ' column then repeats the same steps against its own block.
        total = 0
        For i As Integer = NOT_SCREENED_ROW_INDEX To rowsRightEyeCount.Length - 1
            dsFlowChart.Tables("OutpRNotScreened").Rows.Add(rowsRightEyeCount(i).ItemArray())
            total = total + CInt(rowsRightEyeCount(i).Item("bcount"))
        Next
        dsFlowChart.Tables("OutpRCount").Rows.Add(rowsRightEyeCount(PASSED_ROW_INDEX).ItemArray())
        addFlowChartNewRow(dsFlowChart, "OutpRCount", "NotScreened", total, g_or_f_id)
        ' ]] 27Mar2009 ..
        dsFlowChart.Tables("OutpRCount").Rows.Add(rowsRightEyeCount(INCONCLUSIVE_ROW_INDEX).ItemArray())
        dsFlowChart.Tables("OutpRCount").Rows.Add(rowsRightEyeCount(NO_OUT_SCRN_ROW_INDEX).ItemArray())
        dsFlowChart.Tables("OutpRCount").Rows.Add(rowsRightEyeCount(REFERRED_ROW_INDEX).ItemArray())
    End Sub
    ' ]] 28Nov2007 - Rewrite and correct FlowChart Extract ...
    Private Sub calculateCountForEval(ByRef dsFlowChart As DSFlowChart, ByRef ds As DataSet, ByVal g_or_f_id As Guid)
        ' Derives the hearing-status figures for one group from the evaluation, outpatient,
        ' recommended-action, hearing-loss and risk tables. Evaluation rows are addressed by
        ' position in Evaluation metadata order. Positions 1, 2, 3, 4 and 7 form the not-evaluated
        ' group, and position 0 is kept whole. Positions 5 and 6 are parents whose unexplained
        ' remainders become the 'ReferredWithoutDxRec.Other' and 'Other' rows. The block needs at
        ' least eight rows.
        Dim total, i As Integer
        Dim whereClause As String = "g_or_f_id" & vbTab & "= '" + g_or_f_id.ToString() + "'"
        Const NORMAL_ROW_INDEX As Integer = 0

        ' Hearning Status '
        Dim rowsEvaltotRecomForEvalCnt() As DataRow = ds.Tables("EvalLeafCount").Select(whereClause)
        Dim rowsOutpLCnt() As DataRow = ds.Tables("OutpLeftLeafCount").Select(whereClause)
        Dim rowsOutpRCnt() As DataRow = ds.Tables("OutpRightLeafCount").Select(whereClause)
        Dim rowsEvalInPreviousProcessCnt() As DataRow = ds.Tables("RecomCount").Select(whereClause)
        Dim rowsConfirmedLossCnt() As DataRow = ds.Tables("ConfirmedCount").Select(whereClause)

        ' ]] Monitor Risk Indicators ...
        Dim Unmonitored As Integer = 0
        Dim Monitored As Integer = 0
        ' The monitored_pass test is appended to the group filter. Exactly one matching row
        ' supplies the count, while none or several give 0; the same rule applies to the 'Y'
        ' lookup below.
        Dim rowsMonitorRisksCount() As DataRow = ds.Tables("RiskIndicatorCount").Select(whereClause & " and monitored_pass='N'")
        If rowsMonitorRisksCount.Length = 1 Then
            Unmonitored = CType(rowsMonitorRisksCount(0).Item("bcount"), Integer)
        Else
            Unmonitored = 0
        End If
        addFlowChartNewRow(dsFlowChart, "RiskIndicatorCount", "Unmonitored", Unmonitored, g_or_f_id)
        rowsMonitorRisksCount = ds.Tables("RiskIndicatorCount").Select(whereClause & " and monitored_pass='Y'")
        If rowsMonitorRisksCount.Length = 1 Then
            Monitored = CType(rowsMonitorRisksCount(0).Item("bcount"), Integer)
        Else
            Monitored = 0
        End If
        addFlowChartNewRow(dsFlowChart, "RiskIndicatorCount", "Monitored", Monitored, g_or_f_id)

        ' ]]Add Rows in NotEvalTbl
        Dim notEvalInd() As Integer = New Integer() {1, 2, 3, 4, 7}
        i = 0
        total = 0

        ' Positions 1, 2, 3, 4 and 7 are copied to NotEval and summed into NotEvaluated.
        ' GetDrillDownBabies' EvalNotEval filter likewise unions five evaluation codes.
        For i = 0 To notEvalInd.Length - 1
            dsFlowChart.Tables("NotEval").Rows.Add(rowsEvaltotRecomForEvalCnt(notEvalInd(i)).ItemArray())
            total = total + CInt(rowsEvaltotRecomForEvalCnt(notEvalInd(i)).Item("bcount"))
        Next
        ' EvalSubCategory ends up holding position 0, NotEvaluated, position 5 and position 6.
        ' Each of the three copied rows keeps its metadata label.
        dsFlowChart.Tables("EvalSubCategory").Rows.Add(rowsEvaltotRecomForEvalCnt(NORMAL_ROW_INDEX).ItemArray())
        addFlowChartNewRow(dsFlowChart, "EvalSubCategory", "NotEvaluated", total, g_or_f_id)

        ' ]] 27Mar2009 ..
        dsFlowChart.Tables("EvalSubCategory").Rows.Add(rowsEvaltotRecomForEvalCnt(5).ItemArray())
        dsFlowChart.Tables("EvalSubCategory").Rows.Add(rowsEvaltotRecomForEvalCnt(6).ItemArray())

        Dim TotalEvalCount As Integer = 0

        ' TotalRecommendedForEvaluation is the sum of every evaluation position, including the
        ' five already counted as not evaluated.
        For i = 0 To rowsEvaltotRecomForEvalCnt.Length - 1
            TotalEvalCount = TotalEvalCount + CInt(rowsEvaltotRecomForEvalCnt(i).Item("bcount"))
        Next
        addFlowChartNewRow(dsFlowChart, "TotalEvalCount", "TotalRecommendedForEvaluation", TotalEvalCount, g_or_f_id)


        ' Positions 1 to 3 of both outpatient blocks are read from the reordered tables in ds, not
        ' from rows copied into the output, and feed only the Atypical figure.
        Dim totalNonEvalFound As Integer = CType(rowsOutpLCnt(1).Item("bcount"), Integer)
        Dim ouofJuris As Integer = CType(rowsOutpLCnt(2).Item("bcount"), Integer)
        Dim notEvaluated As Integer = CType(rowsOutpLCnt(3).Item("bcount"), Integer)
        Dim totalNonEvalFound1 As Integer = CType(rowsOutpRCnt(1).Item("bcount"), Integer)
        Dim ouofJuris1 As Integer = CType(rowsOutpRCnt(2).Item("bcount"), Integer)
        Dim notEvaluated1 As Integer = CType(rowsOutpRCnt(3).Item("bcount"), Integer)

        total = 0
        ' Every recommended-action row is copied to EvalInProcess and summed for the remainder
        ' computed below.
        For i = 0 To rowsEvalInPreviousProcessCnt.Length - 1
            Dim recCount As Integer = CType(rowsEvalInPreviousProcessCnt(i).Item("bcount"), Integer)
            total = total + recCount
            dsFlowChart.Tables("EvalInProcess").Rows.Add(rowsEvalInPreviousProcessCnt(i).ItemArray())
        Next

        ' ]] Atypical -> Dx = Total Recommended for Evaluation less the Outpatient subrows 1 to 3 of both columns
        Dim AtypicalDiff As Integer
        ' Atypical is what remains of the evaluation total after the six outpatient counts.
        ' Example: total 40, left 5, 6, 7 and right 2, 3, 4 give 40 - 18 - 9 = 13. Nothing bounds
        ' it below zero; GenerateLinkRow marks any value containing '-' with ' ??'.
        AtypicalDiff = TotalEvalCount - totalNonEvalFound - ouofJuris - totalNonEvalFound1 - ouofJuris1 - notEvaluated - notEvaluated1
        addFlowChartNewRow(dsFlowChart, "AtypicalCount", "Atypical->Dx", AtypicalDiff, g_or_f_id)

        ' Special Case
        ' ]] Referred without Dx Rec. = Evaluation In Process count less the sum of the recommended actions
        Dim EvalInProcess As Integer
        EvalInProcess = CType(rowsEvaltotRecomForEvalCnt(5).Item("bcount"), Integer)
        ' The remainder is evaluation position 5 less the summed actions; for example, 20 in
        ' process with actions 6, 4 and 3 gives 7. It is stored under the label the HTML uses for
        ' the Referred without a Dx row.
        addFlowChartNewRow(dsFlowChart, "EvalInProcess", "ReferredWithoutDxRec.Other", EvalInProcess - total, g_or_f_id)

        ' Confirmed Loss
        total = 0
        ' Hearing-loss rows are copied and summed the same way. Position 6 less that sum becomes
        ' the 'Other' row; for example, 15 confirmed with 8, 2 and 1 typed gives 4.
        For i = 0 To rowsConfirmedLossCnt.Length - 1
            dsFlowChart.Tables("ConfirmedLoss").Rows.Add(rowsConfirmedLossCnt(i).ItemArray())
            total = total + CType(rowsConfirmedLossCnt(i).Item("bcount"), Integer)
        Next
        Dim ConfirmedLossTot As Integer
        ConfirmedLossTot = CType(rowsEvaltotRecomForEvalCnt(6).Item("bcount"), Integer)
        addFlowChartNewRow(dsFlowChart, "ConfirmedLoss", "Other", ConfirmedLossTot - total, g_or_f_id)
    End Sub

    ''' <summary>
    ''' Adds a table under the given name with the label, bcount and g_or_f_id columns that
    ''' addFlowChartNewRow and OrderResults write. Tables.Add throws if that name already exists.
    ''' </summary>
    Private Sub addFlowChartTable(ByRef dsFlowChart As DataSet, ByVal tableName As String)
        dsFlowChart.Tables.Add(tableName)
        dsFlowChart.Tables(tableName).Columns.Add("label", GetType(String))
        dsFlowChart.Tables(tableName).Columns.Add("bcount", GetType(Integer))
        dsFlowChart.Tables(tableName).Columns.Add("g_or_f_id", GetType(Guid))
    End Sub
    ''' <summary>
    ''' Appends one computed row to a named DSFlowChart table. The table must exist with label,
    ''' bcount and g_or_f_id columns; an unknown name yields a null table and fails.
    ''' </summary>
    Private Sub addFlowChartNewRow(ByRef dsFlowChart As DSFlowChart, ByVal tableName As String, ByVal labelName As String, ByVal countNo As Integer, ByVal g_or_f_id As Guid)
        Dim newRow As DataRow
        newRow = dsFlowChart.Tables(tableName).NewRow
        newRow("label") = labelName
        newRow("bcount") = countNo
        newRow("g_or_f_id") = g_or_f_id
        dsFlowChart.Tables(tableName).Rows.Add(newRow)
    End Sub

    ''' <summary>
    ''' Delegates entirely to ReportCommon with this report's connection string.
    ''' </summary>
    Public Overrides Function getReportDDL() As DataSet
        Return ReportCommon.getReportDDL(ConnectionString)
    End Function

    ''' <summary>
    ''' Reflects only the last Run and reads False before any Run.
    ''' </summary>
    Public ReadOnly Property ResultsPresentInReportData() As Boolean
        Get
            Return ResultsPresentInDataSet
        End Get
    End Property
#Region " Flow Chart Drill Down Support "
    ''' <summary>
    ''' Prefixes the title by value range: 1-11 get 'IP ', 13-23 'IP Scr &amp; OP ', 24-34 'IP No
    ''' Scr &amp; OP ', 35-55 'Eval ' and 56-57 'Risk '. Values 0, 12, 58 and 59 get none. For
    ''' example, OutpRReferred (33) gives 'IP No Scr &amp; OP Referred' and EvalRiskPass (57) gives
    ''' 'Risk Pass Babies'. The value indexes DrillDownTitles directly, so a number outside 0-59
    ''' throws IndexOutOfRangeException.
    ''' </summary>
    Public Shared Function GetDrillDownTitle(ByVal BabyDataType As FlowChartDrillDownTypes) As String
        If (BabyDataType > FlowChartDrillDownTypes.AllBabies) And (BabyDataType < FlowChartDrillDownTypes.AtypicalToDx) Then
            Return "IP " + DrillDownTitles(BabyDataType)
        ElseIf (BabyDataType > FlowChartDrillDownTypes.AtypicalToDx) And (BabyDataType < FlowChartDrillDownTypes.OutpRPassed) Then
            Return "IP Scr & OP " + DrillDownTitles(BabyDataType)
        ElseIf (BabyDataType > FlowChartDrillDownTypes.OutpLNoScrnToEval) And (BabyDataType < FlowChartDrillDownTypes.EvalTotal) Then
            Return "IP No Scr & OP " + DrillDownTitles(BabyDataType)
        ElseIf (BabyDataType > FlowChartDrillDownTypes.OutpRNoScrnToEval) And (BabyDataType < FlowChartDrillDownTypes.EvalRiskUnmonitored) Then
            Return "Eval " + DrillDownTitles(BabyDataType)
        ElseIf (BabyDataType > FlowChartDrillDownTypes.EvalOther) And (BabyDataType < FlowChartDrillDownTypes.EvalOutofJ) Then
            Return "Risk " + DrillDownTitles(BabyDataType)
        Else
            Return DrillDownTitles(BabyDataType)
        End If
    End Function
    ' ]] 26Mar2009
    Private Function InpatientScreenedExpression() As String
        ' Matches the three inpatient codes that the InpPassed, InpReferred and InpInconclusive
        ' cases below test one at a time. CONVERT turns each literal into a System.Guid inside the
        ' IN list.
        Return "inpatient_classf in (CONVERT('A1D54BAB-E500-0000-0000-00000000001A','System.Guid'),CONVERT('A1D54BAB-E500-0000-0000-00000000001B','System.Guid'),CONVERT('A1D54BAB-E500-0000-0000-00000000003B','System.Guid'))"
    End Function
    ' ]] 26Mar2009
    Private Function InpatientScreenedReferIncExpression() As String
        ' Holds only the referred and inconclusive codes, without the passed one. It is the
        ' inpatient side of every left-column outpatient filter.
        Return "inpatient_classf in (CONVERT('A1D54BAB-E500-0000-0000-00000000001B','System.Guid'),CONVERT('A1D54BAB-E500-0000-0000-00000000003B','System.Guid'))"
    End Function
    ' ]] 26Mar2009
    Private Function InpatientNotScreenedExpression() As String
        ' Holds the refused, transferred-out, missed and no-info codes of the cases below, without
        ' the deceased one. It is the inpatient side of every right-column outpatient filter.
        Return "inpatient_classf in (CONVERT('A1D54BAB-E500-0000-0000-00000000003C','System.Guid'),CONVERT('A1D54BAB-E500-0000-0000-00000000003D','System.Guid'),CONVERT('A1D54BAB-E500-0000-0000-00000000003A','System.Guid'),CONVERT('A1D54BAB-E500-0000-0000-00000000003E','System.Guid'))"
    End Function
    ' ]] Returns Table of Matching Baby Cases from Babies that Pass the FlowChart Criteria ...
    Public Function GetDrillDownBabies(ByVal BabyDataType As FlowChartDrillDownTypes, ByVal g_or_f_id As Guid) As DataTable
        ' Get AllBabies Rows whose classification matches BabyDataType ...
        Dim rows() As DataRow
        Dim dt As DataTable

        ' Every filter starts with the group condition and a trailing ' AND ' that the chosen case
        ' extends. AllBabies cuts those last five characters off so the group test stands alone.
        ' Each enum member has a case; a value without one would leave the dangling AND and make
        ' Select fail.
        Dim sel As String = "g_or_f_id='" + g_or_f_id.ToString() + "' AND "
        Select Case BabyDataType
            Case FlowChartDrillDownTypes.AllBabies
                sel = sel.Substring(0, sel.Length - 5)
            Case FlowChartDrillDownTypes.InpScreened
                sel = sel + InpatientScreenedExpression()
            Case FlowChartDrillDownTypes.InpDeceased
                sel = sel + "inpatient_classf='A1D54BAB-E500-0000-0000-000000000040'"
            Case FlowChartDrillDownTypes.InpNotScreened
                sel = sel + InpatientNotScreenedExpression()
            Case FlowChartDrillDownTypes.InpPassed
                sel = sel + "inpatient_classf='A1D54BAB-E500-0000-0000-00000000001A'"
            Case FlowChartDrillDownTypes.InpInconclusive
                sel = sel + "inpatient_classf='A1D54BAB-E500-0000-0000-00000000003B'"
            Case FlowChartDrillDownTypes.InpReferred
                sel = sel + "inpatient_classf='A1D54BAB-E500-0000-0000-00000000001B'"
            Case FlowChartDrillDownTypes.InpRefused
                sel = sel + "inpatient_classf='A1D54BAB-E500-0000-0000-00000000003C'"
            Case FlowChartDrillDownTypes.InpTransferredOut
                sel = sel + "inpatient_classf='A1D54BAB-E500-0000-0000-00000000003D'"
            Case FlowChartDrillDownTypes.InpMissed
                ' Missed and No Info count only babies whose NICU column is null. The NICU case
                ' takes the same two codes with NICU = 1, so a baby with these codes and any other
                ' NICU value appears in neither.
                sel = sel + "inpatient_classf='A1D54BAB-E500-0000-0000-00000000003A' and NICU is null"
            Case FlowChartDrillDownTypes.InpNoInfo
                sel = sel + "inpatient_classf='A1D54BAB-E500-0000-0000-00000000003E' and NICU is null"
            Case FlowChartDrillDownTypes.InpNICU
                sel = sel + "inpatient_classf in (CONVERT('A1D54BAB-E500-0000-0000-00000000003A','System.Guid'),CONVERT('A1D54BAB-E500-0000-0000-00000000003E','System.Guid')) and NICU =1 "
            Case FlowChartDrillDownTypes.OutpLPassed
                ' Left-column cases pair the inpatient referred/inconclusive codes with one
                ' outpatient code. The right-column cases pair the same outpatient codes with the
                ' inpatient not-screened codes.
                sel = sel + InpatientScreenedReferIncExpression() + " AND outpatient_classf='A1D54BAB-E500-0000-0000-000000000061'"
            Case FlowChartDrillDownTypes.OutpLNoScreen
                ' Not Screened unions the six outpatient codes of the Broken Appt., Refused,
                ' Scheduled, Deceased, Discontinued and No Info cases.
                sel = sel + InpatientScreenedReferIncExpression() + " AND outpatient_classf in (CONVERT('A1D54BAB-E500-0000-0000-000000000065','System.Guid'),CONVERT('A1D54BAB-E500-0000-0000-000000000066','System.Guid'),CONVERT('A1D54BAB-E500-0000-0000-000000000067','System.Guid'),CONVERT('A1D54BAB-E500-0000-0000-000000000068','System.Guid'),CONVERT('A1D54BAB-E500-0000-0000-000000000064','System.Guid'),CONVERT('A1D54BAB-E500-0000-0000-000000000069','System.Guid'))"
            Case FlowChartDrillDownTypes.OutpLBrokenAppt
                sel = sel + InpatientScreenedReferIncExpression() + " AND outpatient_classf='A1D54BAB-E500-0000-0000-000000000065'"
            Case FlowChartDrillDownTypes.OutpLRefused
                sel = sel + InpatientScreenedReferIncExpression() + " AND outpatient_classf='A1D54BAB-E500-0000-0000-000000000066'"
            Case FlowChartDrillDownTypes.OutpLScheduled
                sel = sel + InpatientScreenedReferIncExpression() + " AND outpatient_classf='A1D54BAB-E500-0000-0000-000000000067'"
            Case FlowChartDrillDownTypes.OutpLDeceased
                sel = sel + InpatientScreenedReferIncExpression() + " AND outpatient_classf='A1D54BAB-E500-0000-0000-000000000068'"
            Case FlowChartDrillDownTypes.OutpLDiscontinued
                sel = sel + InpatientScreenedReferIncExpression() + " AND outpatient_classf='A1D54BAB-E500-0000-0000-000000000064'"
            Case FlowChartDrillDownTypes.OutpLNoInfo
                sel = sel + InpatientScreenedReferIncExpression() + " AND outpatient_classf='A1D54BAB-E500-0000-0000-000000000069'"
            Case FlowChartDrillDownTypes.OutpLInconclusive
                sel = sel + InpatientScreenedReferIncExpression() + " AND outpatient_classf='A1D54BAB-E500-0000-0000-000000000063'"
            Case FlowChartDrillDownTypes.OutpLReferred
                sel = sel + InpatientScreenedReferIncExpression() + " AND outpatient_classf='A1D54BAB-E500-0000-0000-000000000062'"
            Case FlowChartDrillDownTypes.OutpLNoScrnToEval
                sel = sel + InpatientScreenedReferIncExpression() + " AND outpatient_classf='A1D54BAB-E500-0000-0000-00000000006A'"
            Case FlowChartDrillDownTypes.OutpRPassed
                sel = sel + InpatientNotScreenedExpression() + " AND outpatient_classf='A1D54BAB-E500-0000-0000-000000000061'"
            Case FlowChartDrillDownTypes.OutpRNoScreen
                sel = sel + InpatientNotScreenedExpression() + " AND outpatient_classf in (CONVERT('A1D54BAB-E500-0000-0000-000000000065','System.Guid'),CONVERT('A1D54BAB-E500-0000-0000-000000000066','System.Guid'),CONVERT('A1D54BAB-E500-0000-0000-000000000067','System.Guid'),CONVERT('A1D54BAB-E500-0000-0000-000000000068','System.Guid'),CONVERT('A1D54BAB-E500-0000-0000-000000000064','System.Guid'),CONVERT('A1D54BAB-E500-0000-0000-000000000069','System.Guid'))"
            Case FlowChartDrillDownTypes.OutpRBrokenAppt
                sel = sel + InpatientNotScreenedExpression() + " AND outpatient_classf='A1D54BAB-E500-0000-0000-000000000065'"
            Case FlowChartDrillDownTypes.OutpRRefused
                sel = sel + InpatientNotScreenedExpression() + " AND outpatient_classf='A1D54BAB-E500-0000-0000-000000000066'"
            Case FlowChartDrillDownTypes.OutpRScheduled
                sel = sel + InpatientNotScreenedExpression() + " AND outpatient_classf='A1D54BAB-E500-0000-0000-000000000067'"
            Case FlowChartDrillDownTypes.OutpRDeceased
                sel = sel + InpatientNotScreenedExpression() + " AND outpatient_classf='A1D54BAB-E500-0000-0000-000000000068'"
            Case FlowChartDrillDownTypes.OutpRDiscontinued
                sel = sel + InpatientNotScreenedExpression() + " AND outpatient_classf='A1D54BAB-E500-0000-0000-000000000064'"
            Case FlowChartDrillDownTypes.OutpRNoInfo
                sel = sel + InpatientNotScreenedExpression() + " AND outpatient_classf='A1D54BAB-E500-0000-0000-000000000069'"
            Case FlowChartDrillDownTypes.OutpRInconclusive
                sel = sel + InpatientNotScreenedExpression() + " AND outpatient_classf='A1D54BAB-E500-0000-0000-000000000063'"
            Case FlowChartDrillDownTypes.OutpRReferred
                sel = sel + InpatientNotScreenedExpression() + " AND outpatient_classf='A1D54BAB-E500-0000-0000-000000000062'"
            Case FlowChartDrillDownTypes.OutpRNoScrnToEval
                sel = sel + InpatientNotScreenedExpression() + " AND outpatient_classf='A1D54BAB-E500-0000-0000-00000000006A'"
            Case FlowChartDrillDownTypes.AtypicalToDx
                ' Selects babies with an evaluation code whose outpatient code is none of the
                ' inconclusive, referred or no-screen-to-evaluation codes. It also includes
                ' inpatient-passed babies who do have one of those three outpatient codes.
                sel = sel + "eval_classf is not null AND (outpatient_classf not in (CONVERT('A1D54BAB-E500-0000-0000-000000000063','System.Guid'),CONVERT('A1D54BAB-E500-0000-0000-000000000062','System.Guid'),CONVERT('A1D54BAB-E500-0000-0000-00000000006A','System.Guid'))OR (inpatient_classf='A1D54BAB-E500-0000-0000-00000000001A' AND outpatient_classf IN (CONVERT('A1D54BAB-E500-0000-0000-000000000063','System.Guid'),CONVERT('A1D54BAB-E500-0000-0000-000000000062','System.Guid'),CONVERT('A1D54BAB-E500-0000-0000-00000000006A','System.Guid'))))"
            Case FlowChartDrillDownTypes.EvalTotal
                sel = sel + "eval_classf is not null"
            Case FlowChartDrillDownTypes.EvalNormal
                sel = sel + "eval_classf='A1D54BAB-E500-0000-0000-000000000081'"
            Case FlowChartDrillDownTypes.EvalNotEval
                ' Unions the need-to-locate, discontinued, out-of-jurisdiction, refused and
                ' deceased evaluation codes of the cases below.
                sel = sel + "eval_classf in (CONVERT('A1D54BAB-E500-0000-0000-000000000083','System.Guid'),CONVERT('A1D54BAB-E500-0000-0000-000000000082','System.Guid'),CONVERT('A1D54BAB-E500-0000-0000-000000000096','System.Guid'),CONVERT('A1D54BAB-E500-0000-0000-000000000084','System.Guid'),CONVERT('A1D54BAB-E500-0000-0000-000000000088','System.Guid'))"
            Case FlowChartDrillDownTypes.EvalNeedToLocate
                sel = sel + "eval_classf='A1D54BAB-E500-0000-0000-000000000083'"
            Case FlowChartDrillDownTypes.EvalDiscontinued
                sel = sel + "eval_classf='A1D54BAB-E500-0000-0000-000000000082'"
            Case FlowChartDrillDownTypes.EvalRefusedDx
                sel = sel + "eval_classf='A1D54BAB-E500-0000-0000-000000000084'"
            Case FlowChartDrillDownTypes.EvalDeceased
                sel = sel + "eval_classf='A1D54BAB-E500-0000-0000-000000000088'"
            Case FlowChartDrillDownTypes.EvalOutofJ
                sel = sel + "eval_classf='A1D54BAB-E500-0000-0000-000000000096'"
            Case FlowChartDrillDownTypes.EvalInProcess
                sel = sel + "eval_classf='A1D54BAB-E500-0000-0000-000000000085'"
            Case FlowChartDrillDownTypes.EvalNeedsDxABR
                ' Each recommended-action case narrows the in-process evaluation code to one
                ' r_action_code.
                sel = sel + "eval_classf='A1D54BAB-E500-0000-0000-000000000085' AND r_action_code='00C0BBBB-FA1C-4398-9230-045D3CE59603'"
            Case FlowChartDrillDownTypes.EvalNeedsBehav
                sel = sel + "eval_classf='A1D54BAB-E500-0000-0000-000000000085' AND r_action_code='00C0BBBB-FA1C-4398-9230-045D3CE59604'"
            Case FlowChartDrillDownTypes.EvalNeedsOAE
                sel = sel + "eval_classf='A1D54BAB-E500-0000-0000-000000000085' AND r_action_code='00C0BBBB-FA1C-4398-9230-045D3CE59606'"
            Case FlowChartDrillDownTypes.EvalMedFollowup
                sel = sel + "eval_classf='A1D54BAB-E500-0000-0000-000000000085' AND r_action_code='00C0BBBB-FA1C-4398-9230-045D3CE59605'"
            Case FlowChartDrillDownTypes.EvalMonRisks
                sel = sel + "eval_classf='A1D54BAB-E500-0000-0000-000000000085' AND r_action_code='00C0BBBB-FA1C-4398-9230-045D3CE59607'"
            Case FlowChartDrillDownTypes.EvalAmpPresc
                sel = sel + "eval_classf='A1D54BAB-E500-0000-0000-000000000085' AND r_action_code='00C0BBBB-FA1C-4398-9230-045D3CE59601'"
            Case FlowChartDrillDownTypes.EvalRefWODx
                ' Excludes the six action codes of the cases above, mirroring the subtraction that
                ' produced the 'ReferredWithoutDxRec.Other' count.
                sel = sel + "eval_classf='A1D54BAB-E500-0000-0000-000000000085' AND r_action_code NOT IN (CONVERT('00C0BBBB-FA1C-4398-9230-045D3CE59603','System.Guid'),CONVERT('00C0BBBB-FA1C-4398-9230-045D3CE59604','System.Guid'),CONVERT('00C0BBBB-FA1C-4398-9230-045D3CE59606','System.Guid'),CONVERT('00C0BBBB-FA1C-4398-9230-045D3CE59605','System.Guid'),CONVERT('00C0BBBB-FA1C-4398-9230-045D3CE59607','System.Guid'),CONVERT('00C0BBBB-FA1C-4398-9230-045D3CE59601','System.Guid'))"
            Case FlowChartDrillDownTypes.EvalConfLoss
                sel = sel + "eval_classf='A1D54BAB-E500-0000-0000-000000000086'"
            Case FlowChartDrillDownTypes.EvalSensor
                sel = sel + "eval_classf='A1D54BAB-E500-0000-0000-000000000086' AND loss_code='0DD0BBBB-FA1C-4398-9230-045D3CE59605'"
            Case FlowChartDrillDownTypes.EvalMixed
                sel = sel + "eval_classf='A1D54BAB-E500-0000-0000-000000000086' AND loss_code='0DD0BBBB-FA1C-4398-9230-045D3CE59602'"
            Case FlowChartDrillDownTypes.EvalPermConduct
                sel = sel + "eval_classf='A1D54BAB-E500-0000-0000-000000000086' AND loss_code='0DD0BBBB-FA1C-4398-9230-045D3CE59604'"
            Case FlowChartDrillDownTypes.EvalFluctConduct
                sel = sel + "eval_classf='A1D54BAB-E500-0000-0000-000000000086' AND loss_code='0DD0BBBB-FA1C-4398-9230-045D3CE59601'"
            Case FlowChartDrillDownTypes.EvalNeural
                sel = sel + "eval_classf='A1D54BAB-E500-0000-0000-000000000086' AND loss_code='0DD0BBBB-FA1C-4398-9230-045D3CE59608'"
            Case FlowChartDrillDownTypes.EvalOther
                ' Likewise excludes the five loss codes of the typed cases above, mirroring the
                ' 'Other' remainder.
                sel = sel + "eval_classf='A1D54BAB-E500-0000-0000-000000000086' AND loss_code NOT IN (CONVERT('0DD0BBBB-FA1C-4398-9230-045D3CE59605','System.Guid'),CONVERT('0DD0BBBB-FA1C-4398-9230-045D3CE59602','System.Guid'),CONVERT('0DD0BBBB-FA1C-4398-9230-045D3CE59604','System.Guid'),CONVERT('0DD0BBBB-FA1C-4398-9230-045D3CE59601','System.Guid'),CONVERT('0DD0BBBB-FA1C-4398-9230-045D3CE59608','System.Guid'))"
            Case FlowChartDrillDownTypes.EvalRiskUnmonitored
                ' Risk filters test only monitored_pass and add no evaluation condition.
                sel = sel + "monitored_pass='N'"
            Case FlowChartDrillDownTypes.EvalRiskPass
                sel = sel + "monitored_pass='Y'"
        End Select

        ' Clone gives an empty table with the AllBabies schema, and the rows are added from
        ' ItemArrays. Changes made to the returned rows therefore do not reach
        ' flowChartOutputData, which Run must already have set.
        dt = flowChartOutputData.Tables("AllBabies").Clone
        rows = flowChartOutputData.Tables("AllBabies").Select(sel)
        For Each row As DataRow In rows
            dt.Rows.Add(row.ItemArray)
        Next

        Return dt
    End Function
#End Region
#Region " FormatProcessedDataForHTMLOutput "
    ' ]] This function generates an HTML Text string based upon current Flow Chart HiTrackDataSet values ...
    '   This could be placed in a BL or UI layer object.
    Private Function GenerateLinkRow(ByVal fcType As FlowChartDrillDownTypes, ByVal RowValue As String, Optional ByVal Percent As String = "", Optional ByVal IsSubItem As Boolean = False) As String
        ' Builds one table row: a linked label from FlowChartLabels indexed by the drill-down
        ' value, an '=' cell, the count with group separators and, when given, a percent cell.
        ' RowValue must parse as an Int32; for example, '12345' shows as '12,345' under an English
        ' culture.
        Dim sb As New StringBuilder("<tr><td")
        If IsSubItem Then
            sb.Append(" class='subItem'><a class='subItem' ")
        Else
            sb.Append("><a ")
        End If
        Dim Ptsymbol As String = ""
        ' Any minus sign, including the -1 that count lookups return for a missing label, adds a '
        ' ??' marker after the number.
        If RowValue.Contains("-") Then Ptsymbol = " ??"

        If bRenderForHTWeb Then
            ' Web mode stores the numeric drill-down value in the hidden field hidNavValue and
            ' posts the page back. Otherwise the href itself is that number, e.g. '33' for
            ' OutpRReferred, for the host to read when the link is followed.
            sb.Append("href='#' onclick=""document.getElementById('hidNavValue').value='" & CInt(fcType).ToString() & "';__doPostBack('hidNavValue');"">" & FlowChartLabels(fcType) & _
                      "</a></td><td>=</td><td>" & Convert.ToInt32(RowValue).ToString("N0") & Ptsymbol & "</td>")
        Else
            sb.Append("href='" & CInt(fcType).ToString() & "'>" & FlowChartLabels(fcType) & _
                      "</a></td><td>=</td><td>" & Convert.ToInt32(RowValue).ToString("N0") & Ptsymbol & "</td>")
        End If
        ' A percent cell is added only for a non-empty string, so boxes called with '' or
        ' String.Empty show just the count.
        If Percent <> String.Empty Then sb.Append("<td class='subItem'>" + Percent + "</td>")
        Return sb.Append("</tr>").ToString
    End Function
    ' ]] This function generates an HTML Text string based upon current Flow Chart HiTrackDataSet values ...
    '   This could be placed in a BL or UI layer object.
    Public Function FormatProcessedDataForHTMLOutput(ByRef dsFlowChartData As DSFlowChart, _
                                                         ByVal g_or_f_id As Guid, _
                                                         ByVal RenderForHTWeb As Boolean, _
                                                         ByVal CSSFullPath As String, _
                                                         ByVal BackgroundImageFullPath As String) As String
        ' Returns the chart for one group as HTML: a header with the group name and criteria, the
        ' background image, then absolutely positioned boxes for each figure, each built by
        ' GenerateLinkRow. Counts come from dsFlowChartData through GetCountAsIntFromDS, filtered
        ' by the g_or_f_id stored below; a missing label shows as -1. Standalone output carries
        ' its own head and stylesheet link, while web output is a fragment for a host page.
        Dim htmlText As New StringBuilder
        ' Both fields are set before any helper runs, because GenerateLinkRow and the count
        ' lookups read them instead of taking parameters.
        bRenderForHTWeb = RenderForHTWeb
        Current_g_or_f_id = g_or_f_id

        'setup the html header to go with the flow chart client side or another inline frame on the web server side
        If bRenderForHTWeb = False Then
            htmlText.AppendLine("<html>")
            htmlText.AppendLine("<head>")
            htmlText.AppendLine("<link rel=StyleSheet href='" & CSSFullPath & "' type='text/css' media='all'>")
            htmlText.AppendLine("<title>Flowchart Report</title>")
            htmlText.AppendLine("</head>")
        End If

        htmlText.AppendLine("<div id='divHeader'>")
        ' ]] Add left header ...
        htmlText.AppendLine("<div id='divLeftSubHeader'><table>")
        htmlText.AppendLine("<tr><td><strong>HI*TRACK Version 4.6.4</strong></td></tr>")
        htmlText.AppendLine("<tr><td><strong>Flow Chart Report</strong></td></tr>")
        htmlText.AppendLine("<tr><td>Generated on: " & DateTime.Now.ToShortDateString & "</td></tr>")
        ' Takes the first g_or_f row with this ID. An ID not in the dataset leaves the Select
        ' result empty, and indexing it throws.
        htmlText.AppendLine("<tr><td>Babies known to: " & dsFlowChartData.Tables("g_or_f").Select("ID='" & Current_g_or_f_id.ToString & "'")(0).Item("NAME").ToString & "</td></tr>")
        htmlText.AppendLine("</table></div>")

        ' ]] Add Center Report Selection Criteria Header ...
        htmlText.AppendLine("<div id='divCriteriaSubHeader'><strong>Report Selection Criteria</strong>")

        ' ]] Generate one row per selection criteria ...
        For Each row As DataRow In dsFlowChartData.Tables("criteria").Rows
            ' Writes one bullet per row of the criteria table added during Run.
            htmlText.AppendLine("<br />&nbsp;&bull;&nbsp;" + row("criteriaName").ToString)
        Next
        htmlText.AppendLine("</div></div>")
        ' ]] Flow Chart is located and included into a web page using 4 CSS style classes from one CSS file.
        htmlText.AppendLine("<div id='divFlowChartWrapper' class='wrapper'><img src='" & BackgroundImageFullPath & "' alt='' />")

        ' ]] TOTAL INFANTS ...
        Dim TotalInfants As String = GetCountAsStrFromDS(dsFlowChartData, "TotalCount", "Infants")
        ' TotalInfants stays a string because it feeds the link row and, through CInt, the
        ' denominator of the first three inpatient percentages.
        htmlText.AppendLine("<div class='boxLine' style='left:375px; top:26px; height:22px; width: 200px;'><table>" & GenerateLinkRow(FlowChartDrillDownTypes.AllBabies, TotalInfants.ToString, "") & "</table></div>")

        ' ]] IP SCREENING INFREASTRUCTURE: SCREENED; DECEASED; and NOT SCREENED counts
        Dim InpScreened As Integer = GetCountAsIntFromDS(dsFlowChartData, "InpCount", "Screened")
        Dim InpDeceased As Integer = GetCountAsIntFromDS(dsFlowChartData, "InpCount", "Deceased")
        Dim InpNotScreened As Integer = GetCountAsIntFromDS(dsFlowChartData, "InpCount", "Not Screened")
        Dim InpPassed As Integer = GetCountAsIntFromDS(dsFlowChartData, "InpScreened", "Passed")
        Dim InpInconclusive As Integer = GetCountAsIntFromDS(dsFlowChartData, "InpScreened", "Inconclusive")
        Dim InpReferred As Integer = GetCountAsIntFromDS(dsFlowChartData, "InpScreened", "Referred")

        ' Screened, Deceased and Not Screened are shown as shares of all infants, and the three
        ' results as shares of the screened subtotal; for example, 109 screened of 116 shows
        ' '94.0%'.
        Dim InpPC_Screened As String = GetPercentAsStr(InpScreened, CInt(TotalInfants))
        Dim InpPC_Decreased As String = GetPercentAsStr(InpDeceased, CInt(TotalInfants))
        Dim InpPC_NotScreened As String = GetPercentAsStr(InpNotScreened, CInt(TotalInfants))
        Dim InpPC_Passsed As String = GetPercentAsStr(InpPassed, InpScreened)
        Dim InpPC_Inconclusive As String = GetPercentAsStr(InpInconclusive, InpScreened)
        Dim InpPC_Referred As String = GetPercentAsStr(InpReferred, InpScreened)

        htmlText.AppendLine("<div class='sectionLabel' style='left:2px; top:60px; height:60px; width: 100px;'>" + "INPATIENT" + "<br />" + "SCREENING" + "</div>")
        htmlText.AppendLine("<div class='boxLine' style='left:100px; top:80px; height:22px; width: 220px;'><table>" & GenerateLinkRow(FlowChartDrillDownTypes.InpScreened, InpScreened.ToString, InpPC_Screened) & "</table></div>")
        htmlText.AppendLine("<div class='boxLine' style='left:375px; top:80px; height:22px; width: 200px;'><table>" & GenerateLinkRow(FlowChartDrillDownTypes.InpDeceased, InpDeceased.ToString, InpPC_Decreased) & "</table></div>")
        ' Boxes with sub-items open their table in one AppendLine and close it after the last
        ' sub-row, so the opening and closing calls must stay paired.
        htmlText.AppendLine("<div class='boxLine' style='left:590px; top:80px; height:125px; width: 240px;'><table>" & GenerateLinkRow(FlowChartDrillDownTypes.InpNotScreened, InpNotScreened.ToString, InpPC_NotScreened))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.InpRefused, GetCountAsStrFromDS(dsFlowChartData, "InpNotScreened", "Refused"), String.Empty, True))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.InpTransferredOut, GetCountAsStrFromDS(dsFlowChartData, "InpNotScreened", "Transferred Out"), String.Empty, True))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.InpMissed, GetCountAsStrFromDS(dsFlowChartData, "InpNotScreened", "Missed"), String.Empty, True))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.InpNoInfo, GetCountAsStrFromDS(dsFlowChartData, "InpNotScreened", "No Info."), String.Empty, True))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.InpNICU, GetCountAsStrFromDS(dsFlowChartData, "InpNotScreened", "NICU"), String.Empty, True) + "</table></div>")
        htmlText.AppendLine("<div class='boxLine' style='left:135px; top:125px; height:22px; width: 240px;'><table>" & GenerateLinkRow(FlowChartDrillDownTypes.InpPassed, InpPassed.ToString, InpPC_Passsed) + "</table></div>")
        htmlText.AppendLine("<div class='boxLine' style='left:135px; top:166px; height:40px; width: 240px;'><table>" & GenerateLinkRow(FlowChartDrillDownTypes.InpInconclusive, InpInconclusive.ToString, InpPC_Inconclusive))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.InpReferred, InpReferred.ToString, InpPC_Referred) + "</table></div>")


        ' ]] OUTPATIENT SCREENING LEFT COLUMN SUMMARY : PASSED; NOT SCREENEND; INCONCLUSIVE; REFERRED; AND NON-EVALUATION REFERRED RESULTS 
        Dim OutpLPassed As Integer = GetCountAsIntFromDS(dsFlowChartData, "OutpLCount", "Passed")
        Dim OutpLNotScreened As Integer = GetCountAsIntFromDS(dsFlowChartData, "OutpLCount", "NotScreened")
        Dim OutpLInconclusive As Integer = GetCountAsIntFromDS(dsFlowChartData, "OutpLCount", "Inconclusive")
        Dim OutpLReferred As Integer = GetCountAsIntFromDS(dsFlowChartData, "OutpLCount", "Referred")
        Dim OutpLNoScrnEval As Integer = GetCountAsIntFromDS(dsFlowChartData, "OutpLCount", "No Out. Scrn->Eval")

        ' Each outpatient percentage uses its own column's five-count total; for example, 50
        ' passed of 63 shows '79.4%'.
        Dim OutpL_Total As Integer = OutpLPassed + OutpLNotScreened + OutpLInconclusive + OutpLReferred + OutpLNoScrnEval
        Dim OutpLPC_Passsed As String = GetPercentAsStr(OutpLPassed, OutpL_Total)
        Dim OutpLPC_NotScreened As String = GetPercentAsStr(OutpLNotScreened, OutpL_Total)
        Dim OutpLPC_Inconclusive As String = GetPercentAsStr(OutpLInconclusive, OutpL_Total)
        Dim OutpLPC_Referred As String = GetPercentAsStr(OutpLReferred, OutpL_Total)
        Dim OutpLPC_NoScrnEval As String = GetPercentAsStr(OutpLNoScrnEval, OutpL_Total)
        ' ]] IDH note:The Inline Styles Disable and Prevent Cut and Paste of Values into Excel as a single cell due to the a foreign font family style inheritance ...

        ' ]] OUTPATIENT SCREENING RIGHT COLUMN ...

        Dim OutpRPassed As Integer = GetCountAsIntFromDS(dsFlowChartData, "OutpRCount", "Passed")
        Dim OutpRNotScreened As Integer = GetCountAsIntFromDS(dsFlowChartData, "OutpRCount", "NotScreened")
        Dim OutpRInconclusive As Integer = GetCountAsIntFromDS(dsFlowChartData, "OutpRCount", "Inconclusive")
        Dim OutpRReferred As Integer = GetCountAsIntFromDS(dsFlowChartData, "OutpRCount", "Referred")
        Dim OutpRNoScrnEval As Integer = GetCountAsIntFromDS(dsFlowChartData, "OutpRCount", "No Out. Scrn->Eval")

        Dim OutpR_Total As Integer = OutpRPassed + OutpRNotScreened + OutpRInconclusive + OutpRReferred + OutpRNoScrnEval
        Dim OutpRPC_Passsed As String = GetPercentAsStr(OutpRPassed, OutpR_Total)
        Dim OutpRPC_NotScreened As String = GetPercentAsStr(OutpRNotScreened, OutpR_Total)
        Dim OutpRPC_Inconclusive As String = GetPercentAsStr(OutpRInconclusive, OutpR_Total)
        Dim OutpRPC_Referred As String = GetPercentAsStr(OutpRReferred, OutpR_Total)
        Dim OutpRPC_NoScrnEval As String = GetPercentAsStr(OutpRNoScrnEval, OutpR_Total)

        Const OUTP_SCRN_ATYPICAL As String = "AtypicalCount"

        ' The Atypical box has no percent. It reads the row that calculateCountForEval wrote under
        ' 'Atypical->Dx'.
        htmlText.AppendLine("<div class='boxNoLine' style='left:410px; top:462px; height:28px; width: 145px;'><table>" & GenerateLinkRow(FlowChartDrillDownTypes.AtypicalToDx, GetCountAsStrFromDS(dsFlowChartData, OUTP_SCRN_ATYPICAL, "Atypical->Dx")) + "</table></div>")
        htmlText.AppendLine("<div id='divOutpLabel' class='sectionLabel' style='left:2px; top:243px; height:60px; width: 100px;'>" + "OUTPATIENT" + "<br />" + "SCREENING</div>")
        htmlText.AppendLine("<div class='boxLine' style='left:172px; top:247px; height:22px; width: 203px;'><table>" & GenerateLinkRow(FlowChartDrillDownTypes.OutpLPassed, OutpLPassed.ToString, OutpLPC_Passsed) + "</table></div>")
        htmlText.AppendLine("<div class='boxLine' style='left:172px; top:302px; height:140px; width: 203px;'><table>" & GenerateLinkRow(FlowChartDrillDownTypes.OutpLNoScreen, OutpLNotScreened.ToString, OutpLPC_NotScreened))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.OutpLBrokenAppt, GetCountAsStrFromDS(dsFlowChartData, "OutpLNotScreened", "Broken Appt."), String.Empty, True))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.OutpLRefused, GetCountAsStrFromDS(dsFlowChartData, "OutpLNotScreened", "Refused"), String.Empty, True))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.OutpLScheduled, GetCountAsStrFromDS(dsFlowChartData, "OutpLNotScreened", "Scheduled"), String.Empty, True))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.OutpLDeceased, GetCountAsStrFromDS(dsFlowChartData, "OutpLNotScreened", "Deceased"), String.Empty, True))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.OutpLDiscontinued, GetCountAsStrFromDS(dsFlowChartData, "OutpLNotScreened", "Discontinued"), String.Empty, True))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.OutpLNoInfo, GetCountAsStrFromDS(dsFlowChartData, "OutpLNotScreened", "No Info."), String.Empty, True) + "</table></div>")
        htmlText.AppendLine("<div class='boxLine' style='left:172px; top:460px; height:40px; width: 203px;'><table>" & GenerateLinkRow(FlowChartDrillDownTypes.OutpLInconclusive, OutpLInconclusive.ToString, OutpLPC_Inconclusive))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.OutpLReferred, OutpLReferred.ToString, OutpLPC_Referred) + "</table></div>")
        htmlText.AppendLine("<div class='boxLine' style='left:172px; top:510px; height:40px; width: 190px;'><table>" & GenerateLinkRow(FlowChartDrillDownTypes.OutpLNoScrnToEval, OutpLNoScrnEval.ToString, OutpLPC_NoScrnEval) + "</table></div>")
        htmlText.AppendLine("<div class='boxLine' style='left:587px; top:247px; height:22px; width: 203px;'><table>" & GenerateLinkRow(FlowChartDrillDownTypes.OutpRPassed, OutpRPassed.ToString, OutpRPC_Passsed) + "</table></div>")
        htmlText.AppendLine("<div class='boxLine' style='left:587px; top:302px; height:140px; width: 203px;'><table>" & GenerateLinkRow(FlowChartDrillDownTypes.OutpRNoScreen, OutpRNotScreened.ToString, OutpRPC_NotScreened))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.OutpRBrokenAppt, GetCountAsStrFromDS(dsFlowChartData, "OutpRNotScreened", "Broken Appt."), String.Empty, True))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.OutpRRefused, GetCountAsStrFromDS(dsFlowChartData, "OutpRNotScreened", "Refused"), String.Empty, True))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.OutpRScheduled, GetCountAsStrFromDS(dsFlowChartData, "OutpRNotScreened", "Scheduled"), String.Empty, True))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.OutpRDeceased, GetCountAsStrFromDS(dsFlowChartData, "OutpRNotScreened", "Deceased"), String.Empty, True))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.OutpRDiscontinued, GetCountAsStrFromDS(dsFlowChartData, "OutpRNotScreened", "Discontinued"), String.Empty, True))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.OutpRNoInfo, GetCountAsStrFromDS(dsFlowChartData, "OutpRNotScreened", "No Info."), String.Empty, True) + "</table></div>")
        htmlText.AppendLine("<div class='boxLine' style='left:587px; top:460px; height:40px; width: 203px;'><table>" & GenerateLinkRow(FlowChartDrillDownTypes.OutpRInconclusive, OutpRInconclusive.ToString, OutpRPC_Inconclusive))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.OutpRReferred, OutpRReferred.ToString, OutpRPC_Referred) + "</table></div>")
        htmlText.AppendLine("<div class='boxLine' style='left:600px; top:510px; height:40px; width: 190px;'><table>" & GenerateLinkRow(FlowChartDrillDownTypes.OutpRNoScrnToEval, OutpRNoScrnEval.ToString, OutpRPC_NoScrnEval) + "</table></div>")


        ' ]] HEARING STATUS ...
        htmlText.AppendLine("<div id='divEvalLabel' class='sectionLabel' style='left:2px; top:560px; height:35px; width: 80px;'>" + "HEARING" + "<br />" + "STATUS</div>")
        ' Hearing-status boxes pass no percent, so they show counts only.
        htmlText.AppendLine("<div class='boxLine' style='left:250px; top:583px; height:22px; width: 420px;'><table>" & GenerateLinkRow(FlowChartDrillDownTypes.EvalTotal, GetCountAsStrFromDS(dsFlowChartData, "TotalEvalCount", "TotalRecommendedForEvaluation"), "") & "</table></div>")
        ' EvalSubCategory parents are found by the labels their copied metadata rows carry.
        ' 'Normal Hearing', 'Evaluation In Process' and 'Confirmed Loss' must therefore match the
        ' metadata exactly; NotEvaluated is the one computed label.
        htmlText.AppendLine("<div class='boxLine' style='left:5px; top:658px; height:22px; width: 190px;'><table>" & GenerateLinkRow(FlowChartDrillDownTypes.EvalNormal, GetCountAsStrFromDS(dsFlowChartData, "EvalSubCategory", "Normal Hearing"), "") & "</table></div>")
        htmlText.AppendLine("<div class='boxLine' style='left:210px; top:658px; height:120px; width: 190px;'><table>" & GenerateLinkRow(FlowChartDrillDownTypes.EvalNotEval, GetCountAsStrFromDS(dsFlowChartData, "EvalSubCategory", "NotEvaluated"), ""))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.EvalNeedToLocate, GetCountAsStrFromDS(dsFlowChartData, "NotEval", "Need to Locate"), String.Empty, True))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.EvalDiscontinued, GetCountAsStrFromDS(dsFlowChartData, "NotEval", "Discontinued"), String.Empty, True))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.EvalRefusedDx, GetCountAsStrFromDS(dsFlowChartData, "NotEval", "Refused Dx"), String.Empty, True))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.EvalOutofJ, GetCountAsStrFromDS(dsFlowChartData, "NotEval", "Out of Jurisdiction"), String.Empty, True))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.EvalDeceased, GetCountAsStrFromDS(dsFlowChartData, "NotEval", "Deceased"), String.Empty, True) + "</table></div>")
        htmlText.AppendLine("<div class='boxLine' style='left:420px; top:658px; height:192px; width: 190px;'><table>" & GenerateLinkRow(FlowChartDrillDownTypes.EvalInProcess, GetCountAsStrFromDS(dsFlowChartData, "EvalSubCategory", "Evaluation In Process"), ""))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.EvalNeedsDxABR, GetCountAsStrFromDS(dsFlowChartData, "EvalInProcess", "Needs DxABR"), String.Empty, True))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.EvalNeedsBehav, GetCountAsStrFromDS(dsFlowChartData, "EvalInProcess", "Needs Behavioral"), String.Empty, True))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.EvalNeedsOAE, GetCountAsStrFromDS(dsFlowChartData, "EvalInProcess", "Needs OAE(Dx)"), String.Empty, True))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.EvalMedFollowup, GetCountAsStrFromDS(dsFlowChartData, "EvalInProcess", "Medical Follow up"), String.Empty, True))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.EvalMonRisks, GetCountAsStrFromDS(dsFlowChartData, "EvalInProcess", MONITOR_RISKS_LABEL), String.Empty, True))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.EvalAmpPresc, GetCountAsStrFromDS(dsFlowChartData, "EvalInProcess", "Amplification prescription"), String.Empty, True))
        ' This label matches the remainder row that calculateCountForEval writes into
        ' EvalInProcess.
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.EvalRefWODx, GetCountAsStrFromDS(dsFlowChartData, "EvalInProcess", "ReferredWithoutDxRec.Other"), String.Empty, True) + "</table></div>")

        htmlText.AppendLine("<div class='boxLine' style='left:630px; top:658px; height:140px; width: 190px;'><table>" & GenerateLinkRow(FlowChartDrillDownTypes.EvalConfLoss, GetCountAsStrFromDS(dsFlowChartData, "EvalSubCategory", "Confirmed Loss"), ""))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.EvalSensor, GetCountAsStrFromDS(dsFlowChartData, "ConfirmedLoss", "Sensorineural"), String.Empty, True))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.EvalMixed, GetCountAsStrFromDS(dsFlowChartData, "ConfirmedLoss", "Mixed"), String.Empty, True))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.EvalPermConduct, GetCountAsStrFromDS(dsFlowChartData, "ConfirmedLoss", "Permanent Conductive"), String.Empty, True))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.EvalFluctConduct, GetCountAsStrFromDS(dsFlowChartData, "ConfirmedLoss", "Fluctuating Conductive"), String.Empty, True))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.EvalNeural, GetCountAsStrFromDS(dsFlowChartData, "ConfirmedLoss", "Neural"), String.Empty, True))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.EvalOther, GetCountAsStrFromDS(dsFlowChartData, "ConfirmedLoss", "Other"), String.Empty, True) + "</table></div>")

        ' ]] RISK INDICATORS ...
        htmlText.AppendLine("<div class='boxLine' style='left:5px; top:800px; height:40px; width: 395px;'><table>" & GenerateLinkRow(FlowChartDrillDownTypes.EvalRiskUnmonitored, GetCountAsStrFromDS(dsFlowChartData, "RiskIndicatorCount", "Unmonitored"), ""))
        htmlText.AppendLine(GenerateLinkRow(FlowChartDrillDownTypes.EvalRiskPass, GetCountAsStrFromDS(dsFlowChartData, "RiskIndicatorCount", "Monitored"), "") + "</table></div>")

        ' ]] Method Desc - possible Layout Problems...
        If bShowMethodDesc Then
            htmlText.AppendLine("<div class='boxExplanation' style='left:5px; top: 860px; height:100px; width=840px;'>The Flow Chart lets screening program coordinators see the 'flow' of babies through a Two Stage screening protocol.  Two Stage protocols are designed to screen the baby with cheap and efficient technology (OAE) before the baby leaves the hospital (Inpatient, IP).  If the baby is not screened or refers for more screening then the hospital makes appointments to have the mom and baby come back for Outpatient (OP) screening with a more advanced technology. There are three main sections to this report: Inpatient, Outpatient and Hearing Status (Evaluation).  The Total # of infants at the top of the chart indicates how many infants are represented by this hospital.  Facilities can be grouped as Birth Facilities or IP Screening Facilities.  The OP section accounts for all infants who 'Referred', whose IP results were Inconclusive or who were 'Not Screened' during IP.  The OP results are divided vertically into two sections representing these general categories.   'Atypical - > Dx' represents infants who have an evaluation in process or a confirmed loss (including Risk Monitoring) although they (1) Passed either IP or OP, (2) were not screened at IP or OP.  For the Hearing Status section the Total Rec. for Evaluation includes infants who Referred OP, were marked as No OP -> Dx and babies who were atypically referred for Dx. Note: Hospitals giving Dx Recommendations of 'Monitor Risks' to Pass infants may see higher than expected numbers in the 'Atypical - > Dx' classification.</div>")
        End If

        htmlText.AppendLine("</div>")
        ' Standalone output closes the document here, while web output stops at the wrapper div.
        If bRenderForHTWeb = False Then
            htmlText.AppendLine("</body>")
            htmlText.AppendLine("</html>")
        End If
        Return htmlText.ToString
    End Function
    ''' <summary>
    ''' Returns the share to one decimal with a percent sign. A zero denominator gives '0.0%'
    ''' instead of the Infinity or NaN that Double division would produce. VB '/' on integers yields
    ''' a Double, so 3 of 8 gives '37.5%'. A -1 count from a missing label yields a negative
    ''' percent.
    ''' </summary>
    Private Function GetPercentAsStr(ByVal Numerator As Integer, ByVal Denominator As Integer) As String
        Dim Value As Double
        If Denominator = 0 Then
            Return "0.0%"
        End If
        Value = (Numerator / Denominator) * 100
        Return String.Format("{0:N1}", Value) + "%"
    End Function
    ''' <summary>
    ''' Looks up the first row of TableName with this label for the current group and returns its
    ''' bcount, or -1 when none exists. The label is quoted into the filter exactly as given.
    ''' </summary>
    Private Function GetCountAsIntFromDS(ByRef dsFlowChartDataSet As DSFlowChart, ByVal TableName As String, ByVal LabelValue As String) As Integer
        Dim row() As DataRow = dsFlowChartDataSet.Tables(TableName).Select("label='" & LabelValue & "' AND g_or_f_id='" & Current_g_or_f_id.ToString & "'")
        If row.Length > 0 Then
            Return CInt(row(0).Item("bcount"))
        End If
        Return -1
    End Function
    ''' <summary>
    ''' String form of the same lookup, so a missing label appears as '-1' and GenerateLinkRow tags
    ''' it with ' ??'.
    ''' </summary>
    Private Function GetCountAsStrFromDS(ByRef dsFlowChartDataSet As DSFlowChart, ByVal TableName As String, ByVal LabelValue As String) As String
        Return GetCountAsIntFromDS(dsFlowChartDataSet, TableName, LabelValue).ToString
    End Function
#End Region
End Class
