' Keeps one baby's hearing events, tests, frequency measurements and audiograms in a typed data
' set, lets callers stage inserts, updates and deletes against it, and writes them back through
' the data set's Update. getFreshEventTestFreqDataSet has to run first, because it records the
' baby id that later inserts and CleanUpEvents rely on. The edit methods turn marker inputs
' (Guid.Empty, the date 1000-01-01, -1 or -999) into omitted or empty columns. When they fail,
' they store the exception text in m_ErrorMessages and return False instead of throwing. A save
' runs through CommonSaveData, which links each dated test to an event with the same facility,
' stage and date, rejects disallowed result codes, updates four tables, deletes completed events
' that no test claimed and then updates again. Separate helpers load drop-down lookup tables into
' a shared DataSet that each public lookup call clears and refills, and build per-stage, per-ear
' test lists and counts.
Imports System.Data.SqlClient
Imports System.Xml
Imports Microsoft.VisualBasic
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports HiTrack_4.BusinessLayer.DataAccess.DsEventTestFreq

''' <summary>
''' One instance serves one baby at a time. m_baby_id and the typed data set are replaced on each
''' fresh load, and every edit made between loads accumulates in that same data set until a save
''' pushes it out.
''' </summary>
Public Class EventTestFreq

    ''' <summary>
    ''' Connection string shared by the typed data set, GetNextGuid and every SqlDataAdapter created
    ''' in the lookup methods.
    ''' </summary>
    Private m_conn As String
    ''' <summary>
    ''' Typed data set holding the event, test, frequency measurement and audiogram tables. Every
    ''' edit method changes it and the save methods push it to the database. The getters hand out
    ''' this same instance, so a caller that kept it sees later edits and clears.
    ''' </summary>
    Private m_EventTestFreqDataSet As EventTestFreqDataSet
    ''' <summary>
    ''' Lookup DataSet reused by all drop-down methods. Each public lookup call clears it, and
    ''' because the same object is returned every time, a DataSet a caller kept from an earlier call
    ''' is emptied and refilled as well.
    ''' </summary>
    Private m_DDLDataSet As DataSet
    ''' <summary>
    ''' Baby whose rows are loaded. Only getFreshEventTestFreqDataSet sets it. It is copied into new
    ''' events, tests and audiograms, and CleanUpEvents refuses to run while it is still Guid.Empty.
    ''' </summary>
    Private m_baby_id As Guid
    Private m_facility_id As Guid
    ''' <summary>
    ''' Last failure text, overwritten by each failing edit or save and read back through
    ''' GetErrorMessages. A later success does not reset it.
    ''' </summary>
    Private m_ErrorMessages As String
    ''' <summary>
    ''' String ids of the events that test rows claim during CleanUpEvents. deleteUnusedEvents
    ''' deletes completed events missing from it, so its contents only mean something right after a
    ''' cleanup in the same save.
    ''' </summary>
    Private htProcessedEvents As Hashtable
    ''' <summary>
    ''' Passes the user name and timeout to the typed data set before any fill or update. It also
    ''' creates the lookup DataSet and the processed-event table, which the other methods use
    ''' without checking for Nothing.
    ''' </summary>
    Public Sub New(ByVal conn As String, ByVal user_name As String, ByVal timeout As Int16)
        m_conn = conn
        m_EventTestFreqDataSet = New EventTestFreqDataSet(conn)
        m_EventTestFreqDataSet.SetSessionVariables(user_name, timeout)
        m_DDLDataSet = New DataSet
        htProcessedEvents = New Hashtable
    End Sub

    ''' <summary>
    ''' Sets no field, so the data set, lookup DataSet and processed-event table all stay Nothing.
    ''' The data and lookup methods need an instance built by the constructor that takes a
    ''' connection string.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Reloads the baby's rows, discarding unsaved edits in the shared data set, and remembers
    ''' baby_id for later inserts and cleanup. An empty event_type is passed to the fill as Nothing
    ''' rather than as empty text.
    ''' </summary>
    Public Function getFreshEventTestFreqDataSet(ByVal baby_id As Guid, ByVal event_type As String) As DataSet
        m_baby_id = baby_id
        m_EventTestFreqDataSet.Clear()
        Dim ht As Hashtable = Common.Hash("baby_id", baby_id)
        If event_type <> "" Then
            ht.Add("event_type", event_type)
        Else
            ht.Add("event_type", Nothing)
        End If
        ' With event type "S" only procEventListForBabyTest and procTestListForBaby are named for
        ' filling, so after the Clear above the frequency and audiogram tables are not refilled on
        ' that path. Any other value calls Fill without a table list.
        If event_type = "S" Then
            m_EventTestFreqDataSet.Fill(ht, {"procEventListForBabyTest", "procTestListForBaby"})
        Else
            m_EventTestFreqDataSet.Fill(ht)
        End If


        Return m_EventTestFreqDataSet
    End Function

    ''' <summary>
    ''' Returns the live shared data set, including the edits staged since the last load, without
    ''' touching the database.
    ''' </summary>
    Public Function getCurrentEventTestFreqDataSet() As DataSet
        Return m_EventTestFreqDataSet
    End Function

    ''' <summary>
    ''' Stages a new event row for the current baby. The id comes from GetNextGuid and is written to
    ''' event_id before the row is added, so the caller's event_id changes even when AddRow then
    ''' fails and False is returned.
    ''' </summary>
    Public Function insertEvent(ByRef event_id As Guid, _
                            ByVal facility_id As Guid, _
                            ByVal medical_person_id As Guid, _
                            ByVal event_status_code As Guid, _
                            ByVal baby_stage_code As Guid, _
                            ByVal nursery_level_code As Guid, _
                            ByVal event_date As DateTime, _
                            ByVal event_type As String, Optional ByVal change_user_id As String = Nothing) As Boolean
        Try
            Dim id As Guid = GetNextGuid()
            event_id = id

            ' Optional values carrying their "not given" marker (Guid.Empty, or the date
            ' 1000-01-01) are left out of the hash, so the new row gets nothing for them.
            ' change_user_id goes in even when it is Nothing.
            Dim ht As Hashtable = Common.Hash("id", id, "baby_id", m_baby_id, _
                                                        "facility_id", facility_id, _
                                                        "stage_code", baby_stage_code, _
                                                        "event_type", event_type, _
                                                        "change_user_id", change_user_id)
            If Not medical_person_id.Equals(Guid.Empty) Then ht.Add("medical_person_id", medical_person_id)
            If Not event_status_code.Equals(Guid.Empty) Then ht.Add("event_status_code", event_status_code)
            If Not nursery_level_code.Equals(Guid.Empty) Then ht.Add("nursery_level_code", nursery_level_code)
            If Not event_date.Equals(New Date(1000, 1, 1)) Then ht.Add("event_date", event_date) ' checking date as nulls aren't allowed for date datatype.
            m_EventTestFreqDataSet.AddRow("procEventListForBabyTest", ht)
            Return True
        Catch ex As Exception
            m_ErrorMessages = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Changes the event row found by id. Unlike insertEvent, every optional column is always sent,
    ''' with marker values sent as Nothing rather than left out. The baby link and the id itself are
    ''' not part of the change.
    ''' </summary>
    Public Function updateEvent(ByVal id As Guid, _
                            ByVal facility_id As Guid, _
                            ByVal medical_person_id As Guid, _
                            ByVal event_status_code As Guid, _
                            ByVal baby_stage_code As Guid, _
                            ByVal nursery_level_code As Guid, _
                            ByVal event_date As DateTime, _
                            ByVal event_type As String, _
                            Optional ByVal change_user_id As String = Nothing) As Boolean
        Try

            Dim ht As Hashtable = Common.Hash("facility_id", facility_id, _
                                              "stage_code", baby_stage_code, _
                                              "event_type", event_type, _
                                              "change_user_id", change_user_id)
            ' Each of these four lines adds the key in both branches, so the hash always carries
            ' the same eight keys whatever the caller passes.
            If Not medical_person_id.Equals(Guid.Empty) Then ht.Add("medical_person_id", medical_person_id) Else ht.Add("medical_person_id", Nothing)
            If Not event_status_code.Equals(Guid.Empty) Then ht.Add("event_status_code", event_status_code) Else ht.Add("event_status_code", Nothing)
            If Not nursery_level_code.Equals(Guid.Empty) Then ht.Add("nursery_level_code", nursery_level_code) Else ht.Add("nursery_level_code", Nothing)
            If Not event_date.Equals(New Date(1000, 1, 1)) Then ht.Add("event_date", event_date) Else ht.Add("event_date", Nothing)
            m_EventTestFreqDataSet.ModifyRow(id, "procEventListForBabyTest", ht)
            Return True
        Catch ex As Exception
            m_ErrorMessages = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Marks the event row with this id for deletion through DeleteRow. Only
    ''' procEventListForBabyTest is named, and tests that still point at the event are not touched
    ''' by this method.
    ''' </summary>
    Public Function deleteEvent(ByVal id As Guid) As Boolean
        Try
            m_EventTestFreqDataSet.DeleteRow(id, "procEventListForBabyTest")
            Return True
        Catch ex As Exception
            m_ErrorMessages = ex.Message
            Return False
        End Try
    End Function

    ' This method is used for EHDI
    Public Function insertEventTest(ByVal event_id As Guid, ByVal facility_id As Guid, ByVal facility_name As String, ByVal baby_stage_code As Guid, ByVal baby_stage_desc As String, ByVal nursery_level_code As Guid, ByVal event_type As String, ByVal event_type_desc As String, ByRef test_id As Guid, ByVal test_type As Guid, ByVal test_type_desc As String, ByVal screener_id As Guid, ByVal Tester_FullName As String, ByVal ear As String, ByVal ear_desc As String, ByVal result As Guid, ByVal Test_Result_desc As String, ByVal test_invalid As String, ByVal reason_for_invalid As String, ByVal click_vs_tone As String, ByVal click_vs_tone_desc As String, ByVal conduction As String, ByVal conduction_desc As String, ByVal tymp_probe_frequency As Int16, ByVal equip_test_id As String, ByVal merge_source_id As Int32, ByVal EquipmentName As String, ByVal test_date As DateTime, ByVal test_change_user_id As String, Optional ByVal scale As Char = " "c) As Boolean
        ' Builds a test row that carries both codes and their display text (facility, stage, event
        ' type, test type, ear, tester, result, equipment), so the added row holds names next to
        ' ids. Columns with no real value are left out rather than sent empty.
        Try

            ' The new id is assigned before the outcome check, so a rejected Tympanometry outcome
            ' still hands the caller a fresh test_id along with the False result.
            test_id = GetNextGuid()

            ' A rejection returns False with m_ErrorMessages set and adds nothing. CommonSaveData
            ' repeats this check over the whole test table before saving, which also catches rows
            ' that arrive by diffgram.
            If test_type = New Guid("DAF0BBBB-FA1C-4398-9230-045D3CE5969E") Then ' if test is Tympanometry
                ''Tympanometry does not allow for an outcome of Passed G225 or Refer G226 therefore these are invalid values.
                ''If the result code equals one of the invalid result codes, set the error message and do not save.
                If result = New Guid("FAD0BBBB-FA1C-4398-9230-045D3CE59615") OrElse result = New Guid("FAD0BBBB-FA1C-4398-9230-045D3CE59616") Then
                    m_ErrorMessages = "Invalid Lab Test Outcome Selection"
                    Return False
                End If
            End If

            ' These core keys always go in, including ear, test_invalid and equip_test_id when
            ' they are empty or Nothing. The columns below are added only when they hold a real
            ' value.
            Dim ht As Hashtable = Common.Hash("test_id", test_id, "event_id", event_id, "test_type", test_type, _
                                                            "ear", ear, "test_invalid", test_invalid, _
                                                            "equip_test_id", equip_test_id, "test_change_user_id", test_change_user_id)
            ' scale defaults to a single space, which is stored as DBNull. Any other character is
            ' stored as a one-character string, for example 'L' becomes "L".
            Dim scale1 As String = scale.ToString
            If scale1.Equals(" ") Then
                ht.Add("scale", DBNull.Value)
            ElseIf Not scale1.Equals(" ") Then
                ht.Add("scale", scale1)
            End If
            ' The tester name travels only together with a real screener id. With Guid.Empty,
            ' neither key is added.
            If Not screener_id.Equals(Guid.Empty) Then
                ht.Add("screener_id", screener_id)
                ht.Add("Tester_FullName", Tester_FullName)
            End If

            ' merge_source_id uses -1 as its "not given" marker. 0 and every other number are
            ' stored.
            If Not merge_source_id = -1 Then
                ht.Add("merge_source_id", merge_source_id)
            End If

            ' The result code and its description are added as a pair, and only when the result is
            ' not Guid.Empty.
            If Not result.Equals(Guid.Empty) Then
                ht.Add("result", result)
                ht.Add("Test_Result_desc", Test_Result_desc)
            End If

            If Not test_date.Equals(New Date(1000, 1, 1)) Then ht.Add("test_date", test_date) ' checking date as nulls aren't allowed for date datatype.
            ' On the three text fields below, an empty string means "not given", so the field is
            ' left out rather than stored as empty text.
            If Not reason_for_invalid = "" Then
                ht.Add("reason_for_invalid", reason_for_invalid)
            End If
            If Not click_vs_tone = "" Then
                ht.Add("click_vs_tone", click_vs_tone)
            End If
            If Not conduction = "" Then
                ht.Add("conduction", conduction)
            End If
            ' Only -1 is treated as missing here. A frequency of 0 is stored as a real value.
            If Not (tymp_probe_frequency = -1) Then ' if frequency value is not marked then insert null
                ht.Add("tymp_probe_frequency", tymp_probe_frequency)
            End If

            If Not nursery_level_code.Equals(Guid.Empty) Then
                ht.Add("nursery_level_code", nursery_level_code)
            End If

            ' These keys are always added. baby_id comes from the last load, so a test added
            ' before any call to getFreshEventTestFreqDataSet gets Guid.Empty as its baby.
            ht.Add("baby_id", m_baby_id)
            ht.Add("stage_code", baby_stage_code)
            ht.Add("EHDI_Stage_desc", baby_stage_desc)
            ht.Add("facility_id", facility_id)
            ht.Add("facility_name", facility_name)
            ht.Add("event_type", event_type)
            ht.Add("event_type_desc", event_type_desc)
            ht.Add("test_type_desc", test_type_desc)
            ht.Add("ear_desc", ear_desc)
            ht.Add("EquipmentName", EquipmentName)

            ' The row is added without any event lookup. When it has a test date, CleanUpEvents
            ' later points it at the event that matches its facility, stage and test date.
            m_EventTestFreqDataSet.AddRow("procTestListForBaby", ht)
            Return True
        Catch ex As Exception
            m_ErrorMessages = ex.Message
            Return False
        End Try
    End Function

    ' This method is used for EHDI
    Public Function updateEventTest(ByVal event_id As Guid, ByVal facility_id As Guid, ByVal facility_name As String, ByVal baby_stage_code As Guid, ByVal baby_stage_desc As String, ByVal nursery_level_code As Guid, ByVal event_type As String, ByVal event_type_desc As String, ByVal test_id As Guid, ByVal test_type As Guid, ByVal test_type_desc As String, ByVal screener_id As Guid, ByVal Tester_FullName As String, ByVal ear As String, ByVal ear_desc As String, ByVal result As Guid, ByVal Test_Result_desc As String, ByVal test_invalid As String, ByVal reason_for_invalid As String, ByVal click_vs_tone As String, ByVal click_vs_tone_desc As String, ByVal conduction As String, ByVal conduction_desc As String, ByVal tymp_probe_frequency As Int16, ByVal equip_test_id As String, ByVal merge_source_id As Int32, ByVal EquipmentName As String, ByVal test_date As DateTime, ByVal test_change_user_id As String, Optional ByVal scale As Char = " "c) As Boolean

        ' Applies the same outcome check and column rules as insertEventTest to the existing row
        ' found by test_id. A missing screener sends DBNull with an empty tester name, and
        ' merge_source_id -1 sends DBNull. A missing result, test date, text field, nursery level
        ' or probe frequency is simply omitted from the change.
        Try

            If test_type = New Guid("DAF0BBBB-FA1C-4398-9230-045D3CE5969E") Then ' if test is Tympanometry
                ''Tympanometry does not allow for an outcome of Passed G225 or Refer G226 therefore these are invalid values.
                ''If the result code equals one of the invalid result codes, set the error message and do not save.
                If result = New Guid("FAD0BBBB-FA1C-4398-9230-045D3CE59615") OrElse result = New Guid("FAD0BBBB-FA1C-4398-9230-045D3CE59616") Then
                    m_ErrorMessages = "Invalid Lab Test Outcome Selection"
                    Return False
                End If
            End If
            Dim ht As Hashtable = Common.Hash("test_id", test_id, "event_id", event_id, "test_type", test_type, _
                                                             "ear", ear, "test_invalid", test_invalid, _
                                                             "equip_test_id", equip_test_id, "test_change_user_id", test_change_user_id)
            Dim scale1 As String = scale.ToString
            If scale1.Equals(" ") Then
                ht.Add("scale", DBNull.Value)
            ElseIf Not scale1.Equals(" ") Then
                ht.Add("scale", scale1)
            End If

            ' Here, unlike the insert, DBNull and String.Empty are sent explicitly, so removing
            ' the screener blanks both the id and the displayed name.
            If Not screener_id.Equals(Guid.Empty) Then
                ht.Add("screener_id", screener_id)
                ht.Add("Tester_FullName", Tester_FullName)
            Else
                ht.Add("screener_id", DBNull.Value)
                ht.Add("Tester_FullName", String.Empty)
            End If

            If Not result.Equals(Guid.Empty) Then
                ht.Add("result", result)
                ht.Add("Test_Result_desc", Test_Result_desc)
            End If
            If Not test_date.Equals(New Date(1000, 1, 1)) Then ht.Add("test_date", test_date) ' checking date as nulls aren't allowed for date datatype.
            ' -1 becomes DBNull, so an update can remove a merge source that an earlier save
            ' stored.
            If Not merge_source_id = -1 Then
                ht.Add("merge_source_id", merge_source_id)
            Else
                ht.Add("merge_source_id", DBNull.Value)
            End If

            If Not reason_for_invalid = "" Then
                ht.Add("reason_for_invalid", reason_for_invalid)
            End If
            If Not click_vs_tone = "" Then
                ht.Add("click_vs_tone", click_vs_tone)
            End If
            If Not conduction = "" Then
                ht.Add("conduction", conduction)
            End If
            If Not (tymp_probe_frequency = -1) Then ' if frequency value is not marked then insert null
                ht.Add("tymp_probe_frequency", tymp_probe_frequency)
            End If
            If Not nursery_level_code.Equals(Guid.Empty) Then
                ht.Add("nursery_level_code", nursery_level_code)
            End If
            ht.Add("baby_id", m_baby_id)
            ht.Add("stage_code", baby_stage_code)
            ht.Add("EHDI_Stage_desc", baby_stage_desc)
            ht.Add("facility_id", facility_id)
            ht.Add("facility_name", facility_name)
            ht.Add("event_type", event_type)
            ht.Add("event_type_desc", event_type_desc)
            ht.Add("test_type_desc", test_type_desc)
            ht.Add("ear_desc", ear_desc)
            ht.Add("EquipmentName", EquipmentName)

            m_EventTestFreqDataSet.ModifyRow(test_id, "procTestListForBaby", ht)
            Return True
        Catch ex As Exception
            m_ErrorMessages = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Simpler test insert with no description columns and no Tympanometry check. Every text option
    ''' and tymp_probe_frequency go in even at their defaults, so an omitted frequency is stored as
    ''' 0. merge_source_id defaults to 0, which is not the -1 marker, so a call that omits it also
    ''' stores 0.
    ''' </summary>
    Public Function insertTest(ByRef test_id As Guid, ByVal event_id As Guid, ByVal test_type As Guid, ByVal screener_id As Guid, ByVal result As Guid, ByVal test_date As DateTime, Optional ByVal ear As String = Nothing, Optional ByVal scale As Char = Nothing, Optional ByVal test_invalid As String = Nothing, Optional ByVal reason_for_invalid As String = Nothing, Optional ByVal click_vs_tone As String = Nothing, Optional ByVal conduction As String = Nothing, Optional ByVal tymp_probe_frequency As Int32 = 0, Optional ByVal equip_test_id As String = Nothing, Optional ByVal merge_source_id As Int32 = 0, Optional ByVal test_change_user_id As String = Nothing) As Boolean

        Try
            test_id = GetNextGuid()
            Dim ht As Hashtable = Common.Hash("test_id", test_id, "event_id", event_id, "test_type", test_type, _
                                                            "ear", ear, "test_invalid", test_invalid, "reason_for_invalid", reason_for_invalid, _
                                                            "click_vs_tone", click_vs_tone, "conduction", conduction, "tymp_probe_frequency", tymp_probe_frequency, "equip_test_id", equip_test_id, "test_change_user_id", test_change_user_id)
            ' Only a single space maps to DBNull. The parameter's own default, Nothing (character
            ' 0), is not a space, so it goes in as a one-character string.
            Dim scale1 As String = scale.ToString
            If scale1.Equals(" ") Then
                ht.Add("scale", DBNull.Value)
            ElseIf Not scale1.Equals(" ") Then
                ht.Add("scale", scale1)
            End If
            ' Screener, result and test date are left out when they hold Guid.Empty or 1000-01-01.
            If Not screener_id.Equals(Guid.Empty) Then ht.Add("screener_id", screener_id)
            If Not result.Equals(Guid.Empty) Then ht.Add("result", result)
            If Not test_date.Equals(New Date(1000, 1, 1)) Then ht.Add("test_date", test_date) ' checking date as nulls aren't allowed for date datatype.
            'has merge source id changed
            If Not merge_source_id.Equals(-1) Then
                ht.Add("merge_source_id", merge_source_id)
            End If
            m_EventTestFreqDataSet.AddRow("procTestListForBaby", ht)
            Return True
        Catch ex As Exception
            m_ErrorMessages = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Changes the test row found by test_id. merge_source_id and tymp_probe_frequency are always
    ''' sent, including their 0 defaults. Here scale is a String, so anything other than a single
    ''' space, including longer text, is stored as given.
    ''' </summary>
    Public Function UpdateTest(ByVal test_id As Guid, ByVal event_id As Guid, ByVal test_type As Guid, ByVal screener_id As Guid, ByVal result As Guid, ByVal test_date As DateTime, Optional ByVal ear As String = Nothing, Optional ByVal scale As String = Nothing, Optional ByVal test_invalid As String = Nothing, Optional ByVal reason_for_invalid As String = Nothing, Optional ByVal click_vs_tone As String = Nothing, Optional ByVal conduction As String = Nothing, Optional ByVal tymp_probe_frequency As Int32 = 0, Optional ByVal equip_test_id As String = Nothing, Optional ByVal merge_source_id As Int32 = 0, Optional ByVal test_change_user_id As String = Nothing) As Boolean
        Try
            Dim ht As Hashtable = Common.Hash("event_id", event_id, "test_type", test_type, _
                                                           "ear", ear, "test_invalid", test_invalid, "reason_for_invalid", reason_for_invalid, _
                                                           "reason_for_invalid", reason_for_invalid, "click_vs_tone", _
                                                           click_vs_tone, "conduction", conduction, "tymp_probe_frequency", tymp_probe_frequency, "equip_test_id", equip_test_id, "merge_source_id", merge_source_id, "test_change_user_id", test_change_user_id)
            Dim scale1 As String = scale.ToString
            If scale1.Equals(" ") Then
                ht.Add("scale", DBNull.Value)
            ElseIf Not scale1.Equals(" ") Then
                ht.Add("scale", scale1)
            End If
            ' For screener, result and test date, the marker values are sent as Nothing rather
            ' than left out, so all three keys are always present in the change.
            If Not screener_id.Equals(Guid.Empty) Then ht.Add("screener_id", screener_id) Else ht.Add("screener_id", Nothing)
            If Not result.Equals(Guid.Empty) Then ht.Add("result", result) Else ht.Add("result", Nothing)
            If Not test_date.Equals(New Date(1000, 1, 1)) Then ht.Add("test_date", test_date) Else ht.Add("test_date", Nothing)
            m_EventTestFreqDataSet.ModifyRow(test_id, "procTestListForBaby", ht)
            Return True
        Catch ex As Exception
            m_ErrorMessages = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Marks the test row for deletion. Only procTestListForBaby is named, so its frequency
    ''' measurements need their own deleteFrequencyMeasurement calls.
    ''' </summary>
    Public Function deleteTest(ByVal test_id As Guid) As Boolean
        Try
            m_EventTestFreqDataSet.DeleteRow(test_id, "procTestListForBaby")
            Return True
        Catch ex As Exception
            m_ErrorMessages = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Stages one frequency measurement under a fresh id. -999 marks a missing frequency or level,
    ''' which is then left out. For frequency_type "D" the level is stored as percentage_correct
    ''' instead of db_level: ("D", 80) adds percentage_correct 80 and no db_level, while ("D", -999)
    ''' adds neither.
    ''' </summary>
    Public Function insertFrequencyMeasurement(ByVal test_id As Guid, ByVal frequency As Int32, ByVal frequency_type As String, ByVal db_level As Int32, ByVal db_level_qualifier As Guid, ByVal masked As Boolean) As Boolean
        Try
            Dim ht As New Hashtable
            Dim id As Guid = GetNextGuid()
            ht.Add("test_id", test_id)
            If Not (frequency = -999) Then ' if frequency value is not marked then insert null
                ht.Add("frequency", frequency)
            End If
            If Not (db_level = -999) Then ' if db level value is not marked then insert null
                ht.Add("db_level", db_level)
            End If
            ht.Add("frequency_type", frequency_type)
            If frequency_type = "D" Then
                If Not (db_level = -999) Then ht.Add("percentage_correct", db_level)
                ' Runs whether or not db_level was added, since Hashtable.Remove ignores a key
                ' that is not there.
                ht.Remove("db_level")
            End If
            ' db_level_qualifier is added as given, even when it is Guid.Empty. masked becomes "Y"
            ' or "N".
            ht.Add("db_level_qualifier", db_level_qualifier)
            If masked Then
                ht.Add("masked", "Y")
            Else
                ht.Add("masked", "N")
            End If
            ht.Add("id", id)
            m_EventTestFreqDataSet.AddRow("procFrequencyMeasurementListForBaby", ht)
            Return True
        Catch ex As Exception
            m_ErrorMessages = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sends every column of one measurement, using DBNull for -999 values, then calls the data
    ''' set's Update for the frequency table straight away. For example ("D", 40) ends with
    ''' percentage_correct 40 and no db_level key, while ("D", -999) sends both db_level and
    ''' percentage_correct as DBNull.
    ''' </summary>
    Public Function UpdateFrequencyMeasurement(ByVal id As Guid, ByVal test_id As Guid, ByVal frequency As Int32, ByVal frequency_type As String, ByVal db_level As Int32, ByVal db_level_qualifier As Guid, ByVal masked As Boolean) As Boolean
        Try
            Dim ht As New Hashtable
            ht.Add("id", id)
            ht.Add("test_id", test_id)
            If Not (frequency = -999) Then ' if frequency value is not marked then insert null
                ht.Add("frequency", frequency)
            Else
                ht.Add("frequency", DBNull.Value)
            End If
            If Not (db_level = -999) Then ' if db level value is not marked then insert null
                ht.Add("db_level", db_level)
            Else
                ht.Add("db_level", DBNull.Value)
            End If
            ht.Add("frequency_type", frequency_type)
            If frequency_type = "D" Then
                ' Moving the value from db_level to percentage_correct happens only when a level
                ' was given. Otherwise the DBNull db_level added above stays in the hash next to
                ' the DBNull percentage.
                If Not (db_level = -999) Then
                    ht.Add("percentage_correct", db_level)
                    ht.Remove("db_level")
                Else
                    ht.Add("percentage_correct", DBNull.Value)
                End If
            End If
            ht.Add("db_level_qualifier", db_level_qualifier)
            If masked Then
                ht.Add("masked", "Y")
            Else
                ht.Add("masked", "N")
            End If
            m_EventTestFreqDataSet.ModifyRow(id, "procFrequencyMeasurementListForBaby", ht)
            ' Only the frequency table is listed, so staged event, test and audiogram changes are
            ' not part of this call.
            m_EventTestFreqDataSet.Update({"procFrequencyMeasurementListForBaby"})
            Return True
        Catch ex As Exception
            m_ErrorMessages = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deletes by the measurement's own id, not by its test id.
    ''' </summary>
    Public Function deleteFrequencyMeasurement(ByVal id As Guid) As Boolean
        Try
            m_EventTestFreqDataSet.DeleteRow(id, "procFrequencyMeasurementListForBaby")
            Return True
        Catch ex As Exception
            m_ErrorMessages = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Unlike the other inserts, the caller supplies the audiogram id. The row is tied to the
    ''' current baby through m_baby_id.
    ''' </summary>
    Public Function insertAudiogram(ByVal audiogram_id As Guid, ByVal date_created As DateTime, ByVal title As String) As Boolean
        Try
            Dim ht As New Hashtable
            ht.Add("id", audiogram_id)
            ht.Add("baby_id", m_baby_id)
            ht.Add("title", title)
            ht.Add("date_created", date_created)

            m_EventTestFreqDataSet.AddRow("procAudiogramSelect", ht)
            Return True
        Catch ex As Exception
            m_ErrorMessages = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sends only id, title and date_created, so the baby link set at insert is not part of the
    ''' change.
    ''' </summary>
    Public Function UpdateAudiogram(ByVal audiogram_id As Guid, ByVal date_created As DateTime, ByVal title As String) As Boolean
        Try
            Dim ht As New Hashtable
            ht.Add("id", audiogram_id)
            ht.Add("title", title)
            ht.Add("date_created", date_created)
            m_EventTestFreqDataSet.ModifyRow(audiogram_id, "procAudiogramSelect", ht)
            Return True
        Catch ex As Exception
            m_ErrorMessages = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Marks the audiogram row with this id for deletion in procAudiogramSelect.
    ''' </summary>
    Public Function deleteAudiogram(ByVal id As Guid) As Boolean
        Try
            m_EventTestFreqDataSet.DeleteRow(id, "procAudiogramSelect")
            Return True
        Catch ex As Exception
            m_ErrorMessages = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Ids made here come from BaseDataSet.GetNextGuid with this instance's connection string.
    ''' saveUsingDiffgram and CleanUpEvents use the same source for the rows they create.
    ''' </summary>
    Public Function GetNextGuid() As Guid
        Return BaseDataSet.GetNextGuid(m_conn)
    End Function

    ''' <summary>
    ''' Walks the test rows in facility, stage and date order and points each dated test at one
    ''' event with the same facility, stage and date, creating a completed event when none exists.
    ''' Every event id kept lands in htProcessedEvents for deleteUnusedEvents. It changes only
    ''' in-memory rows and returns True unless the data set or baby id is missing.
    ''' </summary>
    Public Function CleanUpEvents() As Boolean
        'this function goes through the set of all the events and tests of a baby
        'being edited and checks if there are records in the data sets that did not get deleted when they should have
        'if such records are found they are deleted. This is required because the user may have deleted an event/test
        'which has no screening guid associated with it (such as a non conforming test) and then add it back..
        'This produces a duplicate condition that cannot be handled by concurrency checks since the tables are
        'not synchronized wth the db copy on the client.

        If m_EventTestFreqDataSet Is Nothing Or m_baby_id.Equals(Guid.Empty) Then
            m_ErrorMessages = "Failed in Cleanup Events because of uninitialized data. "
            Return False
        End If

        Dim dtEvtList As DataTable = m_EventTestFreqDataSet.procEventListForBabyTest
        Dim dtTestList As DataTable = m_EventTestFreqDataSet.procTestListForBaby
        ' Cleared at the start of each cleanup so ids from an earlier save do not shield events
        ' from deleteUnusedEvents.
        htProcessedEvents.Clear()
        Dim arrEvt() As DataRow
        Dim i As Long
        'SUPER IMPORTANT to sort the test list by facility,stage_code and test_date ..since we want to move
        'the events in chronological order as the dtEvtList gets built on the client side and we want to
        ' facilitate sorting by test_date in DDG.
        arrEvt = dtTestList.Select("1=1", "facility_id,stage_code,test_date")

        ' row ends up holding the event the current test is linked to, whether it was found or
        ' newly created.
        Dim row As procEventListForBabyTestRow
        Dim retRows() As DataRow
        Dim id As Guid

        For i = 0 To arrEvt.Length - 1
            If arrEvt(i).RowState <> DataRowState.Deleted Then
                ' Tests that have a date and a test type other than the one excluded below are
                ' linked to an event. The others only record the event they already point at.
                Dim f_processing As Boolean = False
                'if the test is not linked to an event
                If (Not arrEvt(i).IsNull("test_date")) AndAlso _
                   (Not arrEvt(i).Item("test_type").Equals(Guid.Parse("daf0bbbb-fa1c-4398-9230-045d3ce59608"))) Then
                    ' The match is on facility, stage and an event_date equal to the test date.
                    ' For example, two tests at facility F, stage S, on the same day: the first
                    ' finds no event, creates E1 and adds it to the table; the second finds E1
                    ' here and reuses it, so that day gets one event.
                    retRows = dtEvtList.Select("facility_id = '" & CType(arrEvt(i).Item("facility_id"), Guid).ToString & "' and stage_code = '" & CType(arrEvt(i).Item("stage_code"), Guid).ToString & "' and event_date = '" & arrEvt(i).Item("test_date") & "'", "facility_id, stage_code,event_date")
                    If retRows.Length > 0 Then
                        row = CType(retRows(0), procEventListForBabyTestRow)
                        ' Several tests can share one event, so the id is recorded only once.
                        If Not htProcessedEvents.ContainsKey(row.id.ToString) Then
                            htProcessedEvents.Add(row.id.ToString, "Used")
                        End If
                    Else
                        ' A new event gets the completed status, the test's screener as medical
                        ' person when present, and the test's baby, facility, stage, date and
                        ' event_type.
                        row = CType(dtEvtList.NewRow, procEventListForBabyTestRow)
                        id = GetNextGuid()
                        row.id = id
                        row.baby_id = CType(arrEvt(i).Item("baby_id"), Guid)
                        row.stage_code = CType(arrEvt(i).Item("stage_code"), Guid)
                        row.facility_id = CType(arrEvt(i).Item("facility_id"), Guid)
                        row.event_date = CType(arrEvt(i).Item("test_date"), Date)
                        row.event_status_code = Guid.Parse("ee00bbbb-fa1c-4398-9230-045d3ce59604") 'Common.Event_Status_Completed
                        If Not arrEvt(i).IsNull("screener_id") Then
                            row.medical_person_id = CType(arrEvt(i).Item("screener_id"), Guid)
                        End If
                        row.event_type = CType(arrEvt(i).Item("event_type"), String)
                        dtEvtList.Rows.Add(row)
                        ' Recorded so that deleteUnusedEvents keeps this new event.
                        htProcessedEvents.Add(id.ToString, "Used")
                    End If
                    ' The test is repointed only when its event_id is null or names a different
                    ' event. Rows already linked to the matched event are not written to.
                    If arrEvt(i).IsNull("event_id") _
                    OrElse Not CType(arrEvt(i).Item("event_id"), Guid).Equals(row.id) Then
                        arrEvt(i).Item("event_id") = row.id
                    End If
                Else
                    'if event test in db is being deleted by the user
                    If Not htProcessedEvents.ContainsKey(arrEvt(i)("event_id").ToString) And _
                         Not (arrEvt(i)("event_id").Equals(Guid.Empty)) Then

                        ' Undated tests and tests of the excluded type keep their current event.
                        ' Its id is recorded so deleteUnusedEvents leaves that event in place.
                        htProcessedEvents.Add(arrEvt(i).Item("event_id").ToString, "Used")
                        Continue For

                        'both cases found and handled above
                        '1)The user deleted the event test.. 
                        '2)The user deleted the event and then re-added it with the same date..

                    End If
                End If

            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' Deletes the events that no test claimed in the last CleanUpEvents. These are rows whose type
    ''' is not "A", that are not already deleted, that have the completed status CleanUpEvents
    ''' assigns, and whose id is neither Guid.Empty nor in htProcessedEvents. It returns True when
    ''' it deleted any, which tells CommonSaveData to run a second Update.
    ''' </summary>
    Private Function deleteUnusedEvents() As Boolean
        Dim dt As DataTable
        Dim re As procEventListForBabyTestRow
        deleteUnusedEvents = False
        Dim n As Integer = 0
        dt = m_EventTestFreqDataSet.procEventListForBabyTest
        For Each re In dt.Rows
            If re.event_type <> "A" AndAlso re.RowState <> DataRowState.Deleted AndAlso _
               re.event_status_code.Equals(Guid.Parse("ee00bbbb-fa1c-4398-9230-045d3ce59604")) And _
               Not htProcessedEvents.ContainsKey(re.id.ToString()) And _
               Not re.id.Equals(Guid.Empty) Then
                re.Delete()
                deleteUnusedEvents = True
            End If
        Next
    End Function

    ''' <summary>
    ''' Clears the shared lookup DataSet, then fills event status, response type, protocol stages
    ''' and facility equipment. Each flag that is False drops its stage rows, and AcceptChanges
    ''' removes them for good instead of leaving them marked Deleted. For example, GetLabTestDDL
    ''' passes (False, False, False, True), which drops stages containing "patient", the two dx
    ''' codes and the vision code, and keeps the lab stage.
    ''' </summary>
    Private Function getDDLForTest(ByVal facility_id As Guid, ByVal protocol_id As Guid, ByVal include_screening_stages As Boolean, ByVal include_dx_stages As Boolean, Optional ByVal include_vision_stage As Boolean = False, Optional ByVal include_lab_stage As Boolean = False) As DataSet
        m_DDLDataSet.Clear()
        Dim sql As String
        Dim daEvent_Status As SqlDataAdapter
        Dim daResponse_Type As SqlDataAdapter
        Dim daEHDI_Stage As SqlDataAdapter
        Dim daEquipment As SqlDataAdapter
        sql = "procCodeListSelect 'Event_Status'"
        daEvent_Status = New SqlDataAdapter(sql, m_conn)
        daEvent_Status.Fill(m_DDLDataSet, "Event_Status")
        sql = "procCodeListSelect 'Response_Type'"
        daResponse_Type = New SqlDataAdapter(sql, m_conn)
        daResponse_Type.Fill(m_DDLDataSet, "Response_Type")

        sql = "procStageSelectForDDL '" & protocol_id.ToString & "'"
        daEHDI_Stage = New SqlDataAdapter(sql, m_conn)
        daEHDI_Stage.Fill(m_DDLDataSet, "EHDI_Stage")
        Dim cntEHDI_Stage As Int32
        Dim rowsEHDI_Stage() As DataRow

        If Not include_screening_stages Then
            ' LIKE '%patient%' matches any stage description that contains "patient" anywhere.
            rowsEHDI_Stage = m_DDLDataSet.Tables("EHDI_Stage").Select("description like '%patient%'")
            For cntEHDI_Stage = 0 To rowsEHDI_Stage.Length - 1
                rowsEHDI_Stage(cntEHDI_Stage).Delete()
            Next
            m_DDLDataSet.Tables("EHDI_Stage").AcceptChanges()
        End If

        If Not include_dx_stages Then ' EHDI
            rowsEHDI_Stage = m_DDLDataSet.Tables("EHDI_Stage").Select("code = 'BBBBBBBB-FA1C-4398-9230-045D3CE59655' or code = 'BBBBBBBB-FA1C-4398-9230-045D3CE59665'")
            For cntEHDI_Stage = 0 To rowsEHDI_Stage.Length - 1
                rowsEHDI_Stage(cntEHDI_Stage).Delete()
            Next
            m_DDLDataSet.Tables("EHDI_Stage").AcceptChanges()
        End If

        If Not include_vision_stage Then
            ' Here we are just deleting the vision screening stage from the event dropdown because it is not ready for production yet.  When we delete the
            ' vision stage from the event dropdown, then we are saying that the history participants will never screen for vision.
            rowsEHDI_Stage = m_DDLDataSet.Tables("EHDI_Stage").Select("code = 'BBBBBBBB-FA1C-4398-9230-045D3CE59666'")
            For cntEHDI_Stage = 0 To rowsEHDI_Stage.Length - 1
                rowsEHDI_Stage(cntEHDI_Stage).Delete()
            Next
            m_DDLDataSet.Tables("EHDI_Stage").AcceptChanges()
        End If

        If Not include_lab_stage Then
            rowsEHDI_Stage = m_DDLDataSet.Tables("EHDI_Stage").Select("code = 'BBBBBBBB-FA1C-4398-9230-045D3CE59676'")
            For cntEHDI_Stage = 0 To rowsEHDI_Stage.Length - 1
                rowsEHDI_Stage(cntEHDI_Stage).Delete()
            Next
            m_DDLDataSet.Tables("EHDI_Stage").AcceptChanges()
        End If

        ' Equipment is loaded for the given facility into a table named procEquipmentList.
        sql = "procEquipmentList '" & facility_id.ToString & "'"
        daEquipment = New SqlDataAdapter(sql, m_conn)
        daEquipment.Fill(m_DDLDataSet, "procEquipmentList")
        Return m_DDLDataSet
    End Function

    ''' <summary>
    ''' Loads the result codes for one test type into its own named table. It does not clear the
    ''' lookup DataSet, so it has to follow a call that does, or its rows are appended to an
    ''' existing table of that name.
    ''' </summary>
    Private Sub AddTestResultByTestType(ByVal type_code As Guid, ByVal table_name As String)
        Dim da As SqlDataAdapter
        Dim sql As String
        sql = "procTestResultForTestType '" & type_code.ToString & "'"
        da = New SqlDataAdapter(sql, m_conn)
        da.Fill(m_DDLDataSet, table_name)
    End Sub

    ''' <summary>
    ''' Loads test types whose description starts with "Behavioral" and cuts each description to the
    ''' text two characters after the first hyphen. For example, "Behavioral - X" has its hyphen at
    ''' index 11, so Substring(13) gives "X". A description with no hyphen gives IndexOf -1, so only
    ''' its first character is dropped.
    ''' </summary>
    Private Sub getBehavTestType(ByVal tableName As String)
        Dim daTestType As SqlDataAdapter = New SqlDataAdapter("Select code, description from test_type where description like 'Behavioral%'", m_conn)
        daTestType.Fill(m_DDLDataSet, tableName)
        Dim i As Integer, s As String, rw As DataRow
        For i = 0 To m_DDLDataSet.Tables(tableName).Rows.Count - 1
            rw = m_DDLDataSet.Tables(tableName).Rows(i)
            s = rw.Item("description")
            rw("description") = s.Substring(s.IndexOf("-") + 2)
        Next
    End Sub
    ' Since LabTest is a subtype of dx, this method uses the same ddls as dx test (EHDI)
    Public Function GetLabTestDDL(ByVal facility_id As Guid, ByVal stage_code As Guid, ByVal protocol_id As Guid) As DataSet
        ' Lab lookups: the lab stage only, the facility's screeners, and the stage-to-type and
        ' type-to-result tables that GetTestTypesforStage and GetTestResultsforTestType can
        ' filter.
        m_DDLDataSet.Clear()
        getDDLForTest(facility_id, protocol_id, False, False, False, True) ' lab ddl
        ' Despite the variable name, this adapter loads the facility's screeners into the Screener
        ' table.
        Dim daEquipment As New SqlDataAdapter("procScreenerListForFacility '" & facility_id.ToString & "'", m_conn)
        daEquipment.Fill(m_DDLDataSet, "Screener")
        ' One adapter runs both stored procedures. After the first fill only CommandText changes,
        ' so the StoredProcedure command type carries over to procTestTypeResults.
        Dim da As New SqlDataAdapter("[procTypesStages]", m_conn)
        da.SelectCommand.CommandType = CommandType.StoredProcedure
        da.Fill(m_DDLDataSet, "TestTypes4Stages")
        da.SelectCommand.CommandText = "[procTestTypeResults]"
        da.Fill(m_DDLDataSet, "TestResults4Types")
        Return m_DDLDataSet
    End Function
    ''' <summary>
    ''' Loads the same tables as GetLabTestDDL, except that getDDLForTest keeps the stages
    ''' containing "patient" and drops the dx, vision and lab stages.
    ''' </summary>
    Public Function GetScreeningDDL(ByVal facility_id As Guid, ByVal stage_code As Guid, ByVal protocol_id As Guid) As DataSet
        m_DDLDataSet.Clear()
        getDDLForTest(facility_id, protocol_id, True, False, False, False) ' screening ddl
        Dim daEquipment As New SqlDataAdapter("procScreenerListForFacility '" & facility_id.ToString & "'", m_conn)
        daEquipment.Fill(m_DDLDataSet, "Screener")
        Dim da As New SqlDataAdapter("[procTypesStages]", m_conn)
        da.SelectCommand.CommandType = CommandType.StoredProcedure
        da.Fill(m_DDLDataSet, "TestTypes4Stages")
        da.SelectCommand.CommandText = "[procTestTypeResults]"
        da.Fill(m_DDLDataSet, "TestResults4Types")
        Return m_DDLDataSet
    End Function

    ''' <summary>
    ''' Diagnostic lookups: the dx stages, extra result tables named "tym" and "OAE", the behavioral
    ''' test types, the facilities, and the stage, type and result tables. getDDLForTest clears the
    ''' lookup DataSet first, so every later fill in this method starts from an empty table.
    ''' </summary>
    Public Function getDxTestDDL(ByVal facility_id As Guid, ByVal stage_code As Guid, ByVal protocol_id As Guid) As DataSet
        getDDLForTest(facility_id, protocol_id, False, True, False, False)
        ' Concat these screen testtype outcomes to dxresults
        AddTestResultByTestType(Guid.Parse("DAF0BBBB-FA1C-4398-9230-045D3CE59605"), "tym")
        AddTestResultByTestType(Guid.Parse("DAF0BBBB-FA1C-4398-9230-045D3CE59601"), "OAE")
        getBehavTestType("BehavTestType")

        Dim sql As String
        Dim daFacility As SqlDataAdapter
        sql = "procBabyAddSelectFacility" ' changed from procScreenerListForFacility stored proc since that proc was not fetching the data in development environment
        daFacility = New SqlDataAdapter(sql, m_conn)
        ' procBabyAddSelectFacility takes no facility argument, so the Facility table is the same
        ' whatever facility_id is passed.
        daFacility.Fill(m_DDLDataSet, "Facility")
        ' this data will be used for populating results and loading drools
        ' in the dx test view
        Dim da As New SqlDataAdapter("[procTypesStages]", m_conn)
        da.SelectCommand.CommandType = CommandType.StoredProcedure
        da.Fill(m_DDLDataSet, "TestTypes4Stages")
        da.SelectCommand.CommandText = "[procTestTypeResults]"
        da.Fill(m_DDLDataSet, "TestResults4Types")

        Return m_DDLDataSet
    End Function

    ''' <summary>
    ''' Replaces the shared data set with the client's diffgram, gives newly added tests and
    ''' measurements ids from GetNextGuid, saves through CommonSaveData and reloads. Failures come
    ''' back through strError, and the reloaded set is returned either way, so after a failed save
    ''' the caller gets the database state. Exceptions other than the two CommonSaveData catches
    ''' reach the caller.
    ''' </summary>
    Public Function saveUsingDiffgram(ByVal event_type As String, ByRef strError As String, ByVal strDiffGram As String) As DataSet

        m_EventTestFreqDataSet.Clear()

        ' The reader prohibits DTD processing, so a diffgram that contains a DTD makes the read
        ' throw instead of being processed.
        Dim xtr As New XmlTextReader(strDiffGram, XmlNodeType.Document, Nothing)
        xtr.DtdProcessing = DtdProcessing.Prohibit
        m_EventTestFreqDataSet.ReadXml(xtr, XmlReadMode.DiffGram)
        'any ds changes for tests must be refreshed before saving..so that the relations don't causes problems
        'for the lookup fields
        strError = ""
        Dim row As procTestListForBabyRow
        Dim rowFreq As procFrequencyMeasurementListForBabyRow
        Dim old_test_id As Guid
        Dim new_test_id As Guid
        ' Each added test gets a new id, and every frequency row that carries the old id is
        ' repointed to it. For example, client test T0 becomes T1, and its measurements with
        ' test_id T0 now carry T1, so each pair stays linked.
        For Each row In m_EventTestFreqDataSet.procTestListForBaby.Rows
            If row.RowState = DataRowState.Added Then
                old_test_id = row.test_id
                new_test_id = GetNextGuid()
                row.test_id = new_test_id
                For Each rowFreq In m_EventTestFreqDataSet.procFrequencyMeasurementListForBaby.Rows
                    If rowFreq.test_id.Equals(old_test_id) Then
                        rowFreq.test_id = new_test_id
                    End If
                Next
            End If
        Next
        ' Only added measurements get new ids. Existing measurements keep theirs, and their test
        ' links were already settled by the loop above.
        For Each rowFreq In m_EventTestFreqDataSet.procFrequencyMeasurementListForBaby.Rows
            If rowFreq.RowState = DataRowState.Added Then
                rowFreq.id = GetNextGuid()
            End If
        Next
        CommonSaveData(strError)
        ' The reload uses m_baby_id from the earlier load, because reading the diffgram does not
        ' change that field.
        getFreshEventTestFreqDataSet(m_baby_id, event_type)
        Return m_EventTestFreqDataSet
    End Function
    ''' <summary>
    ''' Saves the staged edits. A failure text from CommonSaveData is thrown only to be caught
    ''' below, so every failure ends as False, with the prefixed message in m_ErrorMessages.
    ''' </summary>
    Public Function SaveData() As Boolean
        Try
            Dim strError As String = String.Empty
            If Not CommonSaveData(strError) Then Throw New Exception(strError)
            Return True
        Catch ex As Exception
            m_ErrorMessages = "HiTrack experienced an unexpected error when saving.  " & ex.Message
            Return False
        End Try
    End Function

    Public Function GetErrorMessages() As String
        Return m_ErrorMessages
    End Function

    ''' <summary>
    ''' Runs the save in a fixed order: link tests to events, reject bad result codes, update the
    ''' four tables, then delete events left without tests and update again. The final deletion
    ''' reads the htProcessedEvents just built, so it must follow CleanUpEvents. Concurrency and
    ''' HiTrack errors become strError text and False, and any other exception leaves this method.
    ''' </summary>
    Private Function CommonSaveData(ByRef strError As String) As Boolean
        If Not CleanUpEvents() Then ' here we clean up events
            strError = "Could not clean up events, data may not be initialized"
            Return False
        End If

        ' Rejects the save when any current test row is a Tympanometry test with one of the two
        ' outcomes ruled out earlier, or carries the third result code on any other test type.
        ' Nothing is written in that case, though CleanUpEvents has already changed rows in
        ' memory.
        If m_EventTestFreqDataSet.Tables("procTestListForBaby").Select("test_type='DAF0BBBB-FA1C-4398-9230-045D3CE5969E' and (result = 'FAD0BBBB-FA1C-4398-9230-045D3CE59615' or result = 'FAD0BBBB-FA1C-4398-9230-045D3CE59616')").Length > 0 OrElse _
        m_EventTestFreqDataSet.Tables("procTestListForBaby").Select("result='FAD0BBBB-FA1C-4398-9230-045D3CE59617' and test_type <> 'DAF0BBBB-FA1C-4398-9230-045D3CE5969E'").Length > 0 Then
            strError = "Invalid Lab Test Outcome Selection"
            Return False
        End If

        Try

            ' The tables go to Update in this listed order: events, audiograms, tests, then
            ' frequency measurements.
            m_EventTestFreqDataSet.Update({"procEventListForBabyTest", "procAudiogramSelect", "procTestListForBaby", "procFrequencyMeasurementListForBaby"}) ' update event only if clean up does not throw any error
        Catch ex As Exceptions.DBConcurrencyException
            ' The concurrency message ends with a line break followed by the exception's
            ' ErrorsAsMessage detail.
            strError = "HiTrack was unable to update this information because another user changed the information after HiTrack had retrieved it for editing. The new information will be retrieved when you click OK." & Microsoft.VisualBasic.vbCrLf
            strError = strError & ex.ErrorsAsMessage
            Return False
        Catch ex As HiTrack_4.BusinessLayer.Exceptions.HiTrackException
            strError = ex.Message
            Return False
        End Try

        ' A second Update is needed because deleteUnusedEvents marks its deletions after the first
        ' one ran. It uses the same table order and error handling.
        If deleteUnusedEvents() Then ' if orphaned events are found then update again to delete them
            Try
                m_EventTestFreqDataSet.Update({"procEventListForBabyTest", "procAudiogramSelect", "procTestListForBaby", "procFrequencyMeasurementListForBaby"})
            Catch ex As Exceptions.DBConcurrencyException
                strError = "HiTrack was unable to update this information because another user changed the information after HiTrack had retrieved it for editing. The new information will be retrieved when you click OK." & Microsoft.VisualBasic.vbCrLf
                strError = strError & ex.ErrorsAsMessage
                Return False
            Catch ex As Exceptions.HiTrackException
                strError = ex.Message
                Return False
            End Try
        End If
        Return True
    End Function
    ''Get test results for test type
    Public Function GetTestResultsforTestType(ByRef dtTestResults4Type As DataTable, ByVal gidTestType As Guid) As DataSet
        ' Copies the rows of the given table whose type_code matches into a new table with the
        ' same columns and returns that table inside a new DataSet. The source table is only read,
        ' despite ByRef. Any exception is swallowed, and the result is then an empty DataSet.
        Dim dsReturnVal As New DataSet
        Dim dtTmpTestResults As DataTable
        Dim r As Short, rows() As DataRow
        Try
            rows = dtTestResults4Type.Select("type_code = '" & gidTestType.ToString & "'")
            dtTmpTestResults = dtTestResults4Type.Clone
            For r = 0 To rows.Length - 1
                dtTmpTestResults.Rows.Add(rows(r).ItemArray)
            Next
            dsReturnVal.Tables.Add(dtTmpTestResults)
        Catch ex As System.Exception

        End Try

        Return dsReturnVal
    End Function
    ''' <summary>
    ''' Copies and wraps rows the same way as GetTestResultsforTestType, filtering on stage_code
    ''' instead. Errors likewise give an empty DataSet.
    ''' </summary>
    Public Function GetTestTypesforStage(ByRef dtTestType4Stage As DataTable, ByVal gidStage As Guid) As DataSet
        Dim dsReturnVal As New DataSet
        Dim dtTmpStages As DataTable
        Dim r As Short, rows() As DataRow
        Try
            rows = dtTestType4Stage.Select("stage_code = '" & gidStage.ToString & "'")
            dtTmpStages = dtTestType4Stage.Clone
            For r = 0 To rows.Length - 1
                dtTmpStages.Rows.Add(rows(r).ItemArray)
            Next
            dsReturnVal.Tables.Add(dtTmpStages)
        Catch ex As System.Exception

        End Try

        Return dsReturnVal
    End Function

    ''' <summary>
    ''' Clears the lookup DataSet and loads only the stages linked to the protocol, ordered by
    ''' list_order, into EHDI_Stage.
    ''' </summary>
    Public Function getDDLForStage(ByVal protocol_id As Guid) As DataSet
        m_DDLDataSet.Clear()
        Dim sql As String
        Dim da As SqlDataAdapter
        sql = " select code,description from EHDI_Stage where code in (select stage_code from EHDI_Stage_is_for_Protocol where protocol_id = '" & protocol_id.ToString & "') order by list_order "
        da = New SqlDataAdapter(sql, m_conn)
        da.Fill(m_DDLDataSet, "EHDI_Stage")
        Return m_DDLDataSet
    End Function

    ' This method populates results related to most conclusive hearing test results in outcome advisor ( for LTFU )
    Public Function getMCROverrideDDLs(ByVal baby_id As Guid, ByRef mcr_bl As MostConclusiveResults) As DataSet
        ' Reloads the baby with event type "S". This discards any unsaved edits in the shared data
        ' set and resets m_baby_id to this baby.
        Dim dsEvents As DataSet = getFreshEventTestFreqDataSet(baby_id, "S")
        Dim dsDDLs As New DataSet
        Dim dt As New DataTable

        Dim each_record_spec As Int16 = 0

        Dim rows() As DataRow
        Dim arrDDLs(,) As String
        Dim dtTestList As New DataTable
        Dim ib_stageId As Guid = New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643")
        Dim ob_stageId As Guid = New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59652")
        Dim row As DataRow

        ' Method ids come from the MostConclusiveResults object, one for each ear code (L, R, B)
        ' at each of the two stage codes above. Each id is copied onto every row of its matching
        ' table.
        Dim left_Method_id_In As Guid = mcr_bl.GetMethodID("L", ib_stageId)
        Dim right_Method_id_In As Guid = mcr_bl.GetMethodID("R", ib_stageId)
        Dim head_Method_id_In As Guid = mcr_bl.GetMethodID("B", ib_stageId)

        Dim left_Method_id_Out As Guid = mcr_bl.GetMethodID("L", ob_stageId)
        Dim right_Method_id_Out As Guid = mcr_bl.GetMethodID("R", ob_stageId)
        Dim head_Method_id_Out As Guid = mcr_bl.GetMethodID("B", ob_stageId)

        ' Six rows, one per output table. Column 0 is the table name, 1 the method id, 2 the ear
        ' code and 3 the stage code as text.
        ReDim arrDDLs(5, 3)
        arrDDLs(0, 0) = "Inpatient_Left_Ear"
        arrDDLs(0, 1) = left_Method_id_In.ToString
        arrDDLs(0, 2) = "L"
        arrDDLs(0, 3) = "BBBBBBBB-FA1C-4398-9230-045D3CE59643"

        arrDDLs(1, 0) = "Inpatient_Right_Ear"
        arrDDLs(1, 1) = right_Method_id_In.ToString
        arrDDLs(1, 2) = "R"
        arrDDLs(1, 3) = "BBBBBBBB-FA1C-4398-9230-045D3CE59643"

        arrDDLs(2, 0) = "Inpatient_Head_Result"
        arrDDLs(2, 1) = head_Method_id_In.ToString
        arrDDLs(2, 2) = "B"
        arrDDLs(2, 3) = "BBBBBBBB-FA1C-4398-9230-045D3CE59643"

        arrDDLs(3, 0) = "Outpatient_Left_Ear"
        arrDDLs(3, 1) = left_Method_id_Out.ToString
        arrDDLs(3, 2) = "L"
        arrDDLs(3, 3) = "BBBBBBBB-FA1C-4398-9230-045D3CE59652"

        arrDDLs(4, 0) = "Outpatient_Right_Ear"
        arrDDLs(4, 1) = right_Method_id_Out.ToString
        arrDDLs(4, 2) = "R"
        arrDDLs(4, 3) = "BBBBBBBB-FA1C-4398-9230-045D3CE59652"

        arrDDLs(5, 0) = "Outpatient_Head_Result"
        arrDDLs(5, 1) = head_Method_id_Out.ToString
        arrDDLs(5, 2) = "B"
        arrDDLs(5, 3) = "BBBBBBBB-FA1C-4398-9230-045D3CE59652"
        Dim intTable As Short
        ' For example, row 3 builds table Outpatient_Left_Ear from tests with the second stage
        ' code and ear 'L'. Rows 2 and 5, whose ear code is "B", take every test of their stage
        ' whatever its ear.
        For intTable = 0 To arrDDLs.GetUpperBound(0)
            dtTestList = New DataTable
            dtTestList.Columns.Add("test_id")
            dtTestList.Columns.Add("description")
            dtTestList.Columns.Add("method_id")
            dtTestList.Columns.Add("ear")
            dtTestList.Columns.Add("stage_id")
            dtTestList.Columns.Add("result")
            dtTestList.TableName = arrDDLs(intTable, 0)
            dsDDLs.Tables.Add(dtTestList)
            If arrDDLs(intTable, 2) = "B" Then ' if ear for a result is both then there should not be an ear stipulation on the select of event tests
                rows = dsEvents.Tables("procTestListForBaby").Select("stage_code = '" & arrDDLs(intTable, 3) & "'")
            Else
                rows = dsEvents.Tables("procTestListForBaby").Select("stage_code = '" & arrDDLs(intTable, 3) & "' and ear = '" & arrDDLs(intTable, 2) & "'")
            End If

            Dim i As Short = 0
            For i = 0 To rows.Length - 1
                row = dsDDLs.Tables(arrDDLs(intTable, 0)).NewRow
                row.Item("test_id") = rows(i).Item("test_id")
                ' The description joins the short date, test type text, ear text and result text
                ' with spaces. A missing date leaves a leading space.
                row.Item("description") = If(rows(i).IsNull("test_date"), "", CDate(rows(i).Item("test_date")).ToShortDateString) & " " & rows(i).Item("test_type_desc") & " " & rows(i).Item("ear_desc") & " " & rows(i).Item("Test_Result_desc")
                row.Item("method_id") = arrDDLs(intTable, 1)
                row.Item("ear") = rows(i).Item("ear")
                row.Item("stage_id") = rows(i).Item("stage_code")
                row.Item("result") = rows(i).Item("result")
                dsDDLs.Tables(arrDDLs(intTable, 0)).Rows.Add(row)
            Next
        Next

        Return dsDDLs

    End Function

    ''' <summary>
    ''' Checks three cases in order and returns True at the first hit. The first is a left-ear test
    ''' whose stage has no right-ear test. The second is a right-ear test whose stage has no
    ''' left-ear test, or any right-ear test when there are no left-ear tests. The third is a stage
    ''' where two or more tests exist and every current test has the result code below.
    ''' </summary>
    Public Function SingleEarsForStageExist() As Boolean
        'Return True if only one ear per stage is found with a refer result
        'or if more than 1 ear is found with a refer result for any stage i.e. single ear present for a stage even if another stage has both ears for refer.

        Dim rowsLeftEar() As procTestListForBabyRow
        Dim rowsRightEar() As procTestListForBabyRow
        Dim rowsLeftEarInStage() As procTestListForBabyRow
        Dim rowsRightEarInStage() As procTestListForBabyRow
        Dim stageGUID As New Guid
        Dim sCnt, rlEar, nStgCnt, lStgCnt, rStgCnt As Int16
        Dim nStageCount As Int16

        rowsLeftEar = m_EventTestFreqDataSet.procTestListForBaby.Select("ear = 'L'", "test_id", DataViewRowState.CurrentRows)
        nStgCnt = rowsLeftEar.Length

        If rowsLeftEar.Length > 0 Then
            For lStgCnt = 0 To rowsLeftEar.Length - 1
                ' For example, if stage S1 has a left-ear test and no right-ear test, the first
                ' left-ear row in S1 returns True here.
                rowsRightEarInStage = CType(m_EventTestFreqDataSet.procTestListForBaby.Select("ear = 'R' and stage_code = '" & rowsLeftEar(lStgCnt).stage_code.ToString & "'", "test_id", DataViewRowState.CurrentRows), procTestListForBabyRow())
                If rowsRightEarInStage.Length = 0 Then  ''If one more left ear exist for a same stage
                    rowsRightEarInStage = Nothing
                    rowsLeftEar = Nothing
                    Return True
                End If
            Next
            rowsRightEarInStage = Nothing

            rowsRightEar = CType(m_EventTestFreqDataSet.procTestListForBaby.Select("ear = 'R'", "test_id", DataViewRowState.CurrentRows), procTestListForBabyRow())
            rlEar = rowsRightEar.Length
            For rStgCnt = 0 To rowsRightEar.Length - 1
                rowsLeftEarInStage = CType(m_EventTestFreqDataSet.procTestListForBaby.Select("ear = 'L' and stage_code = '" & rowsRightEar(rStgCnt).stage_code.ToString & "'", "test_id", DataViewRowState.CurrentRows), procTestListForBabyRow())
                If rowsLeftEarInStage.Length = 0 Then ''If one more Right ear exist for a same stage
                    rowsLeftEarInStage = Nothing
                    rowsRightEar = Nothing
                    rowsLeftEar = Nothing
                    Return True
                End If
            Next
        Else ''If only one Right ear exist
            ' When there are no left-ear tests at all, a single right-ear test is enough for True.
            rowsRightEar = CType(m_EventTestFreqDataSet.procTestListForBaby.Select("ear = 'R'", "test_id", DataViewRowState.CurrentRows), procTestListForBabyRow())
            rlEar = rowsRightEar.Length
            If rowsRightEar.Length > 0 Then
                rowsRightEar = Nothing
                rowsLeftEar = Nothing
                Return True
            End If
        End If

        nStageCount = 0
        ' Rows with this result, sorted by stage, so the tests of one stage sit together and a
        ' running count can be kept per stage.
        rowsLeftEar = CType(m_EventTestFreqDataSet.procTestListForBaby.Select("result = 'FAD0BBBB-FA1C-4398-9230-045D3CE59613'", "stage_code", DataViewRowState.CurrentRows), procTestListForBabyRow())
        If rowsLeftEar.Length > 1 Then ' Continued past only one results       

            nStageCount = 0
            stageGUID = rowsLeftEar(0).stage_code
            ' nStageCount counts the current run of same-stage rows and restarts at 1 on a stage
            ' change. For example, stage S has exactly two tests, L and R, both with this result:
            ' the count reaches 2 at the second row, S has 2 current tests, so True. A third S
            ' test with another result makes the totals 2 and 3, and no return happens.
            For sCnt = 0 To rowsLeftEar.Length - 1
                nStageCount = nStageCount + 1
                If Not rowsLeftEar(sCnt).stage_code.Equals(stageGUID) Then
                    stageGUID = rowsLeftEar(sCnt).stage_code
                    nStageCount = 1
                End If

                If nStageCount > 1 Then
                    rowsLeftEarInStage = CType(m_EventTestFreqDataSet.procTestListForBaby.Select("stage_code = '" & rowsLeftEar(sCnt).stage_code.ToString & "'", "test_id", DataViewRowState.CurrentRows), procTestListForBabyRow())
                    If rowsLeftEarInStage.Length = nStageCount Then ''All ears has been found continued past for one of the stage
                        rowsLeftEarInStage = Nothing
                        rowsLeftEar = Nothing
                        Return True
                    End If
                End If
            Next
        End If

        Return False

    End Function

