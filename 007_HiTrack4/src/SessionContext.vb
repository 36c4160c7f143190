' Per-session state: the current baby, user, protocol state, party, person, locator, letter,
' protocol, facility list and baby list, plus settings such as the database timeout. The
' constructor and field initializers give every context property a non-Nothing starting value.
' LogOut later blanks only the baby, user and protocol-state identifiers. IsLoggedIn reads the
' user Id that LogOut resets, and GetXML serializes the baby into an XML string. Assigning
' FacilityList rebuilds VisibleFacilityList, and RemoveFacility updates both the facility table
' and the user's facility collection.
Imports HiTrack_4.BusinessLayer.Context
Public Class SessionContext

    Private m_Baby As BabyContext
    Private m_User As UserContext

    Private m_Site As SiteContext
    Private m_State As ProtocolStateContext
    Private m_PersonContext As PersonContext
    Private m_PartyContext As PartyContext
    Private m_Locator As LocatorContext
    Private m_Letter As LetterContext
    ''' <summary>
    ''' Starts as an empty DataTable; replace it through FacilityList so that the visible view is
    ''' rebuilt.
    ''' </summary>
    Private m_FacilityList As New DataTable
    ''' <summary>
    ''' Starts as an empty DataView with no link to m_FacilityList; it filters the facility table
    ''' only after the FacilityList setter has run once.
    ''' </summary>
    Private m_VisibleFacilityList As New DataView
    Private m_Protocol As ProtocolContext
    Public CurrentModule As HTModule
    ' New Single Records Module Variables (BabyList)
    Private m_BabyList As New BabyListContext()
    Private m_FacilityContext As New FacilityContext
    Public Letter_Generator_BasePath As String
    ' This parameter states, whether the database is centralized. 
    ' Currently this bool is used in Centralized consent stage feature 
    ' If its true, more than one facility can be selected for a new baby in Public Health - Underserved
    ' After previous internal library replacement (from Ent lib to Message Queue) if an user selects
    ' more than one facility and submits it, a duplicate baby case triggers the application to crash.
    ' Bug ID 1161.
    Public Centralized_Database As Boolean = False

    ' Bug ID 1115
    ' This parameter is the boolean value that hold the information what facility to use as a key 
    ' when parsing letters. Birth or Current facility for non-transfered babies. FALSE (Default) is birth facility.
    ' There is new web.config key for it.
    Public Use_Current_Facility_For_Letters As Boolean = False
    ' Timeout - being sure to have default value for 60 seconds

    Public DatabaseTimeout As Short = 60
    ' True if description of all views should be added into Audit Log/View Records
    ' There is AppSetting in web.config for it
    Public Log_User_Views As Boolean = False


    ''' <summary>
    ''' The Baby comes from BabyContext's parameterless constructor, which leaves isSet False.
    ''' CurrentModule starts at BabyList.
    ''' </summary>
    Public Sub New()
        m_Baby = New BabyContext
        m_User = New UserContext
    
        m_Site = New SiteContext
        m_State = New ProtocolStateContext
        m_PersonContext = New PersonContext
        m_PartyContext = New PartyContext
        m_Locator = New LocatorContext()
        m_Letter = New LetterContext()
        m_Protocol = New ProtocolContext
        CurrentModule = HTModule.BabyList
    End Sub

    ''' <summary>
    ''' A user counts as logged in only while User.Id differs from Guid.Empty. A new UserContext and
    ''' LogOut both leave it Empty, so this returns False until an Id is assigned.
    ''' </summary>
    Public Function IsLoggedIn() As Boolean
        If Not m_User.Id.Equals(Guid.Empty) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Zero days left counts as expired, as does any negative value from Common.DaysTillExpiration.
    ''' </summary>
    Public Function UsageExpired() As Boolean
        If Common.DaysTillExpiration() <= 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Blanks identifiers only. The state, baby and user objects themselves are kept. Person,
    ''' Party, Locator, Letter, Protocol, the facility list, the baby list and the user's
    ''' facilities, groups and access rights are left as they were.
    ''' </summary>
    Public Sub LogOut()
        If Not IsNothing(m_State) Then
            m_State.StateId = Guid.Empty
            m_State.StateName = ""
        End If

        If Not IsNothing(m_Baby) Then
            m_Baby.Id = Guid.Empty
            m_Baby.Name = ""
            ' Setting isSet to False makes BabyContext also clear Id, Name, its protocol state,
            ' EHDI stage, test and recommended action ids, so the two lines above are repeated
            ' there.
            m_Baby.isSet = False
        End If

        If Not IsNothing(m_User) Then
            m_User.Id = Guid.Empty
            m_User.Name = ""
        End If

    End Sub

    ''' <summary>
    ''' Reads only Baby, so the output carries nothing about the user, facility or protocol. String
    ''' fields pass through SecurityElement.Escape, so characters such as &lt; and &amp; become
    ''' entities. Guid, Boolean and Date values are appended as their string text.
    ''' </summary>
    Public Function GetXML() As String
        Dim strSessionXML As New Text.StringBuilder()
        strSessionXML.Append("<BabyContext>")
        With strSessionXML
            .Append("<SessionContext>")
            .Append("<Members>")
            .Append("<Variable name =""isSet"" type=""Boolean"">")
            .Append("<Value>" & Baby.isSet)
            .Append("</Value>")
            .Append("</Variable>")
            .Append("<Variable name =""Name"" type=""String"">")
            .Append("<Value>" & System.Security.SecurityElement.Escape(Baby.Name))
            .Append("</Value>")
            .Append("</Variable>")
            .Append("<Variable name =""ID"" type=""Guid"">")
            .Append("<Value>" & Baby.Id.ToString)
            .Append("</Value>")
            .Append("</Variable>")
            .Append("<Variable name =""DOB"" type=""Date"">")
            ' Concatenating a Date gives its text in the current culture's format, so the same DOB
            ' can serialize differently under different regional settings.
            .Append("<Value>" & Baby.DOB)
            .Append("</Value>")
            .Append("</Variable>")
            .Append("<Context name =""ProtocolState"" type=""ProtocolStateContext"">")
            .Append("<Variable name =""StateId"" type=""Guid"">")
            .Append("<Value>" & Baby.ProtocolState.StateId.ToString)
            .Append("</Value>")
            .Append("</Variable>")
            .Append("<Variable name =""StateName"" type=""String"">")
            .Append("<Value>" & System.Security.SecurityElement.Escape(Baby.ProtocolState.StateName))
            .Append("</Value>")
            .Append("</Variable>")
            .Append("</Context>")
            .Append("<Context name =""EHDIStage"" type=""EHDIStageContext"">")
            .Append("<Variable name =""StageCode"" type=""Guid"">")
            .Append("<Value>" & Baby.EHDIStage.StageCode.ToString)
            .Append("</Value>")
            .Append("</Variable>")
            .Append("<Variable name =""StageName"" type=""String"">")
            .Append("<Value>" & System.Security.SecurityElement.Escape(Baby.EHDIStage.StageName))
            .Append("</Value>")
            .Append("</Variable>")
            .Append("</Context>")
            ' ADDED AUGUST 22, 2006
            .Append("<Context name =""TrackingStatus"" type=""TrackingStatusContext"">")
            .Append("<Variable name =""TrackingStatusCode"" type=""Guid"">")
            ' Reads Baby.TrackingStatus, which both BabyContext constructors create; if a caller
            ' assigns Nothing to it, this line throws.
            .Append("<Value>" & Baby.TrackingStatus.TrackingStatusCode.ToString)
            .Append("</Value>")
            .Append("</Variable>")
            .Append("<Variable name =""StatusDescription"" type=""String"">")
            .Append("<Value>" & System.Security.SecurityElement.Escape(Baby.TrackingStatus.StatusDescription))
            .Append("</Value>")
            .Append("</Variable>")
            .Append("</Context>")
            ' END TRACKING STATUS
            .Append("</Members>")
            .Append("</SessionContext>")
        End With
        strSessionXML.Append("</BabyContext>")

        Return strSessionXML.ToString
    End Function

    ''' <summary>
    ''' Assigning a new table rebuilds the visible view. Changing rows in the current table needs no
    ''' reassignment, because a DataView tracks its table's rows.
    ''' </summary>
    Public Property FacilityList() As DataTable

        Get
            Return m_FacilityList
        End Get

        Set(ByVal Value As DataTable)
            m_FacilityList = Value
            ReassignVisibleFacilities()
        End Set

    End Property

    Private Sub ReassignVisibleFacilities()
        ' Keeps current rows whose visibility column equals '1'; the row filter needs that column
        ' to exist in the table.
        m_VisibleFacilityList = New DataView(m_FacilityList, "visibility = '1'", "", DataViewRowState.CurrentRows)
    End Sub

    Public ReadOnly Property VisibleFacilityList() As DataView
        Get
            Return m_VisibleFacilityList
        End Get
    End Property


    ''' <summary>
    ''' Removes the row only when exactly one id matches; no match or duplicate ids leave the table
    ''' unchanged. The user's facility collection is still told to remove the facility either way.
    ''' The visible view follows the table because it sits on top of it.
    ''' </summary>
    Friend Sub RemoveFacility(ByVal facility_id As Guid)

        Dim drs() As DataRow = m_FacilityList.Select("id='" + facility_id.ToString + "'")

        If drs.Length = 1 Then
            m_FacilityList.Rows.Remove(drs(0))
        End If

        m_User.RemoveFacility(facility_id)

    End Sub

    Public Property Baby() As BabyContext
        Get
            Return m_Baby
        End Get

        Set(ByVal Value As BabyContext)
            ' The old BabyContext is only dropped, not reset, so any other reference to it keeps
            ' its values.
            If Not m_Baby Is Nothing Then
                m_Baby = Nothing
            End If
            m_Baby = Value
        End Set

    End Property

    Public Property User() As UserContext
        Get
            Return m_User
        End Get

        Set(ByVal Value As UserContext)
            If Not m_User Is Nothing Then
                m_User = Nothing
            End If
            m_User = Value
        End Set

    End Property
    Public Property Facility() As FacilityContext
        Get
            Return m_FacilityContext
        End Get

        Set(ByVal Value As FacilityContext)
            m_FacilityContext = Value
        End Set

    End Property

    Public Property Site() As SiteContext
        Get
            Return m_Site
        End Get

        Set(ByVal Value As SiteContext)
            ' Whichever branch runs, m_Site ends up as Value, so assigning Nothing clears the
            ' site.
            If Not Value Is Nothing Then
                m_Site = Nothing
            End If
            m_Site = Value
        End Set

    End Property

    ''' <summary>
    ''' This is a separate object from Baby.ProtocolState, since each constructor creates its own
    ''' instance. Changing one does not change the other unless a caller assigns the same object to
    ''' both.
    ''' </summary>
    Public Property ProtocolState() As ProtocolStateContext
        Get
            Return m_State
        End Get

        Set(ByVal Value As ProtocolStateContext)
            m_State = Value
        End Set

    End Property
    Public Property Protocol() As ProtocolContext
        Get
            Return m_Protocol
        End Get

        Set(ByVal Value As ProtocolContext)
            m_Protocol = Value
        End Set

    End Property

    Public Property Party() As PartyContext
        Get
            Return m_PartyContext
        End Get

        Set(ByVal Value As PartyContext)
            m_PartyContext = Value
        End Set

    End Property

    Public Property Person() As PersonContext
        Get
            Return m_PersonContext
        End Get

        Set(ByVal Value As PersonContext)
            m_PersonContext = Value
        End Set

    End Property
    ' Locator Info
    Public Property Locator() As LocatorContext
        Get
            Return m_Locator
        End Get

        Set(ByVal Value As LocatorContext)
            m_Locator = Value
        End Set

    End Property
    ' Letters Info
    Public Property Letter() As LetterContext
        Get
            Return m_Letter
        End Get

        Set(ByVal Value As LetterContext)
            m_Letter = Value
        End Set

    End Property
    ' Baby List Info
    Public Property BabyList() As BabyListContext
        Get
            Return m_BabyList
        End Get

        Set(ByVal Value As BabyListContext)
            m_BabyList = Value
        End Set

    End Property
End Class
