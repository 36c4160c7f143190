''' <summary>
''' Writes the tables of a ProgramInfoDataSet into dBASE files in one directory through the Jet OLE
''' DB provider, one file per DBFFileInfoElement. The shared constructor loads the element list
''' once, and every method walks it in the same order. ExportDataSet opens a single connection whose
''' data source is the directory, and WriteDataSetToDBFFiles then creates or empties each file and
''' inserts the rows. Each element supplies the dataset table, the file name used as the SQL table
''' name, the source-to-destination column mapping, per-column widths and the key column that
''' decides which rows are written.
''' </summary>
Friend Class DBFFileConverter
    ''' <summary>
    ''' The directory path is appended after Data Source, and Jet's dBASE driver treats that folder
    ''' as the database and each .dbf file in it as a table.
    ''' </summary>
    Private Const BASE_DBF_STRING As String = "Provider=Microsoft.Jet.OLEDB.4.0;Extended Properties=dBASE IV;User ID=Admin;Password=;Data Source="

    ''' <summary>
    ''' Filled once by the shared constructor and read by every method, so all of them see the same
    ''' files in the same order.
    ''' </summary>
    Private Shared elements() As DBFFileInfoElement
    Private Const DBF_EXTENSION As String = ".dbf"

    ''' <summary>
    ''' Width given to every text column when a file is created; the narrower per-column widths from
    ''' the element are applied only when values are inserted.
    ''' </summary>
    Private Const COLUMN_LENGTH As Integer = 100

    ' DBFFileInfoElements
    Shared Sub New()
        elements = DBFFileInfoElementFactory.GetElementsToExportToDBFFile()
    End Sub

    ' check to see if dbf files exist in the directory where export will occur
    Public Shared Function PreviousExportFilesExist(ByVal directory_path As String) As Boolean
        ' The path is joined directly to the file name, so directory_path must end with a
        ' separator, for example "C:\out\" & "Pednames" & ".dbf"; the loop stops at the first file
        ' found, so one existing file is enough to return True.
        Dim export_files_exist As Boolean = False

        Dim i As Integer
        Dim file As String

        For i = 0 To elements.Length - 1
            file = directory_path & elements(i).File & DBF_EXTENSION
            export_files_exist = System.IO.File.Exists(file)

            If export_files_exist Then
                Exit For
            End If
        Next

        Return export_files_exist
    End Function

    ' exports current dataset to dbf files
    Public Shared Sub ExportDataSet(ByVal contents As ProgramInfoDataSet, ByVal directory_path As String)
        Dim dBASE_string As String = GetConnectionString(directory_path)
        ' The Jet provider is Windows' alone. Mono's OleDbConnection throws as it is made and again
        ' when the garbage collector finalizes it, which ends the program, so none is made there.
        If Environment.OSVersion.Platform = PlatformID.Unix Then Throw New NotSupportedException("The dBASE files need the Microsoft Jet OLE DB provider, which this machine lacks.")
        ' One connection serves every table, so a failure partway through leaves the files already
        ' written in place, while Finally still closes and disposes it.
        Dim dbf_connection As New System.Data.OleDb.OleDbConnection(dBASE_string)

        Try
            dbf_connection.Open()

            WriteDataSetToDBFFiles(dbf_connection, contents, directory_path)
        Finally
            dbf_connection.Close()
            dbf_connection.Dispose()
            dbf_connection = Nothing
        End Try
    End Sub

    Private Shared Sub WriteDataSetToDBFFiles(ByVal connection As System.Data.OleDb.OleDbConnection, _
                                              ByVal contents As ProgramInfoDataSet, ByVal dir_path As String)

        Dim i As Integer = 0
        Dim table_contents As DataTable

        For i = 0 To elements.Length - 1
            table_contents = Common.ExtractTableFromDataSet(contents, elements(i).TableName)
            ' handle the empty contents files
            Dim dbfFile As String = elements(i).File & DBF_EXTENSION
            Dim dbfpath As String = dir_path & dbfFile
            ' A missing file is created with the element's columns, but an existing file only has
            ' its rows deleted, so it keeps whatever column layout it already has.
            If Not System.IO.File.Exists(dbfpath) Then
                CreateDBFFile(connection, elements(i))
            Else
                EmptyDBFFileContents(connection, dbfFile)
            End If
            ' Runs after the create or delete step so that every file holds only this export's
            ' rows.
            InsertDataIntoDBFFile(connection, table_contents, elements(i))
        Next
    End Sub

    Private Shared Function GetConnectionString(ByVal file_path As String) As String
        Return BASE_DBF_STRING & file_path
    End Function

    ' writes the dbf file using the dbf file info element to get the column names and sizes
    Private Shared Sub CreateDBFFile(ByVal connection As System.Data.OleDb.OleDbConnection, ByVal element As DBFFileInfoElement)
        ' For the Screener element this builds "Create table screener.dbf(code
        ' varchar(100),definition varchar(100),[order] double,show varchar(100))"; the loop counts
        ' SourceColumns but reads DestinationColumns, so both arrays must have the same length.
        Dim create_command As String = "Create table " & element.File & ".dbf("

        Dim i As Integer
        Dim column_name As String
        For i = 0 To element.SourceColumns.Length - 1
            column_name = element.DestinationColumns(i)

            If i <> element.SourceColumns.Length - 1 Then
                ' The name is bracketed because ORDER is an SQL keyword; this exact string is the
                ' only one made numeric, and every other column becomes text.
                If column_name = "[order]" Then
                    create_command += column_name & " double,"
                Else
                    create_command += column_name & " varchar(" & COLUMN_LENGTH & "),"
                End If
            Else
                If column_name = "[order]" Then
                    create_command += column_name & " double)"
                Else
                    create_command += column_name & " varchar(" & COLUMN_LENGTH & "))"
                End If
            End If
        Next

        Dim create_cmd As New System.Data.OleDb.OleDbCommand
        Try
            create_cmd.CommandType = CommandType.Text
            create_cmd.Connection = connection
            create_cmd.CommandText = create_command
            create_cmd.ExecuteNonQuery()
        Finally
            create_cmd.Dispose()
        End Try
    End Sub

    ' writes the data to the file according to the element information
    Private Shared Sub InsertDataIntoDBFFile(ByVal connection As System.Data.OleDb.OleDbConnection, ByVal table_contents As DataTable, _
                                             ByVal element As DBFFileInfoElement)
        Dim source_columns() As String = element.SourceColumns
        Dim destination_columns() As String = element.DestinationColumns
        Dim destination_column_widths() As Short = element.DestinationColumnWidths
        Dim dbffile As String = element.File & DBF_EXTENSION

        Dim i, j As Integer
        Dim current_row As DataRow

        For j = 0 To table_contents.Rows.Count - 1
            current_row = table_contents.Rows(j)
            Dim insert_command As String = " INSERT INTO " & dbffile & " values("

            ' Rows whose key is null or blank are skipped entirely, and no statement is sent for
            ' them.
            If IsPrimaryKeyValid(current_row, element.PrimaryKey) Then
                For i = 0 To source_columns.Length - 1
                    Dim column_name As String = source_columns(i)

                    Dim destination_column As String = destination_columns(i)
                    Dim value As Object = current_row.Item(column_name)

                    ' get the visibility stored in the dataset
                    If String.Compare(column_name, "visibility") = 0 Then
                        value = Common.GetStringValueForVisibilityColumn(value)
                    End If

                    ' The last column closes the values list with ")" instead of a comma, which
                    ' mirrors the column layout built in CreateDBFFile.
                    If i <> source_columns.Length - 1 Then
                        If destination_column = "[order]" Then
                            insert_command += ExtractDoubleValue(value) & ","
                        Else
                            ' Text values are wrapped in single quotes here, which is why
                            ' ExtractStringValue strips any apostrophes from them.
                            insert_command += "'" & ExtractStringValue(value, destination_column_widths(i)) & "',"
                        End If
                    Else
                        If destination_column = "[order]" Then
                            insert_command += ExtractDoubleValue(value) & ")"
                        Else
                            insert_command += "'" & ExtractStringValue(value, destination_column_widths(i)) & "')"
                        End If
                    End If
                Next
                ' Each row is sent as its own statement; a Screener row might read " INSERT INTO
                ' screener.dbf values('12','Dr A',3,'…')".
                InsertContents(connection, insert_command)
            End If
        Next
    End Sub

    Private Shared Function IsPrimaryKeyValid(ByVal current_row As DataRow, ByVal primary_key_name As String) As Boolean
        ' DataRow.Item throws if the table has no column with this name, so the key column must
        ' exist even when it is not exported.
        Dim PrimaryKeyValue As Object = current_row.Item(primary_key_name)

        Dim ReturnBool As Boolean

        ReturnBool = Not IsDBNull(PrimaryKeyValue)

        If ReturnBool = True Then
            ' A value that is only whitespace, such as "  ", counts as no key.
            If PrimaryKeyValue.ToString.Trim.Equals(String.Empty) Then
                ReturnBool = False
            End If
        End If

        Return ReturnBool
    End Function

    Private Shared Sub InsertContents(ByVal conn As System.Data.OleDb.OleDbConnection, ByVal command_text As String)
        Dim command As New System.Data.OleDb.OleDbCommand
        Try
            command.CommandType = CommandType.Text
            command.Connection = conn
            command.CommandText = command_text
            command.ExecuteNonQuery()
        Finally
            command.Dispose()
        End Try
    End Sub

    Private Shared Sub EmptyDBFFileContents(ByVal connection As System.Data.OleDb.OleDbConnection, ByVal tableName As String)
        Dim command As New System.Data.OleDb.OleDbCommand
        Try
            command.CommandType = CommandType.Text
            command.Connection = connection
            ' WriteDataSetToDBFFiles already passes a name like "peds.dbf", so no suffix is added
            ' then; a name of four characters or fewer, such as "peds", is left unchanged.
            If tableName.Length > 4 Then
                If tableName.Substring(tableName.Length - 4).ToLower <> ".dbf" Then
                    tableName = tableName & ".dbf"
                End If
            End If

            command.CommandText = "Delete From " & tableName
            command.ExecuteNonQuery()
        Finally
            command.Dispose()
        End Try
    End Sub

    Private Shared Function ExtractStringValue(ByVal column_contents As Object, ByVal max_length As Short) As String
        ' A null value becomes an empty string between the quotes.
        If IsDBNull(column_contents) Then
            Return String.Empty
        End If

        ExtractStringValue = column_contents.ToString.Trim
        ' Apostrophes are removed, not escaped, so "O'Brien" is written as "OBrien".
        ExtractStringValue = ExtractStringValue.Replace("'", String.Empty)

        ' Values are cut to the element's width, so "12345" with a width of 4 becomes "1234"; a
        ' width of 0 writes an empty string.
        If Len(ExtractStringValue) > max_length Then
            ExtractStringValue = ExtractStringValue.Substring(0, max_length)
        End If
    End Function

    ''' <summary>
    ''' Used only for "[order]" columns; the value goes through Double and then a string before
    ''' CInt, so a list_order of 3.0 is written as the bare number 3.
    ''' </summary>
    Private Shared Function ExtractDoubleValue(ByVal column_contents As Object) As Integer
        If IsDBNull(column_contents) Then
            Return 0
        End If

        Dim double_string As String
        double_string = CStr(Convert.ToDouble(column_contents))
        Return CInt(double_string)
    End Function
End Class
