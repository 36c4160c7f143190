''' <summary>
''' Holds the filter and display state of a baby list between requests: the state code and name, the
''' date range, the birth facility, the last loaded DataView with a flag asking for a reload, the
''' auto-filter and milestone modes, counts and saved advanced criteria. Nearly every member is a
''' plain get/set over a private field, so callers share the held objects rather than copies. Only
''' IsTrackingStatusList derives a value, by reading StateCode as a Guid.
''' </summary>
Public Class BabyListContext

    '------------------------------------------------------------------------
    '  Declarations
    '------------------------------------------------------------------------
#Region " Declarations "
    ''' <summary>
    ''' Starts as a new FacilityContext instead of Nothing, so BirthFacility can be read before any
    ''' facility is assigned.
    ''' </summary>
    Private m_BirthFacility As New BusinessLayer.Context.FacilityContext

    Private m_StateCode As String = String.Empty
    Private m_StateName As String = String.Empty
    ''' <summary>
    ''' Assigning Nothing to a DateTime gives DateTime.MinValue, so an unset StartDate or EndDate
    ''' reads as that value, never as null.
    ''' </summary>
    Private m_StartDate As DateTime = Nothing
    Private m_EndDate As DateTime = Nothing

    Private m_dvLastBabyList As New DataView
    Private m_bReloadBabyList As Boolean = True 'By default when BabyListContext is created, reload baby list is simply requested
    Private m_bAutoFilterMode As Boolean = False
    Private m_bMilestoneMode As Boolean = False

    ''' <summary>
    ''' This index and both counts start at -1, so a value that was never assigned stays distinct
    ''' from a count of zero.
    ''' </summary>
    Private m_MilestoneDDLIndex As Short = -1
    Private m_babyCount As Long = -1
    Private m_facilityCount As Long = -1

    ''' <summary>
    ''' The SavedAdvancedCriteria getter hands out this same ArrayList, so items added through it
    ''' are kept here.
    ''' </summary>
    Private m_colSavedAdvancedCriteria As New ArrayList

    ''' <summary>
    ''' Friend, so only code in the same assembly can create a context.
    ''' </summary>
    Friend Sub New()
    End Sub

#End Region

#Region " Properties "

    Public StateFolderDescription As String = ""

    Public Property BirthFacility() As BusinessLayer.Context.FacilityContext
        Get
            Return m_BirthFacility
        End Get
        Set(ByVal Value As BusinessLayer.Context.FacilityContext)
            m_BirthFacility = Value
        End Set
    End Property

    ''' <summary>
    ''' An empty StateCode gives False without parsing. Otherwise StateCode must hold Guid text,
    ''' since New Guid throws FormatException on anything else, and the answer comes from
    ''' Common.isStatusCode for that Guid.
    ''' </summary>
    Public ReadOnly Property IsTrackingStatusList() As Boolean
        Get
            If Not Me.m_StateCode.Equals(String.Empty) Then
                Dim gidState As New Guid(m_StateCode)
                Return Common.isStatusCode(gidState)
            Else
                Return False
            End If
        End Get
    End Property

    Public Property StateCode() As String
        Get
            Return m_StateCode
        End Get
        Set(ByVal Value As String)
            m_StateCode = Value
        End Set
    End Property

    Public Property StateName() As String
        Get
            Return m_StateName
        End Get
        Set(ByVal Value As String)
            m_StateName = Value
        End Set
    End Property

    Public Property StartDate() As DateTime
        Get
            Return m_StartDate
        End Get
        Set(ByVal Value As DateTime)
            m_StartDate = Value
        End Set
    End Property

    Public Property EndDate() As DateTime
        Get
            Return m_EndDate
        End Get
        Set(ByVal Value As DateTime)
            m_EndDate = Value
        End Set
    End Property


    Public Property MilestoneDDLIndex() As Short
        Get
            Return m_MilestoneDDLIndex
        End Get
        Set(ByVal Value As Short)
            m_MilestoneDDLIndex = Value
        End Set
    End Property

    Public Property BabyCount() As Long
        Get
            Return m_babyCount
        End Get
        Set(ByVal Value As Long)
            m_babyCount = Value
        End Set
    End Property

    Public Property FacilityCount() As Long
        Get
            Return m_facilityCount
        End Get
        Set(ByVal Value As Long)
            m_facilityCount = Value
        End Set
    End Property

    Public Property LastBabyList() As DataView
        Get
            Return m_dvLastBabyList
        End Get
        Set(ByVal Value As DataView)
            m_dvLastBabyList = Value
        End Set
    End Property

    Public Property ReloadBabyList() As Boolean
        Get
            Return m_bReloadBabyList
        End Get
        Set(ByVal Value As Boolean)
            m_bReloadBabyList = Value

        End Set
    End Property

    Public Property MilestoneMode() As Boolean
        Get
            Return m_bMilestoneMode
        End Get
        Set(ByVal Value As Boolean)
            m_bMilestoneMode = Value
        End Set
    End Property

    Public Property AutoFilterMode() As Boolean
        Get
            Return m_bAutoFilterMode
        End Get
        Set(ByVal Value As Boolean)
            m_bAutoFilterMode = Value
        End Set
    End Property

    Public Property SavedAdvancedCriteria() As ArrayList
        Get
            Return m_colSavedAdvancedCriteria
        End Get
        Set(ByVal Value As ArrayList)
            m_colSavedAdvancedCriteria = Value
        End Set
    End Property

#End Region


End Class
