Imports System
Imports System.Collections.Specialized
Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports HiTrack_4_BL
Imports HiTrack_4_BL.BO
Imports HiTrack_4_BL.BO.BabyList


''' <summary>
''' Builds the screener profile data. It runs procScreenerProfileReport, then reshapes its
''' per-stage, per-result rows into one row per facility and screener. Each row holds Pass, Refer
''' and Other counts for the inpatient and outpatient stages.
''' </summary>
Public Class ScreenerProfileReport
        Inherits IReport

        Private Const parentColumnName As String = "parentName"
        Private Const parentColumnValue As String = "parent"

        ''' <summary>
        ''' Set only at the end of winRun, so it stays False until a run completes.
        ''' </summary>
        Dim ResultsPresentInDataSet As Boolean = False

        ''' <summary>
        ''' Screening technology whose results winRun counts, sent as @INCLUDE_MODE.
        ''' </summary>
        Public Enum IncludeMode As Short
                OAE = 1
                ABR = 2
                BOTH = 3
        End Enum

        Public Sub New(ByVal conn As String)
                MyBase.New(conn)
        End Sub
        Public Overrides ReadOnly Property ReportName() As String
                Get
                        Return "screenerprofile.pdf"
                End Get
        End Property


        ''' <summary>
        ''' Unsuppresses the section and fills "txtExplanation"; the cast fails if the section lacks
        ''' a TextObject of that name.
        ''' </summary>
        Public Overrides Sub SetExplanationText(ByRef ExplanationSection As Section)
                ExplanationSection.SectionFormat.EnableSuppress = False
                Dim txtExplanation As TextObject
                txtExplanation = CType(ExplanationSection.ReportObjects("txtExplanation"), TextObject)
                txtExplanation.Text = "This report shows screening outcome rates broken down by screening Facility, Screener and then the stage of screening.  Audiologists are included as Screeners on this report as well as other screens in HITRACK.  All results are counted unless filtered by technology type."
        End Sub


        ''' <summary>
        ''' Returns ds holding the raw ScreenerProfile rows, a copy of the caller's first criteria
        ''' table and the reshaped NiceScreenerProfile table; iIncludeMode takes an IncludeMode
        ''' value and is sent as a TinyInt.
        ''' </summary>
        Public Function winRun(ByVal strWhereClause As String, ByVal iIncludeMode As Short, ByVal dsCriteria As DataSet, ByVal dsAdvCriteria As DataSet) As DataSet
                Dim ds As DataSet = New DataSet("ScreenerProfile")
                ' Checked before any database work, so an over-long filter produces only the
                ' exception.
                If strWhereClause.Length >= WHERECLAUSE_MAXLENGTH Then
                        Throw New Exceptions.QueryTooComplex()
                End If

                ' Define a connection, command, and adapter
                Dim connection As New SqlConnection
                ' Left closed; Fill opens and closes it around the query.
                connection.ConnectionString = Me.ConnectionString

                Dim da As New SqlDataAdapter
                Dim cmd As New SqlCommand
                cmd.CommandText = "procScreenerProfileReport"
                cmd.Parameters.Add("@whereClause", SqlDbType.NVarChar, 3500).Value = strWhereClause
                cmd.Parameters.Add("@INCLUDE_MODE", SqlDbType.TinyInt, 1).Value = iIncludeMode
                cmd.Parameters.Add("@g_or_f_id", SqlDbType.UniqueIdentifier, 16).Value = Me.FacilityID
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandTimeout = Me.LongCommandTimeout
                cmd.Connection = connection
                da.SelectCommand = cmd
                ' The renames below assume the procedure returns exactly one result set, so the
                ' copied criteria table lands at position 1.
                da.Fill(ds)

                ' A copy is needed because a DataTable can belong to only one DataSet; adding the
                ' caller's own table would throw.
                ds.Tables.Add(dsCriteria.Tables(0).Copy())
                ds.Tables(0).TableName = "ScreenerProfile"
                ds.Tables(1).TableName = "criteria"

                ' Counts are Int64 so the Other totals can be summed with CLng and stored without
                ' narrowing.
                Dim NiceScreenerProfileTbl As New System.Data.DataTable("NiceScreenerProfile")
                NiceScreenerProfileTbl.Columns.Add("facility_name", GetType(System.String))
                NiceScreenerProfileTbl.Columns.Add("screener_id", GetType(System.String))
                NiceScreenerProfileTbl.Columns.Add("screener_name", GetType(System.String))
                NiceScreenerProfileTbl.Columns.Add("Inp_Pass", GetType(System.Int64))
                NiceScreenerProfileTbl.Columns.Add("Inp_Refer", GetType(System.Int64))
                NiceScreenerProfileTbl.Columns.Add("Inp_Other", GetType(System.Int64))
                NiceScreenerProfileTbl.Columns.Add("Outp_Pass", GetType(System.Int64))
                NiceScreenerProfileTbl.Columns.Add("Outp_Refer", GetType(System.Int64))
                NiceScreenerProfileTbl.Columns.Add("Outp_Other", GetType(System.Int64))

                ' Distinct facility names in first-seen order; StringCollection.Contains is
                ' case-sensitive, so names that differ only in case stay separate groups.
                Dim FacilityList As StringCollection = New StringCollection
                For Each row As DataRow In ds.Tables("ScreenerProfile").Rows
                        If Not FacilityList.Contains(row("facility_name")) Then
                                FacilityList.Add(row("facility_name"))
                        End If
                Next

                ' Results are upper-cased too before comparing, which makes the Pass and Refer
                ' tests case-insensitive.
                Dim Pass As String = "Pass".ToUpper()
                Dim Refer As String = "Refer".ToUpper()

                ' Same values as EHDIStage.Inpatient and EHDIStage.Outpatient; rows of any other
                ' stage add nothing to the counts.
                Dim EHDI_Stage_INP As New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643")
                Dim EHDI_Stage_OUTP As New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59652")

                For Each Facility As String In FacilityList
                        ' Quotes are doubled as DataTable filter syntax requires, so a name such
                        ' as O'Neil still matches; ordering by tester name is what keeps each
                        ' screener's rows adjacent for the grouping below.
                        Dim rows() As DataRow = ds.Tables("ScreenerProfile").Select("facility_name = '" & Facility.Replace("'", "''") & "'", "Tester_FullName ASC")
                        ' Declared inside the facility loop, so each facility starts with no
                        ' pending row.
                        Dim FacilityProfileRow As DataRow = Nothing
                        Dim screener_id As String = String.Empty

                        For Each row As DataRow In rows
                                'screener has a value in the db?
                                Dim this_screener_id As String = row("screener_id").ToString

                                'null value in the db
                                If this_screener_id = String.Empty Then
                                        ' Because null ids are replaced, this_screener_id is never
                                        ' empty, so the first row of each facility never equals
                                        ' the initial empty screener_id and always opens a new
                                        ' output row.
                                        Dim BlankGuid As Guid = Guid.Empty
                                        this_screener_id = BlankGuid.ToString
                                End If

                                'have we entered a new screener in the db?
                                'or is this the first row in the datatable--FacilityProfileRow is null
                                'the rows need to be sorted so that all the info for one screener is together.
                                If Not this_screener_id = screener_id Then
                                        If Not FacilityProfileRow Is Nothing Then
                                                'commit the row
                                                NiceScreenerProfileTbl.Rows.Add(FacilityProfileRow)
                                        End If

                                        'set the value to the new screener
                                        screener_id = this_screener_id
                                        ' Counts start at zero, so a screener with no rows for a
                                        ' stage or result shows 0 instead of null.
                                        FacilityProfileRow = NiceScreenerProfileTbl.NewRow
                                        FacilityProfileRow("facility_name") = Facility
                                        FacilityProfileRow("screener_id") = screener_id
                                        FacilityProfileRow("screener_name") = row("Tester_FullName").ToString
                                        FacilityProfileRow("Inp_Pass") = 0
                                        FacilityProfileRow("Inp_Refer") = 0
                                        FacilityProfileRow("Inp_Other") = 0
                                        FacilityProfileRow("Outp_Pass") = 0
                                        FacilityProfileRow("Outp_Refer") = 0
                                        FacilityProfileRow("Outp_Other") = 0

                                        'Fix screener_name
                                        If FacilityProfileRow("screener_name").ToString = String.Empty Then
                                                FacilityProfileRow("screener_name") = "[blank]"
                                        End If
                                End If

                                ' Equals on the boxed value matches only when stage_code comes
                                ' back as a Guid; a string column would never match either stage.
                                If row("stage_code").Equals(EHDI_Stage_INP) Then
                                        'load in counts for stage
                                        Dim result As String = row("Test_Result_desc").ToString.ToUpper
                                        If result = Pass Then
                                                ' Pass and Refer assign rather than add, so a second
                                                ' Pass or Refer row for the same screener and stage
                                                ' replaces the earlier count.
                                                FacilityProfileRow("Inp_Pass") = row("Test_result_count")
                                        ElseIf result = Refer Then
                                                FacilityProfileRow("Inp_Refer") = row("Test_result_count")
                                        Else
                                                ' Other results accumulate: two rows with counts 2
                                                ' and 1 give Inp_Other 3. A null description
                                                ' upper-cases to an empty string, misses both tests
                                                ' and is skipped here, so its count is not added.
                                                If Not row.IsNull("Test_Result_desc") Then
                                                        'a valid value that is not Pass or Refer
                                                        FacilityProfileRow("Inp_Other") = CLng(FacilityProfileRow("Inp_Other")) + CLng(row("Test_result_count"))
                                                End If
                                        End If
                                ElseIf row("stage_code").Equals(EHDI_Stage_OUTP) Then
                                        'load in counts for stage
                                        Dim result As String = row("Test_Result_desc").ToString.ToUpper

                                        If result = Pass Then
                                                ' Same rules as the inpatient branch: Pass and Refer
                                                ' replace, other non-null results add to Outp_Other.
                                                FacilityProfileRow("Outp_Pass") = row("Test_result_count")
                                        ElseIf result = Refer Then
                                                FacilityProfileRow("Outp_Refer") = row("Test_result_count")
                                        Else
                                                If Not row.IsNull("Test_Result_desc") Then
                                                        'a valid value that is not Pass or Refer
                                                        FacilityProfileRow("Outp_Other") = CLng(FacilityProfileRow("Outp_Other")) + CLng(row("Test_result_count"))
                                                End If
                                        End If
                                End If
                        Next

                        If Not FacilityProfileRow Is Nothing Then
                                'commit the final row
                                NiceScreenerProfileTbl.Rows.Add(FacilityProfileRow)
                        End If
                Next
                ds.Tables.Add(NiceScreenerProfileTbl)

                ' True when at least one facility produced a screener row.
                Me.ResultsPresentInDataSet = IIf(ds.Tables("NiceScreenerProfile").Rows.Count > 0, True, False)

                Return ds
        End Function 'Run

        ''' <summary>
        ''' Returns the common drop-down lists plus a "status" table from procReportStatusDDL,
        ''' queried with the current ProtocolID and the inpatient stage id, the same text as
        ''' EHDIStage.Inpatient.
        ''' </summary>
        Public Overrides Function getReportDDL() As System.Data.DataSet
                Dim dsListItems As DataSet = ReportCommon.getReportDDL(Me.ConnectionString)
                Dim SQLQuery As String = "procReportStatusDDL '" & Me.ProtocolID.ToString & "', '" & "BBBBBBBB-FA1C-4398-9230-045D3CE59643" & "'"
                Dim myDataAdapter As New SqlDataAdapter(SQLQuery, Me.ConnectionString)
                myDataAdapter.Fill(dsListItems, "status")
                Return dsListItems
        End Function

        ''' <summary>
        ''' Reflects the most recent winRun; False before one has completed.
        ''' </summary>
        Public ReadOnly Property ResultsPresentInReportData() As Boolean
                Get
                        Return Me.ResultsPresentInDataSet
                End Get
        End Property
End Class
