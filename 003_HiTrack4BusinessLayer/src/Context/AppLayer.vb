' Holds per-session facility state: the facility id and name, its Settings, the current protocol
' with its starting stage and state, and helper objects built from settings. Callers set Id and
' Settings first, then call InitializeProtocolEngine. That call reads settings keyed by the
' facility id and creates the BabyTransitions engine, a configured LetterGenerator and the
' external links data set. FacilityExternalLinks and FacilityAudiologists depend on state that
' this call leaves behind. setProtocols copies one protocol row into the shared ProtocolContext.
' EHDIStageContext, ProtocolContext and ProtocolStateContext simply pair a name with a Guid.
Imports HiTrack_4.BusinessLayer.DataAccess

Namespace Context
Public Class EHDIStageContext
    
    Public Sub New()
        ' Empty by design
    End Sub

    ''' <summary>
    ''' setProtocols passes the Stage_Desc and starting_stage columns in here, and the Guid becomes
    ''' StageCode.
    ''' </summary>
    Public Sub New(ByVal name As String, ByVal state As Guid)
        m_strStageName = name
        m_gidStageId = state
    End Sub

    Private m_gidStageId As Guid
    Public Property StageCode() As Guid
        Get
            Return m_gidStageId
        End Get
        Set(ByVal Value As Guid)
            m_gidStageId = Value
        End Set
    End Property

    Private m_strStageName As String
    Public Property StageName() As String
        Get
            Return m_strStageName
        End Get
        Set(ByVal Value As String)
            m_strStageName = Value
        End Set
    End Property
End Class

