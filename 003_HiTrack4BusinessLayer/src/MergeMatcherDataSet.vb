' Wraps the typed merge-matcher DataSet around a data-access object built for one view and
' facility. It also adds an in-memory FilterRowCounts table recording how many rows each filter
' returned on a match. RecordRowCountForFilterMatchFound appends to it, AverageRowCountForFilter
' summarises it per filter, and ClearFilterCountStats resets it between runs.
Imports HiTrack_4.BusinessLayer.DataAccess

Public Class MergeMatcherDataSet
    Inherits HiTrack_4.BusinessLayer.DataAccess.DsMergeMatcher
    Private m_DacMV As HiTrack_4.BusinessLayer.DataAccess.DacMergeMatcher

    Public Sub New(ByVal ConnectionString As String, ByVal intForView As Integer, ByVal gidFacility As Guid)
        m_DacMV = New HiTrack_4.BusinessLayer.DataAccess.DacMergeMatcher(intForView, ConnectionString, gidFacility)
        mFRC = New DataTable("FilterRowCounts")
        mFRC.Columns.Add("id", GetType(System.Int64))
        mFRC.Columns.Add("filter_id", GetType(System.Int32))
        mFRC.Columns.Add("count", GetType(System.Int64))
        ' Added to Tables so the statistics sit inside this DataSet next to the filled tables.
        Me.Tables.Add(mFRC)
    End Sub
    Public Overloads Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        m_DacMV.Fill(Me, Params, TableNames)
    End Sub
    Dim m_filterRowCountCalls As Integer = 0
    Dim mFRC As DataTable
    Public Sub RecordRowCountForFilterMatchFound(ByVal filter_id As Integer, ByVal rowcount As Long)
        ' The counter rises on every call, even past the cap, so only the first 1000 calls are
        ' stored and later ones are dropped. ClearFilterCountStats empties the rows and resets
        ' this counter.
        m_filterRowCountCalls = m_filterRowCountCalls + 1
        If m_filterRowCountCalls > 1000 Then
            Exit Sub
        End If
        Dim drFRC As DataRow = mFRC.NewRow
        ' id is the call number, from 1 to 1000.
        drFRC("id") = m_filterRowCountCalls
        drFRC("filter_id") = filter_id
        drFRC("count") = rowcount
        mFRC.Rows.Add(drFRC)
    End Sub
    Public Sub ClearFilterCountStats()
        mFRC.Clear()
        m_filterRowCountCalls = 0
    End Sub
    ''' <summary>
    ''' Sums the count column over the filter's rows and divides by their number: counts 10 and 25
    ''' give tot 35 and avg 17.5, and a filter with no rows gives 0 and 0.
    ''' </summary>
    Public Sub AverageRowCountForFilter(ByVal filter_id As Integer, ByRef avg As Single, ByRef tot As Long)
        tot = 0
        avg = 0
        Dim rows() As DataRow = mFRC.Select("filter_id=" & filter_id.ToString)
        If rows.Length > 0 Then

            For count As Integer = 0 To rows.Length - 1
                tot += rows(count).Item("count")
            Next
            avg = tot / rows.Length
        Else
            avg = 0
        End If
    End Sub
End Class
