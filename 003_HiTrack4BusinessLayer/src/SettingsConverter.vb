' Converts settings from an HT35 source into an HT4 SQL Server database, for one facility or for a
' facility group. The HT35 source is read through an OleDb connection plus its ini and data files.
' Convert opens both connections and picks the target id. It then runs, in order, the file
' settings, users, merge equipment, letter templates and last transfer date steps, and closes the
' connections in its Finally block. The individual facility code and the Jet-or-SQL choices made
' in the constructor steer the queries and branches of every later step. Recoverable problems are
' reported through NeedToLogConversionMessage rather than thrown, and template progress is
' reported through LetterTemplateProcessed.
Partial Public Class SettingsConverter
    ''' <summary>
    ''' OleDb link to the HT35 data: either a Jet .mdb file or a SQL source reached through the
    ''' SQLOLEDB provider. GetHT35DataTable and the direct HT35 commands all go through it.
    ''' </summary>
    Private cnnHT35 As OleDb.OleDbConnection
    Private cnnHT4 As SqlClient.SqlConnection
    ''' <summary>
    ''' Facility that the person records for converted users are attached to. In group mode it is
    ''' also the facility handed to CreateUser when HT4 has no visible facility yet.
    ''' </summary>
    Private gidConversionFacilityID As Guid

    ''' <summary>
    ''' Pattern characters and function names default to SQL syntax; the constructor swaps them for
    ''' their Jet forms when the HT35 source is an .mdb file.
    ''' </summary>
    Private wildcardany As String = "%"
    Private wildcardsingle As String = "_"
    Private substring As String = "SUBSTRING"
    Private lower_case As String = "LOWER"
    ''' <summary>
    ''' Defaults in decimal inches. A converted margin equal to its default is not written to HT4.
    ''' </summary>
    Private Const vertical_margin_default As Single = 1
    Private Const horizontal_margin_default As Single = 1.25
    ''' <summary>
    ''' True when the HT35 source is a Jet file; it chooses between the qry and vw forms of the zip
    ''' output path query.
    ''' </summary>
    Private is_DE As Boolean = False

    ''' <summary>
    ''' When set before Convert, names the HT4 facility by its alt_id. Convert clears it if no such
    ''' facility exists, which switches every later step to group mode.
    ''' </summary>
    Public IndividualHT35FacilityCode As String = ""

    ''' <summary>
    ''' Merge field id that ConvertFieldToMergeField returns for the section code 07.
    ''' </summary>
    Private Const DOCTOR_TITLE_FIELD As String = "526EDFED-64D8-4E8E-AB94-50F5B7A62351"

    ''' <summary>
    ''' HT4 parameter ids under which converted values are saved. The public key is saved with
    ''' object type P; the others are saved per facility with object type F.
    ''' </summary>
    Private Const PUBLICKEY_PARAM As String = "4415242a-bbbb-4398-9230-045d3ce59fad"
    Private Const SHOWGRAMS_PARAM As String = "4415242A-BBBB-4398-9230-045D3CE5A631"
    Private Const LEFT_MARGIN_PARAM As String = "4415242A-BBBB-4398-9230-045D3CE5A800"
    Private Const TOP_MARGIN_PARAM As String = "4415242A-BBBB-4398-9230-045D3CE5A802"
    Private Const RIGHT_MARGIN_PARAM As String = "4415242A-BBBB-4398-9230-045D3CE5A801"
    Private Const BOTTOM_MARGIN_PARAM As String = "4415242A-BBBB-4398-9230-045D3CE5A803"
    Private Const TRANSFER_PATH_PARAM As String = "4415242A-BBBB-4398-9230-045D3CE59632"
    Private Const BACKUP_PATH_PARAM As String = "4415242A-BBBB-4398-9230-045D3CE59630"
    Private Const FACILITY_OBJECTTYPE As String = "F"

    ''' <summary>
    ''' Facilities whose party_name starts with this text are left out of the facility lists. The
    ''' queries below repeat the literal rather than using the constant.
    ''' </summary>
    Public Const HT35CONVERSION_FACILITY_PREFIX As String = "Z HT35"

    'The function GetPrivateProfileString retrieves a string from an section a Windows .ini file.
    Private Declare Ansi Function GetPrivateProfileString Lib "kernel32.dll" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' Raised for every recoverable problem, so a caller that does not handle it gets no report of
    ''' the items that were skipped.
    ''' </summary>
    Public Event NeedToLogConversionMessage(ByVal message As String)

    ''' <summary>
    ''' Progress for ConvertHTLetterTemplates. total counts every HT35 letter text row, including
    ''' rows that are skipped, so n can finish below total.
    ''' </summary>
    Public Event LetterTemplateProcessed(ByVal n As Short, ByVal total As Short)

    ''' <summary>
    ''' Connections are created here but not opened; SetConnectionsStatus opens them. It
    ''' dereferences both, so both connection strings must be supplied before Convert or
    ''' HospitalsFormHT35Data runs.
    ''' </summary>
    Public Sub New(ByVal HT35Connect As String, ByVal HT4Connect As String, ByVal conversion_facility_id As Guid)
        ' Example: a path ending in "data.mdb" contains ".MDB" past position 0, so it is wrapped
        ' in a Jet provider string and the Jet wildcards and MID/LCASE names are chosen. Otherwise
        ' a string without "Provider" gets SQLOLEDB prepended.
        If HT35Connect.ToUpper.IndexOf(".MDB") > 0 Then
            HT35Connect = "Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Data Source=" & HT35Connect
            is_DE = True
            wildcardany = "*"
            wildcardsingle = "?"
            substring = "MID"
            lower_case = "LCASE"
        ElseIf HT35Connect.IndexOf("Provider") < 1 Then
            HT35Connect = "Provider=SQLOLEDB;" & HT35Connect
        End If
        If Not HT35Connect.Equals(String.Empty) Then
            cnnHT35 = New OleDb.OleDbConnection(HT35Connect)
        End If
        If Not HT4Connect.Equals(String.Empty) Then
            cnnHT4 = New SqlClient.SqlConnection(HT4Connect)
        End If
        gidConversionFacilityID = conversion_facility_id
    End Sub

    ''' <summary>
    ''' Each step reassigns result, so the value returned comes from ConvertLastTransferDate;
    ''' earlier failures show only as logged messages or as exceptions. An exception from any step
    ''' skips the remaining steps, while the Finally block still closes both connections.
    ''' </summary>
    Public Function Convert(ByVal ht_35_application_path As String, ByVal ht_4_application_path As String, ByVal conversion_user_id As Guid, ByVal optional_preexisting_facility_group_id As Guid) As Boolean
        Dim result As Boolean = False
        Dim group_or_facility_id As Guid
        Dim central_ht35, using_word_templates As Boolean

        ' Every helper below assumes these shared connections are already open; they are closed
        ' again only in the Finally block.
        SetConnectionsStatus(True)
        Try

        'Convert settings data for a single HT35 connection to an HT4 group,
        'or all the HT35 facilities to one group.

        'Get the group_or_facility_id
        '    -If this is one individual facility connection then create a reference to the original HT35 facility.
        '    -If a facility group was passed in then use it.
        '    -Otherwise create a facility group and add all facilities.
        If Me.IndividualHT35FacilityCode <> "" Then
            ' The oldest facility with that alt_id wins, because of the ascending change_datetime
            ' order and the use of Rows(0).
            Dim cmdFacility As New SqlClient.SqlCommand("select id from vwfacility where alt_id = @alt_id order by change_datetime asc", cnnHT4)
            cmdFacility.Parameters.AddWithValue("@alt_id", Me.IndividualHT35FacilityCode)
            Dim dt As New DataTable
            Dim adoFacility As New SqlClient.SqlDataAdapter(cmdFacility)
            adoFacility.Fill(dt)
            If dt.Rows.Count > 0 Then
                group_or_facility_id = CType(dt.Rows(0)("id"), Guid)
                ' Links every baby row to this facility before any settings are converted.
                MakeKnownToHT35IndividualFacility(group_or_facility_id)
            Else
                ' Clearing the code here makes the group branch below run. It also flips the mode
                ' checks in AddorModifySetting, ConvertMergeSettings and ConvertUsers.
                Me.IndividualHT35FacilityCode = ""
            End If
        End If
        If Me.IndividualHT35FacilityCode = "" Then
            ' With no group passed in, a new group is built from the non "Z HT35" facilities and
            ' the conversion user is associated with it.
            If optional_preexisting_facility_group_id.Equals(Guid.Empty) Then
                group_or_facility_id = CreateAllFacilityGroup(conversion_user_id)
            Else
                group_or_facility_id = optional_preexisting_facility_group_id
            End If
        End If
        ' These are outputs of ConvertFileSettings, passed ByRef. using_word_templates must be set
        ' before the template step below reads it.
        central_ht35 = False
        using_word_templates = False

        'Convert all required fields, contact info and 
        'margins from ht35 to an HT4 group or facility (AND create HT4 contacts)
        result = ConvertFileSettings(ht_35_application_path, ht_4_application_path, group_or_facility_id, using_word_templates, central_ht35)

        'Convert the HT35 users to HT4 users
        result = ConvertUsers(group_or_facility_id)

        'Convert other HT35 process settings to HT4 
        result = ConvertMergeSettings(group_or_facility_id)
        If Not using_word_templates Then 'Do not convert templates if word templates being used.
            result = ConvertHTLetterTemplates(group_or_facility_id)
        End If

        'We could leave this out of the conversion tool and simply expect the first transfer to be greater than this date.
        'Then the system would always handle any discrepancies.
        'The reason to have included this code and the tbl_export_history table is so that HT4 can get the required stats
        'every month for the previous year.
        '(Add HT35 "last transfer date to HT4 Export table")
        result = ConvertLastTransferDate()

        Finally
            SetConnectionsStatus(False)
        End Try
        Return result
    End Function

    ''' <summary>
    ''' The right margin is what remains of the 8.5 inch width after a 6.3 inch printable line and
    ''' the left margin; with left 1.5 that is 8.5 - 6.3 - 1.5, about 0.7. The bottom margin is
    ''' fixed at 1, equal to vertical_margin_default, so ConvertFileSettings never stores it. The
    ''' top margin argument does not affect either result.
    ''' </summary>
    Private Sub CalculateMatchingMargins( _
                                        ByVal left_letter_margin_inches As Single, _
                                        ByVal top_letter_margin_inches As Single, _
                                        ByRef right_letter_margin_inches As Single, _
                                        ByRef bottom_letter_margin_inches As Single)
        Dim printable_area_in_letter_width As Single = 6.3
        Dim width_in_inches As Single = 8.5
        Dim length_in_inches As Single = 11

        right_letter_margin_inches = width_in_inches - printable_area_in_letter_width - left_letter_margin_inches
        bottom_letter_margin_inches = 1
    End Sub

    ''' <summary>
    ''' Creates a facility group named from today's short date plus the current second, so two runs
    ''' on one day usually get different names. It associates the given user with the group and adds
    ''' every HT4 facility not prefixed "Z HT35". Visibility is not filtered here, so hidden
    ''' facilities are added too.
    ''' </summary>
    Private Function CreateAllFacilityGroup(ByVal user_id As Guid) As Guid
        Dim Facility As New Facility(cnnHT4.ConnectionString, "35_conv", cnnHT4.ConnectionTimeout)
        Dim group_id As Guid

        Facility.SaveImmediate = True
        group_id = Facility.CreateFacilityGroup("All " & Date.Today.ToShortDateString & " " & Date.Now.Second.ToString, #1/1/1900#)
        'add the facilities from this conversion to this group
        Facility.AssociateUserToFacilityGroup(user_id, group_id)
        Dim dt As DataTable = GetHT4DataTable("select id from vwfacility where party_name not like 'Z HT35%'")
        For Each dr As DataRow In dt.Rows
            Facility.AddFacilityToFacilityGroup(CType(dr(0), Guid), group_id)
        Next
        Return group_id
    End Function

    ''' <summary>
    ''' Reads htprefs.ini under Data in the HT35 path, then saves required fields, the public key,
    ''' the grams flag, letter margins, and the transfer and backup paths. It also copies the key
    ''' files and creates contact persons from hospital.dat. It returns True on every path that
    ''' finishes, including when no installation is found; only exceptions raised outside its Try
    ''' blocks escape.
    ''' </summary>
    Public Function ConvertFileSettings(ByVal ht_35_application_path As String, ByVal ht_4_application_path As String, _
                                         ByVal group_or_facility_id As Guid, ByRef using_word_templates As Boolean, _
                                         ByRef central_ht35 As Boolean) As Boolean

        ' The path is built before the existence check, so it also appears in both messages below.
        Dim indiv_file As String = IO.Path.Combine(ht_35_application_path, "Data", "htprefs.ini")

        Try
            ' The empty Then branch means carry on. An empty path or a missing file ends the
            ' method with True after logging, and nothing in HT4 is changed.
            If ht_35_application_path <> String.Empty AndAlso IO.File.Exists(indiv_file) Then
            Else
                RaiseEvent NeedToLogConversionMessage("A HT3.5 installation was not found.  " & _
                                                      "Letter Margins, Required Fields, " & _
                                                      "Facility Contacts, Encryption/Decryption keys cannot be converted.  " & _
                                                      "These items may be configured in HT4 using the Setup and Tools screens." & System.Environment.NewLine & _
                                                      "Not found:" & indiv_file)
                Return True
            End If
        Catch ex As Exception
            RaiseEvent NeedToLogConversionMessage("Problems detecting a HT3.5 installation:" & ex.Message & System.Environment.NewLine & _
                                                  "Letter Margins, Required Fields, " & _
                                                  "Facility Contacts, Encryption/Decryption keys cannot be converted.  " & _
                                                  "These items may be configured in HT4 using the Setup and Tools screens." & System.Environment.NewLine & _
                                                  "Path:" & indiv_file)
            Return True
        End Try
        'Some setting values from HT35 will need to be converted rather than be settable
        'directly in HT4 (required fields)
        Dim indiv_file_value, encryption_file_value As String
        Dim publish_grams As Boolean
        Dim top_margin_in_rows, left_margin_in_rows As Single
        Dim bottom_margin_in_rows, right_margin_in_rows As Single

        'Margin values are decimal inches.
        top_margin_in_rows = vertical_margin_default
        ' The _in_rows variables hold decimal inches, not rows.
        left_margin_in_rows = horizontal_margin_default

        'The right and bottom margins will be calculated matching values so that any margin change
        'in the hitrack 3.5 will cause matching changes in the other two margins.
        bottom_margin_in_rows = vertical_margin_default
        right_margin_in_rows = horizontal_margin_default

        ' Comparisons with "True" are exact and case-sensitive, so any other spelling in the ini
        ' file counts as false.
        If ReadFromIniFile(indiv_file, "Letter Options", "UseWordForLetters", "False").Equals("True") Then
            RaiseEvent NeedToLogConversionMessage("Letter Templates from MS Word cannot be automatically converted.  Use the -Import RTF- feature to import your template files from the HT3.5 Templates subfolder.")
            using_word_templates = True
        Else
            'These margins are always decimal inches
            indiv_file_value = ReadFromIniFile(indiv_file, "Letter Options", "TopMargin", "1.0")
            If indiv_file_value <> "" AndAlso IsNumeric(indiv_file_value) Then
                Dim value As Single = System.Convert.ToSingle(indiv_file_value)
                ' Values outside the open range 0 to 4.01 keep the default. The left margin below
                ' uses 3.1 as its upper bound instead.
                If value > 0.0 AndAlso value < 4.01 Then top_margin_in_rows = value
            End If
            ' A missing LeftMargin yields "1.5", which differs from horizontal_margin_default of
            ' 1.25. A left margin of 1.5 and a right margin of about 0.7 are then stored.
            indiv_file_value = ReadFromIniFile(indiv_file, "Letter Options", "LeftMargin", "1.5")
            If indiv_file_value <> "" AndAlso IsNumeric(indiv_file_value) Then
                Dim value As Single = System.Convert.ToSingle(indiv_file_value)
                If value > 0.0 AndAlso value < 3.1 Then left_margin_in_rows = value
            End If

            'The bottom and right margins in inches 
            CalculateMatchingMargins(left_margin_in_rows, top_margin_in_rows, right_margin_in_rows, bottom_margin_in_rows)
        End If

        'Set the margins for the facility (the HT35 facility or in decentralized HT35 case individual facilities)
        Dim s As New Settings(cnnHT4.ConnectionString, "35_conv", 100)
        s.LoadData()

        Dim lSaveFailed As Boolean = False
        ' Hidden facilities and "Z HT35" facilities are excluded from the per-facility copies.
        Dim dtFacilityList As DataTable = GetHT4DataTable("select id from vwfacility where party_name not like 'Z HT35%' and visibility<>0")

        'Fix Required Fields
        Dim ht35Reqfieldnames() As String = Me.HT35ReqFieldNames()
        Dim ht4reqfieldparameters() As Guid = Me.HT4ReqFieldParameters()
        Dim nCount As Short
        ' The loop bound is the HT4 array length, 25, so the final extra slot of the HT35 array is
        ' never read.
        For nCount = 0 To ht4reqfieldparameters.Length - 1
            If Not ht35Reqfieldnames(nCount) Is Nothing AndAlso _
            ht35Reqfieldnames(nCount) <> String.Empty AndAlso _
            Not ht4reqfieldparameters(nCount).Equals(Guid.Empty) Then
                ' Only keys that read exactly "True" make a field required. Nothing is written for
                ' false, so existing HT4 required settings are never cleared here.
                If ReadFromIniFile(indiv_file, "Required Fields", ht35Reqfieldnames(nCount), "False") = "True" Then
                    'Set the required field parameter for the given facility as "true"
                    If Not AddorModifySetting(ht4reqfieldparameters(nCount), FACILITY_OBJECTTYPE, group_or_facility_id, "Y", "Yes", s, dtFacilityList) Then lSaveFailed = True
                End If
            End If
        Next
        ' Reloading after the save refreshes s before the next batch of changes.
        If Not s.SaveSettings Then lSaveFailed = True
        s.LoadData()
        If lSaveFailed Then
            RaiseEvent NeedToLogConversionMessage("Some Required Fields could not be converted please review them in HT4 before starting data entry." & System.Environment.NewLine & "Details:" & s.ErrorMessages)
        End If
        ' Reset so that the flag reflects only the required field batch.
        lSaveFailed = False

        ' The public key is stored once, with object type P and an empty object id, rather than
        ' per facility.
        If System.IO.File.Exists(IO.Path.Combine(ht_35_application_path, "Data", "PublicKey.pbk")) Then
            Dim crPublicKey As New HTCrypto(cnnHT4.ConnectionString, ht_4_application_path, s)
            Dim publickey_str As String = crPublicKey.ReadKeyFile(IO.Path.Combine(ht_35_application_path, "Data", "PublicKey.pbk"))
            s.AddorModifySetting(New Guid(PUBLICKEY_PARAM), "P", Guid.Empty, publickey_str, "")
        End If

        'Convert the publishgrams field
        publish_grams = ReadFromIniFile(indiv_file, "General", "ShowGrams", "False").Equals("True")
        If publish_grams Then
            AddorModifySetting(New Guid(SHOWGRAMS_PARAM), FACILITY_OBJECTTYPE, group_or_facility_id, "Y", "Yes", s, dtFacilityList)
        End If


        ' A margin is stored only when it differs from its default: vertical_margin_default for top
        ' and bottom, horizontal_margin_default for left and right. The comparison is exact on Single values.
        If Not using_word_templates Then 'Do not convert margins if word templates being used
            'Convert the letter margins if they are not using MS-WORD for their letters and they have been changed from the default.
            'margin already calculated.
            If Not top_margin_in_rows = vertical_margin_default Then
                ' Margins are written with Single.ToString, which uses the current culture's
                ' decimal separator.
                AddorModifySetting(New Guid(TOP_MARGIN_PARAM), FACILITY_OBJECTTYPE, group_or_facility_id, top_margin_in_rows.ToString, top_margin_in_rows.ToString, s, dtFacilityList)
            End If
            'margin already calculated.
            If Not left_margin_in_rows = horizontal_margin_default Then
                AddorModifySetting(New Guid(LEFT_MARGIN_PARAM), FACILITY_OBJECTTYPE, group_or_facility_id, left_margin_in_rows.ToString, left_margin_in_rows.ToString, s, dtFacilityList)
            End If
            'margin already calculated.
            If Not right_margin_in_rows = horizontal_margin_default Then
                AddorModifySetting(New Guid(RIGHT_MARGIN_PARAM), FACILITY_OBJECTTYPE, group_or_facility_id, right_margin_in_rows.ToString, right_margin_in_rows.ToString, s, dtFacilityList)
            End If
            'margin already calculated.
            If Not bottom_margin_in_rows = vertical_margin_default Then
                AddorModifySetting(New Guid(BOTTOM_MARGIN_PARAM), FACILITY_OBJECTTYPE, group_or_facility_id, bottom_margin_in_rows.ToString, bottom_margin_in_rows.ToString, s, dtFacilityList)
            End If
        End If

        'Convert the transfer and backup paths, unfortunately we don't know if the integration is sftp/ftp or direct
        'file (old ftp).
        central_ht35 = ReadFromIniFile(indiv_file, "General", "ProgramState", "1").Equals("2")

        'Convert the hospital phone as the main contact 
        'This is perhaps only needed for decentralized facilities
        'but since it might be used again as the ht_hospital_phone_number in the letter context it is converted here in all cases.
        Dim hospital_phone_number As String = ReadFromIniFile(indiv_file, "Letter Options", "HospitalPhone", "")

        ' Both path lookups share one Try, so a failure in the transfer path query also skips the
        ' backup path.
        Try
            ' Row 7 of the import/export preferences holds the transfer path. It is written to
            ' each listed facility, not to the group, in both modes.
            Dim dt As DataTable = GetHT35DataTable("select id,filepath from tblimportexportpreferences where id = 7 ")
            If dt.Rows.Count > 0 AndAlso Not dt.Rows(0).IsNull("filepath") Then
                AddorModifySettingforFacilities(New Guid(TRANSFER_PATH_PARAM), CType(dt.Rows(0)("filepath"), String), CType(dt.Rows(0)("filepath"), String), s, dtFacilityList)
            End If
            dt = Nothing
            ' Jet sources expose the zip output path as qryZipOutPath and SQL sources as
            ' vwZipOutPath; only the first column of the first row is used.
            If is_DE Then
                dt = GetHT35DataTable("select * from qryZipOutPath")
            Else
                dt = GetHT35DataTable("select * from vwZipOutPath")
            End If
            If dt.Rows.Count > 0 AndAlso Not dt.Rows(0).IsNull(0) Then
                AddorModifySetting(New Guid(BACKUP_PATH_PARAM), FACILITY_OBJECTTYPE, group_or_facility_id, CType(dt.Rows(0)(0), String), CType(dt.Rows(0)(0), String), s, dtFacilityList)
            End If
        Catch ex4 As Exception
            RaiseEvent NeedToLogConversionMessage("Could not convert HT35 transfer and backup paths:" & ex4.Message)
        End Try

        ' This save covers every change since the required field save. A failure is logged, and
        ' the method still goes on to the file copies.
        If Not s.SaveSettings Then
            RaiseEvent NeedToLogConversionMessage("Could not convert settings:" & s.ErrorMessages)
        End If
        s = Nothing

        'Copy the HearingLoss.prk and StatePublicKey.pbk files from HT35 to HT4
        If System.IO.File.Exists(IO.Path.Combine(ht_35_application_path, "Data", "HearingLoss.prk")) AndAlso System.IO.File.Exists(IO.Path.Combine(ht_35_application_path, "Data", "StatePublicKey.pbk")) Then
            ' Both key files must exist in the HT35 Data folder before either is copied. Existing
            ' copies in the HT4 Merge folder are overwritten, with a message logged first.
            If System.IO.File.Exists(IO.Path.Combine(ht_4_application_path, "Merge", "HearingLoss.prk")) Then
                RaiseEvent NeedToLogConversionMessage("Decrypt Key 1 overwritten")
            End If
            ' Each copy has its own Try, so a failure on the first still lets the second be
            ' attempted.
            Try
                IO.File.Copy(IO.Path.Combine(ht_35_application_path, "Data", "HearingLoss.prk"), IO.Path.Combine(ht_4_application_path, "Merge", "HearingLoss.prk"), True)
            Catch ex1 As Exception
                RaiseEvent NeedToLogConversionMessage("Could not copy Decrypt Key 1 :" & ex1.Message)
            End Try
            If System.IO.File.Exists(IO.Path.Combine(ht_4_application_path, "Merge", "StatePublicKey.pbk")) Then
                RaiseEvent NeedToLogConversionMessage("Decrypt Key 2 overwritten")
            End If
            Try
                IO.File.Copy(IO.Path.Combine(ht_35_application_path, "Data", "StatePublicKey.pbk"), IO.Path.Combine(ht_4_application_path, "Merge", "StatePublicKey.pbk"), True)
            Catch ex2 As Exception
                RaiseEvent NeedToLogConversionMessage("Could not copy Decrypt Key 2 :" & ex2.Message)
            End Try
        End If

        If IO.File.Exists(IO.Path.Combine(ht_35_application_path, "Data", "hospital.dat")) Then
            Dim p As New PersonInfo(cnnHT4.ConnectionString, "35_conv", cnnHT4.ConnectionTimeout)
            Dim nameholder As New MedicalPersons(cnnHT4.ConnectionString, 100)
            ' Seven slots are allocated, but only the first six are filled and read.
            Dim converted_hospital_temp(6) As String
            Dim sin As System.IO.StreamReader = Nothing
            Try
                sin = New System.IO.StreamReader(IO.Path.Combine(ht_35_application_path, "Data", "hospital.dat"))
                ' ReadLine returns Nothing past the end of the file, so a short file leaves the
                ' later slots Nothing; the loop below turns those into empty strings.
                converted_hospital_temp(0) = sin.ReadLine
                converted_hospital_temp(1) = sin.ReadLine
                converted_hospital_temp(2) = sin.ReadLine
                converted_hospital_temp(3) = sin.ReadLine
                converted_hospital_temp(4) = sin.ReadLine
                converted_hospital_temp(5) = sin.ReadLine
            Catch ex5 As Exception
                RaiseEvent NeedToLogConversionMessage("Could not read hospital.dat:" & ex5.Message)
            Finally
                If Not sin Is Nothing Then sin.Close()
            End Try

            For nCount = 0 To 5
                If converted_hospital_temp(nCount) Is Nothing Then converted_hospital_temp(nCount) = ""
                ' Double quotes are stripped from every line before the name is parsed.
                converted_hospital_temp(nCount) = converted_hospital_temp(nCount).Replace("""", "")
            Next

            Dim decentralized_id, primary_id As Guid
            ' A blank line parses to an empty Hashtable, so no person is created and
            ' decentralized_id stays Guid.Empty.
            Dim decentralized_medical_person_details As Hashtable = GetPersonDetailsFromString(converted_hospital_temp(3))
            If Not decentralized_medical_person_details Is Nothing AndAlso decentralized_medical_person_details.Count > 0 Then
                ' The id is chosen here rather than by AddPerson so that the same id can be linked
                ' to the facility below.
                decentralized_id = Guid.NewGuid
                decentralized_medical_person_details.Add("id", decentralized_id)
                ' The Contains check is needed because a one-word name has already filled
                ' organization, and Hashtable.Add throws on a duplicate key.
                If converted_hospital_temp(5) <> "" AndAlso Not decentralized_medical_person_details.Contains("organization") Then
                    decentralized_medical_person_details.Add("organization", converted_hospital_temp(5))
                End If
                p.AddPerson(decentralized_medical_person_details, group_or_facility_id)
            End If
            Dim ht35_primary_medical_person As Hashtable = GetPersonDetailsFromString(converted_hospital_temp(0))
            If Not ht35_primary_medical_person Is Nothing AndAlso ht35_primary_medical_person.Count > 0 Then
                primary_id = Guid.NewGuid
                ht35_primary_medical_person.Add("id", primary_id)
                If converted_hospital_temp(2) <> "" AndAlso Not ht35_primary_medical_person.Contains("organization") Then
                    ht35_primary_medical_person.Add("organization", converted_hospital_temp(2))
                End If
                p.AddPerson(ht35_primary_medical_person, group_or_facility_id)
            End If
            ' Guid.Empty here means no decentralized person was added. Both persons are linked to
            ' the facility with the same fixed relationship id.
            If Not decentralized_id.Equals(Guid.Empty) Then
                nameholder.AddPersonKnownToFacility(decentralized_id, group_or_facility_id, New Guid("CAAABBBB-FA1C-4398-9230-045D3CE59657"), "setconv")
            End If
            If Not primary_id.Equals(Guid.Empty) Then
                nameholder.AddPersonKnownToFacility(primary_id, group_or_facility_id, New Guid("CAAABBBB-FA1C-4398-9230-045D3CE59657"), "setconv")
                ' The phone number goes only to the primary contact, cut to 32 characters, and
                ' only when that contact exists.
                If hospital_phone_number <> "" Then
                    Dim data As New Hashtable
                    If hospital_phone_number.Length > 32 Then hospital_phone_number = hospital_phone_number.Substring(0, 32)
                    data.Add("ph_number", hospital_phone_number)
                    data.Add("party_id", primary_id)
                    data.Add("status_code", "C")
                    data.Add("change_user_id", "35_conv")
                    Dim l As New Locator(cnnHT4.ConnectionString, "35_conv", cnnHT4.ConnectionTimeout)
                    l.AddPhoneNumber(data)
                End If

            End If

        End If

        Return True
    End Function

    ''' <summary>
    ''' Writes one setting to every row of facility_list, which must have an id column of Guid
    ''' values. The results of s.AddorModifySetting are ignored, so this always returns True.
    ''' </summary>
    Private Function AddorModifySettingforFacilities(ByVal gidForParameter As Guid, ByVal strValue As String, ByVal strNiceValue As String, _
                                                ByRef s As Settings, ByRef facility_list As DataTable) As Boolean
        Dim gidGroup_or_Facility_id As Guid

        For Each dr As DataRow In facility_list.Rows
            gidGroup_or_Facility_id = CType(dr("id"), Guid)
            s.AddorModifySetting(gidForParameter, FACILITY_OBJECTTYPE, gidGroup_or_Facility_id, strValue, strNiceValue)
        Next
        Return True
    End Function
    ''' <summary>
    ''' Sets the value on the target group or facility, and in group mode also on each listed
    ''' facility. Only the result of the first save decides the return value; in individual mode
    ''' just the one facility is changed.
    ''' </summary>
    Private Function AddorModifySetting(ByVal gidForParameter As Guid, ByVal strObjType As String, ByVal gidGroup_or_Facility_id As Guid, ByVal strValue As String, _
                                        ByVal strNiceValue As String, ByRef s As Settings, ByRef facility_list As DataTable) As Boolean
        Dim result As Boolean = True
        result = s.AddorModifySetting(gidForParameter, strObjType, gidGroup_or_Facility_id, strValue, strNiceValue)
        If IndividualHT35FacilityCode = "" Then
            AddorModifySettingforFacilities(gidForParameter, strValue, strNiceValue, s, facility_list)

        End If

        Return result
    End Function

    ''' <summary>
    ''' Splits one line on single spaces into an HT4 person record. Example: "Dr. First M Last Jr"
    ''' gives title Dr., first_name First, middle_names M, last_name Last and suffix Jr. A single
    ''' word becomes the organization, with last_name Coordinator. An empty line returns an empty
    ''' Hashtable, which callers treat as no person.
    ''' </summary>
    Private Function GetPersonDetailsFromString(ByVal one_line_person_details As String) As Hashtable
        Dim person_details As New Hashtable
        ' Consecutive spaces yield empty parts, which then land in the name fields as empty
        ' strings.
        Dim name_parts() As String = one_line_person_details.Split(" "c)

        If name_parts.Length = 0 Then
            Return person_details
        End If
        ' Fixed defaults shared by every parsed contact; the system_use_type id does not come from
        ' the input.
        person_details.Add("is_person", "Y")
        person_details.Add("deleted", "N")
        person_details.Add("change_user_id", "setconv")
        person_details.Add("visibility", 1)
        person_details.Add("gender", "")
        person_details.Add("deceased", "N")
        person_details.Add("system_use_type", New Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59652"))

        If name_parts.Length = 1 Then
            If name_parts(0) <> "" Then
                person_details.Add("last_name", "Coordinator")
                person_details.Add("first_name", DBNull.Value)
                person_details.Add("organization", name_parts(0))

                Return person_details
            Else
                Return New Hashtable
            End If
        End If

        Dim index As Short = 0

        ' A word with a period after its first character is taken as a title, which shifts every
        ' later position by one.
        If name_parts(0).IndexOf(".") > 0 Then
            person_details.Add("title", name_parts(0))
            index = 1
        Else
            index = 0
        End If
        person_details.Add("first_name", name_parts(index))

        ' Example: "Dr. Last" gets the title and first_name Last. At length 2 with index 1,
        ' neither branch below adds a last_name.
        If name_parts.Length = index + 2 Then
            person_details.Add("last_name", name_parts(1 + index))

            Return person_details
        End If

        If name_parts.Length > index + 2 Then
            ' A second word of one or two letters is a middle initial. A fourth word after it
            ' becomes the suffix, and any further words are dropped.
            If name_parts(1 + index).Length <= 2 Then
                'it is an initial for middle name
                person_details.Add("middle_names", name_parts(1 + index))
                person_details.Add("last_name", name_parts(2 + index))
                If name_parts.Length = index + 4 Then
                    person_details.Add("suffix", name_parts(3 + index))
                End If
            Else
                'It is appropriate to assume the third value is a suffix 
                person_details.Add("last_name", name_parts(1 + index))
                ' Example: "First Lastname Jr" gives last_name Lastname and suffix Jr. With three
                ' or more words and a long second word, the third word is taken as the suffix.
                person_details.Add("suffix", name_parts(2 + index))
            End If
        End If

        Return person_details

    End Function

    ''' <summary>
    ''' Returns the HT35 hospitals marked shown, as code and definition sorted by definition, in a
    ''' DataSet named hospitals. Both connections are opened and then closed, so cnnHT4 must also be
    ''' set.
    ''' </summary>
    Public Function HospitalsFormHT35Data() As DataSet
        If cnnHT35 Is Nothing Then
            Throw New Exceptions.IllegalParameterException("cnnHT35 is not set.")
        End If
        SetConnectionsStatus(True)
        Dim cmdHT35 As New OleDb.OleDbCommand("select code,definition from hospital where show<>0 order by definition", cnnHT35)
        Dim adoHT35 As New OleDb.OleDbDataAdapter(cmdHT35)
        Dim ds_ht35 As New DataSet("hospitals")
        adoHT35.Fill(ds_ht35)

        SetConnectionsStatus(False)
        Return ds_ht35
    End Function
    ''' <summary>
    ''' The HT4 required-field parameter for each slot of HT35ReqFieldNames, looked up by its
    ''' parameter name. Slots with no HT4 counterpart, or a parameter not found, stay Guid.Empty.
    ''' </summary>
    Private Function HT4ReqFieldParameters() As Guid()
        ' Names are in the same slot order as HT35ReqFieldNames. Underscores become spaces for the
        ' lookup, so "Baby_Firstname_Required" is queried as "Baby Firstname Required".
        Dim ht4names() As String = {"Baby_Firstname_Required", "Baby_Birthtime_Required", "Baby_Birth_Order_Required", _
            "Baby_Birthweight_Required", "Baby_Gender_Required", "Baby_Race_Required", "Baby_Physician_Required", "", _
            "Screening_Facility_Required", "Baby_Nursery_Required", "Contact_Lastname_Required", "Contact_Firstname_Required", "", _
            "Contact_Address_Required", "Contact_City_Required", "Contact_State_Required", "Contact_Zip_Required", _
            "Contact_Phone_Required", "", "", "", "", "Baby_ICU_Days_Required", "Screener_Name_Required", "Baby_MedicalID_Required"}
        Dim ht4parameters(ht4names.Length - 1) As Guid
        ' A separate connection built from the cnnHT4 connection string is opened here, so this
        ' lookup does not depend on the state of cnnHT4.
        Using cmd As New SqlClient.SqlCommand("select code from vwParameters where nice_param_name = @nice_param_name", New SqlClient.SqlConnection(cnnHT4.ConnectionString))
            cmd.Parameters.Add("@nice_param_name", SqlDbType.VarChar, 100)
            cmd.Connection.Open()
            Try
                For i As Integer = 0 To ht4names.Length - 1
                    If ht4names(i) <> "" Then
                        cmd.Parameters("@nice_param_name").Value = ht4names(i).Replace("_", " ")
                        Dim o As Object = cmd.ExecuteScalar()
                        ' The code column is parsed through its string form, so it must hold a
                        ' Guid-formatted value.
                        If o IsNot Nothing AndAlso Not o Is DBNull.Value Then ht4parameters(i) = New Guid(o.ToString)
                    End If
                Next
            Finally
                cmd.Connection.Close()
            End Try
        End Using
        Return ht4parameters
    End Function

    ''' <summary>
    ''' Keys under the Required Fields section of htprefs.ini, one for each slot of
    ''' HT4ReqFieldParameters. The array has 26 slots, and the last one stays Nothing.
    ''' </summary>
    Private Function HT35ReqFieldNames() As String()
        Dim ht35fields(25) As String
        ht35fields(0) = "BabyFirst"
        ht35fields(1) = "BabyTime'"
        ht35fields(2) = "BabyOrder"
        ht35fields(3) = "BabyWeight"
        ht35fields(4) = "BabyGender"
        ht35fields(5) = "BabyRace"
        ht35fields(6) = "BabyPhysician"
        ht35fields(7) = "BabyInsurance"
        ht35fields(8) = "BabyScreeningSite"
        ht35fields(9) = "BabyNursery"
        ht35fields(10) = "MotherLast"
        ht35fields(11) = "MotherFirst"
        ht35fields(12) = "MotherMaiden"
        ht35fields(13) = "MotherAddress"
        ht35fields(14) = "MotherCity"
        ht35fields(15) = "MotherState"
        ht35fields(16) = "MotherZip"
        ht35fields(17) = "MotherPhone"
        ht35fields(18) = "MotherLang"
        ht35fields(19) = "MotherDOB"
        ht35fields(20) = "MotherAdmission"
        ht35fields(21) = "MotherDischarge"
        ht35fields(22) = "ICUDaysReq"
        ht35fields(23) = "ScreenerReq'"
        ht35fields(24) = "BirthIDReq"

        Return ht35fields
    End Function


    ''' <summary>
    ''' Creates HT4 equipment entries for each target facility from the HT35 import/export
    ''' preferences marked shown. In group mode the targets are all visible facilities with an
    ''' alt_id; in individual mode only the given facility. A facility that already has an equipment
    ''' type is skipped for that type, so a rerun adds nothing for types already present. It always
    ''' returns True, and AddEquipment failures are not reported.
    ''' </summary>
    Private Function ConvertMergeSettings(ByVal facility_or_group_id As Guid) As Boolean
        Dim equip As New Equipment(cnnHT4.ConnectionString, "35_conv", 60)
        equip.LoadData()
        Dim et As DataAccess.dsEquipment.Equipment_TypeDataTable = equip.EquipmentTypes

        Dim dtFacility As DataTable
        If IndividualHT35FacilityCode = "" Then
            dtFacility = GetHT4DataTable("select id,party_name from vwFacility where alt_id is not null and visibility<>0")
        Else
            dtFacility = GetHT4DataTable("select id,party_name from vwFacility where id = '" & facility_or_group_id.ToString & "'")
        End If
        ' lower_case is LOWER or LCASE depending on the source. FullFileName is therefore the
        ' lower-cased name, a period and the lower-cased extension, ready for GetEquipmentType.
        Dim dtEquipPortPreferences As DataTable = _
                GetHT35DataTable("Select id,filepath,speclink,filespec," & _
                                 lower_case & _
                                 "(FileName)+'.'+" & _
                                 lower_case & _
                                 "(FileExt) as FullFileName from tblimportExportpreferences where show<>0")
        Dim strEquip As String = String.Empty
        For Each dr_fac As DataRow In dtFacility.Rows
            For Each dr_eq As DataRow In dtEquipPortPreferences.Rows
                If Not equip.FacilityAlreadyHasThisEquipmentType(GetEquipmentType(CType(dr_eq("FullFileName"), String), et), CType(dr_fac(0), Guid), cnnHT4) Then
                    If Not equip.AddEquipment(0, _
                                GetEquipmentType(CType(dr_eq("FullFileName"), String), et), _
                                GetDisplayEquipmentName(CType(dr_eq("FullFileName"), String), CType(dr_fac(1), String)), _
                                "", "", "", _
                                CType(dr_eq("filepath"), String), CType(dr_fac(0), Guid), "35_conv", strEquip, cnnHT4) Then
                    End If
                End If
            Next
        Next
        Return True
    End Function
    ''' <summary>
    ''' Example: "htxfer.mdb" with a 40-character facility name gives 13 + 40 = 53 characters, over
    ''' 50. The result is then "HT35 ETF for " plus the first 20 characters and "...", 36 characters
    ''' in all. Other files read as "name.ext @ facility".
    ''' </summary>
    Private Function GetDisplayEquipmentName(ByVal filename As String, ByVal facility_info As String) As String
        If filename.ToLower = "htxfer.mdb" Then
            filename = "HT35 ETF for "
        Else
            filename &= " @ "
        End If
        If (filename & facility_info).Length > 50 Then
            Return filename & facility_info.Substring(0, 20) & "..."
        Else
            Return filename & facility_info
        End If
    End Function

    ''' <summary>
    ''' The name is lowered before the Select, so matching ignores the case of the HT35 name; a name
    ''' with no matching type returns the fixed type 8.
    ''' </summary>
    Private Function GetEquipmentType(ByVal FullEquipmentFileName As String, ByRef et As DataAccess.dsEquipment.Equipment_TypeDataTable) As Integer
        FullEquipmentFileName = FullEquipmentFileName.ToLower
        Dim rows() As DataAccess.dsEquipment.Equipment_TypeRow = CType(et.Select("file_name='" & FullEquipmentFileName & "'"), DataAccess.dsEquipment.Equipment_TypeRow())
        If rows.Length > 0 Then
            Return rows(0).ID
        Else
            Return 8
        End If
    End Function

    ''' <summary>
    ''' Takes the latest Standard Transfer date minus one day and writes two export history rows for
    ''' each visible non "Z HT35" facility. The first is dated that day, with both criteria equal to
    ''' it; the second is dated now and covers that day through now. Example: a last transfer on the
    ''' 10th gives a row for the 9th and a row from the 9th to now, both with zero totals. With no
    ''' transfers the result is DBNull and nothing is written; any error is logged and returns
    ''' False.
    ''' </summary>
    Private Function ConvertLastTransferDate() As Boolean
        Try
            Dim cmd35 As New OleDb.OleDbCommand("select max([transfer date])-1 as last_transfer_date from tbltransferhistory where [transfer type] = 'Standard Transfer'", cnnHT35)
            Dim datelast_transfer As Object = cmd35.ExecuteScalar
            If Not datelast_transfer.Equals(DBNull.Value) Then
                Dim maxdate As DateTime = CType(datelast_transfer, DateTime)
                ' The target is named by database, schema and table, so these inserts write to the
                ' HiTrack_4 database whatever database cnnHT4 opens.
                Dim sql = "INSERT INTO [HiTrack_4].[dbo].[HT_Export_History] ([facility_id], [export_desc], [export_date], [total_babies_exported], [total_rows_exported], [start_date_criteria], [end_date_criteria]) " + _
                          "select id, 'Standard Transfer', '" & maxdate.ToShortDateString & "', " + _
                          "0, 0, '" & maxdate.ToShortDateString & "', '" & maxdate.ToShortDateString & "' from HiTracK_4.dbo.vwFacility where party_name not like 'Z HT35%' and visibility<>0 "
                Dim cmdHT4 As New SqlClient.SqlCommand(sql, cnnHT4)
                Dim x As Long
                x = cmdHT4.ExecuteNonQuery()

                sql = "INSERT INTO [HiTrack_4].[dbo].[HT_Export_History] ([facility_id], [export_desc], [export_date], [total_babies_exported], [total_rows_exported], [start_date_criteria], [end_date_criteria]) " + _
                    "select id, 'Standard Transfer', GETDATE(), " + _
                    "0, 0, '" & maxdate.ToShortDateString & "', GETDATE() from HiTracK_4.dbo.vwFacility where party_name not like 'Z HT35%' and visibility<>0 "
                cmdHT4.CommandText = sql
                x = cmdHT4.ExecuteNonQuery()
            End If
        Catch ex As Exception
            RaiseEvent NeedToLogConversionMessage("Could not convert last transfer date. Error:" & ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Inserts a party_known_to_facility row for every baby not yet linked to this facility, so a
    ''' rerun adds only the babies still missing. CommandTimeout 0 lets the insert run without a
    ''' time limit.
    ''' </summary>
    Private Sub MakeKnownToHT35IndividualFacility(ByVal ht35ifacility_id As Guid)
        Dim cmd4 As New SqlClient.SqlCommand("insert into party_known_to_facility (party_id,facility_id) select id,'" & ht35ifacility_id.ToString & "' from baby where baby.id not in (select p2.party_id from party_known_to_facility p2 where p2.facility_id='" & ht35ifacility_id.ToString & "')", cnnHT4)
        cmd4.CommandTimeout = 0
        Dim rows_inserted As Long = cmd4.ExecuteNonQuery
    End Sub

    Private Function ConvertUsers(ByVal facility_or_group_id As Guid) As Boolean
        'Convert each user and assign a user group as follows:
        '       if hi track 3.5 user.user_type = 0 then group_id = F18F29CE-A67B-4871-90E5-92620118DE17 "System Admin"
        '       if hi track 3.5 user.user_type = 1 then group_id = 3324FE7B-97DE-421F-8F2F-92620118E647 "hitrack3.5Assistant"
        '       if the user.user_type is not any defined value then ALL other users are assigned to 3324FE7B-97DE-421F-8F2F-92620118E758 "HTUsers"

        Dim user_mgmt As New UserMaintainence(cnnHT4.ConnectionString, "35_conv", cnnHT4.ConnectionTimeout)
        Dim ps As New PersonInfo(cnnHT4.ConnectionString, "35_conv", cnnHT4.ConnectionTimeout)
        ' The output parameter is 1 when the user name already exists in HT_User. Such users are
        ' skipped entirely, so a rerun neither duplicates nor updates them.
        Dim find As New SqlClient.SqlCommand("select @result =case when exists (select username from HT_User where username=@username) then 1 else 0 end", cnnHT4)
        find.Parameters.Add("@username", SqlDbType.NVarChar).Direction = ParameterDirection.Input
        find.Parameters.Add("@result", SqlDbType.TinyInt).Direction = ParameterDirection.Output

        'Set the facilities or facility groups to which all conversion users will be added now (because they will not yet have existing user roles to have existing facilities for).
        Dim ht4_facility_list As DataTable = GetHT4DataTable("select id from vwFacility where visibility<>0")
        Dim ht4_facility_ids() As Guid
        Dim facilities_matching_individual_35_facility As Short = 0
        ' In group mode every visible facility id is copied into the array; the counter doubles as
        ' the array index.
        If Not ht4_facility_list Is Nothing AndAlso ht4_facility_list.Rows.Count > 0 AndAlso IndividualHT35FacilityCode = "" Then
            ReDim ht4_facility_ids(ht4_facility_list.Rows.Count - 1)
            For Each r As DataRow In ht4_facility_list.Rows
                ht4_facility_ids(facilities_matching_individual_35_facility) = CType(r("id"), Guid)
                facilities_matching_individual_35_facility = facilities_matching_individual_35_facility + 1
            Next
        Else
            'If there are no facilities loaded still (early in the process yet)
            '   OR if this is a conversion of an individual HT3.5 facility
            'then use a single facility.
            ReDim ht4_facility_ids(0)
            ' In group mode with no visible facilities the conversion facility is used; in
            ' individual mode, the facility that Convert found.
            If IndividualHT35FacilityCode = "" Then
                ht4_facility_ids(0) = gidConversionFacilityID
            Else
                ht4_facility_ids(0) = facility_or_group_id
            End If
        End If

        Dim user_list As DataTable = GetHT35DataTable("select user_id, user_name, user_password, user_type, last_login, show, pwchanged, pwexpiredays from tblUsers")

        If user_list Is Nothing Then Return False
        ' previous_pw_change is never assigned, so it keeps its default Date value and any
        ' non-null date compares greater.
        Dim previous_pw_change, new_pw_expiration As Date
        For Each user As DataRow In user_list.Rows 'check to see if this username already exists, either way create user with ID facility details
            find.Parameters("@username").Value = user("user_name")
            find.ExecuteNonQuery()
            If find.Parameters("@result").Value.Equals(DBNull.Value) OrElse find.Parameters("@result").Value = 0 Then ' The user_name does not already exist so OK to convert this user.
                ' An expiry from HT35 is computed only when pwexpiredays is set and at least one
                ' of pwchanged or last_login is set; otherwise it is one year from today. Example:
                ' pwchanged set with pwexpiredays 90 gives pwchanged plus 90 days. A value of 9999
                ' gives one year from today whatever the base date.
                If Not (user.IsNull("pwexpiredays") OrElse (user.IsNull("pwchanged") AndAlso user.IsNull("last_login"))) Then
                    'generate exp date from pw changed date plus exp days
                    If Not user.IsNull("pwchanged") AndAlso user("pwchanged") > previous_pw_change Then
                        new_pw_expiration = CDate(user("pwchanged"))
                    ElseIf Not user.IsNull("last_login") AndAlso user("last_login") > previous_pw_change Then
                        new_pw_expiration = CDate(user("last_login"))
                    Else
                        new_pw_expiration = Date.Now
                    End If
                    If Not user("pwexpiredays") = 9999 Then
                        new_pw_expiration = new_pw_expiration.AddDays(user("pwexpiredays"))
                    Else
                        new_pw_expiration = Date.Today.AddYears(1)
                    End If
                Else
                    new_pw_expiration = Date.Today.AddYears(1)
                End If
                Dim person As New Hashtable
                With person
                    .Add("last_name", user("user_name"))
                    .Add("first_name", user("user_name"))
                    .Add("deceased", "N")
                    .Add("deleted", "N")
                    .Add("is_person", "Y")
                    .Add("visibility", 1)
                    .Add("gender", DBNull.Value)
                    .Add("change_user_id", "setconv")
                End With
                ' The person's first and last names are both the user name. The person is attached
                ' to the conversion facility, not to the target group.
                Dim p_id As Guid = ps.AddPerson(person, gidConversionFacilityID)

                Dim u_id As String = CStr(user("user_name"))
                ' The HT35 password is decoded with a key built from the user id. The account is
                ' active only when show is "Y".
                user_mgmt.CreateUser(p_id, u_id, _
                                Me.DecryptHT35(CType(user("user_password"), String), CType(user("user_id"), Short)), _
                                new_pw_expiration, _
                                CType(IIf(user("show") = "Y", True, False), Boolean), Guid.Empty, ht4_facility_ids)
                Try
                    ' A failure to assign a group is logged, and the user stays converted without
                    ' a group.
                    Select Case CType(user("user_type"), Short)
                        Case 0
                            user_mgmt.AddHTUserToUserGroup(p_id, New Guid("F18F29CE-A67B-4871-90E5-92620118DE17"))
                        Case 1
                            user_mgmt.AddHTUserToUserGroup(p_id, New Guid("3324FE7B-97DE-421F-8F2F-92620118E647"))
                        Case Else
                            user_mgmt.AddHTUserToUserGroup(p_id, New Guid("3324fe7b-97de-421f-8f2f-92620118e758"))
                    End Select
                Catch ex As Exception
                    RaiseEvent NeedToLogConversionMessage("Could not add " & u_id & " to user group, please review this user group participation manually. " & System.Environment.NewLine & "Details:" & ex.Message)

                End Try
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' The key is the numeric user id followed by "hitrack"; for example, user 5 gives "5hitrack",
    ''' which Orig_DecryptText upper-cases to "5HITRACK".
    ''' </summary>
    Private Function DecryptHT35(ByVal encrypted As String, ByVal user_id As Short) As String
        Return Orig_DecryptText(encrypted, user_id.ToString & "hitrack")
    End Function

    ''' <summary>
    ''' From each character's code it subtracts the code of a key character and keeps the low 8
    ''' bits. The key character for text position i is at i Mod keyLength + 1. With an 8-character
    ''' key, text position 1 uses key position 2, position 7 uses position 8, and position 8 wraps
    ''' to position 1.
    ''' </summary>
    Private Function Orig_DecryptText(ByVal strText As String, Optional ByVal strPwd As String = "") As String
        Dim i As Integer
        Dim iLenText As Integer
        Dim iAsc As Integer
        Dim strDecrText As String = String.Empty

        If strPwd = "" Then strPwd = "DEFAULT_PASSWORD_PLACEHOLDER"
        strPwd = strPwd.ToUpper
        ' After the default substitution above the key is never empty, so this branch always
        ' decodes.
        If Len(strPwd) Then
            iLenText = Len(strText)
            For i = 1 To iLenText
                iAsc = Asc(Mid$(strText, i, 1))
                iAsc = iAsc - Asc(Mid$(strPwd, i Mod Len(strPwd) + 1, 1))
                ' And 255 brings negative differences back into range: a text code of 65 minus a
                ' key code of 72 gives -7, which masks to 249.
                strDecrText = strDecrText & Chr(iAsc And 255)
            Next
        Else
            strDecrText = strText
        End If
        Orig_DecryptText = strDecrText
    End Function

    ''' <summary>
    ''' Converts the HT3.5 letter texts to HT4 RTF letter templates.
    ''' </summary>
    ''' <param name="facility_or_group_id"></param>
    ''' <returns></returns>
    ''' <remarks>Each section of a letter text begins with a two character code that is mapped to an HT4 merge field.</remarks>
    Private Function ConvertHTLetterTemplates(ByVal facility_or_group_id As Guid) As Boolean
        Dim found_fields() As DataRow
        Dim tot_ht4_lang() As DataRow
        Dim found_merge_fields() As DataRow
        Dim lt_row As DataRow
        Dim len_word_ht35 As Long
        Dim dtmLetterTemplateType35 As DataTable
        Dim dtmLetterTemplate4, dtmWorldLanguage4, dtMergeFields As DataTable
        Dim letter_ids_to_add() As Guid

        Dim lg As New LetterGenerator(cnnHT4.ConnectionString, facility_or_group_id, "35_conv", cnnHT4.ConnectionTimeout, New Hashtable)
        lg.LoadLetterTemplateMetaData()
        lg.SetUsageFacility(facility_or_group_id)
        dtMergeFields = lg.GetLetterMergeFields.Tables(0)
        ' Ordering by p_key within each type and language means the lowest p_key with text is the
        ' one kept.
        dtmLetterTemplateType35 = GetHT35DataTable("select lang_code, p_key, letter_type, letter_text from lettertexts where letter_type in (select id from lettertype where show <>0) ORDER BY letter_type, lang_code, p_key ASC")

        dtmLetterTemplate4 = GetHT4DataTable("select id,alt_code from letter where alt_code is not null")
        dtmWorldLanguage4 = GetHT4DataTable("select code,alt_code from world_language where alt_code is not null")

        Dim letter_template_index As Short = 0
        Dim word_sections() As String
        Dim a_processed_lt_row As String = String.Empty
        Dim doctor_title_field As New Guid(SettingsConverter.DOCTOR_TITLE_FIELD)
        Dim m As RTFGenerator.RTFGen
        Dim num_letters As Short = dtmLetterTemplateType35.Rows.Count
        letter_template_index = 0
        ReDim letter_ids_to_add(num_letters)
        Dim index As Integer = 0
        Dim template_texts_completed As New Hashtable
        For Each lt_row In dtmLetterTemplateType35.Rows
            found_fields = dtmLetterTemplate4.Select("alt_code='" & lt_row("letter_type") & "'")
            tot_ht4_lang = dtmWorldLanguage4.Select("alt_code='" & lt_row("lang_code") & "'")
            ' The done key joins the type and language text. A pair counts as done only after one
            ' of its rows has supplied text.
            If Not template_texts_completed.ContainsKey((lt_row("letter_type").ToString & lt_row("lang_code").ToString)) AndAlso _
                found_fields.Length = 1 AndAlso tot_ht4_lang.Length = 1 Then
                ' A null text is skipped without marking the pair done, so a later row of the same
                ' pair can still supply it.
                If Not lt_row.IsNull("letter_text") Then
                    template_texts_completed.Add((lt_row("letter_type").ToString & lt_row("lang_code").ToString), "Done")
                    a_processed_lt_row = lg.ConvertTextToRTF(CStr(lt_row("letter_text")), CType(tot_ht4_lang(0)("code"), Guid))
                    m = New RTFGenerator.RTFGen
                    m.startRTF()
                    ' The \'ab and \'bb RTF hex escapes bracket a merge field name; here they
                    ' bracket header, and below they bracket footer.
                    m.addText("\'abheader\'bb")
                    m.startParagraph()
                    word_sections = a_processed_lt_row.Split("|"c)
                    For nCount As Short = 0 To word_sections.Length - 1

                        If nCount = 0 Then
                            ' Only the first section has these words and every period removed. For
                            ' example "Dr." vanishes, and so does "Dr" inside any longer word.
                            word_sections(nCount) = word_sections(nCount).Replace("Dr", "")
                            word_sections(nCount) = word_sections(nCount).Replace("DR", "")
                            word_sections(nCount) = word_sections(nCount).Replace("PhD", "")
                            word_sections(nCount) = word_sections(nCount).Replace("Ph D", "")
                            word_sections(nCount) = word_sections(nCount).Replace("Doc.", "")
                            word_sections(nCount) = word_sections(nCount).Replace("Doctor", "")
                            word_sections(nCount) = word_sections(nCount).Replace("Physician", "")
                            word_sections(nCount) = word_sections(nCount).Replace(".", "")
                        End If

                        len_word_ht35 = word_sections(nCount).Length
                        ' Sections of two characters or fewer are dropped entirely, including bare
                        ' codes.
                        If len_word_ht35 > 2 Then
                            'the merge code is the first 2 characters,
                            'the rest of the section is the text that follows it
                            found_merge_fields = dtMergeFields.Select("id='" + ConvertFieldToMergeField(word_sections(nCount).Substring(0, 2)).ToString & "'")
                            If found_merge_fields.Length = 1 Then
                                If len_word_ht35 > 2 Then
                                    m.addText("\'ab" & found_merge_fields(0)("merge_field") & "\'bb" & word_sections(nCount).Substring(2, len_word_ht35 - 2))
                                End If
                            Else
                                'can't locate the first two characters as a merge field so just leave the text as is.
                                m.addText(word_sections(nCount))
                            End If
                        End If
                    Next
                    m.endParagraph()
                    m.startParagraph()
                    m.addText("\'abfooter\'bb")
                    m.endParagraph()
                    m.endRTF()
                    letter_ids_to_add(index) = CType(found_fields(0)("id"), Guid)
                    index = index + 1
                    ' The template is stored as the ASCII bytes of the RTF, with Guid.Empty as the
                    ' template id.
                    lg.SaveRTFLetterTemplate(CType(found_fields(0)("id"), Guid), CType(tot_ht4_lang(0)("code"), Guid), facility_or_group_id, StrToByteArray(m.ToString), "35conv", Guid.Empty)
                    letter_template_index += 1
                    RaiseEvent LetterTemplateProcessed(letter_template_index, num_letters)
                End If
            Else
            End If
        Next
        lg.AddLetterUsageForFacility(letter_ids_to_add)
        Dim saveletterusageerrormessage As String = ""
        ' The error text from SaveLetterUsage is discarded; only its Boolean result is returned.
        Return lg.SaveLetterUsage(saveletterusageerrormessage)
    End Function
    ''' <summary>
    ''' Saves one template for the group with template_id. Unless only_facility_group is set, it
    ''' then saves the same template once for each facility row, with Guid.Empty as the template id.
    ''' </summary>
    Private Sub SaveRTFLetterTemplateForAllFacilities(ByRef lg As LetterGenerator, ByVal dtFacilities As DataTable, _
                                                      ByVal letter_id As Guid, ByVal language_code As Guid, _
                                                      ByVal facility_group_id As Guid, ByVal letter_template() As Byte, _
                                                      ByVal user_id As String, ByVal template_id As Guid, ByVal only_facility_group As Boolean)
        lg.SaveRTFLetterTemplate(letter_id, language_code, facility_group_id, letter_template, user_id, template_id)
        If only_facility_group Then Exit Sub
        Dim drFacility As DataRow
        For Each drFacility In dtFacilities.Rows
            lg.SaveRTFLetterTemplate(letter_id, language_code, CType(drFacility("id"), Guid), letter_template, user_id, Guid.Empty)
        Next
    End Sub
    ''' <summary>
    ''' Adds usage for the facility that lg is currently set to, without saving it here. Then, for
    ''' each facility, it switches lg to that facility, adds the usage and saves. Afterwards lg
    ''' stays set to the last facility, and sErrors, passed to every save, is logged once if it is
    ''' not empty.
    ''' </summary>
    Private Sub AddLetterUsageForAllFacilities(ByRef lg As LetterGenerator, ByVal dtFacilities As DataTable, _
                                               ByVal LettersToAdd() As Guid, ByVal only_facility_group As Boolean)
        lg.AddLetterUsageForFacility(LettersToAdd)
        If only_facility_group Then Exit Sub
        Dim drFacility As DataRow, sErrors As String = ""
        For Each drFacility In dtFacilities.Rows
            lg.SetUsageFacility(CType(drFacility("id"), Guid))
            lg.AddLetterUsageForFacility(LettersToAdd)
            lg.SaveLetterUsage(sErrors)
        Next
        If Not sErrors = "" Then
            RaiseEvent NeedToLogConversionMessage("Problems encounted when saving letter usage for individual facilities:" & sErrors)
        End If
    End Sub
    ''' <summary>
    ''' Maps a two-character HT35 section code from 01 to 20 to a merge field id. The word cases
    ''' match only when the whole string equals them. Any other code returns Guid.Empty, which the
    ''' caller looks up like any other id.
    ''' </summary>
    Private Function ConvertFieldToMergeField(ByVal ht35_code As String) As Guid
        Dim merge_field_id As String = String.Empty

        Select Case ht35_code 'the two character code that begins a section of the letter text
            Case "header"
                merge_field_id = "98271D93-1961-4928-96FC-093796985094"
            Case "09"
                merge_field_id = "397919D7-EEE4-4AD0-8246-09F142A69887"
            Case "20"
                merge_field_id = "AAE63E8D-DC52-4EF7-9AC2-0FFE89072DF0"
            Case "01"
                merge_field_id = "9DCB0529-1F13-4B38-B1B2-131550277BD4"
            Case "05"
                merge_field_id = "A319135A-90C1-4BBE-B411-2460F812E14D"
            Case "02"
                merge_field_id = "285D8294-17E4-4CE4-9BAC-271E97C7159C"
            Case "17"
                merge_field_id = "C857D419-7DCD-4F0B-8D46-421ABF193324"
            Case "07"
                merge_field_id = DOCTOR_TITLE_FIELD
            Case "18"
                merge_field_id = "B082847F-CD05-4D8A-ACDB-55E70EE3CC58"
            Case "16"
                merge_field_id = "2505C139-C4EF-45CB-B4A8-5DD28108C6D0"
            Case "06"
                merge_field_id = "46ADA829-8B95-4C3F-9609-75030D6D8BD4"
            Case "13"
                merge_field_id = "BFC48B94-F4F9-4603-8B11-7B353B6C01DF"
            Case "11"
                merge_field_id = "511A9532-2F21-4E65-8D10-A3C22861B538"
            Case "14"
                merge_field_id = "A4BF4195-A79B-4CBB-B5EB-A7AB6CC2C3B5"
            Case "10"
                merge_field_id = "10CE5E97-7EC1-40CD-A570-A86C1A308B0C"
            Case "hospital coordinator"
                merge_field_id = "7009B662-649A-48FC-9B82-A8DC261ED536"
            Case "03"
                merge_field_id = "BD2236BC-2902-4DF8-9AC6-ACC38E940A21"
            Case "12"
                merge_field_id = "72676EFB-7CCE-4B88-9396-B27705D3C82C"
            Case "08"
                merge_field_id = "3AAFC983-5ED3-4056-B54D-B30A2403BF8F"
            Case "footer"
                merge_field_id = "6F523322-7BF8-42D9-B50D-BB317996430D"
            Case "15"
                merge_field_id = "1F9A7301-A604-4329-BD25-DC3697BB6598"
            Case "04"
                merge_field_id = "C82DC057-8592-42E5-B1C3-F761958EC6FF"
            Case "19"
                merge_field_id = "5B6F8A5D-8ECD-4784-B4AF-FFC547AF8FF0"
        End Select
        If Not merge_field_id.Equals(String.Empty) Then
            Return New Guid(merge_field_id)
        Else
            Return Guid.Empty
        End If
    End Function

    ''' <summary>
    ''' Renames the tags inside \'ab and \'bb brackets in RTF text to HT4 merge field names, using
    ''' ConvertWordTemplateTag. Example: "\'abchilds_name\'bb" becomes "\'abchild name\'bb", and an
    ''' unlisted "\'abbaby_id\'bb" becomes "\'abbaby id\'bb". Each distinct tag is replaced
    ''' everywhere the first time it is seen, and the Hashtable keeps it from being handled twice.
    ''' </summary>
    Public Function ConvertWordTemplateTags(ByVal original_rtf As String) As String
        Dim index As Integer
        Dim current_tag As String = ""
        Dim already_done_ht35_codes As Hashtable
        index = 1
        already_done_ht35_codes = New Hashtable

        'Convert any areas of the word template between codes of the form: \'ab codename \'bb
        'codename may be one or more of the following discrete codes:
        '                   childs_name()
        '                   mothers_info() = header
        '                   doctor_last_name()
        '                   hospital_phone_number()
        '                   doctors_info() = header
        '                   type_and_degree_of_hearing_loss()
        '                   Unknown codes have their underscores replaced by spaces.
        While index > 0
            ' The search starts after the previous hit. IndexOf returns -1 when no tags remain,
            ' which ends the loop.
            index = original_rtf.IndexOf("\'ab", index + 1)
            If index > 0 Then
                'determine everything from index to the closing bb bracket position
                Dim end_pos As Integer = original_rtf.IndexOf("\'bb", index + 1)
                If end_pos > 1 Then
                    ' The opening and closing markers are both 4 characters, so end_pos - index -
                    ' 4 is exactly the length of the tag between them.
                    current_tag = original_rtf.Substring(index + "\'ab".Length, (end_pos - index - "\'bb".Length))

                    If Not already_done_ht35_codes.Contains(current_tag) Then
                        already_done_ht35_codes.Add(current_tag, current_tag)
                        ' Only the opening marker plus the tag is replaced, so the closing marker
                        ' stays in place.
                        original_rtf = original_rtf.Replace("\'ab" & current_tag, "\'ab" & ConvertWordTemplateTag(current_tag))
                    End If
                End If
            End If
        End While
        Return original_rtf
    End Function
    ''' <summary>
    ''' Known tags map to fixed names, and doctors_info and mothers_info both become header.
    ''' </summary>
    Private Function ConvertWordTemplateTag(ByVal tag As String) As String
        Select Case tag
            Case "childs_name"
                Return "child name"
            Case "doctor_last_name"
                Return "physician lastname & title"
            Case "doctors_info", "mothers_info"
                Return "header"
            Case "hospital_phone_number"
                Return "hospital phone number"
            Case "type_and_degree_of_hearing_loss"
                Return "type & degree of hearing loss"
            Case Else
                Return tag.Replace("_", " ")
        End Select

    End Function

    ''' <summary>
    ''' Example: the file "T_01_23.rtf" gives the 6-character key "01_23.", then "_23", whose second
    ''' part "23" is looked up as an alt_code. A file without an underscore returns Guid.Empty, and
    ''' a number with no match returns the fixed default letter type.
    ''' </summary>
    Private Function DecodeLetterTypeFromHT35TemplateFile(ByVal file As String, ByRef letter_types As DataTable) As Guid
        Dim letter_type As String = "CCCCCCCC-FA1C-4398-9230-045D3CE59818"
        If file.IndexOf("_") < 0 Then Return Guid.Empty
        Dim key As String = file.Substring(file.IndexOf("_") + 1, 6)
        key = key.Substring(key.IndexOf("_", 1), 3)
        Dim fd() As String = key.Split("_"c)
        If fd.Length > 1 AndAlso IsNumeric(fd(1)) Then
            Dim drs() As DataRow = letter_types.Select("alt_code = '" & fd(1) & "'")
            If drs.Length > 0 Then
                letter_type = drs(0)("id").ToString
            End If
        End If
        Return New Guid(letter_type)
    End Function
    ''' <summary>
    ''' With "T_01_23.rtf" the key "01_23." splits into "01" and "23.", and "01" is matched against
    ''' the languages' alt_code to get the code. A file without an underscore returns Guid.Empty,
    ''' and no match returns the fixed default language.
    ''' </summary>
    Private Function DecodeLanguageFromHT35TemplateFile(ByVal file As String, ByRef languages As DataTable) As Guid
        Dim language_Code As String = "CCCCBBBB-FA1C-4398-9230-045D3CE59600"
        If file.IndexOf("_") < 0 Then Return Guid.Empty
        Dim key As String = file.Substring(file.IndexOf("_") + 1, 6)
        Dim fd() As String = key.Split("_"c)
        If fd.Length > 0 AndAlso IsNumeric(fd(0)) Then
            Dim drs() As DataRow = languages.Select("alt_code = '" & fd(0) & "'")
            If drs.Length > 0 Then
                language_Code = drs(0)("code").ToString
            End If
        End If
        Return New Guid(language_Code)

    End Function

    ''' <summary>
    ''' Reads a value from a section of a Windows .ini file, or returns the default.
    ''' </summary>
    ''' <param name="strFileName"></param>
    ''' <param name="strSection"></param>
    ''' <param name="strKey"></param>
    ''' <param name="strDefault"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ReadFromIniFile(ByVal strFileName As String, ByVal strSection As String, _
        ByVal strKey As String, Optional ByVal strDefault As String = "") As String

        ' The buffer is 256 null characters. The API writes into it, and the result is everything
        ' before the first null, so values longer than 255 characters are cut.
        Dim strTmpValue As String = String.Empty
        Dim i As Short
        For i = 0 To 255
            strTmpValue = strTmpValue & Chr(0)
        Next
        ' The API returns 0 when the copied value is empty. An entry such as "TopMargin=" with
        ' nothing after it therefore also yields strDefault, here "1.0".
        If GetPrivateProfileString(strSection, strKey, strDefault, strTmpValue, Len(strTmpValue), strFileName) > 0 Then
            ReadFromIniFile = strTmpValue.ToString.Substring(0, strTmpValue.ToString.IndexOf(Chr(0)))
        Else
            ReadFromIniFile = strDefault
        End If
    End Function

    ''' <summary>
    ''' Fill opens a closed connection for the query and closes it again, or leaves an open one
    ''' open. Only the first result table is returned.
    ''' </summary>
    Private Function GetHT4DataTable(ByVal sql As String) As DataTable
        Dim adoHT4 As New SqlClient.SqlDataAdapter(sql, cnnHT4)
        Dim ds As New DataSet
        adoHT4.Fill(ds)
        Return ds.Tables(0)
    End Function
    ''' <summary>
    ''' Same pattern as GetHT4DataTable, run against the HT35 OleDb connection.
    ''' </summary>
    Private Function GetHT35DataTable(ByVal sql As String) As DataTable
        Dim adoHT35 As New OleDb.OleDbDataAdapter(sql, cnnHT35)
        Dim ds As New DataSet
        adoHT35.Fill(ds)
        Return ds.Tables(0)
    End Function
    ''' <summary>
    ''' Only a Closed connection is opened and only an Open one is closed; connections in any other
    ''' state are left alone.
    ''' </summary>
    Private Sub SetConnectionsStatus(ByVal open As Boolean)
        If open Then
            If cnnHT35.State = ConnectionState.Closed Then cnnHT35.Open()
            If cnnHT4.State = ConnectionState.Closed Then cnnHT4.Open()
        Else
            If cnnHT35.State = ConnectionState.Open Then cnnHT35.Close()
            If cnnHT4.State = ConnectionState.Open Then cnnHT4.Close()
        End If
    End Sub
    ''' <summary>
    ''' ASCIIEncoding replaces any character above 127 with "?", so the RTF text must carry other
    ''' characters as escapes.
    ''' </summary>
    Private Function StrToByteArray(ByVal str As String) As Byte()
        Dim encoding As New System.Text.ASCIIEncoding()
        Return encoding.GetBytes(str)
    End Function

End Class
