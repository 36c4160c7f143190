#Region " Imports "

Imports System.IO
Imports System.Text
Imports System.Xml
Imports System.Data
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports System.Math
Imports System.Drawing

#End Region

''' <summary>
''' Shared helpers grouped as database fill and command helpers, SQL text builders, file and CSV
''' writers, date and weight conversions, string checks, settings accessors, letter margins and the
''' HTKeySet key container. Because this is a Module, every member can be called without an instance
''' or qualifier.
''' </summary>
Public Module Common
    ''' <summary>
    ''' Sentinel for "no date". IsNullDate also treats this value as null, but it compares against
    ''' its own literal, so changing this constant alone does not change IsNullDate.
    ''' </summary>
    Public Const DATE_NULL As Date = #1/1/1900#

    ''' <summary>
    ''' Items the fix tools (MedicalPersons.SystemItemIsBeingUsed and ReplaceItem) look up and
    ''' replace, each as the id of the merge view over the item's table. ObjPropo is a custom field
    ''' (Object_Property_Name); its Merge_View row must carry this id.
    ''' </summary>
    Public Enum HiTrackItemType As Short
        ObjPropo = 45
    End Enum

    ''' <summary>
    ''' Fills ds with the code list for the Nursery_level table and stores it under tableName. The
    ''' adapter opens and closes the connection itself because it starts closed. It uses the same
    ''' stored procedure as fillCodeTableDDL, with the table name fixed.
    ''' </summary>
    Public Sub getNurseryTable(ByVal ds As DataSet, ByVal connectionString As String, ByVal tableName As String)
        Dim cmd As SqlCommand
        Dim conn As SqlConnection
        Dim da As SqlDataAdapter
        da = New SqlDataAdapter
        cmd = New SqlCommand
        conn = New SqlConnection(connectionString)
        da.SelectCommand = cmd
        cmd.Connection = conn
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "procCodeListSelect"
        cmd.Parameters.Add("@TableName", SqlDbType.VarChar, 100).Value = "Nursery_level"
        da.Fill(ds, tableName)
    End Sub

    ''' <summary>
    ''' Fills ds under tableName with the result of procBabyAddSelectFacility, which is called with
    ''' no parameters; the adapter opens and closes the connection.
    ''' </summary>
    Public Sub getFacilityTable(ByVal ds As DataSet, ByVal connectionString As String, ByVal tableName As String)
        Dim cmd As SqlCommand
        Dim conn As SqlConnection
        Dim da As SqlDataAdapter
        da = New SqlDataAdapter
        cmd = New SqlCommand
        conn = New SqlConnection(connectionString)
        da.SelectCommand = cmd
        cmd.Connection = conn
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "procBabyAddSelectFacility"
        da.Fill(ds, tableName)
    End Sub

    ''' <summary>
    ''' Returns False (limit not reached) only when validation equals 8177 and the count of baby
    ''' rows with deleted='N' is below 100. Every other validation value returns True, and so does a
    ''' query that does not return exactly one row. Example: with validation 8177, 99 such rows give
    ''' False and 100 give True.
    ''' </summary>
    Public Function BabyDemoLimitReached(ByVal validation As Short, ByVal connectstring As String) As Boolean
        Dim db As New DataAccess.DatabaseConnection(connectstring)
        If validation = 8177 Then
            Dim ds As New DataSet
            ' The nolock hint reads without taking shared locks, so the count can include rows
            ' from uncommitted work.
            db.Fill("select count(*) as b from baby with (nolock) where deleted='N' ", ds)
            If ds.Tables.Count = 1 AndAlso ds.Tables(0).Rows.Count = 1 AndAlso ds.Tables(0).Rows(0).Item("b") < 100 Then
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Reads the setting rows for the fixed lockout parameter id, newest change first, so row 0
    ''' holds the current value. Only a non-null "Y" gives True; no rows, a null value or any other
    ''' text gives False. The id string must match the one in SaveLockoutParameterSetting.
    ''' </summary>
    Public Function AccountLockoutEnabled(ByVal connectstring As String) As Boolean
        Dim db As New DataAccess.DatabaseConnection(connectstring)
        Dim dsLockout As New DataSet
        db.Fill("select value from setting where parameter_code = '4415242a-bbbb-4398-9230-045d3ce5a83D' order by change_datetime desc", dsLockout)
        If dsLockout.Tables(0).Rows.Count > 0 Then
            If Not dsLockout.Tables(0).Rows(0).IsNull("value") AndAlso dsLockout.Tables(0).Rows(0).Item("value") = "Y" Then
                Return True
            Else
                Return False
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Persists the lockout flag through the Settings object. If a setting exists, "Y" modifies it
    ''' and any other value removes it. If none exists, "Y" adds one with a fresh id and other
    ''' values do nothing, so "off" is stored as the absence of a setting. Each change is saved
    ''' immediately. A failed modify, remove, add or save throws DataException carrying
    ''' settingsobj.ErrorMessages, so the True return only means nothing failed.
    ''' </summary>
    Public Function SaveLockoutParameterSetting(ByRef settingsobj As Settings, ByVal value As String) As Boolean
        Dim parameter_code As String = "4415242a-bbbb-4398-9230-045d3ce5a83D"
        Dim setting_id As Guid = settingsobj.GetSettingIDForPublicParameter(New Guid(parameter_code))
        If Not setting_id.Equals(Guid.Empty) Then
            'modification
            If value = "Y" Then
                If Not settingsobj.ModifySetting(setting_id, value, value) OrElse Not settingsobj.SaveSettings() Then
                    Throw New Exceptions.DataException("An error occured when saving the lockout setting: " & settingsobj.ErrorMessages)
                End If
            Else
                'clear the setting
                If Not settingsobj.RemoveSetting(setting_id) OrElse Not settingsobj.SaveSettings() Then
                    Throw New Exceptions.DataException("An error occured when clearning the lockout setting: " & settingsobj.ErrorMessages)
                End If
            End If
        Else
            If value = "Y" Then
                'Adding a setting
                If Not settingsobj.AddSetting(Guid.NewGuid, New Guid(parameter_code), "P", Guid.Empty, value, value) OrElse Not settingsobj.SaveSettings() Then
                    Throw New Exceptions.DataException("An error occured when saving the new lockout setting: " & settingsobj.ErrorMessages)
                End If
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Deactivates the user by setting active to 'N' on rows whose username matches. Apostrophes
    ''' are doubled first, so a name like O'Neil stays inside the string literal. Returns True
    ''' however many rows changed, including none.
    ''' </summary>
    Public Function LockOutAccount(ByVal connectstring As String, ByVal user_name As String) As Boolean
        Dim db As New DataAccess.DatabaseConnection(connectstring)
        user_name = user_name.Replace("'", "''")
        'lock-out the account
        db.ExecuteNonQuery("update HT_User set [active]='N' where [username]='" & user_name & "'")
        Return True
    End Function

    ''' <summary>
    ''' Runs one text command on a new connection and returns the affected-row count from
    ''' ExecuteNonQuery. A timeout of -1 keeps the SqlCommand default; any other value is used as
    ''' seconds. The Finally closes the connection even when the command throws, and the exception
    ''' then propagates to the caller.
    ''' </summary>
    Public Function ExecuteCommand(ByVal ConnectionString As String, ByVal CommandText As String, ByVal CommandTimeOut As Integer) As Integer
        Dim objCmd As SqlCommand = New SqlCommand()
        Dim Conn As SqlConnection = New SqlConnection(ConnectionString)
        Dim Rows As Integer
        Conn.Open()
        Try
            objCmd.Connection = Conn
            If CommandTimeOut <> -1 Then objCmd.CommandTimeout = CommandTimeOut
            objCmd.CommandType = CommandType.Text
            objCmd.CommandText = CommandText
            Rows = objCmd.ExecuteNonQuery()
        Finally
            Conn.Close()
        End Try
        objCmd = Nothing
        Return Rows
    End Function

    ''' <summary>
    ''' Ensures the path ends in a separator by adding "/" when the last character is neither "\"
    ''' nor "/". Example: "C:\out" becomes "C:\out/", while "C:\out\" is returned unchanged. The
    ''' string must be non-empty, because the last character is read by index.
    ''' </summary>
    Public Function AppendSlash(ByVal Path As String) As String
        If Path(Path.Length - 1) <> "\" And Path(Path.Length - 1) <> "/" Then
            Return Path & "/"
        Else
            Return Path
        End If
    End Function

    ''' <summary>
    ''' Builds a Hashtable from alternating key and value arguments: Hash("a", 1, "b", 2) gives a→1
    ''' and b→2. The argument count must be even, and the assert checks this only in debug builds. A
    ''' repeated key makes Hashtable.Add throw ArgumentException.
    ''' </summary>
    Public Function Hash(ByVal ParamArray Items() As Object) As Hashtable
        Dim h As New Hashtable
        Debug.Assert(Items.Length Mod 2 = 0)
        Dim i As Long
        For i = 0 To Items.Length - 1 Step 2
            h.Add(Items(i), Items(i + 1))
        Next
        Return h
    End Function

    ''' <summary>
    ''' File.Move throws if the target already exists or the source is missing; it never overwrites.
    ''' </summary>
    Public Sub RenameFile(ByVal original_filepathname As String, ByVal new_filepathname As String)

        System.IO.File.Move(original_filepathname, new_filepathname)

    End Sub

    ''' <summary>
    ''' Cuts value to at most maxLength characters; Nothing and "" come back unchanged. Example:
    ''' ("abcdef", 4) gives "abcd", and ("ab", 4) gives "ab".
    ''' </summary>
    Public Function Truncate(ByVal value As String, ByVal maxLength As Short) As String
        If String.IsNullOrEmpty(value) Then Return value
        Return value.Substring(0, Math.Min(value.Length, maxLength))
    End Function

    ''' <summary>
    ''' Serialises the DataSet as UTF-16 XML (Encoding.Unicode) to the cleaned path, and
    ''' FileMode.Create overwrites an existing file. A Nothing DataSet writes no file. Closing the
    ''' writer also closes the FileStream under it.
    ''' </summary>
    Public Sub WriteDataSetToFile(ByVal thisDataSet As DataSet, ByVal strFileNamePath As String)
        Dim finalFileName As String
        If thisDataSet Is Nothing Then Return
        finalFileName = CleanFilePathName(strFileNamePath)
        Dim fstr As New FileStream(finalFileName, FileMode.Create)
        Dim tw As New XmlTextWriter(fstr, System.Text.Encoding.Unicode)
        thisDataSet.WriteXml(tw)
        tw.Close()
    End Sub

    ''' <summary>
    ''' Both DateTime.MinValue (New Date(0)) and the DATE_NULL value count as "no date". Any other
    ''' value returns False, including a non-midnight time on either of those days.
    ''' </summary>
    Public Function IsNullDate(ByVal d As Date) As Boolean
        If d = New Date(0) Then
            Return True
        ElseIf d = #1/1/1900# Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Builds "day Mon year" with English month abbreviations whatever the culture, and with no
    ''' zero padding on the day: the 5th of March gives "5 Mar", a space, then the year.
    ''' </summary>
    Public Function formatDate(ByVal d As Date) As String
        Dim str As String = d.Day.ToString & " "
        Select Case d.Month
            Case 1 : str = str & "Jan"
            Case 2 : str = str & "Feb"
            Case 3 : str = str & "Mar"
            Case 4 : str = str & "Apr"
            Case 5 : str = str & "May"
            Case 6 : str = str & "Jun"
            Case 7 : str = str & "Jul"
            Case 8 : str = str & "Aug"
            Case 9 : str = str & "Sep"
            Case 10 : str = str & "Oct"
            Case 11 : str = str & "Nov"
            Case 12 : str = str & "Dec"
        End Select
        str = str & " " & d.Year.ToString
        Return str
    End Function
    ''' <summary>
    ''' True only for the 36-character hyphenated GUID form, after any braces are stripped. The
    ''' 32-digit form without hyphens fails the length test even though the Guid constructor accepts
    ''' it. A parse failure returns False, and a Nothing argument throws NullReferenceException at
    ''' the first Replace.
    ''' </summary>
    Public Function IsStringGuid(ByVal strPossibleGuid As String) As Boolean
        strPossibleGuid = strPossibleGuid.Replace("{", "")
        strPossibleGuid = strPossibleGuid.Replace("}", "")
        Dim gidTest As Guid
        If strPossibleGuid.Length = 36 Then
            Try
                gidTest = New Guid(strPossibleGuid)
            Catch ex As Exception
                Return False
            End Try
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns the GUID as uppercase hex digits with hyphens and no braces.
    ''' </summary>
    Public Function GetCleanGuidString(ByVal gidValue As Guid) As String
        Return gidValue.ToString.Replace("{", "").Replace("}", "").ToUpper
    End Function

    ''' <summary>
    ''' Turns a value into SQL literal text for building statements by concatenation. DBNull gives "
    ''' Null " with surrounding spaces. A string has its quotes doubled and is wrapped in single
    ''' quotes, or in '{...}' when it is 36-character GUID text. A DateTime goes through
    ''' SQLDateTimeString inside quotes, and a Guid is wrapped as '{...}'. Anything else, such as a
    ''' number, is its bare ToString. Example: "O'Brien" gives 'O''Brien' and 42 gives 42. Nothing
    ''' throws at GetType.
    ''' </summary>
    Public Function GetDelimitedStringData(ByVal objData As Object) As String
        Dim strDelimitedString As String
        Dim strDelimiter1 As String
        Dim strDelimiter2 As String
        Dim strDataType As String = objData.GetType.ToString
        Dim dtValue As Date
        If Not objData.Equals(DBNull.Value) Then
            If strDataType = "System.String" Then
                objData = objData.ToString.Replace("'", "''")
                strDelimiter2 = "'"
                strDelimiter1 = "'"
                ' Only strings that IsStringGuid accepts get braces; other 36-character strings
                ' keep plain quotes.
                If objData.ToString.Length = 36 Then
                    If IsStringGuid(objData.ToString) Then
                        strDelimiter1 = "'{"
                        strDelimiter2 = "}'"
                    Else

                    End If
                End If
            ElseIf strDataType = "System.DateTime" Then
                strDelimiter2 = "'"
                strDelimiter1 = "'"
                dtValue = Convert.ToDateTime(objData)
                objData = SQLDateTimeString(dtValue)
            ElseIf strDataType = "System.Guid" Then
                strDelimiter1 = "'{"
                strDelimiter2 = "}'"
            Else
                strDelimiter1 = ""
                strDelimiter2 = ""
            End If
            strDelimitedString = strDelimiter1 & objData.ToString & strDelimiter2
            Return strDelimitedString
        Else
            Return " Null "
        End If
    End Function

    ''' <summary>
    ''' Executes cmd up to intTryAttempts times and retries only when a SqlException message
    ''' contains "TIMEOUT EXPIRED". Other SQL errors, cast errors and any other exception are
    ''' rethrown at once, wrapped in the project's exception types. A value of 0 is treated as 1
    ''' attempt. After every attempt times out, DataException is thrown. Example: with 3 attempts,
    ''' two timeouts and then a success return the third run's row count.
    ''' </summary>
    Public Function ExecuteNonQueryRetry(ByRef cmd As SqlCommand, ByVal intTryAttempts As Short) As Long
        Dim shortRetry As Short = 0
        Dim lnUpdateCount As Long
        If intTryAttempts = 0 Then intTryAttempts = 1
        While shortRetry < intTryAttempts
            Try
                If cmd.Connection.State = ConnectionState.Closed Then cmd.Connection.Open()
                shortRetry += 1
                lnUpdateCount = cmd.ExecuteNonQuery()
                ' The connection is closed only on success. After a timeout, the next pass reopens
                ' it only if its state is Closed.
                cmd.Connection.Close()
                Return lnUpdateCount
            Catch ex As InvalidCastException
                Throw New Exceptions.InvalidCastException(ex.ToString)
            Catch ex As SqlException
                If InStr(ex.Message.ToUpper, "TIMEOUT EXPIRED", CompareMethod.Text) = 0 Then Throw New Exceptions.SQLException(ex.ToString)
            Catch ex As Exception
                Throw New Exceptions.HiTrackException(ex.ToString)
            End Try
        End While
        Throw New Exceptions.DataException("All " & intTryAttempts.ToString & " attemps failed to execute " & cmd.CommandText)
    End Function

    ''' <summary>
    ''' Creates an empty DataTable whose columns copy the reader's names and field types, without
    ''' reading any rows. A later column with an earlier column's name is skipped, so the first one
    ''' wins. GetDataRowValuesFromReader then fills rows by position.
    ''' </summary>
    Public Function CreateDataTableFromReader(ByVal reader As SqlDataReader) As DataTable
        Dim intColumnIndex As Short
        Dim dt As New DataTable("DataReaderTable")
        For intColumnIndex = 0 To reader.FieldCount - 1
            If Not dt.Columns.Contains(reader.GetName(intColumnIndex)) Then
                dt.Columns.Add(New DataColumn(reader.GetName(intColumnIndex), reader.GetFieldType(intColumnIndex)))
            End If
        Next
        Return dt
    End Function

    ''' <summary>
    ''' Inserts strCriteria as the first condition after the first "WHERE " (case-insensitive),
    ''' followed by " AND " and the original conditions. InStr gives the 1-based position p of "W",
    ''' and p+5 is the space after WHERE. The next-space search finds that same space, so the cut
    ''' falls just after it. Example: "SELECT * FROM t WHERE a=1" with "b=2" gives "SELECT * FROM t
    ''' WHERE b=2 AND a=1". SQL without "WHERE " is returned unchanged.
    ''' </summary>
    Public Function InsertIntoWhereClause(ByVal strInputSQL As String, ByVal strCriteria As String) As String
        Dim strReturn As String
        Dim intSpaceIndex, intSpacesAfterWhere As Short
        intSpaceIndex = InStr(strInputSQL, "WHERE ", CompareMethod.Text)
        If intSpaceIndex < 1 Then Return strInputSQL
        intSpaceIndex = intSpaceIndex + 5
        intSpacesAfterWhere = InStr(intSpaceIndex, strInputSQL, " ", CompareMethod.Text)
        If intSpacesAfterWhere < 1 Then Return strInputSQL
        strReturn = strInputSQL.Substring(0, intSpacesAfterWhere) & strCriteria
        Return strReturn & " AND " & strInputSQL.Substring(intSpacesAfterWhere)
    End Function

    ''' <summary>
    ''' Inserts strHintSQL right after the first table name that follows "FROM " (case-insensitive).
    ''' Here p+5 is the first character after "FROM ", so the search finds the space that ends the
    ''' table name, and the hint goes after that space with nothing added behind it. Example:
    ''' "SELECT * FROM baby WHERE x=1" with "with (nolock) " gives "SELECT * FROM baby with (nolock)
    ''' WHERE x=1", so the hint must end in its own space. If the table name is the last word, the
    ''' SQL is returned unchanged.
    ''' </summary>
    Public Function InsertSQLHint(ByVal strInputSQL As String, ByVal strHintSQL As String) As String
        Dim strReturn As String
        Dim intSpaceIndex, intSpacesAfterFrom As Short
        intSpaceIndex = InStr(strInputSQL, "FROM ", CompareMethod.Text)
        If intSpaceIndex < 1 Then Return strInputSQL
        intSpaceIndex = intSpaceIndex + 5
        intSpacesAfterFrom = InStr(intSpaceIndex, strInputSQL, " ", CompareMethod.Text)
        If intSpacesAfterFrom < 1 Then Return strInputSQL
        strReturn = strInputSQL.Substring(0, intSpacesAfterFrom) & strHintSQL
        Return strReturn & strInputSQL.Substring(intSpacesAfterFrom)
    End Function

    ''' <summary>
    ''' Copies the current reader record into dr by column position, so dr's table must list columns
    ''' in the reader's order, as CreateDataTableFromReader builds them. The caller must already
    ''' have called reader.Read. Any exception stops the copy silently, leaving earlier columns set
    ''' and later ones untouched.
    ''' </summary>
    Public Sub GetDataRowValuesFromReader(ByVal reader As SqlDataReader, ByRef dr As DataRow)
        Dim intColumnIndex As Short
        Dim intMaxFieldIndex As Short = reader.FieldCount - 1
        Try
            For intColumnIndex = 0 To intMaxFieldIndex
                dr(intColumnIndex) = reader.Item(intColumnIndex)
            Next
        Catch ex As Exception

        End Try
    End Sub

    Public Sub fillCodeTableDDL(ByVal conn As String, ByVal DBTableName As String, ByVal ds As DataSet, ByVal tableName As String)
        Dim sqlCodeList As String
        Dim daCodeList As SqlDataAdapter
        sqlCodeList = "procCodeListSelect"
        daCodeList = New SqlDataAdapter(sqlCodeList, conn)
        daCodeList.SelectCommand.CommandType = CommandType.StoredProcedure
        daCodeList.SelectCommand.Parameters.Add("@TableName", SqlDbType.VarChar, 100).Value = DBTableName
        daCodeList.Fill(ds, tableName)
    End Sub

    ''' <summary>
    ''' Copies values by column position from source to destination, stopping before
    ''' intStopAtColumnNumber; the default -1 copies every column. Rows whose tables have different
    ''' names are refused. When drwDestination is Nothing, a new row of the source table is created
    ''' but not added to it, and it is handed back through the ByRef parameter. Example: a stop
    ''' value of 2 copies columns 0 and 1 only.
    ''' </summary>
    Public Sub CopyDataRow(ByRef drwSource As DataRow, ByRef drwDestination As DataRow, Optional ByVal intStopAtColumnNumber As Short = -1)
        Dim shortIndex As Short
        If Not drwSource.Table Is Nothing AndAlso Not drwDestination Is Nothing AndAlso _
            Not drwDestination.Table Is Nothing AndAlso drwSource.Table.TableName <> drwDestination.Table.TableName Then
            Throw New Exceptions.InvalidCastException("Cannot copy data row because they have different table structures")
        End If

        If drwDestination Is Nothing Then
            If Not drwSource.Table Is Nothing Then
                drwDestination = drwSource.Table.NewRow
            Else
                Throw New Exceptions.InvalidCastException("Cannot copy data row source table is not defined")
            End If
        End If

        ' The loop runs over the destination's column count and reads the source at the same
        ' index, so the source needs at least as many columns.
        For shortIndex = 0 To drwDestination.Table.Columns.Count - 1
            If shortIndex = intStopAtColumnNumber Then
                Return
            End If
            drwDestination.Item(shortIndex) = drwSource.Item(shortIndex)
        Next
    End Sub

    ''' <summary>
    ''' Clones dtSource's schema, without rows, into a private table, adds a new row to it and fills
    ''' that row from drwCopyRowValues through CopyDataRow when a row is given. The returned row is
    ''' in the Added state and belongs to the clone, so editing it does not touch dtSource. The
    ''' clone keeps dtSource's table name, which passes CopyDataRow's name check when the values
    ''' come from dtSource.
    ''' </summary>
    Public Function CreateDataRowCopy(ByRef dtSource As DataTable, Optional ByRef drwCopyRowValues As DataRow = Nothing) As DataRow
        Dim tmptable As DataTable = dtSource.Clone
        Dim drNew As DataRow = tmptable.NewRow
        If Not drwCopyRowValues Is Nothing Then CopyDataRow(drwCopyRowValues, drNew)
        tmptable.Rows.Add(drNew)
        Return drNew
    End Function

    ''' <summary>
    ''' Returns False for DBNull or an empty string, and True otherwise.
    ''' </summary>
    Public Function DataItemFilled(ByRef dr As DataRow, ByVal ItemName As String) As Boolean
        If dr.IsNull(ItemName) Then Return False
        If dr.Item(ItemName) = "" Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Returns "" for DBNull and the item's ToString otherwise; an unknown column name throws from
    ''' DataRow.
    ''' </summary>
    Public Function NonNullDataItemString(ByRef dr As DataRow, ByVal ItemName As String) As String
        If dr.IsNull(ItemName) Then Return ""
        Return dr.Item(ItemName).ToString
    End Function

    ''' <summary>
    ''' DES-encrypts the ASCII bytes of passwd with a fixed key and IV, then turns the cipher bytes
    ''' back into characters with ASCII decoding. Because the key and IV never change, the same
    ''' input always gives the same string, so a result can be compared only with other results of
    ''' this function. Non-ASCII characters in passwd are encoded as "?" before encryption.
    ''' </summary>
    Public Function encryptPassword(ByVal passwd As String) As String
        Dim key() As Byte = {1, 2, 3, 4, 5, 6, 7, 8}

        ' A second encryption key
        Dim newIV() As Byte = {8, 7, 6, 5, 4, 3, 2, 1}

        Dim dSP As New System.Security.Cryptography.DESCryptoServiceProvider
        Dim dChipher As System.Security.Cryptography.ICryptoTransform = dSP.CreateEncryptor(key, newIV)
        Dim ascEncoding As New System.Text.ASCIIEncoding
        Dim byEncryptedText As Byte()
        ' The byte count passed is passwd.Length, which equals the ASCII byte count because ASCII
        ' uses one byte per character.
        byEncryptedText = dChipher.TransformFinalBlock(ascEncoding.GetBytes(passwd), 0, passwd.Length)
        Dim encryptedChars As Char()
        encryptedChars = ascEncoding.GetChars(byEncryptedText)
        Dim encryptedText As New String(encryptedChars)

        Return encryptedText

    End Function

    ''' <summary>
    ''' Shifts each character code up by the code of a password character and keeps the low 8 bits;
    ''' DecryptText uses the same index and subtracts. The password index is i Mod len + 1, so the
    ''' first character uses the second password character and the cycle then wraps. Example with
    ''' password "ab": "A" (65) plus "b" (98) gives Chr(163). An empty password falls back to the
    ''' built-in default, and Nothing text gives "".
    ''' </summary>
    Public Function EncryptText(ByVal strText As String, Optional ByVal strPwd As String = "") As String

        Dim i As Integer, c As Integer
        Dim strBuff As String = String.Empty

        If strPwd = "" Then strPwd = "viBGYor"

        If Len(strPwd) Then
            For i = 1 To Len(strText) Step 1
                c = Asc(Mid(strText, i, 1))
                c = c + Asc(Mid(strPwd, i Mod Len(strPwd) + 1, 1))
                strBuff += Chr(c And 255)
            Next
        Else
            strBuff = strText
        End If

        Return strBuff

    End Function

    ''' <summary>
    ''' Reverses EncryptText by subtracting the same password character codes and masking with 255,
    ''' so negative results wrap. Examples: 163 minus 98 gives back 65, and 10 minus 98 gives 168.
    ''' Nothing returns Nothing and "" returns "", because the loop body never runs for a zero
    ''' length.
    ''' </summary>
    Public Function DecryptText(ByVal strText As String, Optional ByVal strPwd As String = "") As String

        Dim i As Integer, c As Integer
        Dim strBuff As String = String.Empty

        If strPwd = "" Then strPwd = "viBGYor"

        If strText Is Nothing Then
            strBuff = Nothing

        ElseIf strText = "" Then
            strBuff = ""
        End If

        If Len(strPwd) Then
            For i = 1 To Len(strText) Step 1
                c = Asc(Mid(strText, i, 1))
                c = c - Asc(Mid(strPwd, i Mod Len(strPwd) + 1, 1))
                strBuff += Chr(c And 255)
            Next
        Else
            strBuff = strText
        End If

        Return strBuff

    End Function

    ''' <summary>
    ''' Returns the part after the last platform directory separator. With no separator, LastIndexOf
    ''' gives -1, Substring starts at 0 and the whole string is returned. Example on Windows:
    ''' "C:\a\b.txt" gives "b.txt", and a forward slash is not treated as a separator.
    ''' </summary>
    Public Function GetFileNameFromPath(ByVal fileWithPath As String) As String
        Dim fileName As String
        Dim indx As Integer = fileWithPath.LastIndexOf(IO.Path.DirectorySeparatorChar)
        fileName = fileWithPath.Substring(indx + 1)
        Return fileName
    End Function

    ''' <summary>
    ''' Throws DirectoryNotFoundException naming the path when the directory does not exist, and
    ''' returns silently otherwise.
    ''' </summary>
    Public Sub VerifyDestinationDirectoryPath(ByVal destination As String)
        If Not System.IO.Directory.Exists(destination) Then
            Throw New IO.DirectoryNotFoundException(destination & " does not exist")
        End If
    End Sub

    ''' <summary>
    ''' Builds an export file name from the first 10 characters of the facility name, the last 4
    ''' characters of the facility id, today's date in "dMMMyy" form, the transfer type and the
    ''' extension. Spaces in the name part become underscores, and the result is filtered through
    ''' GetValidFileName. Example: "General Hospital" contributes "General_Ho". The name has no time
    ''' of day, so two calls on the same day with the same facility and type give the same name.
    ''' </summary>
    Public Function GenerateUniqueExportFileName(ByVal facility_id As Guid, ByVal facility_name As String, ByVal extension As String, ByVal transfer_type As String) As String
        Dim fname As String
        Dim gid_str As String
        Dim curr_datetime_str As String
        Dim cleaned_facility_name As String

        If facility_name.Length >= 10 Then
            cleaned_facility_name = facility_name.Substring(0, 10)
        Else
            cleaned_facility_name = facility_name
        End If

        gid_str = facility_id.ToString
        ' The default GUID string ends in hex digits, so these 4 characters are hex.
        Dim gid4str As String = gid_str.Substring((gid_str.Length - 4))

        curr_datetime_str = GetCurrentTimeAsString()

        fname = GetValidFileName(cleaned_facility_name.Replace(" ", "_") & "-" & gid4str & "-" & curr_datetime_str & "-" & transfer_type & "." & extension)
        Return fname
    End Function

    ''' <summary>
    ''' The format gives the day without a leading zero, the current culture's abbreviated month
    ''' name and a two-digit year, with no time part.
    ''' </summary>
    Public Function GetCurrentTimeAsString() As String

        Return Now.ToString("dMMMyy")

    End Function

    ''' <summary>
    ''' Returns the named table or throws ApplicationException; the check and the fetch both use
    ''' DataTableCollection lookup by name.
    ''' </summary>
    Public Function ExtractTableFromDataSet(ByVal contents As DataSet, ByVal tableName As String) As DataTable

        If contents.Tables.Contains(tableName) Then

            Return contents.Tables.Item(tableName)
        Else

            Throw New ApplicationException(tableName & " must exist in the dataset ")
        End If

    End Function

    ''' <summary>
    ''' Keeps space, apostrophe, "-", ".", digits, ASCII letters and characters whose Asc code is
    ''' 162 to 254, and replaces every other character with "_" one for one, so the length never
    ''' changes. Example: "a/b:c?.txt" gives "a_b_c_.txt". Separators are replaced too, so pass only
    ''' a file name, not a full path.
    ''' </summary>
    Public Function GetValidFileName(ByVal strFileName As String) As String

        Dim i, ascCode As Int16
        Dim strValidCodes As String = String.Empty

        For i = 1 To strFileName.Length
            ascCode = Asc(Mid(strFileName, i, 1))
            If (ascCode = 32) Or (ascCode = 39) Or ((ascCode >= 45) And (ascCode <= 46)) Or ((ascCode >= 48) And (ascCode <= 57)) Or ((ascCode >= 65) And (ascCode <= 90)) Or ((ascCode >= 97) And (ascCode <= 122)) Or ((ascCode >= 162) And (ascCode <= 254)) Then

                'https://en.wikipedia.org/wiki/Filename#Comparison_of_filename_limitations
                'On Linux, both DOS and Windows file systems can be used via mount (and file systems including those of Unix and related OSes, also via mount).
                'However, Linux does not guarantee the ability to read or write files on any file system under all circumstances.
                'It is not feasible to implement all features of many different filesystem types.
                'For example, file names that comply with FAT32 or NTFS can be used on ext3 partitions.
                'However, other characters not allowed by Windows aren't allowed by other filesystems, such as backslash "\".
                'copyright (c) (©) - \xA9
                'c cedilla (Ç or ç) \xC7, \xe7
                'o circumflex (Ô or ô) \xD4, \xf4
                'agrave (à) \xe0
                'e aigu (é) ; \xe9
                'e grave (è) \xE8


                strValidCodes = strValidCodes & Mid(strFileName, i, 1)
            Else
                strValidCodes = strValidCodes & "_"
            End If
        Next

        Return strValidCodes

    End Function

    ''' <summary>
    ''' File.Create creates the file or truncates an existing one to zero length, and closing it at
    ''' once releases the handle for other code.
    ''' </summary>
    Public Sub CreateEmptyFile(ByVal filename As String)

        Dim fs As System.IO.FileStream = IO.File.Create(filename)
        fs.Close()
        fs = Nothing

    End Sub

    ''' <summary>
    ''' Pairs keys(i) with values(i). Arrays of different lengths, or a repeated key, throw
    ''' HiTrackException before any table is returned. The function name serves as the result
    ''' variable.
    ''' </summary>
    Public Function GetHashTableFromArrays(ByVal keys As String(), ByVal values As String()) As Hashtable
        Dim index As Integer
        If keys.Length <> values.Length Then
            Throw New Exceptions.HiTrackException("Hashtable cannot be created from the keys and values given here")
        End If
        GetHashTableFromArrays = New Hashtable
        For index = 0 To keys.Length - 1
            If GetHashTableFromArrays.ContainsKey(keys(index)) Then
                Throw New Exceptions.HiTrackException(keys(index) & " already exists in the hashtable")
            End If
            GetHashTableFromArrays.Add(keys(index), values(index))
        Next
    End Function

    ''' <summary>
    ''' Maps a value whose text is "1" to "Y" and "0" to "N", and throws for any other text.
    ''' Example: an Integer 1 and the string "1" both give "Y".
    ''' </summary>
    Public Function GetStringValueForVisibilityColumn(ByRef visibility As Object) As String
        If visibility.ToString = "1" Then
            Return "Y"
        ElseIf visibility.Tostring = "0" Then
            Return "N"
        Else
            Throw New Exception(visibility & " is not an allowed value for visibility ")
        End If
    End Function

    ''' <summary>
    ''' True doubles every apostrophe for storage and False collapses pairs back, so "it's" and
    ''' "it''s" map to each other. Reading back text that was never doubled still turns any '' it
    ''' contains into '.
    ''' </summary>
    Public Function SQLText(ByVal original_text As String, ByVal get_for_db_storage As Boolean) As String
        If get_for_db_storage Then
            Return original_text.Replace("'", "''")
        Else
            Return original_text.Replace("''", "'")
        End If
    End Function

    ''' <summary>
    ''' Accepts DateTime.MinValue (year 1, January 1) as "no date entered". Any other date must be
    ''' on or after the fixed lower bound and no later than 23:59:59.013 today, so times today up to
    ''' that limit pass and tomorrow fails.
    ''' </summary>
    Public Function DOBValid(ByVal d As Date) As Boolean

        If d.Year = 1 AndAlso d.Month = 1 AndAlso d.Day = 1 Then
            Return True
        End If

        Dim dt As Date
        ' Starts from midnight today and adds 23 h 59 min 59 s 13 ms to form the upper limit.
        dt = New Date(Now.Year, Now.Month, Now.Day)
        dt = dt.AddHours(23)
        dt = dt.AddMinutes(59)
        dt = dt.AddSeconds(59)
        dt = dt.AddMilliseconds(13)

        If d < #1/1/1940# OrElse d > dt Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Joins each item's ToString with ", ", optionally prefixing "ColumnName:", then drops the
    ''' final separator. Example: columns id=1 and name=x with column info give "id:1, name:x". A
    ''' row with no columns throws, because Substring would get a length of -2.
    ''' </summary>
    Public Function WriteDataRowToString(ByVal RowToWrite As DataRow, ByVal IncludeColumnInfo As Boolean) As String
        Dim shortIndex As Short = 0
        Dim strBuilder As String = String.Empty

        For shortIndex = 0 To RowToWrite.ItemArray.Length - 1
            If IncludeColumnInfo Then strBuilder &= RowToWrite.Table.Columns(shortIndex).ColumnName & ":"
            strBuilder &= RowToWrite.Item(shortIndex).ToString & ", "
        Next
        strBuilder = strBuilder.Substring(0, strBuilder.Length - 2)
        Return strBuilder
    End Function

    ''' <summary>
    ''' Returns an " and (...)" fragment to append to an existing WHERE clause. It keeps rows whose
    ''' baby_state is not among the listed state ids, or is among them with tracking_status
    ''' different from deceased_tracking_status. A row with a NULL state, or with a listed state and
    ''' a NULL status, fails both parts, because SQL comparisons with NULL are unknown. A prefix "b"
    ''' becomes "b." before the column names, and an empty prefix leaves them bare.
    ''' </summary>
    Public Function GenerateExcludeIPBabiesWhereClause(ByVal baby_table_prefix As String, ByVal FacilityID As Guid) As String
        Dim strWhereClause As String = String.Empty
        Dim deceased_tracking_status As String = "AD105D1A-B10F-ACE0-0000-000000000001" 'NOTE THIS MUST MATCH FILE HiTrackConstants.vb
        Dim complete_baby_states As String = "'BBBBBBBB-FA1C-4398-9230-045D3CE59643'," & _
            "'BBBBBBBB-FA1C-4398-9230-045D3CE59670','BBBBBBBB-FA1C-4398-9230-045D3CE59672','BBBBBBBB-FA1C-4398-9230-045D3CE59673'" 'NOTE THESE MUST MATCH FILE HiTrackConstants.vb

        If Not baby_table_prefix.Equals(String.Empty) AndAlso Not baby_table_prefix.EndsWith(".") Then
            baby_table_prefix &= "."
        End If

        strWhereClause = " and (" & baby_table_prefix & "baby_state NOT IN (" & complete_baby_states & _
                        ") or (" & baby_table_prefix & "baby_state IN (" & complete_baby_states & _
                        ") and " & baby_table_prefix & "tracking_status !='" & deceased_tracking_status & "'))"

        Return strWhereClause
    End Function

    ''' <summary>
    ''' Returns the complementary fragment: rows in the listed states whose tracking_status equals
    ''' deceased_tracking_status. For rows with non-null values, the two fragments split the table
    ''' exactly, and rows with a NULL state or status match neither. The id lists here must stay
    ''' identical to those in GenerateExcludeIPBabiesWhereClause for that split to hold.
    ''' </summary>
    Public Function GenereateIncludeIPBabiesWhereClause(ByVal baby_table_prefix As String, ByVal FacilityID As Guid) As String
        Dim strWhereClause As String = String.Empty
        Dim deceased_tracking_status As String = "AD105D1A-B10F-ACE0-0000-000000000001"
        Dim complete_baby_states As String = "'BBBBBBBB-FA1C-4398-9230-045D3CE59643'," & _
            "'BBBBBBBB-FA1C-4398-9230-045D3CE59670','BBBBBBBB-FA1C-4398-9230-045D3CE59672','BBBBBBBB-FA1C-4398-9230-045D3CE59673'"

        If Not baby_table_prefix.Equals(String.Empty) AndAlso Not baby_table_prefix.EndsWith(".") Then
            baby_table_prefix &= "."
        End If

        strWhereClause = " and (" & baby_table_prefix & "baby_state IN (" & complete_baby_states & _
                            ") and " & baby_table_prefix & "tracking_status ='" & deceased_tracking_status & "') "

        Return strWhereClause
    End Function