#Region "Test counts in select data set"
    ''' <summary>
    ''' Counts every row in the test table, including rows marked Deleted, narrowed to Int16.
    ''' </summary>
    Public ReadOnly Property TestResultsCount() As Int16
        Get
            Return m_EventTestFreqDataSet.procTestListForBaby.Rows.Count
        End Get
    End Property
    ''' <summary>
    ''' Counts diagnostic (event_type "D") tests with a single type code through DxTestTypeCount.
    ''' </summary>
    Public ReadOnly Property DxABRCount() As Int32
        Get
            Return DxTestTypeCount("DAF0BBBB-FA1C-4398-9230-045D3CE59604")
        End Get
    End Property
    ''' <summary>
    ''' Adds the DxTestTypeCount results for three type codes.
    ''' </summary>
    Public ReadOnly Property OAECount() As Int32
        Get
            Dim rows1 As Int32 = DxTestTypeCount("daf0bbbb-fa1c-4398-9230-045d3ce59699")
            Dim rows2 As Int32 = rows1 + DxTestTypeCount("DAF0BBBB-FA1C-4398-9230-045D3CE59601")
            Dim rows3 As Int32 = rows2 + DxTestTypeCount("DAF0BBBB-FA1C-4398-9230-045D3CE59602")
            Return rows3
        End Get
    End Property
    Public ReadOnly Property TympCount() As Int32
        Get
            Return DxTestTypeCount("DAF0BBBB-FA1C-4398-9230-045D3CE59605")
        End Get
    End Property
    ''' <summary>
    ''' Adds the counts for four type codes, starting the running total from zero.
    ''' </summary>
    Public ReadOnly Property BehavCount() As Int32
        Get
            Dim rows1 As Int32 = 0

            Dim rows2 As Int32 = rows1 + DxTestTypeCount("DAF0BBBB-FA1C-4398-9230-045D3CE5960A")
            Dim rows3 As Int32 = rows2 + DxTestTypeCount("DAF0BBBB-FA1C-4398-9230-045D3CE59606")
            Dim rows4 As Int32 = rows3 + DxTestTypeCount("DAF0BBBB-FA1C-4398-9230-045D3CE5960B")
            Dim rows5 As Int32 = rows4 + DxTestTypeCount("DAF0BBBB-FA1C-4398-9230-045D3CE5960C")
            Return rows5

        End Get
    End Property
    ''' <summary>
    ''' Counts current rows with event_type 'D' and the given test_type. Select leaves out deleted
    ''' rows, unlike TestResultsCount. It returns 0 when the table is Nothing or nothing matches.
    ''' </summary>
    Private Function DxTestTypeCount(ByVal type As String) As Int32
        Dim rows() As DataRow
        If Not m_EventTestFreqDataSet.procTestListForBaby Is Nothing Then
            rows = m_EventTestFreqDataSet.procTestListForBaby.Select("event_type = 'D' and test_type='" & type & "'")
            If rows.Length > 0 Then
                Return rows.Length
            Else
                Return 0
            End If
        Else
            Return 0
        End If

    End Function

    'checks test results set by user to appropriate result
    Private Function TestResultEqual(ByRef d As procTestListForBabyRow, ByRef gidTestResult As Guid) As Boolean
        ' A null result never matches, so the method returns False before reading the typed result
        ' property, which throws when the column is DBNull.
        If Not d.IsresultNull() Then
            If d.result.Equals(gidTestResult) Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function
#End Region

End Class
