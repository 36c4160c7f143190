Imports HiTrack_4.BusinessLayer

' Jobs of the business layer that run without the database.
Public Class BusinessLayerTests

    ' A connection string that is never opened by these tests.
    Private Const NoDatabase As String = "Data Source=127.0.0.1,1433;Initial Catalog=HiTrack_4;User ID=none;Password=none"

    Private Shared Function NewTempFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "bltest_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder & Path.DirectorySeparatorChar
    End Function

    ' Login compares the stored password with encryptPassword of the typed one, so the same
    ' password must always give the same text, another password another text, and never the
    ' plain text. DES works in 8-byte blocks with padding: 7 characters give 8, 8 give 16.
    <Fact>
    Public Sub EncryptPassword_IsRepeatableAndHidesThePassword()
        Dim once As String = Common.encryptPassword("admin12")
        Assert.Equal(once, Common.encryptPassword("admin12"))
        Assert.NotEqual(once, Common.encryptPassword("admin13"))
        Assert.NotEqual("admin12", once)
        Assert.Equal(8, once.Length)
        Assert.Equal(16, Common.encryptPassword("admin123").Length)
    End Sub

    ' A letter template in another language: accented letters become RTF escapes and line
    ' breaks paragraphs; written out as a letter file it reads back as the original text.
    <Fact>
    Public Sub LetterTemplate_BuildsRtfThatReadsBackAsTheText()
        Dim lg As New LetterGenerator(NoDatabase, Guid.Empty, "test", 30, New Hashtable)
        Dim spanish As New Guid("CCCCBBBB-FA1C-4398-9230-045D3CE59601")
        Dim body As String = lg.ConvertTextToRTF("Estimada mamá," & vbCrLf & "Su bebé", spanish)
        Assert.Equal("Estimada mam\'e1,\par" & vbLf & "Su beb\'e9", body)

        Dim file As String = NewTempFolder() & "letter.rtf"
        lg.WriteTemplateToFile(System.Text.Encoding.Default.GetBytes("{\rtf1\ansi{\fonttbl{\f0 Arial;}}\f0 " & body & "}"), file)
        Assert.Equal("Estimada mamá," & vbCrLf & "Su bebé", lg.GetTemplateTextOnly(file))
    End Sub

    ' An export for transfer is zipped, encrypted with the state's public key (taken from the
    ' Encryption Key setting) and zipped again under its ETF4 name in the transfer location;
    ' with the key set installed in the Merge folder it reads back as the exported data.
    <Fact>
    Public Sub TransferFile_IsEncryptedIntoEtf4AndReadsBack()
        Dim root As String = NewTempFolder()
        Dim publicKey, privateKey As String
        Using rsa As New System.Security.Cryptography.RSACryptoServiceProvider(1024)
            publicKey = BitConverter.ToString(rsa.ExportCspBlob(False)).Replace("-", "")
            privateKey = BitConverter.ToString(rsa.ExportCspBlob(True)).Replace("-", "")
        End Using

        Dim s As New Settings(NoDatabase, "test", 30)
        Dim ds As DataAccess.SettingsDataSet = s.GetAllSettingsDataSet()
        Dim r As DataAccess.DsSettings.vwParametersRow = ds.vwParameters.NewvwParametersRow()
        r.code = Guid.NewGuid()
        r.nice_param_name = "Encryption Key"
        r.nice_task_area = "Merge"
        r.system_wide_default = publicKey
        ds.vwParameters.AddvwParametersRow(r)

        Dim export As New HT4MergeDataSet("", HT4MergeDataSet.State.Merge, 0)
        Dim exporting As DataRow = export.Tables("Exporting_Facility").NewRow()
        exporting("id") = New Guid("11111111-2222-3333-4444-555555555555")
        exporting("protocol_used") = New Guid("66666666-2222-3333-4444-555555555555")
        export.Tables("Exporting_Facility").Rows.Add(exporting)

        Dim crypto As New HTCrypto(NoDatabase, root, s)
        Dim destination As String = NewTempFolder()
        Dim facility As Guid = Guid.NewGuid()
        Dim etf As String = crypto.EncryptHT4TransferFile(export, "General Hospital", destination, ExportFileNameConstants.STANDARD_DATA_TRANSFER, facility, Guid.NewGuid())
        Assert.True(System.IO.File.Exists(etf))
        Assert.EndsWith("-STD.ETF4", etf)
        Assert.Equal("False", crypto.IsZipPasswordProtected(etf))

        Directory.CreateDirectory(Path.Combine(root, "Merge"))
        System.IO.File.WriteAllText(Path.Combine(root, "Merge", "StatePublicKey.pbk"), publicKey)
        System.IO.File.WriteAllText(Path.Combine(root, "Merge", "HearingLoss.prk"), privateKey)
        Dim back As HT4MergeDataSet = crypto.DecryptHT4TransferFile(destination, etf, "", 30, True)
        Assert.Equal("11111111-2222-3333-4444-555555555555", back.Tables("Exporting_Facility").Rows(0)("id").ToString)
        Assert.True(System.IO.File.Exists(Path.Combine(root, "Transfer", facility.ToString(), Path.GetFileName(etf))))
    End Sub

    ' An export file zipped with a password is marked as protected and comes back unchanged
    ' only with that password.
    <Fact>
    Public Sub ExportFile_ZipsWithPasswordAndUnzips()
        Dim folder As String = NewTempFolder()
        Dim crypto As New HTCrypto(NoDatabase, folder)
        Dim source As String = folder & HTCrypto.FILENAME_TO_EXPORT
        System.IO.File.WriteAllText(source, "<Export><Baby id=""1"" /></Export>")
        Dim message As String = ""

        Assert.True(crypto.ZipIndividualFile(source, folder & HTCrypto.ZIPPED_TEMPORARY_FILE_NAME, "Secret1", message), message)
        Assert.Equal("True", crypto.IsZipPasswordProtected(folder & HTCrypto.ZIPPED_TEMPORARY_FILE_NAME))

        Dim target As String = NewTempFolder()
        Assert.False(crypto.UnZip(target, folder & HTCrypto.ZIPPED_TEMPORARY_FILE_NAME, "wrong", message))
        Assert.True(crypto.UnZip(target, folder & HTCrypto.ZIPPED_TEMPORARY_FILE_NAME, "Secret1", message), message)
        Assert.Equal("<Export><Baby id=""1"" /></Export>", System.IO.File.ReadAllText(target & HTCrypto.FILENAME_TO_EXPORT))
    End Sub

    ' Required fields of a task area: a field set as required ("Y") and not entered is listed;
    ' once entered, or when the parameter is not required, it is not.
    <Fact>
    Public Sub FieldValidator_ListsRequiredFieldsNotEntered()
        Dim s As New Settings(NoDatabase, "test", 30)
        Dim ds As DataAccess.SettingsDataSet = s.GetAllSettingsDataSet()
        AddParameter(ds, "Baby Lastname Required", "Y")
        AddParameter(ds, "Baby Gender Required", "Y")
        AddParameter(ds, "Baby Race Required", "N")
        Dim fv As New FieldValidator(NoDatabase, s)

        Dim flds As New Hashtable
        flds("Baby_Lastname_Required") = "Smith"
        flds("Baby_Gender_Required") = ""
        Assert.Equal("Baby_Gender_Required", fv.checkRequiredFields("Baby_Demographics", Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, flds))

        flds("Baby_Gender_Required") = "F"
        Assert.Equal("", fv.checkRequiredFields("Baby_Demographics", Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, flds))
    End Sub

    ' A table saved as CSV (reports, flat-file export): a value with a comma (also a leading
    ' one) or a double quote is quoted, with its quotes doubled, so each row keeps its columns.
    <Fact>
    Public Sub WriteDataSetToCSV_QuotesCommasAndDoubleQuotes()
        Dim dt As New DataTable("Babies")
        dt.Columns.Add("last_name")
        dt.Columns.Add("note")
        dt.Columns.Add("id")
        dt.Rows.Add(",Smith", "says ""hi""", "7")
        Dim ds As New DataSet()
        ds.Tables.Add(dt)
        Dim file As String = NewTempFolder() & "babies"
        Common.WriteDataSetToCSV(ds, file, "", True)
        Assert.Equal({"last_name,note,id", """,Smith"",""says """"hi"""""",7"}, System.IO.File.ReadAllLines(file & ".csv"))
    End Sub

    ' The where clause of a key set: a key whose value is NULL is left out without leaving a
    ' dangling "and", and a key named with its own table does not take the table prefix off the
    ' keys after it.
    <Fact>
    Public Sub KeySetQueryString_SkipsNullKeysAndKeepsThePrefix()
        Dim ks As New Common.HTKeySet()
        ks.AddKeySet("m.medical_id", "A1")
        ks.AddKeySet("facility_id", 7)
        ks.AddKeySet("baby_id", DBNull.Value)
        Assert.Equal("(m.medical_id = 'A1' and BF.facility_id = 7)", ks.GetQueryString(False, "BF"))
    End Sub

    Private Shared Sub AddParameter(ByVal ds As DataAccess.SettingsDataSet, ByVal name As String, ByVal system_default As String)
        Dim r As DataAccess.DsSettings.vwParametersRow = ds.vwParameters.NewvwParametersRow()
        r.code = Guid.NewGuid()
        r.nice_param_name = name
        r.nice_task_area = "Baby Demographics"
        r.UIentry_type = "R"
        r.system_wide_default = system_default
        r.data_domain = "YN"
        r.description = name
        r.facility_settable = "Y"
        r.group_settable = "Y"
        r.site_settable = "Y"
        r.user_settable = "N"
        ds.vwParameters.AddvwParametersRow(r)
    End Sub

End Class
