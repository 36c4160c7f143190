''' <summary>
''' Typed list of ProtocolContext items that also remembers a current index. CurrentProtocol returns
''' the item at that index. It falls back to the first item when the index is invalid, and to
''' Nothing when the list is empty. Items can also be found or removed by Name.
''' </summary>
Public Class ProtocolCollection

    Inherits System.Collections.CollectionBase


    Private m_intCurrentProtocol As Integer = 0

    Public Property CurrentProtocolIndex() As Integer
        Get
            Return m_intCurrentProtocol
        End Get

        Set(ByVal Value As Integer)
            m_intCurrentProtocol = Value
        End Set

    End Property
    Public ReadOnly Property CurrentProtocol() As BusinessLayer.Context.ProtocolContext
        Get
            Try
                Return CType(List(m_intCurrentProtocol), BusinessLayer.Context.ProtocolContext)
            Catch ex As Exception

                Try
                    Return CType(List(0), BusinessLayer.Context.ProtocolContext)
                Catch ex2 As Exception

                    Return Nothing

                End Try

            End Try
        End Get
    End Property

    Public Sub Add(ByVal pc As BusinessLayer.Context.ProtocolContext)
        List.Add(pc)
    End Sub

    Public Sub Remove(ByVal idx As Integer)
        List.RemoveAt(idx)
    End Sub

    Public Sub Remove(ByVal key As String)
        Remove(IndexOf(key))
    End Sub


    Default Public ReadOnly Property Item(ByVal index As Integer) As BusinessLayer.Context.ProtocolContext
        Get
            Return CType(List(index), BusinessLayer.Context.ProtocolContext)
        End Get
    End Property

    ''' <summary>
    ''' Linear search on Name: the first match wins on duplicates, and -1 means none. Remove(key)
    ''' passes that -1 to RemoveAt, where it raises an out-of-range exception.
    ''' </summary>
    Public Function IndexOf(ByVal key As String) As Integer
        For i As Integer = 0 To List.Count - 1
            If CType(List(i), BusinessLayer.Context.ProtocolContext).Name = key Then Return i
        Next
        Return -1
    End Function


End Class
