Imports HiTrack_4.BusinessLayer.Context
''' <summary>
''' The current baby's record: identity, DOB, protocol state, EHDI stage, tracking status, test,
''' recommended action, protocol used, and birth and responsible facilities.
''' </summary>
Public Class BabyContext

    Private m_isSet As Boolean
    Private m_strName As String
    Private m_gidId As Guid
    Private m_StateContext As ProtocolStateContext
    Private m_EStageContext As EHDIStageContext
    Private m_TrackingStatus As TrackingStatusContext
    Private m_TestContext As TestContext
    Private m_RecommendedAction As RecommendedActionContext
    Private m_DOB As Date
    Private m_ProtocolUsed As ProtocolContext
    ' ADDED OCTOBER 2006 FOR REFERRAL -- SHOULD BE ADDED "FOR EVERYTHING" FACILITY CONTENTS
    Private m_BirthF As FacilityContext
    Private m_RespF As FacilityContext

    ''' <summary>
    ''' Every sub-context is created here, so the isSet False setter and GetXML can write to them
    ''' without checking for Nothing.
    ''' </summary>
    Public Sub New()
        m_isSet = False
        m_StateContext = New ProtocolStateContext
        m_EStageContext = New EHDIStageContext
        m_TestContext = New TestContext
        m_TrackingStatus = New TrackingStatusContext
        m_ProtocolUsed = New ProtocolContext
        m_RecommendedAction = New RecommendedActionContext
        m_BirthF = New FacilityContext
        m_RespF = New FacilityContext
    End Sub

    ''' <summary>
    ''' Marks the baby as set. TrackingStatus starts as a new empty context. BirthFacility and
    ''' ResponsibleFacility are not assigned here and stay Nothing until set. GetXML and both
    ''' update functions read TrackingStatus.
    ''' </summary>
    Public Sub New(ByVal name As String, ByVal id As Guid, ByVal state As ProtocolStateContext, ByVal stage As EHDIStageContext, ByVal change_url As String, ByVal test_context As TestContext, ByVal recommended_action As RecommendedActionContext, ByVal dob As Date, ByVal prot_used As ProtocolContext)
        m_isSet = True
        m_TrackingStatus = New TrackingStatusContext
        m_strName = name
        m_gidId = id
        m_StateContext = state
        m_EStageContext = stage
        m_TestContext = test_context
        m_RecommendedAction = recommended_action
        m_DOB = dob
        m_ProtocolUsed = prot_used
    End Sub
    ''' <summary>
    ''' Returns False only when SetCurrentBaby fails. Errors from auto-transitions fill
    ''' strErrorMessage, yet the function still returns True. blnTransitionsOccured is only ever set
    ''' to True here, so the caller must initialize it.
    ''' </summary>
    Friend Function UpdateBabyProtocolState(ByVal blnTakeAutoTransitions As Boolean, ByRef PE As BusinessLayer.BabyTransitions, ByRef strErrorMessage As String, ByRef blnTransitionsOccured As Boolean, ByRef dsRATemplate As DataSet, ByVal current_facility As Guid, ByVal use_current_facility As Boolean) As Boolean
        ' SET THE DATASET TO NULL AT THE FIRST OF THE PROCESS
        dsRATemplate = Nothing
        Dim dsRecommendedActions As DataSet
        ' THIS FUNCTION IS CALLED BY THE MODAL DIALOG UPON RETURN. IN SHORT, IF THE DIALOG
        ' COMMITS ANY CHANGES TO STATE/ TRACKING STATUS/EHDI STAGE THIS IS THE FUNCTION
        ' THAT VALIDATES THOSE CHANGES AND PUSHES THEM INTO THE DATABASE.
        Dim setSuccess As Boolean = PE.SetCurrentBaby(Me.Id, Me.ProtocolState.StateId, Me.TrackingStatus.TrackingStatusCode)
        If setSuccess = False Then
            strErrorMessage = PE.Messages
            Return False
        End If
        ' VALIDATE STATE/STATUS/ SAVE
        ' GET ANY AUTOTRANSITIONS IF ANY
        If (PE.QualifiedAutoTransitionsCount > 0 And blnTakeAutoTransitions = True) Then
            dsRecommendedActions = PE.TakeAutoTransitions()
            If PE.ErrorsExist = True Then
                strErrorMessage = PE.Messages
            End If
            If Not dsRecommendedActions Is Nothing Then
                ' ASSUME RECOMMENDED ACTIONS FOR "TOP LEVEL ITEM ONLY"
                Me.ProtocolState.StateId = PE.GetCurrentBabyState()
                Me.ProtocolState.StateName = PE.GetCurrentBabyStateName()
                blnTransitionsOccured = True
                dsRATemplate = PE.RecActionTemplatesDataSet()
            End If
        End If

        ' Classifications are refreshed on every successful path, whether or not transitions ran.
        ' Pending letters need no refresh: LetterGenerator.PendingLetters lists them from the
        ' baby's current state each time they are read.
        PE.UpdateBabyClassifications(Me.Id, Me.ProtocolUsed.Id)

        Return True
    End Function
    ''' <summary>
    ''' PE receives the old status Guid and the code of the new context. On a SetCurrentBaby failure
    ''' the in-memory status stays unchanged. On success the baby keeps the caller's instance, so
    ''' later edits to it show here.
    ''' </summary>
    Public Function ModifyBabyTrackingStatus(ByVal gidOldTrackingStatus As Guid, ByVal gidNewTrackingStatus As TrackingStatusContext, ByRef PE As BusinessLayer.BabyTransitions, ByRef strErrorMessage As String, ByVal dteOptionalDateOccured As Date, ByVal current_facility As Guid, ByVal use_current_facility As Boolean) As Boolean
        ' AS SOON AS THE TRACKING STATUS COMBO HAS CHANGED.
        ' WHEN MODAL DIALOG CLOSED.
        ' BUT TAKE AWAY LETTERS INTO SEPARATE FUNCTION.
        ' SO, COPY CODE FROM UPDATE PROTOCOL STATE
        ' BUT HERE JUST VERIFY AND UPDATE TRACKING STATUS. REMOVED STAGE BASED ON STATE AND
        ' STATUS BEING LOGGED.

        ' THIS ROUTINE SHOULD DO THE FOLLOWING: SET CURRENT BABY IN PE CLASS.
        ' VALIDATE THAT STATUS CHANGE IS VALID
        ' NOTE YOU MAY NEED TO KNOW WHICH STATE WAS BEING UPDATED....
        ' SET TRACKING STATUS.
        ' AUDIT LOG IT.
        ' CLEAR AND REFRESH ANY PENDING LETTERS.


        Dim setSuccess As Boolean = PE.SetCurrentBaby(Me.Id, Me.ProtocolState.StateId, Me.TrackingStatus.TrackingStatusCode)
        If setSuccess = False Then
            strErrorMessage = PE.Messages
            Return False
        End If

        PE.UpdateBabyTrackingStatus(gidOldTrackingStatus, gidNewTrackingStatus.TrackingStatusCode, dteOptionalDateOccured)

        ' UPDATE IN OBJECT
        m_TrackingStatus = Nothing
        m_TrackingStatus = gidNewTrackingStatus
        PE.UpdateBabyClassifications(Me.Id, Me.ProtocolUsed.Id)

        Return True
    End Function
    ''' <summary>
    ''' strMessage is filled by GenerateMCRsForBaby.
    ''' </summary>
    Public Function CalculateMCRs(ByRef MCRs As BusinessLayer.MostConclusiveResults, ByRef strMessage As String) As Boolean
        Return MCRs.GenerateMCRsForBaby(Me.Id, strMessage)
    End Function
    Public Property isSet() As Boolean
        Get
            Return m_isSet
        End Get

        Set(ByVal Value As Boolean)
            m_isSet = Value
            ' Clearing resets id, name, state, stage, test and action. DOB, tracking status,
            ' protocol used and facilities are kept. Setting True changes nothing else.
            If m_isSet = False Then
                Me.Id = Nothing
                Me.Name = ""
                Me.ProtocolState.StateId = Nothing
                Me.ProtocolState.StateName = ""
                Me.EHDIStage.StageCode = Nothing
                Me.EHDIStage.StageName = ""
                Me.Test.Id = Nothing
                Me.RecommendedAction.Id = Nothing
            End If
        End Set

    End Property

    Public Property Name() As String

        Get
            Return m_strName
        End Get

        Set(ByVal Value As String)
            m_strName = Value
        End Set

    End Property

    Public Property Id() As Guid

        Get
            Return m_gidId
        End Get

        Set(ByVal Value As Guid)
            m_gidId = Value
        End Set

    End Property

    Public Property ProtocolState() As ProtocolStateContext

        Get
            Return m_StateContext
        End Get

        Set(ByVal Value As ProtocolStateContext)
            m_StateContext = Value
        End Set

    End Property
    Public Property ProtocolUsed() As ProtocolContext
        Get
            Return m_ProtocolUsed
        End Get

        Set(ByVal Value As ProtocolContext)
            m_ProtocolUsed = Value
        End Set

    End Property
    Public Property EHDIStage() As EHDIStageContext

        Get
            Return m_EStageContext
        End Get

        Set(ByVal Value As EHDIStageContext)
            m_EStageContext = Value
        End Set

    End Property

    Public Property Test() As TestContext

        Get
            Return m_TestContext
        End Get

        Set(ByVal Value As TestContext)
            m_TestContext = Value
        End Set

    End Property

    Public Property TrackingStatus() As TrackingStatusContext

        Get
            Return m_TrackingStatus
        End Get

        Set(ByVal Value As TrackingStatusContext)
            m_TrackingStatus = Value
        End Set

    End Property
    Public Property BirthFacility() As FacilityContext

        Get
            Return m_BirthF
        End Get

        Set(ByVal Value As FacilityContext)
            m_BirthF = Value
        End Set

    End Property
    Public Property ResponsibleFacility() As FacilityContext

        Get
            Return m_RespF
        End Get

        Set(ByVal Value As FacilityContext)
            m_RespF = Value
        End Set

    End Property

    Public Property DOB() As Date

        Get
            Return m_DOB
        End Get

        Set(ByVal Value As Date)
            m_DOB = Value
        End Set

    End Property

    Public Property RecommendedAction() As RecommendedActionContext

        Get
            Return m_RecommendedAction
        End Get

        Set(ByVal Value As RecommendedActionContext)
            m_RecommendedAction = Value
        End Set

    End Property

End Class
