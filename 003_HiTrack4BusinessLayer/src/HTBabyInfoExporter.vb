' Exports baby screening data for one facility to files and logs each export in a history table.
' Most export methods pick a date window and a retrieval type and call FetchAndExportData, which
' fills a new HT4MergeDataSet into m_exportResults; ExportDataSet then writes it either encrypted
' through HTCrypto or as plain XML, and the history manager records the window. Other paths write
' a stored-procedure result as XML, a text file, fixed-width binary records, a zip archive, or
' rows in an Access database. The facility, history manager, where clause and plain-XML flag are
' shared instance state, so they must be set before the export they should affect.
Imports HiTrack_4.BusinessLayer.Exceptions
Imports System.IO
Imports System.Text
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports Exceptions = HiTrack_4.BusinessLayer.Exceptions
Imports System.Data.OleDb
Imports HiTrack_4.BusinessLayer.DataAccess
Public Class HTBabyInfoExporter


#Region " Member Variables "
    ''' <summary>
    ''' Built from the connection string, the root path and the settings, and rebuilt whenever
    ''' ApplicationRootPath is assigned; ExportDataSet uses it for the encrypted output.
    ''' </summary>
    Private crypto As HTCrypto
    Private connectionStr As String
    ''' <summary>
    ''' Used to build the fetch parameters, the pending-batch and inpatient counts, and the unique
    ''' export file names; SetFacility is the only method that changes it after construction.
    ''' </summary>
    Private facility_id As Guid
    Private facility_name As String
    Private user_id As Guid
    Private user_name As String
    ''' <summary>
    ''' Bound to one facility or group id at creation. It supplies the last transfer date and the
    ''' database clock, and it records every history entry, so it is rebuilt whenever the facility
    ''' changes.
    ''' </summary>
    Private history_manager As HTExportHistoryManager
    Private mApplicationRootPath As String
    ''' <summary>
    ''' Holds the set from the latest fetch. Every FetchAndExportData call replaces it, including
    ''' the preview and count methods, so ExporterDataSet and LastExportContainedNoBabies always
    ''' report on the last fetch, not the last file written.
    ''' </summary>
    Private m_exportResults As HT4MergeDataSet
    ''' <summary>
    ''' Passed to HT4MergeDataSet, babyList and HTProgramInfoExporter, and added to a 300 second
    ''' base for the stored-procedure exports.
    ''' </summary>
    Private m_timeout As Short
    ''' <summary>
    ''' False by default, so ExportDataSet encrypts; ExportBinaryFile sets it to True and leaves it
    ''' set for later exports on this instance.
    ''' </summary>
    Private m_plainXML As Boolean
    ''' <summary>
    ''' Appended to the export query through the where_clause parameter.
    ''' ExportBabyInfoBasedBabyBasket overwrites it, and the new value stays in force for every
    ''' later export until WhereClause is assigned again.
    ''' </summary>
    Private m_where_clause As String = String.Empty
    Private HTBLSettings As Settings
#End Region


#Region " Helper Enums "
    ''' <summary>
    ''' Passed unchanged as the retrieval_criteria parameter of the fill, where it selects whether
    ''' the window is matched against birth dates or change dates.
    ''' </summary>
    Friend Enum Retrieval_Type
        BIRTH_DATE = 1
        CHANGE_DATETIME = 2
        PROGRAM_INFO_ONLY = 3
    End Enum
#End Region


#Region " Constructors "
    ''' <summary>
    ''' The settings check runs first, so a null SettingsRef fails before any member is set. The
    ''' root path argument goes only to HTCrypto; the ApplicationRootPath property keeps returning
    ''' Nothing until it is assigned.
    ''' </summary>
    Public Sub New(ByVal cnn As String, ByVal ApplicationRootPath As String, ByVal facilityid As Guid, ByVal facilityname As String, ByVal userid As Guid, ByVal username As String, ByRef SettingsRef As Settings, ByVal db_timeout As Short)
        If SettingsRef Is Nothing Then Throw New HiTrack_4.BusinessLayer.Exceptions.IllegalParameterException("SettingsRef cannot be null")
        HTBLSettings = SettingsRef
        connectionStr = cnn
        crypto = New HTCrypto(cnn, ApplicationRootPath, HTBLSettings)
        facility_id = facilityid
        facility_name = facilityname
        user_id = userid
        user_name = username
        history_manager = New HTExportHistoryManager(connectionStr, facility_id, username)
        m_plainXML = False
        m_timeout = db_timeout
    End Sub
