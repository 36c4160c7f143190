' Packs a DataSet into an encrypted transfer file and turns such files back into merge data. On
' export, the DataSet is written as XML and zipped. That zip is RSA-encrypted with a public key,
' and the result is zipped again under a unique name in a per-facility Transfer folder, then
' copied to the destination. On import, the outer zip is opened, the inner file is decrypted with
' the private key from the Merge folder, and the XML is unzipped and loaded into an
' HT4MergeDataSet; an older format has its own name-derived, Boolean-returning path.
' PublicKeySource, FacilityID and UserID decide where GetPublicKey reads the key, and each zip
' method replaces and disposes the shared myzip field.
Imports Ionic.zip
Imports System.IO
Imports HiTrack_4.BusinessLayer.Exceptions
Imports System.Reflection
Imports HiTrack_4.BusinessLayer.HT4MergeDataSetTableAdapters

Public Class HTCrypto

    Private strReason As String
    Private isZip As Boolean
    Private zipInPath As String
    ''' <summary>
    ''' Replaced on every zip, unzip or inspect call, so it never holds an archive between calls.
    ''' </summary>
    Private myzip As Ionic.Zip.ZipFile

    Private ApplicationRootPath As String
    Private ConnectionString As String

    Private FacilityID As Guid
    Private UserID As Guid
    Private HTBLSettings As Settings
    ''' <summary>
    ''' Kept as a Short but compared against PublicKeyDataSource; its default 0 equals Database, so
    ''' until a decrypt method or SetPublicKeyDataSource changes it the key comes from the settings.
    ''' </summary>
    Private PublicKeySource As Short

    Public Const FILENAME_TO_EXPORT As String = "Export.xml"
    ''' <summary>
    ''' Wrapped in separators because GetExportFolderName appends it straight to a root path given
    ''' without a trailing separator and then appends the facility GUID.
    ''' </summary>
    Public Shared ReadOnly TRANSFER_FOLDER_PATH As String = IO.Path.DirectorySeparatorChar & "Transfer" & IO.Path.DirectorySeparatorChar
    ''' <summary>
    ''' Inner archive holding Export.xml; on import it is recreated in the temp folder by
    ''' decryption.
    ''' </summary>
    Public Const ZIPPED_TEMPORARY_FILE_NAME As String = "temp1.zip"
    ''' <summary>
    ''' Encrypted form of temp1.zip; the outer transfer archive must hold an entry with exactly this
    ''' name, because decryption looks for it directly in the extraction folder.
    ''' </summary>
    Public Const ENCRYPTED_TEMPORARY_FILE_NAME As String = "temp2.enc"
    Public Const TEMP_FOLDER As String = "Temp"
    ''' <summary>
    ''' Appended to ApplicationRootPath, so that path must not end with a separator.
    ''' </summary>
    Public Shared ReadOnly PUBLIC_DECRYPT_KEY As String = IO.Path.DirectorySeparatorChar & "Merge" & IO.Path.DirectorySeparatorChar & "StatePublicKey.pbk"
    Public Shared ReadOnly PRIVATE_DECRYPT_KEY As String = IO.Path.DirectorySeparatorChar & "Merge" & IO.Path.DirectorySeparatorChar & "HearingLoss.prk"

    Public Enum PublicKeyDataSource
        Database
        File
    End Enum

    ''' <summary>
    ''' Only the root path is validated; without a settings reference GetPublicKey throws, whatever
    ''' the key source.
    ''' </summary>
    Public Sub New(ByVal strConnectionString As String, ByVal strApplicationRootPath As String, Optional ByRef SettingsRef As Settings = Nothing)
        If strApplicationRootPath.Trim = "" Then
            Throw New IllegalParameterException("Application Root Path must be set for HTCrypto!")
        End If

        ApplicationRootPath = strApplicationRootPath
        ConnectionString = strConnectionString
        HTBLSettings = SettingsRef
        FacilityID = Guid.Empty
        UserID = Guid.Empty
    End Sub

    ''' <summary>
    ''' Encrypt and decrypt calls overwrite this, so it only lasts until the next one and mainly
    ''' steers CheckForInstalledPublicKey.
    ''' </summary>
    Public Sub SetPublicKeyDataSource(ByVal Source As HTCrypto.PublicKeyDataSource)
        PublicKeySource = Source
    End Sub

    Public Sub SetFacilityID(ByVal NewFacilityID As Guid)
        FacilityID = NewFacilityID
    End Sub

    Public Sub SetUserID(ByVal NewUserID As Guid)
        UserID = NewUserID
    End Sub

    ''' <summary>
    ''' Returns the full path of the copied file. transfer_to_location is concatenated directly, so
    ''' it must end with a separator. The plain XML, both temp archives and the final file are all
    ''' built in the facility export folder; only the three temp files are removed afterwards.
    ''' </summary>
    Public Function EncryptHT4TransferFile(ByVal export_contents As DataSet, ByVal facility_name As String, ByVal transfer_to_location As String, ByVal transfer_type As String, ByVal gFacility_id As Guid, ByVal gUser_id As Guid) As String
        Dim strExportFolder As String
        Dim strFullPath As String
        Dim strMessage As String = ""
        Dim strFinalFileName As String

        FacilityID = gFacility_id
        UserID = gUser_id
        ' Forces the key lookup to the settings database, using the facility and user just passed
        ' in.
        PublicKeySource = CType(HTCrypto.PublicKeyDataSource.Database, Short)

        strExportFolder = GetExportFolderName(Me.FacilityID, ApplicationRootPath)
        strFinalFileName = Common.GenerateUniqueExportFileName(Me.FacilityID, facility_name, "ETF4", transfer_type)
        ' Checked before anything is written, so a refused transfer leaves no files behind.
        If File.Exists(transfer_to_location & strFinalFileName) Then
            If transfer_type = "STD" Then
                Throw New HiTrack_4.BusinessLayer.Exceptions.HiTrackException("A standard data transfer file for this date already exists!" & System.Environment.NewLine & _
                                                                              "To prevent gaps in state/regional data the existing ETF4 should be sent to the state/regional coordinator," & System.Environment.NewLine & _
                                                                              "otherwise a maintenance transfer should be made to cover the data since you last transferred.")
            Else
                Throw New HiTrack_4.BusinessLayer.Exceptions.HiTrackException("A '" & transfer_type & "' maintenance transfer file for this facility on this date already exists!")
            End If
        End If

        ' Write the file full of data
        strFullPath = strExportFolder & FILENAME_TO_EXPORT
        export_contents.WriteXml(strFullPath)

        If ZipIndividualFile(strFullPath, strExportFolder & ZIPPED_TEMPORARY_FILE_NAME, "", strMessage) = False Then
            Throw New HiTrack_4.BusinessLayer.Exceptions.HiTrackException("HT Could not zip temp1.zip:" & strMessage)
        End If

        If File.Exists(strExportFolder & strFinalFileName) Then 'Re-write because file name file date has changed since last write 
            ' The older copy is kept under a prefixed name; at minute 7 and millisecond 42, "X"
            ' becomes "O742X". The prefix carries no separator between minute and millisecond.
            Common.RenameFile(strExportFolder & strFinalFileName, strExportFolder & "O" & Now.Minute.ToString & Now.Millisecond.ToString & strFinalFileName)
        End If

        ' Needs the public key from the settings; PrepareForEncrypt installs it before the file is
        ' processed.
        EncryptFile(strExportFolder & ZIPPED_TEMPORARY_FILE_NAME, strExportFolder & ENCRYPTED_TEMPORARY_FILE_NAME)

        ' The outer archive has no password, so DecryptHT4TransferFile's second, password-free
        ' attempt can open it.
        If ZipIndividualFile(strExportFolder & ENCRYPTED_TEMPORARY_FILE_NAME, strExportFolder & strFinalFileName, "", strMessage) = False Then
            Throw New HiTrack_4.BusinessLayer.Exceptions.HiTrackException("HT Could not zip temp2.enc:" & strMessage)
        End If

        ' Copies rather than moves, so the final file stays in the export folder, which is why a
        ' later run may rename it first. File.Copy without overwrite throws if the destination
        ' already exists.
        System.IO.File.Copy(strExportFolder & strFinalFileName, transfer_to_location & strFinalFileName)

        DeleteTempAndSourceFiles(strExportFolder)

        Return transfer_to_location & strFinalFileName
    End Function

    ''' <summary>
    ''' destTempFullPath must end with a separator, because CreateTempFolder appends "Temp" to it
    ''' directly. The source file is never deleted, and DeleteTempFiles only governs the extracted
    ''' and decrypted temp files.
    ''' </summary>
    <CLSCompliant(False)> _
    Public Function DecryptHT4TransferFile(ByVal destTempFullPath As String, ByVal srcFullFilePath As String, ByVal mergeConnection As String, _
                                           ByVal db_timeout As Short, ByVal DeleteTempFiles As Boolean) As HT4MergeDataSet
        Dim destTempPath As String
        Dim fileName As String
        Dim strMessage As String = ""
        Dim blnUnZippedOk As Boolean = False

        ' Decryption reads the key files, so the stored source is switched to File.
        PublicKeySource = CType(HTCrypto.PublicKeyDataSource.File, Short)

        ' Fails before any extraction if either key file is absent from the Merge folder.
        CheckForDecryptionFiles(ApplicationRootPath)
        fileName = Common.GetFileNameFromPath(srcFullFilePath)
        destTempPath = CreateTempFolder(destTempFullPath)

        ' The file name is tried as the password first; UnZip applies it only to encrypted
        ' entries, so unencrypted archives extract on this first attempt anyway.
        blnUnZippedOk = UnZip(destTempPath, srcFullFilePath, fileName, strMessage)

        If blnUnZippedOk = False Then
            ' A failed second attempt overwrites the message from the first, so only the last
            ' error is reported.
            blnUnZippedOk = UnZip(destTempPath, srcFullFilePath, "", strMessage)
        End If

        If blnUnZippedOk = True Then
            ' DecryptFile throws if the component fails and returns False only when the private
            ' key cannot be read.
            If DecryptFile(destTempPath & ENCRYPTED_TEMPORARY_FILE_NAME, destTempPath & ZIPPED_TEMPORARY_FILE_NAME) = False Then
                Throw New HiTrackException("Could not decrypt:" & srcFullFilePath)
            End If

            ' The inner archive is extracted into the same temp folder, so Export.xml lands beside
            ' the other temp files.
            If UnZip(destTempPath, destTempPath & ZIPPED_TEMPORARY_FILE_NAME, "", strMessage) = True Then 'We have the xml file with data here
                Dim mergeData As HT4MergeDataSet
                ' Built in Merge state with the caller's connection and timeout before the XML is
                ' loaded into it.
                mergeData = New HT4MergeDataSet(mergeConnection, HT4MergeDataSet.State.Merge, db_timeout)
                mergeData.ReadXml(destTempPath & FILENAME_TO_EXPORT)

                If DeleteTempFiles Then
                    DeleteTempAndSourceFiles(destTempPath)
                End If

                Return mergeData
            Else
                ' Temp files are cleaned up before this throw, unlike the outer-archive failure
                ' below.
                If DeleteTempFiles Then
                    DeleteTempAndSourceFiles(destTempPath)
                End If

                Throw New HiTrackException("Could not extract from decrypted file:" & ZIPPED_TEMPORARY_FILE_NAME & System.Environment.NewLine & " Error=" & strMessage)
            End If
        Else
            Throw New HiTrackException("Could not extract from:" & srcFullFilePath & System.Environment.NewLine & " Error=" & strMessage)
        End If

    End Function

    ''' <summary>
    ''' Returns False with strMessage set instead of throwing, except for an unusable temp path. For
    ''' ".ETF" sources it unzips the source into the temp folder and decrypts "&lt;name&gt;.ET2"
    ''' into "&lt;name&gt;.ET1". The last step unzips that file, or the original non-ETF source,
    ''' into the destination folder, using the upper-cased name as the password.
    ''' </summary>
    Public Function DecryptHT35TransferFile(ByVal strSourceFilePath As String, ByVal strHtXferMDBDestFilePath As String, _
                                            ByVal strTempFolderPath As String, ByRef strMessage As String) As Boolean

        Dim strSourceFileNameNoExt As String = String.Empty
        Dim iSourceFileNameLength As Integer
        Dim iSourceFileNameBeginning As Integer
        Dim strTempFilePath As String = String.Empty
        Dim strTempSpace As String = String.Empty
        Dim i As Integer

        strSourceFileNameNoExt = ""
        iSourceFileNameBeginning = -1
        PublicKeySource = CType(HTCrypto.PublicKeyDataSource.File, Short)

        Try
            ' An empty temp path makes Substring get index -1 and throw, which becomes
            ' IllegalParameterException.
            If strTempFolderPath.Substring(strTempFolderPath.Length - 1) <> IO.Path.DirectorySeparatorChar Then
                strTempFolderPath = strTempFolderPath & IO.Path.DirectorySeparatorChar
            End If
        Catch innerEx As Exception
            Throw New HiTrack_4.BusinessLayer.Exceptions.IllegalParameterException("Invalid temp path specified")
        End Try

        iSourceFileNameLength = Len(strSourceFilePath)
        ' Only the last separator is used because the flag blocks later matches. Up to 8
        ' characters after it are taken and dots are removed. For example, "C:\In\AB12.ETF" gives
        ' "AB12ETF" and "C:\In\ABCDEFGH.ETF" gives "ABCDEFGH". With no separator the name stays
        ' empty.
        For i = iSourceFileNameLength To 1 Step -1
            ' Mid is 1-based, so i + 1 starts just after the separator; near the end Mid returns
            ' fewer than 8 characters.
            If Mid(strSourceFilePath, i, 1) = IO.Path.DirectorySeparatorChar And iSourceFileNameBeginning = -1 Then
                strSourceFileNameNoExt = Mid(strSourceFilePath, i + 1, 8)
                strSourceFileNameNoExt = Replace(strSourceFileNameNoExt, ".", "")
                iSourceFileNameBeginning = 1
            End If
        Next

        ' Get rid of old decrypted zip file
        Try
            If File.Exists(strTempFolderPath & strSourceFileNameNoExt & "D.ZIP") Then
                ' Kill errors are swallowed, so a stale file that cannot be removed does not stop
                ' processing; extraction later overwrites it silently.
                Kill(strTempFolderPath & strSourceFileNameNoExt & "D.ZIP")
            End If
        Catch ex As Exception
            ' this file must not exist
        End Try

        ' Upper-casing makes the extension test case-insensitive; other files skip decryption and
        ' are unzipped directly.
        If Right(UCase(strSourceFilePath), 4) = ".ETF" Then
            ' The outer archive must contain this exact entry: "C:\In\AB12.ETF" needs
            ' "AB12ETF.ET2".
            strTempFilePath = strTempFolderPath & strSourceFileNameNoExt & ".ET2"

            ' Get rid of old decrypted file
            Try
                If File.Exists(strTempFilePath) Then
                    Kill(strTempFilePath)
                End If
            Catch ex As Exception
                ' this file must not exist
            End Try

            Try
                ' An empty password only opens entries that are unencrypted or use an empty
                ' password.
                If UnZip(strTempFolderPath, strSourceFilePath, String.Empty, strMessage) = True Then
                    strTempSpace = strTempFolderPath & strSourceFileNameNoExt & ".ET1"

                    'Decrypt the file that results from zipping
                    If DecryptFile(strTempFilePath, strTempSpace) = False Then
                        strMessage = "Could not decrypt:" & strSourceFilePath & _
                                     "This file may have been encrypted with an incorrect Public Key!"
                        Return False
                    End If

                Else
                    ' UnZip has already put its error text into strMessage.
                    Return False
                End If
                ' Redirects the final unzip to the decrypted .ET1 file.
                strSourceFilePath = strTempSpace
            Catch ex As Exception
                ' Appends to any message UnZip already set instead of replacing it.
                strMessage = strMessage & " Files: Source=" & strTempFilePath & " Destination=" & strTempSpace & " msg=" & ex.Message
                Return False
            End Try
        End If

        Try
            ' strHtXferMDBDestFilePath is used as the extraction folder. For "C:\In\AB12.ETF" the
            ' password is "AB12ETF".
            If UnZip(strHtXferMDBDestFilePath, strSourceFilePath, UCase(strSourceFileNameNoExt), strMessage) = True Then
                Return True
            Else
                strMessage = "This file may have been encrypted with an incorrect Public Key! Details: " & strMessage
                Return False
            End If
        Catch ex As Exception
            strMessage = ex.Message
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Directory contents go to the archive root; a password is applied only when non-empty, and
    ''' errors come back as False plus strMessage.
    ''' </summary>
    Public Function ZipDirectory(ByVal strSource As String, ByVal strDest As String, ByVal password As String, ByRef strMessage As String) As Boolean

        Try
            myzip = New Ionic.Zip.ZipFile
            If password <> String.Empty Then
                myzip.Password = password
            End If
            myzip.AddDirectory(strSource, "")
            myzip.Save(strDest)
            myzip.Dispose()
            Return True
        Catch ex As Exception
            strMessage = ex.Message
            Return False
        End Try

    End Function

    ''' <summary>
    ''' The file is stored at the archive root with no folder, so extraction yields just its name in
    ''' the target folder, which the decrypt paths rely on.
    ''' </summary>
    Public Function ZipIndividualFile(ByVal strSource As String, ByVal strDest As String, ByVal password As String, ByRef strMessage As String) As Boolean

        Try
            myzip = New Ionic.Zip.ZipFile
            If password <> String.Empty Then
                myzip.Password = password
            End If
            myzip.AddFile(strSource, "")
            myzip.Save(strDest)
            myzip.Dispose()
            Return True
        Catch ex As Exception
            strMessage = ex.Message
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Every entry is checked before extraction and existing files are overwritten silently. The
    ''' first rejected entry aborts the rest, but entries extracted before it stay on disk. The
    ''' password is used only for entries that report encryption.
    ''' </summary>
    Public Function UnZip(ByVal strUnzipFolder As String, ByVal strZipFilePath As String, ByVal password As String, ByRef strMessage As String) As Boolean

        Try
            myzip = Ionic.Zip.ZipFile.Read(strZipFilePath)
            Dim z As Ionic.Zip.ZipEntry
            For Each z In myzip

                ' An entry such as "..\x.txt" resolves outside the folder and is rejected.
                If Not IsEntryInsideFolder(strUnzipFolder, z.FileName) Then
                    Throw New HiTrackException("Invalid entry name in zip file: " & z.FileName)
                End If

                If z.UsesEncryption Then
                    z.ExtractWithPassword(strUnzipFolder, Ionic.Zip.ExtractExistingFileAction.OverwriteSilently, password)
                Else
                    z.Extract(strUnzipFolder, Ionic.Zip.ExtractExistingFileAction.OverwriteSilently)
                End If
            Next
            myzip.Dispose()
            Return True
        Catch ex As Exception
            If myzip IsNot Nothing Then myzip.Dispose()
            strMessage = ex.Message
            Return False
        End Try

    End Function


    ''' <summary>
    ''' An empty folder means the current directory. The added trailing separator stops "C:\Temp"
    ''' from matching "C:\Temp2\a.txt", and the comparison ignores case.
    ''' </summary>
    Private Function IsEntryInsideFolder(ByVal strFolder As String, ByVal strEntryName As String) As Boolean
        Dim strBase As String = Path.GetFullPath(If(String.IsNullOrEmpty(strFolder), ".", strFolder))
        If Not strBase.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
            strBase = strBase & Path.DirectorySeparatorChar
        End If
        Dim strTarget As String = Path.GetFullPath(Path.Combine(strBase, strEntryName))
        Return strTarget.StartsWith(strBase, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' The Boolean results are converted to the declared String type, giving "True" or "False"; an
    ''' unreadable archive gives "False". The Finally block disposes the archive on every exit,
    ''' including the early return.
    ''' </summary>
    Public Function IsZipPasswordProtected(ByVal strSource As String) As String
        Dim password As String = String.Empty

        Try
            myzip = Ionic.Zip.ZipFile.Read(strSource)
            Dim z As Ionic.Zip.ZipEntry
            For Each z In myzip
                If z.UsesEncryption = True Then
                    Return True
                End If
            Next

            Return False
        Catch ex As Exception
            Return False
        Finally
            If myzip IsNot Nothing Then myzip.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Installs the RSA method with the public key, then processes strSource into strDest in
    ''' encrypt mode. It returns False when no key can be read and throws HiTrackException when the
    ''' component fails.
    ''' </summary>
    Private Function EncryptFile(ByVal strSource As String, ByVal strDest As String) As Boolean
        Dim vaCancel As Long
        Dim vaEmpty
        Dim oCryptor As XceedEncryptionLib.XceedEncryption

        vaEmpty = New Object

        oCryptor = New XceedEncryptionLib.XceedEncryptionClass
        oCryptor.License("YOUR-XCEED-LICENSE-KEY")

        With oCryptor
            If PrepareForEncrypt(oCryptor) = True Then
                Try
                    .ProcessFile(strSource, 0, 0, XceedEncryptionLib.EXEFileProcessing.efpEncrypt, _
                                   True, strDest, False, vaEmpty)
                    Return True
                Catch ex As Exception
                    Throw New HiTrack_4.BusinessLayer.Exceptions.HiTrackException("Error during Encrypt." & System.Environment.NewLine & _
                                                                                   ex.Message & " (" & Hex(Err.Number) & ")")
                End Try
            Else
                vaCancel = 1
                oCryptor = Nothing
                Return False
            End If
        End With

    End Function

    ''' <summary>
    ''' The result is set through the function name, so the cleanup at the end still runs after
    ''' success or a missing key; component failures throw instead.
    ''' </summary>
    Private Function DecryptFile(ByVal strSource As String, ByVal strDest As String) As Boolean
        Dim vaCancel As Long
        Dim vaEmpty
        Dim oCryptor As XceedEncryptionLib.XceedEncryption

        vaEmpty = New Object

        oCryptor = New XceedEncryptionLib.XceedEncryptionClass
        oCryptor.License("YOUR-XCEED-LICENSE-KEY")

        If PrepareForDecrypt(oCryptor) = True Then
            Try
                oCryptor.ProcessFile(strSource, 0, 0, XceedEncryptionLib.EXEFileProcessing.efpDecrypt, _
                               True, strDest, False, vaEmpty)
                DecryptFile = True
            Catch ex As Exception
                DecryptFile = False
                vaCancel = 1
                Try
                    ' Cleanup errors are ignored so the original decrypt error is the one
                    ' reported.
                    oCryptor.EncryptionMethod = Nothing
                    oCryptor.Reset()
                    oCryptor = Nothing
                Catch innerEx As Exception

                End Try
                Throw New HiTrack_4.BusinessLayer.Exceptions.HiTrackException("Error during Decrypt." & System.Environment.NewLine & _
                                                                              ex.Message)
            End Try
        Else
            vaCancel = 1
            DecryptFile = False
        End If

        ' Clears the method and resets the component on both the success and the missing-key
        ' paths.
        oCryptor.EncryptionMethod = Nothing
        oCryptor.Reset()
        oCryptor = Nothing

    End Function

    ''' <summary>
    ''' Sets the public-key method with the public key (hex text, from the settings or the key
    ''' file as PublicKeySource says). A missing key gives False.
    ''' </summary>
    Private Function PrepareForEncrypt(ByRef oCryptor As XceedEncryptionLib.XceedEncryption) As Boolean
        Dim oMethod As New XceedEncryptionLib.XceedRSAEncryptionMethod
        Try
            oMethod.PublicKey = HexToBinary(GetPublicKey())
        Catch ex As HiTrackException
            Return False
        End Try
        oCryptor.EncryptionMethod = oMethod
        Return True
    End Function

    ''' <summary>
    ''' Sets the public-key method with the private key read from the Merge folder key file. A
    ''' missing key file gives False.
    ''' </summary>
    Private Function PrepareForDecrypt(ByRef oCryptor As XceedEncryptionLib.XceedEncryption) As Boolean
        Dim oMethod As New XceedEncryptionLib.XceedRSAEncryptionMethod
        Try
            oMethod.PrivateKey = HexToBinary(GetPrivateKey())
        Catch ex As HiTrackException
            Return False
        End Try
        oCryptor.EncryptionMethod = oMethod
        Return True
    End Function

    ''' <summary>
    ''' Lines are joined with no separator and the result is trimmed, so lines "AB12" and "CD34"
    ''' give "AB12CD34". A missing file or any read error throws HiTrackException, which the Prepare
    ''' methods turn into False.
    ''' </summary>
    Friend Function ReadKeyFile(ByVal sKeyFile As String) As String
        Dim hFile As Integer
        Dim sText As String
        Dim sTempText As String

        If File.Exists(sKeyFile) Then
            If Len(sKeyFile) > 0 Then
                Try
                    hFile = FreeFile()
                    FileOpen(hFile, sKeyFile, OpenMode.Input, OpenAccess.Read, OpenShare.Default)
                    sTempText = ""
                    ' The loop ends at end of file; Err.Number is the legacy error state and stays
                    ' 0 unless something sets it.
                    Do While Not EOF(hFile) And Err.Number = 0
                        sText = LineInput(hFile)
                        sTempText = sTempText & sText
                    Loop
                    FileClose(hFile)
                    ReadKeyFile = sTempText.Trim
                Catch ex As Exception
                    Throw New HiTrack_4.BusinessLayer.Exceptions.HiTrackException("There was an error processing the file '" + sKeyFile + _
                                                                                  "'.\n\nThe data could not be read.\n\nError Details: " + ex.Message)
                End Try

            Else
                Throw New HiTrack_4.BusinessLayer.Exceptions.HiTrackException("There was an error processing the file '" + sKeyFile + _
                                                                              "'.\n\nThe file does not contain any data.")
            End If
        Else
            Throw New HiTrack_4.BusinessLayer.Exceptions.HiTrackException("There was an error processing the file '" + sKeyFile + _
                                                                          "'.\n\nThe file is not present.  Make sure your Decryption Key Set is installed.")
        End If
    End Function

    ''' <summary>
    ''' Each byte becomes two upper-case hex digits, with a leading zero where needed: bytes 10 and
    ''' 255 give "0AFF". A value that is not an array gives "".
    ''' </summary>
    Private Function BinaryToHex(ByRef vaBinaryValue As Object) As String
        Dim lngBytePosition As Long
        Dim sHexValue As String

        sHexValue = ""
        If (VarType(vaBinaryValue) And VariantType.Array) = (VariantType.Array) Then
            For lngBytePosition = 0 To vaBinaryValue.Length - 1
                sHexValue = sHexValue & Microsoft.VisualBasic.Right("0" & Hex(CLng(vaBinaryValue(lngBytePosition))), 2)
            Next
        End If
        Return (sHexValue)
    End Function

    ''' <summary>
    ''' Each pair of characters becomes one byte, so "0AFF" gives {10, 255}. An odd trailing
    ''' character is parsed alone ("ABC" gives {171, 12}), and an empty string gives the initial
    ''' single zero byte.
    ''' </summary>
    Private Function HexToBinary(ByRef sHexValue As String)
        Dim lngStringPosition As Long
        Dim abBinaryValue As Byte() = {0}

        lngStringPosition = 0
        While lngStringPosition < Len(sHexValue)
            ' The position is always even, so dividing by 2 gives an exact index and the array
            ' grows by one byte per pair.
            ReDim Preserve abBinaryValue(lngStringPosition / 2)
            abBinaryValue(lngStringPosition / 2) = Val("&H" & Mid(sHexValue, lngStringPosition + 1, 2))
            lngStringPosition = lngStringPosition + 2
        End While
        Return (abBinaryValue)

    End Function

#Region "Export File Methods"

    ''' <summary>
    ''' The folder is &lt;root&gt;\Transfer\&lt;facility guid&gt;\ and is created on demand. It is
    ''' returned with a trailing separator because callers append file names directly.
    ''' </summary>
    Public Function GetExportFolderName(ByVal facility_guid As Guid, ByVal strRootPath As String) As String
        Dim strFolderPath As String

        ' The GUID is appended without a separator after it, so one is added on return.
        strFolderPath = strRootPath & TRANSFER_FOLDER_PATH & facility_guid.ToString()
        If Not Directory.Exists(strFolderPath) Then
            Directory.CreateDirectory(strFolderPath)
        End If

        Return strFolderPath & IO.Path.DirectorySeparatorChar
    End Function

#End Region

    ''' <summary>
    ''' Also stores the facility and user IDs, which later key lookups reuse. The current
    ''' PublicKeySource decides whether the settings or the key file is checked, and a missing key
    ''' gives False instead of an exception.
    ''' </summary>
    Public Function CheckForInstalledPublicKey(ByVal facility_guid As Guid, ByVal user_id As Guid) As Boolean
        FacilityID = facility_guid
        UserID = user_id

        Try
            If GetPublicKey() = "" Then
                Return False
            Else
                Return True
            End If
        Catch ex As HiTrack_4.BusinessLayer.Exceptions.HiTrackException
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Both sources return trimmed text: the settings value is trimmed here, and the key file is
    ''' trimmed by ReadKeyFile.
    ''' </summary>
    Private Function GetPublicKey() As String
        Dim IsInherited As Boolean
        Dim Key As String

        If HTBLSettings Is Nothing Then
            Throw New IllegalParameterException("Session Reference cannot be null!")
        End If

        If PublicKeySource = PublicKeyDataSource.Database Then
            ' The database lookup is scoped by facility and user, so both must be set; the other
            ' scopes are passed as Guid.Empty.
            If FacilityId.Equals(Guid.Empty) Or UserId.Equals(Guid.Empty) Then
                Throw New HiTrackException("FacilityID and UserID must both be set in order to retrieve the Encryption Key from the database!")
            End If

            IsInherited = False
            Key = HTBLSettings.RequestSettingValue("Encryption_Key", Guid.Empty, FacilityID, Guid.Empty, UserID, IsInherited)
            If Key.Trim.Equals(String.Empty) Then
                Throw New HiTrackException("Encryption Key has not been installed!")
            End If

            Return Key.Trim
        Else
            Return ReadKeyFile(ApplicationRootPath & PUBLIC_DECRYPT_KEY)
        End If
    End Function

    ''' <summary>
    ''' Always read from the Merge folder file, whatever PublicKeySource says.
    ''' </summary>
    Private Function GetPrivateKey() As String
        Return ReadKeyFile(ApplicationRootPath & PRIVATE_DECRYPT_KEY)
    End Function

    ''' <summary>
    ''' strSource must end with a separator. Only the three fixed temp names are removed, and
    ''' File.Delete does not fail for files that are absent.
    ''' </summary>
    Public Sub DeleteTempAndSourceFiles(ByVal strSource As String)
        File.Delete(strSource & FILENAME_TO_EXPORT)
        File.Delete(strSource & ZIPPED_TEMPORARY_FILE_NAME)
        File.Delete(strSource & ENCRYPTED_TEMPORARY_FILE_NAME)
    End Sub

    ''' <summary>
    ''' Checks the public key file first, then the private one, and throws on the first that is
    ''' missing.
    ''' </summary>
    Public Sub CheckForDecryptionFiles(ByVal strRootPath As String)
        If File.Exists(strRootPath & PUBLIC_DECRYPT_KEY) = False Then
            Throw New HiTrack_4.BusinessLayer.Exceptions.HiTrackException("Decryption Key Missing (public)." & _
                                                                          "  To merge a file, Hitrack requires the decryption file to be present in Merge folder")
        End If
        If File.Exists(strRootPath & PRIVATE_DECRYPT_KEY) = False Then
            Throw New HiTrack_4.BusinessLayer.Exceptions.HiTrackException("Decryption Key Missing (private)." & _
                                                                          "  To merge a file,Hitrack requires the decryption file to be present in Merge folder")
        End If
    End Sub

    ''' <summary>
    ''' "Temp" is appended directly, so the source path must end with a separator. For example,
    ''' "C:\Data\" gives "C:\Data\Temp\".
    ''' </summary>
    Public Function CreateTempFolder(ByVal strSourcePath As String) As String
        Dim strFolderPath As String

        strFolderPath = strSourcePath & HTCrypto.TEMP_FOLDER

        If Directory.Exists(strFolderPath) = False Then
            Directory.CreateDirectory(strFolderPath)
        End If

        ' Returned with a trailing separator because callers append file names directly.
        Return strFolderPath & IO.Path.DirectorySeparatorChar
    End Function

End Class

''' <summary>
''' Codes passed as transfer_type to EncryptHT4TransferFile; only "STD" gets the standard-transfer
''' message when a same-day file already exists.
''' </summary>
Public Class ExportFileNameConstants
    '''<summary>Standard Data transfer</summary>
    Public Const STANDARD_DATA_TRANSFER As String = "STD"
    '''<summary>Birth Date Correction</summary>
    Public Const BIRTH_DATE_TRANSFER As String = "BD"
    '''<summary>Event Date Change</summary>
    Public Const CHANGE_DATE_TRANSFER As String = "CD"
    '''<summary>Entire Facility Transfer</summary>
    Public Const ENTIRE_FACILITY_TRANSFER As String = "EN"
    '''<summary>Program Info</summary>
    Public Const PROGRAM_INFO As String = "EP"
    '''<summary>User Baby Basket</summary>
    Public Const USER_BABY_BASKET As String = "BB"
End Class