#Region "Clip Boarding"

    ''' <summary>
    ''' Builds tab-separated text for pasting: an optional header line ending in CRLF, then one line
    ''' of values. Columns whose name contains "password" (case-sensitive) are skipped in both
    ''' lines. A tab follows every kept column except the table's last, so when the last column is a
    ''' skipped password column the line ends in a tab.
    ''' </summary>
    Public Function GetPastableDataRow(ByRef dr As DataRow, ByVal include_headers As Boolean) As String

        Dim strData As String = ""
        Dim shortIndex As Short

        If include_headers = True Then

            For shortIndex = 0 To dr.Table.Columns.Count - 1

                If dr.Table.Columns(shortIndex).ColumnName.IndexOf("password") < 0 Then
                    strData = strData & dr.Table.Columns(shortIndex).ColumnName

                    If shortIndex < dr.Table.Columns.Count - 1 Then
                        strData = strData & vbTab
                    End If
                End If

            Next shortIndex
            strData = strData & vbCrLf
        End If

        For shortIndex = 0 To dr.ItemArray.Length - 1

            If (dr.Table.Columns(shortIndex).ColumnName.IndexOf("password") < 0) Then

                strData = strData & dr.ItemArray(shortIndex).ToString

                If shortIndex < dr.Table.Columns.Count - 1 Then
                    strData = strData & vbTab
                End If
            End If

        Next shortIndex

        Return strData

    End Function

