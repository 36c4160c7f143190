''' <summary>
''' Site context whose Id always returns Guid.Empty and whose Name always returns String.Empty; it
''' holds no state.
''' </summary>
Public Class SiteContext

    Public Sub New()

    End Sub


    Public ReadOnly Property Id() As Guid

        Get
            Return Guid.Empty
        End Get

    End Property

    Public ReadOnly Property Name() As String

        Get
            Return String.Empty
        End Get

    End Property

End Class
