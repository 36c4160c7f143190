' Partial Merger code that answers lookups against the cached merge-view and match-history
' datasets, picks database names from the candidate connection, and declares the delegates and
' enums the merge uses. GetParentViews and Merge_ViewDataRow query the in-memory mdsViews tables
' with DataTable.Select filter strings rather than the database. KeyPreviouslyMatched passes the
' check to mdsMatchHistory together with the merging facility held in mgidMergingFacility. The two
' database-name properties give HiTrack 5 or HiTrack 4 names, depending on what
' Common.IsHiTrack5DB reports for mstrCandidateConnect.
Option Explicit On

Imports System.Data.SqlClient
Imports HiTrack_4.BusinessLayer.Exceptions
Imports HiTrack_4.BusinessLayer.DataTranslator
Imports HiTrack_4.BusinessLayer.DataAccess
Imports HiTrack_4.BusinessLayer.DataAccess.SqlHelper
Imports System.ComponentModel
Imports System.Data
Imports System

Partial Public Class Merger


#Region "Properties"

    ''' <summary>
    ''' Returns the dependency rows for a view, sorted by dep_order. Only one flag set adds a
    ''' dep_type filter. Both flags set, or neither set, leave the filter empty, so all dependency
    ''' types come back. For example, view 7 with only merge dependencies gives "dep_type = 'M' and
    ''' view_id = 7".
    ''' </summary>
    Public Function GetParentViews(ByVal intViewID As Integer, ByVal include_merge_dep As Boolean, ByVal include_status_dep As Boolean) As DsMergeViews.Merge_View_DependencyRow()
        Dim strSelect As String = ""
        If include_merge_dep And include_status_dep Then
            strSelect = ""
        ElseIf include_merge_dep Then
            strSelect = "dep_type = 'M' and "
        ElseIf include_status_dep Then
            strSelect = "dep_type = 'S' and "
        End If
        Return mdsViews.Merge_View_Dependency.Select(strSelect & " view_id = " & intViewID.ToString, "dep_order")
    End Function
    ''' <summary>
    ''' Indexing (0) takes the first match, so an ID that has no row throws instead of returning
    ''' Nothing.
    ''' </summary>
    Public Function Merge_ViewDataRow(ByVal intViewID As Integer) As DsMergeViews.Merge_ViewRow
        Return mdsViews.Merge_View.Select("ID = " & intViewID)(0)
    End Function
    Public Function KeyPreviouslyMatched(ByVal intMVID As Short, ByRef ksSubject As Common.HTKeySet, ByRef ksMatch As Common.HTKeySet) As Boolean
        Return mdsMatchHistory.CheckMatchHistory(intMVID, mgidMergingFacility, ksSubject, ksMatch)
    End Function

    ''' <summary>
    ''' Holds the matcher set used in matching; the setter replaces the whole MergeMatchers
    ''' instance.
    ''' </summary>
    Public Property Matchers() As MergeMatchers
        Get
            Return mMatchers
        End Get
        Set(ByVal Value As MergeMatchers)
            mMatchers = Value
        End Set
    End Property

    ''' <summary>
    ''' Depends on mstrCandidateConnect, so it should be read only after that connection string is
    ''' set.
    ''' </summary>
    Public ReadOnly Property MergeDatabaseName() As String
        Get
            If Common.IsHiTrack5DB(mstrCandidateConnect) Then
                Return "HiTrack_Merge"
            Else
                Return "HT4Merge"
            End If
        End Get
    End Property

    Public ReadOnly Property MainDatabaseName() As String
        Get
            If Common.IsHiTrack5DB(mstrCandidateConnect) Then
                Return "HiTrack_Main"
            Else
                Return "HiTrack_4"
            End If
        End Get
    End Property
#End Region

#Region "Events"


    Public Delegate Sub BabyTransitionProcessedEventHandler(ByVal Index As Long, ByVal Total As Long)
    Public Delegate Sub MergeAbortedEventHandler()
    ''' <summary>
    ''' blnAbort is passed ByRef so that a handler can ask the merge to stop after an error.
    ''' </summary>
    Public Delegate Sub MergeErrorEventHandler(ByVal strErrorMsg As String, ByVal strMoreInfo As String, ByRef blnAbort As Boolean)
    Public Delegate Sub MergeRowProcessedEventHandler(ByVal ViewName As String, ByVal Index As Long, ByVal Total As Long)
    Public Delegate Sub RowMergedEventHandler(ByVal strViewName As String)
    Public Delegate Sub LetterGenerationRequestEventHandler(ByVal FacilityID As Guid, ByVal BabyID As Guid, ByVal LetterIDs As String, ByVal transitionType As LetterGenerator.TransitionType)

#End Region

#Region "Enums"

    ''' <summary>
    ''' MergeFile in MergerSilent returns these codes. NoRowsToMerge, BadConnections and
    ''' ErrorOccured are also produced there before any merge runs.
    ''' </summary>
    Public Enum BatchStatus As Integer
        MergeSuccessfulNoProblems = 0
        WaitingForManualResolution = 1
        UnknownCodesExist = 2
        BadConnections = 3
        UserAbortedBecauseOfError = 4
        NoRowsToMerge = 5
        Imported = 90
        FacilityAlreadyMerging = 97
        MergeInProgress = 98
        ErrorOccured = 99
    End Enum

    ''' <summary>
    ''' The values are stored numbers that are not declared in ascending order (18 is listed last),
    ''' so callers must rely on the explicit values and not on declaration order.
    ''' </summary>
    Public Enum MergeLevel As Integer
        Conversion_into_Blank_HT4_DB = 10
        Legacy_Prog_Info = 11
        Pessimistic_Equipment_Merge = 19
        Screening_Equipment_Merge = 20
        Hospital_Data_Source = 30
        HT3X_Upstream_Transfer_Data = 40
        HT4X_Upstream_Transfer_Data = 50
        Clinic_Data = 60
        ManualMatching = 100
        Hospital_Data_Source_Overwriting_Merge = 18
    End Enum

    Public Enum MergeRowStatus As Integer
        Imported = 0
        Matched = 1
        WaitingForManualResolution = 2
        NoMatchFoundAdded = 3
        MergerErrorOccurred = 4
        RowSkipped = 5
        WaitingForDependants = 6
        UnknownCodes = 11
    End Enum

    ''' <summary>
    ''' The numbers are explicit and not contiguous, so each member must keep its assigned value.
    ''' </summary>
    Public Enum MergeViews As Integer
        Party = 1
        Person = 2
        Baby = 3
        Address = 4
        Facility = 5
        Property_ = 6
        Event_ = 7
        Test = 8
        Frequency_Measurement = 16
        Audiogram = 11
        Person_Has_Ethnicity = 15
        Risk_Indicators = 25
        Risk_Indicator_Result = 26
        Contact_Role = 13
        Baby_Medical_ID = 20
        Person_Has_Race = 21
        System_Person = 38
        Person_Medical_ID = 40
        Change_log = 44
        Hearing_Disposition = 17
        Transfer = 18
    End Enum

    Public Enum System_User_Person_Association_Method As Integer
        None_Data_Syncd = 0
        IP_Facility = 1
        Birth_Facility = 2
    End Enum

#End Region


End Class
