' Writes selected tables of a ProgramInfoDataSet out as comma-delimited text files, one file per
' element from TextFileInfoElementFactory, loaded once by the shared constructor. ExportDataSet
' pulls each element's table and passes it to WriteDataTableContentsToTextFile, which writes one
' line per row with a non-blank key, in the element's column order. String columns are trimmed,
' stripped of double quotes and wrapped in quotes; other columns are written with ToString.
' PreviousExportFilesExist checks the same file names, so it can tell whether an earlier export is
' in the folder.
Imports System.IO
Friend Class TextFileConverter

    ''' <summary>
    ''' Filled once for the type; both public methods walk it in the same order.
    ''' </summary>
    Private Shared elements() As TextFileInfoElement
    Public Const TEXT_FILE_DELIMITER As String = ","

    Shared Sub New()

        elements = TextFileInfoElementFactory.GetElementsToExportToTextFile()

    End Sub

    ''' <summary>
    ''' Returns True as soon as any element's .txt file exists. directory_path is joined by plain
    ''' concatenation, so it must end with a path separator.
    ''' </summary>
    Public Shared Function PreviousExportFilesExist(ByVal directory_path As String) As Boolean

        Dim exists As Boolean = False

        Dim absluteFilePath As String

        For x As Integer = 0 To elements.Length - 1

            absluteFilePath = directory_path & elements(x).TextFile & ".txt"
            exists = File.Exists(absluteFilePath)
            If exists Then

                Exit For

            End If

        Next

        Return exists

    End Function

    ''' <summary>
    ''' Writes one file per element; File.CreateText replaces a file that already exists.
    ''' </summary>
    Public Shared Sub ExportDataSet(ByVal contents As ProgramInfoDataSet, ByVal directory_path As String)

        Dim workingCopy As DataTable
        Dim absluteFilePath As String

        For x As Integer = 0 To elements.Length - 1

            workingCopy = Common.ExtractTableFromDataSet(contents, elements(x).TableName)
            absluteFilePath = directory_path & elements(x).TextFile & ".txt"
            WriteDataTableContentsToTextFile(workingCopy, absluteFilePath, elements(x))

        Next

    End Sub

    Private Shared Sub WriteDataTableContentsToTextFile(ByVal table_contents As DataTable, ByVal file_name As String, ByVal element As TextFileInfoElement)

        Dim numberOfRows As Integer = table_contents.Rows.Count
        Dim columns_to_write() As String = element.ColumnsToWrite
        Dim primary_key_name As String = element.PrimaryKey
        Dim value As Object
        Dim currentCol As String
        Dim cur_row As DataRow
        ' An empty table still produces a file, through Common.CreateEmptyFile.
        If numberOfRows = 0 Then
            Common.CreateEmptyFile(file_name)
            Return
        End If
        ' The writer is closed in Finally, so the file handle is released even if writing a row
        ' throws.
        Dim file_contents As StreamWriter = File.CreateText(file_name)
        Try
            For y As Integer = 0 To numberOfRows - 1

                cur_row = table_contents.Rows.Item(y)
                ' Rows with a null or blank key are skipped whole and leave no line.
                If IsPrimaryKeyValid(cur_row, primary_key_name) Then

                    For x As Integer = 0 To columns_to_write.Length - 1

                        currentCol = columns_to_write(x)
                        value = cur_row.Item(currentCol)
                        ' The visibility column, matched case-sensitively, is turned into its
                        ' string form; its quoting still follows the table column's type.
                        If String.Compare(currentCol, "visibility") = 0 Then
                            value = Common.GetStringValueForVisibilityColumn(value)
                        End If
                        ' Every column but the last is followed by the delimiter. Example: a
                        ' numeric id 12 and a string name Ann give 12,"Ann" and then a newline.
                        If x <> columns_to_write.Length - 1 Then

                            WriteFieldToFileWithDelimiter(table_contents.Columns(currentCol), value, file_contents)
                        Else
                            WriteFieldToFileWithoutDelimiter(table_contents.Columns(currentCol), value, file_contents)

                        End If

                    Next

                    file_contents.Write(file_contents.NewLine)

                End If

            Next
        Finally
            file_contents.Close()
            file_contents = Nothing
        End Try
    End Sub

#Region "Write Field To File"

    Private Shared Sub WriteFieldToFileWithDelimiter(ByVal column As DataColumn, ByVal contents As Object, ByVal file_contents As StreamWriter)

        ' The column's declared type, not the value, decides quoting, so a DBNull is written as ""
        ' in a string column and as nothing in any other column.
        If column.DataType.Equals(System.Type.GetType("System.String")) Then

            WriteStringFieldToFileWithDelimiter(contents, file_contents)

        Else

            WriteNonStringFieldToFileWithDelimiter(contents, file_contents)

        End If

    End Sub

    Private Shared Sub WriteFieldToFileWithoutDelimiter(ByVal column As DataColumn, ByVal contents As Object, ByVal file_contents As StreamWriter)

        If column.DataType.Equals(System.Type.GetType("System.String")) Then

            WriteStringFieldToFileWithoutDelimiter(contents, file_contents)

        Else

            WriteNonStringFieldToFileWithoutDelimiter(contents, file_contents)

        End If

    End Sub

#Region "String Field"

    ''' <summary>
    ''' Example: the value  He said "hi", ok  becomes "He said hi, ok", so a comma inside stays
    ''' within the quotes.
    ''' </summary>
    Private Shared Sub WriteStringFieldToFileWithDelimiter(ByVal contents As Object, ByVal file_contents As StreamWriter)

        file_contents.Write(Chr(34) & ConvertStringToAcceptableFormat(contents.ToString) & Chr(34) & TEXT_FILE_DELIMITER)

    End Sub

    Private Shared Sub WriteStringFieldToFileWithoutDelimiter(ByVal contents As Object, ByVal file_contents As StreamWriter)

        file_contents.Write(Chr(34) & ConvertStringToAcceptableFormat(contents.ToString) & Chr(34))

    End Sub

#End Region

#Region "Non-String Field"

    Private Shared Sub WriteNonStringFieldToFileWithDelimiter(ByVal contents As Object, ByVal file_contents As StreamWriter)

        file_contents.Write(contents.ToString & TEXT_FILE_DELIMITER)

    End Sub

    Private Shared Sub WriteNonStringFieldToFileWithoutDelimiter(ByVal contents As Object, ByVal file_contents As StreamWriter)

        file_contents.Write(contents.ToString)

    End Sub

#End Region

#End Region

#Region "Primary Key Validation"

    ''' <summary>
    ''' A key is valid when it is not DBNull and not empty after trimming; a key of only spaces
    ''' counts as missing.
    ''' </summary>
    Private Shared Function IsPrimaryKeyValid(ByVal current_row As DataRow, ByVal primary_key_name As String) As Boolean

        Dim primary_key_value As Object = current_row.Item(primary_key_name)
        Dim contains_value As Boolean = Not IsDBNull(primary_key_value)
        If contains_value Then

            If primary_key_value.ToString.Trim.Equals(String.Empty) Then

                contains_value = False

            End If

        End If

        Return contains_value

    End Function

#End Region

#Region "Data Formatting"

    ''' <summary>
    ''' Trimming and removing every double quote keeps the value from closing its surrounding quotes
    ''' early.
    ''' </summary>
    Private Shared Function ConvertStringToAcceptableFormat(ByVal contents As String) As String

        contents = contents.Trim
        contents = contents.Replace(Chr(34), String.Empty)
        Return contents

    End Function

#End Region

End Class
