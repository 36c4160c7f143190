''' <summary>
''' Pairs a person's Guid Id with its Name; SessionContext creates an empty one for each session.
''' </summary>
Public Class PersonContext

    ''' <summary>
    ''' The explicit Guid.Empty matches the Guid default, so an instance built without arguments
    ''' reports an Empty Id and a Nothing name.
    ''' </summary>
    Private m_gidPersonId As Guid = Guid.Empty
    Private m_strPersonName As String

    Public Sub New()

    End Sub

    Public Sub New(ByVal id As Guid, ByVal name As String)
        m_gidPersonId = id
        m_strPersonName = name
    End Sub

    Public Property Id() As Guid

        Get
            Return m_gidPersonId
        End Get

        Set(ByVal Value As Guid)
            m_gidPersonId = Value
        End Set

    End Property
    Public Property Name() As String

        Get
            Return m_strPersonName
        End Get

        Set(ByVal Value As String)
            m_strPersonName = Value
        End Set

    End Property

End Class
