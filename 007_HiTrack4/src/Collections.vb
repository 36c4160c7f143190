''' <summary>
''' Provides typed lists over CollectionBase for facility contexts, sites, access rights and groups,
''' plus the AccessRight id/name pair. Each list adds items of its own type, removes by position or
''' by name, indexes by position and finds a name with a linear scan that returns the first match.
''' Removing by name goes through that scan, so a name that appears twice loses only its first entry
''' per call.
''' </summary>
Public Class FacilityCollection
    Inherits System.Collections.CollectionBase

    Public Sub Add(ByVal facility As BusinessLayer.Context.FacilityContext)
        List.Add(facility)
    End Sub

    Public Sub Remove(ByVal idx As Integer)
        List.RemoveAt(idx)
    End Sub

    Public Sub Remove(ByVal key As String)
        ' IndexOf compares the key with the stored facilities' names. A key that is not found
        ' gives -1, and RemoveAt then throws ArgumentOutOfRangeException.
        Remove(IndexOf(key))
    End Sub

    Default Public ReadOnly Property Item(ByVal index As Integer) As BusinessLayer.Context.FacilityContext
        Get
            ' Only the upper bound is checked here. A negative index reaches List(index), which
            ' throws ArgumentOutOfRangeException instead of IllegalParameterException. Example:
            ' with 3 facilities, index 3 gives the message index=3 & count=3.
            If index < List.Count Then
                Return CType(List(index), BusinessLayer.Context.FacilityContext)
            Else
                Throw New BusinessLayer.Exceptions.IllegalParameterException("index is out of range for facility contexts! index=" & index.ToString() & " & count=" & List.Count.ToString())
            End If
        End Get
    End Property

    ''' <summary>
    ''' Compares each facility's Name with = and stops at the first hit; an empty list or no match
    ''' gives -1.
    ''' </summary>
    Public Function IndexOf(ByVal key As String) As Integer
        For i As Integer = 0 To List.Count - 1
            If CType(List(i), BusinessLayer.Context.FacilityContext).Name = key Then Return i
        Next
        Return -1
    End Function
End Class

Public Class SiteCollection
    Inherits System.Collections.CollectionBase

    Public Sub Add(ByVal site As SiteContext)
        List.Add(site)
    End Sub

    Public Sub Remove(ByVal idx As Integer)
        List.RemoveAt(idx)
    End Sub

    Public Sub Remove(ByVal key As String)
        ' A name that is not in the list makes IndexOf return -1, and RemoveAt(-1) then throws
        ' ArgumentOutOfRangeException.
        Remove(IndexOf(key))
    End Sub

    Default Public ReadOnly Property Item(ByVal index As Integer) As SiteContext
        Get
            ' No range check of its own: an index outside 0 to Count-1 throws from the underlying
            ' list.
            Return CType(List(index), SiteContext)
        End Get
    End Property

    Public Function IndexOf(ByVal key As String) As Integer
        For i As Integer = 0 To List.Count - 1
            If CType(List(i), SiteContext).Name = key Then Return i
        Next
        Return -1
    End Function
End Class

''' <summary>
''' Pairs a Guid id with a display name; the empty constructor leaves Id as Guid.Empty and Name as
''' Nothing.
''' </summary>
Public Class AccessRight
    Private m_gidId As Guid
    Private m_strName As String

    Public Sub New()
    End Sub

    Public Sub New(ByVal newId As Guid, ByVal newName As String)
        m_gidId = newId
        m_strName = newName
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

Public Class AccessRightCollection
    Inherits System.Collections.CollectionBase

    Public Sub Add(ByVal access_right As AccessRight)
        List.Add(access_right)
    End Sub

    Public Sub Remove(ByVal idx As Integer)
        List.RemoveAt(idx)
    End Sub

    ''' <summary>
    ''' Removes the first right whose Name matches and returns. With no match, List.IndexOf looks
    ''' for the string itself among the AccessRight items, finds none and gives -1, so RemoveAt
    ''' throws ArgumentOutOfRangeException.
    ''' </summary>
    Public Sub Remove(ByVal key As String)
        For i As Integer = 0 To List.Count - 1
            If CType(List(i), AccessRight).Name = key Then
                Remove(i)
                Return
            End If
        Next
        Remove(List.IndexOf(key))
    End Sub

    Default Public ReadOnly Property Item(ByVal index As Integer) As AccessRight
        Get
            Return CType(List(index), AccessRight)
        End Get
    End Property

    Public Function IndexOf(ByVal key As String) As Integer
        For i As Integer = 0 To List.Count - 1
            If CType(List(i), AccessRight).Name = key Then Return i
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Scans by Name and stops at the first hit; bFound starts False, so an empty list gives False.
    ''' </summary>
    Public Function Contains(ByVal name As String) As Boolean
        Dim bFound As Boolean
        For i As Integer = 0 To List.Count - 1
            If CType(List(i), AccessRight).Name = name Then
                bFound = True
                Exit For
            End If
        Next
        Return bFound
    End Function

    ''' <summary>
    ''' Same scan as the name overload, but it matches on Guid.Equals of the Id.
    ''' </summary>
    Public Function Contains(ByVal id As Guid) As Boolean
        Dim bFound As Boolean
        For i As Integer = 0 To List.Count - 1
            If CType(List(i), AccessRight).Id.Equals(id) Then
                bFound = True
                Exit For
            End If
        Next
        Return bFound
    End Function
End Class

Public Class GroupCollection
    Inherits System.Collections.CollectionBase

    Public Sub Add(ByVal newGroup As Group)
        List.Add(newGroup)
    End Sub

    Public Sub Remove(ByVal idx As Integer)
        List.RemoveAt(idx)
    End Sub

    Public Sub Remove(ByVal key As String)
        ' As in the other lists, an unknown name gives -1 and the removal throws
        ' ArgumentOutOfRangeException.
        Remove(IndexOf(key))
    End Sub

    Default Public ReadOnly Property Item(ByVal index As Integer) As Group
        Get
            Return CType(List(index), Group)
        End Get
    End Property

    Public Function IndexOf(ByVal key As String) As Integer
        For i As Integer = 0 To List.Count - 1
            If CType(List(i), Group).Name = key Then Return i
        Next
        Return -1
    End Function
End Class
