''' <summary>
''' Holds a group's Guid Id and Name. UserContext.SetGroups fills both from each row's facility_id
''' and facility_name columns. The parameterless constructor leaves Id as Guid.Empty and Name as
''' Nothing.
''' </summary>
Public Class Group

    Private m_gidId As Guid
    Private m_strName As String

    Public Sub New()

    End Sub

    Public Sub New(ByVal id As Guid, ByVal name As String)
        m_gidId = id
        m_strName = name
    End Sub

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
