Imports System.Data.SqlClient

Public Class MostConclusiveResults
    Const MCR_Range_Parameter_ID As String = "4415242a-bbbb-4398-9230-045d3ce5a630" ' Number of days prior to determination that is the current window to watch
    Const MCR_Method_Preset_Parameter_ID As String = "4415242a-bbbb-4398-9230-045d3ce5a63e" ' ID of the preset whose mcr's are to be displayed and generated
    Public Event BabyProcessed(ByVal strMessage As String)
    Public Event MultiBabyProcessedCount(ByVal Current As Long, ByVal Total As Long)
    Protected mgidBabyID As System.Guid ' identity of current baby
    Protected mdsMCRs As MostCResutDataSet ' dataset for current baby
    Protected mstrConnectString As String ' to store connect string so we dont have to keep asking dataset
    Protected mgidFacilityID As System.Guid 'so that only babies of this facility are chosen
    Protected mgidBabyUsingProtocolID As System.Guid ' this is to store current baby's prot id in a global variable
    Protected mgidMethodPresetID As System.Guid ' represents the current methd preset used in computation
    Private mintMCRWindow As Short ' the number of days prior to disposition determination that are in the current MCR window
    Private mblnCaptureEvents As Boolean ' used to capture events or not
    Private mcrsWasDeleted As Boolean 'changed only when test is deleted
    Private gidIPHeadResultMethod As System.Guid ' guids to represent used method ids for various methods
    Private gidIPLeftResultMethod As String  ' avoid having to make call to GetMethodID() too often
    Private gidIPRightResultMethod As String
    Private gidOPHeadResultMethod As System.Guid
    Private gidOPLeftResultMethod As String
    Private gidOPRightResultMethod As String
    Private Const cstrInvalidTestCritera As String = "1 = 2" ' don't want to set filter to null as null means all records for data view
    Private MCRsAreOverridden_IP As Boolean
    Private MCRsAreOverridden_OP As Boolean
    Private IP As Guid
    Private OP As Guid
    Private HTBLSettings As Settings

    ''' <summary>
    ''' Reads the MCR window and method preset from the settings, loads the result computation
    ''' methods and ranking rules of that preset, and looks up the inpatient and outpatient methods
    ''' once. A baby is chosen afterwards with SetCurrentBaby.
    ''' </summary>
    Public Sub New(ByVal strConnectString As String, ByVal gidFacilityID As System.Guid, ByRef HTSettings As Settings, ByVal strCurrentUserName As String, ByVal intDBTimeout As Short)
        mstrConnectString = strConnectString
        mgidFacilityID = gidFacilityID
        HTBLSettings = HTSettings
        IP = New System.Guid(HiTrack_4.StaticData.EHDIStage.Inpatient)
        OP = New System.Guid(HiTrack_4.StaticData.EHDIStage.Outpatient)
        mintMCRWindow = GetMCRCalculationRange()
        mgidMethodPresetID = GetMCRMethodPreset()
        mdsMCRs = New MostCResutDataSet(strConnectString)
        mdsMCRs.SetSessionVariables(strCurrentUserName, intDBTimeout)
        mdsMCRs.Fill(Common.Hash("preset_id", mgidMethodPresetID), "Result_Computation_Method", "Test_Result_Ranking_Rule")
        gidIPHeadResultMethod = GetMethodID("B", IP)
        gidIPLeftResultMethod = CleanGuid(GetMethodID("L", IP).ToString)
        gidIPRightResultMethod = CleanGuid(GetMethodID("R", IP).ToString)
        gidOPHeadResultMethod = GetMethodID("B", OP)
        gidOPLeftResultMethod = CleanGuid(GetMethodID("L", OP).ToString)
        gidOPRightResultMethod = CleanGuid(GetMethodID("R", OP).ToString)
    End Sub

    'functions just to be able to read and display MCR Calculation Range settings without modifying them
    Public Function GetMCRCalculationRange() As Short

        Dim bIsEmpty As Boolean
        Dim strSetting As String = HTBLSettings.RequestSettingValue("MCR_Calculation_Range", System.Guid.Empty, System.Guid.Empty, System.Guid.Empty, System.Guid.Empty, bIsEmpty)
        If strSetting = "" Then
            ' try the default at top of this calss
            strSetting = "0"
        End If
        Try
            Return Convert.ToInt16(strSetting)
        Catch ex As Exception

            Throw New HiTrack_4.BusinessLayer.Exceptions.DataException("An error occured when retrieving the MCR Calculation Range: Value " & Chr(39) & strSetting & Chr(39) & "is not an integer.")
        End Try


    End Function
    Public Function GetMCRMethodPreset() As System.Guid
        Dim bIsEmpty As Boolean
        Dim strSetting As String = HTBLSettings.RequestSettingValue("Selected_MCR_Method_Preset", System.Guid.Empty, System.Guid.Empty, System.Guid.Empty, System.Guid.Empty, bIsEmpty)
        If strSetting = "" Then
            ' try the default at top of this calss
            strSetting = "FAB10BAF-EA45-1CE0-0000-3DEEBA3DFC01"
        End If
        Try
            Return New System.Guid(strSetting)
        Catch ex As Exception
            Throw New HiTrack_4.BusinessLayer.Exceptions.DataException("An error occured when retrieving the Selected_MCR_Method_Preset: Value " & Chr(39) & strSetting & Chr(39) & "is not a guid.")
        End Try

    End Function
    'functions that actually call methods in HiTrack settings to change the values
    Public Function SetMCRCalculationRange(ByVal NewRange As Integer) As Boolean

        Dim bIsEmpty As Boolean
        Dim id As System.Guid

        HTBLSettings.RequestSettingValue("MCR_Calculation_Range", System.Guid.Empty, System.Guid.Empty, System.Guid.Empty, System.Guid.Empty, bIsEmpty)

        If bIsEmpty Then
            ' at application config level so add setting
            If Not (HTBLSettings.AddSetting(System.Guid.Empty, New System.Guid(MCR_Range_Parameter_ID), "P", System.Guid.Empty, NewRange, NewRange) AndAlso HTBLSettings.SaveSettings()) Then
                Throw New HiTrack_4.BusinessLayer.Exceptions.DataException("An error occured when saving the MCR Calculation Range: " & HTBLSettings.ErrorMessages)
            Else
                Return True
            End If
        Else
            id = HTBLSettings.GetSettingIDForPublicParameter(New System.Guid(MCR_Range_Parameter_ID))

            If Not (id.Equals(System.Guid.Empty)) Then
                ' exists already so just modify this setting
                If Not (HTBLSettings.ModifySetting(id, NewRange, NewRange) AndAlso HTBLSettings.SaveSettings()) Then
                    Throw New HiTrack_4.BusinessLayer.Exceptions.DataException("An error occured when saving the MCR Calculation Range: " & HTBLSettings.ErrorMessages)
                Else
                    Return True
                End If
            Else
                Throw New Exception("An error occured when saving the MCR Calculation Range: SettingID came back as an empty GUID.")
            End If
        End If

    End Function
    Public Function SetMCR_Method_Preset(ByVal new_preset As System.Guid) As Boolean
        Dim bIsEmpty As Boolean
        Dim id As System.Guid
        Dim val As String
        val = CleanGuid(new_preset.ToString())
        HTBLSettings.RequestSettingValue("Selected_MCR_Method_Preset", System.Guid.Empty, System.Guid.Empty, System.Guid.Empty, System.Guid.Empty, bIsEmpty)

        If bIsEmpty Then
            ' need not ever be called since config setting exists or default is used if missing
            If Not (HTBLSettings.AddSetting(System.Guid.Empty, New System.Guid(MCR_Method_Preset_Parameter_ID), "P", System.Guid.Empty, val, val) AndAlso HTBLSettings.SaveSettings()) Then
                Throw New HiTrack_4.BusinessLayer.Exceptions.DataException("An error occured when saving the Selected_MCR_Method_Preset: " & HTBLSettings.ErrorMessages)
            Else
                Return True
            End If
        Else
            ' str config setting exists. this code is probably superfluous
            id = HTBLSettings.GetSettingIDForPublicParameter(New System.Guid(MCR_Method_Preset_Parameter_ID))
            If Not (id.Equals(System.Guid.Empty)) Then
                ' exists already so just modify this setting
                If Not (HTBLSettings.ModifySetting(id, val, val) AndAlso HTBLSettings.SaveSettings()) Then
                    Throw New HiTrack_4.BusinessLayer.Exceptions.DataException("An error occured when saving the Selected_MCR_Method_Preset: " & HTBLSettings.ErrorMessages)
                Else
                    Return True
                End If
            Else
                Throw New Exception("An error occured when saving the Selected_MCR_Method_Preset: SettingID came back as an empty GUID.")
            End If
        End If

    End Function
    Public Function GetMCR_Method_Presets() As DataSet

        ' creates a dataset with the presets from table MCR_Method_Preset
        Dim da As New SqlDataAdapter("select [id],[description] from MCR_Method_Preset order by list_order", mstrConnectString)
        Dim ds As New DataSet("MCR_Method_Preset")
        da.Fill(ds)
        Return ds
    End Function
    Public Property CaptureEvents() As Boolean
        Get
            Return mblnCaptureEvents
        End Get
        Set(ByVal Value As Boolean)
            mblnCaptureEvents = Value
        End Set
    End Property
    Public Property MCRWasDeleted() As Boolean
        Get
            Return mcrsWasDeleted
        End Get
        Set(ByVal Value As Boolean)
            mcrsWasDeleted = Value
        End Set
    End Property
    Public Function SetCurrentBaby(ByVal gidBabyID As System.Guid) As Boolean

        mgidBabyID = gidBabyID
        ' set off a chain of calls into dataset that fills up almost everything pertaining to a baby in this dataset
        Dim hsh As Hashtable

        'clear the stage records if any present
        If Not mdsMCRs.Tables("EHDI_Stage") Is Nothing Then
            mdsMCRs.Tables("EHDI_Stage").Rows.Clear()
        End If
        mgidBabyUsingProtocolID = New System.Guid
        mgidBabyUsingProtocolID = mdsMCRs.GetProtocolUsedForBaby(mgidBabyID)

        If Not mgidBabyUsingProtocolID.Equals(System.Guid.Empty) Then
            hsh = New Hashtable()
            hsh.Add("prot_id", mgidBabyUsingProtocolID)

            mdsMCRs.Fill(hsh, "EHDI_Stage")
        Else
            Return False
        End If

        'clear all rows in vital data tables
        If Not mdsMCRs.Tables("procTestListForBaby") Is Nothing Then
            mdsMCRs.procTestListForBaby.Rows.Clear()
        End If
        If Not mdsMCRs.Tables("procMCRsListForBaby") Is Nothing Then
            mdsMCRs.procMCRsListForBaby.Rows.Clear()
        End If
        If Not mdsMCRs.Tables("EHDIStageDates") Is Nothing Then
            mdsMCRs.Tables("EHDIStageDates").Rows.Clear()
        End If
        If mdsMCRs.Tables.Contains("procMCRsListForBaby1") Then
            mdsMCRs.Tables.Remove("procMCRsListForBaby1")
        End If

        mdsMCRs.Fill(Common.Hash(New Object() {"baby_id", gidBabyID, "event_type", "S"}), "procMCRsListForBaby", "procTestListForBaby", "EHDIStageDates")


        MCRsAreOverridden_IP = CheckOverrideForStage(mdsMCRs, IP)
        MCRsAreOverridden_OP = CheckOverrideForStage(mdsMCRs, OP)
        mgidBabyUsingProtocolID = New System.Guid()

        ' add a row called factor to test table if not already there
        If mdsMCRs.Tables("procTestListForBaby").Columns("factor") Is Nothing Then
            Dim dc As DataColumn = New DataColumn("factor", GetType(Long), Nothing, MappingType.Element)

            mdsMCRs.Tables("procTestListForBaby").Columns.Add(dc)
        End If
        ' add three columns to EHDI stage dates called LeftDone, RightDone and HeadDone
        If mdsMCRs.Tables("EHDIStageDates").Columns("LeftDone") Is Nothing Then
            Dim dcL As DataColumn = New DataColumn("LeftDone", GetType(String), Nothing, MappingType.Element)
            dcL.AllowDBNull = True
            mdsMCRs.Tables("EHDIStageDates").Columns.Add(dcL)
            Dim dcR As DataColumn = New DataColumn("RightDone", GetType(String), Nothing, MappingType.Element)
            dcR.AllowDBNull = True
            mdsMCRs.Tables("EHDIStageDates").Columns.Add(dcR)
            Dim dcH As DataColumn = New DataColumn("HeadDone", GetType(String), Nothing, MappingType.Element)
            dcH.AllowDBNull = True
            mdsMCRs.Tables("EHDIStageDates").Columns.Add(dcH)
        End If

        Return True

    End Function

    'call this after SetCurrentBaby(id)
    ' Generate most conclusive results for current baby
    Public Function GenerateMCRsForCurrentBaby(ByRef strMessage As String) As Boolean
        If Not Me.mgidBabyID.Equals(System.Guid.Empty) Then
            Return Me.GenerateMCRsForBaby(Me.mgidBabyID, strMessage)
        Else
            strMessage = strMessage & " No current baby set"
            Return False
        End If
    End Function

    Public Function GenerateMCRsForBabyBasket(ByVal ht_user_id As Guid, ByRef strMessage As String) As Boolean
        Dim strCriteria As String

        strCriteria = " baby.id in (select baby_id from baby_basket where ht_user_id = '" & ht_user_id.ToString() & "')"

        Return GenerateMCRsForMultiBaby(strCriteria, strMessage)
    End Function


    ' ----------------------------------------------------------------------
    '
    ' This is called from a multiple baby select process 
    '
    ' Routine iterative through a list of babies and calls GenerateMCRsForBaby function.
    '
    ' This can be used with Baby Bascket or Multiple Baby Select, but they are passed
    ' different information.
    '
    ' ----------------------------------------------------------------------

    Public Function GenerateMCRsForMultiBaby(ByVal strSQLBabyWhereCriteria As String, ByRef strMessage As String) As Boolean
        Dim b_ds As New MostCResutDataSet(mstrConnectString)
        Dim b_concom_ds As New Contacts(mstrConnectString)
        Dim cmd1 As New SqlClient.SqlCommand
        Dim cnct1 As New SqlClient.SqlConnection(mstrConnectString)
        Dim da1 As New System.Data.SqlClient.SqlDataAdapter
        Dim ret_val As Boolean = True
        Dim babyIndex As Long
        Dim dsBabyIds As DataSet = New DataSet

        mgidBabyID = New Guid   ' Baby ID is not relevant when doing multi-select baby situation.   
        cnct1.Open()
        cmd1.Connection = cnct1
        cmd1.CommandText = "select id from baby inner join dbo.vwPartyInFacilityOrGroup" & _
                               " on baby.id = dbo.vwPartyInFacilityOrGroup.party_id where deleted='N'" & _
                               " and dbo.vwPartyInFacilityOrGroup.g_or_f_id = '" & mgidFacilityID.ToString() & _
                               "' and " & strSQLBabyWhereCriteria
        da1.SelectCommand = cmd1
        da1.Fill(dsBabyIds)

        For babyIndex = 0 To (dsBabyIds.Tables(0).Rows.Count - 1) Step 1


            Dim test As String = String.Empty
            'raising baby processed event 
            RaiseEvent MultiBabyProcessedCount(babyIndex + 1, dsBabyIds.Tables(0).Rows.Count)
            If Me.GenerateMCRsForBaby(CType(dsBabyIds.Tables(0).Rows(CType(babyIndex, Integer))(0), Guid), test) = False Then

                If Me.mblnCaptureEvents Then
                    RaiseEvent BabyProcessed("Could not process baby:" & test)
                End If

                If ret_val Then
                    strMessage = strMessage & "An error occurred during generation of MCRs"
                End If
                ret_val = False
            Else

                b_ds.Clear()
                ' updating committed contacts ...
                b_concom_ds.UpdateContactComputedDataForBabyContacts(CType(dsBabyIds.Tables(0).Rows(CType(babyIndex, Integer))(0), Guid), b_ds)
                If Me.mblnCaptureEvents Then
                    RaiseEvent BabyProcessed(strMessage)
                End If
            End If
        Next
        cnct1.Close()

        Return ret_val

    End Function


    ' goes through all babies satisfying the given criteria and calls UpdatecomputedMCRs
    Private Function UpdateComputedMCRsForMultiBaby(ByVal strSQLBabyCriteria As String, ByRef strMessage As String) As Boolean


        Dim cmd1 As New SqlClient.SqlCommand
        Dim cnct1 As New SqlClient.SqlConnection(mstrConnectString)
        Dim b_reader As System.Data.SqlClient.SqlDataReader
        Dim ret_val As Boolean = True
        Dim tempString As String = String.Empty

        mgidBabyID = New Guid   ' Baby ID is not relevant when doing multi-select baby situation.   

        cnct1.Open()
        cmd1.Connection = cnct1
        cmd1.CommandText = "select id from baby inner join dbo.vwPartyInFacilityOrGroup on baby.id = dbo.vwPartyInFacilityOrGroup.party_id where dbo.vwPartyInFacilityOrGroup.g_or_f_id = '" & mgidFacilityID.ToString() & "' and " & strSQLBabyCriteria

        b_reader = cmd1.ExecuteReader
        If Not b_reader Is Nothing Then
            Do While b_reader.Read
                If (SetCurrentBaby(CType(b_reader("id"), Guid))) Then
                    If UpdateComputedMCRs() = False Then
                        If Me.mblnCaptureEvents Then
                            RaiseEvent BabyProcessed("Could not process baby!:" & tempString)
                        End If
                        If ret_val Then
                            strMessage = strMessage & "An error occurred during generation of MCRs"
                        End If
                        ret_val = False
                    Else
                        UpdateComputedMCRs()

                        If Me.mblnCaptureEvents Then
                            RaiseEvent BabyProcessed(strMessage)
                        End If

                    End If

                    tempString = ""

                End If
            Loop
        End If
        cnct1.Close()
        Return ret_val

    End Function

    Public Function MCRsAreOverridden(ByVal gidStageCode As System.Guid) As Boolean
        If gidStageCode.Equals(IP) Then
            Return MCRsAreOverridden_IP
        Else
            Return MCRsAreOverridden_OP
        End If
    End Function
    Public ReadOnly Property AnyMCRsAreOverridden() As Boolean
        Get
            Return (Me.MCRsAreOverridden(New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643")) OrElse Me.MCRsAreOverridden(New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59652")))

        End Get
    End Property
    Public Function GenerateMCRsForBaby(ByVal gidBabyID As System.Guid, ByRef strMessage As String) As Boolean


        Dim drStage As DataRow ' to store current stage 
        Dim drMethods() As HiTrack_4.BusinessLayer.DataAccess.DsMCRs.Result_Computation_MethodRow = Nothing ' to store the method applicable for this stage
        Dim drMethod As HiTrack_4.BusinessLayer.DataAccess.DsMCRs.Result_Computation_MethodRow ' to store current method
        Dim drRankedTests As HiTrack_4.BusinessLayer.DataAccess.DsMCRs.procTestListForBabyRow() ' to store ranked tests
        Dim drTests() As DataRow ' to store tests that qualify as eligible
        Dim lngMCItestCount As Integer 'number of qualifying tests
        Dim strTestCriteria As String ' hold dynamic test criteria that may or may not include date
        Dim strDateCriteria As String 'hold date criteria - difficult to put condition days in front of datetime
        Dim dteDeterminationDate As Date ' helps calc most recent hd date - MCR_RANGE_DAYS to know what test results are eligible
        Dim strEar As String 'this should be flagged left or right
        Dim drEarMCRs As HiTrack_4.BusinessLayer.DataAccess.DsMCRs.procMCRsListForBabyRow()
        Dim blnHeadFound As Boolean
        Dim drEarTests As HiTrack_4.BusinessLayer.DataAccess.DsMCRs.procTestListForBabyRow()
        Dim intTestIndex As Integer
        Dim intMCRIndex As Short
        Dim intMethodIndex As Integer
        Dim val_Ear As String
        Dim blnSaved As Boolean

        Try

            ' first save everything of current baby to database if any changes exist
            If Not (mgidBabyID.Equals(New System.Guid()) OrElse mgidBabyID.Equals(System.Guid.Empty) OrElse mdsMCRs Is Nothing OrElse Not mdsMCRs.HasChanges()) Then
                If Not SaveData("Save existing changes: " & strMessage) Then
                    Return (False)
                End If
            End If

            If Not SetCurrentBaby(gidBabyID) Then
                strMessage = "NONEXISTANT BABYID"
                Return (False)
            End If
            PruneOutOtherPresetMCRs() ' remove mcrs genereated by other presets

            ' for each row of stage left and right
            For Each drStage In mdsMCRs.Tables("EHDIStageDates").Rows

                ' get the method applicable.
                ' the code reads an array... too much. striving for only one method per stage
                ' a late change to some scope of work item requires two methods for stage hd (stage code = BBBBBBBB-FA1C-4398-9230-045D3CE59643)
                ' it involves too many changes to take time for now : so we will force the filter to a single method for now

                drMethods = Nothing ' junk the old method and get a new one
                drMethods = Me.GetMethods(drStage("stage_code"))

                ' if no ovr then
                If MCRsAreOverridden(drStage("stage_code")) Then
                    ' do nothing as face mcrs already generated stay as returned from SetCurrentBAby
                Else
                    If drMethods.Length() > 0 Then


                        For intMethodIndex = 0 To drMethods.Length() - 1

                            drMethod = Nothing
                            drMethod = drMethods(intMethodIndex)

                            If drMethod Is Nothing Then
                                strMessage &= "Method not defined for stage (" & drStage("stage_code").ToString & "), "
                                Exit For
                            Else

                                strEar = ""	' will eventually get an appropriate value if the result is deemed MC.	
                                strTestCriteria = " stage_code = '" & drStage("stage_code").ToString() & "' "
                                If drMethod.Isears_to_considerNull = False Then
                                    Select Case drMethod.ears_to_consider
                                        Case "L", "R"
                                            strTestCriteria &= " and ear = '" & drMethod.ears_to_consider & "' "
                                            strEar = drMethod.ears_to_consider
                                        Case Else
                                            strTestCriteria &= " and 1 = 1 "
                                            strEar = "B"
                                    End Select
                                Else
                                    strTestCriteria &= " and 1 = 1 "

                                End If


                                ' = Date value representing the date since when tests should be considered to determine the mcr
                                '  As the baby generates a head resilt MCR it should use this date as the start date for the test 


                                If (strEar = "L" AndAlso drStage.IsNull("LeftDone")) Xor (strEar = "R" AndAlso drStage.IsNull("RightDone")) Xor (strEar = "B" AndAlso drStage.IsNull("HeadDone")) Then

                                    If strEar <> "B" Then

                                        ' check for validity of mcrwindow
                                        ' 1. If mcwindow is between 0 and 99 validate the existance of stage's most recent date object 
                                        ' 2. if mcwindow is 999
                                        If (mintMCRWindow > 0 OrElse mintMCRWindow = 999) AndAlso Not drStage.IsNull("MostRecentEventDate") Then
                                            ' generate the date criteria based on the most recent date
                                            ' most recent date minus offset
                                            ' date between most recent date and most recent date plus offset
                                            If mintMCRWindow = 999 Then
                                                dteDeterminationDate = DateSerial(CType(drStage("MostRecentEventDate"), Date).Year, CType(drStage("MostRecentEventDate"), Date).Month, CType(drStage("MostRecentEventDate"), Date).Day)

                                            Else
                                                dteDeterminationDate = CDate(drStage("MostRecentEventDate")).AddDays(-1 * mintMCRWindow)

                                            End If

                                            strDateCriteria = " test_date >= " & Common.DateTimeFormattedForDataTableSelect(dteDeterminationDate)

                                            ' reset the determination date
                                            dteDeterminationDate = Nothing
                                        Else
                                            strDateCriteria = ""
                                        End If

                                        ' now get qualifying tests for baby
                                        drTests = Me.QualifyingTests(strTestCriteria, strDateCriteria, "")
                                        lngMCItestCount = drTests.Length()

                                        If lngMCItestCount = 0 AndAlso Not strDateCriteria.Equals(System.String.Empty) AndAlso Not mintMCRWindow = 999 Then
                                            ' try once more without the last criteria		


                                            drTests = Me.QualifyingTests(strTestCriteria, "", "")
                                            strDateCriteria = ""
                                            lngMCItestCount = drTests.Length()
                                        End If

                                        If lngMCItestCount > 0 Then

                                            ' then update the ranking part of MC test rows
                                            ' insert ranking factor into test rows
                                            For intTestIndex = 0 To lngMCItestCount - 1

                                                If (Not (drTests(intTestIndex).IsNull("result") Or drTests(intTestIndex).IsNull("test_type"))) Then
                                                    drTests(intTestIndex)("factor") = Me.FindRankingFactor(drMethod.id, CType(drTests(intTestIndex)("result"), Guid), CType(drTests(intTestIndex)("test_type"), Guid))
                                                Else
                                                    drTests(intTestIndex)("factor") = 0
                                                End If

                                            Next


                                            ' get the tests in mdsMCR.TestLIstforbaby as per rank 

                                            drRankedTests = CType(mdsMCRs.procTestListForBaby.Select(TestCritera(strTestCriteria, strDateCriteria, ""), "factor desc, test_date desc"), DataAccess.DsMCRs.procTestListForBabyRow())


                                            ' if rows exist then 
                                            If drRankedTests.Length() > 0 Then

                                                ' most conclusiveresultid = drRankedTest(0)
                                                ' determine the earstomakerecorwith
                                                ' is it drMostConlusiveMCTest("ear")?		
                                                ' if I have an mc test then insert or update an mcrs row for the baby and use			
                                                If Not Me.AddMCR(drMethod.id, drRankedTests(0).test_id, strEar, drStage("stage_code"), strMessage) Then
                                                    strMessage = strMessage & " Could not add MCR"
                                                    Return (False)
                                                Else
                                                    ' foreach stage set the left, right hd to done

                                                    val_Ear = strEar
                                                    Select Case val_Ear
                                                        Case "L"
                                                            drStage("LeftDone") = "Y"
                                                        Case "R"
                                                            drStage("RightDone") = "Y"
                                                        Case Else
                                                            drStage("HeadDone") = "Y"
                                                    End Select

                                                End If
                                            Else
                                                ' no qualifying tests then no mc test is available 

                                            End If

                                        Else
                                            ' no tests qualify for this stage

                                            ' update computed mcrs and make sure a relevant mcr, if it exists, is removed
                                            Me.RemoveMCR(drMethod.id)
                                        End If

                                        ' PROCESS RELATIONS.. HD ->L,R :: L,B -> R

                                    Else
                                        ' only if both left and right are done can we work with head
                                        blnHeadFound = False
                                        If Not drStage.IsNull("LeftDone") AndAlso drStage("LeftDone") = "Y" AndAlso Not drStage.IsNull("RightDone") AndAlso drStage("RightDone") = "Y" Then
                                            strTestCriteria = Me.CriteraForEarMethodsBasedOnHeadMethod(drMethod.id)

                                            ResetFactors(-1)
                                            drEarMCRs = CType(mdsMCRs.procMCRsListForBaby.Select(strTestCriteria, "", DataViewRowState.CurrentRows), DataAccess.DsMCRs.procMCRsListForBabyRow())
                                            For intMCRIndex = 0 To drEarMCRs.Length() - 1
                                                ' before this restore all factors to null or -1
                                                ' while looping add the factors to the ear tests where applicable (this automatically eliminates unconfirmed tests)

                                                drEarTests = CType(mdsMCRs.procTestListForBaby.Select("test_id = '" & drEarMCRs(intMCRIndex).test_id.ToString() & "'", "", DataViewRowState.CurrentRows), DataAccess.DsMCRs.procTestListForBabyRow())
                                                If drEarTests.Length() > 0 Then
                                                    drEarTests(0)("factor") = Me.FindRankingFactor(drMethod.id, CType(drEarTests(0)("result"), Guid), CType(drEarTests(0)("test_type"), Guid))
                                                End If
                                            Next
                                            ' then 
                                            drRankedTests = CType(mdsMCRs.procTestListForBaby.Select("", "factor desc", DataViewRowState.CurrentRows), DataAccess.DsMCRs.procTestListForBabyRow())
                                            If drRankedTests.Length() > 0 Then
                                                'if a row is found then add an MCR and than add a HD as well
                                                If Me.AddMCR(drMethod.id, drRankedTests(0).test_id, strEar, drStage("stage_code"), strMessage) Then
                                                    drStage("HeadDone") = "Y"

                                                Else
                                                    strMessage = strMessage & " Could not add MCR"
                                                    Return (False)


                                                End If
                                            Else
                                                ' if the method is head then dont delete (otherwise database will ahve everything deleted since mcrs computed for l,r are all deleted when head method is found.
                                                'therefore no need to rremove the head method mcr)
                                            End If


                                        Else
                                            ' because HD relies on left and right then if the left or right determinationdates are not computed yet dont do anything. 

                                            ' then delete headmcr row
                                            Me.RemoveMCR(drMethod.id)
                                        End If
                                    End If
                                End If ' end for ear and stage check if not already assigned

                            End If


                        Next

                    Else
                        ' either move onto the enext stage or throw an error
                        ' lets not throw up any errors yet, lets see how user screams and have her decide!!!!
                    End If
                End If
                ' end if not mcrs overridden

            Next

            ' if the head and ear methods were done then perform the procedure described below.
            ' USE MCR ID-s OF HEAD_RESULT MCR TO TRACE AND DELETE LEFT AND RIGHT MCRS
            ' ensures
            '		1. that mcrs generated do not revert to head - left - right and flip flop for ever and ever
            '		2. delete isolated results that are neithe rpart of the confirmation or corroboration of a disposition
            ' PROCEDURE:
            '	while generating computing mcrs after adding the head resilt 
            '	find the most conclusive/confirming disposition for head		
            '	Remove Left MCR, Remove right MCr
            '	HEADMC
            If mdsMCRs.HasChanges Then
                blnSaved = SaveData(strMessage) ' first save work done so far
            Else
                blnSaved = True
            End If
            ' update computed mcrs and ensure errant updates are removed 
            If blnSaved Then UpdateComputedMCRs()

            Return blnSaved
        Catch ex As Exception
            strMessage = strMessage & "ex = " & ex.Message
            Return False
        End Try
    End Function

    Private Function QualifyingTests(ByVal strStageAndEarCriteria As String, ByVal strDateCriteria As String, ByVal strOtherCriteria As String) As DataRow()

        Return mdsMCRs.Tables("procTestListForBaby").Select(Me.TestCritera(strStageAndEarCriteria, strDateCriteria, strOtherCriteria))

    End Function
    Private Function TestCritera(ByVal strStageAndEarCriteria As String, ByVal strDateCriteria As String, ByVal strOtherCriteria As String) As String
        Dim tmp_Str As String
        tmp_Str = strStageAndEarCriteria
        If Not strDateCriteria.Equals(String.Empty) Then
            tmp_Str = tmp_Str & " and " & strDateCriteria
        End If
        If Not strOtherCriteria.Equals(String.Empty) Then
            tmp_Str = tmp_Str & " and " & strOtherCriteria
        End If
        Return tmp_Str
    End Function

    Private Function UpdateComputedMCRs() As Boolean
        Dim hstMCRIDs As New Hashtable
        Dim drMethods() As DataAccess.DsMCRs.Result_Computation_MethodRow
        Dim drEHDIStage() As DataAccess.DsMCRs.EHDI_StageRow
        Dim strEars() As String = {"L", "R"}
        hstMCRIDs.Add("baby_id", Me.mgidBabyID)
        ' loopts through to find out the id of most conclusive result for left and right and now head

        Dim drEarMCRs As DataAccess.DsMCRs.procMCRsListForBabyRow()
        Dim intStageIndex As Short
        Dim intEarIndex As Short

        drEHDIStage = CType(mdsMCRs.EHDI_Stage.Select("", "list_order"), DataAccess.DsMCRs.EHDI_StageRow())
        For intStageIndex = 0 To drEHDIStage.Length - 1
            'for hd alone
            If intStageIndex > 1 Then
                Exit For
            End If
            'for right and left and setting the values in dataset
            For intEarIndex = 0 To strEars.Length - 1

                drEarMCRs = CType(mdsMCRs.procMCRsListForBaby.Select("for_ear = '" & strEars(CType(intEarIndex, Integer)) & "' and for_stage_code='" & drEHDIStage(CType(intStageIndex, Integer)).code.ToString() & "' and date_obsoleted is null"), DataAccess.DsMCRs.procMCRsListForBabyRow())

                If drEarMCRs.Length > 0 Then

                    hstMCRIDs.Add("stage" & (intStageIndex + 1).ToString() & "_" & strEars(CType(intEarIndex, Integer)) & "_test_id", drEarMCRs(0).test_id)

                End If
                drEarMCRs = Nothing

            Next

            drMethods = Nothing
        Next

        Return (mdsMCRs.UpdateBabyComputedMCRs(hstMCRIDs))
    End Function

    Private Function GetMethods(ByVal stage_code As System.Guid) As DataAccess.DsMCRs.Result_Computation_MethodRow()
        Return CType(mdsMCRs.Result_Computation_Method.Select("stage_code = '" & stage_code.ToString() & "'", "stage_code,ears_to_consider desc"), DataAccess.DsMCRs.Result_Computation_MethodRow())
    End Function

    ' this sets the most conclusive result object to the most recent confirmed/corroborated object 
    ' the manual mcr approach is used here. MCR generation for mcrs is done in a different function
    ' this function is called when tests are entered and the baby has been setup. The need may arise in other situations too.
    ' therefore, the req baby is checked against the current baby. if they match the proceed
    Public Function UpdateHearingDispositionMCRs(ByVal baby_id As System.Guid) As Boolean

        If (Not mgidBabyID.Equals(System.Guid.Empty) AndAlso mgidBabyID.Equals(baby_id)) Then
            Dim var_left_id, var_right_id, var_sf_id As System.Guid
            Dim blnFound As Boolean
            blnFound = mdsMCRs.MostRecentHearingDisposition(baby_id, var_left_id, var_right_id, var_sf_id)
            If blnFound Then
                ' if only one of left right or head rows has been set (cos of single entry test result proc) then rest is set to zero guid
                Return UpdateSelectedHearingDisposition(mgidBabyID, var_left_id, var_right_id, var_sf_id, System.Guid.Empty, System.Guid.Empty)
            Else
                Return True
            End If
        Else
            ' need to be implemented (for cases not being handled now) 
            ' need set currentbaby here is that the presets also are an imp param that is set there

            Throw New HiTrack_4.BusinessLayer.Exceptions.IllegalParameterException("SetCurrentbaby Not called for setting hearing disposition MCRS")
        End If
    End Function

    ' This sets the hearing disposition after user selection. It does this by adding manual MCRs for
    ' single entry tests and by unsetting mc, computed and manual, if any, if null guid is specified
    ' although (left first, right first) can be null guids. However, only one of both should be provided
    ' in cases where MCRs are being added for software matic HD selection for single entry tests
    ' for (sf,left,right) as (test id,test id, test id ) sets the mcrs
    ' for (sf,left,right) as (test id,test id, special mcr id) sets left first manual mcr
    ' for (sf,left,right) as (test id,special mcr id, test id)  sets right first manual mcr
    ' for (sf,left,right) as (null, test id, test id)  unsets left first and right mcr manual, computed and unconfirmed(mc changes)
    ' for (sf,left,right) as (test id, null, test id)  unsets right mcr
    ' for (sf,left,right) as (null, null, null)  unsets all mcrs
    Public Function UpdateSelectedHearingDisposition(ByVal baby_id As System.Guid, ByVal hd_left_id As System.Guid, ByVal hd_right_id As System.Guid, ByVal hd_sf_id As System.Guid, ByVal left_first As System.Guid, ByVal right_first As System.Guid) As Boolean

        mcrsWasDeleted = False
        Dim id_left As System.Guid = New System.Guid("CAFE0BAD-FA1C-4398-9230-045F3CA22207")
        Dim id_right As System.Guid = New System.Guid("CAFE0BAD-FA1C-4398-9230-045F3CA22208")
        Dim id_sf_id As System.Guid = New System.Guid("CAFE0BAD-FA1C-4398-9230-045F3CA22209")
        Dim id_mcr As System.Guid = New System.Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59665")
        Dim strMessage As String = "" ' string to append error messages 
        Dim b_updates_present As Boolean = False
        Dim blnSaved As Boolean


        ' checks the object is the current bbaby
        If (Not mgidBabyID.Equals(System.Guid.Empty) AndAlso mgidBabyID.Equals(baby_id)) Then


            ' action left right or head depends on whether the MC HD guids passed are null or valid
            ' if null guid or treated as a request to remove the mc manual corroborate row for this pair  
            If Not hd_right_id.Equals(System.Guid.Empty) Then
                ' no need to check existence as update manual mcr takes care of it
                ' to know whether the update is an insert, check to see if the method id record exists in the procmcrlistforbaby datatable
                If mdsMCRs.procMCRsListForBaby.Select("used_method_id='" & id_right.ToString & "'").Length = 0 Then
                    AddManualMCR(id_right, hd_right_id, "R", id_mcr, False, strMessage)
                Else
                    ' this should be an update manual mcr (can also be used to insert)

                    UpdateManualMCR(System.Guid.Empty, id_right, hd_right_id, False, False, strMessage)
                End If
                b_updates_present = True

            End If

            If Not hd_left_id.Equals(System.Guid.Empty) Then

                If mdsMCRs.procMCRsListForBaby.Select("used_method_id='" & id_left.ToString & "'").Length = 0 Then
                    AddManualMCR(id_left, hd_left_id, "L", id_mcr, False, strMessage)
                Else
                    UpdateManualMCR(System.Guid.Empty, id_left, hd_left_id, False, False, strMessage)
                End If
                b_updates_present = True

            End If


            If Not hd_sf_id.Equals(System.Guid.Empty) Then

                If mdsMCRs.procMCRsListForBaby.Select("used_method_id='" & id_sf_id.ToString & "'").Length = 0 Then
                    AddManualMCR(id_sf_id, hd_sf_id, "B", id_mcr, False, strMessage)
                Else
                    UpdateManualMCR(System.Guid.Empty, id_sf_id, hd_sf_id, False, False, strMessage)
                End If
                b_updates_present = True

            End If

            If Not b_updates_present Then
                ' no id was passed: the manual mc rows of all three are removed and the computed dispositions unset, with nothing to save
                blnSaved = RemoveMCR(id_left) And RemoveMCR(id_right) And RemoveMCR(id_sf_id)
                If blnSaved Then mdsMCRs.UpdateComputedHearingDisposition(mgidBabyID, hd_left_id, hd_right_id, hd_sf_id, left_first, right_first)
                Return blnSaved
            End If

            ' errors when adding or updating manual mcrs would have been affixed to strMessage
            If Not strMessage = "" Then
                blnSaved = False
            Else
                blnSaved = SaveData(strMessage)
            End If
            If blnSaved Then
                mdsMCRs.UpdateComputedHearingDisposition(mgidBabyID, hd_left_id, hd_right_id, hd_sf_id, left_first, right_first)
            End If
            Return blnSaved


        Else
            ' need to be implemented cases not being handled now
            ' need set currentbaby here is that the presets also are an imp param that is set there
            ' this function should probably be doing the job as updatrSetCurrentBaby(baby_id)
            Throw New HiTrack_4.BusinessLayer.Exceptions.IllegalParameterException("SetCurrentbaby Not called for setting hearing disposition")
        End If


    End Function

    Private Function CriteraForEarMethodsBasedOnHeadMethod(ByVal h As System.Guid) As String

        Dim stringResult As String = String.Empty
        If h.Equals(Me.gidIPHeadResultMethod) Then
            stringResult = "(used_method_id= '" & gidIPLeftResultMethod & "' or used_method_id= '" & gidIPRightResultMethod & "') and date_obsoleted is null"
        ElseIf h.Equals(Me.gidOPHeadResultMethod) Then
            stringResult = "(used_method_id ='" & gidOPLeftResultMethod & "' or used_method_id= '" & gidOPRightResultMethod & "') and date_obsoleted is null"
        End If
        Return stringResult
    End Function

    Private Function CleanGuid(ByVal strGuid As String) As String
        Return strGuid.Replace("{", "").Replace("}", "").ToLower
    End Function

    ' This procedure sets the factors to -1 or a requested value for ease of processing
    Private Function ResetFactors(ByVal intResetValue As Integer) As Boolean
        Dim drTests() As DataAccess.DsMCRs.procTestListForBabyRow = CType(mdsMCRs.procTestListForBaby.Select(), DataAccess.DsMCRs.procTestListForBabyRow())

        Dim i As Short

        For i = 0 To drTests.Length() - 1
            drTests(i)("factor") = intResetValue
        Next

    End Function
    Private Function FindRankingFactor(ByVal gidMethodID As System.Guid, ByVal gidTestResult As System.Guid, ByVal gidTestType As System.Guid) As Integer
        Dim drRows() As DataRow
        Dim strCriteria As String

        strCriteria = " method_id = '" & gidMethodID.ToString() & "' AND "
        strCriteria = strCriteria & "test_type_code = '" & gidTestType.ToString() & "' AND "
        strCriteria = strCriteria & "test_result_code = '" & gidTestResult.ToString() & "' "

        drRows = mdsMCRs.Tables("Test_Result_Ranking_Rule").Select(strCriteria)

        If drRows.Length() = 1 Then
            Return CType(drRows(0)("factor"), Integer)
        Else
            Return 0
        End If

    End Function
    Private Function AddMCR(ByVal gidMethodID As System.Guid, ByVal gidComputedTestID As System.Guid, ByVal strForEar As String, ByVal gidForStage As System.Guid, ByRef strMessage As String) As Boolean
        Dim htTable As Hashtable
        Dim gidNewID As System.Guid

        'first remove mcr since whether computed or non computed, only one mcr row for a method is allowed
        Me.RemoveMCR(gidMethodID)

        If InStr(strMessage, "HiTrack was unable to complete this operation.\n\nThis usually occurs when another user makes changes to the data you were editing.\n\nError details: ") > 0 Then
            strMessage = "<who cares>"
        End If
        htTable = New Hashtable()
        gidNewID = mdsMCRs.GetNewID()
        htTable.Add("id", gidNewID)
        htTable.Add("baby_id", mgidBabyID)
        htTable.Add("for_stage_code", gidForStage)
        htTable.Add("is_computed", "Y")
        htTable.Add("test_id", gidComputedTestID)
        htTable.Add("for_ear", strForEar)
        htTable.Add("date_determined_on", System.DateTime.Now())
        htTable.Add("used_method_id", gidMethodID)

        mdsMCRs.AddRow("procMCRsListForBaby", htTable)
        Return (True)
    End Function

    ' the function call is expected to send errors to the message string
    ''' <summary>
    ''' This function is responsible for saving all work done on this class for the specified dataset
    ''' It updates just the MCR table and ignores all else
    ''' </summary>
    ''' <returns>True on success, False on any error</returns>
    ''' <remarks></remarks>
    Private Function SaveData(ByRef strMessage As String) As Boolean
        Dim SaveMCRDeterminationsOK As Boolean
        Dim drRow As DataAccess.DsMCRs.procMCRsListForBabyRow

        SaveMCRDeterminationsOK = False
        Try

            mdsMCRs.Update("procMCRsListForBaby")
            'were also being called on the sqlException and dbconcurrency Exception - therefore some rows may not be updated when dbconcurrency exception has  occured
            SaveMCRDeterminationsOK = True
        Catch dbc As Exceptions.DBConcurrencyException
            strMessage = strMessage & " DBC:" & dbc.ErrorsAsMessage
        Catch nex As Exceptions.DBNonExistantRowException
            strMessage = strMessage & " Non existant row!,"
        Catch sql As SqlException
            If InStr(sql.Message, "UpdateCommand affected 0 records") = 0 Then
                strMessage = strMessage & " SE:" & sql.Message
            Else
                ' UPDATE cmd affected 0 records is a standard error and can be ignored, as the other tables may be correctly updated at this juncture
                SaveMCRDeterminationsOK = True
            End If
        Catch hitrack As Exceptions.HiTrackException
            strMessage = strMessage & " GEN:" & hitrack.Message
        End Try

        If mdsMCRs.HasErrors Then
            ' RESTORE rows with errors if errorsoccur
            SaveMCRDeterminationsOK = True
            For Each drRow In mdsMCRs.procMCRsListForBaby
                If drRow.HasErrors Then
                    ' row error is set automatically during an update to the dataset. If this event occurs
                    ' then the user is alerted once an error message is caught. Here we check to see if this row
                    ' had this error and revert if it did
                    If InStr(drRow.RowError, "UpdateCommand affected 0 records") = 0 Then
                        SaveMCRDeterminationsOK = False
                        strMessage = strMessage & drRow.RowError

                    End If
                End If
            Next
        Else
            ' no errors in table 
        End If
        Return SaveMCRDeterminationsOK
    End Function

    ' meant to be called for manually entering a MCR (default test type) manual rankings
    Public Function AddManualMCR(ByVal gidMethodID As System.Guid, ByVal gidSelectedTestID As System.Guid, ByVal strForEar As String, ByVal gidForStage As System.Guid, ByVal bIsComputed As Boolean, ByRef strMessage As String) As Boolean


        RemoveMCR(gidMethodID)
        RemoveMCR(strForEar, gidForStage)
        Dim htTable As Hashtable = New Hashtable()
        If bIsComputed Then
            htTable.Add("is_computed", "Y")
        Else
            htTable.Add("is_computed", "N")
        End If
        htTable.Add("id", mdsMCRs.GetNewID())
        htTable.Add("baby_id", mgidBabyID)
        htTable.Add("for_stage_code", gidForStage)
        htTable.Add("test_id", gidSelectedTestID)
        htTable.Add("for_ear", strForEar)
        htTable.Add("date_determined_on", System.DateTime.Now())
        htTable.Add("used_method_id", gidMethodID)

        mdsMCRs.AddRow("procMCRsListForBaby", htTable)

        Dim bl As Boolean = SaveData(strMessage)

        If bl Then
            UpdateComputedMCRs()
        End If
        Return bl

    End Function

    ' meant to be called for manually updating a MCR with a different selected test. affects manual record with the used_method_id passed as is_computed='N' AND is_obsolete='N'
    ' if you need to update mcrs without altering the edit trail then use UpdateMCR()
    Private Function UpdateManualMCR(ByVal ExistingID As System.Guid, ByVal gidMethodID As System.Guid, ByVal gidSelectedTestID As System.Guid, ByVal bIsComputed As Boolean, ByVal commitnow As Boolean, ByRef strMessage As String) As Boolean

        Dim drMCR As DataAccess.DsMCRs.procMCRsListForBabyRow = Nothing
        If Not ExistingID.Equals(System.Guid.Empty) Then
            drMCR = CType(mdsMCRs.procMCRsListForBaby.Rows.Find(ExistingID), DataAccess.DsMCRs.procMCRsListForBabyRow)
        End If
        If drMCR Is Nothing Then drMCR = CType(mdsMCRs.procMCRsListForBaby.Select("used_method_id='" & gidMethodID.ToString() & "'")(0), DataAccess.DsMCRs.procMCRsListForBabyRow)

        If drMCR Is Nothing Then
            Return False
        End If
        drMCR.BeginEdit()

        drMCR.test_id = gidSelectedTestID
        drMCR.date_determined_on = System.DateTime.Now()

        If bIsComputed Then
            drMCR.is_computed = "Y"
        Else
            drMCR.is_computed = "N"
        End If
        drMCR.EndEdit()
        If commitnow Then Return SaveData(strMessage)
        Return True
    End Function

    ' removes MCR corresponding to the Existing MCR ID passed only exists in the current dataset
    Public Function RemoveMCR(ByVal gidExistingMCRID As System.Guid, ByRef strErrorMEssage As String) As Boolean
        Try
            Return mdsMCRs.RemoveMCR(gidExistingMCRID, Nothing)

        Catch ex As Exception
            strErrorMEssage = strErrorMEssage & ex.Message()
            Return False
        End Try
    End Function

    'removes the MCR for the passed ear and the stage
    Private Function RemoveMCR(ByVal ear As String, ByVal stage As Guid) As Boolean
        Return Me.RemoveMCR("baby_id = '" & mgidBabyID.ToString() & "' and for_ear = '" & ear & "' and for_stage_code = '" & stage.ToString() & "'")

    End Function

    ' removes all rows relevant to the filter statement that has a certain confirmation status affixed to the method
    'other than the status specified (case sensitive)
    Private Function RemoveMCR(ByVal gidMethodID As System.Guid) As Boolean
        Return Me.RemoveMCR("baby_id = '" & mgidBabyID.ToString() & "' and used_method_id = '" & gidMethodID.ToString() & "'")

    End Function

    ' do not make this procedure public
    Private Function RemoveMCR(ByVal criteria As String) As Boolean
        Try
            Dim intRowIndex As Short
            Dim MCRRows() As DataAccess.DsMCRs.procMCRsListForBabyRow
            Dim strMessage As String = String.Empty
            MCRRows = CType(mdsMCRs.procMCRsListForBaby.Select(criteria), DataAccess.DsMCRs.procMCRsListForBabyRow())
            intRowIndex = 0
            'Next day after any testdateremoved, dataset may have mcrs rows greater than one for same stage so delete all for a specific stage, basically for loop 
            For intRowIndex = 0 To MCRRows.Length() - 1

                mdsMCRs.RemoveMCR(MCRRows(intRowIndex).id, strMessage)
                mdsMCRs.procMCRsListForBaby.RemoveprocMCRsListForBabyRow(MCRRows(intRowIndex))

            Next
            Erase MCRRows
            Return (strMessage = String.Empty)
        Catch
            Return (False)
        End Try
    End Function

    ' removes the set of tests for the baby, for the test.
    ' is implemented to make editing efficient and fool proof
    Private Function RemoveMCRsForDeletedTest(ByVal gidTestID As System.Guid) As Boolean

        If Not mdsMCRs Is Nothing Then
            Try

            Catch dbcex As Exceptions.DBConcurrencyException

            Catch ex As Exception

            End Try
        End If

    End Function

    ' passing MC manual mcrs from previous presets to screw up computed MCRs 
    ' which do not relate to the current preset was the source of major problems.
    Private Sub PruneOutOtherPresetMCRs()
        Dim intRowIndex As Short
        Dim drMCRs() As DataAccess.DsMCRs.procMCRsListForBabyRow = CType(mdsMCRs.procMCRsListForBaby.Select("preset_id<>'" & mgidMethodPresetID.ToString() & "' and is_computed='Y' "), DataAccess.DsMCRs.procMCRsListForBabyRow())
        If drMCRs.Length > 0 Then
            For intRowIndex = 0 To drMCRs.Length() - 1
                ' this test is mandatory as this function can be called when other changes have taken place
                If (Not (drMCRs(CType(intRowIndex, Integer)).RowState = DataRowState.Deleted OrElse drMCRs(CType(intRowIndex, Integer)).RowState = DataRowState.Detached)) Then
                    RemoveMCR(drMCRs(CType(intRowIndex, Integer)).used_method_id)
                End If
            Next
        End If
        Erase drMCRs
    End Sub

    ' removes mostrecent performed mostrecent hd relaed mcrs for a specific baby upon a deleted test (deleted or changed date of test)
    ' is implemented to make editing efficient and fool proof
    ' called from SetCurrentBaby Option and set 
    Private Function RemoveMCRsForDeletedEvent(ByVal gidEventID As System.Guid) As Boolean

        If Not mdsMCRs Is Nothing Then
            Try
                For Each drTestToRemove As DataAccess.DsMCRs.procTestListForBabyRow In mdsMCRs.procTestListForBaby
                    If drTestToRemove.event_id.Equals(gidEventID) Then
                        For Each drMCRToRemove As DataAccess.DsMCRs.procMCRsListForBabyRow In mdsMCRs.procMCRsListForBaby
                            If Not drMCRToRemove.RowState = DataRowState.Deleted AndAlso drMCRToRemove.test_id.Equals(drTestToRemove.test_id) Then
                                drMCRToRemove.Delete()
                            End If
                        Next
                    End If

                Next
            Catch dbcex As Exceptions.DBConcurrencyException


            Catch ex As Exception

            End Try
        End If

    End Function
    Public Sub GenerateNiceMCRsForMultiBaby(ByVal strSQLBabyCriteria As String)

        If Not mdsMCRs.Tables("NiceMCRs") Is Nothing Then
            mdsMCRs.Tables().Remove("NiceMCRs")
        End If
        mdsMCRs.GenerateNiceMCRs(strSQLBabyCriteria)
    End Sub
    Public Sub GenerateNiceMCRsForCurrentBaby()

        If Not mdsMCRs.Tables("NiceMCRs") Is Nothing Then
            mdsMCRs.Tables().Remove("NiceMCRs")
        End If
        ' generate output dataset for mcrs
        If Me.mgidBabyID.Equals(System.Guid.Empty) Then
            ' messag for caller to set current baby
        Else
            mdsMCRs.GenerateNiceMCRs(" id = '" & Me.mgidBabyID.ToString() & "'")
        End If
    End Sub

    Public Function MyDataSet() As DataSet
        Return mdsMCRs
    End Function

    Public ReadOnly Property SelectedDispositionLeftID() As Guid
        Get
            If MostConclusiveRowsEmpty("used_method_id='CAFE0BAD-FA1C-4398-9230-045F3CA22207'") Then
                Return System.Guid.Empty
            Else
                Return CType(mdsMCRs.procMCRsListForBaby.Select("used_method_id='CAFE0BAD-FA1C-4398-9230-045F3CA22207'")(0)("test_id"), System.Guid)
            End If

        End Get
    End Property
    Public ReadOnly Property SelectedDispositionRightID() As Guid
        Get
            If MostConclusiveRowsEmpty("used_method_id='CAFE0BAD-FA1C-4398-9230-045F3CA22208'") Then
                Return System.Guid.Empty
            Else
                Return CType(mdsMCRs.procMCRsListForBaby.Select("used_method_id='CAFE0BAD-FA1C-4398-9230-045F3CA22208'")(0)("test_id"), System.Guid)
            End If

        End Get
    End Property
    Public ReadOnly Property SelectedDispositionSoundFieldID() As Guid
        Get
            If MostConclusiveRowsEmpty("used_method_id='CAFE0BAD-FA1C-4398-9230-045F3CA22209'") Then
                Return System.Guid.Empty
            Else
                Return CType(mdsMCRs.procMCRsListForBaby.Select("used_method_id='CAFE0BAD-FA1C-4398-9230-045F3CA22209'")(0)("test_id"), System.Guid)
            End If

        End Get
    End Property

    Public Sub SelectedFirstDispositions(ByVal default_to_only_confirmed_entries As Boolean, ByRef FirstRight As Guid, ByRef FirstLeft As Guid)

        mdsMCRs.SelectedFirstDispositions(mgidBabyID, default_to_only_confirmed_entries, FirstRight, FirstLeft)

    End Sub

    ' used to determine whether mcrs are generated at all, hasnt really implemented for current preset id
    Private Function MostConclusiveRowsEmpty(ByVal filter As String) As Boolean
        If mdsMCRs Is Nothing OrElse mdsMCRs.procMCRsListForBaby.Rows.Count < 1 Then
            Return True
        ElseIf mdsMCRs.procMCRsListForBaby.Select(filter).Length > 0 Then
            Return False 'return true at start of this sub if rowcount 
        Else
            Return True
        End If

    End Function

    ' Will check for either mc manual hex or bal entries specified
    Private Function CheckOverrideForStage(ByRef ds As MostCResutDataSet, ByVal gidStage As System.Guid) As Boolean

        If ds Is Nothing OrElse ds.procMCRsListForBaby.Rows.Count < 1 Then
            Return False
        ElseIf ds.procMCRsListForBaby.Select("for_stage_code='" & gidStage.ToString() & "' and is_computed='N'").Length > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function GetMethodID(ByVal ears As String, ByVal stage As System.Guid) As System.Guid
        If ears = "L" OrElse ears = "R" OrElse ears = "B" Then
            Dim drMethods As HiTrack_4.BusinessLayer.DataAccess.DsMCRs.Result_Computation_MethodRow() = CType(mdsMCRs.Result_Computation_Method.Select("ears_to_consider='" & ears & "' and stage_code ='" & stage.ToString & "'"), DataAccess.DsMCRs.Result_Computation_MethodRow())
            Dim drMethod As HiTrack_4.BusinessLayer.DataAccess.DsMCRs.Result_Computation_MethodRow = Nothing
            If drMethods.Length > 0 Then drMethod = drMethods(0)
            If Not drMethod Is Nothing Then
                Return (drMethod.id)
            Else
                Throw New HiTrack_4.BusinessLayer.Exceptions.IllegalParameterException("wrong stage parameter value or meta data empty!")
            End If

        Else

            Throw New HiTrack_4.BusinessLayer.Exceptions.IllegalParameterException("wrong ear parameter value!")
        End If
    End Function

    Public Function ResetMCRRecords(ByRef Messages As String, ByVal only_for_stage As System.Guid) As Boolean


        Dim blnFailed As Boolean = False
        Dim intRowIndex As Integer
        Dim mcr_id As System.Guid
        Dim drMCR As DataAccess.DsMCRs.procMCRsListForBabyRow

        For intRowIndex = 0 To Me.mdsMCRs.Tables("NiceMCRs").Rows.Count - 1
            If Not Me.mdsMCRs.Tables("NiceMCRs").Rows(intRowIndex).IsNull("MCRID") Then

                mcr_id = CType(Me.mdsMCRs.Tables("NiceMCRs").Rows(intRowIndex)("MCRID"), System.Guid)
            End If

            drMCR = Me.mdsMCRs.procMCRsListForBaby.FindByid(mcr_id)

            'If the reset dates is for head alone no ohter values are touched
            If Not drMCR Is Nothing AndAlso drMCR.for_stage_code.Equals(only_for_stage) Then
                If Not Me.RemoveMCR(mcr_id, Messages) Then
                    blnFailed = True
                End If
            End If

        Next

        If blnFailed Then
            Return (False)
        End If

        Return (True)
    End Function

End Class
