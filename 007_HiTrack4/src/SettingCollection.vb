''' <summary>
''' A typed list of Setting. Item casts each entry back to Setting.
''' </summary>
Public Class SettingCollection

    Inherits System.Collections.CollectionBase

    Public Sub Add(ByVal CSetting As Setting)
        List.Add(CSetting)
    End Sub

    Public Sub Remove(ByVal idx As Integer)
        List.RemoveAt(idx)
    End Sub

    ''' <summary>
    ''' If no entry matches, IndexOf returns -1, and RemoveAt(-1) throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Public Sub Remove(ByVal key As String)
        Remove(IndexOf(key))
    End Sub


    Default Public ReadOnly Property Item(ByVal index As Integer) As Setting
        Get
            Return CType(List(index), Setting)
        End Get
    End Property

    ''' <summary>
    ''' Scans from index 0 and returns the first entry whose Name equals key, so among duplicate
    ''' names only the earliest is found.
    ''' </summary>
    Public Function IndexOf(ByVal key As String) As Integer
        For i As Integer = 0 To List.Count - 1
            If CType(List(i), Setting).Name = key Then Return i
        Next
        Return -1
    End Function


End Class
