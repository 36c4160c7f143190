' Holds data adapters keyed by table name and records the order they were added in a Collection,
' so callers can walk adapters by position and map an adapter back to its key.
Imports System.Data.SqlClient
Imports System.Data

Public Class DataAdapterCollection
   Inherits Hashtable

    Private m_Order As New Collection

    Public Overloads Sub Add(ByVal Key As Object, ByVal sda As IDbDataAdapter)

        MyBase.Add(Key, sda)
        m_Order.Add(Key)

    End Sub
    Public Overrides Sub Clear()
        MyBase.Clear()
        m_Order.Clear()
    End Sub
    Public Overloads Sub Remove(ByVal Key As Object)
        MyBase.Remove(Key)
        For t As Integer = 1 To m_Order.Count
            If Key = m_Order(t) Then
                m_Order.Remove(t)
                Exit For
            End If
        Next

    End Sub
    Default Public Shadows ReadOnly Property ItemAt(ByVal idx As Integer) As IDbDataAdapter
        Get
            ' idx is 0-based while the Collection is 1-based, so idx 0 reads the first key added.
            Return CType(MyBase.Item(m_Order(idx + 1)), IDbDataAdapter)
        End Get
    End Property

    Public Function Key(ByVal sda As IDbDataAdapter) As Object
        Dim itemKey As Object

        For Each itemKey In MyBase.Keys
            If MyBase.Item(itemKey) Is sda Then Return itemKey
        Next
        Return Nothing
    End Function

End Class
