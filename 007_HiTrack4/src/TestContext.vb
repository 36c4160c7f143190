''' <summary>
''' Holds a test's Guid Id; BabyContext sets it back to Guid.Empty whenever its isSet property
''' becomes False.
''' </summary>
Public Class TestContext

    Private m_gidTestId As Guid

    Public Sub New()

    End Sub

    Public Sub New(ByVal id As Guid)
        m_gidTestId = id
    End Sub

    Public Property Id() As Guid

        Get
            Return m_gidTestId
        End Get

        Set(ByVal Value As Guid)
            m_gidTestId = Value
        End Set

    End Property

End Class