#End Region

#Region "Weights And Measures"

    ''' <summary>
    ''' Splits grams into whole pounds and rounded ounces at 453.59237 g per pound. intFraction
    ''' rounds the fractional pound to 0 or 1, and subtracting it before Convert.ToInt16 rounds
    ''' turns the pounds into a floor. Trace for 3500 g: 7.716 lb, the fraction rounds to 1, pounds
    ''' = round(6.716) = 7, and ounces = round(0.716 × 16 = 11.46) = 11. Ounces that round to 16
    ''' carry into a pound: 453 g gives 0 lb 15.98 oz, which becomes 1 lb 0 oz.
    ''' </summary>
    Public Sub GetWholePoundsAndOuncesFromGrams(ByVal intGrams As Integer, ByRef intPounds As Integer, ByRef intOunces As Integer)
        Dim intFraction As Integer = (intGrams Mod 453.59237) / 453.59237
        intPounds = Convert.ToInt16(Convert.ToSingle(intGrams / 453.59237) - intFraction)
        intOunces = Convert.ToInt16((intGrams Mod 453.59237) / 453.59237 * 16)

        If intOunces = 16 Then
            intPounds += 1
            intOunces = 0
        End If
    End Sub

    ''' <summary>
    ''' Converts back and rounds to whole grams with Math.Round's default banker's rounding: 7 lb 11
    ''' oz gives 7.6875 × 453.59237 ≈ 3486.99, which rounds to 3487. A round trip from 3500 g
    ''' therefore ends at 3487 g.
    ''' </summary>
    Public Function GetGramsFromPoundsAndOunces(ByVal dblPounds As Double, ByVal dblOunces As Double) As Double
        Return Math.Round((dblPounds + (dblOunces / 16)) * 453.59237)
    End Function

