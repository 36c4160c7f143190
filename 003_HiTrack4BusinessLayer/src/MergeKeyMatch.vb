' Holds one key match between a subject key set and its matched key set for a given view id,
' optionally linked to a parent match so lookups and updates can walk up a chain. GetMatchedValue,
' FindParentMatchedValue, UpdateSubjectKeyValue and ClearAll each act on the current node first
' and then recurse into the parent. A view id of -1 marks an instance that holds no match, and
' ClearAll returns every node in the chain to that state.
Imports HiTrack_4.Common

Public Class MergeKeyMatch

    Private matchKS, subjectKS As Common.HTKeySet
    ''' <summary>
    ''' -1 is the marker that IsEmpty tests and that ClearAll restores.
    ''' </summary>
    Private view_id As Short
    Private parentMKM As MergeKeyMatch

    Public ReadOnly Property IsEmpty() As Boolean
        Get
            If view_id = -1 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property


    ''' <summary>
    ''' Creates an empty match: IsEmpty is True and both key sets stay Nothing.
    ''' </summary>
    Public Sub New()
        view_id = -1
    End Sub

    Public Sub New(ByVal subject As HTKeySet, ByVal match As HTKeySet, ByVal ViewID As Short)
        matchKS = match
        subjectKS = subject
        view_id = ViewID
    End Sub

    ''' <summary>
    ''' The parent is the next node searched when this node cannot answer a lookup or key update.
    ''' </summary>
    Public Sub New(ByRef parent As MergeKeyMatch, ByVal subject As HTKeySet, ByVal match As HTKeySet, ByVal ViewID As Short)

        Me.New(subject, match, ViewID)
        parentMKM = parent

    End Sub

    ''' <summary>
    ''' Copies both key sets when present but keeps the view id as is; the clone has no parent link,
    ''' because the three-argument constructor is used.
    ''' </summary>
    Public Function Copy() As MergeKeyMatch

        Dim mkmClone As New MergeKeyMatch(If(subjectKS IsNot Nothing, subjectKS.Copy, Nothing), If(matchKS IsNot Nothing, matchKS.Copy, Nothing), view_id)

        Return mkmClone

    End Function

    ''' <summary>
    ''' Clears this node and then every ancestor, so the whole chain ends up empty.
    ''' </summary>
    Public Sub ClearAll()
        matchKS = Nothing
        subjectKS = Nothing
        view_id = -1
        If parentMKM IsNot Nothing Then
            parentMKM.ClearAll()
        End If

    End Sub

    Public ReadOnly Property Subject() As Common.HTKeySet
        Get
            Return subjectKS
        End Get
    End Property

    Public ReadOnly Property Matched() As Common.HTKeySet
        Get
            Return matchKS
        End Get
    End Property

    Public ReadOnly Property ViewID() As Short
        Get
            Return view_id
        End Get
    End Property

    Public ReadOnly Property Parent() As MergeKeyMatch
        Get
            Return parentMKM
        End Get
    End Property

    ''' <summary>
    ''' Only a subject holding exactly one key is checked here. On a hit, it returns the first value
    ''' of the matched set. Otherwise the search moves up the parents, and the root returns False.
    ''' Found is set to Nothing only when a single-key subject misses at the root.
    ''' </summary>
    Public Function GetMatchedValue(ByVal LookFor As Object, ByVal intViewID As Short, ByRef Found As Object) As Boolean

        '-----------------------------------------------------------------------
        '//in most cases only used for single key match
        '//otherwise require specific view id know matched value needed upon request is for
        If Me.Subject IsNot Nothing AndAlso Me.Subject.KeyCount = 1 Then

            If Me.Subject.ContainsKeyValue(LookFor) Then
                Found = Me.Matched(0)
                Return True
            Else
                If parentMKM Is Nothing Then
                    Found = Nothing
                    Return False
                Else
                    Return parentMKM.GetMatchedValue(LookFor, intViewID, Found)
                End If
            End If
        Else
            If parentMKM Is Nothing Then
                Return False
            Else
                Return parentMKM.GetMatchedValue(LookFor, intViewID, Found)
            End If
        End If
        '-----------------------------------------------------------------------

    End Function

    ''' <summary>
    ''' Walks up the chain to the first node whose view id equals parent_view_id and reads the named
    ''' key from that node's matched set. DBNull.Value means no node in the chain carries that view
    ''' id.
    ''' </summary>
    Public Function FindParentMatchedValue(ByVal parent_view_id As Short, ByVal parent_key_name As String) As Object

        'parentmatchmatcher searches parents components recursively till reaching matched with parent component
        '  to extract parent's key value requested on behalf of change_pending's parent_key_name


        If parent_view_id = view_id Then
            Return Matched.ItemByKeyName(parent_key_name)

        ElseIf parentMKM IsNot Nothing Then
            Return parentMKM.FindParentMatchedValue(parent_view_id, parent_key_name)

        Else
            Return DBNull.Value
        End If

    End Function

    ''' <summary>
    ''' Changes the key only in the nearest node whose single-key subject contains OldKey, and then
    ''' stops. Nodes that do not match pass the request to their parent, and if no node matches,
    ''' nothing changes.
    ''' </summary>
    Public Sub UpdateSubjectKeyValue(ByVal OldKey As Object, ByVal NewKey As Object)
        If Me.Subject IsNot Nothing AndAlso Me.Subject.KeyCount = 1 Then
            If Me.Subject.ContainsKeyValue(OldKey) Then
                Me.Subject.ChangeKeyValue(OldKey, NewKey)
            Else
                If Not parentMKM Is Nothing Then
                    parentMKM.UpdateSubjectKeyValue(OldKey, NewKey)
                End If
            End If
        Else
            If Not parentMKM Is Nothing Then
                parentMKM.UpdateSubjectKeyValue(OldKey, NewKey)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The matched key set must be present. On an empty instance matchKS is Nothing, and the call
    ''' inside UpdateDataFields fails.
    ''' </summary>
    Public Sub UpdateDataFieldsToMatchedValues(ByRef dr As DataRow)
        UpdateDataFields(dr, matchKS)
    End Sub

    Private Sub UpdateDataFields(ByRef dr As DataRow, ByRef ks As Common.HTKeySet)
        ks.SetDataRowValues(dr)
    End Sub

    ''' <summary>
    ''' False when either key set is missing; otherwise the result is HTKeySet's own equality test.
    ''' </summary>
    Public Function MatchedToTheSame() As Boolean
        If matchKS Is Nothing OrElse subjectKS Is Nothing Then
            Return False
        Else
            Return matchKS.Equals(subjectKS)
        End If
    End Function

End Class
