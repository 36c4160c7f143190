' Loads source data for a translation run and supplies the helpers that walk it row by row. The
' loaders fill the shared dsSource DataSet from an OLE DB connection table, an XML file or a text
' file read through the ODBC text driver. Failures are logged with LogTranslationError, and the
' file loaders also set mblnAbortTranslation. PerformIterativeIncr then moves mdtSourceTable and
' mdrwSourceRow through that data using the per-table counters behind
' Get/Set/IncrementSourceRowNumber, and the previous-row helpers read the same counter. The date
' helpers turn source strings, including compact eight-digit and coded forms, into Date values.
Imports System.Data.OleDb
Imports System.Xml

Partial Public Class DataTranslator

#Region "MOVE ROWS"

#End Region
#Region "Data Type Validations"

#Region "DateTime"

    ''' <summary>
    ''' A date passes if Common.DOBValid accepts it; otherwise it passes only when it is later than
    ''' today, so any future date returns True whatever DOBValid says.
    ''' </summary>
    Private Function OkayDate(ByVal d As Date) As Boolean
        Dim ReturnValue As Boolean = False
        ReturnValue = Common.DOBValid(d)

        If Not ReturnValue Then
            If d > Date.Today Then
                Return True
            Else
                Return False
            End If
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Accepts anything IsDate understands, plus an exactly eight-character string whose year
    ''' (chars 0-3), month (4-5) and day (6-7) slices are each numeric, e.g. "20030415". A blank or
    ''' whitespace-only string is rejected before either test.
    ''' </summary>
    Private Function CheckStringForDate(ByVal strPossibleDate As String) As Boolean

        ' this function will see if a string can be converted to date and/or time.  
        If strPossibleDate.Trim = "" Then Return False

        ' Strings the runtime can already parse need no further slicing.
        If IsDate(strPossibleDate) Then Return True

        If strPossibleDate.Length > 7 Then
            If (strPossibleDate.Length = 8 And
                 IsNumeric(strPossibleDate.Substring(0, 4)) And
            IsNumeric(strPossibleDate.Substring(6, 2)) And
                IsNumeric(strPossibleDate.Substring(4, 2))) Then Return True
        End If
        ' Lengths other than 8 that IsDate rejects end up here, e.g. "2003415".
        Return False
    End Function

    ''' <summary>
    ''' Returns 1900-01-01 as the fallback for every input it cannot convert, including any
    ''' exception, which is logged with the offending string.
    ''' </summary>
    Private Function ConvertString2Date(ByVal strDateString As String) As Date
        Try
            If CheckStringForDate(strDateString) Then
                ' The string is returned as is and converted to Date implicitly by the runtime.
                If IsDate(strDateString) Then Return strDateString
                ' Same eight-character year/month/day layout accepted by CheckStringForDate, built
                ' into a Date through HTDate.
                If (strDateString.Length = 8 And
                     IsNumeric(strDateString.Substring(0, 4)) And
                IsNumeric(strDateString.Substring(6, 2)) And
                    IsNumeric(strDateString.Substring(4, 2))) Then
                    Dim d As HTDate = New HTDate()
                    d.Year = strDateString.Substring(0, 4)
                    d.Month = strDateString.Substring(4, 2)
                    d.Day = strDateString.Substring(6, 2)
                    ' Years below 1700 are replaced with 1900, e.g. "16991231" gives year 1900,
                    ' month 12, day 31.
                    If d.Year < 1700 Then d.Year = 1900
                    Return d.GetFullDate()
                End If

                ' Reached only when CheckStringForDate passed but neither conversion above
                ' applied.
                Return New Date(1900, 1, 1)

            ElseIf strDateString.IndexOf(":") > 0 And strDateString.Length = 5 Then  'looks like a time
                If IsNumeric(strDateString.Substring(0, 2)) And IsNumeric(strDateString.Substring(3, 2)) Then
                    Return Date.Parse("1/1/1980 " & strDateString & ":00")
                End If


            End If

            Return New Date(1900, 1, 1)
        Catch ex As Exception
            LogTranslationError(strDateString & vbCr & ex.Message)
            Return New Date(1900, 1, 1)
        End Try
    End Function

    ''' <summary>
    ''' Same as CheckStringForDate except that the IsDate test runs on the decoded form produced by
    ''' DeCodeDTAString rather than on the raw string.
    ''' </summary>
    Private Function CheckDTAForDate(ByVal strPossibleDate As String) As Boolean

        ' this function will see if a string can be converted to date and/or time.  
        If strPossibleDate.Trim = "" Then Return False

        If IsDate(DeCodeDTAString(strPossibleDate)) Then Return True

        If strPossibleDate.Length > 7 Then
            If (strPossibleDate.Length = 8 And
                 IsNumeric(strPossibleDate.Substring(0, 4)) And
            IsNumeric(strPossibleDate.Substring(6, 2)) And
                IsNumeric(strPossibleDate.Substring(4, 2))) Then Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Characters 4, 5 and 6 (1-based, via Mid) carry a year code, a month digit and a day digit,
    ''' which are assembled into an "MM-DD-YYYY" string. Example: a string whose chars 4-6 are "A3F"
    ''' gives year "2000" from getyear, month 3 (position of "3" in "123456789ABC") and day 15
    ''' (position of "F" in the day alphabet), producing "3-15-2000".
    ''' </summary>
    Private Function DeCodeDTAString(ByVal strDTA As String) As Date
        Dim dtaValid As Boolean = True
        Dim ReturnedDateString As String = "mm-dd-yyyy"

        Dim Year As String = String.Empty
        Dim Day As String = String.Empty
        Dim Month As String = String.Empty
        Dim dtaCode As String = String.Empty

        'fixed date field
        ReturnedDateString = UCase(ReturnedDateString)

        ' Mid returns an empty string when the input has fewer than four characters, so short
        ' strings are marked invalid here.
        If Mid(strDTA, 4, 3) = "" Then
            dtaValid = False
        Else
            dtaCode = Mid(strDTA, 4, 1)
            Year = getyear(dtaCode)

            ' Month is the 1-based position of the character in the twelve-symbol list; InStr
            ' yields 0 when the character is absent.
            Month = InStr(1, "123456789ABC", UCase(Mid(strDTA, 5, 1)))
            If Month = "" Then
                dtaValid = False
            Else
                ' Day uses a 31-symbol list: digits 1-9 then letters A-V for 10-31.
                Day = InStr(1, "123456789ABCDEFGHIJKLMNOPQRSTUV", UCase(Mid(strDTA, 6, 1)))
                If Day = "" Then
                    dtaValid = False
                End If
            End If
        End If

        If dtaValid Then
            ' A year code that getyear does not recognise comes back empty and is defaulted to
            ' 2000.
            If Year = "" Then Year = "2000"
            ' Month and day are inserted without zero padding, so the result can be as short as
            ' "1-1-2000".
            ReturnedDateString = ReturnedDateString.Replace("MM", Month)
            ReturnedDateString = ReturnedDateString.Replace("DD", Day)
            ReturnedDateString = ReturnedDateString.Replace("YYYY", Year)

            Return ReturnedDateString
        End If

    End Function

    ''' <summary>
    ''' Maps one code character to a four-digit year: "1" to "9" give 1991 to 1999 and "A" to "Z"
    ''' give 2000 to 2025. Matching is case-sensitive, and any other input returns an empty string.
    ''' </summary>
    Private Function getyear(ByVal chr As String) As String
        Dim year_with_century As String = String.Empty
        Select Case chr
            Case "1"
                year_with_century = "1991"
            Case "2"
                year_with_century = "1992"
            Case "3"
                year_with_century = "1993"
            Case "4"
                year_with_century = "1994"
            Case "5"
                year_with_century = "1995"
            Case "6"
                year_with_century = "1996"
            Case "7"
                year_with_century = "1997"
            Case "8"
                year_with_century = "1998"
            Case "9"
                year_with_century = "1999"
            Case "A"
                year_with_century = "2000"
            Case "B"
                year_with_century = "2001"
            Case "C"
                year_with_century = "2002"
            Case "D"
                year_with_century = "2003"
            Case "E"
                year_with_century = "2004"
            Case "F"
                year_with_century = "2005"
            Case "G"
                year_with_century = "2006"
            Case "H"
                year_with_century = "2007"
            Case "I"
                year_with_century = "2008"
            Case "J"
                year_with_century = "2009"
            Case "K"
                year_with_century = "2010"
            Case "L"
                year_with_century = "2011"
            Case "M"
                year_with_century = "2012"
            Case "N"
                year_with_century = "2013"
            Case "O"
                year_with_century = "2014"
            Case "P"
                year_with_century = "2015"
            Case "Q"
                year_with_century = "2016"
            Case "R"
                year_with_century = "2017"
            Case "S"
                year_with_century = "2018"
            Case "T"
                year_with_century = "2019"
            Case "U"
                year_with_century = "2020"
            Case "V"
                year_with_century = "2021"
            Case "W"
                year_with_century = "2022"
            Case "X"
                year_with_century = "2023"
            Case "Y"
                year_with_century = "2024"
            Case "Z"
                year_with_century = "2025"
        End Select
        Return year_with_century
    End Function

#End Region

#End Region
#Region "Source Expressions"

    ''' <summary>
    ''' The expression is "COMMAND" or "COMMAND,TABLE", where COMMAND is FIRSTROW, NEXTROW or
    ''' PREVROW in any case. It returns True when mdrwSourceRow now holds a row, so callers can loop
    ''' on it. Any element after the second is ignored.
    ''' </summary>
    Friend Function PerformIterativeIncr(ByVal strExpr As String) As Boolean

        Dim strExprArray() As String = strExpr.Split(",")
        If strExprArray.Length < 1 Then Return False ' leave the same row

        ' if an init expr is supplied in strExpr then overwrite the match data table
        If strExprArray.Length = 2 Then
            ' attempt to get the new source table name
            Try

                ' With a second element the current source table is switched first; a failed
                ' lookup is logged and the previous table stays in place.
                mdtSourceTable = dsSource.Tables(strExprArray(1).ToUpper)
            Catch ex As Exception
                LogTranslationError("Failed in attempt to iterate to " & strExprArray(1).ToUpper & " ex = " & ex.Message)

            End Try
        End If


        Try

            Select Case UCase(strExprArray(0))
                Case "FIRSTROW"
                    If Not mdtSourceTable Is Nothing Then
                        If mdtSourceTable.Rows.Count > 0 Then
                            ' FIRSTROW resets the counter to 0 even when the table is empty, so a
                            ' later NEXTROW starts from a known position.
                            SetSourceRowNumber(mdtSourceTable.TableName, 0)
                            mdrwSourceRow = mdtSourceTable.Rows(0)
                            Return True
                        Else
                            mdrwSourceRow = Nothing
                            SetSourceRowNumber(mdtSourceTable.TableName, 0)
                            Return False
                        End If
                    Else
                        mdrwSourceRow = Nothing
                        Return False
                    End If
                Case "NEXTROW"
                    ' The counter is advanced before the partition check, so reaching
                    ' Baby_List_Partition_Length triggers a reload of the next chunk and the
                    ' counter goes back to 0 within that new chunk.
                    IncrementSourceRowNumber(mdtSourceTable.TableName, 1)
                    If (mblnPartitionBabyTable AndAlso mdtSourceTable.TableName.Contains("baby") AndAlso GetSourceRowNumber(mdtSourceTable.TableName) = Baby_List_Partition_Length) Then
                        ' Empty where and sort arguments are passed because, for baby tables with
                        ' partitioning on, LoadDataFromConnectionTable builds its own SQL.
                        If Not LoadDataFromConnectionTable(mdtSourceTable.TableName, "", "") Then
                            LogTranslationError("could not load baby table partition")
                            Throw New BusinessLayer.Exceptions.TableDoesNotExistException(Environment.NewLine & "HT35 baby data could not be imported.  Please review the import log for exception details.")
                        End If
                        SetSourceRowNumber(mdtSourceTable.TableName, 0)
                    End If
                    Dim source_row_number As Long = GetSourceRowNumber(mdtSourceTable.TableName)

                    ' Running past the last row clears the current row and rewinds the counter to
                    ' 0 so the same table can be iterated again from the start.
                    If source_row_number < mdtSourceTable.Rows.Count Then
                        mdrwSourceRow = mdtSourceTable.Rows(source_row_number)
                        Return True
                    Else
                        mdrwSourceRow = Nothing
                        SetSourceRowNumber(mdtSourceTable.TableName, 0) ' this will only post incoming tblChild to zero.  In all other recursive cases this happens naturally
                        Return False
                    End If

                Case "PREVROW"
                    Dim source_row_number As Long = GetSourceRowNumber(mdtSourceTable.TableName)
                    ' No move is made from row 0.
                    If source_row_number < 1 Then Return False
                    IncrementSourceRowNumber(mdtSourceTable.TableName, -1)
                    mdrwSourceRow = mdtSourceTable.Rows(source_row_number)
                    Return True
                Case Else
                    Return False
            End Select

        Catch ex As Exceptions.TableDoesNotExistException
            ' A missing-table error from the partition reload is rethrown so the import stops;
            ' every other exception, such as a null mdtSourceTable, is logged and turns into
            ' False.
            Throw ex

        Catch ex As Exception
            LogTranslationError("IterativeIncr, exp=" & strExpr & " exc=" & ex.Message)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Splits "table, primaryKey, parentKey, sort" into its trimmed parts and clears all four
    ''' outputs first, so omitted trailing parts come back empty. Example: "tblA, id, pid, name"
    ''' gives "tblA", "id", "pid" and " order by name".
    ''' </summary>
    Private Sub GetTableAndKeyNameFromInitExpr(ByVal strInitExpression As String,
    ByRef strTableName As String, ByRef strPrimaryKeyName As String,
    ByRef strParentKeyName As String, ByRef strSortExpression As String)

        Dim strExprArray() As String = strInitExpression.Split(",")
        strTableName = ""
        strPrimaryKeyName = ""
        strParentKeyName = ""
        strSortExpression = ""

        If strExprArray.Length > 0 Then 'get table and key 
            strTableName = strExprArray(0).Trim
            If strExprArray.Length > 1 Then
                strPrimaryKeyName = strExprArray(1).Trim
                If strExprArray.Length > 2 Then
                    strParentKeyName = strExprArray(2).Trim
                    If strExprArray.Length > 3 Then
                        ' The sort part is prefixed with " order by " so it can be appended
                        ' straight onto a select statement.
                        strSortExpression = " order by " & strExprArray(3).Trim
                    End If
                End If
            End If
        Else
            ' iterative by default
        End If

    End Sub

    Private Function GetNewID() As Guid
        ' Ids come from the rules dataset, not from Guid.NewGuid in this class.
        Return dsRules.GetNextID
    End Function

    ''' <summary>
    ''' Compares one named column of the current source row with the row before it, with the
    ''' position taken from the current table's counter. At row 0 there is no previous row, so the
    ''' result is False.
    ''' </summary>
    Private Function PeviousRowFieldValueWasSame(ByVal strFieldToCheck As String) As Boolean
        ' look at a the PK of the previous row.  Compare with this one.
        ' if the same then return true.  NO multi column support for now.
        Dim drwSourceRow As DataRow
        Dim drwPrevSourceRow As DataRow
        Dim lngSourceRowNumber As Long
        Dim shtColumnIndex As Int16 = 0
        Dim blnReturn As Boolean = False

        lngSourceRowNumber = GetSourceRowNumber(mdtSourceTable.TableName)
        If lngSourceRowNumber > 0 Then
            drwSourceRow = mdtSourceTable.Rows(lngSourceRowNumber)
            drwPrevSourceRow = mdtSourceTable.Rows(lngSourceRowNumber - 1)
            If drwSourceRow(strFieldToCheck) = drwPrevSourceRow(strFieldToCheck) Then blnReturn = True
        End If

        Return blnReturn


        'end function PeviousRowFieldValueWasSame

    End Function
    ''' <summary>
    ''' Compares columns 0 through the given index of the current and previous rows as strings,
    ''' stopping at the first mismatch. It returns True only when every compared column matched.
    ''' Example: with index 2, if columns 0 and 1 match but column 2 differs, the count is 2, not 3,
    ''' and the result is False.
    ''' </summary>
    Private Function PeviousRowWasSame(ByVal compare_until_column_index As Int16) As Boolean

        ' this will loop through the current row and the previous row
        ' and see if the column values are the same for the primary
        ' keys.  Used with BaBaby_List to see if a the outer join
        ' created a duplicate parent row.

        If compare_until_column_index < 0 Then Return False
        Dim drwSourceRow As DataRow
        Dim drwPrevSourceRow As DataRow
        Dim lngSourceRowNumber As Long
        Dim shtColumnIndex As Int16 = 0
        Dim shtSameColumnCounter As Int16 = 0
        Dim blnReturn As Boolean = False

        lngSourceRowNumber = GetSourceRowNumber(mdtSourceTable.TableName)
        If lngSourceRowNumber > 0 Then
            drwSourceRow = mdtSourceTable.Rows(lngSourceRowNumber)
            drwPrevSourceRow = mdtSourceTable.Rows(lngSourceRowNumber - 1)
            ' An index past the last column is clamped so the loop cannot read beyond the row.
            If compare_until_column_index >= drwSourceRow.ItemArray.Length Then
                compare_until_column_index = drwSourceRow.ItemArray.Length - 1
            End If
            For shtColumnIndex = 0 To compare_until_column_index
                If drwSourceRow(shtColumnIndex).ToString() = drwPrevSourceRow(shtColumnIndex).ToString() Then
                    shtSameColumnCounter += 1
                Else
                    Exit For
                End If
            Next
        End If
        If shtSameColumnCounter > 0 AndAlso
            shtSameColumnCounter = (compare_until_column_index + 1) Then blnReturn = True

        Return blnReturn

    End Function

