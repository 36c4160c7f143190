' Scores how well a merge row matches a candidate row, using the clue rows of the wrapped
' MergeMatcherDataSet. Each clue names a comparison function, the merge and candidate fields it
' reads, a precision and a weight. CalcMatchConfidence adds up the weighted 0/1 results of
' ClueFunction and stops early once HighConfidenceThreshold is reached. CreateHumanClue turns the
' same clues into readable text listing the fields that differ. The filter statistics members hand
' their work to the data set.
Option Strict On
Option Explicit On 

Imports HiTrack_4.BusinessLayer.DataAccess

Public Class MergeMatcher
    Private mdsMM As MergeMatcherDataSet
    Private mHighConfidenceThreshold As Single

    Public Sub New(ByVal mmMergeMatcherDataSet As MergeMatcherDataSet)
        mdsMM = mmMergeMatcherDataSet
        ' A threshold of 0 makes CalcMatchConfidence stop after the first clue unless that clue
        ' gives a negative score, so callers normally set HighConfidenceThreshold before scoring.
        mHighConfidenceThreshold = 0
    End Sub

    Public ReadOnly Property ViewFilters() As DsMergeMatcher.Merge_View_FilterDataTable
        Get
            Return mdsMM.Merge_View_Filter
        End Get
    End Property

    Public Sub ClearFilterCountStats()
        mdsMM.ClearFilterCountStats()
    End Sub

    Public Function CreateHumanClue(ByRef drwMerge As DataRow, ByRef drwCand As DataRow, ByVal intConfidence As Integer, ByVal intHighConfThres As Integer) As String

        Dim strHumanClue As String = ""
        Dim strCand As String = ""
        Dim strMerge As String = ""
        For Each drwClue As DsMergeMatcher.Match_ClueRow In mdsMM.Match_Clue.Rows
            Try
                ' A field named id, or any candidate value 36 characters long, is left out of the
                ' text.
                If drwClue.candidate_field.ToLower = "id" OrElse drwCand(drwClue.candidate_field).ToString.Length = 36 Then
                    '!!!!!!!!!!!!!!!!!!!!!!!!!
                    '!!! don't expose ID !!!!
                    '!!!!!!!!!!!!!!!!!!!!!!!!!
                    Continue For
                End If
                strCand = drwCand(drwClue.candidate_field).ToString.ToUpper
                strMerge = drwMerge(drwClue.merge_field).ToString.ToUpper
                ' Only fields whose upper-cased values differ are listed, and an empty candidate
                ' value is shown as [blank].
                If strCand <> strMerge Then
                    If strCand = "" Then
                        strCand = "[blank]"
                    End If
                    strHumanClue &= drwClue.candidate_field.Replace("_", " ") & ": " & strCand & " ,"
                End If
            Catch innerEx As Exception
            End Try
        Next drwClue

        ' Removes the midnight time part that date values pick up from ToString.
        strHumanClue = strHumanClue.Replace("12:00:00 AM", " ")

        ' The / operator returns a Double, so for example 45 / 60 gives 0.75, shown as about 75%
        ' by format P. A threshold of 0 gives infinity instead of an error.
        Dim fltClueConfidence As Single = CSng(intConfidence / intHighConfThres)
        strHumanClue &= " " & fltClueConfidence.ToString("P")

        ' Cutting at 200 characters can drop part of the percentage at the end.
        If strHumanClue.Length > 200 Then
            strHumanClue = strHumanClue.Substring(0, 200)
        End If

        Return strHumanClue

    End Function

    Public Property HighConfidenceThreshold() As Single
        Get
            Return mHighConfidenceThreshold
        End Get
        Set(ByVal value As Single)
            mHighConfidenceThreshold = value
        End Set
    End Property

    Public Function CalcMatchConfidence(ByRef drwMerge As DataRow, ByRef drwCand As DataRow) As Single

        Dim fltConfidence As Single = 0

        For Each drwClue As DsMergeMatcher.Match_ClueRow In mdsMM.Match_Clue.Rows
            Try
                ' Each clue adds its weight times 0 or 1. For example, with weights 30 and 20 and
                ' a threshold of 40, two matches give 30 and then 50, and the loop stops at 50.
                fltConfidence += ClueFunction(drwClue.clue_function, drwMerge(drwClue.merge_field), drwCand(drwClue.candidate_field), drwClue.clue_precision) * drwClue.weight
                If fltConfidence >= mHighConfidenceThreshold Then
                    Exit For
                End If
            Catch innerEx As Exception
            End Try
        Next drwClue

        Return fltConfidence

    End Function

    ''' <summary>
    ''' Returns 1 for a match and 0 otherwise. STREDITDIST, STRCHARCOMP and any unknown name fall
    ''' through the Select and return the Single default of 0.
    ''' </summary>
    Private Function ClueFunction(ByVal strClueFunctionName As String, ByRef objMergeValue As Object, ByRef objCandValue As Object, ByVal fltPrecision As Single) As Single

        ' A DBNull or empty-text value on either side scores 0.
        If objMergeValue Is Nothing Or objCandValue Is Nothing Or objCandValue.Equals(DBNull.Value) Or objMergeValue.Equals(DBNull.Value) Or _
            objMergeValue.ToString = "" Or objCandValue.ToString = "" Then

            Return 0

        End If

        Dim strCand, strMerge As String

        Select Case strClueFunctionName.ToUpper
            Case "STREQUAL"
                If objMergeValue.ToString.ToUpper = objCandValue.ToString.ToUpper Then
                    Return 1
                ElseIf fltPrecision > 0 AndAlso objMergeValue.ToString.Length >= fltPrecision AndAlso objCandValue.ToString.Length >= fltPrecision Then

                    If objMergeValue.ToString.ToUpper.Substring(0, CInt(fltPrecision)) = (objCandValue.ToString.ToUpper.Substring(0, CInt(fltPrecision))) Then
                        Return 1
                    Else
                        Return 0
                    End If
                Else
                    Return 0
                End If

            Case "STREDITDIST"

            Case "STRCHARCOMP"

            Case "DATEEQUAL", "DATEEQUALNT"
                If IsDate(objMergeValue) AndAlso IsDate(objCandValue) Then
                    ' 1900-01-01 in the merge value is treated as having no date.
                    If CDate(objMergeValue).Equals(New Date(1900, 1, 1)) Then
                        Return 0
                    ElseIf CDate(objMergeValue).Equals(CDate(objCandValue)) Then
                        Return 1
                    ElseIf CDate(objMergeValue).AddDays(fltPrecision).Equals(CDate(objCandValue)) Then
                        Return 1
                    ElseIf CDate(objMergeValue).AddDays(fltPrecision * -1).Equals(CDate(objCandValue)) Then
                        Return 1
                    ElseIf strClueFunctionName.ToUpper = "DATEEQUALNT" Then

                        If CDate(objMergeValue).Day = CDate(objCandValue).Day AndAlso _
                            CDate(objMergeValue).Month = CDate(objCandValue).Month AndAlso _
                            CDate(objMergeValue).Year = CDate(objCandValue).Year Then
                            Return 1
                        Else
                            Return 0
                        End If

                    Else
                        Return 0
                    End If
                Else
                    Return 0
                End If

            Case "STRCONTS"
                'objMergeValue Contains objCandValue
                If objMergeValue.ToString.ToUpper = objCandValue.ToString.ToUpper Then
                    Return 1
                ElseIf fltPrecision = 0 AndAlso objMergeValue.ToString.ToUpper.IndexOf(objCandValue.ToString.ToUpper) > -1 Then
                    Return 1
                ElseIf fltPrecision > 0 AndAlso objMergeValue.ToString.ToUpper.IndexOf(objCandValue.ToString.ToUpper.Substring(0, Math.Min(CInt(fltPrecision), objCandValue.ToString.Length)).Trim) > -1 Then
                    Return 1
                Else
                    Return 0
                End If

            ' Checks containment in both directions: merge contains candidate, or candidate
            ' contains merge.
            Case "STRCONTSE"
                If ClueFunction("STRCONTS", objMergeValue, objCandValue, fltPrecision) = 1 Then
                    Return 1
                ElseIf objMergeValue.ToString.ToUpper = objCandValue.ToString.ToUpper Then
                    Return 1
                ElseIf fltPrecision = 0 AndAlso objCandValue.ToString.ToUpper.IndexOf(objMergeValue.ToString.ToUpper) > -1 Then
                    Return 1
                ElseIf fltPrecision > 0 AndAlso objCandValue.ToString.ToUpper.IndexOf(objMergeValue.ToString.ToUpper.Substring(0, Math.Min(CInt(fltPrecision), objMergeValue.ToString.Length)).Trim) > -1 Then
                    Return 1
                Else
                    Return 0
                End If

            Case "INTEQUAL"
                If IsNumeric(objMergeValue) And IsNumeric(objCandValue) Then
                    ' CInt rounds, so "3.4" and "3" are counted as equal.
                    If CInt(objMergeValue) = CInt(objCandValue) Then
                        Return 1
                    Else
                        Return 0
                    End If
                Else
                    Return 0
                End If

            ' Lowercases both values and removes all non-alphanumeric characters before comparing,
            ' so "O'Brien" matches "obrien".
            Case "NOSYBEQ"
                Dim regSearch As String = "[^a-zA-Z0-9]"
                strCand = objCandValue.ToString.ToLower
                strMerge = objMergeValue.ToString.ToLower
                If System.Text.RegularExpressions.Regex.Replace(strCand, regSearch, "") = _
                    System.Text.RegularExpressions.Regex.Replace(strMerge, regSearch, "") Then
                    Return 1
                Else
                    Return 0
                End If
        End Select
    End Function

    Public Sub RecordRowCountForFilterMatchFound(ByVal filter_id As Integer, ByVal rowcount As Long)
        mdsMM.RecordRowCountForFilterMatchFound(filter_id, rowcount)
    End Sub

    ''' <summary>
    ''' Results come back through avg and tot, which the data set fills in.
    ''' </summary>
    Public Sub AverageRowCountForFilter(ByVal filter_id As Integer, ByRef avg As Single, ByRef tot As Long)
        mdsMM.AverageRowCountForFilter(filter_id, avg, tot)
    End Sub

End Class
