''' <summary>
''' Defines ALL Exceptions for HiTrack, which should
''' be thrown by the Business Layer.
''' They derive from the business layer's own, so a catch of the business layer's type catches these too.
''' </summary>
Namespace Exceptions

    Public Class HiTrackException
        Inherits HiTrack_4.BusinessLayer.Exceptions.HiTrackException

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
        Inherits HiTrack_4.BusinessLayer.Exceptions.QueryTooComplex

        Public Sub New()
            MyBase.New()
            Me.Name = "QueryTooComplex"
        End Sub
    End Class

End Namespace
