Option Explicit On
Option Strict On

Imports HiTrack_4.BusinessLayer
Imports HiTrack_4.BusinessLayer.Common
Imports HiTrack_4.BusinessLayer.Exceptions

Imports System.Web.Configuration
Imports System.Web.Services


''' <summary>
''' Exposes a session-bound merge engine (Merger) and letter generator (LetterGenerator) as SOAP web
''' methods. A client first calls the public Setup web method, which checks three app settings,
''' builds or reuses a Merger, always builds a new LetterGenerator, and stores both in the ASP.NET
''' session under "HT4Merger" and "HT4MergerLetterGen". The other web methods, except Validate,
''' begin with the private Setup, which reloads those two objects from the session into fields that
''' start empty on each new service instance. They then forward their arguments to the Merger,
''' casting shorts and integers to its enum types and enum results back to Integer. When the Merger
''' raises LetterGenerationRequest, the handler passes the request to the stored LetterGenerator.
''' </summary>
<System.Web.Services.WebService(Namespace:="http://tempuri.org/")> _
Public Class WSMerger
    Inherits System.Web.Services.WebService

#Region " Web Services Designer Generated Code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Web Services Designer.
        InitializeComponent()

        'Add your own initialization code after the InitializeComponent() call

    End Sub

    'Required by the Web Services Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Web Services Designer
    'It can be modified using the Web Services Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

    ''' <summary>
    ''' Releases the designer container only on an explicit Dispose, not on finalization, then lets
    ''' the base web service clean up.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        'CODEGEN: This procedure is required by the Web Services Designer
        'Do not modify it using the code editor.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region

    ''' <summary>
    ''' Declared WithEvents, but the LetterGenerationRequest handler is attached by hand in the
    ''' Setup web method, so it is only wired for merger objects that went through that method.
    ''' </summary>
    Private WithEvents mMerger As Merger
    ''' <summary>
    ''' Receives the letter requests raised by the merger and the margins set through
    ''' LetterSettings; it is filled from the session, never created here except in the Setup web
    ''' method.
    ''' </summary>
    Private mLetterGen As LetterGenerator

    ''' <summary>
    ''' Rehydrates the fields for a web method call. It loads each field only while it is still
    ''' Nothing, so repeated calls within one instance cost little. It throws a plain Exception when
    ''' the Setup web method has not yet stored the object in this session.
    ''' </summary>
    Private Sub Setup()

        ' Configuration is checked first, so a missing setting is reported even when the session
        ' objects are also absent.
        CheckSettings()

        If mMerger Is Nothing Then
            If Session("HT4Merger") Is Nothing Then Throw New Exception("HT4Merger session variable is Nothing!")
            mMerger = DirectCast(Session("HT4Merger"), Merger)
        End If

        If mLetterGen Is Nothing Then
            If Session("HT4MergerLetterGen") Is Nothing Then Throw New Exception("HT4MergerLetterGen session variable is Nothing!")
            mLetterGen = DirectCast(Session("HT4MergerLetterGen"), LetterGenerator)
        End If

    End Sub

    ''' <summary>
    ''' Only the presence of each key is tested: a key that exists with an empty value passes, and
    ''' the first missing key found stops the check.
    ''' </summary>
    Private Sub CheckSettings()
        If WebConfigurationManager.AppSettings("WSConnectionString") Is Nothing Then Throw New IllegalParameterException("Missing web config setting: WSConnS")
        If WebConfigurationManager.AppSettings("MergeLogLocation") Is Nothing Then Throw New IllegalParameterException("Missing web config setting: MergeLogLocation")
        If WebConfigurationManager.AppSettings("ImporterTempLocation") Is Nothing Then Throw New IllegalParameterException("Missing web config setting: ImporterTempLocation")
    End Sub

    #Region "Setup, Setting Merge Process "

    ''' <summary>
    ''' Must run once per session before the other web methods. With force_new_objects False, an
    ''' existing session Merger is reused and only repointed at the given facility; with True it is
    ''' discarded and rebuilt. The LetterGenerator is rebuilt on every call either way.
    ''' </summary>
    <WebMethod(enableSession:=True)> Public Sub Setup(ByVal force_new_objects As Boolean, _
                                                      ByVal gidMergingFacility As Guid, _
                                                      ByVal gidPL_Facility As Guid, _
                                                      ByVal gidProtocol As Guid, _
                                                      ByVal intMergeLevel As Short, _
                                                      ByVal gidUserId As Guid, _
                                                      ByVal use_current_facility_for_letters As Boolean, _
                                                      ByVal current_user_name As String, _
                                                      ByVal letter_fields_custom_includes_csv As String)
        CheckSettings()

        If Session("HT4Merger") IsNot Nothing Then
            mMerger = DirectCast(Session("HT4Merger"), Merger)
            Try
                RemoveHandler mMerger.LetterGenerationRequest, AddressOf mMerger_LetterGenerationRequest
            Catch ex As Exception
            End Try

            If force_new_objects = True Then
                Session.Remove("HT4Merger")
                mMerger = Nothing
            End If
        End If

        Dim strConnectionString As String = WebConfigurationManager.AppSettings("WSConnectionString")
        ' The merge database connection string is built by replacing every "HiTrack_4" in the main
        ' one, for example "Initial Catalog=HiTrack_4" becomes "Initial Catalog=HT4Merge".
        ' String.Replace is case-sensitive, so a differently cased name is left unchanged.
        Dim strMergeConnectionString As String = strConnectionString.Replace("HiTrack_4", "HT4Merge")
        Dim mMergeLogLocation As String = WebConfigurationManager.AppSettings("MergeLogLocation")
        ' The setting is joined with no separator added, so it must end with one. A Guid's default
        ' text is 36 characters, so Substring(31) keeps its last five hex digits. The month is not
        ' zero-padded, giving for example "MLogabcde-3" plus the year and ".log": one log per
        ' facility suffix per month.
        mMergeLogLocation = mMergeLogLocation & "MLog" & gidMergingFacility.ToString.Substring(31) & "-" & Now.Month.ToString & Now.Year.ToString & ".log"
        ' Whether the Merger is new or reused, SetFacility on the next line runs, so a reused
        ' merger still takes the facility, plug-in facility and protocol given here.
        If force_new_objects = True OrElse mMerger Is Nothing Then mMerger = New Merger(strConnectionString, strMergeConnectionString, gidMergingFacility, gidProtocol, mMergeLogLocation, intMergeLevel, current_user_name)
        mMerger.SetFacility(gidMergingFacility, gidPL_Facility, gidProtocol, True, current_user_name)

        Dim i As Integer
        Dim ht As New Hashtable
        ' The CSV is split on commas with no trimming, and each entry is stored as both key and
        ' value, so duplicates collapse into one. A Nothing argument throws here, after the Merger
        ' is already set up but before any LetterGenerator is created.
        Dim pa() As String = letter_fields_custom_includes_csv.Split(","c)
        For i = 0 To pa.Length - 1
            ht(pa(i)) = pa(i)
        Next i
        mMerger.CurrentUser = gidUserId

        ' The handler is bound to this service instance, so later events run on this object and
        ' its mLetterGen field.
        AddHandler mMerger.LetterGenerationRequest, AddressOf mMerger_LetterGenerationRequest
        Session.Add("HT4Merger", mMerger)

        Dim letter_gen_fac_ID As Guid
        ' Chooses which facility's letters are produced: the plug-in facility when asked,
        ' otherwise the facility being merged.
        If use_current_facility_for_letters = True Then
            letter_gen_fac_ID = gidPL_Facility 'Use plug-in facility
        Else
            letter_gen_fac_ID = gidMergingFacility 'Use merge facility
        End If

        'We get the candidate timeout so we don't run long queries while the merging service is running as a backend process.
        mLetterGen = New LetterGenerator(strConnectionString, letter_gen_fac_ID, current_user_name, mMerger.CandidateConnectionTimeout, ht)
        ' The generator captures the candidate timeout as it stands now, so
        ' SetCandidateConnectionTimeout only reaches letters after Setup is called again.
        Session.Add("HT4MergerLetterGen", mLetterGen)
    End Sub

    ''' <summary>
    ''' The margins arrive in twips, are converted by MarginDescription and are applied to the
    ''' session generator, affecting letters produced afterwards.
    ''' </summary>
    <WebMethod(enableSession:=True)> Public Sub LetterSettings(ByVal left_margin As Short, ByVal right_margin As Short, ByVal top_margin As Short, ByVal bottom_margin As Short, ByVal gidCurrentFacility As Guid, ByVal current_facility_letters_setting As Boolean)
        Setup()
        Dim mymargins As New MarginDescription
        mymargins.SetMarginsFromTwips(left_margin, right_margin, top_margin, bottom_margin)
        mLetterGen.SetLetterMargins(mymargins)
    End Sub

    ''' <summary>
    ''' Skips Setup, so it never throws for missing settings or session data. It returns False when
    ''' no merger is stored, letting the client decide to call Setup. The letter generator is not
    ''' checked.
    ''' </summary>
    <WebMethod(enableSession:=True)> Public Function Validate() As Boolean
        If Session Is Nothing Then Return False
        If Session("HT4Merger") Is Nothing Then Return False
        Return True
    End Function

    #End Region

    ''' <summary>
    ''' The short merge level is cast to Merger.MergeLevel and the enum result to Integer.
    ''' strMessage is ByRef, so the merger's message travels back to the SOAP client.
    ''' </summary>
    <WebMethod(enableSession:=True)> Public Function ExecuteMerge(ByVal gidBatchId As Guid, ByVal DataSourceMergeLevel As Short, ByVal blnManualMerge As Boolean, ByVal blnPurgeOkRowsAfterMerged As Boolean, ByRef strMessage As String) As Integer
        Setup()
        Return CInt(mMerger.ExecuteBatchMerge(gidBatchId, blnManualMerge, blnPurgeOkRowsAfterMerged, CType(DataSourceMergeLevel, Merger.MergeLevel), strMessage))
    End Function

    <WebMethod(enableSession:=True)> Public Function ManualUpdateMergeRow(ByVal dsMergeRowDataSet As DataSet, ByVal intMergeViewID As Integer, ByVal strMergeTableName As String, ByVal gidBatchId As Guid) As Integer
        Setup()
        ' Only the first row of the named table is used; a missing table or an empty table throws.
        Dim dr As DataRow = dsMergeRowDataSet.Tables(strMergeTableName).Rows(0)
        Return CInt(mMerger.ManualUpdateMergeRow(dr, intMergeViewID, gidBatchId))
    End Function

    <WebMethod(enableSession:=True)> Public Sub MergingLevelSet(ByVal MergeLevel As Short)
        Setup()
        ' The short is compared with the enum's numeric value, and the property is assigned only
        ' when the two differ.
        If MergeLevel <> mMerger.MergingLevel Then
            mMerger.MergingLevel = CType(MergeLevel, Merger.MergeLevel)
        End If
    End Sub

    <WebMethod(enableSession:=True)> Public Sub ClearMergeLog()
        Setup()
        mMerger.ClearMergeLog()
    End Sub

    <WebMethod(enableSession:=True)> Public Sub SetMergeConnectionTimeout(ByVal intSeconds As Short)
        Setup()
        ' Timeout values are in seconds, and the merger keeps them for its later database work in
        ' this session.
        mMerger.MergeConnectionTimeout = intSeconds
    End Sub

    <WebMethod(enableSession:=True)> Public Sub SetForceNewMergeProcess(ByVal blnValue As Boolean)
        Setup()
        mMerger.ForceNewMergeProcess = blnValue
    End Sub

    <WebMethod(enableSession:=True)> Public Sub SetCandidateConnectionTimeout(ByVal intSeconds As Short)
        Setup()
        mMerger.CandidateConnectionTimeout = intSeconds
    End Sub

    <WebMethod(enableSession:=True)> Public Sub SetCleanUpConnectionTimeout(ByVal intSeconds As Short)
        Setup()
        ' This sets the merger's LongConnectionTimeOut property.
        mMerger.LongConnectionTimeOut = intSeconds
    End Sub

    #Region "Base Information on the Merge"

    <WebMethod(enableSession:=True)> Public Function GetUnknownCodesDataSet(ByVal gidBatchId As Guid, ByVal intRowLimit As Integer, ByRef strMessage As String) As DataSet
        Setup()
        Return mMerger.GetUnknownCodesDataSet(gidBatchId, intRowLimit, strMessage)
    End Function

    <WebMethod(enableSession:=True)> Public Function GetMergeDataSetByStatus(ByVal gidBatchId As Guid, ByVal intRowLimit As Integer, ByVal intMergeStatus As Integer, ByVal blnSyncMergeDataset As Boolean, ByRef strMessage As String, ByVal strOptionalMergeViewName As String) As DataSet
        Setup()
        ' Note the merger's argument order: the status comes before the row limit, and the sync
        ' flag comes after the message.
        Return mMerger.GetMergeDataSetByStatus(gidBatchId, CType(intMergeStatus, Merger.MergeRowStatus), intRowLimit, strMessage, blnSyncMergeDataset, strOptionalMergeViewName)
    End Function

    <WebMethod(enableSession:=True)> Public Function GetMergeReportDataSet() As DataSet
        Setup()
        Return mMerger.GetMergeReportDataSet
    End Function

#End Region

#Region "Deleting merge stuff"

    <WebMethod(enableSession:=True)> Public Function GetMergeStatusCountsDataSet(ByVal gidBatchID As Guid, ByVal intBatchMergeLevel As Short, ByVal OnlyPendingCounts As Boolean) As DataSet
        Setup()
        Return mMerger.GetMergeStatusCountsDataSet(gidBatchID, intBatchMergeLevel, OnlyPendingCounts)
    End Function

    <WebMethod(enableSession:=True)> Public Function ClearMergeDataBase(ByVal gidBatchId As Guid, ByVal msMergeStatus As Integer) As Integer
        Setup()
        ' The status is passed through as a raw integer with no enum conversion.
        Return mMerger.DeleteMergeData(gidBatchId, msMergeStatus)
    End Function

#End Region

    #Region "Updating/Manual Override table content"

    <WebMethod(enableSession:=True)> Public Function ManualMergeSingleRowIntoView(ByVal gidBatchId As Guid, ByVal dsMergeDataSetwithSingleMergeTableAndRow As DataSet, ByVal intMergeViewID As Integer, ByVal blnForceNewRow As Boolean, ByVal intMergelevel As Integer, ByRef strMessage As String) As Integer
        Setup()
        Return CInt(mMerger.ManualMergeSingleRowIntoView(gidBatchId, dsMergeDataSetwithSingleMergeTableAndRow, intMergeViewID, blnForceNewRow, CType(intMergelevel, Short), strMessage))
    End Function

    <WebMethod(enableSession:=True)> Public Function ManualMergeFromMatchCandidate(ByVal gidBatchId As Guid, ByVal dsMergeDataSetwithSingleMergeTableAndRow As DataSet, ByVal gidCandidateMatchID As Guid, ByVal intMergeViewID As Integer, ByVal intMergelevel As Integer, ByRef strMessage As String, ByVal paUserSpecifiedOverwritefields() As String) As Integer
        Setup()
        Dim t As Hashtable
        ' When the client sends no field names, an empty Hashtable is passed rather than Nothing.
        If paUserSpecifiedOverwritefields IsNot Nothing Then
            t = Hash(CType(paUserSpecifiedOverwritefields, Object()))
        Else
            t = New Hashtable
        End If
        ' Unlike ManualUpdateMergeRow, the first table is used whatever its name, and only its
        ' first row.
        Dim dr As DataRow = dsMergeDataSetwithSingleMergeTableAndRow.Tables(0).Rows(0)
        Return CInt(mMerger.ManualMergeFromMatchCandidate(gidBatchId, dr, gidCandidateMatchID, intMergeViewID, CType(intMergelevel, Short), strMessage, t))
    End Function

    <WebMethod(enableSession:=True)> Public Function GetCurrentObjectCandidatesDataSet() As DataSet
        Setup()
        Return mMerger.GetCurrentObjectCandidatesDataSet()
    End Function

    <WebMethod(enableSession:=True)> Public Function InitDBObjects(ByRef strMessage As String) As Boolean
        Setup()
        Return mMerger.InitDBObjects(strMessage)
    End Function

    <WebMethod(enableSession:=True)> Public Function UpdateCodeManuallyForView(ByVal gidBatchID As Guid, ByVal strFieldName As String, ByVal strExistingCode As String, ByVal strNewCode As String, ByVal intMergeViewID As Integer) As Boolean
        Setup()
        Return mMerger.UpdateCodeManuallyForView(gidBatchID, strFieldName, strExistingCode, strNewCode, intMergeViewID)
    End Function

    <WebMethod(enableSession:=True)> Public Function LoadCodeTableValues(ByVal blnForceRefresh As Boolean, ByVal blnGetEnglishDescriptions As Boolean) As Boolean
        Setup()
        Return mMerger.LoadCodeTableValues(blnForceRefresh, blnGetEnglishDescriptions)
    End Function

    <WebMethod(enableSession:=True)> Public Function GetMergeViewsDataSet() As DataSet
        Setup()
        Return mMerger.GetMergeViewsDataSet()
    End Function

#End Region

    #Region "Code/Value translations"

    <WebMethod(enableSession:=True)> Public Function GetFacilityBatchPendingCounts(ByVal OldestDate As Date) As DataSet
        Setup()
        Return mMerger.GetFacilityBatchPendingCounts(OldestDate)
    End Function

    <WebMethod(enableSession:=True)> Public Function TranslateCodeValuesForField(ByVal strFieldName As String, ByVal objFieldValue As Object, ByRef strNiceValue As String, ByVal intMergeViewID As Integer, ByVal blnResetMergeViewTranslations As Boolean, ByVal blnGetEnglish As Boolean) As Integer
        Setup()
        Return CInt(mMerger.TranslateCodeValuesForField(strFieldName, objFieldValue, strNiceValue, intMergeViewID, blnResetMergeViewTranslations, blnGetEnglish))
    End Function

    <WebMethod(enableSession:=True)> Public Function GetTranslatedCodeValuesForRow(ByVal dsMergeRowDataSet As DataSet, ByVal strSourceTableName As String, ByVal intMergeViewID As Integer, ByVal blnResetMergeViewTranslations As Boolean, ByVal blnGetEnglish As Boolean, ByRef strProblemFields() As String) As Object()
        Setup()
        ' The merger translates the row in place. Its values are then copied into an array with
        ' one slot per column, and database nulls stay Nothing.
        Dim dr As DataRow = dsMergeRowDataSet.Tables(strSourceTableName).Rows(0)
        Dim o(dr.Table.Columns.Count - 1) As Object
        ' If translation reports UnknownCodes, no values are copied, so the client gets an array
        ' of Nothing with the same length; strProblemFields carries whatever the merger set.
        If mMerger.TranslateCodeValuesForRow(dr, intMergeViewID, blnResetMergeViewTranslations, blnGetEnglish, strProblemFields) <> Merger.MergeRowStatus.UnknownCodes Then
            For i As Short = 0 To CShort(dr.Table.Columns.Count - 1)
                If Not dr.IsNull(i) Then o(i) = dr.Item(i)
            Next i
        End If
        Return o
    End Function

    #End Region

    <WebMethod(enableSession:=True)> Public Function LoadMatchCandidatesForObject(ByVal dsMergeDataSetwithSingleMergeTableAndRow As DataSet, ByVal intLimitRows As Integer, ByRef intMissingCandidateCount As Long, ByVal strFirstKeyName As String, ByRef strMessage As String) As Boolean
        Setup()
        ' intMissingCandidateCount and strMessage are ByRef, so both come back to the client along
        ' with the Boolean result.
        Return mMerger.LoadMatchCandidatesForObject(dsMergeDataSetwithSingleMergeTableAndRow, intLimitRows, intMissingCandidateCount, strFirstKeyName, strMessage)
    End Function

    <WebMethod(enableSession:=True)> Public Function ClearObjectCandidates(ByVal gidObjectId As Guid, ByVal intViewID As Integer, ByVal blnCommitNow As Boolean) As Boolean
        Setup()
        Return mMerger.ClearObjectCandidates(gidObjectId, intViewID, blnCommitNow)
    End Function

#Region "Merger Reset..."

    <WebMethod(enableSession:=True)> Public Function DeleteBatch(ByVal gidBatchId As Guid, ByVal gidFacilityID As Guid) As Boolean
        Setup()
        ' Both the batch and the facility ID go to the merger, which decides how they limit the
        ' delete.
        Return mMerger.DeleteBatch(gidBatchId, gidFacilityID)
    End Function

    <WebMethod(enableSession:=True)> Public Function DeleteMergeRow(ByVal dsMergeDataSetwithSingleMergeTableAndRow As DataSet, ByVal intMergeViewID As Integer, ByVal blnCommitNow As Boolean, ByRef strMessage As String) As Boolean
        Setup()
        Return mMerger.DeleteMergeRow(dsMergeDataSetwithSingleMergeTableAndRow, intMergeViewID, blnCommitNow, strMessage)
    End Function

#End Region

#Region "Merge History..."

    <WebMethod(enableSession:=True)> Public Function GetMergeHistory(ByVal StartDate As Date) As DataSet
        Setup()
        Return mMerger.GetMergeHistory(StartDate)
    End Function

    <WebMethod(enableSession:=True)> Public Sub SetProcessAutoRiskValue(ByVal value As Boolean)
        Setup()
        mMerger.ProcessAutoRisks = value
    End Sub

    <WebMethod(enableSession:=True)> Public Sub DeleteMergeHistory(ByVal gidFacilityID As System.Guid)
        Setup()
        mMerger.DeleteMergeHistory(gidFacilityID)
    End Sub

#End Region


    ''' <summary>
    ''' Raised by the Merger during calls such as ExecuteMerge. Setup fills only fields that are
    ''' still empty, then the baby, facility, letter ID string and transition type are passed on
    ''' unchanged to the letter generator.
    ''' </summary>
    Private Sub mMerger_LetterGenerationRequest(ByVal FacilityID As System.Guid, ByVal BabyID As System.Guid, ByVal LetterIDs As String, ByVal transitionType As BusinessLayer.LetterGenerator.TransitionType)
        Setup()
        mLetterGen.RequestLetters(BabyID, FacilityID, LetterIDs, transitionType)
    End Sub

End Class
