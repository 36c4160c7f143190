''' <summary>
''' Holds one letter's Guid Id; the parameterless constructor leaves it Guid.Empty, the Guid
''' default.
''' </summary>
Public Class LetterContext

    Private m_gidId As Guid

    Public Sub New()

    End Sub


    Public Sub New(ByVal id As Guid)
        m_gidId = id
    End Sub

    Public Property Id() As Guid

        Get
            Return m_gidId
        End Get

        Set(ByVal Value As Guid)
            m_gidId = Value
        End Set

    End Property

End Class