''' <summary>
''' Most members are usable only after Id, Settings and InitializeProtocolEngine have been set up in
''' that order.
''' </summary>
<Serializable()> _
Public Class FacilityContext

    Public Sub New()
        ' Emtpy by design
    End Sub

    Public Sub New(ByVal id As Guid, ByVal name As String)
        m_gidId = id
        m_strName = name
    End Sub

    Public Sub InitializeProtocolEngine(ByVal connect_string As String, ByVal current_user_name As String, ByVal db_timeout As Int16)
        'Only call once.
        If connect_string = "" OrElse m_gidId.Equals(System.Guid.Empty) Then Exit Sub
        m_connect = connect_string
        ' Each Try wraps failures in a plain Exception whose message ends with the original
        ' e.ToString(). The original is carried in that text, not as InnerException.
        Try
            ProtocolEngine = New BusinessLayer.BabyTransitions(connect_string, current_user_name, db_timeout)
        Catch e As Exception
            Throw(New Exception("SessionContext: Initialize-ProtocolEngine() - ProtocolEngine object was not correctly initialized!" & e.ToString()))
        End Try

        Try
            Dim set_not_found As Boolean = False
            'Get flag for including med_id from settings
            Dim MedIDFlag As String = m_settings.RequestSettingValue("Med_ID_On_Physician_Letters", Me.Id, Me.Id, Guid.Empty, Guid.Empty, set_not_found)
            ' Both lookups pass the facility id in the first two positions and share
            ' set_not_found, which is not checked. Only an exact "Y" counts as on.
            Dim PCInfoFlag As String = m_settings.RequestSettingValue("PC_Info_On_Physician_Letters", Me.Id, Me.Id, Guid.Empty, Guid.Empty, set_not_found)

            'Construct hashtable for flags for letter generator
            Dim LetterGenFlags As New Hashtable
            ' A flag is added only when it is "Y", so the letter generator sees no key at all for
            ' any other value.
            If MedIDFlag = "Y" Then LetterGenFlags.Add("Med_ID_On_Physician_Letters", MedIDFlag)
            If PCInfoFlag = "Y" Then LetterGenFlags.Add("PC_Info_On_Physician_Letters", PCInfoFlag)

            'Create the letter generator object
            m_LetterGen = New LetterGenerator(connect_string, m_gidId, current_user_name, db_timeout, LetterGenFlags)

            Dim rtfSetting As String = m_settings.RequestSettingValue("Use_MS_Word_for_Letters", Me.Id, Me.Id, Guid.Empty, Guid.Empty, set_not_found)
            ' "Y" turns RTFMode off. Any other value, including empty, turns it on.
            If rtfSetting = "Y" Then
                m_LetterGen.RTFMode = False
            Else
                m_LetterGen.RTFMode = True
            End If

            'Set the regeneration flag from settings
            If m_settings.RequestSettingValue("Allow_Letter_Regeneration", Me.Id, Me.Id, Guid.Empty, Guid.Empty, set_not_found) = "Y" Then
                m_LetterGen.AllowRegenerationOfOtherFacilityLetters = True
            Else
                m_LetterGen.AllowRegenerationOfOtherFacilityLetters = False
            End If

            'Set GenerateForIPBabies
            If m_settings.RequestSettingValue("Include_IP_Babies_in_Letters", Me.Id, Me.Id, Guid.Empty, Guid.Empty, set_not_found) = "Y" Then
                m_LetterGen.GenerateForIPBabies = True
            Else
                m_LetterGen.GenerateForIPBabies = False
            End If

            'Fine tune the margins from settings.
            ResetLetterMarginsFromSettings()

            ' Fills procExternalLinkSelect with g_or_f_id set to this facility's id, for use by
            ' FacilityExternalLinks.
            m_Exlinks = New ExternalLinksDataSet(connect_string, current_user_name, db_timeout)
            Dim hshParams As New Hashtable
            hshParams.Add("g_or_f_id", m_gidId)
            m_Exlinks.Fill(hshParams, "procExternalLinkSelect")

        Catch e As Exception
            Throw(New Exception("SessionContext: Initialize-ProtocolEngine() - LetterGenerator object was not correctly initialized!" & e.ToString()))
        End Try
    End Sub

    ''' <summary>
    ''' Reads four margin strings in inches, converts them through MarginDescription and applies
    ''' them to the letter generator. Any exception is swallowed, so the generator keeps whatever
    ''' margins it already had.
    ''' </summary>
    Private Sub ResetLetterMarginsFromSettings()
        Dim set_not_found As Boolean
        If m_LetterGen Is Nothing Then Exit Sub
        Try
            Dim left_letter_margin As String
            Dim right_letter_margin As String
            Dim top_letter_margin As String
            Dim bottom_letter_margin As String
            Dim LocalMarginObject As New Common.MarginDescription

            left_letter_margin = m_settings.RequestSettingValue("Left_Letter_Margin_(inches)", Me.Id, Me.Id, Guid.Empty, Guid.Empty, set_not_found)
            right_letter_margin = m_settings.RequestSettingValue("Right_Letter_Margin_(inches)", Me.Id, Me.Id, Guid.Empty, Guid.Empty, set_not_found)
            top_letter_margin = m_settings.RequestSettingValue("Top_Letter_Margin_(inches)", Me.Id, Me.Id, Guid.Empty, Guid.Empty, set_not_found)
            bottom_letter_margin = m_settings.RequestSettingValue("Bottom_Letter_Margin_(inches)", Me.Id, Me.Id, Guid.Empty, Guid.Empty, set_not_found)

            LocalMarginObject.SetMarginsFromStringsInInches(left_letter_margin, right_letter_margin, top_letter_margin, bottom_letter_margin)
            m_LetterGen.SetLetterMargins(LocalMarginObject)

        Catch ex As Exception
            'Missing margin setting, but this should not fire because these settings are initialized.
        End Try
    End Sub

    Public Function FacilityExternalLinks() As dsExternalLink.procExternalLinkSelectDataTable
        If m_Exlinks Is Nothing Then Throw New Exceptions.IllegalParameterException("External Links Object Not set up.  Missing call to InitPE.")
        Return m_Exlinks.procExternalLinkSelect
    End Function

    Private m_strName As String
    Private m_gidId As System.Guid
    ''' <summary>
    ''' Created up front with an empty Id, so CurrentProtocol never returns Nothing and
    ''' ProtocolCount stays 0 until setProtocols runs.
    ''' </summary>
    Private m_Protocol As ProtocolContext = New ProtocolContext
    Private m_settings As Settings
    Private m_doctors As DataSet
    Private m_audiologists As DataTable

    ''' <summary>
    ''' Assigned only by InitializeProtocolEngine.
    ''' </summary>
    Public ProtocolEngine As BabyTransitions

    Private m_LetterGen As LetterGenerator

    Private m_Exlinks As ExternalLinksDataSet

    Private m_connect As String

    Public AppointmentsToday As Int32 = 0
    Public Property LetterGen() As LetterGenerator
        Get
            Return m_LetterGen
        End Get
        Set(ByVal Value As LetterGenerator)
            m_LetterGen = Value
        End Set
    End Property

    ''' <summary>
    ''' A leading "*" marks a group. For example, "*North" gives True, while "North*" and "" give
    ''' False. A Nothing name throws on .Length.
    ''' </summary>
    Private Function FacilityNameIndicatesGroup(ByVal facility_name As String) As Boolean
        If facility_name.Length > 0 AndAlso facility_name.IndexOf("*") = 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Private m_LoadFolderCounts As Boolean = True
    'LoadFolderCounts - Property to track whether the triage list screen
    '   should calculate the folder by stage counts - default is ON
    ' HOWEVER - this is supposed to be set on the change to the audiologist folder
    '   or the non-checked non-audiologist folders.  It is normally left checked
    '   for speed in those cases.  This code could be enhanced to be smarter .  
    '   Being "paranoid" - always turning on.
    Public Property LoadFolderCounts() As Boolean
        Get
            Return m_LoadFolderCounts
        End Get
        Set(ByVal Value As Boolean)
            m_LoadFolderCounts = Value
        End Set
    End Property

    Public Function InstanceRepresentsAGroup() As Boolean
        Return FacilityNameIndicatesGroup(m_strName)
    End Function

    Public ReadOnly Property ProtocolCount() As Int16
        Get
            ' Reports 1 once setProtocols has stored a non-empty id, otherwise 0.
            If m_Protocol.Id.Equals(System.Guid.Empty) Then
                Return 0
            Else
                Return 1
            End If
        End Get
    End Property

    Public ReadOnly Property isset() As Boolean
        Get
            Return Not (m_gidId.Equals(Guid.Empty))
        End Get
    End Property

    Public ReadOnly Property CurrentProtocol() As ProtocolContext
        Get
            Return m_Protocol
        End Get
    End Property

    ''' <summary>
    ''' Uses only the first row of the first table, and leaves the protocol unchanged when there is
    ''' no table or no row. It updates m_Protocol in place, so anyone holding CurrentProtocol sees
    ''' the new values. The row needs the columns id, protocol_name, Stage_Desc, starting_stage,
    ''' State_Desc and starting_state.
    ''' </summary>
    Public Sub setProtocols(ByRef Protocols As DataSet)
        Dim indx As Int32 = 0
        If Protocols.Tables.Count = 0 OrElse Protocols.Tables(0).Rows.Count = 0 Then Exit Sub
        Dim row As DataRow = Protocols.Tables(0).Rows(indx)
        With m_Protocol
            ' The id is converted to Guid by late binding, so a DBNull value throws.
            .Id = row.Item("id")
            .Name = CType(row.Item("protocol_name"), String)
            .StartingEHDIStage = New EHDIStageContext(CType(row.Item("Stage_Desc"), String), row.Item("starting_stage"))
            .StartingProtocolState = New ProtocolStateContext(CType(row.Item("State_Desc"), String), row.Item("starting_state"))
        End With
    End Sub

    ''' <summary>
    ''' Does not touch this instance's state. It returns the first protocol row's id and
    ''' starting_state through the ByRef arguments, and throws when the facility has no protocols.
    ''' </summary>
    Public Sub ProtocolIDForFacility(ByVal connectstring As String, ByVal facility_id As System.Guid, _
    ByRef protocol_id As System.Guid, ByRef starting_state As Guid)

        Dim LoginBL As New BusinessLayer.Login(connectstring)
        Dim FacilityProtocols As DataSet = LoginBL.GetFacilityProtocols(facility_id)
        LoginBL = Nothing

        ' Assumes GetFacilityProtocols returns at least one table.
        If FacilityProtocols.Tables(0).Rows.Count > 0 Then
            protocol_id = FacilityProtocols.Tables(0).Rows(0).Item("id")
            starting_state = FacilityProtocols.Tables(0).Rows(0).Item("starting_state")
        Else
            Throw New BusinessLayer.Exceptions.IllegalParameterException("Protocol List was empty for facility id:" & facility_id.ToString)
        End If
    End Sub

    Public Property Name() As String
        Get
            Return m_strName
        End Get
        Set(ByVal Value As String)
            m_strName = Value
        End Set
    End Property

    Public Property Id() As System.Guid
        Get
            Return m_gidId
        End Get
        Set(ByVal Value As System.Guid)
            ' Settings are reloaded only if they were attached before Id is set. Assigning
            ' Settings afterwards does not trigger a load.
            m_gidId = Value
            If Not m_settings Is Nothing Then
                m_settings.LoadData()
            End If
        End Set
    End Property

    Public Property Settings() As Settings
        Get
            Return m_settings
        End Get
        Set(ByVal Value As Settings)
            m_settings = Value
        End Set
    End Property

    Public Property FacilityDoctors() As DataSet
        Get
            Return m_doctors
        End Get
        Set(ByVal Value As DataSet)
            m_doctors = Value
        End Set
    End Property

    Public Function FacilityAudiologists(ByVal refresh_from_db As Boolean) As DataTable
        ' Caches the table. It queries when the cache is empty or refresh_from_db is True, but
        ' only once m_connect has been set by InitializeProtocolEngine. Otherwise it returns the
        ' cached table, or Nothing.
        If m_audiologists Is Nothing OrElse refresh_from_db Then
            If m_connect <> "" Then
                Dim fa As New Facility(m_connect, "context-fa", 100)
                ' Uses a fixed system-use-type Guid with a timeout of 100 and keeps the first
                ' result table.
                m_audiologists = fa.PersonKnownToFacilityBySystemUseType(m_gidId, New Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59642")).Tables(0)
            End If
        End If
        Return m_audiologists
    End Function

    ''' <summary>
    ''' With no Settings, or for any setting that is missing or empty, the defaults are 1, 3 and 6
    ''' months. Lookups pass the facility id third and user_id fifth. Convert.ToInt16 turns "12"
    ''' into 12, but throws on non-numeric text or on values above 32767.
    ''' </summary>
    Public Sub LoadMilestoneNumbers(ByRef screened_by_months As Int32, ByRef loss_id_by_months As Int32, ByRef enrolled_by_months As Int32, ByVal user_id As System.Guid)

        If m_settings Is Nothing Then
            screened_by_months = 1
            loss_id_by_months = 3
            enrolled_by_months = 6
        Else
            Dim set_not_found As Boolean = False
            Dim result As String = String.Empty
            result = m_settings.RequestSettingValue("Screened_by_Age_(months)", Guid.Empty, m_gidId, Guid.Empty, user_id, set_not_found)
            If set_not_found OrElse result.Equals(String.Empty) Then
                screened_by_months = 1
            Else
                screened_by_months = Convert.ToInt16(result)
            End If
            result = m_settings.RequestSettingValue("Loss_ID_by_Age_(months)", Guid.Empty, m_gidId, Guid.Empty, user_id, set_not_found)
            If set_not_found OrElse result.Equals(String.Empty) Then
                loss_id_by_months = 3
            Else
                loss_id_by_months = Convert.ToInt16(result)
            End If
            result = m_settings.RequestSettingValue("Enrolled_by_Age_(months)", Guid.Empty, m_gidId, Guid.Empty, user_id, set_not_found)
            If set_not_found OrElse result.Equals(String.Empty) Then
                enrolled_by_months = 6
            Else
                enrolled_by_months = Convert.ToInt16(result)
            End If
        End If

    End Sub

End Class

''' <summary>
''' The second constructor stores its Guid argument as Id.
''' </summary>
Public Class ProtocolContext
    Public Sub New()
        'Empty by design
    End Sub
    Public Sub New(ByVal name As String, ByVal state As Guid)
        m_strProtocolName = name
        m_gidId = state
    End Sub
    Private m_gidId As Guid
    Public Property Id() As Guid
        Get
            Return m_gidId
        End Get
        Set(ByVal Value As Guid)
            m_gidId = Value
        End Set
    End Property

    Private m_strProtocolName As String
    Public Property Name() As String
        Get
            Return m_strProtocolName
        End Get
        Set(ByVal Value As String)
            m_strProtocolName = Value
        End Set
    End Property

    Private m_startingState As ProtocolStateContext
    Public Property StartingProtocolState() As ProtocolStateContext
        Get
            Return m_startingState
        End Get
        Set(ByVal Value As ProtocolStateContext)
            m_startingState = Value
        End Set
    End Property

    Private m_startingStage As EHDIStageContext
    Public Property StartingEHDIStage() As EHDIStageContext
        Get
            Return m_startingStage
        End Get
        Set(ByVal Value As EHDIStageContext)
            m_startingStage = Value
        End Set
    End Property
End Class

Public Class ProtocolStateContext

    Public Sub New()
        ' Emtpy by design
    End Sub

    ''' <summary>
    ''' The Guid argument becomes StateId. setProtocols passes State_Desc and starting_state in
    ''' here.
    ''' </summary>
    Public Sub New(ByVal name As String, ByVal state As Guid)
        m_strStateName = name
        m_gidStateId = state
    End Sub

    Private m_gidStateId As Guid
    Public Property StateId() As Guid
        Get
            Return m_gidStateId
        End Get
        Set(ByVal Value As Guid)
            m_gidStateId = Value
        End Set
    End Property

    Private m_strStateName As String
    Public Property StateName() As String
        Get
            Return m_strStateName
        End Get
        Set(ByVal Value As String)
            m_strStateName = Value
        End Set
    End Property
End Class

End Namespace
