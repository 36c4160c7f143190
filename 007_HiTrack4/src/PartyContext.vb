''' <summary>
''' Pairs a party's Guid Id with its Name; SessionContext creates an empty one for each session.
''' </summary>
Public Class PartyContext

    ''' <summary>
    ''' The explicit Guid.Empty matches the Guid default, so an instance built without arguments
    ''' reports an Empty Id and a Nothing name.
    ''' </summary>
    Private m_gidPartyId As Guid = Guid.Empty
    Private m_strPartyName As String

    Public Sub New()

    End Sub

    Public Sub New(ByVal id As Guid, ByVal name As String)
        m_gidPartyId = id
        m_strPartyName = name
    End Sub

    Public Property Id() As Guid

        Get
            Return m_gidPartyId
        End Get

        Set(ByVal Value As Guid)
            m_gidPartyId = Value
        End Set

    End Property
    Public Property Name() As String

        Get
            Return m_strPartyName
        End Get

        Set(ByVal Value As String)
            m_strPartyName = Value
        End Set

    End Property

End Class