#End Region

    ''' <summary>
    ''' Rebuilding the history manager makes the next last-transfer date and history record refer to
    ''' the new facility; crypto and the where clause are left as they were.
    ''' </summary>
    Public Sub SetFacility(ByVal id As Guid, ByVal name As String)
        facility_id = id
        facility_name = name
        history_manager = New HTExportHistoryManager(connectionStr, facility_id, user_name)
    End Sub

    Public Function CheckForInstalledPublicKey(ByVal facility_guid As Guid, ByVal user_id As Guid) As Boolean
        Return crypto.CheckForInstalledPublicKey(facility_guid, user_id)
    End Function

    ''' <summary>
    ''' Counts the facility's import batches whose status is not zero in the merge database, which
    ''' is named by whether the connection points at the newer database layout. Any failure,
    ''' including a connection or timeout error, returns 0, so 0 can mean either no batches or a
    ''' failed query.
    ''' </summary>
    Public Function PendingBatchesForFacility() As Integer
        Dim pending_conn As SqlConnection = Nothing
        Try
            Dim mergedb As String = "HT4Merge"
            If HiTrack_4.BusinessLayer.Common.IsHiTrack5DB(connectionStr) Then
                mergedb = "HiTrack_Merge"
            End If
            pending_conn = New SqlConnection(connectionStr)
            ' The three-part name database..import_batch reads another database on the same
            ' server, so the connection's login needs access to it; the query gives up after 10
            ' seconds.
            Dim count_cmd As New SqlCommand("select count(*) as v from " & mergedb & "..import_batch with (nolock) where facility_id = '" & facility_id.ToString() & "' and batch_status!=0", pending_conn)
            count_cmd.CommandType = Data.CommandType.Text
            count_cmd.CommandTimeout = 10
            count_cmd.Connection.Open()

            Dim count_result As Object
            count_result = count_cmd.ExecuteScalar()
            count_cmd.Connection.Close()

            If Not count_result.Equals(DBNull.Value) Then
                Return CInt(count_result)
            Else
                Return 0
            End If
        Catch ex As Exception
            Return 0
        Finally
            If pending_conn IsNot Nothing Then pending_conn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Counts babies whose computed data changed at or after the last transfer date, limited by the
    ''' filter that GenereateIncludeIPBabiesWhereClause appends. As with the pending count, an error
    ''' returns 0.
    ''' </summary>
    Public Function InpatientBabiesForFacility() As Integer
        Dim ip_conn As SqlConnection = Nothing
        Try


            ' The lower bound comes from the history manager, so it moves forward each time a
            ' standard transfer is recorded.
            Dim last_transfer_datetime As DateTime = history_manager.GetLastTransferDateForFacilityFromDatabase()
            ip_conn = New SqlConnection(connectionStr)
            Dim count_cmd As New SqlCommand("select count(*) as v from vwBabyFullForFacility with (nolock) inner join Baby_computed_data with (nolock) on Baby_computed_data.baby_id  = [vwBabyFullForFacility].baby_id where facility_id = '" & facility_id.ToString() & "' and Baby_computed_data.record_change_datetime>='" & SQLDateTimeString(last_transfer_datetime) & "'" & GenereateIncludeIPBabiesWhereClause("vwBabyFullForFacility", facility_id), ip_conn)
            count_cmd.CommandType = Data.CommandType.Text
            count_cmd.CommandTimeout = 10
            count_cmd.Connection.Open()

            Dim count_result As Object
            count_result = count_cmd.ExecuteScalar()
            count_cmd.Connection.Close()

            If Not count_result.Equals(DBNull.Value) Then
                Return CInt(count_result)
            Else
                Return 0
            End If


        Catch ex As Exception
            Return 0
        Finally
            If ip_conn IsNot Nothing Then ip_conn.Close()
        End Try
    End Function


    Public Property PlainXMLFormat() As Boolean
        Get
            Return m_plainXML
        End Get
        Set(ByVal value As Boolean)
            m_plainXML = value
        End Set
    End Property


    ''' <summary>
    ''' Assigning the path rebuilds crypto with it, so later encrypted exports read their files from
    ''' the new root.
    ''' </summary>
    Public Property ApplicationRootPath() As String
        Get
            Return mApplicationRootPath
        End Get
        Set(ByVal value As String)
            mApplicationRootPath = value
            crypto = New HTCrypto(connectionStr, value, HTBLSettings)
        End Set
    End Property

    <CLSCompliant(False)> _
    Public ReadOnly Property ExporterDataSet() As HT4MergeDataSet
        Get
            Return m_exportResults
        End Get
    End Property

    Public Property WhereClause() As String
        Get
            Return m_where_clause
        End Get
        Set(ByVal value As String)
            m_where_clause = value
        End Set
    End Property

#Region " Internal Methods and Properties "
    ''' <summary>
    ''' Nothing before the first fetch gives False, while a fetched set with no Baby table or no
    ''' baby rows gives True.
    ''' </summary>
    Public ReadOnly Property LastExportContainedNoBabies() As Boolean
        Get
            If m_exportResults Is Nothing Then Return False
            If m_exportResults.Baby Is Nothing Then Return True
            If m_exportResults.Baby.Count > 0 Then Return False
            Return True
        End Get
    End Property


    ''' <summary>
    ''' The given dates pass through StartOfDayForDate and EndOfDayForDate, and those adjusted
    ''' values are both the fetch window and what the history record stores. History is written only
    ''' after the file is produced, so an empty fetch throws in ExportDataSet and logs nothing.
    ''' </summary>
    Public Function ExportBabyInfoBasedOnBirthDate(ByVal start_birth_datetime As DateTime, ByVal end_birth_datetime As DateTime, ByVal transfer_to_location As String) As String
        start_birth_datetime = StartOfDayForDate(start_birth_datetime)
        end_birth_datetime = EndOfDayForDate(end_birth_datetime)

        m_exportResults = FetchAndExportData(start_birth_datetime, end_birth_datetime, Retrieval_Type.BIRTH_DATE)
        Dim export_name As String = ExportDataSet(m_exportResults, transfer_to_location, "BD")

        history_manager.InsertHistoryRecord("Birth date Transfer", m_exportResults, start_birth_datetime, end_birth_datetime)
        Return export_name
    End Function

    ''' <summary>
    ''' Switches the history manager to the group id, records a Standard Transfer with an empty
    ''' merge dataset running from the group's last transfer date to the database time, and then
    ''' switches back to the current facility. The empty set moves the group's next standard window
    ''' forward without exporting any rows.
    ''' </summary>
    Public Sub InsertStandardTransferHistoryRecordForFacilityGroup(ByVal facility_group_id As Guid)
        history_manager = Nothing
        history_manager = New HTExportHistoryManager(connectionStr, facility_group_id, user_name)

        Dim last_transfer_datetime As DateTime = history_manager.GetLastTransferDateForFacilityFromDatabase()
        Dim current_datetime As DateTime = GetCurrentDateTime()
        history_manager.InsertHistoryRecord("Standard Transfer", New HT4MergeDataSet("", HT4MergeDataSet.State.Merge, 0), last_transfer_datetime, current_datetime)
        history_manager = Nothing
        history_manager = New HTExportHistoryManager(connectionStr, facility_id, user_name)

    End Sub

    ''' <summary>
    ''' Same flow as the birth-date export, but the adjusted window is matched against change dates
    ''' and the transfer type code is CD.
    ''' </summary>
    Public Function ExportBabyInfoBasedOnChangeDate(ByVal start_change_datetime As DateTime, ByVal end_change_datetime As DateTime, ByVal transfer_to_location As String) As String
        start_change_datetime = StartOfDayForDate(start_change_datetime)
        end_change_datetime = EndOfDayForDate(end_change_datetime)
        m_exportResults = FetchAndExportData(start_change_datetime, end_change_datetime, Retrieval_Type.CHANGE_DATETIME)
        Dim export_name As String = ExportDataSet(m_exportResults, transfer_to_location, "CD")
        history_manager.InsertHistoryRecord("Change date Transfer", m_exportResults, start_change_datetime, end_change_datetime)
        Return export_name
    End Function

    ''' <summary>
    ''' Fetches every baby born between 1900-01-01 and the database's current time, so the whole
    ''' facility goes out in one file, and the history record stores that full range.
    ''' </summary>
    Public Function ExportBabyInfoForWholeFacility(ByVal transfer_to_location As String) As String
        Dim current_db_datetime As DateTime = GetCurrentDateTime()
        m_exportResults = FetchAndExportData(New DateTime(1900, 1, 1), current_db_datetime, Retrieval_Type.BIRTH_DATE)
        Dim export_name As String = ExportDataSet(m_exportResults, transfer_to_location, "EN")
        history_manager.InsertHistoryRecord("Facility Transfer", m_exportResults, New DateTime(1900, 1, 1), current_db_datetime)
        Return export_name
    End Function
    ''' <summary>
    ''' A trailing separator is added, so the folder may be passed with or without one. An
    ''' existing archive with the generated name is replaced. Every file goes to the archive
    ''' root with its folder dropped.
    ''' </summary>
    Public Function ZipFiles(ByVal files() As String, ByVal destination_folder As String, ByVal g_or_f_id As Guid, ByVal g_or_f_name As String, ByVal fn_postfix As String) As String
        Try
            If Not destination_folder.EndsWith(IO.Path.DirectorySeparatorChar) Then
                destination_folder &= IO.Path.DirectorySeparatorChar
            End If
            Dim newfileName As String = destination_folder & GenerateUniqueExportFileName(g_or_f_id, g_or_f_name, "zip", fn_postfix)
            If File.Exists(newfileName) Then
                File.Delete(newfileName)
            End If
            Dim zipFile As Ionic.Zip.ZipFile = New Ionic.Zip.ZipFile(newfileName)
            Dim f As String
            ' Each entry is trimmed, and blank names or files that do not exist are skipped. An
            ' error on a single file is ignored so the rest are still added, while failures
            ' outside this loop become an IllegalParameterException carrying the original message.
            For i = 0 To files.Length - 1
                Try
                    f = files(i).Trim
                    If Not f = "" AndAlso File.Exists(f) Then
                        zipFile.AddFile(f, "")
                    End If
                Catch ex As Exception

                End Try

            Next
            ' The archive is written to disk only here, and the returned value is the full path of
            ' the zip file.
            zipFile.Save()
            zipFile.Dispose()
            Return newfileName
        Catch ex As Exception
            Throw New IllegalParameterException("cannot zip files:" & ex.Message & Environment.NewLine)
        End Try
    End Function
    ''' <summary>
    ''' The window runs from the last recorded transfer to the database's current time, matched on
    ''' change date. Because the history record stores current_datetime as its end, the next
    ''' standard transfer starts where this one stopped.
    ''' </summary>
    Public Function ExportBabyInfoBasedOnStandardDataTransfer(ByVal transfer_to_location As String) As String
        Dim last_transfer_datetime As DateTime = history_manager.GetLastTransferDateForFacilityFromDatabase()
        Dim current_datetime As DateTime = GetCurrentDateTime()
        m_exportResults = FetchAndExportData(last_transfer_datetime, current_datetime, Retrieval_Type.CHANGE_DATETIME)
        Dim export_name As String = ExportDataSet(m_exportResults, transfer_to_location, "STD")
        history_manager.InsertHistoryRecord("Standard Transfer", m_exportResults, last_transfer_datetime, current_datetime)
        Return export_name
    End Function

    ''' <summary>
    ''' Defaults are 2000-01-01 through the local Now. If the basket query returns values they
    ''' replace these defaults; if the query fails or finds nothing the defaults stay.
    ''' </summary>
    Public Function ExportBabyInfoBasedBabyBasket(ByVal transfer_to_location As String, ByVal user_basket_id As Guid) As String
        Dim min As DateTime = DateSerial(2000, 1, 1)
        Dim max As DateTime = Now
        Dim basket_conn As SqlConnection = Nothing

        Try
            basket_conn = New SqlConnection(connectionStr)
            Dim cmd As New SqlCommand("select max(birth_datetime) as maxdob, min(birth_datetime) as mindob from baby with(nolock) inner join baby_basket with(nolock) on baby.id = baby_id where ht_user_id = '" & user_basket_id.ToString & "'", basket_conn)
            cmd.Connection.Open()
            Dim reader As SqlDataReader
            reader = cmd.ExecuteReader
            ' MAX and MIN return one row even when the basket is empty, with DBNull values, which
            ' is why each column is checked before it replaces a default.
            If reader.HasRows Then
                reader.Read()
                If Not reader(0).Equals(DBNull.Value) Then
                    max = CDate(reader(0))
                End If
                If Not reader(1).Equals(DBNull.Value) Then
                    min = CDate(reader(1))
                End If
            End If
            reader.Close()
            cmd.Connection.Close()
        Catch ex As Exception

        Finally
            If basket_conn IsNot Nothing Then basket_conn.Close()
        End Try

        ' The birth-date range only bounds the fetch; this clause limits it to the basket's
        ' babies. It is stored in the shared field, so it also filters every later export on this
        ' instance.
        m_where_clause = " and baby.id in (select baby_id from Baby_Basket where ht_user_id = '" & user_basket_id.ToString & "')"
        m_exportResults = FetchAndExportData(min, max, Retrieval_Type.BIRTH_DATE)
        Dim export_name As String = ExportDataSet(m_exportResults, transfer_to_location, "BB")
        history_manager.InsertHistoryRecord("User Baby Basket Transfer", m_exportResults, min, max)
        Return export_name
    End Function


    ''' <summary>
    ''' Runs procHTExportCore into a plain DataSet and writes it with its schema. The timeout is 300
    ''' seconds plus m_timeout, so a 30 second setting gives 330. The file name uses the instance
    ''' facility rather than g_or_f_id, and transfer_to_location is joined directly, so it must
    ''' already end with a separator.
    ''' </summary>
    Public Function ExportCoreBabyInfo(ByVal transfer_to_location As String, ByVal g_or_f_id As Guid, ByVal starting_dob As DateTime, ByVal ending_dob As DateTime) As String
        Dim myExportDS As New System.Data.DataSet("HTExportCore")

        starting_dob = StartOfDayForDate(starting_dob)
        ending_dob = EndOfDayForDate(ending_dob)

        Dim cmd As New SqlCommand("procHTExportCore", New SqlConnection(connectionStr))
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandTimeout = 300 + m_timeout
        cmd.Parameters.Add("@g_or_f_id", SqlDbType.UniqueIdentifier).Value = g_or_f_id
        cmd.Parameters.Add("@starting_dob", SqlDbType.DateTime).Value = starting_dob
        cmd.Parameters.Add("@ending_dob", SqlDbType.DateTime).Value = ending_dob
        ' The procedure receives the flag value 1 as its @flag argument.
        cmd.Parameters.Add("@flag", SqlDbType.TinyInt).Value = 1
        cmd.Connection.Open()
        Dim da As New SqlDataAdapter(cmd)
        Try
            da.Fill(myExportDS)
        Finally
            cmd.Connection.Close()
        End Try

        Dim DateTimeType As Type = GetType(DateTime)

        Dim tbl As DataTable
        Dim col As DataColumn

        ' Setting Unspecified on every DateTime column makes WriteXml write the stored values with
        ' no time-zone offset, so a reader in another zone does not shift them.
        For Each tbl In myExportDS.Tables
            For Each col In tbl.Columns
                If col.DataType.Equals(DateTimeType) Then
                    col.DateTimeMode = DataSetDateTime.Unspecified
                End If
            Next
        Next

        Dim export_name As String = GenerateUniqueExportFileName(facility_id, facility_name, "XML", "HT")
        myExportDS.WriteXml(transfer_to_location & export_name, System.Data.XmlWriteMode.WriteSchema)

        Return transfer_to_location & export_name
    End Function

    ''' <summary>
    ''' Fills the procedure result, throws DBNonExistantRowException when no table or no rows come
    ''' back, and writes it through WriteDataSetToCSV with the fixed base name hitrack.
    ''' </summary>
    Public Function ExportFlatFile(ByVal transfer_to_location As String, ByVal g_or_f_id As Guid, ByVal starting_dob As DateTime, ByVal ending_dob As DateTime) As String
        Dim myExportDS As New DataSet("HTFFexport")
        starting_dob = StartOfDayForDate(starting_dob)
        ending_dob = EndOfDayForDate(ending_dob)
        Dim cmd As New SqlCommand("procFlatFileExport", New SqlConnection(connectionStr))
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandTimeout = 300 + m_timeout
        cmd.Parameters.Add("@facility_id", SqlDbType.UniqueIdentifier).Value = g_or_f_id
        cmd.Parameters.Add("@startdob", SqlDbType.DateTime).Value = starting_dob
        cmd.Parameters.Add("@enddob", SqlDbType.DateTime).Value = ending_dob
        cmd.Connection.Open()
        Dim da As New SqlDataAdapter(cmd)
        da.Fill(myExportDS)
        cmd.Connection.Close()
        If myExportDS.Tables.Count = 0 OrElse myExportDS.Tables(0).Rows.Count = 0 Then
            Throw New DBNonExistantRowException("No data exists for this DOB range")
        End If
        Dim fileName As String = "hitrack"
        HiTrack_4.BusinessLayer.Common.WriteDataSetToCSV(myExportDS, transfer_to_location & fileName, "", False)
        ' Any earlier hitrack.txt is deleted so the move can rename the new .csv file. The .txt
        ' path is returned even if no .csv was produced.
        If File.Exists(transfer_to_location & fileName & ".csv") Then
            If File.Exists(transfer_to_location & fileName & ".txt") Then
                File.Delete(transfer_to_location & fileName & ".txt")
            End If
            File.Move(transfer_to_location & fileName & ".csv", transfer_to_location & fileName & ".txt")
        End If
        Return transfer_to_location & fileName & ".txt"
    End Function

    ''' <summary>
    ''' Writes one fixed-layout record per screening test with a result. Each record has a 30-byte
    ''' name, a 30-byte ID, five Int16 date parts, an Int16 sequence number, the ear characters, an
    ''' Int16 result code, an Int16 screen type and 20 null bytes. Because m_plainXML is set to
    ''' True, later ExportDataSet calls on this instance write plain XML. It returns only the file
    ''' name, not the folder.
    ''' </summary>
    Public Function ExportBinaryFile(ByVal transfer_to_location As String, ByVal g_or_f_id As Guid, ByVal starting_dob As DateTime, ByVal ending_dob As DateTime, ByVal NameFirstLast As Boolean) As String

        Dim fileName As String = GenerateUniqueExportFileName(facility_id, facility_name, "BIN", "HT")
        m_plainXML = True

        starting_dob = StartOfDayForDate(starting_dob)
        ending_dob = EndOfDayForDate(ending_dob)
        m_exportResults = FetchAndExportData(starting_dob, ending_dob, Retrieval_Type.BIRTH_DATE)

        Dim currBaby As DataRow
        Dim currAPMID() As DataRow
        Dim currEvents() As DataRow
        Dim currTests() As DataRow
        Dim currEvent As DataRow
        Dim currTest As DataRow

        Dim babyName As String
        Dim babyLastName As String
        Dim APMID As String
        Dim delimeter As String
        Dim eventNum As Short
        Dim screenType As Short
        Dim screenEar As Short
        Dim testDate As DateTime
        Dim testLen As Integer
        Dim nameLen As Object
        Dim testResult As String

        ' No babies returns an empty string without creating a file.
        If m_exportResults.Baby.Rows.Count = 0 Then
            Return String.Empty
        End If

        ' ASCII encoding makes each written char a single byte, which keeps the 30-byte name and
        ' ID fields exact.
        Dim MaicoBinWriter As New BinaryWriter(File.Open(transfer_to_location & fileName, FileMode.Create), System.Text.Encoding.ASCII)
        Try
        For Each currBaby In m_exportResults.Baby.Rows

            If NameFirstLast Then
                delimeter = " "
            Else
                delimeter = ", "
            End If

            babyName = currBaby("first_name").ToString
            babyLastName = currBaby("last_name").ToString


            ' Only the first name is shortened, so name, delimiter and last name together fit in
            ' 29 characters. For example, first name Alexandria (10), last name
            ' Montgomery-Smithson (19) and delimiter ", " (2) total 31, two over, so the first
            ' name is cut to Alexandr. If the last name alone is too long, the first name becomes
            ' empty and the total can still exceed 29.
            nameLen = babyName.Length + babyLastName.Length + delimeter.Length
            If nameLen > 29 Then
                babyName = babyName.Substring(0, Math.Max(0, babyName.Length - (CInt(nameLen) - 29)))
                nameLen = 29
            End If

            testLen = 0

            APMID = String.Empty
            ' Only the first assigned medical ID row for the baby is used, capped at 29
            ' characters; without one the field is written as 30 nulls.
            currAPMID = m_exportResults.Person_Assigned_Medical_ID.Select("person_id='" & currBaby("id").ToString & "'")
            If currAPMID.Length > 0 Then
                APMID = currAPMID(0)("IDNumber").ToString
                testLen = APMID.Length
                If testLen > 29 Then
                    APMID = APMID.Substring(0, 29)
                    testLen = 29
                End If
            End If

            currEvents = m_exportResults.Tables("Event").Select("baby_id='" & currBaby("id").ToString & "' AND event_type='S'")
            ' The counter restarts at 1 for each baby and counts written test records, not events.
            eventNum = 1
            For Each currEvent In currEvents

                currTests = m_exportResults.Test.Select("event_id='" & currEvent("id").ToString & "'")
                For Each currTest In currTests

                    testResult = currTest("result").ToString.Trim

                    ' Tests with no result, or whose type is not one of the listed ids, produce no
                    ' record.
                    If testResult = String.Empty Then Continue For

                    screenType = 0
                    Select Case currTest("test_type").ToString.ToUpper
                        Case "DAF0BBBB-FA1C-4398-9230-045D3CE59602"
                            screenType = 1
                        Case "DAF0BBBB-FA1C-4398-9230-045D3CE59601", "daf0bbbb-fa1c-4398-9230-045d3ce59699", "DAF0BBBB-FA1C-4398-9230-045D3CE59699"
                            screenType = 2
                        Case "DAF0BBBB-FA1C-4398-9230-045D3CE59603"
                            screenType = 3
                    End Select

                    If screenType = 0 Then Continue For
                    If NameFirstLast Then
                        testLen = _
                            (babyName & delimeter & babyLastName).Length
                        MaicoBinWriter.Write((babyName & delimeter & babyLastName).ToCharArray())
                    Else
                        testLen = _
                            (babyLastName & delimeter & babyName).Length
                        MaicoBinWriter.Write((babyLastName & delimeter & babyName).ToCharArray())
                    End If
                    ' Pads the name field to 30 bytes. When the text is 30 or longer the count is
                    ' zero or negative and the loop writes nothing.
                    WriteNullCharactersToBinaryWriter(MaicoBinWriter, 30 - testLen)

                    MaicoBinWriter.Write(APMID.ToCharArray())
                    WriteNullCharactersToBinaryWriter(MaicoBinWriter, 30 - APMID.Length)

                    testDate = Convert.ToDateTime(currTest("test_date").ToString)
                    MaicoBinWriter.Write(Convert.ToInt16(testDate.Month))
                    MaicoBinWriter.Write(Convert.ToInt16(testDate.Day))
                    MaicoBinWriter.Write(Convert.ToInt16(testDate.Year))
                    MaicoBinWriter.Write(Convert.ToInt16(testDate.Hour))
                    MaicoBinWriter.Write(Convert.ToInt16(testDate.Minute))
                    MaicoBinWriter.Write(eventNum)
                    eventNum += 1
                    ' The sequence runs 1 to 59, then wraps to 0.
                    If eventNum = 60 Then eventNum = 0

                    ' The ear value is written in upper case with no length prefix or padding, so
                    ' its length sets where the following fields fall.
                    MaicoBinWriter.Write(currTest("ear").ToString.ToUpper.ToCharArray())

                    ' Results matching the first listed id give 1, the second give 2, and any
                    ' other value gives 3.
                    screenEar = 3
                    Select Case currTest("result").ToString.ToUpper
                        Case "FAD0BBBB-FA1C-4398-9230-045D3CE59601"
                            screenEar = 1
                        Case "FAD0BBBB-FA1C-4398-9230-045D3CE59602"
                            screenEar = 2
                    End Select
                    MaicoBinWriter.Write(screenEar)

                    MaicoBinWriter.Write(screenType)

                    WriteNullCharactersToBinaryWriter(MaicoBinWriter, 20)
                Next

            Next
        Next
        Finally
            MaicoBinWriter.Close()
        End Try

        Return fileName

    End Function

    ''' <summary>
    ''' Opens the Access file at MDBFilePath through Jet OLE DB and runs one section for each index
    ''' in ExportItemIndices: 0 for babies, 1 for facilities, 2 for screeners and 3 for physicians.
    ''' Other values are ignored. It returns a summary of the counts followed by the collected
    ''' insert errors.
    ''' </summary>
    Public Function ExportToMaico(ByVal MDBFilePath As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal ExportItemIndices() As Integer, ByVal IsFacilityGroup As Boolean) As String
        Dim numTrans, numOtherTrans, numScreener, numFacility, numPhysician As Integer
        Dim ErrorString As String = String.Empty
        Dim message As String = String.Empty
        Dim dt As DataSet = Nothing

        ' Error text is appended only while it is under 1000 characters, so the last message added
        ' can take it somewhat past that.
        Dim MAX_ERROR_CHARS As Integer = 1000

        Dim cmd As OleDbCommand


        Dim dbcn As OleDbConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Data Source=" + MDBFilePath)
        cmd = New OleDbCommand("", dbcn)
        dbcn.Open()
        Try

        For Each myItem As Short In ExportItemIndices
            Select Case myItem
                Case 0

                    Dim babyList As New babyList(connectionStr, user_name, m_timeout)

                    Dim stTrans As Guid = New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59642")
                    Dim sCriteria As String = "AND  tracking_status in ('AD105D1A-B10F-ACE0-0000-000000000001','AD105D1A-B10F-ACE0-0000-000000000006')"

                    ' Fills the list with only the two tracking statuses named in sCriteria for
                    ' the requested date range.
                    babyList.fillBabyListDataSet(facility_id, StartDate, EndDate, IsFacilityGroup, sCriteria, stTrans, "N", -1, -1, 0, 1)
                    Dim dtBBList As DataTable = babyList.BabyListDataSet.Tables(0)
                    If dtBBList.Rows.Count <> 0 Then
                        Dim rowsToRemove As New HashSet(Of DataRow)

                        ' Babies whose IDNumber already appears in tbname or tbtglist are dropped.
                        ' The second count reuses the parameter added for the first query.
                        For Each dr As DataRow In dtBBList.Rows
                            cmd.CommandText = "select count(*) from tbname where identnr=?"
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@identnr", dr("IDNumber").ToString)
                            Dim existingCount As Short = CShort(cmd.ExecuteScalar)
                            If existingCount > 0 Then
                                rowsToRemove.Add(dr)
                            Else
                                cmd.CommandText = "select count(*) from tbtglist where identnr=?"
                                existingCount = CShort(cmd.ExecuteScalar)
                                If existingCount > 0 Then
                                    rowsToRemove.Add(dr)
                                End If
                            End If

                        Next
                        cmd.Parameters.Clear()
                        For Each dr As DataRow In rowsToRemove
                            dtBBList.Rows.Remove(dr)
                        Next

                        ' New ids continue from the numeric maximum of each table's id column plus
                        ' one, or start at 1 when the table is empty.
                        Dim rowNameBase As Integer = 1, rowToDayBase As Integer = 1
                        cmd.CommandText = "select max(val(id)) from tbname"
                        Dim tmp As Object = cmd.ExecuteScalar
                        If Not tmp.Equals(DBNull.Value) Then rowNameBase = Convert.ToInt32(tmp) + 1

                        cmd.CommandText = "select max(val(id)) from tbtglist"
                        tmp = cmd.ExecuteScalar
                        If Not tmp.Equals(DBNull.Value) Then rowToDayBase = Convert.ToInt32(tmp) + 1
                        For Each r As DataRow In dtBBList.Rows
                            ' Apostrophes become backticks. Text after a colon is dropped, and the
                            ' rest is split at commas: the part before the first comma goes to
                            ' name and the part after it to vname. For example, "Doe, Baby: twin"
                            ' gives Doe and Baby.
                            Dim strName As String = r("FullName").ToString().Replace("'", "`")

                            If strName.Contains(":") Then
                                strName = strName.Split(":")(0)
                            End If

                            Dim names() As String = strName.Split(",")
                            Dim vername As String = names(0).Trim
                            Dim lastName As String = ""
                            If names.Length > 1 Then
                                lastName = names(1).Trim
                            End If
                            Dim identnr As String = r("IDNumber").ToString.Replace("'", "`")

                            vername = Truncate(vername, 50)
                            lastName = Truncate(lastName, 50)
                            identnr = Truncate(identnr, 50)

                            'Insert Name to Communication_Name Table
                            cmd.CommandText = "INSERT INTO tbname (id, name, vname, gdatum, geschl, edatum, identnr) VALUES (?, ?, ?, ?, ?, ?, ?)"
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@id", rowNameBase)
                            cmd.Parameters.AddWithValue("@name", vername)
                            cmd.Parameters.AddWithValue("@vname", lastName)
                            cmd.Parameters.AddWithValue("@gdatum", Convert.ToDateTime(r("birth_datetime")).ToShortDateString)
                            ' Gender M is stored as 0 and every other value as 1; edatum is
                            ' today's date.
                            cmd.Parameters.AddWithValue("@geschl", IIf(r("gender") = "M", 0, 1))
                            cmd.Parameters.AddWithValue("@edatum", DateTime.Now.ToShortDateString)
                            cmd.Parameters.AddWithValue("@identnr", identnr)

                            ' The id moves forward only when the insert succeeds. numTrans counts
                            ' only tbname inserts, and it alone decides whether history is
                            ' recorded.
                            If cmd.ExecuteNonQuery = 0 Then
                                If ErrorString.Length < MAX_ERROR_CHARS Then
                                    ErrorString &= "Baby " + identnr + " not inserted to name list. "
                                End If
                            Else
                                numTrans += 1
                                rowNameBase = rowNameBase + 1
                            End If
                            'Insert Name to today's list Table
                            cmd.CommandText = "INSERT INTO tbtglist (id, name, vname, gdatum, geschl, edatum, identnr) VALUES (?, ?, ?, ?, ?, ?, ?)"
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@id", rowToDayBase)
                            cmd.Parameters.AddWithValue("@name", vername)
                            cmd.Parameters.AddWithValue("@vname", lastName)
                            cmd.Parameters.AddWithValue("@gdatum", Convert.ToDateTime(r("birth_datetime")).ToShortDateString)
                            cmd.Parameters.AddWithValue("@geschl", IIf(r("gender") = "M", 0, 1))
                            cmd.Parameters.AddWithValue("@edatum", DateTime.Now.ToShortDateString)
                            cmd.Parameters.AddWithValue("@identnr", identnr)

                            If cmd.ExecuteNonQuery = 0 Then
                                If ErrorString.Length < MAX_ERROR_CHARS Then
                                    ErrorString &= "Baby " & identnr & " not inserted to todays list. "
                                End If
                            Else
                                rowToDayBase = rowToDayBase + 1

                            End If


                        Next
                        message &= "  " & numTrans & " Babies "
                    Else
                        message &= "  " & dtBBList.Rows.Count & " Babies "
                    End If
                Case 1
                    cmd.Parameters.Clear()
                    ' The existing hospital and screening-site codes are cleared first, so each
                    ' run replaces them rather than adding to them.
                    cmd.CommandText = "DELETE FROM tbuser WHERE typ='HOSP_CODE' OR typ='SCRN_SITE'"
                    cmd.ExecuteNonQuery()
                    ' The program info is loaded once and reused by sections 1 to 3 in the same
                    ' call.
                    If dt Is Nothing Then
                        Dim t As New HTProgramInfoExporter(connectionStr, facility_id, facility_name, user_id, m_timeout)
                        dt = t.GetProgramInfoFromDatabase(True)
                    End If
                    For Each r As DataRow In dt.Tables("Facility").Rows

                        ' A state code is used only if it is under 11 characters and more than 1
                        ' character after trimming, so codes of 2 to 10 usable characters pass.
                        ' Each passing facility becomes both a HOSP_CODE and a SCRN_SITE row, but
                        ' only the first insert is counted.
                        If Not r.IsNull("state_code") AndAlso r("state_code").ToString().Length < 11 AndAlso r("state_code").ToString.Trim.Length > 1 Then

                            Dim firstname2 As String = r("party_name").ToString().Replace("'", "`")
                            firstname2 = Truncate(firstname2, 50)

                            cmd.CommandText = "INSERT INTO tbuser (code, definition, typ) VALUES (?, ?, 'HOSP_CODE')"
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@code", r("state_code").ToString().Replace("'", "`"))
                            cmd.Parameters.AddWithValue("@definition", firstname2)
                            If cmd.ExecuteNonQuery = 0 Then
                                If ErrorString.Length < MAX_ERROR_CHARS Then
                                    ErrorString &= "Facility " & firstname2 & " not inserted. "
                                End If

                            Else
                                numFacility = numFacility + 1
                            End If

                            cmd.CommandText = "INSERT INTO tbuser (code, definition, typ) VALUES (?, ?, 'SCRN_SITE')"
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@code", r("state_code").ToString().Replace("'", "`"))
                            cmd.Parameters.AddWithValue("@definition", firstname2)
                            If cmd.ExecuteNonQuery = 0 Then
                                If ErrorString.Length < MAX_ERROR_CHARS Then
                                    ErrorString &= "Srcn Site " & firstname2 & " not inserted. "
                                End If
                            End If
                        End If
                    Next
                    numOtherTrans += numFacility
                    message &= "  " & numFacility & " Facilities "

                Case 2
                    cmd.Parameters.Clear()
                    cmd.CommandText = "DELETE FROM tbuser WHERE typ='SCRN_ID'"
                    cmd.ExecuteNonQuery()
                    If dt Is Nothing Then
                        Dim t As New HTProgramInfoExporter(connectionStr, facility_id, facility_name, user_id, m_timeout)
                        dt = t.GetProgramInfoFromDatabase(True)
                    End If
                    For Each r As DataRow In dt.Tables("Screener").Rows

                        ' The same 2 to 10 character rule applies to alt_id, which becomes the
                        ' code, with the party name as the definition.
                        If Not r.IsNull("alt_id") AndAlso r("alt_id").ToString().Length < 11 AndAlso r("alt_id").ToString.Trim.Length > 1 Then

                            Dim firstname2 As String = r("party_name").ToString().Replace("'", "`")
                            Dim lastname2 As String = r("alt_id").ToString().Replace("'", "`")
                            firstname2 = Truncate(firstname2, 50)
                            lastname2 = Truncate(lastname2, 50)

                            cmd.CommandText = "INSERT INTO tbuser (code, definition, typ) VALUES (?, ?, 'SCRN_ID')"
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@code", lastname2)
                            cmd.Parameters.AddWithValue("@definition", firstname2)
                            If cmd.ExecuteNonQuery = 0 Then
                                If ErrorString.Length < MAX_ERROR_CHARS Then
                                    ErrorString &= "Screener " & firstname2 & " not inserted. "
                                End If

                            Else
                                numScreener = numScreener + 1
                            End If

                        End If
                    Next
                    numOtherTrans += numScreener
                    message &= "  " & numScreener & " Screeners "

                Case 3
                    cmd.Parameters.Clear()
                    cmd.CommandText = "DELETE FROM tbuser WHERE typ='PE_ID'"
                    cmd.ExecuteNonQuery()
                    If dt Is Nothing Then
                        Dim t As New HTProgramInfoExporter(connectionStr, facility_id, facility_name, user_id, m_timeout)
                        dt = t.GetProgramInfoFromDatabase(True)
                    End If
                    For Each r As DataRow In dt.Tables("Physician").Rows

                        If Not r.IsNull("alt_id") AndAlso r("alt_id").ToString().Length < 11 AndAlso r("alt_id").ToString.Trim.Length > 1 Then
                            ' The definition is "last, first", followed by " - organization" when
                            ' present. When both names are empty the text ", " trims to a single
                            ' comma, so the organization alone is used.
                            Dim firstname2 As String = r("last_name").ToString() & ", " & r("first_name").ToString()

                            If Not r.IsNull("organization") Then
                                If firstname2.Trim.Length > 1 Then
                                    firstname2 &= " - " & r("organization")
                                Else
                                    firstname2 = r("organization")
                                End If

                            End If
                            Dim lastname2 As String = r("alt_id").ToString().Replace("'", "`")
                            firstname2 = Truncate(firstname2.Replace("'", "`"), 50)
                            lastname2 = Truncate(lastname2, 50)

                            cmd.CommandText = "INSERT INTO tbuser (code, definition, typ) VALUES (?, ?, 'PE_ID')"
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@code", lastname2)
                            cmd.Parameters.AddWithValue("@definition", firstname2)
                            If cmd.ExecuteNonQuery = 0 Then
                                If ErrorString.Length < MAX_ERROR_CHARS Then
                                    ErrorString &= "Dr " + firstname2 & " not inserted. "
                                End If

                            Else
                                numPhysician = numPhysician + 1
                            End If

                        End If
                    Next

                    numOtherTrans += numPhysician
                    message &= "  " & numPhysician & " Physicians "


            End Select

        Next
        Finally
            dbcn.Close()
        End Try

        ' Only babies written to tbname trigger a history record; a run that exports only
        ' facilities, screeners or physicians logs nothing.
        If numTrans > 0 Then history_manager.InsertHistoryRecord("Maico MB11 Transfer", numTrans, numOtherTrans, StartDate, EndDate)
        Return "Maico MB11" & message & "Transferred. " & ErrorString
    End Function
#End Region


#Region " Private Methods "

    ''' <summary>
    ''' Writes the given number of zero chars, one byte each under the ASCII writer used here; zero
    ''' or a negative count writes nothing.
    ''' </summary>
    Private Function WriteNullCharactersToBinaryWriter(ByRef OutputStream As BinaryWriter, ByVal NumberOfNulls As Integer)
        For i As Integer = 0 To NumberOfNulls - 1
            OutputStream.Write(Convert.ToChar(0))
        Next
    End Function


    ''' <summary>
    ''' The time comes from the database through the history manager, so export windows follow the
    ''' server clock rather than the local one.
    ''' </summary>
    Private Function GetCurrentDateTime() As DateTime
        Return history_manager.GetCurrentDateTimeFromDatabase()
    End Function

    ''' <summary>
    ''' Runs the same fetch as the standard transfer and reports its baby row count and total merge
    ''' rows without writing a file. The fetch still replaces m_exportResults.
    ''' </summary>
    Public Sub CheckRowsWaitingForStandardTransfer(ByRef baby_rows As Long, ByRef total_rows As Long)
        Dim last_transfer_datetime As DateTime = history_manager.GetLastTransferDateForFacilityFromDatabase()
        Dim current_datetime As DateTime = GetCurrentDateTime()
        Dim ds As HT4MergeDataSet = FetchAndExportData(last_transfer_datetime, current_datetime, Retrieval_Type.CHANGE_DATETIME)
        baby_rows = ds.Baby.Rows.Count
        total_rows = ds.TotalMergeRows
        ds = Nothing
    End Sub

    ''' <summary>
    ''' Builds a preview of the pending standard transfer with one row per baby. Each column holds
    ''' the count of that baby's rows in a related table, matched on its id. Three trailing rows
    ''' give the contact, medical-person and facility counts in their Name text and leave the other
    ''' columns null.
    ''' </summary>
    Public Function WaitingForStandardTransferDataSet() As DataSet
        Dim last_transfer_datetime As DateTime = history_manager.GetLastTransferDateForFacilityFromDatabase()
        Dim current_datetime As DateTime = GetCurrentDateTime()
        Dim ds As HT4MergeDataSet = FetchAndExportData(last_transfer_datetime, current_datetime, Retrieval_Type.CHANGE_DATETIME)

        Dim topds As New DataSet("TransferPreview")
        Dim table As DataTable
        table = New DataTable("TransferPreview")

        table.Columns.Add("Name", GetType(String))
        table.Columns.Add("Screening Tests", GetType(Short))
        table.Columns.Add("Contact Roles", GetType(Short))
        table.Columns.Add("Recommended Actions", GetType(Short))
        table.Columns.Add("Diagnostic Tests", GetType(Short))
        table.Columns.Add("Hearing Disposition", GetType(Short))
        table.Columns.Add("Risk Assessments", GetType(Short))
        table.Columns.Add("Notes - Custom Fields", GetType(Short))
        table.Columns.Add("Letters", GetType(Short))
        table.Columns.Add("Enrollment", GetType(Short))
        table.Columns.Add("Insurance Type", GetType(Short))
        table.Columns.Add("Folder History", GetType(Short))
        table.Columns.Add("Status History", GetType(Short))
        table.Columns.Add("Amplification", GetType(Short))
        table.Columns.Add("Audiograms", GetType(Short))
        table.Columns.Add("Most Conclusive Outcomes", GetType(Short))
        table.Columns.Add("Transfers", GetType(Short))
        table.Columns.Add("Race Entries", GetType(Short))
        topds.Tables.Add(table)
        Dim shortcounts As Short = 0
        For Each r As DataRow In ds.Baby.Rows
            Dim rrow = table.NewRow
            rrow("Name") = NonNullDataItemString(r, "last_name") & ", " & NonNullDataItemString(r, "first_name") & " " & NonNullDataItemString(r, "birth_datetime")
            shortcounts = 0
            Dim baby_id As Guid = CType(r("id"), Guid)
            rrow("Screening Tests") = TestCountForBaby(ds, baby_id, "S")
            rrow("Diagnostic Tests") = TestCountForBaby(ds, baby_id, "D")
            rrow("Amplification") = ds.Amplification.Select("baby_id = '" + baby_id.ToString + "'").Length
            rrow("Audiograms") = ds.Audiogram.Select("baby_id = '" + baby_id.ToString + "'").Length
            rrow("Contact Roles") = ds.Contact_Role.Select("for_party_id = '" + baby_id.ToString + "'").Length
            rrow("Enrollment") = ds.Enrollment.Select("baby_id = '" + baby_id.ToString + "'").Length
            rrow("Hearing Disposition") = ds.Hearing_Disposition.Select("baby_id = '" + baby_id.ToString + "'").Length
            rrow("Insurance Type") = ds.Insurance_Policy.Select("baby_id = '" + baby_id.ToString + "'").Length
            rrow("Letters") = ds.Letter_Copy.Select("baby_id = '" + baby_id.ToString + "'").Length
            ' Only outcomes with is_computed equal to N are counted.
            rrow("Most Conclusive Outcomes") = ds.Most_Conclusive_Result.Select("baby_id = '" + baby_id.ToString + "' and is_computed='N' ").Length
            rrow("Race Entries") = ds.Person_Has_Race.Select("person_id = '" + baby_id.ToString + "'").Length
            rrow("Notes - Custom Fields") = ds._Property.Select("obj_id = '" + baby_id.ToString + "'").Length
            rrow("Recommended Actions") = ds.Recommended_Action.Select("baby_id = '" + baby_id.ToString + "'").Length
            rrow("Risk Assessments") = ds.Risk_Indicators.Select("baby_id = '" + baby_id.ToString + "'").Length
            rrow("Folder History") = ds.State_History_Record.Select("baby_id = '" + baby_id.ToString + "'").Length
            rrow("Status History") = ds.Tracking_Status_History_Record.Select("baby_id = '" + baby_id.ToString + "'").Length
            rrow("Transfers") = ds.Transfer.Select("baby_id = '" + baby_id.ToString + "'").Length
            table.Rows.Add(rrow)
        Next
        Dim crow = table.NewRow
        crow("Name") = "Other:Contacts " & ds.Person.Count.ToString
        table.Rows.Add(crow)
        crow = table.NewRow
        crow("Name") = "Other:Medical People " & ds.System_Person.Count.ToString
        table.Rows.Add(crow)
        crow = table.NewRow
        crow("Name") = "Other:Facilities " & ds.Facility.Count.ToString
        table.Rows.Add(crow)
        ds = Nothing
        Return topds
    End Function

    ''' <summary>
    ''' Sums the test rows over all of the baby's events with the given type, such as S for
    ''' screening or D for diagnostic.
    ''' </summary>
    Private Function TestCountForBaby(ByRef data As HT4MergeDataSet, ByVal baby_id As Guid, ByVal event_type As String) As Short
        Dim testcount As Integer = 0
        Dim eventrows() As DataRow = data._Event.Select("baby_id = '" + baby_id.ToString + "' and event_type = '" + event_type + "'")
        Dim i As Integer
        For i = 0 To eventrows.Length - 1
            testcount += data.Test.Select("event_id = '" + eventrows(i)("id").ToString + "'").Length
        Next
        Return testcount
    End Function

    Public Function GetExportHistoryForFacility() As DataSet
        Return history_manager.GetExportHistory()
    End Function

    Private Function FetchAndExportData(ByVal start_date As DateTime, ByVal end_date As DateTime, ByVal retrieval_type As Retrieval_Type) As HT4MergeDataSet
        Dim params As Hashtable = PrepareParameters(start_date, end_date, retrieval_type)
        Return FetchDataToExportFromDatabase(params)
    End Function

    ''' <summary>
    ''' The where clause is copied at this moment, so a later change to WhereClause does not affect
    ''' a fetch already prepared.
    ''' </summary>
    Private Function PrepareParameters(ByVal start_date As DateTime, ByVal end_date As DateTime, ByVal retrieval_type As Retrieval_Type) As Hashtable
        Dim params As Hashtable = New Hashtable
        params.Add("facility_id", facility_id)
        params.Add("start_date", start_date)
        params.Add("end_date", end_date)
        params.Add("retrieval_criteria", retrieval_type)
        params.Add("where_clause", m_where_clause)

        Return params
    End Function

    ''' <summary>
    ''' Creates a new set on every call. Constraints stay off during the fill so related tables can
    ''' load in any order. A generated facility in the database stops the export before any data is
    ''' read. A thread abort during either step returns whatever has been filled so far.
    ''' </summary>
    Private Function FetchDataToExportFromDatabase(ByVal params As Hashtable) As HT4MergeDataSet
        m_exportResults = New HT4MergeDataSet(connectionStr, HT4MergeDataSet.State.EXPORT, m_timeout)
        m_exportResults.EnforceConstraints = False

        If m_exportResults.GeneratedFacilitiesExistInDatabase(connectionStr) Then
            Throw New Exceptions.GeneratedFacilityException()
        End If

        Try
            m_exportResults.Fill(params, "HT_Baby_Export")
        Catch exTA As Threading.ThreadAbortException
            Return m_exportResults
        End Try

        ' More than 1,000,000 merge rows is rejected after the fill, before constraints are
        ' checked.
        If m_exportResults.TotalMergeRows > 1000000 Then
            Throw New Exceptions.DataException("HITRACK does not support transferring more than 1 million rows from the user interface.  Please contact the HITRACK Help Desk for alternate methods of exporting this amount of data.")
        End If

        Try
            ' Turning constraints back on checks every relation across the filled tables; a
            ' failure is reported with the row errors that GetRowErrorsForConstraintException
            ' collects.
            m_exportResults.EnforceConstraints = True
        Catch exTA As Threading.ThreadAbortException
            Return m_exportResults
        Catch ex As Exception
            Dim error_desc As String = GetRowErrorsForConstraintException(m_exportResults)
            Throw New Exceptions.DataException("Could not enable constraints:" & error_desc)
        End Try
        Return m_exportResults
    End Function

    ''' <summary>
    ''' An empty set throws before anything is written. DateTime columns are set to Unspecified as
    ''' in ExportCoreBabyInfo. The return value is either the path given back by crypto or the
    ''' folder joined with the generated XML file name.
    ''' </summary>
    Private Function ExportDataSet(ByVal export_contents As HT4MergeDataSet, ByVal transfer_to_location As String, ByVal transfer_type As String) As String
        If IsDataSetEmpty(export_contents) Then Throw New HiTrackException("No data is present currently to export")

        'export baby info
        Dim DateTimeType As Type = GetType(DateTime)

        Dim tbl As DataTable
        Dim col As DataColumn

        For Each tbl In export_contents.Tables
            For Each col In tbl.Columns
                If col.DataType.Equals(DateTimeType) Then
                    col.DateTimeMode = DataSetDateTime.Unspecified
                End If
            Next
        Next

        If Not m_plainXML Then
            Return crypto.EncryptHT4TransferFile(export_contents, facility_name, transfer_to_location, transfer_type, facility_id, user_id)
        Else
            Dim export_name As String = GenerateUniqueExportFileName(facility_id, facility_name, "XML", transfer_type)
            export_contents.WriteXml(transfer_to_location & export_name, XmlWriteMode.WriteSchema)
            Return transfer_to_location & export_name
        End If
    End Function

    ''' <summary>
    ''' Exporting_Facility is skipped, so a set that has only exporting-facility rows counts as
    ''' empty. The loop stops at the first other table with rows.
    ''' </summary>
    Private Function IsDataSetEmpty(ByVal export_contents As HT4MergeDataSet) As Boolean
        Dim is_empty As Boolean = True
        Dim i As Integer
        For i = 0 To export_contents.Tables.Count - 1
            If export_contents.Tables(i).TableName <> export_contents.Exporting_Facility.TableName Then
                is_empty = export_contents.Tables(i).Rows.Count = 0
            End If
            If Not is_empty Then Exit For
        Next
        Return is_empty
    End Function
#End Region


End Class
