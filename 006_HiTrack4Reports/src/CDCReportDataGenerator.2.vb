Imports System.Data.SqlClient

Partial Public Class CDCReportDataGenerator

    ''' <summary>
    ''' Loads the hearing-loss part of the report from procCDCHearingLossType: HLP2 and the three
    ''' totals go into ds as they come. The ear counts by laterality, type and degree are laid out
    ''' as Hearing_Loss_Type, one row per laterality and ear with a column per type and degree, and
    ''' the counts used go to Hearing_Loss_Counts in that order. Every combination must be present
    ''' in the procedure's counts (InsertLossTypeReportRow takes the first match).
    ''' </summary>
    Private Sub GetHearingLossData(ByVal facilityID As System.Guid, ByVal start_date As DateTime, ByVal end_date As DateTime, ByVal IncludeFluctuating As Char, ByRef ds As dsCDC, ByVal user_id As System.Guid, ByVal homebirth_gorf_id As Guid)
        With SqlSelectCommand1.Parameters
            .Item("@g_or_f_Id").Value = facilityID
            .Item("@start_date").Value = start_date
            .Item("@end_date").Value = end_date
            .Item("@IncludeFluctuating").Value = IncludeFluctuating

            If user_id.Equals(System.Guid.Empty) Then
                .Item("@ht_user_id").Value = DBNull.Value
            Else
                .Item("@ht_user_id").Value = user_id
            End If

            If Not homebirth_gorf_id.Equals(System.Guid.Empty) Then
                .Item("@homebirth_gorf_id").Value = homebirth_gorf_id
            Else
                .Item("@homebirth_gorf_id").Value = DBNull.Value
            End If
        End With

        Dim dsLoss As New DataSet
        DaHearingLossType.Fill(dsLoss)
        Dim rawCounts As DataTable = dsLoss.Tables("Hearing_Loss_Counts")
        dsLoss.Tables.Remove(rawCounts)
        ds.Merge(dsLoss)

        ' Hearing_Loss_Type holds Laterality and Ear, then seven degree columns for each of the
        ' three types, in the order below.
        Dim lossTypes() As String = {StaticData.DispositionType.Sensorineural, StaticData.DispositionType.PermanentConductive, StaticData.DispositionType.Mixed}
        Dim degrees() As String = {StaticData.DegreeOfLoss.Slight, StaticData.DegreeOfLoss.Mild, StaticData.DegreeOfLoss.Moderate, _
                                   StaticData.DegreeOfLoss.Moderate_Severe, StaticData.DegreeOfLoss.Severe, StaticData.DegreeOfLoss.Profound, _
                                   StaticData.DegreeOfLoss.Undetermined}
        Dim rowKinds(,) As Object = {{LateralityTypes.Unilateral, EarDistinctionTypes.Left}, {LateralityTypes.Unilateral, EarDistinctionTypes.Right}, _
                                     {LateralityTypes.Bilateral, EarDistinctionTypes.NA}, {LateralityTypes.Unknown, EarDistinctionTypes.NA}}

        For kind As Integer = 0 To rowKinds.GetLength(0) - 1
            Dim laterality As String = rowKinds(kind, 0).ToString()
            Dim ear As String = rowKinds(kind, 1).ToString()
            Dim typeRow As dsCDC.Hearing_Loss_TypeRow = ds.Hearing_Loss_Type.NewHearing_Loss_TypeRow()
            typeRow.Laterality = laterality
            typeRow.Ear = ear
            For t As Integer = 0 To lossTypes.Length - 1
                For d As Integer = 0 To degrees.Length - 1
                    InsertLossTypeReportRow(rawCounts, ds.Hearing_Loss_Counts, laterality, New Guid(lossTypes(t)), degrees(d), "ear = '" & ear & "'")
                    typeRow(2 + t * degrees.Length + d) = CLng(ds.Hearing_Loss_Counts(ds.Hearing_Loss_Counts.Count - 1).n)
                Next
            Next
            ds.Hearing_Loss_Type.AddHearing_Loss_TypeRow(typeRow)
        Next
    End Sub

End Class