#End Region

#Region "Regular Expression Validations"

    ''' <summary>
    ''' checks that a string consists of all letters or not
    ''' </summary>
    Public Function IsAlphabeticalString(ByVal strToCheck As String) As Boolean
        ' The pattern matches any character outside a–z and A–Z, so the string passes when none
        ' exists. "" returns True, "é" returns False, and Nothing throws from IsMatch.
        Dim objAlphaPattern As New System.Text.RegularExpressions.Regex("[^a-zA-Z]")
        Return Not objAlphaPattern.IsMatch(strToCheck)
    End Function

    ''' <summary>
    ''' Checks that a string is alphanumeric: only letters and numbers in it
    ''' </summary>
    ''' <param name="strToCheck">STring to check if it's alphanumeric</param>
    ''' <returns>True if alphanumeric, False if not</returns>
    Public Function IsAlphanumericString(ByVal strToCheck As String) As Boolean
        ' Accepts only ASCII letters and digits: "abc123" is True, "abc-123" is False, and "" is
        ' True.
        Dim objAlphaNumericPattern As New Regex("[^a-zA-Z0-9]")
        Return Not objAlphaNumericPattern.IsMatch(strToCheck)
    End Function

    ''' <summary>
    ''' Accepts hex digits only, with no "0x" or "&amp;H" prefix and no length limit: "1aF" is True,
    ''' "0x1" is False, and "" is True.
    ''' </summary>
    Public Function IsHexadecimalString(ByVal strToCheck As String) As Boolean
        Dim objAlphaNumericPattern As New Regex("[^a-fA-F0-9]")
        Return Not objAlphaNumericPattern.IsMatch(strToCheck)
    End Function

    ''' <summary>
    ''' Uses VB's IsNumeric, so signs and decimal points are accepted, e.g. "-1.5" is True; this is
    ''' not a digits-only test.
    ''' </summary>
    Public Function IsNumericString(ByVal stringvalue As String) As Boolean
        Return IsNumeric(stringvalue)
    End Function

#End Region

