' Keeps merge-matcher DataSets keyed by view name; Add ignores any error, so a repeated name keeps
' the first matcher, and looking up an unknown name throws.
Imports Microsoft.VisualBasic

Public Class MergeMatchers
    Private colMatchers As New Collection
    Public Sub Add(ByVal dsMatcher As MergeMatcherDataSet, ByVal strFowViewName As String)
        Try
            colMatchers.Add(dsMatcher, strFowViewName)
        Catch ex As Exception
        End Try
    End Sub

    Default Public ReadOnly Property Item(ByVal strViewName As String) As MergeMatcherDataSet

        Get
            Return colMatchers(strViewName)
        End Get
    End Property

End Class
