' Moves audiogram data between a DataSet of tests and frequency measurements and two grids, fs for
' responses and fsnr for no-responses. Both grids are indexed by frequency row and symbol column,
' and both are mirrored into hidden fields. TestAndFrequency reads one test row and its
' measurements, places each level into a grid through setfsValues, optionally copies the rows, and
' ends by pushing both grids into the hidden fields. Saving goes the other way: createAudiogram
' inserts an event and an audiogram, then insertTestAndFrequencies turns each selected column of
' ss and the ffs/ffsnr grids into a test plus its frequency rows. getEar, getConduction and
' getMasked turn a column number back into its attributes for that step. EditAudiogram deletes an
' audiogram's frequencies, tests, event and audiogram, saves, and creates it again, while the
' import flag decides whether rows are saved to the data layer or only staged in the session
' DataSet.
Option Explicit On

Imports HiTrack_4.Common
Imports HiTrack_4.Constants
Imports HiTrack_4.BusinessLayer
Imports HiTrack_4.BusinessLayer.ScreeningContext
Imports HiTrack_4.DataLayer.DataConstants
Imports System.Drawing

Namespace Controls
    Partial Public Class CreateOrEditAudiogram
        Inherits System.Web.UI.UserControl

        ''' <summary>
        ''' Turns one measurement's ear, conduction and masking into a symbol column and writes
        ''' db_Level at row i. The value goes into fsnr when the description is "No Response" and
        ''' into fs when it is empty; any other description writes nothing. Columns for R and L are:
        ''' air unmasked 1 and 2, air masked 3 and 4, bone unmasked 5 and 6, bone masked 7 and 8, so
        ''' odd is R and even is L. Ear S uses 9 for bone and SYM_NUM for unmasked air. For example,
        ''' R, B, Y and "" with i = 3 set fs(3, 7).
        ''' </summary>
        Private Sub setfsValues(ByVal ear As String, ByVal conduction As String, ByVal masked As String, _
         ByVal Response_Type_desc As String, ByVal db_Level As Integer, ByVal i As Integer)
            ' An ear other than R, L or S, or a conduction other than A or B, matches no Case and
            ' leaves both grids unchanged.
            Select Case ear
                Case "R"
                    Select Case conduction
                        Case "A"
                            Select Case masked
                                Case "N"
                                    ' String.Equals compares ordinally and case-sensitively, so
                                    ' "no response" in another casing matches neither branch.
                                    If Response_Type_desc.Equals("No Response") Then
                                        fsnr(i, 1) = db_Level
                                    ElseIf Response_Type_desc.Equals("") Then
                                        fs(i, 1) = db_Level
                                    End If

                                Case "Y"
                                    If Response_Type_desc.Equals("No Response") Then
                                        fsnr(i, 3) = db_Level
                                    ElseIf Response_Type_desc.Equals("") Then
                                        fs(i, 3) = db_Level
                                    End If

                            End Select

                        Case "B"
                            Select Case masked
                                Case "N"
                                    If Response_Type_desc.Equals("No Response") Then
                                        fsnr(i, 5) = db_Level
                                    ElseIf Response_Type_desc.Equals("") Then
                                        fs(i, 5) = db_Level
                                    End If

                                Case "Y"
                                    If Response_Type_desc.Equals("No Response") Then
                                        fsnr(i, 7) = db_Level
                                    ElseIf Response_Type_desc.Equals("") Then
                                        fs(i, 7) = db_Level
                                    End If

                            End Select

                    End Select
                Case "L"
                    Select Case conduction
                        Case "A"
                            Select Case masked
                                Case "N"
                                    If Response_Type_desc.Equals("No Response") Then
                                        fsnr(i, 2) = db_Level
                                    ElseIf Response_Type_desc.Equals("") Then
                                        fs(i, 2) = db_Level
                                    End If

                                Case "Y"
                                    If Response_Type_desc.Equals("No Response") Then
                                        fsnr(i, 4) = db_Level
                                    ElseIf Response_Type_desc.Equals("") Then
                                        fs(i, 4) = db_Level
                                    End If

                            End Select

                        Case "B"
                            Select Case masked
                                Case "N"
                                    If Response_Type_desc.Equals("No Response") Then
                                        fsnr(i, 6) = db_Level
                                    ElseIf Response_Type_desc.Equals("") Then
                                        fs(i, 6) = db_Level
                                    End If

                                Case "Y"
                                    If Response_Type_desc.Equals("No Response") Then
                                        fsnr(i, 8) = db_Level
                                    ElseIf Response_Type_desc.Equals("") Then
                                        fs(i, 8) = db_Level
                                    End If

                            End Select

                    End Select
                Case "S"
                    Select Case conduction
                        Case "A"
                            ' Only unmasked air readings for ear S are stored; a masked one
                            ' matches no Case and is dropped.
                            Select Case masked
                                Case "N"
                                    If Response_Type_desc.Equals("No Response") Then
                                        fsnr(i, SYM_NUM) = db_Level
                                    ElseIf Response_Type_desc.Equals("") Then
                                        fs(i, SYM_NUM) = db_Level
                                    End If

                            End Select
                        ' Bone readings for ear S ignore masked, so masked and unmasked both land
                        ' in column 9, and a later one overwrites an earlier one in the same row.
                        Case "B"
                            If Response_Type_desc.Equals("No Response") Then
                                fsnr(i, 9) = db_Level
                            ElseIf Response_Type_desc.Equals("") Then
                                fs(i, 9) = db_Level
                            End If


                    End Select
            End Select
        End Sub

        ''' <summary>
        ''' Loads the test at test_index in procTestListForBaby into the fs/fsnr grids, together
        ''' with every row of procFrequencyMeasurementListForBaby whose test_id matches it, then
        ''' refreshes the hidden fields. With AddNewRow set, the test and each of its measurements
        ''' are also copied through AddTestRow and AddFrequencyRow, and the copies point at the id
        ''' that AddTestRow returns. With import set, the response description comes from
        ''' db_Level_qualifier instead of Response_Type_desc.
        ''' </summary>
        Private Sub TestAndFrequency(ByVal dsEventTestFreq As DataSet, ByVal test_index As Integer, ByVal import As Boolean, ByVal AddNewRow As Boolean)
            Dim test_id As Guid
            Dim test As Guid
            Dim new_test_id As Guid
            Dim tmp_ear, tmp_conduction As String
            Dim test_type As Guid
            ' Declared outside the loop. In import mode, a row whose qualifier matches neither
            ' Guid below keeps the description of the previous matching row, or String.Empty if it
            ' is the first.
            Dim response_type_desc As String = String.Empty
            Dim event_id As Guid = dsEventTestFreq.Tables("procTestListForBaby").Rows(test_index)("event_id")
            ' Records the event as the current audiogram; DeleteFrequenciesAndTests, and
            ' getEventId in edit mode, read this session value back.
            Session("audiogram_id") = event_id
            test = dsEventTestFreq.Tables("procTestListForBaby").Rows(test_index)("test_id")
            tmp_ear = dsEventTestFreq.Tables("procTestListForBaby").Rows(test_index)("ear")
            tmp_conduction = dsEventTestFreq.Tables("procTestListForBaby").Rows(test_index)("conduction")
            test_type = dsEventTestFreq.Tables("procTestListForBaby").Rows(test_index)("test_type")
            ' A null result is handed to AddTestRow as Guid.Empty.
            If Not dsEventTestFreq.Tables("procTestListForBaby").Rows(test_index).IsNull("result") Then
                test_id = dsEventTestFreq.Tables("procTestListForBaby").Rows(test_index)("result")
            Else
                test_id = Guid.Empty
            End If
            If AddNewRow Then
                'A) need to add a new row into the ss array; B) the EventTestFrequency table
                new_test_id = AddTestRow(tmp_ear, tmp_conduction, test_type, test_id)
            End If
            ' The measurement table holds rows for every test in the DataSet, so the loop scans
            ' all of it and filters on test_id.
            Dim num_rows As Integer = dsEventTestFreq.Tables("procFrequencyMeasurementListForBaby").Rows.Count()
            Dim frequency As Integer
            Dim i As Integer
            Dim db_Level_ As String
            Dim db_Level_qualifier As Guid
            Dim frequency_type As String
            For i = 0 To num_rows - 1
                If dsEventTestFreq.Tables("procFrequencyMeasurementListForBaby").Rows(i)("test_id").Equals(test) Then
                    ' A null frequency becomes 0. It reaches the grid only if some freq_values
                    ' entry equals 0, but it is still copied when AddNewRow is set.
                    If Not dsEventTestFreq.Tables("procFrequencyMeasurementListForBaby").Rows(i).IsNull("frequency") Then
                        frequency = dsEventTestFreq.Tables("procFrequencyMeasurementListForBaby").Rows(i)("frequency")
                    Else
                        frequency = 0
                    End If
                    Dim masked As String
                    masked = dsEventTestFreq.Tables("procFrequencyMeasurementListForBaby").Rows(i)("masked")
                    If Not import Then ' no responses will come from Inteli-audiogram --> keep this field empty
                        ' The grids take "" for a response, whose stored description is "Response".
                        response_type_desc = If(dsEventTestFreq.Tables("procFrequencyMeasurementListForBaby").Rows(i)("Response_Type_desc").ToString = "No Response", "No Response", "")
                    Else
                        ' The first qualifier Guid maps to an empty description (a response) and
                        ' the second to "No Response", the same two values the non-import branch
                        ' produces.
                        If dsEventTestFreq.Tables("procFrequencyMeasurementListForBaby").Rows(i)("db_Level_qualifier").Equals(New Guid("00CABBBB-FA1C-4398-9230-045D3CE59601")) Then
                            response_type_desc = ""
                        End If
                        If dsEventTestFreq.Tables("procFrequencyMeasurementListForBaby").Rows(i)("db_Level_qualifier").Equals(New Guid("00CABBBB-FA1C-4398-9230-045D3CE59602")) Then
                            response_type_desc = "No Response"
                        End If
                    End If
                    ' A null level becomes 0. db_Level_ is a String, so the level travels as text
                    ' and is converted back to Integer when passed to setfsValues.
                    If Not dsEventTestFreq.Tables("procFrequencyMeasurementListForBaby").Rows(i).IsNull("db_Level") Then
                        db_Level_ = dsEventTestFreq.Tables("procFrequencyMeasurementListForBaby").Rows(i)("db_Level")
                    Else
                        db_Level_ = 0
                    End If
                    If AddNewRow Then
                        'add a new row into the ss array for each frequency_no
                        frequency_type = dsEventTestFreq.Tables("procFrequencyMeasurementListForBaby").Rows(i)("frequency_type")
                        db_Level_qualifier = dsEventTestFreq.Tables("procFrequencyMeasurementListForBaby").Rows(i)("db_Level_qualifier")
                        AddFrequencyRow(new_test_id, frequency, masked, frequency_type, db_Level_, db_Level_qualifier, response_type_desc)
                    End If
                    Dim j As Integer
                    ' freq_values is searched from index 0 to SYM_NUM, and a match at index j is
                    ' written to grid row j + 1 because the grids start at row 1. For example, a
                    ' frequency equal to freq_values(0) goes to row 1. Every matching index is
                    ' written, not just the first.
                    For j = 0 To SYM_NUM
                        If freq_values(j).Equals(frequency) Then
                            setfsValues(tmp_ear, tmp_conduction, masked, response_type_desc, db_Level_, j + 1)
                        End If
                    Next
                End If

            Next
            ' Runs once per test, so after several calls the hidden fields hold the combined grid
            ' of every test loaded so far.
            setHiddenVariables()
        End Sub

        ''' <summary>
        ''' Copies both grids into hidden fields named f&lt;row&gt;s&lt;column&gt;, with an nr
        ''' suffix for fsnr. It covers rows 1 to 9, SYM_NUM and FRE_NUM, and columns 1 to 9 and
        ''' SYM_NUM. Row 10 and column 10 in the names are read from index SYM_NUM and row 11 from
        ''' FRE_NUM, so the field names stay fixed while the grid positions come from the constants.
        ''' </summary>
        Private Sub setHiddenVariables()
            f1s1.Value = fs(1, 1)
            f2s1.Value = fs(2, 1)
            f3s1.Value = fs(3, 1)
            f4s1.Value = fs(4, 1)
            f5s1.Value = fs(5, 1)
            f6s1.Value = fs(6, 1)
            f7s1.Value = fs(7, 1)
            f8s1.Value = fs(8, 1)
            f9s1.Value = fs(9, 1)
            f10s1.Value = fs(SYM_NUM, 1)
            f11s1.Value = fs(FRE_NUM, 1)

            f1s2.Value = fs(1, 2)
            f2s2.Value = fs(2, 2)
            f3s2.Value = fs(3, 2)
            f4s2.Value = fs(4, 2)
            f5s2.Value = fs(5, 2)
            f6s2.Value = fs(6, 2)
            f7s2.Value = fs(7, 2)
            f8s2.Value = fs(8, 2)
            f9s2.Value = fs(9, 2)
            f10s2.Value = fs(SYM_NUM, 2)
            f11s2.Value = fs(FRE_NUM, 2)

            f1s3.Value = fs(1, 3)
            f2s3.Value = fs(2, 3)
            f3s3.Value = fs(3, 3)
            f4s3.Value = fs(4, 3)
            f5s3.Value = fs(5, 3)
            f6s3.Value = fs(6, 3)
            f7s3.Value = fs(7, 3)
            f8s3.Value = fs(8, 3)
            f9s3.Value = fs(9, 3)
            f10s3.Value = fs(SYM_NUM, 3)
            f11s3.Value = fs(FRE_NUM, 3)

            f1s4.Value = fs(1, 4)
            f2s4.Value = fs(2, 4)
            f3s4.Value = fs(3, 4)
            f4s4.Value = fs(4, 4)
            f5s4.Value = fs(5, 4)
            f6s4.Value = fs(6, 4)
            f7s4.Value = fs(7, 4)
            f8s4.Value = fs(8, 4)
            f9s4.Value = fs(9, 4)
            f10s4.Value = fs(SYM_NUM, 4)
            f11s4.Value = fs(FRE_NUM, 4)

            f1s5.Value = fs(1, 5)
            f2s5.Value = fs(2, 5)
            f3s5.Value = fs(3, 5)
            f4s5.Value = fs(4, 5)
            f5s5.Value = fs(5, 5)
            f6s5.Value = fs(6, 5)
            f7s5.Value = fs(7, 5)
            f8s5.Value = fs(8, 5)
            f9s5.Value = fs(9, 5)
            f10s5.Value = fs(SYM_NUM, 5)
            f11s5.Value = fs(FRE_NUM, 5)

            f1s6.Value = fs(1, 6)
            f2s6.Value = fs(2, 6)
            f3s6.Value = fs(3, 6)
            f4s6.Value = fs(4, 6)
            f5s6.Value = fs(5, 6)
            f6s6.Value = fs(6, 6)
            f7s6.Value = fs(7, 6)
            f8s6.Value = fs(8, 6)
            f9s6.Value = fs(9, 6)
            f10s6.Value = fs(SYM_NUM, 6)
            f11s6.Value = fs(FRE_NUM, 6)

            f1s7.Value = fs(1, 7)
            f2s7.Value = fs(2, 7)
            f3s7.Value = fs(3, 7)
            f4s7.Value = fs(4, 7)
            f5s7.Value = fs(5, 7)
            f6s7.Value = fs(6, 7)
            f7s7.Value = fs(7, 7)
            f8s7.Value = fs(8, 7)
            f9s7.Value = fs(9, 7)
            f10s7.Value = fs(SYM_NUM, 7)
            f11s7.Value = fs(FRE_NUM, 7)

            f1s8.Value = fs(1, 8)
            f2s8.Value = fs(2, 8)
            f3s8.Value = fs(3, 8)
            f4s8.Value = fs(4, 8)
            f5s8.Value = fs(5, 8)
            f6s8.Value = fs(6, 8)
            f7s8.Value = fs(7, 8)
            f8s8.Value = fs(8, 8)
            f9s8.Value = fs(9, 8)
            f10s8.Value = fs(SYM_NUM, 8)
            f11s8.Value = fs(FRE_NUM, 8)

            f1s9.Value = fs(1, 9)
            f2s9.Value = fs(2, 9)
            f3s9.Value = fs(3, 9)
            f4s9.Value = fs(4, 9)
            f5s9.Value = fs(5, 9)
            f6s9.Value = fs(6, 9)
            f7s9.Value = fs(7, 9)
            f8s9.Value = fs(8, 9)
            f9s9.Value = fs(9, 9)
            f10s9.Value = fs(SYM_NUM, 9)
            f11s9.Value = fs(FRE_NUM, 9)

            f1s10.Value = fs(1, SYM_NUM)
            f2s10.Value = fs(2, SYM_NUM)
            f3s10.Value = fs(3, SYM_NUM)
            f4s10.Value = fs(4, SYM_NUM)
            f5s10.Value = fs(5, SYM_NUM)
            f6s10.Value = fs(6, SYM_NUM)
            f7s10.Value = fs(7, SYM_NUM)
            f8s10.Value = fs(8, SYM_NUM)
            f9s10.Value = fs(9, SYM_NUM)
            f10s10.Value = fs(SYM_NUM, SYM_NUM)
            f11s10.Value = fs(FRE_NUM, SYM_NUM)

            ' Same layout for the no-response grid; a cell can be filled in fs, in fsnr, or in
            ' both when both kinds of reading exist for it.
            f1s1nr.Value = fsnr(1, 1)
            f2s1nr.Value = fsnr(2, 1)
            f3s1nr.Value = fsnr(3, 1)
            f4s1nr.Value = fsnr(4, 1)
            f5s1nr.Value = fsnr(5, 1)
            f6s1nr.Value = fsnr(6, 1)
            f7s1nr.Value = fsnr(7, 1)
            f8s1nr.Value = fsnr(8, 1)
            f9s1nr.Value = fsnr(9, 1)
            f10s1nr.Value = fsnr(SYM_NUM, 1)
            f11s1nr.Value = fsnr(FRE_NUM, 1)

            f1s2nr.Value = fsnr(1, 2)
            f2s2nr.Value = fsnr(2, 2)
            f3s2nr.Value = fsnr(3, 2)
            f4s2nr.Value = fsnr(4, 2)
            f5s2nr.Value = fsnr(5, 2)
            f6s2nr.Value = fsnr(6, 2)
            f7s2nr.Value = fsnr(7, 2)
            f8s2nr.Value = fsnr(8, 2)
            f9s2nr.Value = fsnr(9, 2)
            f10s2nr.Value = fsnr(SYM_NUM, 2)
            f11s2nr.Value = fsnr(FRE_NUM, 2)

            f1s3nr.Value = fsnr(1, 3)
            f2s3nr.Value = fsnr(2, 3)
            f3s3nr.Value = fsnr(3, 3)
            f4s3nr.Value = fsnr(4, 3)
            f5s3nr.Value = fsnr(5, 3)
            f6s3nr.Value = fsnr(6, 3)
            f7s3nr.Value = fsnr(7, 3)
            f8s3nr.Value = fsnr(8, 3)
            f9s3nr.Value = fsnr(9, 3)
            f10s3nr.Value = fsnr(SYM_NUM, 3)
            f11s3nr.Value = fsnr(FRE_NUM, 3)

            f1s4nr.Value = fsnr(1, 4)
            f2s4nr.Value = fsnr(2, 4)
            f3s4nr.Value = fsnr(3, 4)
            f4s4nr.Value = fsnr(4, 4)
            f5s4nr.Value = fsnr(5, 4)
            f6s4nr.Value = fsnr(6, 4)
            f7s4nr.Value = fsnr(7, 4)
            f8s4nr.Value = fsnr(8, 4)
            f9s4nr.Value = fsnr(9, 4)
            f10s4nr.Value = fsnr(SYM_NUM, 4)
            f11s4nr.Value = fsnr(FRE_NUM, 4)

            f1s5nr.Value = fsnr(1, 5)
            f2s5nr.Value = fsnr(2, 5)
            f3s5nr.Value = fsnr(3, 5)
            f4s5nr.Value = fsnr(4, 5)
            f5s5nr.Value = fsnr(5, 5)
            f6s5nr.Value = fsnr(6, 5)
            f7s5nr.Value = fsnr(7, 5)
            f8s5nr.Value = fsnr(8, 5)
            f9s5nr.Value = fsnr(9, 5)
            f10s5nr.Value = fsnr(SYM_NUM, 5)
            f11s5nr.Value = fsnr(FRE_NUM, 5)

            f1s6nr.Value = fsnr(1, 6)
            f2s6nr.Value = fsnr(2, 6)
            f3s6nr.Value = fsnr(3, 6)
            f4s6nr.Value = fsnr(4, 6)
            f5s6nr.Value = fsnr(5, 6)
            f6s6nr.Value = fsnr(6, 6)
            f7s6nr.Value = fsnr(7, 6)
            f8s6nr.Value = fsnr(8, 6)
            f9s6nr.Value = fsnr(9, 6)
            f10s6nr.Value = fsnr(SYM_NUM, 6)
            f11s6nr.Value = fsnr(FRE_NUM, 6)

            f1s7nr.Value = fsnr(1, 7)
            f2s7nr.Value = fsnr(2, 7)
            f3s7nr.Value = fsnr(3, 7)
            f4s7nr.Value = fsnr(4, 7)
            f5s7nr.Value = fsnr(5, 7)
            f6s7nr.Value = fsnr(6, 7)
            f7s7nr.Value = fsnr(7, 7)
            f8s7nr.Value = fsnr(8, 7)
            f9s7nr.Value = fsnr(9, 7)
            f10s7nr.Value = fsnr(SYM_NUM, 7)
            f11s7nr.Value = fsnr(FRE_NUM, 7)

            f1s8nr.Value = fsnr(1, 8)
            f2s8nr.Value = fsnr(2, 8)
            f3s8nr.Value = fsnr(3, 8)
            f4s8nr.Value = fsnr(4, 8)
            f5s8nr.Value = fsnr(5, 8)
            f6s8nr.Value = fsnr(6, 8)
            f7s8nr.Value = fsnr(7, 8)
            f8s8nr.Value = fsnr(8, 8)
            f9s8nr.Value = fsnr(9, 8)
            f10s8nr.Value = fsnr(SYM_NUM, 8)
            f11s8nr.Value = fsnr(FRE_NUM, 8)

            f1s9nr.Value = fsnr(1, 9)
            f2s9nr.Value = fsnr(2, 9)
            f3s9nr.Value = fsnr(3, 9)
            f4s9nr.Value = fsnr(4, 9)
            f5s9nr.Value = fsnr(5, 9)
            f6s9nr.Value = fsnr(6, 9)
            f7s9nr.Value = fsnr(7, 9)
            f8s9nr.Value = fsnr(8, 9)
            f9s9nr.Value = fsnr(9, 9)
            f10s9nr.Value = fsnr(SYM_NUM, 9)
            f11s9nr.Value = fsnr(FRE_NUM, 9)

            f1s10nr.Value = fsnr(1, SYM_NUM)
            f2s10nr.Value = fsnr(2, SYM_NUM)
            f3s10nr.Value = fsnr(3, SYM_NUM)
            f4s10nr.Value = fsnr(4, SYM_NUM)
            f5s10nr.Value = fsnr(5, SYM_NUM)
            f6s10nr.Value = fsnr(6, SYM_NUM)
            f7s10nr.Value = fsnr(7, SYM_NUM)
            f8s10nr.Value = fsnr(8, SYM_NUM)
            f9s10nr.Value = fsnr(9, SYM_NUM)
            f10s10nr.Value = fsnr(SYM_NUM, SYM_NUM)
            f11s10nr.Value = fsnr(FRE_NUM, SYM_NUM)

        End Sub

        ''' <summary>
        ''' Reverses the column layout of setfsValues: columns 1 to 4 and SYM_NUM are air ("A"), and
        ''' columns above 4 and below SYM_NUM are bone ("B"), so 6 gives "B". And binds tighter than
        ''' Or, so the first test reads (i &gt; 0 And i &lt; 5) Or i = SYM_NUM.
        ''' </summary>
        Private Function getConduction(ByVal i As Integer) As Char
            If i > 0 And i < 5 Or i = SYM_NUM Then Return "A"
            If i > 4 And i < SYM_NUM Then Return "B"
        End Function

        ''' <summary>
        ''' Columns 1 to 8 alternate R (odd) and L (even), matching setfsValues, so 7 gives R and 8
        ''' gives L. Columns 9 and SYM_NUM give S, and any other column yields an empty string.
        ''' </summary>
        Private Function getEar(ByVal i As Integer) As String
            Dim ear As String = String.Empty
            If i > 0 And i < 9 Then
                If i Mod 2 = 0 Then
                    ear = "L"
                Else
                    ear = "R"
                End If
            End If
            If i = 9 Or i = SYM_NUM Then ear = "S"
            Return ear
        End Function

        ''' <summary>
        ''' Combines the year, month and day posted in three hidden form fields with the current
        ''' time of day. The form strings are converted to integers implicitly, so a missing or
        ''' non-numeric field, or an impossible date, throws instead of returning. Each call reads
        ''' the clock again.
        ''' </summary>
        Private Function getAudiogramDate() As Date
            Dim today As Date = Date.Now
            Dim audiogram_Date As Date
            audiogram_Date = New Date(Request.Form("hidBirthYearSubmit"), Request.Form("hidBirthMonthSubmit"), Request.Form("hidBirthDaySubmit"), today.Hour, today.Minute, today.Second)
            Return audiogram_Date
        End Function

        ''' <summary>
        ''' Creates the test row for grid column i, with ear and conduction derived from i and with
        ''' the fixed test-type and result Guids. In import mode it only stages a row through
        ''' AddTestRow and returns its id in newTestId; otherwise it calls insertTest, passing
        ''' test_id. Arguments bind by position: insertTestAndFrequencies passes its screening_test
        ''' as newTestId and its newTestId as test_id.
        ''' </summary>
        Private Sub insertNewTest(ByVal i As Integer, ByVal import As Boolean, ByVal event_id As Guid, ByRef newTestId As Guid, ByRef test_id As Guid)
            Dim screening_test As Guid = New Guid("{DAF0BBBB-FA1C-4398-9230-045D3CE59608}")
            Dim not_done As Guid = New Guid("{FAD0BBBB-FA1C-4398-9230-045D3CE59601}")
            If import Then
                newTestId = AddTestRow(getEar(i), getConduction(i), screening_test, not_done)
            Else
                Me.m_EventTestFreq.insertTest(test_id, event_id, screening_test, Guid.Empty, not_done, getAudiogramDate(), getEar(i), Nothing, Nothing, Nothing, Nothing, _
                getConduction(i), 0, Nothing, -1, Nothing)
            End If
        End Sub

        ''' <summary>
        ''' Removes each test row of the audiogram held in Session("audiogram_id"), with its
        ''' frequency rows, from a freshly loaded DataSet of the baby's type "A" events; an empty id
        ''' makes it do nothing. Without import, the removal is saved and the DataSet reloaded. With
        ''' import, the helper's current DataSet is taken and its pending changes are accepted in
        ''' memory. Either result is kept in Session("dsEventTestFreqNotSaved").
        ''' </summary>
        Private Sub DeleteFrequenciesAndTests(ByVal import As Boolean)
            Dim audiogram_id As Guid = Session("audiogram_id")
            If Not audiogram_id.Equals(Guid.Empty) Then
                Dim testDataRow() As DataRow
                Dim frequencyDataRow() As DataRow
                Dim fs_index As Integer
                Dim test_index As Integer
                ' first delete the frequencies, then the test and then remember the deleted rows in the EventTestFreq-object 
                Dim dsEventTestFreq As DataSet = Me.m_EventTestFreq.getFreshEventTestFreqDataSet(Session("baby_id"), "A")
                'delete all frequency rows associated with this audiogram 
                testDataRow = dsEventTestFreq.Tables("procTestListForBaby").Select("event_id = " + "'" + audiogram_id.ToString + "'")

                ' Select returns an array snapshot, so removing rows inside the loop does not
                ' shift the indexes being walked.
                Dim num_rows_test As Integer = testDataRow.Length()
                Dim num_rows_frequency As Integer
                For test_index = 0 To num_rows_test - 1
                    ' Frequency rows are found through the test row's test_id, which is read
                    ' before that test row is removed below.
                    frequencyDataRow = dsEventTestFreq.Tables("procFrequencyMeasurementListForBaby").Select("test_id = " + "'" + testDataRow(test_index)("test_id").ToString + "'")
                    num_rows_frequency = frequencyDataRow.Length()
                    For fs_index = 0 To num_rows_frequency - 1
                        'delete Frequency Row
                        dsEventTestFreq.Tables("procFrequencyMeasurementListForBaby").Rows.Remove(frequencyDataRow(fs_index))
                    Next
                    ' Rows.Remove takes the row out of the table at once instead of marking it
                    ' deleted.
                    dsEventTestFreq.Tables("procTestListForBaby").Rows.Remove(testDataRow(test_index))
                Next
                If Not import Then
                    Me.m_EventTestFreq.SaveData()
                    dsEventTestFreq = Me.m_EventTestFreq.getFreshEventTestFreqDataSet(Session("baby_id"), "A")
                Else
                    dsEventTestFreq = Me.m_EventTestFreq.getCurrentEventTestFreqDataSet()
                    ' AcceptChanges commits every pending change in that DataSet, so rows added or
                    ' removed earlier count as unchanged afterwards.
                    dsEventTestFreq.AcceptChanges()
                End If
                Session("dsEventTestFreqNotSaved") = dsEventTestFreq
            End If
        End Sub

        ''' <summary>
        ''' For each column i whose ss flag is "y", creates a test and then one frequency row per
        ''' filled cell of that column: ffs gives responses and ffsnr gives no-responses, and both
        ''' can yield a row for the same frequency. Masking is always passed as "N".
        ''' </summary>
        Private Sub insertTestAndFrequencies(ByVal import As Boolean)
            Dim db_Level_ As String
            Dim j, i, size, freq As Integer
            Dim screening_test As Guid
            Dim newTestId As Guid

            For i = 1 To SYM_NUM
                If ss(i).Equals("y") Then
                    insertNewTest(i, import, getEventId(), screening_test, newTestId)
                    ' Frequency restarts at 125 for each column, so column i's cell at row j
                    ' always maps to the same frequency.
                    freq = 125
                    size = 125
                    For j = 1 To FRE_NUM
                        'for response
                        If ffs(j, i) <> "" Then
                            db_Level_ = ""
                            ' db_Level_ here carries the response description, not a level: empty
                            ' for a response, and "No Response" in the next block.
                            insertNewFrequency(i, j, import, newTestId, screening_test, size, "N", db_Level_)
                        End If
                        'for no response
                        If ffsnr(j, i) <> "" Then
                            db_Level_ = "No Response"
                            insertNewFrequency(i, j, import, newTestId, screening_test, size, "N", db_Level_)
                        End If
                        ' After j = 1 and after each even j, freq doubles and becomes the next
                        ' size; after the other odd j, the next size is freq plus half of it.
                        ' Traced for j = 1 to 11, size is 125, 250, 500, 750, 1000, 1500, 2000,
                        ' 3000, 4000, 6000 and 8000. freq is a multiple of 250 whenever it is
                        ' halved, so the division is exact.
                        If j = 1 Or j Mod 2 = 0 Then
                            freq *= 2
                            size = freq

                        Else
                            size = freq + (freq / 2)
                        End If
                    Next
                End If
            Next

        End Sub

        ''' <summary>
        ''' Picks the event id from the session by page mode: the audiogram being edited for "edit",
        ''' the new event for "new". Any other mode reaches End Function and returns the default
        ''' Guid, Guid.Empty.
        ''' </summary>
        Private Function getEventId() As Guid
            If getQueryString() = "edit" Then
                Return Session("audiogram_id")
            ElseIf getQueryString() = "new" Then
                Return Session("event_id")
            End If
        End Function

        ''' <summary>
        ''' Replaces an audiogram by deleting and recreating it. Tests and frequencies go first,
        ''' then the event and audiogram records, and SaveData persists those deletions in either
        ''' mode before createAudiogram inserts the edited version.
        ''' </summary>
        Private Sub EditAudiogram(ByVal import As Boolean)
            DeleteFrequenciesAndTests(import)
            ' Both deletions use getEventId, which in edit mode is the same session audiogram id
            ' that DeleteFrequenciesAndTests used.
            Me.m_EventTestFreq.deleteEvent(getEventId())
            Me.m_EventTestFreq.deleteAudiogram(getEventId())
            Me.m_EventTestFreq.SaveData()
            Session("count") -= 1
            'first create Audiogram than screeningtest and than the frequency measurments
            GetDatasets(False, True)
            createAudiogram(import)
        End Sub

        ''' <summary>
        ''' Inserts an event of type "A" for the baby's responsible facility with the audiologist
        ''' and stage, then the matching audiogram record, then its tests and frequencies. If either
        ''' insert returns false, a popup is shown and nothing more is inserted. In import mode the
        ''' freshly loaded DataSet is stored in the session before tests are added and nothing is
        ''' saved; otherwise CreateAudiogram is flagged and SaveData runs.
        ''' </summary>
        Private Sub createAudiogram(ByVal import As Boolean)
            Dim dsEventTestFreq As New DataSet()
            ' Called before audiologist, baby_stage and title are read below.
            getHiddenVariableValues()
            Dim event_id As Guid
            Dim audiologist, baby_stage As Guid
            ' New Guid throws a FormatException if the string is not a valid Guid.
            audiologist = New Guid(Me.audiologist)
            baby_stage = New Guid(Me.baby_stage)
            Dim insert_failed As Boolean
            ' event_id starts as Guid.Empty and is handed to insertEvent; its value after the call
            ' is the one the audiogram, both session keys and the tests use.
            insert_failed = Not m_EventTestFreq.insertEvent( _
                event_id, sc.Baby.ResponsibleFacility.Id, audiologist, Nothing, _
                baby_stage, Guid.Empty, getAudiogramDate(), "A", Nothing)
            If insert_failed Then
                Common.PopupMessage(Response, String.Format("Me.m_EventTestFreq.insertEvent returned false when saving the Audiogram!"))
                Exit Sub
            End If

            ' getAudiogramDate is called again here, so the audiogram's time can differ from the
            ' event's if the clock moves between the calls.
            insert_failed = Not Me.m_EventTestFreq.insertAudiogram(event_id, getAudiogramDate, Me.title)

            If insert_failed Then
                Common.PopupMessage(Response, String.Format("Me.m_EventTestFreq.insertAudiogram returned false when saving the Audiogram!"))
                Exit Sub
            End If
            ' Both session keys point at the new event, so later lookups through getEventId in
            ' edit or new mode find it.
            Session("audiogram_id") = event_id
            Session("event_id") = event_id
            If import Then
                dsEventTestFreq = m_EventTestFreq.getFreshEventTestFreqDataSet(sc.Baby.Id, "A")
                Session("dsEventTestFreqNotSaved") = dsEventTestFreq
            End If

            insertTestAndFrequencies(import)

            If Not import Then
                Session("CreateAudiogram") = True
                SaveData()
            End If

        End Sub

        ''' <summary>
        ''' Columns 1, 2, 5, 6, 9 and SYM_NUM are unmasked ("N") and every other column is masked
        ''' ("Y"), matching the layout in setfsValues.
        ''' </summary>
        Private Function getMasked(ByVal i As Int16) As String
            If i = 1 Or i = 2 Or i = 5 Or i = 6 Or i = 9 Or i = SYM_NUM Then Return "N"
            Return "Y"
        End Function

        ''' <summary>
        ''' Returns True exactly where getMasked returns "Y".
        ''' </summary>
        Private Function getMaskedBool(ByVal i As Int16) As Boolean
            If i = 1 Or i = 2 Or i = 5 Or i = 6 Or i = 9 Or i = SYM_NUM Then Return False
            Return True
        End Function

    End Class

End Namespace
