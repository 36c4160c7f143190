''' <summary>
''' Defines ALL Exceptions for HiTrack, which should
''' be thrown by the Business Layer.
''' </summary>
Public Class Exceptions

    Public Class HiTrackException
        Inherits Exception

        Private m_name As String

        Public Sub New()
            MyBase.New("Base HiTrackException.")
            Me.Name = "Base"
        End Sub

        Public Sub New(ByVal Message As String)
            MyBase.New(Message)
            Me.Name = "Base"
        End Sub

        Public Property Name() As String
            Get
                Return Me.m_name
            End Get
            Set(ByVal Value As String)
                Me.m_name = Value
            End Set
        End Property
    End Class

    Public Class QueryTooComplex
        Inherits HiTrackException

        Public Sub New()
            MyBase.New("Query Too Complex")
            Me.Name = "QueryTooComplex"
        End Sub
    End Class

End Class
