''' <summary>
''' A recommended action's id and name. Templates stays Nothing unless set, and neither constructor
''' sets it.
''' </summary>
Public Class RecommendedActionContext

    Private m_gidId As Guid
    Private m_strName As String
    Private m_dsTemplates As DataSet

    ''' <summary>
    ''' The parameterless constructor leaves Id as Guid.Empty and Name as Nothing until the
    ''' properties are set.
    ''' </summary>
    Public Sub New()

    End Sub


    ''' <summary>
    ''' Stores the id and name exactly as passed, with no check for an empty Guid or a Nothing name.
    ''' </summary>
    Public Sub New(ByVal id As Guid, ByVal name As String)
        m_gidId = id
        m_strName = name
    End Sub

    ''' <summary>
    ''' Returns the same DataSet object that was assigned, so changes made through either reference
    ''' show in both.
    ''' </summary>
    Public Property Templates() As DataSet
        Get
            Return m_dsTemplates
        End Get

        Set(ByVal Value As DataSet)
            m_dsTemplates = Value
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


    Public Property Name() As String

        Get
            Return m_strName
        End Get

        Set(ByVal Value As String)
            m_strName = Value
        End Set

    End Property

End Class