#Region "Letter Margins"

    ''' <summary>
    ''' Holds four page margins as Short values in twips (1440 per inch). The defaults are 1800 left
    ''' and right (1.25 in) and 1440 top and bottom (1 in). Margins are set either as twips or as
    ''' inch strings, and ValidateMargins checks them against a page size.
    ''' </summary>
    Public Class MarginDescription
        Private _Left_Margin As Short = 1800
        Private _Top_Margin As Short = 1440
        Private _Right_Margin As Short = 1800
        Private _Bottom_Margin As Short = 1440
        Private Const TWIPS_PER_INCH As Short = 1440

        ''' <summary>
        ''' Stores the values as given, with no range check. The parameter order is left, right,
        ''' top, bottom.
        ''' </summary>
        Public Sub SetMarginsFromTwips(ByVal left As Short, ByVal right As Short, ByVal top As Short, ByVal bottom As Short)
            _Left_Margin = left
            _Top_Margin = top
            _Right_Margin = right
            _Bottom_Margin = bottom
        End Sub

        ''' <summary>
        ''' Parses each non-empty string as inches in the current culture and converts it to twips,
        ''' e.g. "1.5" gives 2160; an empty string leaves that margin unchanged. Parse errors, and
        ''' values too large for a Short (above about 22.75 in, since 32767/1440 ≈ 22.75), are
        ''' rethrown as IllegalParameterException. Margins set before the failing one keep their new
        ''' values.
        ''' </summary>
        Public Sub SetMarginsFromStringsInInches(ByVal left As String, ByVal right As String, ByVal top As String, ByVal bottom As String)
            Try
                If Not left = "" Then _Left_Margin = ToTwips(Convert.ToSingle(left))
                If Not right = "" Then _Right_Margin = ToTwips(Convert.ToSingle(right))
                If Not top = "" Then _Top_Margin = ToTwips(Convert.ToSingle(top))
                If Not bottom = "" Then _Bottom_Margin = ToTwips(Convert.ToSingle(bottom))
            Catch ex As Exception
                Throw New Exceptions.IllegalParameterException("An invalid letter margin was specified, please review your settings. " & ex.Message)
            End Try
        End Sub

        ''' <summary>
        ''' Validates that the letterhead doesn't take up the whole page
        ''' </summary>
        Public Function ValidateMargins(ByVal page_width_twips As Integer, ByVal page_height_twips As Integer) As Boolean
            ' Requires a content area of at least 4.25 × 5.5 in (6120 × 7920 twips) inside the
            ' page, and non-negative margin totals. Example on an 8.5 × 11 in page (12240 × 15840
            ' twips) with default margins: 3600 + 6120 = 9720 ≤ 12240 and 2880 + 7920 = 10800 ≤
            ' 15840, so the result is True.
            Try

                Const minimum_content_width_in_twips As Double = TWIPS_PER_INCH * 4.25
                Const minimum_content_height_in_twips As Double = TWIPS_PER_INCH * 5.5

                ' The Short fields are added as Shorts before widening to Single, so two large
                ' margins such as 20000 + 20000 overflow. The OverflowException is caught below
                ' and reported as invalid.
                Dim total_horizontal_margins As Single = _Left_Margin + _Right_Margin
                Dim total_vertical_margins As Single = _Top_Margin + _Bottom_Margin

                'Validate that we're not making the content area too small

                If (total_horizontal_margins + minimum_content_width_in_twips > page_width_twips) OrElse _
                    (total_vertical_margins + minimum_content_height_in_twips > page_height_twips) OrElse _
                     (total_horizontal_margins < 0) OrElse _
                      (total_vertical_margins < 0) Then
                    Return False
                End If

                Return True
            Catch ex As System.OverflowException
                Return False
            End Try
        End Function

        Public Function LeftTwips() As Short
            Return _Left_Margin
        End Function

        Public Function RightTwips() As Short
            Return _Right_Margin
        End Function

        Public Function TopTwips() As Short
            Return _Top_Margin
        End Function

        Public Function BottomTwips() As Short
            Return _Bottom_Margin
        End Function

        ''' <summary>
        ''' CShort rounds to the nearest whole twip, using banker's rounding at .5, and throws
        ''' OverflowException outside the Short range.
        ''' </summary>
        Private Function ToTwips(ByVal inches As Single) As Short
            Return CShort(inches * TWIPS_PER_INCH)
        End Function

        Private Function ToInches(ByVal twips As Short) As Single
            Return twips / TWIPS_PER_INCH
        End Function
    End Class

#End Region

    ''' <summary>
    ''' True when the property name contains either marker substring, compared case-sensitively:
    ''' "baby.old_hitrackid" matches and "Old_HiTrackId" does not.
    ''' </summary>
    Public Function IsPropertyConversionData(ByVal strProperty_name As String) As Boolean
        If strProperty_name.IndexOf("old_hitrackid") > -1 OrElse strProperty_name.IndexOf("SourcePrimaryKey") > -1 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Returns False when the password contains the user name, or when it is shorter than 8
    ''' characters. The domain part before the last "\" is removed from the user name first, and the
    ''' match is case-sensitive. Otherwise the password needs at least three of the four character
    ''' classes. Example: "abcDEF12" has upper, lower and digit, so it is True; "abcdefg1" has only
    ''' two classes, so it is False. An empty user name skips the name check.
    ''' </summary>
    Public Function IsPasswordStrong(ByVal Password As String, ByVal CurrentWindowsUserName As String) As Boolean
        Dim match As Match
        Dim total As Integer = 0

        'Make sure we don't use their username as part of their password
        If CurrentWindowsUserName <> String.Empty Then
            CurrentWindowsUserName = CurrentWindowsUserName.Remove(0, CurrentWindowsUserName.LastIndexOf("\") + 1)
            If Password.Contains(CurrentWindowsUserName) Then Return False
        End If

        'Make sure we have a minimum length
        If Password.Length < 8 Then Return False

        'Make sure we have at least 2 different character sets
        match = Regex.Match(Password, "[A-Z]")

        If match.Success Then total += 1

        match = Regex.Match(Password, "[a-z]")
        If match.Success Then total += 1

        match = Regex.Match(Password, "[0-9]")
        If match.Success Then total += 1

        ' The "other" class also excludes the underscore, so "_" counts toward no class.
        match = Regex.Match(Password, "[^a-zA-Z0-9_]")
        If match.Success Then total += 1

        ' total > 2 means at least three of the four classes are present.
        Return total > 2

    End Function

    ''' <summary>
    ''' Writes each selected table to its own CSV file. With one table in the set, that table always
    ''' goes to "&lt;path&gt;.csv". With several tables and none named, each goes to
    ''' "&lt;path&gt;,&lt;TableName&gt;.csv", and naming a table writes only that one to
    ''' "&lt;path&gt;.csv". Fields containing a comma, CR, LF or double quote are quoted with inner
    ''' quotes doubled, so He said "hi", becomes "He said ""hi"","; header names are written
    ''' unquoted.
    ''' </summary>
    Public Sub WriteDataSetToCSV(ByRef ds As DataSet, ByVal filepath_name_excluding_extention As String, ByVal optional_only_table As String, ByVal include_column_headers As Boolean)
        Dim sw As StreamWriter
        Dim table_col_count As Short
        Dim col_counter As Short
        Dim finalFileName As String
        If ds Is Nothing Then Return
        If filepath_name_excluding_extention.Equals(String.Empty) Then Return
        ' Every ".csv" occurrence is removed, not only a trailing one, because ".csv" is appended
        ' again below; a ".csv" at position 0 is left in place.
        If filepath_name_excluding_extention.IndexOf(".csv") > 0 Then filepath_name_excluding_extention = filepath_name_excluding_extention.Replace(".csv", "")
        If ds.Tables.Count = 1 Then optional_only_table = ds.Tables(0).TableName
        For Each dt As DataTable In ds.Tables
            If optional_only_table.Equals(String.Empty) OrElse optional_only_table.Equals(dt.TableName) Then
                ' CleanFilePathName keeps "\" and ":", so the directory part of the path survives.
                finalFileName = CleanFilePathName(filepath_name_excluding_extention & IIf(optional_only_table.Equals(String.Empty), "," & dt.TableName, "").ToString & ".csv")
                ' False means an existing file is overwritten rather than appended to.
                sw = New StreamWriter(finalFileName, False)
                table_col_count = dt.Columns.Count
                Dim straLine As String = ""
                If include_column_headers Then
                    For col_counter = 0 To table_col_count - 1
                        straLine = straLine & dt.Columns(col_counter).ColumnName
                        If col_counter < table_col_count - 1 Then straLine = straLine & ","
                    Next
                    sw.WriteLine(straLine)
                    col_counter = 0
                End If
                For row_counter As Integer = 0 To dt.Rows.Count - 1
                    Dim datarow As DataRow = dt.Rows(row_counter)
                    straLine = ""
                    For col_counter = 0 To table_col_count - 1
                        If datarow.ItemArray(col_counter).ToString.IndexOf(",") >= 0 OrElse datarow.ItemArray(col_counter).ToString.IndexOf(vbCr) >= 0 OrElse datarow.ItemArray(col_counter).ToString.IndexOf(vbLf) >= 0 OrElse datarow.ItemArray(col_counter).ToString.IndexOf("""") >= 0 Then
                            straLine = straLine & Chr(34) & datarow.ItemArray(col_counter).ToString.Replace("""", """""") & Chr(34)
                        Else
                            straLine = straLine & datarow.ItemArray(col_counter).ToString
                        End If
                        If col_counter < table_col_count - 1 Then straLine = straLine & ","
                    Next
                    sw.WriteLine(straLine)
                Next
                sw.Close()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns the last millisecond of the same day; StartOfDayForDate returns midnight, so
    ''' together they bound one calendar day. Ticks after 23:59:59.999 within that day fall outside
    ''' this bound.
    ''' </summary>
    Public Function EndOfDayForDate(ByVal d As Date) As Date
        Return New Date(d.Year, d.Month, d.Day, 23, 59, 59, 999)
    End Function

    Public Function StartOfDayForDate(ByVal d As Date) As Date
        Return New Date(d.Year, d.Month, d.Day, 0, 0, 0, 0)
    End Function

    ''' <summary>
    ''' Replaces &lt;, &gt;, ? and * with "-" and | with "}", and leaves "\", "/" and ":" so a full
    ''' path keeps its drive and folders. Example: "C:\out\a|b?.csv" gives "C:\out\a}b-.csv".
    ''' </summary>
    Private Function CleanFilePathName(ByVal file_name As String) As String
        file_name = file_name.Replace("<", "-")
        file_name = file_name.Replace(">", "-")
        file_name = file_name.Replace("?", "-")
        file_name = file_name.Replace("*", "-")
        file_name = file_name.Replace("|", "}")
        Return file_name
    End Function

    ''' <summary>
    ''' True only when the whole string equals "ETF4", ignoring case, so a full path or ".ETF4" with
    ''' the dot gives False.
    ''' </summary>
    Public Function IsExportFileFromHT4System(ByVal filepath As String) As Boolean
        Return String.Compare(filepath, "ETF4", True) = 0
    End Function

    ''' <summary>
    ''' True only for an exact file name "htxfer.mdb" in any case; a full path containing that name
    ''' gives False.
    ''' </summary>
    Public Function IsExportFileFromHT35System(ByVal sourcefilename As String) As Boolean
        Return sourcefilename.ToLower = "htxfer.mdb"
    End Function

    ''' <summary>
    ''' Returns a directory search pattern: "HW*.ETF" when versionHT35 is True and "*.ETF4"
    ''' otherwise.
    ''' </summary>
    Public Function FilePatternForTransferFiles(ByVal versionHT35 As Boolean) As String
        If versionHT35 Then
            Return "HW*.ETF"
        Else
            Return "*.ETF4"
        End If
    End Function

    ''' <summary>
    ''' Replaces Environment.NewLine and the literal two-character text "\n" with spaces, then cuts
    ''' the text to preferred_length and appends " ...", so a cut result is preferred_length + 4
    ''' characters long. Example: 15 letters with preferred_length 10 give the first 10 letters plus
    ''' " ...". A lone LF that is not the platform newline is left as it is.
    ''' </summary>
    Public Function TrimStringWithEllipsis(ByVal orig_string As String, ByVal preferred_length As Short) As String

        'To display a string in one line, we need to remove newline characters
        Const newline_as_text As String = "\n"
        orig_string = orig_string.Replace(System.Environment.NewLine, " ")
        orig_string = orig_string.Replace(newline_as_text, " ")

        If orig_string.Length > preferred_length Then
            orig_string = orig_string.Substring(0, preferred_length)
            orig_string &= " ..."
        End If

        Return orig_string
    End Function

#Region " Settings Parameters "

    ''' <summary>
    ''' Reads Centralized_Database by name with all four scope ids empty, and only "Y" gives True.
    ''' Any exception is rewrapped as DataException with its message appended.
    ''' SetCentralized_DatabaseParameter writes by id, so this name and that id must refer to one
    ''' parameter for a saved value to be read back.
    ''' </summary>
    Public Function GetCentralized_DatabaseParameter(ByRef settings As Settings) As Boolean
        Try
            Dim test As Boolean
            Dim ans As String = settings.RequestSettingValue("Centralized_Database", Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, test)
            If ans = "Y" Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Throw New Exceptions.DataException("An error occurred when retrieving the Centralized DB setting:" & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Works the same way for Sending_Facility_Keeps_Access_After_Transfer: "Y" gives True and
    ''' anything else False, and it pairs with SetKeepInSendingFacilityParameter.
    ''' </summary>
    Public Function GetKeepInSendingFacilityParameter(ByRef settings As Settings) As Boolean
        Try
            Dim test As Boolean
            Dim ans As String = settings.RequestSettingValue("Sending_Facility_Keeps_Access_After_Transfer", Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, test)
            If ans = "Y" Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Throw New Exceptions.DataException("An error occurred when retrieving the Keep Transfer setting:" & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Works the same way for Log_User_Views and pairs with SetViewLoggingParameter.
    ''' </summary>
    Public Function GetView_LoggingParameter(ByRef settings As Settings) As Boolean
        Try
            Dim test As Boolean
            Dim ans As String = settings.RequestSettingValue("Log_User_Views", Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, test)
            If ans = "Y" Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Throw New Exceptions.DataException("An error occurred when retrieving the User View Logging setting:" & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Returns the raw setting text, unconverted; errors are rewrapped as DataException.
    ''' </summary>
    Public Function GetTransferEmailContactParameter(ByRef settings As Settings) As String
        Try
            Dim test As Boolean
            Return settings.RequestSettingValue("DataTransfer_Email_Contact", Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, test)
        Catch ex As Exception
            Throw New Exceptions.DataException("An error occurred when retrieving the DataTransfer_Email_Contact setting:" & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Returns the value as text without parsing it as a number.
    ''' </summary>
    Public Function GetBrokenAppointmentDaysParameter(ByRef settings As Settings) As String
        Try
            Dim test As Boolean
            Return settings.RequestSettingValue("Broken_Appointment_Days", Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, test)
        Catch ex As Exception
            Throw New Exceptions.DataException("An error occurred when retrieving the Broken_Appointment_Days setting:" & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Stores "Y" or "N" explicitly under the parameter id at "P" scope with an empty scope id,
    ''' then saves immediately. Unlike SaveLockoutParameterSetting, False is stored as "N" rather
    ''' than removed.
    ''' </summary>
    Public Sub SetCentralized_DatabaseParameter(ByRef settings As Settings, ByVal value As Boolean)
        Dim val As String = "N"
        If value = True Then val = "Y"
        Try
            settings.AddorModifySetting(New Guid("4415242A-BBBB-4398-9230-045D3CE5A804"), "P", Guid.Empty, val, val)
            settings.SaveSettings()
        Catch ex As Exception
            Throw New Exceptions.DataException("An error occurred when saving the Centralized DB parameter:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same Y/N save pattern for the sending-facility access parameter.
    ''' </summary>
    Public Sub SetKeepInSendingFacilityParameter(ByRef settings As Settings, ByVal value As Boolean)
        Dim val As String = "N"
        If value = True Then val = "Y"
        Try
            settings.AddorModifySetting(New Guid("4415242a-bbbb-4398-9230-045d3ce5a844"), "P", Guid.Empty, val, val)
            settings.SaveSettings()
        Catch ex As Exception
            Throw New Exceptions.DataException("An error occurred when saving the Sending Keeps DB parameter:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same Y/N save pattern for the view-logging parameter.
    ''' </summary>
    Public Sub SetViewLoggingParameter(ByRef settings As Settings, ByVal value As Boolean)
        Dim val As String = "N"
        If value = True Then val = "Y"
        Try
            settings.AddorModifySetting(New Guid("4415242A-BBBB-4398-9230-045D3CE5A814"), "P", Guid.Empty, val, val)
            settings.SaveSettings()
        Catch ex As Exception
            Throw New Exceptions.DataException("An error occurred when saving the User View Logging parameter:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the text as given, with no format check, then saves.
    ''' </summary>
    Public Sub SetTransferEmailContactParameter(ByRef settings As Settings, ByVal value As String)
        Try
            settings.AddorModifySetting(New Guid("4415242a-bbbb-4398-9230-045d3ce5a816"), "P", Guid.Empty, value, value)
            settings.SaveSettings()
        Catch ex As Exception
            Throw New Exceptions.DataException("An error occurred when saving the DataTransfer_Email_Contact parameter:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the text as given, with no numeric check, then saves.
    ''' </summary>
    Public Sub SetBrokenAppointmentDaysParameter(ByRef settings As Settings, ByVal value As String)
        Try
            settings.AddorModifySetting(New Guid("4415242a-bbbb-4398-9230-045d3ce5a818"), "P", Guid.Empty, value, value)
            settings.SaveSettings()
        Catch ex As Exception
            Throw New Exceptions.DataException("An error occurred when saving the Broken_Appointment_Days parameter:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Parses "R|G|B", e.g. "255|0|128". A wrong part count or a non-numeric part returns the fixed
    ''' fallback color (230, 230, 250) instead of an error. Parts go through Convert.ToInt16, so
    ''' "1.6" becomes 2, and values outside 0–255 make Color.FromArgb throw ArgumentException.
    ''' </summary>
    Public Function DecodeColorFromParameterValue(ByVal parameter_coded_string As String) As Color
        Dim parts() As String = parameter_coded_string.Split("|"c)

        If Not parts.Length = 3 Then Return Color.FromArgb(230, 230, 250)
        If Not IsNumeric(parts(0)) OrElse Not IsNumeric(parts(1)) OrElse Not IsNumeric(parts(2)) Then Return Color.FromArgb(230, 230, 250)
        Return Color.FromArgb(Convert.ToInt16(parts(0)), Convert.ToInt16(parts(1)), Convert.ToInt16(parts(2)))

    End Function

    ''' <summary>
    ''' Parses like DecodeColorFromParameterValue, but format problems throw DataException instead
    ''' of falling back; range errors still come from Color.FromArgb.
    ''' </summary>
    Public Function ValidateColorForParameterValue(ByVal parameter_coded_string As String) As Color
        Dim parts() As String = parameter_coded_string.Split("|"c)
        If Not parts.Length = 3 Then Throw New Exceptions.DataException("Color value is not in the expected format.  The format should be R|G|B where R, G, and B are each integers from 0 to 255")
        If Not IsNumeric(parts(0)) OrElse Not IsNumeric(parts(1)) OrElse Not IsNumeric(parts(2)) Then Throw New Exceptions.DataException("Color value is not in the expected format.  The format should be R|G|B where R, G, and B are each integers from 0 to 255")
        Return Color.FromArgb(Convert.ToInt16(parts(0)), Convert.ToInt16(parts(1)), Convert.ToInt16(parts(2)))
    End Function

#End Region

    ''' <summary>
    ''' Throws FieldValidationFailureException when the code's length differs from the length
    ''' ValidAltIDLengthForSUT gives for the type. Empty codes, an empty type id and types without a
    ''' fixed length (0) are accepted. Example: a 5-character code for the type mapped to "Physician
    ''' Code" fails with "Physician Code should be 4 characters." A Nothing code throws
    ''' NullReferenceException at Length.
    ''' </summary>
    Public Sub ValidateAltIDLengthForSUT(ByVal alt_id As String, ByVal sut As Guid)
        Dim type_description As String = String.Empty
        Dim required_length As Short
        Dim alt_id_len As Integer
        alt_id_len = alt_id.Length
        If alt_id_len < 1 OrElse sut.Equals(Guid.Empty) Then
            Exit Sub
        End If

        'short-circuit when code is empty-equivalent

        required_length = ValidAltIDLengthForSUT(sut, type_description)

        If required_length < 1 Then Exit Sub 'If no required input (legacy physicians of 1-digit ID are allowed)

        If alt_id_len <> required_length Then
            type_description = type_description & " should be " & required_length.ToString & " characters."

            Throw New Exceptions.FieldValidationFailureException("Warning:  To enable matching with data coming from screening equipment files (TXT, DBF) or HITRACK 3.5 ETFs this code must be the correct length." & _
                                                                 System.Environment.NewLine & type_description & _
                                                                 System.Environment.NewLine & _
                                                                 "Code: [" & alt_id & _
                                                                 "]")
        End If
    End Sub

    ''' <summary>
    ''' Maps four fixed type ids to a required length and a label: Physician Code 4, Screener Code
    ''' 3, Audiologist Code 3 and EI Service Contact Code 2. Any other id gives 0 and an empty
    ''' label, which means no length rule applies.
    ''' </summary>
    Public Function ValidAltIDLengthForSUT(ByVal sut As Guid, ByRef type_description As String) As Short
        'This is needed only when alt_id len is more than 1
        If sut.Equals(New Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59641")) Then
            type_description = "Physician Code"
            Return 4
        ElseIf sut.Equals(New Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59648")) Then
            type_description = "Screener Code"
            Return 3
        ElseIf sut.Equals(New Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59642")) Then
            type_description = "Audiologist Code"
            Return 3
        ElseIf sut.Equals(New Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59651")) Then
            type_description = "EI Service Contact Code"
            Return 2
        Else
            type_description = ""
            Return 0
        End If
    End Function

    ''' <summary>
    ''' After a constraint failure, collects "Table:RowError|" for the first row with errors in each
    ''' table that has errors. New entries stop once the text reaches 400 characters, but the entry
    ''' that crosses the limit is kept whole, so the result can exceed 400. Returns "" when no table
    ''' reports errors.
    ''' </summary>
    Public Function GetRowErrorsForConstraintException(ByRef ds As DataSet) As String

        Dim errMsg As String = ""
        Dim r As DataRow

        For Each t As DataTable In ds.Tables
            If t.HasErrors Then
                For Each r In t.Rows
                    If r.HasErrors Then
                        If errMsg.Length < 400 Then                 'Limit this otherwise it gives the command level an error state!
                            errMsg &= t.TableName & ":" & r.RowError & "|"
                        End If
                        ' Leaves the row loop after the first row with errors, so each table
                        ' reports at most one row.
                        Exit For
                    End If
                Next
            End If
        Next
        Return errMsg
    End Function

    ''' <summary>
    ''' Runs an external command-line converter that takes its arguments on standard input, waits
    ''' for it and reports through ErrorMessage and the return value instead of throwing. Success
    ''' needs the process to exit in time with code 0, and a timeout kills the process. Any
    ''' exception, such as a missing executable, is caught and its message returned with False.
    ''' </summary>
    Public Function ExportHTMLToPDF(ByVal WorkingDirectory As String, ByVal InputHTMLFiles As String, _
                                    ByVal OutputPDFFile As String, ByVal CommandLineAppFullPath As String, _
                                    ByRef ErrorMessage As String) As Boolean
        Try
            'replace commas with spaces
            InputHTMLFiles = InputHTMLFiles.Replace(",", " ")
            'escape filepath \
            OutputPDFFile = OutputPDFFile.Replace("\", "\\")

            'Launch command line app
            Dim myCMD As New Process
            ' Relative input file names are resolved against WorkingDirectory by the launched
            ' process.
            myCMD.StartInfo.WorkingDirectory = WorkingDirectory
            myCMD.StartInfo.FileName = CommandLineAppFullPath
            ' This flag makes the tool read the rest of its options from the line written to
            ' StandardInput below, which is why stdin is redirected.
            myCMD.StartInfo.Arguments = "--read-args-from-stdin"

            myCMD.StartInfo.RedirectStandardInput = True
            myCMD.StartInfo.RedirectStandardError = True
            myCMD.StartInfo.RedirectStandardOutput = True

            ' Process requires UseShellExecute to be False for stream redirection.
            myCMD.StartInfo.UseShellExecute = False
            myCMD.StartInfo.CreateNoWindow = True
            myCMD.StartInfo.WindowStyle = ProcessWindowStyle.Hidden

            myCMD.Start()

            'send info about the HTML and PDF files via STDIN
            Dim strStdIn As String = "-q -n --print-media-type --no-background --grayscale --page-size Letter " & InputHTMLFiles & " " & _
                                   """" & OutputPDFFile & """"
            ' Example of the line sent: the fixed options, then a.html b.html unquoted and
            ' space-separated, then the output path in double quotes.
            myCMD.StandardInput.WriteLine(strStdIn)
            'send end of file marker
            myCMD.StandardInput.Close()

            'wait up to 1 minute for a response 
            If Not myCMD.WaitForExit(60000) Then
                myCMD.Kill()
                myCMD.Dispose()
                ErrorMessage = "PDF export did not finish in time"
                Return False
            End If
            ' ExitCode is read before Dispose, because it cannot be read after the process object
            ' is released.
            Dim exitCode As Integer = myCMD.ExitCode
            myCMD.Dispose()
            If exitCode <> 0 Then
                ErrorMessage = "PDF export failed with exit code " & exitCode.ToString
                Return False
            End If

            ErrorMessage = String.Empty
            Return True

        Catch ex As Exception
            ErrorMessage = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reorders the table's rows in place: a copy is sorted with Select, the rows are cleared and
    ''' the sorted rows are imported back. ImportRow keeps each row's values and RowState, so
    ''' pending changes survive the sort, and the table's columns and constraints stay as they were.
    ''' Example: Name values "b","a","c" come back as "a","b","c".
    ''' </summary>
    Public Sub ResortDataTableIntoAlphabeticalOrder(ByRef SourceDataTable As DataTable, ByVal ColumnToSortOn As String)

        Dim dtCopyForSorting As DataTable

        dtCopyForSorting = SourceDataTable.Copy

        Dim drows() As DataRow = dtCopyForSorting.Select(String.Empty, ColumnToSortOn & " ASC")

        SourceDataTable.Rows.Clear()

        For Each dr As DataRow In drows
            SourceDataTable.ImportRow(dr)
        Next

    End Sub

    Public Function DateTimeFormattedForDataTableSelect(ByVal d As DateTime) As String
        ' Produces "#M/D/YYYY#", the date literal that DataTable.Select and RowFilter accept, with
        ' no zero padding and no time part. Example: month 3, day 5 gives "#3/5/", the year, then
        ' "#".
        Return "#" & d.Month.ToString & "/" & d.Day.ToString & "/" & d.Year.ToString & "#"
    End Function

    ''' <summary>
    ''' Primarily used for integer sql version
    ''' </summary>
    ''' <param name="date_var"></param>
    ''' <returns></returns>
    Public Function SQLDateString(ByVal date_var As Date) As String
        ' Produces year-month-day with no zero padding and no time part, so month 3, day 5 gives
        ' the year followed by "-3-5".
        Return date_var.Year.ToString & "-" & date_var.Month.ToString & "-" & date_var.Day.ToString
    End Function

    Public Function SQLDateTimeString(ByVal date_var As DateTime) As String
        ' Uses a fixed layout with a 24-hour clock and milliseconds; GetDelimitedStringData uses
        ' it for DateTime values.
        Return date_var.ToString("yyyy-MM-dd HH:mm:ss.fff")
    End Function

    ''' <summary>
    ''' Runs procRebuildDatabaseIndexes through ExecuteCommand with a 300-second command timeout. A
    ''' failure returns False with the exception message instead of throwing.
    ''' </summary>
    Public Function RebuildDatabaseIndexes(ByVal HiTrack_4_Database_connectstring As String, ByRef ErrorMessage As String) As Boolean
        Try
            Common.ExecuteCommand(HiTrack_4_Database_connectstring, "exec procRebuildDatabaseIndexes", 300)
        Catch ex As Exception
            ErrorMessage = ex.Message
            Return False
        End Try
        ErrorMessage = String.Empty
        Return True
    End Function

    ''' <summary>
    ''' Returns fixed lines joined with Environment.NewLine; the final empty string leaves a
    ''' trailing newline.
    ''' </summary>
    Public Function OtherCreditsList() As String
        Return "Alex Sample" & System.Environment.NewLine & _
        "Blake Example" & System.Environment.NewLine & _
        "Casey Placeholder, M.S.Ed." & System.Environment.NewLine & _
        "Dana Testperson, Ph. D." & System.Environment.NewLine & _
        "Eli Sample" & System.Environment.NewLine & _
        "Frankie Example" & System.Environment.NewLine & _
        "Gale Demo" & System.Environment.NewLine & _
        "Harper Sample" & System.Environment.NewLine & _
        "Indigo Example" & System.Environment.NewLine & _
        "Jordan Demo" & System.Environment.NewLine & _
        "Kai Placeholder" & System.Environment.NewLine & _
        "Lane Sample" & System.Environment.NewLine & _
        "Morgan Example" & System.Environment.NewLine & _
        "N. Quinn Demo" & System.Environment.NewLine & _
        "Oakley Sample" & System.Environment.NewLine & _
        "Parker Example" & System.Environment.NewLine & _
        "Quincy Demo" & System.Environment.NewLine & _
        "Reese Placeholder, Au.D. " & System.Environment.NewLine & _
        "Sage Example" & System.Environment.NewLine & _
        "Taylor Sample, Au.D., CCC-A" & System.Environment.NewLine & _
        "Uma Demo" & System.Environment.NewLine & _
        ""

    End Function

    ''' <summary>
    ''' Builds the merge database connection string by renaming the database in the main one. When
    ''' IsHiTrack5DB is True, "HiTrack_Main" and "HITRACK_MAIN" become "HiTrack_Merge"; otherwise
    ''' "HiTrack_4" and "HITRACK_4" become "HT4Merge". Only those exact spellings are replaced,
    ''' every occurrence is changed, and a string without them comes back unchanged.
    ''' </summary>
    Public Function MergeConnectionStringFromMain(ByVal mainconnectstring As String) As String
        If (IsHiTrack5DB(mainconnectstring)) Then
            mainconnectstring = mainconnectstring.Replace("HiTrack_Main", "HiTrack_Merge")
            mainconnectstring = mainconnectstring.Replace("HITRACK_MAIN", "HiTrack_Merge")
        Else
            mainconnectstring = mainconnectstring.Replace("HiTrack_4", "HT4Merge")
            mainconnectstring = mainconnectstring.Replace("HITRACK_4", "HT4Merge")
        End If
        Return mainconnectstring
    End Function

    ''' <summary>
    ''' Tests case-insensitively for "HITRACK_MAIN" anywhere in the string.
    ''' </summary>
    Public Function IsHiTrack5DB(cs As String) As Boolean
        If cs.ToUpper.Contains("HITRACK_MAIN") Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Holds an ordered list of key name and value pairs in two parallel arrays, with mCount
    ''' entries in use, describing a row's key. It can turn the pairs into SQL conditions
    ''' (GetQueryString), update statements, CSV text, Hashtables and DataRow values. Lookups by
    ''' name scan the list in order.
    ''' </summary>
    Public Class HTKeySet

        ''' <summary>
        ''' mValues(i) and mKeyNames(i) always describe the same key; both arrays stay Nothing until
        ''' the first add.
        ''' </summary>
        Private mValues() As Object
        Private mKeyNames() As String
        Private mIndex, mCount As Integer
        Public Sub New()
            mCount = 0
        End Sub

        ''' <summary>
        ''' Appends a pair and grows both arrays by one with ReDim Preserve. A numeric value that
        ''' does not start with "0" is stored as Long, so 42 and "42" both become 42L while "0042"
        ''' stays a string and keeps its leading zeros. CLng rounds decimals, so 3.5 becomes 4.
        ''' Duplicate names are allowed and kept.
        ''' </summary>
        Public Sub AddKeySet(ByVal strKeyName As String, ByVal objValue As Object)
            ReDim Preserve mValues(mCount)
            ReDim Preserve mKeyNames(mCount)
            If IsNumeric(objValue) AndAlso objValue.ToString.Length > 0 AndAlso Left(objValue.ToString, 1) <> "0" Then objValue = CLng(objValue)
            mValues(mCount) = objValue
            mKeyNames(mCount) = strKeyName
            mCount += 1
        End Sub

        ''' <summary>
        ''' Splits a comma list and adds each name with a DBNull value, so "a,b" gives two keys with
        ''' no value; spaces around names are kept.
        ''' </summary>
        Public Sub AddEmptyKeys(ByVal strKeyNames As String)
            Dim strArrKeys() As String = strKeyNames.Split(","c)
            Dim intIndex As Short
            For intIndex = 0 To strArrKeys.Length - 1
                AddKeySet(strArrKeys(intIndex), DBNull.Value)
            Next
        End Sub
        ''' <summary>
        ''' Builds a set with the given comma-separated names and DBNull values.
        ''' </summary>
        Public Sub New(ByVal strKeyNames As String)
            mCount = 0
            AddEmptyKeys(strKeyNames)
        End Sub

        ''' <summary>
        ''' Replaces the contents with the primary-key columns of dr's table, with names lowercased
        ''' and values read from dr. A column whose value cannot be read is skipped silently. If no
        ''' key column was added, IllegalParameterException is thrown. The lowercase lookup works
        ''' because DataRow column lookup by name falls back to a case-insensitive match.
        ''' </summary>
        Public Sub GetKeysAndValuesFromRow(ByVal dr As DataRow)
            Dim dt As DataTable = dr.Table
            ClearAll()
            For Each c As Constraint In dt.Constraints
                If TypeOf c Is UniqueConstraint Then
                    Dim uqconstraint As UniqueConstraint = CType(c, UniqueConstraint)
                    If uqconstraint.IsPrimaryKey Then
                        Dim cols As DataColumn() = uqconstraint.Columns
                        For intIndex As Integer = 0 To cols.Length - 1
                            Try
                                AddKeySet(cols(intIndex).ColumnName.ToLower, dr(cols(intIndex).ColumnName.ToLower))
                            Catch ex As Exception

                            End Try
                        Next
                    End If
                End If
            Next
            If KeyCount = 0 Then
                Throw New Exceptions.IllegalParameterException("Cannot find constraints for " & dt.TableName)
            End If
        End Sub

        ''' <summary>
        ''' Refreshes the values from dr using the existing names; a name missing from dr keeps its
        ''' old value.
        ''' </summary>
        Public Sub GetValuesFromRow(ByVal dr As DataRow)
            Dim intIndex As Short = 0
            For intIndex = 0 To mCount - 1
                Try
                    mValues(intIndex) = dr.Item(mKeyNames(intIndex))
                Catch ex As Exception

                End Try
            Next
        End Sub

        ''' <summary>
        ''' Empties the set and sets both arrays back to Nothing.
        ''' </summary>
        Public Sub ClearAll()
            mCount = 0
            mValues = Nothing
            mKeyNames = Nothing
        End Sub

        ''' <summary>
        ''' An index at or past the count reads Nothing, and a write to it is ignored; a negative
        ''' index throws from the array.
        ''' </summary>
        Default Public Property Item(ByVal i As Integer) As Object
            Get
                If i < mCount Then
                    Return mValues(i)
                Else
                    Return Nothing
                End If
            End Get

            Set(ByVal Value As Object)
                If i < mCount Then
                    mValues(i) = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Get matches names ignoring case and returns the first match, or Nothing. Set matches
        ''' names exactly and writes every match. Both read mKeyNames.Length, so both throw
        ''' NullReferenceException on a set that has never had keys or has been cleared.
        ''' </summary>
        Public Property ItemByKeyName(ByVal strKeyName As String) As Object
            Get
                Dim intIndex As Short
                For intIndex = 0 To mKeyNames.Length - 1
                    If mKeyNames(intIndex).ToUpper = strKeyName.ToUpper Then
                        Return mValues(intIndex)
                    End If
                Next
                Return Nothing
            End Get

            Set(ByVal Value As Object)
                Dim intIndex As Short
                For intIndex = 0 To mKeyNames.Length - 1
                    If mKeyNames(intIndex) = strKeyName Then
                        mValues(intIndex) = Value
                    End If
                Next
            End Set
        End Property

        ''' <summary>
        ''' Reads or renames a key by index; an out-of-range read gives "" and an out-of-range write
        ''' is ignored.
        ''' </summary>
        Public Property KeyNameItem(ByVal i As Integer) As String
            Get
                If i < mCount Then
                    Return mKeyNames(i)
                Else
                    Return String.Empty
                End If
            End Get

            Set(ByVal Value As String)
                If i < mCount Then
                    mKeyNames(i) = Value
                End If
            End Set
        End Property

        Public ReadOnly Property KeyCount() As Integer
            Get
                Return mCount
            End Get
        End Property

        ''' <summary>
        ''' Builds a WHERE condition that joins "name = literal" terms with " and " and skips DBNull
        ''' values. Strings get quotes, GUID text and Guid values get '{...}', and other types are
        ''' bare. In loose mode each GUID term becomes "(k = '{v}' or k = 'v-lower' or k =
        ''' 'V-UPPER')", so any stored form matches. The result is wrapped in parentheses for
        ''' several keys or loose mode, padded with spaces for one strict key, and "1=0", which
        ''' matches nothing, when no term was produced.
        ''' </summary>
        Public Function GetQueryString(ByVal blnLooseCheckForGuidDelimiters As Boolean, Optional ByVal strDBDirectTablePreface As String = "") As String
            Dim intIndex As Integer
            Dim strWhere As String = String.Empty
            Dim strValueWithDelimiters, strDelimiter1, strDelimiter2, strDataType As String
            Dim blnLooseCheckIncludedGuid As Boolean

            ' A preface of two or more characters without a trailing dot gets one, so "bb" becomes
            ' "bb."; Nothing becomes "" below.
            If Not (strDBDirectTablePreface Is Nothing OrElse strDBDirectTablePreface.Trim = "" OrElse strDBDirectTablePreface.Length <= 1 OrElse strDBDirectTablePreface.Substring(strDBDirectTablePreface.Length - 1, 1) = ".") Then
                strDBDirectTablePreface &= "."
            End If
            If strDBDirectTablePreface Is Nothing Then strDBDirectTablePreface = ""
            Dim objValue As String
            Dim strTablePreface As String = strDBDirectTablePreface


            For intIndex = 0 To mCount - 1
                ' A DBNull key adds no term, so a set holding only DBNull values yields "1=0".
                If Not mValues(intIndex).Equals(DBNull.Value) Then
                    strDataType = mValues(intIndex).GetType.ToString
                    objValue = mValues(intIndex).ToString
                    If objValue.IndexOf("'") > -1 Then objValue = objValue.Replace("'", "''")
                    strDBDirectTablePreface = strTablePreface
                    If strDBDirectTablePreface <> "" Then
                        ' A key name such as "b.id" already names its table, so the preface is
                        ' dropped for that term only and restored from strTablePreface for the
                        ' next key.
                        If mKeyNames(intIndex).IndexOf(".") > 0 Then strDBDirectTablePreface = "" 'table prefaces not used if source specified in key name
                    End If
                    If strDataType = "System.String" Then
                        strDelimiter2 = "'"
                        strDelimiter1 = "'"
                        blnLooseCheckIncludedGuid = False
                        If objValue.Length = 36 Then
                            If Common.IsStringGuid(objValue) Then
                                If blnLooseCheckForGuidDelimiters Then
                                    strDelimiter1 = "'{"
                                    ' Trace for GUID g: delimiter1 opens "'{", the value follows,
                                    ' and delimiter2 closes the brace and appends two more
                                    ' comparisons, giving "k = '{g}' or k = 'g-lower' or k =
                                    ' 'G-UPPER'"; the term is wrapped in parentheses further down.
                                    strValueWithDelimiters = "}' or " & strDBDirectTablePreface & mKeyNames(intIndex) & " = '" & objValue.ToLower & "' or " & strDBDirectTablePreface & mKeyNames(intIndex) & " = '" & objValue.ToUpper & "'"
                                    strDelimiter2 = strValueWithDelimiters
                                    blnLooseCheckIncludedGuid = True
                                Else
                                    strDelimiter1 = "'{"
                                    strDelimiter2 = "}'"
                                End If
                            Else

                            End If
                        End If
                    ElseIf strDataType = "System.DateTime" Then
                        ' A DateTime uses its default ToString text inside quotes, not
                        ' SQLDateTimeString.
                        strDelimiter2 = "'"
                        strDelimiter1 = "'"
                    ElseIf strDataType = "System.Guid" Then
                        If blnLooseCheckForGuidDelimiters Then
                            strDelimiter1 = "'{"
                            strValueWithDelimiters = "}' or " & strDBDirectTablePreface & mKeyNames(intIndex) & " = '" & objValue.ToLower & "' or " & strDBDirectTablePreface & mKeyNames(intIndex) & " = '" & objValue.ToUpper & "'"
                            strDelimiter2 = strValueWithDelimiters
                            blnLooseCheckIncludedGuid = True
                        Else
                            strDelimiter1 = "'{"
                            strDelimiter2 = "}'"
                        End If
                    Else
                        strDelimiter1 = ""
                        strDelimiter2 = ""
                    End If

                    strValueWithDelimiters = strDelimiter1 & objValue & strDelimiter2
                    If strWhere <> "" Then strWhere = strWhere & " and "
                    If Not blnLooseCheckIncludedGuid Then
                        strWhere = strWhere & strDBDirectTablePreface & mKeyNames(intIndex) & " = " & strValueWithDelimiters
                    Else
                        strWhere = strWhere & "(" & strDBDirectTablePreface & mKeyNames(intIndex) & " = " & strValueWithDelimiters & ")"
                    End If

                End If
            Next
            If strWhere IsNot Nothing AndAlso Not strWhere.Trim = "" Then
                ' Example in strict mode with baby_id (a Guid) and visit 3: "(baby_id = '{...}'
                ' and visit = 3)"; a single strict key gives " visit = 3 ".
                If mCount > 1 Or blnLooseCheckForGuidDelimiters = True Then
                    Return "(" & strWhere & ")"
                ElseIf mCount = 1 And blnLooseCheckForGuidDelimiters = False Then
                    Return " " & strWhere & " "
                Else
                    Return "1=0"
                End If
            Else
                Return "1=0"
            End If
        End Function

        ''' <summary>
        ''' Builds "update T  set k1 = v1, k2 = v2 where &lt;old keys&gt;". The new values come from
        ''' this set through GetDelimitedStringData, and the condition comes from
        ''' ksOldValues.GetQueryString(False). DBNull values become " Null ", and names are used as
        ''' given, with no table preface.
        ''' </summary>
        Public Function GetChangeKeyValuesQueryString(ByVal strTableName As String, ByVal ksOldValues As Common.HTKeySet) As String
            Dim intIndex As Integer
            Dim strSQL As String = "update " & strTableName & " "
            For intIndex = 0 To mCount - 1
                If intIndex = 0 Then strSQL &= " set "
                strSQL &= mKeyNames(intIndex) & " = " & Common.GetDelimitedStringData(mValues(intIndex))
                If intIndex < mCount - 1 Then strSQL &= ", "
            Next
            Return strSQL & " where " & ksOldValues.GetQueryString(False)
        End Function

        ''' <summary>
        ''' Tests for a name, ignoring case.
        ''' </summary>
        Public Function ContainsKeyName(ByVal strKeyName As String) As Boolean
            Dim intIndex As Integer
            For intIndex = 0 To mCount - 1
                If mKeyNames(intIndex).ToUpper = strKeyName.ToUpper Then Return True
            Next
            Return False
        End Function

        ''' <summary>
        ''' Uses the stored value's Equals, so the boxed type matters: a stored Long 5 does not
        ''' equal an Integer 5. Pass a Long for numbers added through AddKeySet. A stored Nothing
        ''' throws.
        ''' </summary>
        Public Function ContainsKeyValue(ByVal value As Object) As Boolean
            Dim intIndex As Integer
            For intIndex = 0 To mCount - 1
                If mValues(intIndex).Equals(value) Then Return True
            Next
            Return False
        End Function

        ''' <summary>
        ''' Writes each value into the destination column of the same name. The first failing
        ''' assignment ends the method, leaving earlier columns written and later ones untouched.
        ''' </summary>
        Public Sub SetDataRowValues(ByRef drDestination As DataRow)
            Dim intIndex As Integer
            For intIndex = 0 To mCount - 1
                Try
                    drDestination(mKeyNames(intIndex)) = mValues(intIndex)
                Catch ex As Exception
                    Exit Sub
                End Try
            Next
        End Sub

        ''' <summary>
        ''' Two sets are equal only when the counts match and, at each position, the names match
        ''' exactly (case-sensitive) and the values are Equal; the same keys in another order
        ''' compare unequal.
        ''' </summary>
        Public Function Equals(ByVal ksKeySetToCompare As Common.HTKeySet) As Boolean
            Dim shortIndex As Short
            If KeyCount <> ksKeySetToCompare.KeyCount Then Return False
            For shortIndex = 0 To KeyCount - 1
                If mKeyNames(shortIndex) = ksKeySetToCompare.KeyNameItem(shortIndex) Then
                    If Not mValues(shortIndex).Equals(ksKeySetToCompare.Item(shortIndex)) Then
                        Return False
                    End If
                Else

                    Return False
                End If
            Next
            Return True
        End Function

        ''' <summary>
        ''' Joins the values' ToString with commas in key order, the format AddKeySetCSV reads back.
        ''' In a round trip a Guid returns as a Guid, 42 returns as a Long and "007" stays the
        ''' string "007". DBNull comes back as "" rather than DBNull.
        ''' </summary>
        Public Function KeyValuesCSV() As String
            Dim shortIndex As Short
            Dim lastKeyIndex As Short = KeyCount - 1
            Dim strKeyValuesCSV As String = ""

            For shortIndex = 0 To lastKeyIndex
                strKeyValuesCSV &= mValues(shortIndex).ToString
                If shortIndex < lastKeyIndex Then strKeyValuesCSV &= ","
            Next
            Return strKeyValuesCSV
        End Function

        ''' <summary>
        ''' Replaces the whole set with names and values from two comma lists of equal length;
        ''' unequal lengths throw IllegalParameterException. A value becomes a Guid if it is GUID
        ''' text. It becomes a Long if it is an integer whose Long text is identical, so "42"
        ''' converts while "042" and "4.0" stay strings. Any other value stays a string.
        ''' </summary>
        Public Sub AddKeySetCSV(ByVal strKeyNamesCSV As String, ByVal strKeyValuesCSV As String)
            Dim keys As String() = strKeyNamesCSV.Split(","c)
            Dim values As String() = strKeyValuesCSV.Split(","c)
            If keys.Length = 0 Or keys.Length <> values.Length Then
                Throw New Exceptions.IllegalParameterException("HTKeyset was send invalid CSV data:" & strKeyNamesCSV & " : " & strKeyValuesCSV)
            End If
            Dim shortIndex As Short
            Dim guidParam As Guid
            Dim lngParam As Long
            mCount = keys.Length
            ReDim Preserve mValues(mCount - 1)
            ReDim Preserve mKeyNames(mCount - 1)
            For shortIndex = 0 To mCount - 1
                mKeyNames(shortIndex) = keys(shortIndex)
                If Common.IsStringGuid(values(shortIndex)) Then
                    guidParam = New Guid(values(shortIndex))
                    mValues(shortIndex) = guidParam
                ElseIf IsNumeric(values(shortIndex)) AndAlso _
                    CLng(values(shortIndex)).ToString = values(shortIndex) Then
                    lngParam = CLng(values(shortIndex))
                    mValues(shortIndex) = lngParam
                Else
                    mValues(shortIndex) = values(shortIndex)
                End If
            Next
        End Sub

        Public Function InsertKeyValuesIntoSQL(ByVal field_marker As String, ByVal OriginSQL As String) As String
            Dim val, prefix, suffix, field_name, strFixedSQL As String
            val = String.Empty : prefix = String.Empty : suffix = String.Empty : field_name = String.Empty
            Dim wildcard As String
            Dim intmarkerindex, intspaceindex, intloopsafetycounter As Integer
            Dim sbUpdate As New System.Text.StringBuilder
            Dim exitdo As Boolean
            Dim valValue As Object

            strFixedSQL = OriginSQL

            If Trim(strFixedSQL) = "" Then Return ""
            exitdo = True
            Do While exitdo
                intmarkerindex = InStr(strFixedSQL, field_marker)
                ' The loop stops when no marker remains, or when the marker is the last character
                ' and no name can follow it.
                If intmarkerindex > 0 And intmarkerindex < strFixedSQL.Length Then
                    intspaceindex = InStr(intmarkerindex, strFixedSQL, " ", CompareMethod.Text)
                    ' A token at the very end has no space after it, so one is appended to make it
                    ' end like the others.
                    If intspaceindex = 0 Then
                        strFixedSQL &= " "
                        intspaceindex = strFixedSQL.Length
                    End If
                    'only if there is a field named like the character
                    Try
                        If sbUpdate.Length > 0 Then sbUpdate.Remove(0, sbUpdate.Length)
                        sbUpdate.Append(strFixedSQL)
                        ' InStr is 1-based, so a Substring from intmarkerindex starts just after
                        ' the marker and runs up to the space.
                        field_name = Trim(strFixedSQL.Substring(intmarkerindex, intspaceindex - intmarkerindex))
                        If InStr(field_name, "%") > 0 Then
                            wildcard = "%"
                            field_name = field_name.Replace("%", "")
                        Else
                            wildcard = ""
                        End If

                        If Not ContainsKeyName(field_name) OrElse ItemByKeyName(field_name).Equals(DBNull.Value) Then
                            val = "NULL"
                        Else
                            valValue = ItemByKeyName(field_name)
                            If valValue.GetType.ToString = "System.String" Then
                                suffix = "'"
                                prefix = "'"
                                If valValue.ToString.Length = 40 Then
                                    If Common.IsStringGuid(valValue.ToString) Then
                                        suffix = "}'"
                                        prefix = "'{"
                                    Else

                                    End If
                                End If
                            ElseIf valValue.GetType.ToString = "System.DateTime" Then
                                suffix = "'"
                                prefix = "'"
                            ElseIf valValue.GetType.ToString = "System.Guid" Then
                                suffix = "}'"
                                prefix = "'{"
                            Else
                                suffix = ""
                                prefix = ""
                            End If

                            val = prefix & valValue.ToString.Replace("'", "''") & wildcard & suffix
                        End If

                        ' A value containing the marker would be found again on the next pass, so
                        ' its markers are changed to "~" first.
                        If InStr(val, field_marker, CompareMethod.Text) > 0 Then
                            'value itself has a val marker, temporarily remove that
                            val = val.Replace(field_marker, "~")
                        End If
                        ' Replace changes every occurrence of this token at once, so a repeated
                        ' token takes one pass.
                        strFixedSQL = sbUpdate.Replace(field_marker & field_name & " ", val & " ").ToString
                    Catch ex As Exception
                        ' Any error during lookup or formatting puts NULL in place of the token so
                        ' the loop can move on.
                        strFixedSQL = sbUpdate.Replace(field_marker & field_name & " ", "NULL ").ToString
                    End Try

                    intloopsafetycounter = intloopsafetycounter + 1
                    ' A safety stop after three passes per character of the current SQL ends the
                    ' loop if a token is never replaced.
                    If intloopsafetycounter > strFixedSQL.Length * 3 Then exitdo = False
                Else
                    exitdo = False
                End If
            Loop
            sbUpdate = Nothing
            Return strFixedSQL

        End Function

        ''' <summary>
        ''' Rebuilds the set through AddKeySet, so numeric values not starting with "0" become Long
        ''' in the copy. The value objects themselves are shared with the original.
        ''' </summary>
        Public Function Copy() As Common.HTKeySet
            Dim shortIndex As Short
            Dim ksNewSet As New Common.HTKeySet
            For shortIndex = 0 To KeyCount - 1
                ksNewSet.AddKeySet(KeyNameItem(shortIndex), Me.Item(shortIndex))
            Next
            Return ksNewSet
        End Function

        ''' <summary>
        ''' Replaces every value that Equals OldKey with NewKey. An exception, such as from a
        ''' Nothing value, ends the scan and keeps earlier replacements.
        ''' </summary>
        Public Sub ChangeKeyValue(ByVal OldKey As Object, ByVal NewKey As Object)
            Dim Index As Integer
            For Index = 0 To mCount - 1
                Try
                    If mValues(Index).Equals(OldKey) Then mValues(Index) = NewKey
                Catch ex As Exception
                    Exit Sub
                End Try
            Next
        End Sub

        ''' <summary>
        ''' Returns the pairs in a new Hashtable.
        ''' </summary>
        Public Function ToHashTable() As Hashtable
            Return ToHashTable(New Hashtable)
        End Function

        ''' <summary>
        ''' Returns a shallow clone of existing_hashTable with this set's pairs merged in, and
        ''' leaves the argument unchanged. An existing key is overwritten only by a non-DBNull
        ''' value, so DBNull never erases a value already there. Hashtable keys compare
        ''' case-sensitively, so "ID" and "id" stay separate.
        ''' </summary>
        Public Function ToHashTable(ByVal existing_hashTable As Hashtable) As Hashtable
            Dim shortIndex As Short
            Dim rethashtable = CType(existing_hashTable.Clone, Hashtable)
            For shortIndex = 0 To mCount - 1
                If Not rethashtable.ContainsKey(mKeyNames(shortIndex)) Then
                    rethashtable.Add(mKeyNames(shortIndex), mValues(shortIndex))
                Else
                    If Not mValues(shortIndex).Equals(DBNull.Value) Then
                        rethashtable.Item(mKeyNames(shortIndex)) = mValues(shortIndex)
                    End If
                End If
            Next
            Return rethashtable
        End Function
    End Class

End Module
