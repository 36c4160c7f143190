' Performs an unattended import-and-merge for one merge source. The constructor must succeed
' first. It logs the user in, requires a protocol for the facility and three access rights, and
' checks that the source may upload for the facility. It then builds a DataTranslator and a Merger
' that share one monthly log file, and it loads the translation rules. MergeFile then finds the
' source file, or the first XML file, and copies it into the Merge temp folder. It imports the
' file into a batch, renames the source files as old, and runs ExecuteBatchMerge on that batch.
Imports System.IO
Public Class MergerSilent
    ' Runs Importer.vb, and Merger.vb in silence

    Private importer As DataTranslator
    ''' <summary>
    ''' Created in the constructor. MergeFile uses it for Facility and ExecuteBatchMerge.
    ''' </summary>
    Private WithEvents mmerger As Merger

    Private MergeSourceID As Integer
    Private equip As Equipment
    Private MERGE_TEMP_FOLDER As String
    Private LOG_FOLDER As String
    Private Protocol As Guid
    Private UserID As Guid

    Public Sub New(ByVal connect As String, _
    ByVal SourceID As Integer, _
    ByVal username As String, _
    ByVal passw As String, _
    ByVal FacilityID As Guid, _
    ByVal PLFacilityID As Guid, _
     ByVal AppRootPath As String)
        ' A trailing separator is added because later code joins file names with plain string
        ' concatenation. For example, "C:\App" becomes "C:\App\Merge\".
        MERGE_TEMP_FOLDER = IO.Path.Combine(AppRootPath, "Merge") + IO.Path.DirectorySeparatorChar
        LOG_FOLDER = IO.Path.Combine(AppRootPath, "Logs") + IO.Path.DirectorySeparatorChar
        MergeSourceID = SourceID
        Dim bc As Boolean
        Dim loginstate As Login.LoginStates
        Dim dsAccessRights As DataSet
        Dim dsFacilities As DataSet
        Dim strInitError As String = ""

        Dim objLogin As New Login(connect)
        Dim errmsg As String = ""
        Dim pw As String = ""
        ' The password must begin with "ht4" and have at least one more character, which is the
        ' part passed to Login. For example, "ht4abc" sends "abc". Exactly "ht4" is rejected.
        If passw.Length < 4 OrElse passw.Substring(0, 3) <> "ht4" Then
            Throw New Exceptions.IllegalParameterException("Invalid Login. Code 1.")
        Else
            pw = passw.Substring(3)
        End If
        ' UserID is passed to Login here. MergeFile treats an empty UserID as a sign that
        ' initialization failed.
        objLogin.Login(username, pw, UserID, bc, loginstate, errmsg)
        If loginstate <> Login.LoginStates.Valid_Login Then
            Throw New Exceptions.IllegalParameterException("Invalid Login. Code 2.")
        End If
        dsFacilities = objLogin.GetFacilityProtocols(FacilityID)
        If dsFacilities.Tables(0).Rows.Count = 0 Then
            Throw New Exceptions.IllegalParameterException("Invalid Login. Code 3")
        End If
        ' When the facility has several protocol rows, only the first row's id is used.
        Protocol = CType(dsFacilities.Tables(0).Rows(0).Item("id"), Guid)

        dsAccessRights = objLogin.GetUserAccessRights(UserID)
        If dsAccessRights.Tables(0).Rows.Count = 0 Then
            Throw New Exceptions.IllegalParameterException("Invalid Login. Code 4")
        End If

        ' The user needs all three rights, and each missing right raises the same Code 5 error.
        If dsAccessRights.Tables(0).Select("description='Merge Data'").Length = 0 Then
            Throw New Exceptions.IllegalParameterException("Invalid Login. Code 5")
        End If
        If dsAccessRights.Tables(0).Select("description='Edit Existing Records'").Length = 0 Then
            Throw New Exceptions.IllegalParameterException("Invalid Login. Code 5")
        End If
        If dsAccessRights.Tables(0).Select("description='Add New Records'").Length = 0 Then
            Throw New Exceptions.IllegalParameterException("Invalid Login. Code 5")
        End If

        objLogin = Nothing

        equip = New Equipment(connect, username, CType(60, Short))
        ' An empty Guid means the source is not accepted as a file upload for this facility.
        Dim efuid As Guid = equip.ValidateFileUploadForFacility( _
        MergeSourceID, username, FacilityID, connect)
        If efuid.Equals(Guid.Empty) Then
            Throw New Exceptions.IllegalParameterException("Invalid Login. Code 6")
        End If

        Dim model As Integer

        'Importer:
        equip.LoadData()
        ' LoadData runs before any per-source lookup such as GetDataModel or GetMergeLevel.
        model = equip.GetDataModel(MergeSourceID)

        ' The log name is the month followed by the year, with no padding, so each month gets one
        ' file. The Merger below writes to the same path.
        importer = New DataTranslator( _
        connect, _
        Common.MergeConnectionStringFromMain(connect), _
        FacilityID, LOG_FOLDER + "Importer" & Today.Month.ToString & Today.Year.ToString & ".txt", PLFacilityID)

        Dim strategy As Integer = importer.GetCurrentStrategyForDataModel(model)


        Dim mergelevel As Short = equip.GetMergeLevel(MergeSourceID)


        ' Comparing a Short with Nothing is the same as comparing it with 0, so a source with
        ' merge level zero is rejected.
        If mergelevel = Nothing Then
            Throw New Exceptions.IllegalParameterException("Invalid Source ID:" & MergeSourceID)
        End If

        mmerger = New Merger( _
        connect, Common.MergeConnectionStringFromMain(connect), FacilityID, _
        Protocol, LOG_FOLDER + "Importer" & Today.Month.ToString & Today.Year.ToString & ".txt", _
        mergelevel, username)

        ' InitDBObjects must succeed before SetFacility is called. Its failure text arrives in
        ' strInitError.
        If mmerger.InitDBObjects(strInitError) = False Then
            Throw New Exceptions.IllegalParameterException("Could not InitDBObjects:" & strInitError)
        End If
        mmerger.SetFacility(FacilityID, PLFacilityID, Protocol, True, username)
        ' strInitError carries error text out of each call and is cleared before it is reused.
        strInitError = ""
        importer.SetSessionVariables(UserID, username, 100)
        ' The rules are chosen by the source's data model and the strategy currently set for that
        ' model.
        If importer.LoadTranslationRules(CType(model, Short), strategy, strInitError) = False Then
            Throw New Exceptions.IllegalParameterException("Could not load T rules:" & _
            strInitError)
        End If

    End Sub
     
    ''' <summary>
    ''' status_message is cleared first and then carries any error text back to the caller. An
    ''' import failure throws HiTrackException, while the other failures return a BatchStatus.
    ''' </summary>
    Public Function MergeFile(ByRef status_message As String) As Merger.BatchStatus
        Dim mBatchID As Guid
        Dim filename As String = ""
        Dim sourcepath As String
        Dim import_alias As String = ""
        Dim importok As Boolean
        Dim errmsg As String = ""
        Dim batch_status As Merger.BatchStatus
        Dim mergelevel As Short
        Dim fullmergefilename As String = ""
        status_message = ""

        'Importer:
        If UserID = Guid.Empty Then
            status_message = "Invalid initialization"
            Return Merger.BatchStatus.BadConnections
        End If
        sourcepath = equip.GetSourcePath(MergeSourceID)

        equip.GetImport_Alias(MergeSourceID, import_alias)
        equip.GetFileName(MergeSourceID, filename)

        Dim isxml As Boolean = False

        mergelevel = equip.GetMergeLevel(MergeSourceID)


        ' The file name "XML" is a marker meaning "take the first *.XML file that
        ' Directory.GetFiles returns from the source path".
        If filename = "XML" Then isxml = True

        ' sourcepath is joined by concatenation, so it must already end with a separator.
        fullmergefilename = sourcepath + filename
        If Not isxml Then
            If File.Exists(fullmergefilename) = False Then
                status_message = "File not found: " & fullmergefilename
                Return Merger.BatchStatus.NoRowsToMerge
            End If
        Else
            Dim filelist As String() = Directory.GetFiles(sourcepath, "*.XML")
            If filelist.Length > 0 Then
                filename = Path.GetFileName(filelist(0))
                fullmergefilename = sourcepath + filename
            Else
                status_message = "File not found: XML" 
                Return Merger.BatchStatus.NoRowsToMerge
            End If
        End If


        ' The alias renames only the temp copy. fullmergefilename still points at the original,
        ' which is later renamed as old.
        If import_alias <> "" Then
            filename = import_alias
        End If

        Try
            ' The overwrite flag replaces any earlier copy with the same name in the Merge folder.
            System.IO.File.Copy(fullmergefilename, MERGE_TEMP_FOLDER & filename, True)
        Catch ex As System.Exception
            status_message = "Could not copy file to Merge folder:" + ex.Message
            Return Merger.BatchStatus.ErrorOccured
        End Try

       

        'Importer:
        importok = False
        ' Non-XML files go through ImportData, which returns a success flag and sets mBatchID. XML
        ' goes through ImportHT4Data, which returns the batch id directly, so importok is set by
        ' hand.
        If Not isXML Then
            importok = importer.ImportData( _
            MERGE_TEMP_FOLDER, filename, MergeSourceID, equip.GetMergeLevel(MergeSourceID), _
            errmsg, mBatchID, fullmergefilename, Merger.System_User_Person_Association_Method.None_Data_Syncd, False)

        Else
            'XML:
            mBatchID = importer.ImportHT4Data( _
            MERGE_TEMP_FOLDER & filename, MergeSourceID, equip.GetMergeLevel(MergeSourceID), _
            False, False, UserID, "", MERGE_TEMP_FOLDER, mmerger.Facility, Nothing, Protocol)
            importok = True
        End If

        If Not importok Then
            Throw New Exceptions.HiTrackException("Could not import:" + errmsg)
        End If

        ' Both the original file and the temp copy are renamed once the import has succeeded,
        ' before the merge runs, so they stay renamed even when the merge fails.
        importer.RenameSourceFileAsOld(fullmergefilename, False)
        importer.RenameSourceFileAsOld(MERGE_TEMP_FOLDER & filename, False)
        ' An empty batch id means the import produced no batch, so the merge is skipped.
        If mBatchID.Equals(Guid.Empty) Then
            Return Merger.BatchStatus.NoRowsToMerge
        Else
            ' This uses the merge level read at the start of MergeFile. errmsg is reused to carry
            ' the merge's error text into status_message.
            batch_status = mmerger.ExecuteBatchMerge(mBatchID, False, True, mergelevel, errmsg)
            status_message = errmsg
            Return batch_status
        End If

    End Function
End Class