#End Region
#Region "Load Data"

    ''' <summary>
    ''' Checks how the connection string names its provider. For an .MDB file the "Tables" schema is
    ''' filtered with LIKE, so the name may contain LIKE wildcards. For SQLOLEDB it asks SQL
    ''' Server's object_ID. Any other provider, and any exception, yields True.
    ''' </summary>
    Private Function SourceConnectionTableExists(ByVal strTablename As String) As Boolean
        Dim cmd As New OleDbCommand
        Dim lngCount As Object
        Try

            cmd.CommandType = CommandType.Text
            cmd.Connection = cnnSource
            Dim dtSchema As DataTable
            If cnnSource.ConnectionString.ToUpper.IndexOf(".MDB") > 0 Then
                dtSchema = cnnSource.GetSchema("Tables")
                If dtSchema.Select("TABLE_NAME like '" & strTablename & "'").Length > 0 Then
                    Return True
                Else
                    Return False
                End If
            ElseIf cnnSource.ConnectionString.ToUpper.IndexOf("SQLOLEDB") > 0 Then
                ' OLE DB parameters are positional, so the "@TableName" name is not matched
                ' against the "?" placeholder; only its order matters.
                cmd.CommandText = "select case when object_ID(?) is null then 0 else 1 end as c "
                cmd.Parameters.AddWithValue("@TableName", strTablename)
                lngCount = cmd.ExecuteScalar
                If lngCount.Equals(DBNull.Value) OrElse lngCount = 0 Then
                    Return False
                Else
                    Return True
                End If

            End If
            Return True
        Catch ex As Exception
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Replaces any earlier copy of the table in dsSource with fresh rows and records the row count
    ''' in lngRowsImported. strWhereSQL and strIncomingSortExpr are appended directly after the
    ''' table name, so each must carry its own leading keyword and spacing.
    ''' </summary>
    Private Function LoadDataFromConnectionTable(ByVal strTableName As String, ByVal strWhereSQL As String,
                                                 ByVal strIncomingSortExpr As String) As Boolean

        Dim cmd As New OleDbCommand
        Dim dtSource As DataTable
        Dim adpSource As OleDbDataAdapter
        Dim strSQL As String
        Try

            cmd.CommandType = CommandType.Text
            cmd.Connection = cnnSource

            If dsSource Is Nothing Then
                dsSource = New DataSet
            ElseIf Not dsSource.Tables(strTableName) Is Nothing Then
                ' The old table is removed first so Fill creates it anew instead of merging new
                ' rows into stale ones.
                dsSource.Tables.Remove(strTableName)
            End If

            strSQL = ""
            cmd.CommandText = strSQL

            ' Partitioned baby tables are read one chunk at a time; mlngLastHT35ID is taken from
            ' NextHT35BabyTableID once the partition SQL has been built.
            If strTableName.Contains("baby") AndAlso mblnPartitionBabyTable Then
                strSQL = NextHT35BabyTablePartitionSQL()
                mlngLastHT35ID = NextHT35BabyTableID()
            Else
                strSQL = "select * from " & strTableName & strWhereSQL & " " & strIncomingSortExpr
            End If

            cmd.CommandText = strSQL

            adpSource = New OleDbDataAdapter(cmd)
            adpSource.Fill(dsSource, strTableName)

            dtSource = dsSource.Tables(strTableName)
            lngRowsImported = dtSource.Rows.Count
            ' Each load adds an extra "ImportRow" column to the filled table.
            dtSource.Columns.Add("ImportRow")

            cmd.Dispose()
            cmd = Nothing

            Return True

        Catch ex As Exception
            Try
                cmd.Dispose()
                cmd = Nothing
            Catch ex2 As Exception

            End Try

            LogTranslationError("Could not load data from Conn Table ex=" & ex.Message)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Replaces dsSource with whatever tables ReadXml infers from the file; strSourcePath is
    ''' concatenated directly with the file name, so it must end with a path separator.
    ''' </summary>
    Private Function LoadDataFromXML(ByRef strMessage As String, ByVal strSourcePath As String, ByVal strSourceFileName As String) As Boolean
        Try
            dsSource = New DataSet()
            Dim settings As New XmlReaderSettings()
            ' DTDs are ignored and no resolver is set, so external resources referenced by the
            ' file are not fetched.
            settings.DtdProcessing = DtdProcessing.Ignore
            settings.XmlResolver = Nothing
            Using reader As XmlReader = XmlReader.Create(strSourcePath & strSourceFileName, settings)
                dsSource.ReadXml(reader, XmlReadMode.Auto)
            End Using

            Return True

        Catch ex As Exception
            LogTranslationError("Could not load data from XML file: " & ex.Message)
            ' Setting the abort flag stops the wider translation, not just this load.
            mblnAbortTranslation = True
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Reads a delimited text file through the ODBC text driver, whose Dbq is the folder and whose
    ''' table name is the file name. Before connecting it requires a schema: either the
    ''' SchemaFilePath from the import model, or a Schema.ini in the source folder.
    ''' </summary>
    Private Function LoadDataFromTXT(ByRef strMessage As String, ByVal strSourcePath As String,
                                     ByVal strSourceFileName As String, ByVal blnSkipFirstRow As Boolean) As Boolean

        Dim cmd As System.Data.Odbc.OdbcCommand
        Dim cnn As New System.Data.Odbc.OdbcConnection
        Dim adp As New System.Data.Odbc.OdbcDataAdapter()
        Dim cnString As String

        cnString = "Driver={Microsoft Text Driver (*.txt; *.csv)};Dbq=" & strSourcePath & ";Extensions=asc,csv,tab,txt;"
        Dim strSchemaPath As String = ""
        If Not (dsRules.Import_Data_Model(0).IsNull("SchemaFilePath")) Then
            strSchemaPath = dsRules.Import_Data_Model(0).SchemaFilePath
        End If
        ' Dir returns an empty string when the file does not exist, which is how a missing schema
        ' is detected.
        If strSchemaPath <> "" AndAlso Dir(strSchemaPath) = "" Then
            strMessage = strMessage & " Cannot locate schema at:" & strSchemaPath
            Return False
        ElseIf strSchemaPath = "" AndAlso Dir(strSourcePath & "Schema.ini") = "" Then
            strMessage = strMessage & " Cannot locate schema at:" & strSourcePath
            Return False
        End If

        Try
            cnn.ConnectionString = cnString
            cnn.Open()
            cmd = New System.Data.Odbc.OdbcCommand("Select * From [" & strSourceFileName & "]", cnn)

            dsSource = New DataSet
            adp.SelectCommand = cmd
            ' The rows are loaded into a table named "Ltextimport", which becomes Tables(0) of the
            ' new DataSet.
            adp.Fill(dsSource, "Ltextimport")
            ' The count is taken before any header row is removed, so with blnSkipFirstRow set it
            ' includes that header.
            lngRowsImported = dsSource.Tables(0).Rows.Count
            If blnSkipFirstRow And lngRowsImported > 0 Then
                dsSource.Tables(0).Rows.RemoveAt(0)
            End If


            ' if there are less than 3 columns then abort translation
            Dim shtColumnIndex As Integer = 0
            Dim intColumnsWithDataCount As Integer = 0
            ' Counts non-null cells in the first remaining row, stopping at three. A file with
            ' fewer than three filled columns is rejected, and an empty table makes Rows(0) throw,
            ' which is handled by the general catch.
            For shtColumnIndex = 0 To dsSource.Tables(0).Columns.Count - 1
                If Not dsSource.Tables(0).Rows(0).IsNull(shtColumnIndex) Then
                    intColumnsWithDataCount += 1
                    If intColumnsWithDataCount > 2 Then Exit For
                End If
            Next
            If intColumnsWithDataCount < 3 Then
                LogTranslationError("Invalid TXT file contents.  Three columns must contain data.  This file may be an XML file.")
                mblnAbortTranslation = True
                If Not cnn Is Nothing And cnn.State = ConnectionState.Open Then cnn.Close()
                Return False
            End If

            cnn.Close()
        Catch ex As DuplicateNameException
            ' A DuplicateNameException here is logged as a schema problem for this file.
            LogTranslationError("Problems with schema file! Make sure 'Schema.ini' exists in " & strSourcePath & ", also make sure it has an entry for " & strSourceFileName & " ex " & ex.Message)
            mblnAbortTranslation = True
            Return False
        Catch ex As Exception
            LogTranslationError("Could not load data from text file: " & ex.Message)
            mblnAbortTranslation = True
            Return False
        Finally
            ' The connection is closed on every path, including the early returns and the
            ' exception handlers.
            If Not cnn Is Nothing And cnn.State = ConnectionState.Open Then cnn.Close()
        End Try
        Return True
    End Function

#End Region

End Class
