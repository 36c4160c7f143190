' Applies a named transform to one input value during a row merge and writes the outcome into a
' caller-supplied target. The transform is given as a comma-separated spec such as "trim,10" or
' "partycodefind,a,b". TransformFunction lowercases and splits the spec, picks a conversion by its
' first part, and stores the converted value in a local result. A final apply step then overwrites
' or appends that result into the target. Some cases read shared class state (the settings table,
' the facility id, a lookup data set cached on first use) or record a translation variable. The
' returned Merger.MergeRowStatus tells the caller whether the row imported, waits for manual
' resolution, has unknown codes or failed.
Imports System.Data.SqlClient
Imports HiTrack_4.Common


Partial Public Class DataTranslator

#Region " Transform functions "



    ''' <summary>
    ''' objTarget is ByRef, so the caller's field is changed in place. Most cases return Imported. A
    ''' case returns early with another status when it needs to, and any exception not caught inside
    ''' a case is logged and turned into MergerErrorOccurred.
    ''' </summary>
    Private Function TransformFunction(ByVal strFunctionName As String, ByVal objInput As Object, ByRef objTarget As Object) As Merger.MergeRowStatus

        ' Filled through the ParseAlgoDatName calls in the algodat cases, and returned as is when
        ' it reports manual resolution or an error.
        Dim enmMergeStatus As Merger.MergeRowStatus

        ' Nothing means the case produced no result, so the apply step is skipped and the target
        ' keeps whatever the case left in it. DBNull.Value counts as a real result and is written.
        Dim objRes As Object = Nothing

        ' Set by stringappend or by a second spec part of "append". It switches the apply step
        ' from overwrite to append.
        Dim blnUseAppend As Boolean = False

        Dim objTemp As Object

        Dim strAluthoForTest As String = ""

        Dim strAluthoForStage As String = ""

        Dim DrgTest() As DataRow

        Dim strTemp As String

        Dim strParentType As String

        Dim datTemp As Date

        Dim strSQLWhere As String

        Dim i As Short

        Dim lstStrOneStringPart() As String

        Try

            ' Split function name

            Dim lstStrFunctionParts() As String = strFunctionName.ToLower.Split(",")

            ' First part of split is function name (all lowercase)

            If lstStrFunctionParts.Length > 0 Then

                ' Only the first part chooses the case; the remaining parts act as arguments for
                ' cases that read them.
                Select Case lstStrFunctionParts(0)

                    Case "trim"

                        ' "trim,N" keeps the first N characters without trimming spaces, so
                        ' "trim,3" on "ABCDE" gives "ABC". Any other form trims surrounding
                        ' spaces. Both branches write objTarget directly and leave objRes Nothing,
                        ' so the apply and append steps do nothing for trim.
                        If lstStrFunctionParts.Length = 2 Then

                            If IsNumeric(lstStrFunctionParts(1)) Then

                                objTarget = Left(CStr(objInput), CInt(lstStrFunctionParts(1)))

                            Else

                                objTarget = objInput.ToString.Trim

                            End If

                        Else

                            objTarget = objInput.ToString.Trim

                        End If

                    ' Non-numeric input returns Imported at once with the target unchanged; the 0
                    ' placed in objRes is never applied.
                    Case "string2int16"

                        ' TypeMismatch check
                        If IsNumeric(objInput) Then

                            ' CShort rounds, so "3.6" gives 4. A value outside the Short range
                            ' throws and ends as MergerErrorOccurred.
                            objRes = CShort(objInput)

                        Else

                            objRes = 0

                            Return Merger.MergeRowStatus.Imported

                        End If

                    ' Maps S to 0 and A through F to 1 through 6. The match is exact and
                    ' case-sensitive, so any other text, including lowercase letters, leaves
                    ' objRes Nothing and the target unchanged.
                    Case "birthordertoint16"

                        strTemp = objInput.ToString

                        If strTemp = "S" Then
                            objRes = CShort(0)

                        ElseIf strTemp = "A" Then
                            objRes = CShort(1)

                        ElseIf strTemp = "B" Then
                            objRes = CShort(2)

                        ElseIf strTemp = "C" Then
                            objRes = CShort(3)

                        ElseIf strTemp = "D" Then
                            objRes = CShort(4)

                        ElseIf strTemp = "E" Then
                            objRes = CShort(5)

                        ElseIf strTemp = "F" Then
                            objRes = CShort(6)

                        End If

                    ' The converted value goes through the apply step, which runs OkayDate on it
                    ' when the target is a DateTime.
                    Case "string2date"

                        objRes = ConvertString2Date(objInput.ToString)

                    ' The three date-part cases convert the text with ConvertString2Date and then
                    ' CDate. A value CDate cannot read throws and ends as MergerErrorOccurred.
                    Case "date2dy"

                        objTemp = ConvertString2Date(objInput.ToString)

                        datTemp = CDate(objTemp)

                        objRes = datTemp.Day

                    Case "date2mo"

                        objTemp = ConvertString2Date(objInput.ToString)

                        datTemp = CDate(objTemp)

                        objRes = datTemp.Month


                    Case "date2yr"

                        objTemp = ConvertString2Date(objInput.ToString)

                        datTemp = CDate(objTemp)

                        objRes = datTemp.Year


                    ' PASS, REFER and NA (in any letter case) each map to a fixed identifier
                    ' string. Any other text yields a single space, which is applied like any
                    ' other string.
                    Case "algo2test"

                        strTemp = objInput.ToString.ToUpper

                        Select Case strTemp

                            Case "PASS"

                                strAluthoForTest = "FAD0BBBB-FA1C-4398-9230-045D3CE59601"

                            Case "REFER"

                                strAluthoForTest = "FAD0BBBB-FA1C-4398-9230-045D3CE59602"

                            Case "NA"

                                strAluthoForTest = "FAD0BBBB-FA1C-4398-9230-045D3CE59604"

                            Case Else

                                strAluthoForTest = " "

                        End Select

                        objRes = strAluthoForTest

                    ' Only the first letter matters. Input starting with O in any case gets one
                    ' identifier; everything else, including empty input, gets the other.
                    Case "algo2stage"

                        strTemp = objInput.ToString.ToUpper

                        If Left(strTemp, 1) = "O" Then

                            strAluthoForStage = "BBBBBBBB-FA1C-4398-9230-045D3CE59652"

                        Else

                            strAluthoForStage = "BBBBBBBB-FA1C-4398-9230-045D3CE59643"

                        End If


                        objRes = strAluthoForStage

                    ' Longer prefixes are tested first, so "IIIb" gives "3" rather than "2", and
                    ' "IVa" gives "4". Unrecognised input falls back to "1".
                    Case "algo2type"

                        strTemp = objInput.ToString.ToUpper

                        If Left(strTemp, 2) = "IV" Then

                            strParentType = "4"

                        ElseIf Left(strTemp, 3) = "III" Then

                            strParentType = "3"

                        ElseIf Left(strTemp, 2) = "II" Then

                            strParentType = "2"

                        ElseIf Left(strTemp, 2) = "I" Then

                            strParentType = "1"
                        Else
                            'Default to 1 if the input cannot be decoded.
                            strParentType = "1"
                        End If

                        objRes = strParentType

                    ' Keeps the first three characters, upper-cased. Empty input leaves objRes
                    ' Nothing.
                    Case "algo2screener"

                        If Len(objInput.ToString.ToUpper) > 0 Then
                            objRes = Mid(objInput.ToString.ToUpper.ToString.ToUpper, 1, 3)
                        End If

                    ' The algodat name cases share one pattern. They skip empty input and pass the
                    ' whole value with a field index to ParseAlgoDatName (1 birth date, 2 first
                    ' name, 3 last name, 4 gender, 5 stage). If that call reports manual
                    ' resolution or an error, they return the status before anything is applied.
                    Case "algodatbirthdate"

                        If Len(objInput.ToString.ToUpper) > 0 Then

                            ' Convert algo date to date
                            objRes = ConvertString2Date(ParseAlgoDatName(CStr(objInput), 1, enmMergeStatus).ToString)

                            If enmMergeStatus = Merger.MergeRowStatus.WaitingForManualResolution Or enmMergeStatus = Merger.MergeRowStatus.MergerErrorOccurred Then

                                Return enmMergeStatus

                            End If

                            ' Records the parsed birth date under the name BabyDOB through
                            ' SetTranslationVariable. If the parsed value is not a date, CDate
                            ' throws and the method returns MergerErrorOccurred.
                            SetTranslationVariable("", "BabyDOB", CDate(objRes))

                        End If

                    Case "algodatlastname"

                        If Len(objInput.ToString.ToUpper) > 0 Then

                            objRes = ParseAlgoDatName(CStr(objInput), 3, enmMergeStatus).ToString

                            If enmMergeStatus = Merger.MergeRowStatus.WaitingForManualResolution Or enmMergeStatus = Merger.MergeRowStatus.MergerErrorOccurred Then

                                Return enmMergeStatus

                            End If

                        End If

                    Case "algodatfirstname"

                        If Len(objInput.ToString.ToUpper) > 0 Then

                            objRes = ParseAlgoDatName(CStr(objInput), 2, enmMergeStatus).ToString

                            If enmMergeStatus = Merger.MergeRowStatus.WaitingForManualResolution Or enmMergeStatus = Merger.MergeRowStatus.MergerErrorOccurred Then

                                Return enmMergeStatus

                            End If

                        End If

                    Case "algodatstage"

                        If Len(objInput.ToString.ToUpper) > 0 Then

                            objRes = ParseAlgoDatName(CStr(objInput), 5, enmMergeStatus).ToString

                            If enmMergeStatus = Merger.MergeRowStatus.WaitingForManualResolution Or enmMergeStatus = Merger.MergeRowStatus.MergerErrorOccurred Then

                                Return enmMergeStatus

                            End If

                        End If

                    Case "algodatgender"

                        If Len(objInput.ToString.ToUpper) > 0 Then

                            objRes = ParseAlgoDatName(CStr(objInput), 4, enmMergeStatus).ToString

                            If enmMergeStatus = Merger.MergeRowStatus.WaitingForManualResolution Or enmMergeStatus = Merger.MergeRowStatus.MergerErrorOccurred Then

                                Return enmMergeStatus

                            End If

                        End If


                    Case "algodatmedid"

                        If Len(objInput.ToString.ToUpper) > 0 Then

                            ' Ten underscores mark a blank medical id. The row is flagged for
                            ' manual resolution, and the fill value is written to the target
                            ' before the early return skips the apply step.
                            If objInput.ToString.Trim = "__________" Then

                                objRes = "9999999999"

                                objTarget = objRes

                                LogTranslationError("Blank Medical ID was filled with '9999999999'")

                                Return Merger.MergeRowStatus.WaitingForManualResolution

                            Else

                                ' Any other id is trimmed and cut to at most 10 characters.
                                objRes = Mid(objInput.ToString.Trim, 1, 10)

                            End If

                        End If

                    ' Ten underscores, or text that is only spaces, map to "999". Otherwise the
                    ' trimmed value is cut to three characters, so " 12345 " gives "123".
                    Case "algodatuserid"

                        If Len(objInput.ToString.ToUpper) > 0 Then

                            If objInput.ToString.Trim = "__________" Then

                                objRes = "999"

                            ElseIf (objInput.ToString.Trim) & "" = "" Then

                                objRes = "999"

                            Else

                                objRes = Mid(objInput.ToString.Trim, 1, 3)

                            End If

                        End If

                    ' Matches PASS or REFER ignoring case and surrounding spaces. Any other
                    ' non-empty text gets the third identifier.
                    Case "algodattest"

                        If Len(objInput.ToString.ToUpper) > 0 Then

                            If objInput.ToString.Trim.ToUpper = "PASS" Then

                                objRes = "FAD0BBBB-FA1C-4398-9230-045D3CE59601"

                            ElseIf objInput.ToString.Trim.ToUpper = "REFER" Then

                                objRes = "FAD0BBBB-FA1C-4398-9230-045D3CE59602"

                            ElseIf Not objInput.ToString.Trim.ToUpper = "PASS" And Not objInput.ToString.Trim.ToUpper = "REFER" Then

                                objRes = "FAD0BBBB-FA1C-4398-9230-045D3CE59604"

                            Else

                                objRes = "FAD0BBBB-FA1C-4398-9230-045D3CE59603"
                                LogTranslationError("Invalid test result code was filled with 'I'")

                            End If

                        End If

                    ' Trims the text before converting, unlike string2date.
                    Case "algodatdate"

                        If Len(objInput.ToString.ToUpper) > 0 Then
                            objRes = ConvertString2Date(objInput.ToString.Trim)
                        End If

                    ' Numeric input becomes the absolute value of its Short conversion, so "-3"
                    ' gives 3. Other input goes through CBool: "True" gives 1 and "False" gives 0,
                    ' and text CBool cannot read throws and ends as MergerErrorOccurred.
                    Case "absint"
                        If IsNumeric(objInput) Then
                            objRes = Math.Abs(CShort(objInput))
                        Else
                            If CBool(objInput) Then
                                objRes = 1
                            Else
                                objRes = 0
                            End If
                        End If

                    ' The match is exact and case-sensitive. "Y", "True", "1" and "-1" give 1;
                    ' everything else, including "y" or "true", gives 0.
                    Case "strbool2int"
                        If objInput.ToString = "Y" OrElse objInput.ToString = "True" OrElse _
                            objInput.ToString = "1" OrElse objInput.ToString = "-1" Then
                            objRes = 1
                        Else
                            objRes = 0
                        End If

                    ' "wordn,N" returns the Nth word, counting from 1, after commas become spaces.
                    ' For example, "wordn,2" on "Smith, John" becomes "Smith  John", then "Smith
                    ' John", and gives "John".
                    Case "wordn"

                        If lstStrFunctionParts.Length = 2 Then

                            If IsNumeric(lstStrFunctionParts(1)) Then

                                objRes = objInput.ToString.Trim.Replace(",", " ")

                                ' A single pass replaces each pair of spaces, so a run of three or
                                ' more spaces still leaves an empty entry in the split.
                                objRes = objRes.ToString.Trim.Replace("  ", " ")

                                lstStrOneStringPart = objRes.ToString.Split(" ")

                                ' A position past the last word gives DBNull.Value. N of 0 makes
                                ' the index -1, which throws and ends as MergerErrorOccurred.
                                If CShort(lstStrFunctionParts(1)) - 1 < lstStrOneStringPart.Length Then

                                    objRes = lstStrOneStringPart(CShort(lstStrFunctionParts(1)) - 1)

                                Else

                                    objRes = DBNull.Value

                                End If

                            Else

                                objRes = objInput.ToString.Trim

                            End If

                        Else

                            objRes = objInput.ToString.Trim

                        End If

                    Case "validgender"

                        ' If the input value is not null
                        If Not objInput.Equals(DBNull.Value) AndAlso objInput.ToString.Length > 0 Then

                            ' Take first (left-most) char
                            strTemp = CType(objInput, String).Substring(0, 1)
                            ' If the result is one of the valid characters return the result
                            If strTemp = "M" OrElse strTemp = "F" OrElse strTemp = "U" Then

                                ' The comparison is case-sensitive, so a leading "m" gives
                                ' DBNull.Value.
                                objRes = strTemp

                                ' Otherwise, the result cannot be translated to a value, so return null
                            Else

                                objRes = DBNull.Value

                            End If

                            ' On null or empty input, return null
                        Else

                            objRes = DBNull.Value

                        End If

                    Case "partycodefind"

                        'there may be more than one word after the partycodefind keyword.
                        'in that case, build this list into a where clause for the select below

                        Try

                            strSQLWhere = ""

                            If lstStrFunctionParts.Length > 1 Then

                                strSQLWhere = " and system_use_type in ("

                                ' For example, "partycodefind,abc,xyz" builds " and
                                ' system_use_type in ('ABC','XYZ')". The codes are upper-cased
                                ' again because the whole spec was lowercased on entry.
                                For i = 1 To lstStrFunctionParts.Length - 1

                                    strSQLWhere &= "'" & lstStrFunctionParts(i).ToUpper() & "'"

                                    If i < lstStrFunctionParts.Length - 1 Then
                                        strSQLWhere &= ","
                                    End If

                                Next

                                strSQLWhere &= ")"

                            End If

                            If DsSystemUsePeople Is Nothing Then

                                'only execute this query once to save processing time in large loads

                                FillSystemUseTypeDataSet()

                            End If

                            ' Runs a DataTable.Select filter on the cached table, matching alt_id
                            ' against the input as formatted by GetDelimitedStringData. When
                            ' several rows match, the first row's id is used.
                            DrgTest = DsSystemUsePeople.Tables(0).Select("alt_id = " & GetDelimitedStringData(objInput) & " " & strSQLWhere)

                            If DrgTest.Length > 0 Then

                                objRes = DrgTest(0)("id")

                            Else

                                If mblnLogUCs Then

                                    LogTranslationError(strFunctionName & " Unknown lookup code " & GetDelimitedStringData(objInput))

                                End If

                                ' When no row matches, the raw input is kept as a string, or
                                ' DBNull.Value for empty input, and the row still counts as
                                ' imported.
                                If objInput.ToString = "" Then

                                    objRes = DBNull.Value

                                Else

                                    objRes = objInput.ToString

                                End If

                            End If

                        Catch ex As Exception

                            If mblnLogUCs Then

                                LogTranslationError("Lookup failed on: " & strFunctionName & " ex = " & ex.Message)

                            End If

                            ' Any exception in the lookup yields UnknownCodes instead of the outer
                            ' MergerErrorOccurred, and nothing is applied to the target.
                            Return Merger.MergeRowStatus.UnknownCodes

                        End Try

                    ' Input is read through CBool and gives "Y" or "N". Input CBool cannot read
                    ' throws into the outer handler.
                    Case "boolean_dt"
                        If CBool(objInput) Then
                            objRes = "Y"
                        Else
                            objRes = "N"
                        End If

                    Case "numbertostring"
                        objRes = CType(objInput, String)

                    Case "ht35audg_dblevel"
                        ' Linear rescale: input 4 gives 4*5-10 = 10, and input 2 gives 0.
                        objRes = CInt(objInput * 5 - 10)

                    Case "dateifnewer"
                        ' if the target is not set to anything, just copy over the input
                        If objTarget.Equals(DBNull.Value) Then
                            objRes = objInput
                            ' if the input is not set to anything, leave the target alone
                        ElseIf Not objInput.Equals(DBNull.Value) Then
                            ' if the existing date (on the target) is not populated, copy the input over
                            If Not IsDate(objTarget) Then
                                objRes = objInput
                            Else
                                ' A later input date replaces the target; an equal or earlier one
                                ' keeps it.
                                If CDate(objInput) > CDate(objTarget) Then
                                    objRes = objInput
                                Else
                                    objRes = objTarget
                                End If
                            End If
                            ' don't change the date that's there, if it is set but the input is not set
                        Else
                            objRes = objTarget
                        End If

                    Case "CVM"
                        ' command visible mapping is a special case to be handled manually

                    Case "copyifnull"
                        ' The result is the existing target unless the target is DBNull.Value and
                        ' the input is not, so a populated target is never replaced.
                        If objInput.Equals(DBNull.Value) Then
                            objRes = objTarget
                        Else
                            If objTarget.Equals(DBNull.Value) Then
                                objRes = objInput
                            Else
                                objRes = objTarget
                            End If
                        End If
                    ' "stringappend,P" puts P (lowercased, like the whole spec) in front of the
                    ' input, so "stringappend,-" on "A" yields "-A". The second part is then
                    ' rewritten to "append", which the check below also reads as append mode. Null
                    ' input leaves objRes Nothing, so nothing is appended.
                    Case "stringappend"
                        If Not objInput.Equals(DBNull.Value) Then
                            objRes = objInput
                            If lstStrFunctionParts.Length = 2 Then
                                objRes = lstStrFunctionParts(1) & objRes
                                lstStrFunctionParts(1) = "append"
                            End If

                            blnUseAppend = True

                        End If
                    ' Empty strings and DBNull.Value both become DBNull.Value; any other value
                    ' passes through unchanged.
                    Case "nullifemptystring"

                        If Not objInput.Equals(DBNull.Value) Then
                            If objInput.ToString = "" Then
                                objRes = DBNull.Value
                            Else
                                objRes = objInput
                            End If
                        Else
                            objRes = DBNull.Value
                        End If

                    ' The input is replaced by mgidFacility only when the setting
                    ' USE_CURRENT_FACILITY_FOR_MERGES exists and equals "Y" exactly; otherwise the
                    ' input passes through.
                    Case "currentfacilityoverride"

                        If mhtSettingValues.Contains("USE_CURRENT_FACILITY_FOR_MERGES") Then

                            If mhtSettingValues.Item("USE_CURRENT_FACILITY_FOR_MERGES") = "Y" Then

                                objRes = mgidFacility

                            Else

                                objRes = objInput

                            End If

                        Else

                            objRes = objInput

                        End If

                End Select

            End If

            ' A two-part spec whose second part is "append", such as "date2yr,append", switches
            ' any case to append mode. Specs with more parts are not checked here.
            If lstStrFunctionParts.Length = 2 Then  'should handle other cases, but lets just do this now.

                Select Case lstStrFunctionParts(1)

                    Case "append"

                        blnUseAppend = True

                End Select

            End If

            ' apply result
            If Not objRes Is Nothing Then

                ' Overwrite mode. The current runtime type of the target, not of the result,
                ' decides whether the date check runs.
                If Not blnUseAppend Then

                    If objTarget.GetType.ToString = "System.DateTime" Then

                        ' A date that fails OkayDate is replaced by the fixed fallback date, and
                        ' the row is flagged for manual resolution.
                        If OkayDate(CDate(objRes)) Then

                            objTarget = objRes

                        Else

                            objTarget = #1/1/1900#
                            Return Merger.MergeRowStatus.WaitingForManualResolution

                        End If

                    Else

                        ' Non-date targets take the result as is, including DBNull.Value.
                        objTarget = objRes

                    End If

                Else

                    ' If it is a date which has not been initialized
                    ' to a specific time the manipulate the date to keep the time
                    ' initialized to 00:00. If we were to add hours/minutes/etc, midnight 
                    ' should be the start point then.
                    Select Case objTarget.GetType.ToString

                        ' Only a time-only result, whose date part is day 1 of month 1 of year 1,
                        ' is merged. Its hours and minutes are added to the target, so a target at
                        ' midnight plus a result of 14:30 ends at 14:30 that day. Seconds are
                        ' dropped, and any other result leaves the target unchanged.
                        Case "System.DateTime"

                            If CDate(objRes).Year = 1 AndAlso CDate(objRes).Day = 1 AndAlso CDate(objRes).Month = 1 Then

                                objTarget = objTarget.AddHours(CDate(objRes).Hour)
                                objTarget = objTarget.AddMinutes(CDate(objRes).Minute)

                            End If

                        Case "System.String"

                            ' Strings concatenate, so a target "AB" with a result "-C" gives
                            ' "AB-C".
                            objTarget &= objRes.ToString

                        Case "System.Int16", "System.Int32", "System.Integer"

                            ' Integer targets add the result numerically. Target types not listed
                            ' here stay unchanged in append mode.
                            objTarget += objRes

                    End Select

                End If

                Return Merger.MergeRowStatus.Imported

            Else

                Return Merger.MergeRowStatus.Imported

            End If

        Catch ex As Exception

            ' Only the exception message is logged. This catches conversion failures from any case
            ' above, such as CShort overflow or a CDate failure.
            LogTranslationError(ex.Message)

            Return Merger.MergeRowStatus.MergerErrorOccurred

        End Try

    End Function

#End Region

End Class
