' Evaluates short condition strings used during data translation, returning True or False from the
' current source row, translation variables, or per-table row counters. EvaluateExpression handles
' two bare keywords and otherwise splits a comma-separated expression, dispatching on its first
' part. It reads the shared mdrwSourceRow, mdtSourceTable and dsSource, so those must be set
' before a condition is evaluated. MoreRowsToProcess compares the row counter from
' GetSourceRowNumber with table row counts. ProcessCopyValue turns a few keywords in a copy value
' into runtime values.
Imports System
Imports System.Data
Imports Microsoft.VisualBasic
Imports System.Math
Imports System.Linq
Imports Aspose.Words

Partial Public Class DataTranslator

#Region " Utility "

    ''' <summary>
    ''' Any expression not matched below, or with the wrong number of parts, falls through and
    ''' returns False, the default Boolean value; the bare keywords are matched case-sensitively.
    ''' </summary>
    Private Function EvaluateExpression(ByVal strExpr As String, ByVal gidParentID As Guid) As Boolean
        Try
            Dim aryExpr() As String
            Dim strOperator As String
            Dim objSource As Object
            Dim objMatch As Object
            Dim objTable As Object
            Dim strTemp As String
            Dim strTemp1 As String


            ' If mdtSourceTable is Nothing this keyword matches no later branch (it has no comma),
            ' so the result is False.
            If strExpr = "currentrow#<totalrows" AndAlso Not mdtSourceTable Is Nothing Then
                EvaluateExpression = MoreRowsToProcess()
            ElseIf strExpr = "destcreated" Then
                'used to stop loop on 'create first one then loop on existing rows
                If gidParentID.Equals(Guid.Empty) Then
                    EvaluateExpression = False
                Else
                    EvaluateExpression = True
                End If
            ElseIf strExpr.Length > 4 AndAlso InStr(strExpr, ",", CompareMethod.Text) > 0 Then
                ' The limit of 5 keeps any extra commas inside the last part. For example,
                ' "val,row_no,<=,.9" gives the four parts "val", "row_no", "<=" and ".9".
                aryExpr = Split(strExpr, ",", 5, CompareMethod.Text)


                If aryExpr(0).ToUpper = "VAL" Then
                    'val(row_no,<=,.9)

                    'val stands for value, meaning get the value
                    '@ denotes that it is a translation variable in the translation table
                    'otherwise it is a column name in the table

                    'the column name can be in the expression, or in the subsequent column


                    If aryExpr(1).Substring(0, 1) = "@" Then
                        ' Replace removes every "@", not just the leading one. A missing or DBNull
                        ' variable makes the whole test False, whatever the operator, including
                        ' "<>".
                        objSource = GetTranslationVariable("", aryExpr(1).Replace("@", ""))
                        If objSource Is Nothing OrElse objSource.Equals(DBNull.Value) Then
                            Return False
                        End If
                    Else
                        ' A column name that is not in the table throws here; the Catch logs it
                        ' and the result is False.
                        If mdrwSourceRow.IsNull(aryExpr(1)) Then
                            Return False
                        End If
                        objSource = mdrwSourceRow.Item(aryExpr(1))
                    End If


                    ' Only the four-part form is compared; a VAL expression with three or five
                    ' parts returns False. A list for "[" must therefore use "COMMA" rather than
                    ' real commas.
                    If aryExpr.Length = 4 Then
                        'the subsequent column which will be copied into the column, probably a translation variable @Col_Name
                        If aryExpr(3).Substring(0, 1) = "@" Then
                            ' A right-hand variable is uppercased. A missing one is replaced by
                            ' DBNull.Value's string form, so the test runs against that text
                            ' instead of failing.
                            objMatch = GetTranslationVariable("", aryExpr(3).Replace("@", ""))
                            If objMatch IsNot Nothing AndAlso Not objMatch.Equals(DBNull.Value) Then
                                aryExpr(3) = objMatch.ToString.ToUpper
                            Else
                                aryExpr(3) = DBNull.Value.ToString
                            End If
                        End If


                        strOperator = aryExpr(2)

                        Select Case strOperator
                            Case ">"
                                ' Numeric path: Val parses the right side to a Double and the
                                ' late-bound comparison converts objSource. For example, a source
                                ' of 0.95 with ">" and ".9" gives True.
                                If IsNumeric(aryExpr(3)) Then
                                    If objSource > Val(aryExpr(3)) Then
                                        Return True
                                    Else
                                        Return False
                                    End If

                                Else
                                    ' Text path: both sides are uppercased, so the case of letters
                                    ' has no effect. For example, "smith" > "M" compares "SMITH"
                                    ' with "M" and is True.
                                    If objSource.ToString.ToUpper > aryExpr(3).ToUpper Then
                                        Return True
                                    Else
                                        Return False
                                    End If
                                End If

                            Case "<"
                                ' Same numeric or text split as ">"; a source of 0.85 with "<" and
                                ' ".9" gives True.
                                If IsNumeric(aryExpr(3)) Then
                                    If objSource < Val(aryExpr(3)) Then
                                        Return True
                                    Else
                                        Return False
                                    End If

                                Else
                                    If objSource.ToString.ToUpper < aryExpr(3).ToUpper Then
                                        Return True
                                    Else
                                        Return False
                                    End If
                                End If

                            Case "<>"
                                ' Unlike ">" and "<", this and the equality case require both
                                ' sides to be numeric before comparing numbers. A source of "ABC"
                                ' against "5" is therefore compared as text.
                                If IsNumeric(aryExpr(3)) AndAlso IsNumeric(objSource) Then
                                    If objSource <> Val(aryExpr(3)) Then
                                        Return True
                                    Else
                                        Return False
                                    End If

                                Else
                                    If objSource.ToString.ToUpper <> aryExpr(3).ToUpper Then
                                        Return True
                                    Else
                                        Return False
                                    End If
                                End If

                            ' Tests whether the source value appears inside the list. With
                            ' "RIGHTCOMMALEFT" the list becomes "RIGHT,LEFT", so "LEFT" matches,
                            ' but a fragment such as "IGH" does not.
                            Case "["
                                strTemp1 = aryExpr(3).ToUpper.Replace("COMMA", ",")
                                ' Each list item is trimmed, but the source value is only
                                ' uppercased, so a source with leading or trailing spaces finds no
                                ' match.
                                If strTemp1.Split(","c).Any(Function(s) s.Trim = objSource.ToString.ToUpper) Then
                                    Return True
                                Else
                                    Return False
                                End If

                            Case "contains"
                                ' Unlike "[", this is a substring test on the whole right side.
                                ' With "ACOMMAB" it searches for "A,B" as one piece of text.
                                strTemp1 = aryExpr(3).ToUpper.Replace("COMMA", ",")
                                If InStr(1, objSource.ToString.ToUpper, strTemp1, CompareMethod.Text) > 0 Then
                                    Return True
                                Else
                                    Return False
                                End If

                            Case "<="
                                If IsNumeric(aryExpr(3)) Then
                                    ' Returns the comparison directly, with the same numeric or
                                    ' text choice as "<".
                                    Return objSource <= Val(aryExpr(3))
                                Else
                                    Return objSource.ToString.ToUpper <= aryExpr(3).ToUpper
                                End If

                            Case ">="
                                If IsNumeric(aryExpr(3)) Then
                                    Return objSource >= Val(aryExpr(3))
                                Else
                                    Return objSource.ToString.ToUpper >= aryExpr(3).ToUpper
                                End If

                            ' Any operator not listed, such as "=", is treated as
                            ' equality.
                            Case Else
                                If IsNumeric(aryExpr(3)) AndAlso IsNumeric(objSource) Then
                                    If objSource = Val(aryExpr(3)) Then
                                        Return True
                                    Else
                                        Return False
                                    End If
                                Else
                                    If objSource.ToString.ToUpper = aryExpr(3).ToUpper Then
                                        Return True
                                    Else
                                        Return False
                                    End If
                                End If
                        End Select

                    End If


                ElseIf aryExpr(0).ToUpper = "FUN" Then
                    ' FUN needs exactly three parts. A function name other than isdate or
                    ' containsdate leaves the Select without a return, so the result is False.
                    If aryExpr.Length = 3 Then
                        'fun,est_flag,isdate
                        'fun,Assign_nameofmacaddress,containsdate

                        If mdrwSourceRow.IsNull(aryExpr(1)) Then
                            Return False
                        End If

                        strTemp = aryExpr(2).ToLower
                        Select Case strTemp
                            Case "isdate"
                                ' The column text is uppercased before being passed on, and that
                                ' method's result is returned as is.
                                Return CheckStringForDate(mdrwSourceRow(aryExpr(1)).ToString.ToUpper)
                            Case "containsdate"
                                Return CheckDTAForDate(mdrwSourceRow(aryExpr(1)).ToString.ToUpper)
                        End Select


                    End If

                ElseIf aryExpr(0).ToUpper = "FCOMPE" AndAlso aryExpr.Length = 3 Then
                    'fcompe,colname1,colname2
                    Dim val1 As Object = DBNull.Value
                    Dim val2 As Object = DBNull.Value

                    ' Both columns must exist. Object.Equals also compares types, so an Int32 5
                    ' and an Int64 5 are unequal, while two null cells are equal because both hold
                    ' DBNull.Value.
                    If mdrwSourceRow.Table.Columns.Contains(aryExpr(1)) AndAlso mdrwSourceRow.Table.Columns.Contains(aryExpr(2)) Then
                        val1 = mdrwSourceRow(aryExpr(1))
                        val2 = mdrwSourceRow(aryExpr(2))
                        Return val1.Equals(val2)
                    Else
                        Return False
                    End If


                ElseIf aryExpr(0).ToUpper = "LEFT" Then
                    If aryExpr.Length = 4 Then
                        'left, site_code,2,"PR"              this is the left(x,2 chars) exactly equal to "pr"
                        If mdrwSourceRow.IsNull(aryExpr(1)) OrElse Not IsNumeric(aryExpr(2)) Then
                            Return False
                        End If

                        ' Left returns the whole string when it is shorter than the count. For
                        ' example, "left,site_code,2,PR" with "prx01" compares "PR" with "PR" and
                        ' is True. The count goes through Int16, so a count above 32767 throws and
                        ' is logged.
                        If Left(mdrwSourceRow(aryExpr(1)).ToString.ToUpper, CType(aryExpr(2), Int16)) = aryExpr(3).ToUpper Then
                            Return True
                        Else
                            Return False
                        End If
                    End If


                ElseIf aryExpr(0).ToLower = "currentrow#<totalrows" Then
                    ' The second part names the table in dsSource whose row counter is checked.
                    If aryExpr.Length = 2 Then
                        Return MoreRowsToProcess(aryExpr(1))
                    End If
                ElseIf aryExpr(0).ToUpper = "LENL" AndAlso IsNumeric(aryExpr(2)) Then
                    If mdrwSourceRow(aryExpr(1)).ToString.Length < CLng(aryExpr(2)) Then
                        Return True
                    Else
                        Return False
                    End If
                ElseIf aryExpr(0).ToUpper = "LENG" AndAlso IsNumeric(aryExpr(2)) Then
                    If mdrwSourceRow(aryExpr(1)).ToString.Length > CLng(aryExpr(2)) Then
                        Return True
                    Else
                        Return False
                    End If
                ElseIf aryExpr(0).ToUpper = "LENE" AndAlso IsNumeric(aryExpr(2)) Then
                    If mdrwSourceRow(aryExpr(1)).ToString.Length = CLng(aryExpr(2)) Then
                        Return True
                    Else
                        Return False
                    End If
                ElseIf aryExpr(0).ToUpper = "WORDC" AndAlso IsNumeric(aryExpr(2)) Then
                    strTemp = mdrwSourceRow(aryExpr(1)).ToString

                    ' Commas become spaces and double spaces are collapsed in one pass before
                    ' splitting. For example, "Smith, John" becomes "Smith  John", then "Smith
                    ' John", giving 2 words.
                    strTemp = strTemp.ToString.Trim.Replace(",", " ")
                    strTemp = strTemp.ToString.Trim.Replace("  ", " ")

                    If strTemp.Split(" "c).Length = Val(aryExpr(2)) Then
                        Return True
                    Else
                        Return False
                    End If
                ElseIf aryExpr(0).ToUpper = "ISNULL" Then
                    ' Nothing, DBNull and blank text all count as null for both translation
                    ' variables and columns.
                    If aryExpr(1).Substring(0, 1) = "@" Then
                        objTable = GetTranslationVariable("", aryExpr(1).Replace("@", ""))
                        If objTable Is Nothing OrElse objTable.Equals(DBNull.Value) OrElse objTable.ToString = "" Then
                            Return True
                        Else
                            Return False
                        End If
                    Else
                        If mdrwSourceRow.IsNull(aryExpr(1)) OrElse mdrwSourceRow.Item(aryExpr(1)).Equals(DBNull.Value) OrElse mdrwSourceRow.Item(aryExpr(1)).ToString = "" Then
                            Return True
                        Else
                            Return False
                        End If
                    End If


                ElseIf aryExpr(0).ToUpper = "ISODD" Then
                    If mdrwSourceRow.IsNull(aryExpr(1)) OrElse mdrwSourceRow.Item(aryExpr(1)).Equals(DBNull.Value) OrElse mdrwSourceRow.Item(aryExpr(1)).ToString = "" Then
                        Return False

                    ElseIf IsNumeric(mdrwSourceRow.Item(aryExpr(1))) Then
                        ' CInt rounds fractional values to the nearest even integer first. For
                        ' example, 3.5 becomes 4 and tests even, so the result is False, while 3
                        ' gives True.
                        If CInt(mdrwSourceRow.Item(aryExpr(1))) Mod 2 = 0 Then
                            Return False
                        Else
                            Return True
                        End If
                    Else
                        Return False
                    End If
                ElseIf aryExpr(0).ToLower = "sourcetableexists" Then
                    Return SourceConnectionTableExists(aryExpr(1))

                ElseIf aryExpr(0).ToLower = "prevsourcerowdiffcols" Then
                    ' The second part is converted to Int16 and passed through; the result is
                    ' inverted, so True means the previous row was not the same.
                    Return Not (PeviousRowWasSame(Convert.ToInt16(aryExpr(1))))
                ElseIf aryExpr(0).ToLower = "prevsourcerowdifffield" Then
                    Return Not PeviousRowFieldValueWasSame(aryExpr(1))
                End If

            End If


        Catch ex As Exception
            ' Nothing is assigned to the function on this path, so any exception makes the result
            ' False after logging.
            LogTranslationError("Eval Expr problem:" & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' With no table name it uses mdtSourceTable; otherwise it looks the table up in dsSource by
    ''' name. It returns True while the table's row counter is below its row count.
    ''' </summary>
    Private Function MoreRowsToProcess(Optional ByVal optional_table_name As String = "") As Boolean

        If optional_table_name = "" Then
            If GetSourceRowNumber(mdtSourceTable.TableName) < mdtSourceTable.Rows.Count Then
                Return True
            Else
                Return False
            End If
        Else
            ' The name test is case-sensitive, so only names containing lowercase "baby" get the
            ' extra rule.
            If Not optional_table_name.Contains("baby") Then
                If GetSourceRowNumber(optional_table_name) < dsSource.Tables(optional_table_name).Rows.Count Then
                    Return True
                Else
                    Return False
                End If
            Else
                'allows an artificial loop limit on baby list to allow more than 1 baby attached to each mum (which is what we want !)
                If GetSourceRowNumber(optional_table_name) < dsSource.Tables(optional_table_name).Rows.Count Then
                    Return True
                ElseIf GetSourceRowNumber(optional_table_name) >= Baby_List_Partition_Length Then
                    Return True
                Else
                    Return False
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' The keywords are matched without regard to case. "today" yields the current local date and
    ''' time, and "system.dbnull.value" yields DBNull.Value. Any other text is returned unchanged,
    ''' keeping its original case.
    ''' </summary>
    Private Function ProcessCopyValue(ByVal copy_value_string As String) As Object
        Dim strTodCopy As String

        strTodCopy = copy_value_string.ToUpper

        Select Case strTodCopy
            Case "TODAY"
                Return Now
            Case "SYSTEM.DBNULL.VALUE"
                Return DBNull.Value
            Case Else
                Return copy_value_string

        End Select

    End Function

#End Region


End Class
