#Region " Namespaces "

Imports HiTrack_4.BusinessLayer.DataAccess
Imports HiTrack_4.BusinessLayer.DataAccess.DatabaseConnection
Imports HiTrack_4.BusinessLayer.Exceptions
Imports System.Data.SqlClient
Imports RTFGenerator

#End Region

'***************************************************************************************************************************
'This class sits on top of a MailMerge Component, which allows one to create a word document from a template and a dataset
'***************************************************************************************************************************
Public Class LetterGenerator

#Region " DataSet/RTF object Declarations "

    Private m_ConnectionString As String
    Private m_Current_User_Name As String
    Private m_DB_timeout As Short

    Dim PendingLettersDataSet1 As PendingLettersDataSet
    Dim mdsFacilityLetters As LetterUsageDataset
    Private mgidLetterUsageFacility As Guid
    Private mdsMergeFields As MergeFieldsForLetterTemplatesDataSet
    Dim dsLetterCopy As LetterCopyDataSet


    Private letter As RTFGen
    Private filePath As String
    Private letterDate As Date

    ''' <summary>
    ''' RTF hex escapes placed around a merge field label in template text. ExtractMergeFields
    ''' strips them when a template is saved, and InsertMergeFields puts them back for editing.
    ''' </summary>
    Friend Const startCh As String = "\'ab"
    Friend Const endCh As String = "\'bb"
    Protected Const HEADER_FIELD_LABEL As String = "Header"
    Protected Const FOOTER_FIELD_LABEL As String = "Footer"

    Protected Const WIDTH_HDR_CHILDINFO_COL1 As Integer = 1600
    Protected Const WIDTH_HDR_CHILDINFO_COL2 As Integer = 50
    Protected Const WIDTH_HDR_CHILDINFO_COL3 As Integer = 2400
    Protected Const WIDTH_HDR_COL1 As Integer = 3800
    Protected Const WIDTH_HDR_COL2 As Integer = 1900
    Protected Const WIDTH_HDR_COL3 As Integer = 4050
    Protected Const WIDTH_HDR_COL2_ROW2 As Integer = 3800
    Protected Const TBL_LEFT_EDGE As Integer = 0
    Protected Const TBL_CELL_WIDTH As Integer = 1

    'Table positions in the letter data returned by procGetLetterData
    Protected Const TBL_TEMPLATES As Integer = 0
    ''' <summary>
    ''' These are the indexes of the result sets returned by procGetLetterData and must match
    ''' the procedure's order. ConvertGroupToTable also maps merge field groups 0 to 5 onto
    ''' tables 2 to 7.
    ''' </summary>
    Protected Const TBL_MERGE_FIELDS As Integer = 1
    Protected Const TBL_BABY_INFO As Integer = 2
    Protected Const TBL_HOSPITAL_INFO As Integer = 3
    Protected Const TBL_RISK_INDICATORS As Integer = 4
    Protected Const TBL_DEGREE_OF_LOSS As Integer = 5
    Protected Const TBL_RECOMMENDED_ACTION As Integer = 6
    Protected Const TBL_EI_PROGRAM As Integer = 7
    Protected Const TBL_HEADER As Integer = 8
    Protected Const TBL_HEADER_TYPE As Integer = 9
    Protected Const TBL_RESULT_TRANSLATIONS As Integer = 10

    Private IncludeMedIDOnLetters As Boolean
    Private IncludePCInfoOnLetters As Boolean

#End Region

    Private Sub LicenseMailMergeComponent()
        Dim Aspose_Words_License As New Aspose.Words.License

        Aspose_Words_License.SetLicense("Aspose.Words.lic")

    End Sub


    ''' <summary>
    ''' This constructor leaves the usage facility unset, so FacilityInitialized stays false
    ''' until SetUsageFacility is called.
    ''' </summary>
    Private Sub New(ByVal ConnectionString As String, ByVal current_user_name As String, ByVal db_timeout As Short, ByVal Custom_Include_HashTable As Hashtable)
        MyBase.New()

        m_ConnectionString = ConnectionString
        m_Current_User_Name = current_user_name
        m_DB_timeout = db_timeout

        dcConnection = New DatabaseConnection(m_ConnectionString)

        PendingLettersDataSet1 = New PendingLettersDataSet(m_ConnectionString)
        PendingLettersDataSet1.SetSessionVariables(m_Current_User_Name, m_DB_timeout)

        dsLetterCopy = New LetterCopyDataSet(m_ConnectionString)
        dsLetterCopy.SetSessionVariables(m_Current_User_Name, m_DB_timeout)

        mdsMergeFields = New MergeFieldsForLetterTemplatesDataSet(m_ConnectionString)
        mdsMergeFields.SetSessionVariables(m_Current_User_Name, m_DB_timeout)

        mgidLetterUsageFacility = New Guid()

        ' Only the presence of each key matters; the stored values are ignored.
        Me.IncludeMedIDOnLetters = Custom_Include_HashTable.Contains("Med_ID_On_Physician_Letters")
        Me.IncludePCInfoOnLetters = Custom_Include_HashTable.Contains("PC_Info_On_Physician_Letters")
        ' Assigns the field rather than the property, so the Aspose license is not loaded.
        ' Setting RTFMode to False later loads it.
        Me.mRTFMode = True

    End Sub

    Sub New(ByVal ConnectionString As String, ByVal gidFacilityID As Guid, ByVal current_user_name As String, ByVal db_timeout As Short, ByVal Custom_Include_HashTable As Hashtable)
        MyBase.New()

        m_ConnectionString = ConnectionString
        m_Current_User_Name = current_user_name
        m_DB_timeout = db_timeout

        dcConnection = New DatabaseConnection(m_ConnectionString)

        PendingLettersDataSet1 = New PendingLettersDataSet(m_ConnectionString)
        PendingLettersDataSet1.SetSessionVariables(m_Current_User_Name, m_DB_timeout)

        dsLetterCopy = New LetterCopyDataSet(m_ConnectionString)
        dsLetterCopy.SetSessionVariables(m_Current_User_Name, m_DB_timeout)

        mdsMergeFields = New MergeFieldsForLetterTemplatesDataSet(m_ConnectionString)
        mdsMergeFields.SetSessionVariables(m_Current_User_Name, m_DB_timeout)

        SetUsageFacility(gidFacilityID)

        Me.IncludeMedIDOnLetters = Custom_Include_HashTable.Contains("Med_ID_On_Physician_Letters")
        Me.IncludePCInfoOnLetters = Custom_Include_HashTable.Contains("PC_Info_On_Physician_Letters")
        Me.mRTFMode = True

    End Sub

#Region " Properties "
#Region " Multi-Purpose Test Cases "
    Private mRTFMode As Boolean = False
    Private mAllowRegenerationOfOtherFacilityLetters As Boolean = False
    Private mGenerateForIPBabies As Boolean = False

    ''' <summary>
    ''' Every name in these arrays must be a column of both the baby row (table 2) and the table
    ''' it is copied from, since both are indexed by name.
    ''' </summary>
    Private RISK_COLUMNS As String() = New String() {"Risk_Indicators"}

    Private HEADER_INFO_COLUMNS As String() = New String() {"PC_line_1", "PC_line_2", "PC_line_3", "PC_city", "PC_state", "PC_zip", _
                                "PC_ph_number", "PC_last_name", "PC_first_name", _
                                "PCP_line_1", "PCP_line_2", "PCP_line_3", "PCP_city", "PCP_state", "PCP_zip", _
                                "PCP_ph_number", "PCP_last_name", "PCP_first_name", "PCP_organization", "PCP_honorific"}

    ''' <summary>
    ''' These columns hold raw "code|translation|note" values and are rewritten through
    ''' ScreeningResultText, both in Word mode and when they appear as RTF fields.
    ''' </summary>
    Private SCREENING_RESULT_COLUMNS As String() = New String() {"Left_Ear_Inpatient_Results", "Right_Ear_Inpatient_Results", _
                                        "Left_Ear_Outpatient_Results", "Right_Ear_Outpatient_Results"}

    Private EI_PROGRAM_INFO_COLUMNS As String() = New String() {"EI_Program_Name", "EI_Program_Address", _
                                           "First_IFSP_Date", "Most_Recent_IFSP_Date"}

    Public Enum TransitionType
        Manual = 0
        AutoTransition = 1
        TrackingStatusChange = 2
    End Enum

    Public Property RTFMode() As Boolean
        Get
            Return mRTFMode
        End Get
        Set(ByVal Value As Boolean)
            mRTFMode = Value
            ' Every assignment of False loads the license again; switching back to True leaves
            ' it loaded.
            If mRTFMode = False Then
                LicenseMailMergeComponent()
            End If
        End Set
    End Property

    Public Property AllowRegenerationOfOtherFacilityLetters() As Boolean
        Get
            Return mAllowRegenerationOfOtherFacilityLetters
        End Get
        Set(ByVal Value As Boolean)
            mAllowRegenerationOfOtherFacilityLetters = Value
        End Set
    End Property

    Public Property GenerateForIPBabies() As Boolean
        Get
            Return mGenerateForIPBabies
        End Get
        Set(ByVal Value As Boolean)
            mGenerateForIPBabies = Value
        End Set
    End Property

#End Region

#End Region


#Region " Custom Letter Templates "


#Region " Select Possible Contact(s) "

    Function FacilityContactList(ByVal FacilityID As Guid) As DataTable
        'Used to let the user pick a coordinator for this letter

        Dim CTs As Contacts
        CTs = New Contacts(m_ConnectionString, "F", "F")
        CTs.forPartyId = FacilityID
        CTs.LoadData(FacilityID)
        Return CTs.SelectDistinctContactsForParty()

    End Function

#End Region

#Region " Select Template for Facility "

    ''' <summary>
    ''' Clears all six signature strings first, so a person id of Guid.Empty leaves that
    ''' signature blank instead of keeping the previous call's values. An id with no contact row
    ''' throws; if person two fails, person one's values are already set.
    ''' </summary>
    Sub SetSignatureInfo(ByVal person_id_one As Guid, ByVal person_id_two As Guid)
        Dim ds As New DataSet()
        mstrSignatureOneAddress = ""
        mstrSignatureOneName = ""
        mstrSignatureOnePhone = ""
        mstrSignatureTwoAddress = ""
        mstrSignatureTwoName = ""
        mstrSignatureTwoPhone = ""

        Dim sqlCommand As String

        If Not person_id_one.Equals(Guid.Empty) Then

            ' The 'Y'/'N' flag tells the procedure whether the letter is RTF.
            sqlCommand = "procPersonContactInfoSelect '" & person_id_one.ToString & "'," & IIf(RTFMode, "'Y'", "'N'").ToString
            dcConnection.Fill(sqlCommand, ds)

            If ds.Tables(0).Rows.Count > 0 Then
                mstrSignatureOneAddress = Common.NonNullDataItemString(ds.Tables(0).Rows(0), "Address")
                mstrSignatureOneName = Common.NonNullDataItemString(ds.Tables(0).Rows(0), "FullName")
                mstrSignatureOnePhone = Common.NonNullDataItemString(ds.Tables(0).Rows(0), "Phone")
            Else
                Throw New DBNonExistantRowException("The contact information could not be loaded.  Please be sure that a valid person entry has been marked as a contact for this Facility or Facility Group. (person 1)")
            End If
        End If

        ds.Clear()
        ' Person two is read from the first table of a new DataSet rather than from the one
        ' filled for person one.
        ds = New DataSet()

        If Not person_id_two.Equals(Guid.Empty) Then

            sqlCommand = "procPersonContactInfoSelect '" & person_id_two.ToString & "'," & IIf(RTFMode, "'Y'", "'N'").ToString
            dcConnection.Fill(sqlCommand, ds)

            If ds.Tables(0).Rows.Count > 0 Then
                mstrSignatureTwoAddress = Common.NonNullDataItemString(ds.Tables(0).Rows(0), "Address")
                mstrSignatureTwoName = Common.NonNullDataItemString(ds.Tables(0).Rows(0), "FullName")
                mstrSignatureTwoPhone = Common.NonNullDataItemString(ds.Tables(0).Rows(0), "Phone")
            Else
                Throw New DBNonExistantRowException("The contact information could not be loaded.  Please be sure that a valid person entry has been marked as a contact for this Facility or Facility Group. (person 2)")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Does nothing when this facility is already loaded. Otherwise it clears pending letters,
    ''' disposes the old usage dataset (ignoring any errors in that cleanup) and reloads
    ''' Letter_Usage for the new facility.
    ''' </summary>
    Sub SetUsageFacility(ByVal gidFacilityID As Guid)

        If mgidLetterUsageFacility.Equals(gidFacilityID) = False Then

            Try
                If PendingLettersDataSet1 IsNot Nothing Then
                    PendingLettersDataSet1.Clear()
                End If

                If mdsFacilityLetters IsNot Nothing Then
                    mdsFacilityLetters.Dispose()
                End If
                mdsFacilityLetters = Nothing

            Catch ex As Exception
            End Try

            mdsFacilityLetters = New LetterUsageDataset(m_ConnectionString)
            mdsFacilityLetters.SetSessionVariables(m_Current_User_Name, m_DB_timeout)

            mgidLetterUsageFacility = gidFacilityID

            'Load the Letters for this Facility
            Dim htLoadUsage As New Hashtable
            Dim gidFacilityType As New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643")
            htLoadUsage.Add("facility_id", gidFacilityID)

            mdsFacilityLetters.Fill(htLoadUsage, "Letter_Usage", "Letter")

        End If

    End Sub

    ''' <summary>
    ''' True only after SetUsageFacility has loaded a facility id other than Guid.Empty.
    ''' </summary>
    Private Function FacilityInitialized() As Boolean
        If Not mgidLetterUsageFacility.Equals(Guid.Empty) AndAlso mdsFacilityLetters IsNot Nothing Then
            Return True
        Else
            Return False
        End If
    End Function

    'Adds a letter to a facility's usage dataset.
    Function AddLetterUsageForFacility(ByVal LettersToAdd() As Guid) As Boolean
        ' Rows are only staged here; SaveLetterUsage writes them. Guid.Empty entries and
        ' letters already in use are skipped, so duplicates are never added. On an exception
        ' the result is False, and rows staged before it stay staged.
        If Not FacilityInitialized() Then
            Throw New IllegalParameterException("Facility is not initialzed! Cannot add letter usage.")
        End If

        Dim drAddUsageRow As DsLetterIsForStateAndBabyRole.Letter_UsageRow

        Try
            Dim i As Short
            For i = 0 To LettersToAdd.Length - 1
                If Not LettersToAdd(i).Equals(Guid.Empty) Then
                    If LetterBeingUsed(LettersToAdd(i)) = False Then
                        drAddUsageRow = mdsFacilityLetters.Letter_Usage.NewRow()
                        drAddUsageRow.facility_id = mgidLetterUsageFacility
                        drAddUsageRow.letter_id = LettersToAdd(i)
                        mdsFacilityLetters.Letter_Usage.Rows.Add(drAddUsageRow)
                    End If
                End If
            Next
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Appends the exception text to the existing message instead of replacing it.
    ''' </summary>
    Public Function SaveLetterUsage(ByRef strErrorMessage As String) As Boolean
        Try
            mdsFacilityLetters.SetSessionVariables(m_Current_User_Name, m_DB_timeout)
            mdsFacilityLetters.Update("Letter_Usage")
        Catch ex As Exception
            strErrorMessage = strErrorMessage & ex.ToString
            Return False
        End Try
        Return True
    End Function


    Private Function LetterBeingUsed(ByVal gidLetter As Guid) As Boolean
        'determines whether or not a letter exists in the letter_usage table

        Dim drsCheckIsLetterBeingUsed() As DataRow
        ' DataTable.Select without a row state sees only current rows. A usage row deleted but
        ' not yet saved therefore does not count, and adding that letter again stages a new
        ' row.
        drsCheckIsLetterBeingUsed = mdsFacilityLetters.Letter_Usage.Select("letter_id = '" & gidLetter.ToString & "'")

        If drsCheckIsLetterBeingUsed.Length > 0 Then
            'This row exists in the Primary Table, so don't add it
            Return True
        End If
        Return False
    End Function

    'Removes a letter to entries to the facility usage dataset
    Function RemoveLetterUsageForFacility(ByVal LettersToRemove() As Guid) As Boolean
        ' Rows are marked deleted, not removed, and SaveLetterUsage sends the deletes. Letters
        ' not in use are ignored, and the result is always True.
        If Not FacilityInitialized() Then
            Throw New IllegalParameterException("Facility is not initialzed! Cannot remove letter usage.")
        End If

        Dim drsDeleteUsageRow() As DataRow
        Dim i, j As Short

        For i = 0 To LettersToRemove.Length - 1
            If LetterBeingUsed(LettersToRemove(i)) Then
                drsDeleteUsageRow = mdsFacilityLetters.Letter_Usage.Select("letter_id = '" & LettersToRemove(i).ToString & "'")
                For j = 0 To drsDeleteUsageRow.Length - 1
                    drsDeleteUsageRow(j).Delete()
                Next
            End If
        Next

        Return True
    End Function

    Sub SetLetterMargins(ByVal left_inches As Single, ByVal top_inches As Single, ByVal right_inches As Single, ByVal bottom_inches As Single)
        Dim lm As New Common.MarginDescription

        lm.SetMarginsFromStringsInInches(left_inches.ToString(), top_inches.ToString(), right_inches.ToString(), bottom_inches.ToString())

        SetLetterMargins(lm)
    End Sub


    Sub SetLetterMargins(ByVal lm As Common.MarginDescription)

        ' The twip fields are Short, so each margin tops out at 32,767 twips, about 22.7
        ' inches.
        Left_Margin_In_Twips = lm.LeftTwips
        Top_Margin_In_Twips = lm.TopTwips
        Right_Margin_In_Twips = lm.RightTwips
        Bottom_Margin_In_Twips = lm.BottomTwips

        ' PAGE_WIDTH and PAGE_HEIGHT are shared, so validation uses whatever page size was
        ' last set on any instance.
        If Not lm.ValidateMargins(Me.PAGE_WIDTH, Me.PAGE_HEIGHT) Then
            Throw New LetterGeneratorParameterException("Some Letter Margins were set invalid (4.24 inches reserved for letter content), please review your settings.")
        End If


    End Sub

    Sub SetPageWidth(ByVal page_width_inches As Single)
        ' PAGE_WIDTH is Shared, so this changes the width for every LetterGenerator in the
        ' process. 8.5 inches gives 12,240 twips.
        LetterGenerator.PAGE_WIDTH = CType(page_width_inches * TWIPS_PER_INCH, Integer)
    End Sub


    ''' <summary>
    ''' 1.25 inches is 1,800 twips and 1 inch is 1,440.
    ''' </summary>
    Protected Left_Margin_In_Twips As Short = CType(1.25 * TWIPS_PER_INCH, Short)  '1.25 inch margin to maximize the contents on a page
    Protected Top_Margin_In_Twips As Short = CType(1 * TWIPS_PER_INCH, Short)
    Protected Right_Margin_In_Twips As Short = CType(1.25 * TWIPS_PER_INCH, Short)
    Protected Bottom_Margin_In_Twips As Short = CType(1 * TWIPS_PER_INCH, Short)

    Public Const TWIPS_PER_INCH As Short = 1440

    Public Shared PAGE_WIDTH As Integer = CType(8.5 * TWIPS_PER_INCH, Integer)
    Public Shared PAGE_HEIGHT As Integer = 11 * TWIPS_PER_INCH

    ''' <summary>
    ''' Passed to procGetLetterData in this order, after the ids.
    ''' </summary>
    Private Milestone_1_age As Short = 1
    Private Milestone_2_age As Short = 3
    Private Milestone_3_age As Short = 6
    Sub SetMilestoneAges(ByVal m1_age As Short, ByVal m2_age As Short, ByVal m3_age As Short)
        Milestone_1_age = m1_age
        Milestone_2_age = m2_age
        Milestone_3_age = m3_age
    End Sub

    ''' <summary>
    ''' Generates and stores the letter text for one baby. LetterIDs and ExistingLetterCopyIDs
    ''' are comma-separated lists read by the same index as the template rows of table 0, so the
    ''' procedure must return those rows in the order the ids were given. With no existing copy
    ''' ids, a new Letter_Copy row is added per letter; otherwise the listed rows are refilled.
    ''' Returns the number of template rows, or 0 when the procedure returns none.
    ''' </summary>
    Private Function GenerateLettersForBaby(ByVal FacilityID As Guid, ByVal BabyID As Guid, ByVal LetterIDs As String, Optional ByVal ExistingLetterCopyIDs As String = "") As Integer
        Dim data As New DataSet

        Dim command_string As String = "procGetLetterData '" & BabyID.ToString & "', '" & _
                                FacilityID.ToString & "', '" & LetterIDs & "', " & _
                                Milestone_1_age & "," & Milestone_2_age & "," & Milestone_3_age & "," & IIf(RTFMode, "'Y'", "'N'").ToString

        dcConnection.Fill(command_string, data)

        Dim letter_strings() As String = LetterIDs.Split(",")
        ' Splitting an empty string gives one empty element, so letter_copy_strings is read
        ' only when ExistingLetterCopyIDs is not empty.
        Dim letter_copy_strings() As String = ExistingLetterCopyIDs.Split(",")
        ' This local hides the class-level dsLetterCopy, so rows written here never go through
        ' UpdateResendLetter.
        Dim dsLetterCopy As New LetterCopyDataSet(m_ConnectionString)
        dsLetterCopy.SetSessionVariables(m_Current_User_Name, m_DB_timeout)

        If data.Tables(TBL_TEMPLATES).Rows.Count <> 0 Then

            ' In Word mode the baby row in table 2 is the mail merge source. Values shared by
            ' all of this baby's letters are written into it here, and AcceptChanges then
            ' makes them the baseline. That way RejectChanges after each merge undoes only the
            ' per-letter recipient and result text.
            If Me.RTFMode = False Then
                Dim SignatureInfo As DataRow

                ' Assumes table 2 holds at least one row.
                SignatureInfo = data.Tables.Item(TBL_BABY_INFO).Rows(0)
                FillInCoordinatorSignatureInfo(SignatureInfo)
                FillInFieldValuesIfContainedInLetterData(data.Tables(TBL_RISK_INDICATORS), SignatureInfo, RISK_COLUMNS)
                FillInFieldValuesIfContainedInLetterData(data.Tables(TBL_HEADER), SignatureInfo, HEADER_INFO_COLUMNS)
                FillInFieldValuesIfContainedInLetterData(data.Tables(TBL_EI_PROGRAM), SignatureInfo, EI_PROGRAM_INFO_COLUMNS)

                ' The grid is built only when the degree-of-loss table has rows and more than
                ' one column, and the procedure left Disposition_Grid null.
                If data.Tables(TBL_DEGREE_OF_LOSS).Rows.Count > 0 AndAlso data.Tables(TBL_DEGREE_OF_LOSS).Columns.Count > 1 AndAlso _
                        SignatureInfo.IsNull("Disposition_Grid") Then

                    SignatureInfo("Disposition_Grid") = TabGridFromTable(data.Tables(TBL_DEGREE_OF_LOSS))
                End If

                data.Tables.Item(TBL_BABY_INFO).AcceptChanges()
            Else
                'RTF
                FillInCoordinatorSignatureInfoRTF(data.Tables(TBL_HOSPITAL_INFO))
            End If

            Dim i As Integer

            For i = 0 To data.Tables(TBL_TEMPLATES).Rows.Count - 1

                Dim contact_id As Guid
                Dim letter_id As Guid
                Dim language_code As Guid

                ' A null contact or language becomes Guid.Empty here and is written back as
                ' DBNull below.
                If data.Tables(TBL_TEMPLATES).Rows(i)("contact_id") Is DBNull.Value Then
                    contact_id = Guid.Empty
                Else
                    contact_id = New Guid(data.Tables(TBL_TEMPLATES).Rows(i)("contact_id").ToString)
                End If
                If data.Tables(TBL_TEMPLATES).Rows(i)("preferred_lang_code") Is DBNull.Value Then
                    language_code = Guid.Empty
                Else
                    language_code = New Guid(data.Tables(TBL_TEMPLATES).Rows(i)("preferred_lang_code").ToString)
                End If

                If Me.RTFMode = False Then
                    Me.ProcessLetterDataForMailMerge(data, data.Tables(TBL_TEMPLATES).Rows(i)("letter_id"), language_code)
                End If

                Dim strErrors As String = String.Empty

                Dim notification_id As Guid = Guid.Empty
                Dim letter_copy_file_message As String = String.Empty

                If ExistingLetterCopyIDs <> "" Then
                    ' Loads the existing row for this letter before ModifyRow changes it.
                    dsLetterCopy.Fill(Common.Hash("Letter_Copy_id", New Guid(letter_copy_strings(i))))
                End If
                Try

                    If ExistingLetterCopyIDs = "" Then

                        notification_id = BaseDataSet.GetNextGuid(m_ConnectionString)
                        dsLetterCopy.AddRow("Letter_Copy", Common.Hash( _
                                    "Letter_Copy_id", notification_id, _
                                    "Letter_Copy_contact_id", IIf(contact_id.Equals(Guid.Empty), DBNull.Value, contact_id), _
                                    "Letter_Copy_language_code", IIf(language_code.Equals(Guid.Empty), DBNull.Value, language_code), _
                                    "Letter_Copy_baby_id", BabyID, _
                                    "Letter_Copy_letter_id", New Guid(letter_strings(i)), _
                                    "Letter_Copy_archive_file", Me.filePath, _
                                    "Letter_Copy_generated_on", DateTime.Now, _
                                   "facility_id", FacilityID, _
                                "manual_request", "N"))

                    Else
                        notification_id = New Guid(letter_copy_strings(i))
                        dsLetterCopy.ModifyRow(notification_id, "Letter_Copy", Common.Hash( _
                                    "Letter_Copy_contact_id", IIf(contact_id.Equals(Guid.Empty), DBNull.Value, contact_id), _
                                    "Letter_Copy_language_code", IIf(language_code.Equals(Guid.Empty), DBNull.Value, language_code), _
                                    "Letter_Copy_archive_file", Me.filePath, _
                                    "Letter_Copy_generated_on", DateTime.Now))

                    End If
                Catch ex As Exception
                    Throw New HiTrackException("Could not add row to Letter_Copy table - either HI*TRACK lost the connection with your database, or the data was invalid." & Environment.NewLine & "Error:" & ex.Message)
                End Try

                ' The Letter_Copy row is saved before its file is written. If the file write
                ' then fails, the row stays saved with its new generated_on.
                dsLetterCopy.Update("Letter_Copy")

                Dim letter_template_file_data As Byte() = data.Tables(TBL_TEMPLATES).Rows(i)("letter_template_file")


                If Me.RTFMode = True Then

                    'RTF
                    Dim template_description As String = System.Text.Encoding.Default.GetString(letter_template_file_data)

                    ' The template id comes from table 0 and the letter id from table 9 at the
                    ' same index, so both tables must list the letters in the same order.
                    template_description = ReplaceMergeFieldsWithValues(data, template_description, data.Tables(TBL_TEMPLATES).Rows(i)("id"), New Guid(data.Tables(TBL_HEADER_TYPE).Rows(i)("letter_id").ToString), language_code)

                    Me.letter = New RTFGen
                    Me.letter.addText(template_description)

                    If writeLetterRTFDataToDatabase(notification_id, Me.letter.ToString, strErrors) = False Then
                        Throw New HiTrackException("Could not add row to Letter_Copy_File table - either HI*TRACK lost the connection with your database, or the data was invalid. " & Environment.NewLine & "Error:" & strErrors)
                    End If

                    ' Dropping the object lets MergeRTFDataToFile create a fresh one.
                    Me.letter = Nothing

                Else

                    'ASPOSE
                    Dim letter_template_file_stream As New System.IO.MemoryStream(letter_template_file_data, True)
                    Dim letter_document As New Aspose.Words.Document(letter_template_file_stream)

                    letter_document.MailMerge.Execute(data.Tables(TBL_BABY_INFO))
                    letter_template_file_stream.Close()
                    ' Restores the recipient addresses and screening results set for this
                    ' letter to the accepted baseline, so the next letter starts from
                    ' untranslated results.
                    data.Tables(TBL_BABY_INFO).RejectChanges()

                    If writeLetterDataToDatabase(notification_id, letter_document, strErrors) = False Then
                        Throw New HiTrackException("Could not add row to Letter_Copy_File table - either HI*TRACK lost the connection with your database, or the data was invalid. " & Environment.NewLine & "Error:" & strErrors)
                    End If

                End If
            Next

        End If

        ' Counts the template rows returned, which can differ from the number of ids passed
        ' in.
        Return data.Tables(TBL_TEMPLATES).Rows.Count

    End Function

    'Extension for merge fields
    Private Sub ProcessLetterDataForMailMerge(ByRef LetterData As DataSet, ByVal Letter_ID As Guid, ByVal Language As Guid)
        ' Sets Recipient_Address and Contact_Address on the baby row according to the contact
        ' role the letter is for (taken from table 9), then replaces the raw screening results
        ' with translated text. Roles other than the three checked leave both columns as they
        ' were. Nothing happens when table 2 is empty.
        Dim Potential_recipient As DataRow
        Dim contact_role_recipient As DataRow


        If LetterData.Tables(TBL_BABY_INFO).Rows.Count > 0 Then

            Potential_recipient = LetterData.Tables(TBL_BABY_INFO).Rows(0)
            ' Select(...)(0) throws if table 9 has no row for this letter.
            contact_role_recipient = LetterData.Tables(TBL_HEADER_TYPE).Select("letter_id='" & Letter_ID.ToString() & "'")(0)

            Dim Letter_Recipient_Type As New Guid(contact_role_recipient("contact_role_type").ToString)
            Dim gidPCVPCP As New Guid("CAAABBBB-FA1C-4398-9230-045D3CE59657")
            If Letter_Recipient_Type.Equals(gidPCVPCP) Then

                ' The PC is the recipient, so its address goes in without a phone and no
                ' separate contact block is shown.
                Potential_recipient("Recipient_Address") = GetPCInfoForHeader(LetterData, False, False)
                Potential_recipient("Contact_Address") = DBNull.Value

            Else

                Dim gidPCP As New Guid("CAAABBBB-FA1C-4398-9230-045D3CE59645")
                'Primary Care Provider

                If Letter_Recipient_Type.Equals(gidPCP) Then
                    Potential_recipient("Recipient_Address") = GetPCPInfoForHeader(LetterData)
                    ' The physician gets the recipient block, and the PC follows as the
                    ' contact with a phone number. The PC block is cut down to the name when
                    ' IncludePCInfoOnLetters is off.
                    Potential_recipient("Contact_Address") = GetPCInfoForHeader(LetterData, True, True)
                Else
                    Dim gidEIRF As New Guid("CAAABBBB-FA1C-4398-9230-045D3CE59648")
                    'Early Intervention Referral Source

                    If Letter_Recipient_Type.Equals(gidEIRF) Then
                        Potential_recipient("Recipient_Address") = GetEIinfoForHeader(LetterData)
                        Potential_recipient("Contact_Address") = GetPCInfoForHeader(LetterData, True, True)
                    End If
                End If
            End If

            Dim strColumn As String = ""
            Dim strConvertedText As String = ""
            For Each strColumn In SCREENING_RESULT_COLUMNS
                If Potential_recipient.IsNull(strColumn) = False Then
                    strConvertedText = ScreeningResultText(LetterData, Potential_recipient, strColumn, Language)
                    Potential_recipient(strColumn) = strConvertedText
                End If
            Next
        End If
    End Sub


    ''' <summary>
    ''' Copies the named columns from the first row only. An empty source table leaves the baby
    ''' row untouched, and a column missing on either side throws.
    ''' </summary>
    Private Sub FillInFieldValuesIfContainedInLetterData(ByRef letter_data_table As DataTable, ByRef baby_row As DataRow, ByRef columns As String())
        If letter_data_table.Rows.Count > 0 Then
            Dim col As String
            For Each col In columns
                baby_row(col) = letter_data_table.Rows(0)(col)
            Next
        End If
    End Sub

    'Since the Name,Phone of the Coordinator is not part of a list.  
    Private Sub FillInCoordinatorSignatureInfo(ByRef baby_row As DataRow)
        baby_row("Hospital_Coordinator") = Me.mstrSignatureOneName
        baby_row("Hospital_Address") = Me.mstrSignatureOneAddress
        baby_row("Hospital_Phone") = Me.mstrSignatureOnePhone
        baby_row("Hospital_Coordinator2") = Me.mstrSignatureTwoName
        baby_row("Hospital_Address2") = Me.mstrSignatureTwoAddress
        baby_row("Hospital_Phone2") = Me.mstrSignatureTwoPhone
    End Sub

    'Since the Name,Phone of the Coordinator is not part of a list.
    Private Sub FillInCoordinatorSignatureInfoRTF(ByRef FooterTable As DataTable)
        Dim brRow As DataRow = FooterTable.Rows(0)

        brRow("Hospital_Coordinator") = Me.mstrSignatureOneName
        brRow("Hospital_Address") = Me.mstrSignatureOneAddress
        brRow("Hospital_Phone") = Me.mstrSignatureOnePhone

    End Sub

    'Prepare data in the screening report table for 'pasting' into a custom text field
    'on a letter made from a template.
    Private Function TabGridFromTable(ByRef t As DataTable) As String
        Dim c As DataColumn
        Dim r As DataRow
        Dim s As Object
        Dim temp As String = ""
        For Each c In t.Columns
            temp += c.ColumnName.Replace("_", " ") & vbTab
        Next
        temp += Environment.NewLine
        For Each r In t.Rows
            Dim items As Object() = r.ItemArray
            Dim i As Integer
            For i = 0 To items.Length - 1
                s = items(i)
                temp += s.ToString() & vbTab
            Next
            temp += Environment.NewLine
        Next
        Return temp
    End Function

    'This function turns headers and footers into blank rows which must be regenerated
    Private Sub ResetLetterTextsForLettersInqueue(ByVal facilityid As Guid, ByVal letter_id As Guid)
        ' Deletes the stored files and clears generated_on for this facility's queued letters
        ' (inqueue 'Y', ht35_pkey null) whose baby belongs to the facility or group, so they
        ' are generated again. Guid.Empty for letter_id means every letter. Both statements
        ' run in one batch with the same filter, and the two filters must stay identical so
        ' the same rows lose both their file and their date.
        If dcConnection.ValidateConnection(False) = False Then
            Throw New HiTrackException("Could not validate database connection.  Please restart HI*TRACK, log back in, and try this operation again.")
        End If

        Dim ls_SQL As String = "DELETE dbo.Letter_Copy_File " & _
        "FROM dbo.Letter_Copy_File " & _
        "INNER JOIN dbo.Letter_Copy on dbo.Letter_Copy.id = dbo.Letter_Copy_File.id " & _
        "inner join dbo.vwPartyInFacilityOrGroup ON dbo.Letter_Copy.baby_id = dbo.vwPartyInFacilityOrGroup.party_id  " & _
         "where letter_copy.facility_id='" & facilityid.ToString & "' and dbo.vwPartyInFacilityOrGroup.g_or_f_id = '" & facilityid.ToString & _
        "' and inqueue = 'Y' and ht35_pkey is null "

        If letter_id.Equals(Guid.Empty) = False Then
            ls_SQL = ls_SQL & " and letter_copy.letter_id = '" & letter_id.ToString & "'"
        End If

        ls_SQL = ls_SQL & _
         " update letter_copy set generated_on = null " & _
         "FROM dbo.Letter_Copy " & _
         "INNER JOIN dbo.vwPartyInFacilityOrGroup ON dbo.Letter_Copy.baby_id = dbo.vwPartyInFacilityOrGroup.party_id  " & _
         "where letter_copy.facility_id='" & facilityid.ToString & "' and dbo.vwPartyInFacilityOrGroup.g_or_f_id = '" & facilityid.ToString & _
         "' and inqueue = 'Y' and ht35_pkey is null "

        If letter_id.Equals(Guid.Empty) = False Then
            ls_SQL = ls_SQL & " and letter_copy.letter_id = '" & letter_id.ToString & "'"
        End If

        dcConnection.ExecuteNonQuery(ls_SQL)

    End Sub


    Public Function RequestLetters(ByVal BabyID As Guid, ByVal FacilityID As Guid, ByVal LetterIDs As String, ByVal transition_type As TransitionType) As Integer
        'adds requested letter to the Letter_Copy table

        Dim letter_strings() As String = LetterIDs.Split(",")

        ' Adds one pending Letter_Copy row per id in the comma-separated list, with
        ' generated_on null and manual_request 'Y'. Rows are saved in a single Update after
        ' the loop, so a failure inside the loop saves none of them. Returns how many rows
        ' were added.
        Dim i As Short
        Dim dsLetterCopy As New LetterCopyDataSet(m_ConnectionString)
        dsLetterCopy.SetSessionVariables(m_Current_User_Name, m_DB_timeout)
        Dim new_letters_added_count As Integer = 0
        Dim manual_request As Boolean = False
        Dim manual_request_flag As String = "N"
        For i = 0 To letter_strings.Length - 1
            Dim notification_id As Guid = Guid.Empty
            Try
                Select Case transition_type
                    Case TransitionType.AutoTransition, TransitionType.TrackingStatusChange
                        manual_request = dsLetterCopy.LetterExistsForBaby(BabyID, New Guid(letter_strings(i)), FacilityID)
                        manual_request_flag = "N"
                        ' Automatic and status-change transitions are refused. The throw is
                        ' caught below and rethrown as HiTrackException, so such a call never
                        ' adds a row.
                        Throw New Exception("Letter Should not get requested in this manner.")
                    Case Else
                        manual_request = False
                        manual_request_flag = "Y"
                End Select

                If manual_request = False Then
                    notification_id = BaseDataSet.GetNextGuid(m_ConnectionString)
                    dsLetterCopy.AddRow("Letter_Copy", Common.Hash( _
                                "Letter_Copy_id", notification_id, _
                                "Letter_Copy_contact_id", DBNull.Value, _
                                "Letter_Copy_language_code", DBNull.Value, _
                                "Letter_Copy_baby_id", BabyID, _
                                "Letter_Copy_letter_id", New Guid(letter_strings(i)), _
                                "Letter_Copy_archive_file", Me.filePath, _
                                "Letter_Copy_generated_on", DBNull.Value, _
                               "facility_id", FacilityID, _
                              "manual_request", manual_request_flag, _
                              "Letter_Copy_change_user_id", m_Current_User_Name))
                    new_letters_added_count += 1
                End If
            Catch ex As Exception
                Throw New HiTrackException("Could not add row to Letter_Copy table - either HI*TRACK lost the connection with your database, or the data was invalid." & Environment.NewLine & "Error:" & ex.Message)
            End Try
        Next
        Try
            dsLetterCopy.Update("Letter_Copy")
            Return new_letters_added_count
        Catch ex As Exception
            Throw New HiTrackException("Could not commit new row to Letter_Copy table - either HI*TRACK lost the connection with your database, or the data was invalid." & Environment.NewLine & "Error:" & ex.Message)
        End Try
    End Function

#End Region

#End Region

#Region " Generate Letters "
    ''' <summary>
    ''' Raised only when RaiseEvents is True. LetterTextGenerated reports letters generated so
    ''' far against the number of queue rows, and the first can stay below the total when
    ''' letters are held back for later printing.
    ''' </summary>
    Public Event LetterTextGenerated(ByVal i As Long, ByVal total As Long)
    Public Event LetterRTFMerged(ByVal i As Long, ByVal total As Long)
    Public RaiseEvents As Boolean = False

    Function GenerateLetterTextForQueue(ByVal FacilityID As Guid, ByVal OptionalBabyId As Guid, ByVal LetterIDsToPrintLater As Collections.Hashtable) As Long
        ' Generates text for every queued letter of the facility, or for one baby when
        ' OptionalBabyId is set, calling GenerateLettersForBaby once per baby with that baby's
        ' ids joined by commas. Letter copy ids found in LetterIDsToPrintLater are skipped and
        ' removed from that caller-owned table, so reusing the same table skips nothing the
        ' second time. Returns the total letters generated, or 0 when the queue is empty.
        If dcConnection.ValidateConnection(False) = False Then
            Throw New HiTrackException("Could not validate database connection.  Please restart HI*TRACK, log back in, and try this operation again.")
        End If

        'Loads pending letters for all babies in Queue from proc (Only one method mode for this one)
        Dim dsLettersToGenerate As New DataSet
        Dim lngLettersGenerated As Long = 0
        Dim i As Short
        Dim letter_ids As String
        Dim letter_copy_ids As String
        Dim current_baby_d As Guid
        Dim dataTable As DataTable
        Dim Letters_Inqueue_SQL As String = "procLettersToGenerate '" & FacilityID.ToString & "'"
        Dim drsLetters() As DataRow
        Dim dr As DataRow
        Dim temp_FacilityID As Guid

        If OptionalBabyId.Equals(Guid.Empty) = False Then
            Letters_Inqueue_SQL = Letters_Inqueue_SQL & ",'" & OptionalBabyId.ToString & "'"
        Else
            ' Guid.Empty sends null as the baby argument.
            Letters_Inqueue_SQL = Letters_Inqueue_SQL & ",null"
        End If
        dcConnection.Fill(Letters_Inqueue_SQL, dsLettersToGenerate)

        letter_ids = ""
        letter_copy_ids = ""

        If dsLettersToGenerate.Tables.Count = 0 Then
            Throw New IllegalParameterException("Pending Letters returned 0 Tables.")
        End If


        dataTable = dsLettersToGenerate.Tables(0)
        Dim total_records As Long = dataTable.Rows.Count()

        Dim baby_ids As New Collection
        If dataTable.Rows.Count > 0 Then
            For Each dr In dataTable.Rows

                ' Collection keys are the baby id strings. Checking first avoids the
                ' duplicate-key error from Add and keeps one entry per baby, in first-seen
                ' order.
                If baby_ids.Contains(dr("baby_Id").ToString) = False Then
                    baby_ids.Add(dr("baby_id"), dr("baby_id").ToString)
                End If
            Next
        Else
            Return 0
        End If

        Dim Matches_Remvove_Criteria As Boolean = False

        For Each current_baby_d In baby_ids
            drsLetters = dataTable.Select("baby_Id='" & current_baby_d.ToString() & "'")
            For i = 0 To drsLetters.Length() - 1
                If LetterIDsToPrintLater.Count > 0 Then
                    If LetterIDsToPrintLater.Contains(drsLetters(i)("id")) Then
                        LetterIDsToPrintLater.Remove(drsLetters(i)("id"))
                        Matches_Remvove_Criteria = True
                    Else
                        Matches_Remvove_Criteria = False
                    End If
                Else
                    Matches_Remvove_Criteria = False
                End If

                If Matches_Remvove_Criteria = False Then

                    ' letter_ids and letter_copy_ids grow in step, so index i of each refers
                    ' to the same queue row, as GenerateLettersForBaby expects.
                    If letter_ids <> "" Then letter_ids = letter_ids & ","
                    If letter_copy_ids <> "" Then letter_copy_ids = letter_copy_ids & ","

                    letter_ids = letter_ids & drsLetters(i)("letter_id").ToString
                    letter_copy_ids = letter_copy_ids & drsLetters(i)("id").ToString
                    temp_FacilityID = FacilityID
                End If
            Next
            lngLettersGenerated = lngLettersGenerated + Me.GenerateLettersForBaby(temp_FacilityID, current_baby_d, letter_ids, letter_copy_ids)

            If Me.RaiseEvents Then
                RaiseEvent LetterTextGenerated(lngLettersGenerated, total_records)
            End If
            letter_ids = ""
            letter_copy_ids = ""
            temp_FacilityID = Guid.Empty
        Next

        Return lngLettersGenerated
    End Function

    Private Function IsScreeningResultField(ByVal query_label As String) As Boolean
        Dim tmpString As String

        For Each tmpString In Me.SCREENING_RESULT_COLUMNS
            If tmpString = query_label Then
                Return True
            End If
        Next

        Return False

    End Function

    Private Function TranslatedResultText(ByRef dsLetterData As DataSet, ByVal result_code As Guid, ByVal lang_code As Guid) As String
        ' Exactly one row per result and language is expected. No match, or more than one,
        ' falls back to English. English must also have exactly one row, or this throws. RTF
        ' mode reads the RTF column instead of the plain one.
        Dim dtTranslations As DataTable
        dtTranslations = dsLetterData.Tables(TBL_RESULT_TRANSLATIONS)
        If dtTranslations Is Nothing Then
            Throw New DBNonExistantRowException("Letter Gen: Result Translations Missing!")
        End If
        ' An empty language code means English.
        If lang_code.Equals(Guid.Empty) Then
            lang_code = New Guid("CCCCBBBB-FA1C-4398-9230-045D3CE59600") ' english is the 'default' language
        End If

        Dim drTranslated() As DataRow
        drTranslated = dtTranslations.Select("TestResultCode='" & result_code.ToString & "' and WorldLanguageCode='" & lang_code.ToString & "'")

        If drTranslated.Length = 1 Then
            If Me.RTFMode = False Then
                Return CStr(drTranslated(0)("TranslatedDescription"))
            Else
                Return CStr(drTranslated(0)("TranslatedDescriptionRTF"))
            End If
        Else
            ' missing result translation - try with English as the alternate language
            drTranslated = dtTranslations.Select("TestResultCode='" & result_code.ToString & "' and WorldLanguageCode='CCCCBBBB-FA1C-4398-9230-045D3CE59600'")
            If drTranslated.Length = 1 Then
                If Me.RTFMode = False Then
                    Return CStr(drTranslated(0)("TranslatedDescription"))
                Else
                    Return CStr(drTranslated(0)("TranslatedDescriptionRTF"))
                End If
            Else
                Throw New DBNonExistantRowException("Letter Gen: English Result Translations Missing!")
            End If
        End If
    End Function

    Private Function ScreeningResultText(ByRef letter_dataset As DataSet, ByRef letter_data_row As DataRow, ByVal result_columnname As String, ByVal language_code As Guid) As String
        ' Stored results have the form "result code|translation code|note". The output is the
        ' note, the code, then the translated text: "R1|g|N" becomes "N R1 " followed by the
        ' translation for g. Values with fewer than three parts are returned unchanged, parts
        ' after the third are ignored, and the second part must parse as a GUID.
        Dim full_translated_result As String = ""
        'Result Code|Translation Code|Result Note
        If letter_data_row.IsNull(result_columnname) = False Then
            Dim hl_data As String = letter_data_row(result_columnname).ToString()
            Dim str() As String = hl_data.Split(New [Char]() {"|"c})
            If str.Length > 2 Then  'true if valid result structure
                full_translated_result = str(2) & " " & str(0) & " " & TranslatedResultText(letter_dataset, New Guid(str(1)), language_code)
            Else
                full_translated_result = CStr(letter_data_row(result_columnname))
            End If
        End If
        Return full_translated_result
    End Function

    ''' <summary>
    ''' Refills an existing Letter_Copy row that has no file, using the facility stored on that
    ''' row. Returns True when at least one template row was generated.
    ''' </summary>
    Private Function GenerateMissingLetterText(ByVal LetterCopyID As Guid) As Boolean
        'Reads missing row, generates letter text for it

        Dim dsRequestedLetter As New LetterCopyDataSet(m_ConnectionString)
        dsRequestedLetter.SetSessionVariables(m_Current_User_Name, m_DB_timeout)
        dsRequestedLetter.Fill(Common.Hash("Letter_Copy_id", LetterCopyID))

        If dsRequestedLetter.Tables("Letter_Copy").Rows.Count = 0 Then
            Throw New DBNonExistantRowException("The LetterCopy: id=" & LetterCopyID.ToString & " does not exist.")
        End If

        Dim dr As DataRow
        dr = dsRequestedLetter.Tables("Letter_Copy").Rows(0)

        Dim facilityid As Object
        facilityid = dr("facility_id")

        If GenerateLettersForBaby(facilityid, dr("Letter_Copy_baby_id"), dr("Letter_Copy_letter_id").ToString, LetterCopyID.ToString) > 0 Then
            Return True
        Else
            Return False
        End If

    End Function


    ''' <summary>
    ''' Stores a pending Letter_Copy row under the caller's id, with no file and no generation
    ''' date, and returns that id.
    ''' </summary>
    Function AddEmptyLetterCopy(ByVal Letter_Copy_ID As Guid, ByVal baby_id As Guid, ByVal letter_id As Guid, ByVal facility_id As Guid, ByVal contact_id_optional As String) As Guid
        Dim letter_copy_contact_id As Object

        Dim dsRequestedLetter As New LetterCopyDataSet(m_ConnectionString)
        dsRequestedLetter.SetSessionVariables(m_Current_User_Name, m_DB_timeout)

        Dim drNewLetterCopy As DataRow = dsRequestedLetter.Tables("Letter_Copy").NewRow
        ' An empty string or the HTML non-breaking-space entity both mean no contact.
        If contact_id_optional = "" OrElse contact_id_optional = "&nbsp;" Then
            letter_copy_contact_id = DBNull.Value
        Else
            letter_copy_contact_id = New Guid(contact_id_optional)
        End If

        dsRequestedLetter.AddRow("Letter_Copy", Common.Hash( _
                    "Letter_Copy_id", Letter_Copy_ID, _
                    "Letter_Copy_contact_id", letter_copy_contact_id, _
                    "Letter_Copy_language_code", DBNull.Value, _
                    "Letter_Copy_baby_id", baby_id, _
                    "Letter_Copy_letter_id", letter_id, _
                    "Letter_Copy_archive_file", DBNull.Value, _
                    "Letter_Copy_generated_on", DBNull.Value, _
                    "facility_id", facility_id, _
                    "manual_request", DBNull.Value, _
                    "letter_id", letter_id, _
                    "Letter_Copy_change_user_id", m_Current_User_Name))

        dsRequestedLetter.Update()

        Return Letter_Copy_ID

    End Function

    ''' <summary>
    ''' Copies a letter copy row under a new id, with generated_on set to ArchiveDate and
    ''' manual_request 'Y'. If a stored file exists it is copied in its own format; otherwise
    ''' text is generated for the new row using Current_FacilityID_if_text_Missing rather than
    ''' the row's own facility.
    ''' </summary>
    Function AddResendLetter(ByVal LetterCopyID As Guid, ByVal ArchiveDate As Date, ByVal Current_FacilityID_if_text_Missing As Guid) As Guid
        Dim dsRequestedLetter As New LetterCopyDataSet(m_ConnectionString)
        dsRequestedLetter.SetSessionVariables(m_Current_User_Name, m_DB_timeout)
        dsRequestedLetter.Fill(Common.Hash("Letter_Copy_id", LetterCopyID))

        If dsRequestedLetter.Tables("Letter_Copy").Rows.Count = 0 Then
            Throw New DBNonExistantRowException("The LetterCopy: id=" & LetterCopyID.ToString & " does not exist.")
        End If

        Dim bytLetterData As Object
        Dim intDataType As Integer
        Dim strErrors As String
        ' The archive is read before the new row is added, so the copy takes the original
        ' row's file.
        bytLetterData = RetrieveArchivedLetterData(LetterCopyID, intDataType)
        Dim dr As DataRow
        dr = dsRequestedLetter.Tables("Letter_Copy").Rows(0)
        Dim facilityid As Object
        facilityid = dr("facility_id")
        Dim NewID As Guid = BaseDataSet.GetNextGuid(m_ConnectionString)

        dsRequestedLetter.AddRow("Letter_Copy", Common.Hash( _
                    "Letter_Copy_id", NewID, _
                    "Letter_Copy_contact_id", dr("Letter_Copy_contact_id"), _
                    "Letter_Copy_language_code", dr("Letter_Copy_language_code"), _
                    "Letter_Copy_baby_id", dr("Letter_Copy_baby_id"), _
                    "Letter_Copy_letter_id", dr("Letter_Copy_letter_id"), _
                    "Letter_Copy_archive_file", dr("Letter_Copy_archive_file"), _
                    "Letter_Copy_generated_on", ArchiveDate, _
                    "facility_id", facilityid, _
               "manual_request", "Y"))

        dsRequestedLetter.Update()

        If bytLetterData.Equals(DBNull.Value) Then
            'If that particular data set was to have text generated for it (deleted from Queue) Generate text for that ID.
            Dim iHowMany As Integer = GenerateLettersForBaby(Current_FacilityID_if_text_Missing, dr("Letter_Copy_baby_id"), dr("Letter_Copy_letter_id").ToString, NewID.ToString)
        Else
            strErrors = String.Empty
            Select Case intDataType
                Case 1
                    If writeLetterRTFDataToDatabase(NewID, bytLetterData.ToString(), strErrors) = False Then
                        Throw New HiTrackException("Could not add row to Letter_Copy_File table - either HI*TRACK lost the connection with your database, or the data was invalid. " & Environment.NewLine & "Error:" & strErrors)
                    End If
                Case 2
                    If writeLetterDataToDatabase(NewID, bytLetterData, strErrors) = False Then
                        Throw New HiTrackException("Could not add row to Letter_Copy_File table - either HI*TRACK lost the connection with your database, or the data was invalid. " & Environment.NewLine & "Error:" & strErrors)
                    End If
            End Select
        End If

        Return NewID
    End Function

    ''' <summary>
    ''' Saves and clears the class-level dsLetterCopy, not the local datasets the other methods
    ''' create.
    ''' </summary>
    Public Sub UpdateResendLetter()
        'update and clear
        dsLetterCopy.Update()
        dsLetterCopy.Clear()
    End Sub

    Function RetrieveArchivedLetterData(ByVal LetterCopyID As Guid, ByRef data_format As Integer) As Object
        'Returns the archive data or simply DBNull if no data exists for this letter.  The return object is either a string (Rich Text Format)
        'or a Aspose.Words.Document object (MS Word Format)

        Dim d As New DataSet
        ' data_format is set only when a file exists; on DBNull it keeps the caller's previous
        ' value.
        If dcConnection.ValidateConnection(False) = False Then
            Throw New Exceptions.SQLException("Couldn't validate database connection." & System.Environment.NewLine & "Please restart HI*TRACK and try this operation again.")
        End If
        dcConnection.Fill("exec procLetterCopyFileRetrieve '" & LetterCopyID.ToString & "'", d)

        ' No table or no row means the letter has no file yet.
        If d.Tables.Count < 1 OrElse d.Tables(0).Rows.Count < 1 Then
            ' Ok - specified letter does not have a file (yet)
            Return DBNull.Value
        End If

        Dim bytReturnData As Byte()
        bytReturnData = CType(d.Tables(0).Rows(0)("letter_data"), Byte())

        'assuming a txt if these values are missing
        If d.Tables(0).Rows(0).IsNull("data_format") OrElse d.Tables(0).Rows(0)("data_format") = 1 Then
            data_format = 1
            Return System.Text.Encoding.Default.GetString(bytReturnData)
        Else
            If (d.Tables(0).Rows(0)("data_format") = 2) Then
                data_format = 2
                Dim letter_data_stream As System.IO.Stream = New System.IO.MemoryStream(bytReturnData, True)
                Dim letter_data_doc As New Aspose.Words.Document(letter_data_stream)
                Return letter_data_doc
            Else
                data_format = 1
                Return System.Text.Encoding.Default.GetString(bytReturnData)
            End If
        End If
    End Function

#End Region

#Region " Pending Letter Acknowledgement "

    Function LetterHistory(ByVal party_type As String, ByVal party_id As Guid, ByVal start_date As Date, ByVal end_date As Date) As DataSet
        Dim parameters As SqlParameterCollection
        parameters = dcConnection.ParameterCollection

        parameters.Clear()

        parameters.Add(New SqlParameter("@party_type", SqlDbType.VarChar, 1)).Value = party_type
        parameters.Add(New SqlParameter("@party_id", SqlDbType.UniqueIdentifier, 16)).Value = party_id
        parameters.Add(New SqlParameter("@start_date", SqlDbType.DateTime, 8))
        parameters.Add(New SqlParameter("@end_date", SqlDbType.DateTime, 8))

        ' The sentinel date sends NULL and leaves that end of the range open. The start is cut
        ' to midnight and the end extended to 23:59:59, so both whole days are included.
        If start_date = New Date(1000, 1, 1, 0, 0, 0) Then
            parameters.Item("@start_date").Value = Convert.DBNull
        Else
            parameters.Item("@start_date").Value = New Date(start_date.Year, start_date.Month, start_date.Day, 0, 0, 0)
        End If
        If end_date = New Date(1000, 1, 1, 0, 0, 0) Then
            parameters.Item("@end_date").Value = Convert.DBNull
        Else
            parameters.Item("@end_date").Value = New Date(end_date.Year, end_date.Month, end_date.Day, 23, 59, 59)
        End If

        Dim ds As New DataSet
        dcConnection.Fill_StoredProcedure("procLetterHistory", ds, "Letter_History")

        Return ds

    End Function

    Function PendingLetters(ByVal party_type As Char, ByVal party_id As Guid, ByVal letter_facility_id As Guid, ByRef ei_program_letters_pending As Boolean, ByRef other_facility_letters As Integer, ByRef start_date As Date, ByVal startdate_override As Date) As DataSet
        'letter_facility_id is for optimization
        other_facility_letters = 0 'reset and lazy load later
        ' Fills and returns the shared PendingLettersDataSet1, which is cleared on the next
        ' call and by SetUsageFacility, so callers must not hold it across calls. party_type
        ' "F" lists the whole facility; any other value lists the one baby.
        ' other_facility_letters and start_date change only when the procedure returns a
        ' second table with a row; otherwise start_date keeps the value passed in.
        PendingLettersDataSet1.Clear()

        Dim ht As New Hashtable

        If CStr(party_type) = "F" Then
            ht.Add("baby_id", DBNull.Value)
            ht.Add("facility_id", letter_facility_id)
        Else
            ht.Add("baby_id", party_id)
            ht.Add("facility_id", letter_facility_id)
        End If

        If mAllowRegenerationOfOtherFacilityLetters Then
            ht.Add("allow_regen", "Y")
        Else
            ht.Add("allow_regen", "N")
        End If


        ' The sentinel date means no override and is sent as NULL.
        If startdate_override.Equals(New Date(1900, 1, 1)) Then
            ht.Add("override_startdate", DBNull.Value)
        Else
            ht.Add("override_startdate", startdate_override)
        End If

        If mGenerateForIPBabies Then
            ht.Add("include_ip", "Y")
        Else
            ht.Add("include_ip", "N")
        End If


        PendingLettersDataSet1.Fill(ht)

        'Indicate whether there are pending EI program letters
        If PendingLettersDataSet1.procPendingLetters.Select("letter_id='CCCCCCCC-FA1C-4398-9230-045D3CE59820'").Length > 0 Then
            ei_program_letters_pending = True
        Else
            ei_program_letters_pending = False
        End If

        'retrieve totals from the dataset's second table
        If PendingLettersDataSet1.Tables.Count > 1 AndAlso PendingLettersDataSet1.Tables(1).Rows.Count > 0 Then
            If Not PendingLettersDataSet1.Tables(1).Rows(0).IsNull("other_facility_letters") Then
                other_facility_letters = CInt(PendingLettersDataSet1.Tables(1).Rows(0)("other_facility_letters"))
            Else
                other_facility_letters = 0
            End If
            If Not PendingLettersDataSet1.Tables(1).Rows(0).IsNull("pulled_date") Then
                start_date = CDate(PendingLettersDataSet1.Tables(1).Rows(0)("pulled_date"))
            Else
                ' A null pulled_date comes back as the same sentinel date used for
                ' startdate_override.
                start_date = New Date(1900, 1, 1)
            End If
        End If


        Return PendingLettersDataSet1

    End Function
    Function UpdateLastLetterBatchDate(ByVal facility_id As Guid, ByVal printed_on_optional As DateTime) As Boolean
        Return PendingLettersDataSet1.UpdateLastLetterBatchDate(facility_id, Me.m_Current_User_Name, printed_on_optional)
    End Function


    Sub PendingLetterStateChange(ByVal LetterCopyID As Guid, ByVal isPrinted As String)
        PendingLettersDataSet1.PendingLetterStateChange(LetterCopyID, isPrinted)
    End Sub

    Sub PendingLetterDelete(ByVal LetterCopyID As Guid)
        PendingLettersDataSet1.PendingLetterDelete(LetterCopyID)
    End Sub
#End Region

#Region " Select possible recipient for a letter "
    ''' <summary>
    ''' One connection object and one parameter collection serve every method. Each
    ''' stored-procedure call clears the collection first, so calls must not interleave.
    ''' </summary>
    Protected dcConnection As DatabaseConnection
    Function LetterRecipient(ByVal BabyID As Guid, ByVal LetterID As Guid, ByVal stateCode As Guid) As DataSet
        Dim LetterPotentialRecipients As New DataSet
        dcConnection.Fill("procLetterRecipients '" & BabyID.ToString & "', '" & LetterID.ToString & "', '" & stateCode.ToString & "'", LetterPotentialRecipients, "Person")
        If LetterPotentialRecipients.Tables("Person").Rows.Count > 0 Then
            Return LetterPotentialRecipients
        End If
        ' Returns Nothing, not an empty DataSet, when no recipient exists.
        Return Nothing
    End Function
#End Region

#Region " Baby Screen Order (State) Dependent Letter Types "

    'Returns the subset of letters that can be applied to a baby state given the facility_id
    'Do not fill any recipient information at this point
    Function LettersForBabyState(ByVal facility_id As Guid, ByVal BabyStateCode As Guid) As DataSet

        Dim dsLettersForBabyState As New LetterUsageDataset(m_ConnectionString)
        dsLettersForBabyState.SetSessionVariables(m_Current_User_Name, m_DB_timeout)

        dsLettersForBabyState.Fill(Common.Hash("facility_id", facility_id, "state_code", BabyStateCode), "Letter_Is_For_State_And_Baby_Role")

        'Returns the subset of letters that can be applied to a baby state given the facility_id
        Return dsLettersForBabyState

    End Function

#End Region

#Region " Card Sort "

    Function GetFacilityUsageDataSet() As LetterUsageDataset
        'bug fix - dataset load logic prevents proper data refresh
        If Not mdsFacilityLetters.Tables("LetterIsForStateAndBabyRole") Is Nothing Then
            mdsFacilityLetters.Tables.Remove("LetterIsForStateAndBabyRole")
        End If
        If Not mdsFacilityLetters.Tables("Letter_Is_For_State_And_Baby_Role") Is Nothing Then
            mdsFacilityLetters.Tables.Remove("Letter_Is_For_State_And_Baby_Role")
        End If

        Return mdsFacilityLetters
    End Function

#End Region

#Region " Letter Composer (was Template Generator) "

    Function GetLetterTypes(ByVal facility_id As Guid) As DataSet
        'Return all the letters that can be made custom
        Dim LetterTypes As New DataSet
        Dim parameters As SqlParameterCollection
        parameters = dcConnection.ParameterCollection

        parameters.Clear()

        parameters.Add(New SqlParameter("@facility_id", SqlDbType.UniqueIdentifier, 1)).Value = facility_id
        dcConnection.Fill_StoredProcedure("procLetterTypeSelect", LetterTypes, "Letter_Types")
        Return LetterTypes
    End Function

    Function GetOtherFacilityTemplates(ByVal this_facility_id As Guid, ByVal for_this_letter_id As Guid) As DataSet
        'Return the custom templates of the other facilities for this letter
        Dim OtherFacilities As New DataSet
        Dim parameters As SqlParameterCollection
        parameters = dcConnection.ParameterCollection

        parameters.Clear()

        ' Lists the templates for this letter held by other facilities and by facility groups,
        ' each labelled with name, language and change time.
        dcConnection.Fill(
            "SELECT dbo.Letter_Template_Custom.id, dbo.Party.party_name +' ' + dbo.World_language.description+ ' ' + ' (' + CONVERT(varchar(20), dbo.Letter_Template_Custom.change_datetime) + ')' AS Other_Letter_Template " & _
            "FROM dbo.Letter_Template_Custom INNER JOIN dbo.World_language on code = language_code INNER JOIN " & _
            "dbo.Party ON dbo.Letter_Template_Custom.for_facility_id = dbo.Party.id where letter_id = '" & for_this_letter_id.ToString & "' and for_facility_id !='" & this_facility_id.ToString & "' " & _
            "union " & _
            "SELECT dbo.Letter_Template_Custom.id, dbo.Facility_Group.description +' ' + dbo.World_language.description+ ' ' + ' (' + CONVERT(varchar(20), dbo.Letter_Template_Custom.change_datetime) + ')' AS Other_Letter_Template " & _
            "FROM dbo.Letter_Template_Custom INNER JOIN dbo.World_language on code = language_code INNER JOIN " & _
            "dbo.Facility_Group ON dbo.Letter_Template_Custom.for_facility_id = dbo.Facility_Group.id where letter_id = '" & for_this_letter_id.ToString & "' and for_facility_id !='" & this_facility_id.ToString & "'", OtherFacilities, "Other_Templates")

        Return OtherFacilities
    End Function

    Function CopyLetterTemplateForFacility(ByVal existing_letter_id_to_replace As Guid, ByVal existing_letter_id_to_copy As Guid, ByVal for_facility_id As Guid) As Boolean
        Dim new_id As Guid
        ' If a template is to be replaced and nothing gets deleted, the method returns False
        ' and copies nothing.
        If existing_letter_id_to_replace.Equals(Guid.Empty) = False Then
            If Me.DeleteCustomLetterTemplate(existing_letter_id_to_replace) = False Then
                Return False
            End If
        End If

        new_id = Guid.NewGuid
        ' The template bytes are copied unchanged, so the merge field positions copied next
        ' stay valid for the new id. The statements name the HiTrack_4 database explicitly,
        ' whatever catalog the connection string selects.
        dcConnection.ExecuteNonQuery("INSERT INTO [HiTrack_4].[dbo].[Letter_Template_Custom]([id], [letter_id], [language_code], [letter_template_file], [for_facility_id], [data_format] ) select '" & new_id.ToString & "',LTC.letter_id,LTC.language_code,LTC.letter_template_file,'" & for_facility_id.ToString & "',LTC.data_format from [HiTrack_4].[dbo].[Letter_Template_Custom] LTC where LTC.ID ='" & existing_letter_id_to_copy.ToString & "'")
        ' newid() gives each copied position row its own id.
        dcConnection.ExecuteNonQuery("INSERT INTO [HiTrack_4].[dbo].[Merge_Fields_for_Letter_Templates_Custom]([id], [template_id], [merge_field_id], [merge_field_position]) select newid(),'" & new_id.ToString & "',MTC.merge_field_id,MTC.merge_field_position from [HiTrack_4].[dbo].[Merge_Fields_for_Letter_Templates_Custom] MTC where MTC.template_id ='" & existing_letter_id_to_copy.ToString & "'")

        Return True

    End Function


    Function GetLanguages() As DataSet
        Dim LanguageData As New DataSet
        Dim parameters As SqlParameterCollection
        parameters = dcConnection.ParameterCollection

        parameters.Clear()

        dcConnection.Fill_StoredProcedure("procWorldLanguageSelect", LanguageData, "World_Language")
        Return LanguageData
    End Function

    Function GetLetterTemplate(ByVal letter_id As Guid, ByVal language_code As Guid, ByVal for_facility_id As Guid) As DataSet
        Dim TemplateData As New DataSet
        Dim parameters As SqlParameterCollection
        parameters = dcConnection.ParameterCollection

        parameters.Clear()

        parameters.Add(New SqlParameter("@letter_id", SqlDbType.UniqueIdentifier, 1)).Value = letter_id
        parameters.Add(New SqlParameter("@language_code", SqlDbType.UniqueIdentifier, 1)).Value = language_code
        parameters.Add(New SqlParameter("@for_facility_id", SqlDbType.UniqueIdentifier, 1)).Value = for_facility_id
        ' data_format 1 selects the RTF template and 2 the Word one, the same codes used for
        ' stored letter files.
        If Me.RTFMode = True Then
            parameters.Add(New SqlParameter("@data_format", SqlDbType.TinyInt, 1)).Value = 1
        Else
            parameters.Add(New SqlParameter("@data_format", SqlDbType.TinyInt, 1)).Value = 2
        End If

        dcConnection.Fill_StoredProcedure("procLetterTemplateSelect", TemplateData)

        ' Reloads the merge field positions that ExtractMergeFields and InsertMergeFields
        ' read; any unsaved position changes are discarded.
        mdsMergeFields.Tables("Merge_Fields_for_Letter_Templates_Custom").Clear()

        mdsMergeFields.Fill(New Hashtable, "Merge_Fields_for_Letter_Templates_Custom")

        Return TemplateData
    End Function

    Function SaveLetterTemplate(ByVal letter_id As Guid, ByVal language_code As Guid, ByVal for_facility_id As Guid, ByVal file_name As String, ByVal user_id As String, ByVal template_id As Guid) As Guid
        'Returns the id of the new template
        If template_id.Equals(Guid.Empty) Then
            template_id = BaseDataSet.GetNextGuid(m_ConnectionString)
        End If

        Dim bytes() As Byte = ReadTemplateFileIntoByteArray(file_name)

        Dim parameters As SqlParameterCollection

        parameters = dcConnection.ParameterCollection

        parameters.Clear()
        parameters.Add(New SqlParameter("@template_id", SqlDbType.UniqueIdentifier, 1)).Value = template_id
        parameters.Add(New SqlParameter("@letter_id", SqlDbType.UniqueIdentifier, 1)).Value = letter_id
        parameters.Add(New SqlParameter("@language_code", SqlDbType.UniqueIdentifier, 1)).Value = language_code
        parameters.Add(New SqlParameter("@for_facility_id", SqlDbType.UniqueIdentifier, 1)).Value = for_facility_id
        parameters.Add(New SqlParameter("@letter_template", SqlDbType.Image, bytes.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, bytes))
        parameters.Add(New SqlParameter("@user_id", SqlDbType.VarChar, 20)).Value = user_id

        parameters.Add(New SqlParameter("@data_format", SqlDbType.TinyInt, 1)).Value = 2
        parameters.Item("@template_id").Direction = ParameterDirection.InputOutput
        dcConnection.ExecuteNonQuery_StoredProcedure("procLetterTemplateInsertUpdate")

        'If the parameter was not populated then the insert failed, 
        'otherwise the newly inserted template's id replaces the one passed in previously
        parameters = dcConnection.ParameterCollection
        If parameters.Item("@template_id").Value.Equals(template_id) = False Then
            template_id = CType(parameters.Item("@template_id").Value, Guid)
        End If

        Return template_id

    End Function

    Private Function ReadTemplateFileIntoByteArray(ByVal file_name As String) As Byte()
        Dim stream As System.IO.Stream = New System.IO.FileStream(file_name, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.ReadWrite)
        Dim numBytesRead As Integer
        ' VB array bounds are inclusive, so the buffer holds 32,769 bytes.
        Dim byteArray(32768) As Byte
        Dim myMemoryStream As New System.IO.MemoryStream()
        Try
            While True
                numBytesRead = stream.Read(byteArray, 0, byteArray.Length)
                If numBytesRead <= 0 Then
                    Return myMemoryStream.ToArray()
                End If
                myMemoryStream.Write(byteArray, 0, numBytesRead)
            End While
        Finally
            stream.Close()
        End Try
        Return Nothing
    End Function


    Function SaveRTFLetterTemplate(ByVal letter_id As Guid, ByVal language_code As Guid, ByVal for_facility_id As Guid, ByVal letter_template() As Byte, ByVal user_id As String, ByVal template_id As Guid) As Guid
        'Returns the id of the new template

        'letter_template contains the serialized (string) representation of the letter template file object
        'NOTE - a 'string' in .net can accomodate up to 2 GB worth of data thus this should support even very 
        'large letter templates

        If template_id.Equals(Guid.Empty) Then
            template_id = BaseDataSet.GetNextGuid(m_ConnectionString)
        End If
        ' The stored template keeps no markers. Their positions are staged as rows in
        ' Merge_Fields_for_Letter_Templates_Custom, which requires LoadLetterTemplateMetaData
        ' and GetLetterTemplate to have run first.
        Dim modified_letter_template As String = ExtractMergeFields(System.Text.Encoding.Default.GetString(letter_template), template_id)

        Dim bytes() As Byte = System.Text.Encoding.Default.GetBytes(modified_letter_template)

        Dim parameters As SqlParameterCollection
        parameters = dcConnection.ParameterCollection

        parameters.Clear()
        parameters.Add(New SqlParameter("@template_id", SqlDbType.UniqueIdentifier, 1)).Value = template_id
        parameters.Add(New SqlParameter("@letter_id", SqlDbType.UniqueIdentifier, 1)).Value = letter_id
        parameters.Add(New SqlParameter("@language_code", SqlDbType.UniqueIdentifier, 1)).Value = language_code
        parameters.Add(New SqlParameter("@for_facility_id", SqlDbType.UniqueIdentifier, 1)).Value = for_facility_id
        parameters.Add(New SqlParameter("@letter_template", SqlDbType.Image, bytes.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, bytes))
        parameters.Add(New SqlParameter("@user_id", SqlDbType.VarChar, 20)).Value = user_id
        parameters.Add(New SqlParameter("@data_format", SqlDbType.TinyInt, 1)).Value = 1
        parameters.Item("@template_id").Direction = ParameterDirection.InputOutput
        dcConnection.ExecuteNonQuery_StoredProcedure("procLetterTemplateInsertUpdate")

        'If the parameter was not populated then the insert failed, 
        'otherwise the newly inserted template's id replaces the one passed in previously
        parameters = dcConnection.ParameterCollection
        If parameters.Item("@template_id").Value.Equals(template_id) = False Then
            Dim new_template_id As Guid = CType(parameters.Item("@template_id").Value, Guid)

            Dim row As DataRow
            ' Staged position rows are moved to the id the procedure returned before they are
            ' saved.
            For Each row In mdsMergeFields.Tables("Merge_Fields_for_Letter_Templates_Custom").Select("template_id = '" & template_id.ToString & "'")
                row("template_id") = new_template_id
            Next
            template_id = new_template_id
        End If

        ' Positions are saved after the template, so a failure here leaves the template stored
        ' with its previous position rows.
        UpdateExtractedMergeFields()

        Return template_id

    End Function

    Function DeleteCustomLetterTemplate(ByVal CustomTemplateID As Guid) As Boolean

        ' Guid.Empty returns False without calling the database.
        If CustomTemplateID.Equals(Guid.Empty) Then
            Return False
        End If

        Dim parameters As SqlParameterCollection
        parameters = dcConnection.ParameterCollection

        parameters.Clear()

        parameters.Add(New SqlParameter("@template_id", SqlDbType.UniqueIdentifier, 1)).Value = CustomTemplateID

        ' Deletes only the template stored in the current mode's format.
        If Me.RTFMode Then
            parameters.Add(New SqlParameter("@data_format", SqlDbType.TinyInt, 1)).Value = 1
        Else
            parameters.Add(New SqlParameter("@data_format", SqlDbType.TinyInt, 1)).Value = 2
        End If
        Dim affected_rows As Long

        affected_rows = dcConnection.ExecuteNonQuery_StoredProcedure("procLetterTemplateDelete")

        Return (affected_rows > 0)

    End Function


    Function GetLetterMergeFields() As DataSet
        Dim MergeFieldsData As New DataSet
        Dim parameters As SqlParameterCollection
        parameters = dcConnection.ParameterCollection

        parameters.Clear()

        dcConnection.Fill_StoredProcedure("procGetLetterMergeFields", MergeFieldsData)

        Return MergeFieldsData

    End Function

#Region " RTF Emulation "

    Private Function ReplaceMergeFieldsWithValues(ByRef dsLetter As DataSet, ByVal str As String, ByVal template_id As Guid, ByVal letter_id As Guid, ByVal language_code As Guid) As String
        ' Fields are applied from the highest position down, so inserting a value never shifts
        ' the offsets of fields still waiting to be inserted. In ascending order every later
        ' field would land too far right by the length of the values already inserted.
        Dim drsMergeFields() As DataRow = dsLetter.Tables(TBL_MERGE_FIELDS).Select("template_id='" & template_id.ToString() & "'", "merge_field_position DESC")
        Dim merge_string As String = str
        Dim merge_fld As DataRow
        Dim query_labels() As String
        Dim query_label As String
        Dim table_num As Integer
        Dim pos As Integer
        Dim merge_value As String
        For Each merge_fld In drsMergeFields
            query_label = merge_fld("query_label").ToString()
            ' A label with commas names several columns and becomes a table: a header row with
            ' underscores shown as spaces, then one row per row of the group's table.
            query_labels = query_label.Split(",")
            table_num = ConvertGroupToTable(CInt(merge_fld("belongs_to_group")))
            pos = CInt(merge_fld("merge_field_position"))
            If query_labels.Length > 1 Then
                Dim t As New RTFGen.Table(New System.Text.StringBuilder(""), RTFGen.Alignment.justified, RTFGen.Alignment.justified, 0, query_labels.Length, 1)
                t.startTable(True)
                Dim i As Integer
                For i = 0 To query_labels.Length - 1 'writes the headers for each column
                    t.addCell(query_labels(i).ToString.Trim.Replace("_", " "))
                Next
                t.endRow()
                Dim dr As DataRow
                For Each dr In dsLetter.Tables(table_num).Rows()
                    For i = 0 To query_labels.Length - 1
                        t.addCell(dr(query_labels(i).ToString.Trim).ToString())
                    Next
                    t.endRow()
                Next
                t.endTable()
                merge_string = merge_string.Insert(pos, t.ToString)
            Else
                ' Header and Footer are built from several tables and the signature strings,
                ' not read from one column.
                If query_label = HEADER_FIELD_LABEL Then
                    merge_value = GetHeaderRTF(dsLetter, letter_id)
                ElseIf query_label = FOOTER_FIELD_LABEL Then
                    merge_value = GetFooterRTF(dsLetter)
                ElseIf dsLetter.Tables(table_num).Rows.Count() = 0 Then
                    merge_value = ""
                Else
                    If IsScreeningResultField(query_label) Then
                        merge_value = ScreeningResultText(dsLetter, dsLetter.Tables(table_num).Rows(0), query_label, language_code)
                    Else
                        ' A null column gives an empty string; a missing column throws.
                        merge_value = CStr(IIf(dsLetter.Tables(table_num).Rows(0).IsNull(query_label), "", dsLetter.Tables(table_num).Rows(0).Item(query_label)))
                    End If
                End If
                ' A value starting with a digit, placed right after a digit, would run into
                ' it: "3" after "1" would read "13". A space is added so it reads "1 3".
                ' Positions 0 and 1 are left as they are.
                If merge_value.Length > 0 AndAlso IsNumeric(merge_value.Substring(0, 1)) Then 'we have to make sure to add a space between the pos-1 value and the 'word'
                    If pos > 1 AndAlso IsNumeric(merge_string.Substring(pos - 1, 1)) Then
                        merge_value = " " & merge_value
                    End If
                End If
                merge_string = merge_string.Insert(pos, merge_value)
            End If
        Next
        Return merge_string
    End Function

    ''' <summary>
    ''' Group n maps to table n + 2 for groups 0 to 5. Any other group falls through and returns
    ''' 0, the templates table.
    ''' </summary>
    Private Function ConvertGroupToTable(ByVal grpNum As Integer) As Integer
        Select Case grpNum
            Case 0
                Return TBL_BABY_INFO
            Case 1
                Return TBL_HOSPITAL_INFO
            Case 2
                Return TBL_RISK_INDICATORS
            Case 3
                Return TBL_DEGREE_OF_LOSS
            Case 4
                Return TBL_RECOMMENDED_ACTION
            Case 5
                Return TBL_EI_PROGRAM
        End Select
    End Function

    ''' <summary>
    ''' Removes every marked label from the RTF and records where each one stood. Each position
    ''' is an offset into the text with all earlier markers already removed, which is exactly
    ''' where InsertMergeFields puts it back. Example: with 100 characters before the first
    ''' marker and 12 characters of marker plus label, a second marker at raw offset 130 is
    ''' stored as 118.
    ''' </summary>
    Private Function ExtractMergeFields(ByVal rtf As String, ByVal template_id As Guid) As String
        Dim template As New System.Text.StringBuilder(rtf)
        Dim startIdx As Integer = 0, endIdx As Integer = 0
        Dim tempLabel As String = ""
        Dim fieldRows() As DataRow
        Dim db_field_id As Guid

        ' Check dataset
        If mdsMergeFields Is Nothing OrElse mdsMergeFields.Tables("Letter_Merge_Fields") Is Nothing OrElse mdsMergeFields.Tables("Letter_Merge_Fields").Rows.Count() = 0 Then
            ' LoadLetterTemplateMetaData must have run before a template is saved.
            Throw New IllegalParameterException("Meta data has not been loaded or failed to load!")
        End If

        ' Loop until no more merge fields exists in the rtf file
        startIdx = template.ToString().IndexOf(Me.startCh, startIdx, StringComparison.OrdinalIgnoreCase)
        ' The loop stops at offset 0 as well as at -1. RTF text begins with "{\rtf", so a
        ' marker never sits at offset 0.
        While startIdx > 0
            ' Every start marker needs an end marker after it. Without one, endIdx is -1 and
            ' Substring throws.
            endIdx = template.ToString().IndexOf(Me.endCh, startIdx + Me.endCh.Length, StringComparison.OrdinalIgnoreCase)
            tempLabel = template.ToString().Substring(startIdx + Me.startCh.Length, endIdx - startIdx - Me.startCh.Length)

            ' Get id from letter_merge_field table
            fieldRows = mdsMergeFields.Tables("Letter_Merge_Fields").Select("merge_field = '" & tempLabel & "'")
            ' A label that does not match exactly one known merge field is still stripped from
            ' the text below, but it gets no position row, so it is lost from the saved
            ' template.
            If fieldRows.Length() = 1 Then
                db_field_id = fieldRows(0)("id")
                ' Only rows still Unchanged are matched. An existing row becomes Modified once
                ' its position is set, so a label used twice updates the old row for its first
                ' use and adds a new row for its second.
                Dim selectedRows() As DataRow = mdsMergeFields.Tables("Merge_Fields_for_Letter_Templates_Custom").Select("template_id = '" & template_id.ToString() & "' and merge_field_id = '" & db_field_id.ToString() & "'", "merge_field_position ASC", DataViewRowState.Unchanged)
                If selectedRows.Length() = 0 Then
                    ' Create new row
                    Dim newRow As DsMergeFieldsForLetterTemplates.Merge_Fields_for_Letter_Templates_CustomRow
                    newRow = mdsMergeFields.Tables("Merge_Fields_for_Letter_Templates_Custom").NewRow()
                    newRow.id = System.Guid.NewGuid()
                    newRow.template_id = template_id
                    newRow.merge_field_id = db_field_id
                    newRow.merge_field_position = startIdx
                    mdsMergeFields.Tables("Merge_Fields_for_Letter_Templates_Custom").Rows.Add(newRow)
                Else
                    ' Update row
                    selectedRows(0)("merge_field_position") = startIdx
                End If
            End If
            template.Remove(startIdx, endIdx - startIdx + Me.endCh.Length)
            startIdx = template.ToString().IndexOf(Me.startCh, startIdx, StringComparison.OrdinalIgnoreCase)
        End While

        ' Delete old merge fields for this template
        Dim deleteRows() As Data.DataRow = mdsMergeFields.Tables("Merge_Fields_for_Letter_Templates_Custom").Select("template_id = '" & template_id.ToString() & "'", "", DataViewRowState.Unchanged)
        Dim row As Data.DataRow
        For Each row In deleteRows
            row.Delete()
        Next

        Return template.ToString()
    End Function

    Private Sub UpdateExtractedMergeFields()
        mdsMergeFields.Update("Merge_Fields_for_Letter_Templates_Custom")
    End Sub

    Public Function InsertMergeFields(ByVal rtf As String, ByVal template_id As Guid) As String
        Dim template As New System.Text.StringBuilder(rtf)
        Dim temp As String
        Dim pos As Integer
        ' Descending order mirrors ExtractMergeFields. Stored "abcd" with X at 2 and Y at 4
        ' gets Y inserted at 4 first and then X at 2, which puts both labels back where they
        ' stood in the marked text.
        Dim fieldRows() As Data.DataRow = mdsMergeFields.Tables("Merge_Fields_for_Letter_Templates_Custom").Select("template_id = '" & template_id.ToString() & "'", "merge_field_position DESC")
        If fieldRows.Length > 0 Then
            For Each row As Data.DataRow In fieldRows
                pos = System.Convert.ToInt32(row("merge_field_position"))
                temp = row("merge_field_id").ToString().ToUpper()
                Dim headerRows() As Data.DataRow = mdsMergeFields.Tables("Letter_Merge_Fields").Select("id = '" & temp & "'")
                ' headerRows(0) throws if the field id is not in Letter_Merge_Fields, so the
                ' metadata must be loaded first.
                Dim merge_name As String = Me.startCh & headerRows(0)("merge_field").ToString().Trim() & Me.endCh

                ' A position equal to the length is allowed and appends at the end.
                If pos > template.Length Then
                    Throw New Exceptions.DataException("Insert position was longer than the string length.  This error occurs when there is invalid template data in the database!")
                End If

                template.Insert(pos, merge_name)
            Next
        End If

        Return template.ToString()
    End Function

#Region " Document Creation "

    '*************************************************************************
    'Method to write the relevant data to a file
    '*************************************************************************
    Private Sub writeLetterDataToFile()
        Dim fs As System.IO.FileStream = getLetterFileHandle()
        Dim ASCIIencoding As New System.Text.ASCIIEncoding() 'creates an encoding object 
        ' ASCII writes one byte per character, so the string length equals the number of bytes
        ' written.
        fs.Write(ASCIIencoding.GetBytes(Me.letter.ToString), 0, Me.letter.ToString.Length)
        fs.Close()
    End Sub

    Private Function writeLetterRTFDataToDatabase(ByVal LetterCopyID As Guid, ByVal rtf_content As String, ByRef ErrorMessages As String) As Boolean
        Try
            Dim affectedRows As Long
            Dim bytes() As Byte = System.Text.Encoding.Default.GetBytes(rtf_content)

            Dim parameters As SqlParameterCollection
            parameters = dcConnection.ParameterCollection

            parameters.Clear()

            parameters.Add(New SqlParameter("@id", LetterCopyID)).Value = LetterCopyID
            parameters.Add(New SqlParameter("@letter_data", SqlDbType.Image, bytes.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, bytes))
            ' 1 marks the bytes as RTF text, which RetrieveArchivedLetterData reads back as a
            ' string.
            parameters.Add(New SqlParameter("@data_format", LetterCopyID)).Value = 1
            affectedRows = dcConnection.ExecuteNonQuery_StoredProcedure("procLetterCopyFileInsert")

            Return (affectedRows > 0)
        Catch ex As Exception
            ErrorMessages = ex.ToString
            Return False
        End Try
    End Function

    Private Function writeLetterDataToDatabase(ByVal LetterCopyID As Guid, ByVal letter_content As Aspose.Words.Document, ByRef ErrorMessages As String) As Boolean
        'Save document in word format

        Try
            Dim memStream As New System.IO.MemoryStream
            letter_content.Save(memStream, CType(8, Aspose.Words.SaveFormat))

            Dim bytes() As Byte = memStream.ToArray
            Dim affectedRows As Long

            Dim parameters As SqlParameterCollection
            parameters = dcConnection.ParameterCollection

            parameters.Clear()

            parameters.Add(New SqlParameter("@id", LetterCopyID)).Value = LetterCopyID
            parameters.Add(New SqlParameter("@letter_data", SqlDbType.Image, bytes.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, bytes))
            ' 2 marks the bytes as a Word document, which RetrieveArchivedLetterData loads
            ' back into an Aspose document.
            parameters.Add(New SqlParameter("@data_format", LetterCopyID)).Value = 2
            affectedRows = dcConnection.ExecuteNonQuery_StoredProcedure("procLetterCopyFileInsert")


            memStream.Close()

            Return (affectedRows > 0)
        Catch ex As Exception
            ErrorMessages = ex.ToString
            Return False
        End Try
    End Function

    Private Function getLetterFileHandle() As System.IO.FileStream
        'Exceptions need to be handled by higher order methods
        Dim folder As String = Me.filePath.Remove(0, Me.filePath.LastIndexOf("\\") + 1)

        Try
            If System.IO.Directory.Exists(folder) = False Then
                System.IO.Directory.CreateDirectory(folder)
            End If
            ' CreateNew fails if the file already exists instead of overwriting it.
            Return New System.IO.FileStream(Me.filePath, System.IO.FileMode.CreateNew, System.IO.FileAccess.Write)
        Catch ex As Exception
            Throw New HiTrackException("Could not create letter file '" & Me.filePath & _
            "'" & Environment.NewLine & "Make sure that HI*TRACK has write access to the folder. " & Environment.NewLine & "Error:" & ex.Message)
        End Try
    End Function

    Private Function UniqueFilename(ByVal UseDate As Date, ByVal Extension As String) As String
        Dim objRandom As New Random(Now.Millisecond)
        ' hh is the 12-hour clock, so morning and afternoon times produce the same stamp. A
        ' random number seeded from the current millisecond follows it.
        Return Format(UseDate, "yyyy-MM-dd-hh-mm-ss-ffff") & "_" & objRandom.Next() & "." & Extension
    End Function
#End Region

#Region " Letter Template Loading "

    Public Sub LoadLetterTemplateMetaData()
        ' Merge field definitions are loaded once; only an empty table triggers a new load.
        If mdsMergeFields.Tables("Letter_Merge_Fields").Rows.Count() = 0 Then
            mdsMergeFields.Fill(New Hashtable, "Letter_Merge_Fields")
        End If
    End Sub

    Function GetMaxMergeFieldLength() As Integer
        ' Get max length of query_label for drag and drop functionality
        Dim maxLength As Integer = 0
        Dim row As Data.DataRow
        For Each row In mdsMergeFields.Tables("Letter_Merge_Fields").Rows()
            If row("merge_field").ToString().Length > maxLength Then
                maxLength = row("merge_field").ToString().Length
            End If
        Next
        ' Adds one character of room: a longest label of 9 characters gives 10, and an empty
        ' table gives 1.
        Return maxLength + 1
    End Function

#End Region

#End Region

#End Region


#Region " Letter Memory Management "

    Private Function GetHeaderRTF(ByRef dsLetter As DataSet, ByVal letter_id As Guid) As String
        Dim headerTable As New RTFGen.NestedTables(3)

        ' With the default page and margins, the middle column is 12,240 - 1,800 - 1,800 -
        ' 3,800 - 4,050 = 790 twips.
        Dim middle_col_width As Integer = PAGE_WIDTH - Left_Margin_In_Twips - Right_Margin_In_Twips - WIDTH_HDR_COL1 - WIDTH_HDR_COL3
        headerTable.SetColumn(0, WIDTH_HDR_COL1, RTFGen.Alignment.left)
        headerTable.SetColumn(1, middle_col_width, RTFGen.Alignment.left)
        headerTable.SetColumn(2, WIDTH_HDR_COL3, RTFGen.Alignment.left)

        ' Throws if table 9 has no row for this letter. A role other than the three below
        ' returns the three-column table with nothing added.
        Dim gidLetterRecipientContactType As New Guid(dsLetter.Tables(TBL_HEADER_TYPE).Select("letter_id='" & letter_id.ToString & "'")(0)("contact_role_type").ToString)

        If gidLetterRecipientContactType.Equals(New Guid("CAAABBBB-FA1C-4398-9230-045D3CE59657")) Then
            GetPCInfoForHeaderRTF(dsLetter, headerTable, False, False)

            'Covers the jobs of two tables, besides adding two additional cells to the baby info table.
            headerTable.EndThisNestedTable()
            GetChildInfoForHeaderRTF(dsLetter, headerTable, False)
            headerTable.EndAllNestedTables()
        ElseIf gidLetterRecipientContactType.Equals(New Guid("CAAABBBB-FA1C-4398-9230-045D3CE59645")) Then
            'Primary Care Provider

            'Changed to typical Business Letter Format
            GetPCPInfoForHeaderRTF(dsLetter, headerTable)

            'Covers the jobs of two tables, besides adding two additional cells to the baby info table.
            headerTable.EndThisNestedTable()
            GetChildInfoForHeaderRTF(dsLetter, headerTable, True)
            headerTable.EndAllNestedTables()

            headerTable.AddEmptyParagraph()


            'We'll build the PC Info local to this ELSE statement

            Dim PC_InfoTable As New RTFGen.NestedTables(2)

            ' With the defaults this is 12,240 - 3,600 - 3,800 = 4,840 twips.
            Dim colTwo As Short = CShort(PAGE_WIDTH - (Left_Margin_In_Twips + Right_Margin_In_Twips) - WIDTH_HDR_COL1)
            PC_InfoTable.SetColumn(0, colTwo, RTFGen.Alignment.left)
            PC_InfoTable.SetColumn(1, WIDTH_HDR_COL1, RTFGen.Alignment.left)

            PC_InfoTable.EndThisNestedTable()

            ' On physician letters the PC block is just the name unless IncludePCInfoOnLetters
            ' is set.
            GetPCInfoForHeaderRTF(dsLetter, PC_InfoTable, True, True)
            PC_InfoTable.EndAllNestedTables()

            'Returns the Child Info and PC Info
            Return headerTable.ToString() & PC_InfoTable.ToString()

        ElseIf gidLetterRecipientContactType.Equals(New Guid("CAAABBBB-FA1C-4398-9230-045D3CE59648")) Then
            'EI Referral Source
            GetEIinfoForHeaderRTF(dsLetter, headerTable)

            'Covers the jobs of two tables, besides adding two additional cells to the baby info table.
            headerTable.EndThisNestedTable()
            GetChildInfoForHeaderRTF(dsLetter, headerTable, False)
            headerTable.EndAllNestedTables()
        End If

        Return headerTable.ToString

    End Function

    <CLSCompliant(False)>
    Private Sub GetChildInfoForHeaderRTF(ByRef dsLetter As DataSet, ByRef t As RTFGen.NestedTables, ByVal IsPhysicianLetter As Boolean)
        'Used in the Header/Footer composition, dsLetter = dataset holding letter data
        'T = table object

        Dim BabyInfoCols As RTFGen.Column()
        Dim BabyInfoValues As String()
        Dim BabyInfoRow As DataRow

        ' The child columns add up to 1,600 + 50 + 2,400 = 4,050 twips, the width of the third
        ' header column.
        BabyInfoCols = New RTFGen.Column(2) {}
        BabyInfoValues = New String(2) {}

        BabyInfoRow = dsLetter.Tables(TBL_BABY_INFO).Rows(0)

        BabyInfoCols(0) = New RTFGen.Column(0, WIDTH_HDR_CHILDINFO_COL1, RTFGen.Alignment.right)
        BabyInfoCols(1) = New RTFGen.Column(1, WIDTH_HDR_CHILDINFO_COL2, RTFGen.Alignment.justified)
        BabyInfoCols(2) = New RTFGen.Column(2, WIDTH_HDR_CHILDINFO_COL3, RTFGen.Alignment.left)

        BabyInfoValues(0) = New String("Child's Name:")
        BabyInfoValues(1) = New String("")
        BabyInfoValues(2) = New String(CType(IIf(BabyInfoRow("Baby_Name") Is DBNull.Value, "", BabyInfoRow("Baby_Name").ToString()), Char()))

        t.AddCellToMultiColumnTable(BabyInfoCols, BabyInfoValues)


        BabyInfoValues(0) = "Date of Birth:"
        BabyInfoValues(1) = ""
        BabyInfoValues(2) = CStr(IIf(BabyInfoRow("Birth_Datetime") Is DBNull.Value, "", BabyInfoRow("Birth_Datetime").ToString()))
        t.AddCellToMultiColumnTable(BabyInfoCols, BabyInfoValues)


        ' The Medical ID always appears on non-physician letters, and on physician letters
        ' only with the custom option.
        If (Not IsPhysicianLetter) OrElse (IsPhysicianLetter And Me.IncludeMedIDOnLetters) Then
            BabyInfoValues(0) = "Medical ID:"
            BabyInfoValues(1) = ""
            BabyInfoValues(2) = CStr(IIf(BabyInfoRow("Medical_Id") Is DBNull.Value, "", BabyInfoRow("Medical_Id").ToString()))
            t.AddCellToMultiColumnTable(BabyInfoCols, BabyInfoValues)
        End If

        BabyInfoValues(0) = "Hospital:"
        BabyInfoValues(1) = ""
        BabyInfoValues(2) = CStr(IIf(BabyInfoRow("Birth_Hospital") Is DBNull.Value, "", BabyInfoRow("Birth_Hospital").ToString()))
        t.AddCellToMultiColumnTable(BabyInfoCols, BabyInfoValues)

        t.EndThisNestedTable()
    End Sub

    Private Function GetPCInfoForHeader(ByRef dsLetter As DataSet, ByVal IncludePhone As Boolean, ByVal IsPhysicianLetter As Boolean) As String
        Dim tempRow As DataRow
        Dim PCInfo As String
        Dim PCCityStateZip As String
        Dim PCName As String

        PCInfo = ""
        PCCityStateZip = ""
        PCName = String.Empty

        If dsLetter.Tables(TBL_HEADER).Rows.Count = 0 Then
            Return ""
        Else
            tempRow = dsLetter.Tables(TBL_HEADER).Rows(0)
        End If

        PCName = GetPCName(tempRow)
        If Not PCName.Equals(String.Empty) Then
            PCInfo = PCInfo & PCName & System.Environment.NewLine
        End If

        ' Physician letters show only the PC name unless IncludePCInfoOnLetters is set.
        If (IsPhysicianLetter AndAlso Not Me.IncludePCInfoOnLetters) Then
            Return PCInfo
        End If

        ' Get PC info
        If Not tempRow("PC_line_1") Is DBNull.Value Then
            PCInfo = PCInfo & tempRow("PC_line_1").ToString & System.Environment.NewLine
        End If
        If Not tempRow("PC_line_2") Is DBNull.Value Then
            PCInfo = PCInfo & tempRow("PC_line_2").ToString & System.Environment.NewLine
        End If
        If Not tempRow("PC_line_3") Is DBNull.Value Then
            PCInfo = PCInfo & tempRow("PC_line_3").ToString & System.Environment.NewLine
        End If
        If Not tempRow("PC_city") Is DBNull.Value Then
            PCCityStateZip = tempRow("PC_city").ToString
        End If
        ' City C, state " xx" and zip Z give "C, XX Z"; a missing city drops the comma.
        If Not tempRow("PC_state") Is DBNull.Value Then
            If Not tempRow("PC_city") Is DBNull.Value Then
                PCCityStateZip = PCCityStateZip & ", "
            End If
            PCCityStateZip = PCCityStateZip & tempRow("PC_state").ToString().Trim().ToUpper()
        End If
        If Not tempRow("PC_zip") Is DBNull.Value Then
            PCCityStateZip = PCCityStateZip & " " & tempRow("PC_zip").ToString
        End If
        If PCCityStateZip <> "" Then
            PCInfo = PCInfo & PCCityStateZip.Trim & System.Environment.NewLine
        End If
        If IncludePhone Then

            If Not tempRow("PC_ph_number") Is DBNull.Value Then
                ' The phone has no trailing newline and ends the block.
                PCInfo = PCInfo & tempRow("PC_ph_number").ToString
            End If
        End If

        Return PCInfo

    End Function

    <CLSCompliant(False)>
    Private Sub GetPCInfoForHeaderRTF(ByRef dsLetter As DataSet, ByRef t As RTFGen.NestedTables, ByVal IncludePhone As Boolean, ByVal IsPhysicianLetter As Boolean)
        Dim tempRow As DataRow
        Dim PCCityStateZip As String
        Dim PCName As String = String.Empty

        PCCityStateZip = ""

        ' An empty header table still gets one blank cell, so the column exists.
        If dsLetter.Tables(TBL_HEADER).Rows.Count = 0 Then

            t.AddCellToSingleColumnTable(0, "")

        Else
            tempRow = dsLetter.Tables(TBL_HEADER).Rows(0)
            PCName = GetPCName(tempRow)
            If Not PCName.Equals(String.Empty) Then
                t.AddCellToSingleColumnTable(0, PCName)
            End If

            ' Ends the nested table before returning early, so every path ends it exactly
            ' once.
            If IsPhysicianLetter AndAlso Not Me.IncludePCInfoOnLetters Then
                t.EndThisNestedTable()
                Exit Sub
            End If

            'Get PC info

            If Not tempRow("PC_line_1") Is DBNull.Value Then
                t.AddCellToSingleColumnTable(0, tempRow("PC_line_1").ToString)
            End If
            If Not tempRow("PC_line_2") Is DBNull.Value Then
                t.AddCellToSingleColumnTable(0, tempRow("PC_line_2").ToString)
            End If
            If Not tempRow("PC_line_3") Is DBNull.Value Then
                t.AddCellToSingleColumnTable(0, tempRow("PC_line_3").ToString)
            End If
            If Not tempRow("PC_city") Is DBNull.Value Then
                PCCityStateZip = tempRow("PC_city").ToString
            End If
            If Not tempRow("PC_state") Is DBNull.Value Then
                If Not tempRow("PC_city") Is DBNull.Value Then
                    PCCityStateZip = PCCityStateZip & ", "
                End If
                PCCityStateZip = PCCityStateZip & tempRow("PC_state").ToString().Trim().ToUpper()
            End If
            If Not tempRow("PC_zip") Is DBNull.Value Then
                PCCityStateZip = PCCityStateZip & " " & tempRow("PC_zip").ToString
            End If
            If PCCityStateZip <> "" Then
                t.AddCellToSingleColumnTable(0, PCCityStateZip.Trim)
            End If

            If IncludePhone Then
                If Not tempRow("PC_ph_number") Is DBNull.Value Then
                    t.AddCellToSingleColumnTable(0, tempRow("PC_ph_number").ToString())
                End If
            End If
        End If

        t.EndThisNestedTable()
    End Sub

    ''' <summary>
    ''' Never returns an empty string. Without a first name it starts with "Mr./Ms. ", so last
    ''' name L gives "Mr./Ms. L".
    ''' </summary>
    Private Function GetPCName(ByRef row As DataRow) As String
        Dim temp As String
        If Not row.IsNull("PC_first_name") Then
            temp = row("PC_first_name") & " "
        Else
            temp = "Mr./Ms. "
        End If
        If Not row.IsNull("PC_last_name") Then
            temp = temp & row("PC_last_name")
        End If
        Return temp
    End Function

    ''' <summary>
    ''' Builds the name from honorific, first and last name. The organization stands in only
    ''' when there is no last name, and is_party is then set so callers do not print it again.
    ''' Can return an empty string.
    ''' </summary>
    Private Function GetPCPName(ByRef row As DataRow, ByRef is_party As Boolean) As String
        'It becomes person
        Dim returnString As String = ""

        If Not row.IsNull("PCP_honorific") Then
            returnString = row("PCP_honorific") & " "
        End If
        If Not row.IsNull("PCP_first_name") Then
            returnString = returnString & row("PCP_first_name") & " "
        End If
        If Not row.IsNull("PCP_last_name") Then
            returnString = returnString & row("PCP_last_name")
        ElseIf Not row.IsNull("PCP_organization") Then
            is_party = True
            returnString = returnString & row("PCP_organization")
        End If
        Return returnString
    End Function

    Private Function GetEIProgName(ByRef row As DataRow) As String

        If Not row.IsNull("EI_Program_Name") Then
            Return row("EI_Program_Name").ToString()
        Else
            Return ""
        End If
    End Function

    'Withholds the organization if it is the recipient (denoted by is_pcp_an_org boolean).
    <CLSCompliant(False)>
    Private Sub GetPCPInfoForHeaderRTF(ByRef dsLetter As DataSet, ByRef t As RTFGen.NestedTables)
        Dim tempRow As DataRow
        Dim PCPCityStateZip As String
        PCPCityStateZip = ""


        If dsLetter.Tables(TBL_HEADER).Rows.Count = 0 Then
            t.AddCellToSingleColumnTable(0, "")
        Else
            tempRow = dsLetter.Tables(TBL_HEADER).Rows(0)
            Dim is_pcp_an_org As Boolean = False

            Dim PCPName As String = GetPCPName(tempRow, is_pcp_an_org)
            If Not PCPName.Equals(String.Empty) Then
                t.AddCellToSingleColumnTable(0, PCPName)
            Else
                ' A PCP with no name is addressed as "Dr.".
                t.AddCellToSingleColumnTable(0, "Dr.")
            End If
            ' The empty branch skips the organization line when it already served as the name
            ' or is null.
            If is_pcp_an_org OrElse tempRow("PCP_organization") Is DBNull.Value Then
            ElseIf Not tempRow("PCP_organization") Is DBNull.Value Then
                t.AddCellToSingleColumnTable(0, tempRow("PCP_organization").ToString)
            End If
            'Get PCP info
            If Not tempRow("PCP_line_1") Is DBNull.Value Then
                t.AddCellToSingleColumnTable(0, tempRow("PCP_line_1").ToString)
            End If
            If Not tempRow("PCP_line_2") Is DBNull.Value Then
                t.AddCellToSingleColumnTable(0, tempRow("PCP_line_2").ToString)
            End If
            If Not tempRow("PCP_line_3") Is DBNull.Value Then
                t.AddCellToSingleColumnTable(0, tempRow("PCP_line_3").ToString)
            End If
            If Not tempRow("PCP_city") Is DBNull.Value Then
                PCPCityStateZip = tempRow("PCP_city").ToString
            End If
            If Not tempRow("PCP_state") Is DBNull.Value Then
                If Not tempRow("PCP_city") Is DBNull.Value Then
                    PCPCityStateZip = PCPCityStateZip & ", "
                End If
                PCPCityStateZip = PCPCityStateZip & tempRow("PCP_state").ToString().Trim().ToUpper()
            End If
            If Not tempRow("PCP_zip") Is DBNull.Value Then
                PCPCityStateZip = PCPCityStateZip & " " & tempRow("PCP_zip").ToString
            End If
            If PCPCityStateZip <> "" Then
                t.AddCellToSingleColumnTable(0, PCPCityStateZip.Trim)
            End If
        End If

        t.EndThisNestedTable()

    End Sub

    'Withholds the organization if it is the recipient (denoted by is_pcp_an_org boolean).
    Private Function GetPCPInfoForHeader(ByRef dsLetter As DataSet) As String
        Dim tempRow As DataRow
        Dim PCPInfo As String
        PCPInfo = ""
        Dim PCPCityStateZip As String
        PCPCityStateZip = ""

        If dsLetter.Tables(TBL_HEADER).Rows.Count = 0 Then
            Return ""
        Else
            tempRow = dsLetter.Tables(TBL_HEADER).Rows(0)
        End If


        Dim is_pcp_an_org As Boolean = False

        Dim PCPName As String = GetPCPName(tempRow, is_pcp_an_org)
        If Not PCPName.Equals(String.Empty) Then
            PCPInfo = PCPInfo & PCPName & System.Environment.NewLine
        Else
            PCPInfo = PCPInfo & "Dr." & System.Environment.NewLine
        End If
        If is_pcp_an_org OrElse tempRow("PCP_organization") Is DBNull.Value Then
        ElseIf Not tempRow("PCP_organization") Is DBNull.Value Then
            PCPInfo = PCPInfo & tempRow("PCP_organization").ToString & System.Environment.NewLine
        End If

        'Get PCP info
        If Not tempRow("PCP_line_1") Is DBNull.Value Then
            PCPInfo = PCPInfo & tempRow("PCP_line_1").ToString & System.Environment.NewLine
        End If
        If Not tempRow("PCP_line_2") Is DBNull.Value Then
            PCPInfo = PCPInfo & tempRow("PCP_line_2").ToString & System.Environment.NewLine
        End If
        If Not tempRow("PCP_line_3") Is DBNull.Value Then
            PCPInfo = PCPInfo & tempRow("PCP_line_3").ToString & System.Environment.NewLine
        End If
        If Not tempRow("PCP_city") Is DBNull.Value Then
            PCPCityStateZip = tempRow("PCP_city").ToString
        End If
        If Not tempRow("PCP_state") Is DBNull.Value Then
            If Not tempRow("PCP_city") Is DBNull.Value Then
                PCPCityStateZip = PCPCityStateZip & ", "
            End If
            PCPCityStateZip = PCPCityStateZip & tempRow("PCP_state").ToString().Trim().ToUpper()
        End If
        If Not tempRow("PCP_zip") Is DBNull.Value Then
            PCPCityStateZip = PCPCityStateZip & " " & tempRow("PCP_zip").ToString
        End If
        If PCPCityStateZip <> "" Then
            PCPInfo = PCPInfo & PCPCityStateZip.Trim & System.Environment.NewLine
        End If

        Return PCPInfo

    End Function

    Private Function GetEIinfoForHeader(ByRef dsLetter As DataSet) As String
        Dim tempRow As DataRow
        Dim EIProgInfo As String
        EIProgInfo = ""
        Dim EICityStateZip As String
        EICityStateZip = ""

        If dsLetter.Tables(TBL_EI_PROGRAM).Rows.Count = 0 Then
            Return ""
        Else
            tempRow = dsLetter.Tables(TBL_EI_PROGRAM).Rows(0)
        End If

        Dim EIProgName As String

        EIProgName = ""

        EIProgName = GetEIProgName(tempRow)
        If Not EIProgName = "" Then
            EIProgInfo = EIProgInfo & EIProgName & System.Environment.NewLine
        End If

        'Get EI info
        If Not tempRow("EI_line_1") Is DBNull.Value Then
            EIProgInfo = EIProgInfo & tempRow("EI_line_1").ToString & System.Environment.NewLine
        End If
        If Not tempRow("EI_line_2") Is DBNull.Value Then
            EIProgInfo = EIProgInfo & tempRow("EI_line_2").ToString & System.Environment.NewLine
        End If
        If Not tempRow("EI_line_3") Is DBNull.Value Then
            EIProgInfo = EIProgInfo & tempRow("EI_line_3").ToString & System.Environment.NewLine
        End If
        If Not tempRow("EI_city") Is DBNull.Value Then
            EICityStateZip = tempRow("EI_city").ToString
        End If
        If Not tempRow("EI_state") Is DBNull.Value Then
            If Not tempRow("EI_city") Is DBNull.Value Then
                EICityStateZip = EICityStateZip & ", "
            End If
            EICityStateZip = EICityStateZip & tempRow("EI_state").ToString().Trim().ToUpper()
        End If
        If Not tempRow("EI_zip") Is DBNull.Value Then
            EICityStateZip = EICityStateZip & " " & tempRow("EI_zip").ToString
        End If

        If EICityStateZip <> "" Then
            EIProgInfo = EIProgInfo & EICityStateZip.Trim & System.Environment.NewLine
        End If

        Return EIProgInfo

    End Function

    <CLSCompliant(False)>
    Private Sub GetEIinfoForHeaderRTF(ByRef dsLetter As DataSet, ByRef t As RTFGen.NestedTables)
        Dim tempRow As DataRow
        Dim EICityStateZip As String
        EICityStateZip = ""

        If dsLetter.Tables(TBL_EI_PROGRAM).Rows.Count = 0 Then
            t.AddCellToSingleColumnTable(0, "")
        Else
            tempRow = dsLetter.Tables(TBL_EI_PROGRAM).Rows(0)
            Dim EIProgName As String
            EIProgName = ""
            EIProgName = GetEIProgName(tempRow)
            If Not EIProgName = "" Then
                t.AddCellToSingleColumnTable(0, EIProgName)
            End If
            'Get EI info
            If Not tempRow("EI_line_1") Is DBNull.Value Then
                t.AddCellToSingleColumnTable(0, tempRow("EI_line_1").ToString)
            End If
            If Not tempRow("EI_line_2") Is DBNull.Value Then
                t.AddCellToSingleColumnTable(0, tempRow("EI_line_2").ToString)
            End If
            If Not tempRow("EI_line_3") Is DBNull.Value Then
                t.AddCellToSingleColumnTable(0, tempRow("EI_line_3").ToString)
            End If
            If Not tempRow("EI_city") Is DBNull.Value Then
                EICityStateZip = tempRow("EI_city").ToString
            End If
            If Not tempRow("EI_state") Is DBNull.Value Then
                If Not tempRow("EI_city") Is DBNull.Value Then
                    EICityStateZip = EICityStateZip & ", "
                End If
                EICityStateZip = EICityStateZip & tempRow("EI_state").ToString().Trim().ToUpper()
            End If
            If Not tempRow("EI_zip") Is DBNull.Value Then
                EICityStateZip = EICityStateZip & " " & tempRow("EI_zip").ToString
            End If

            If EICityStateZip <> "" Then
                t.AddCellToSingleColumnTable(0, EICityStateZip.Trim)
            End If
        End If

        t.EndThisNestedTable()

    End Sub

    Private Function GetFooterRTF(ByRef dsLetter As DataSet) As String
        Dim footerTable As New System.Text.StringBuilder("")

        ' Only the first signature appears in the RTF footer; "\par" is the RTF paragraph
        ' break.
        footerTable.Append(Me.mstrSignatureOneName)
        footerTable.Append("\par ")
        footerTable.Append("EHDI Coordinator/Contact")

        Return footerTable.ToString
    End Function

#Region " RTF emulator for MM2007 "

    Private Function ConvertExtendedCharsToRTF(ByVal orig As String) As String
        ' Only the listed accented letters become RTF \'hh escapes; every other character
        ' passes through unchanged.
        Dim extended_chars As Char() = New Char(12) {}
        Dim rtf_codes As String() = New String(12) {}
        Dim i As Short

        extended_chars(0) = "á"c
        rtf_codes(0) = "\'e1"
        extended_chars(1) = "é"c
        rtf_codes(1) = "\'e9"
        extended_chars(2) = "í"c
        rtf_codes(2) = "\'ed"
        extended_chars(3) = "ó"c
        rtf_codes(3) = "\'f3"
        extended_chars(4) = "ñ"c
        rtf_codes(4) = "\'f1"
        extended_chars(5) = "Á"c
        rtf_codes(5) = "\'c1"
        extended_chars(6) = "É"c
        rtf_codes(6) = "\'c9"
        extended_chars(7) = "Í"c
        rtf_codes(7) = "\'cd"
        extended_chars(8) = "Ó"c
        rtf_codes(8) = "\'d3"
        extended_chars(9) = "Ñ"c
        rtf_codes(9) = "\'d1"
        extended_chars(10) = "ú"c
        rtf_codes(10) = "\'fa"
        extended_chars(11) = "Ú"c
        rtf_codes(11) = "\'da"

        For i = 0 To extended_chars.Length - 1
            If orig.IndexOf(extended_chars(i)) > -1 Then
                orig = orig.Replace(CStr(extended_chars(i)), rtf_codes(i))
            End If
        Next

        Return orig
    End Function

    Public Function ConvertTextToRTF(ByVal original As String, ByVal gidLanguage As Guid) As String
        Dim gidEnglish As New Guid("CCCCBBBB-FA1C-4398-9230-045D3CE59600")
        ' English text is left unconverted.
        If Not gidLanguage.Equals(gidEnglish) Then
            original = ConvertExtendedCharsToRTF(original)
        End If
        ' Only CR becomes \par, so an LF after it stays: "a" CRLF "b" turns into "a\par", LF,
        ' "b". Tabs become five spaces.
        Return original.Replace(vbCr, "\par").Replace(vbTab, "     ")
    End Function

#Region " Notification Coordinator Method used for MM2007 testing "

    Private Mergedtemplate As Aspose.Words.Document
    Private mstrSignatureOneName As String = ""
    Private mstrSignatureOnePhone As String = ""
    Private mstrSignatureOneAddress As String = ""

    Private mstrSignatureTwoName As String = ""
    Private mstrSignatureTwoPhone As String = ""
    Private mstrSignatureTwoAddress As String = ""

#End Region

#Region " Notification Coordinator Methods "

    Public Sub MergeRTFDataToFile(ByVal LetterCopyID_list As ArrayList, ByVal MergeFileName As String, ByVal FacilityID As Guid, ByRef ErrorMessages As String)
        Dim typ As Integer
        ' Opens and overwrites the merge file before anything is read. With no usable letters,
        ' the file ends up holding only " }".
        Dim writer As New System.IO.StreamWriter(MergeFileName)

        Dim firstDoc As Boolean = True
        Dim ansi As String = "\ansi"
        Dim sect As String = "\marg"
        Dim headerfooter As Boolean = False
        Dim top As Short

        Dim items As Long = LetterCopyID_list.Count
        Dim i As Long = 0

        'Create an RTF Object once and use it for all merged rows.
        If letter Is Nothing Then
            letter = New RTFGen()
        End If
        ' The top margin is raised by 180 twips, an eighth of an inch, for merged output, so
        ' the default 1,440 becomes 1,260.
        top = CShort(Me.Top_Margin_In_Twips - 180)
        Dim letter_margin_string As String = letter.getPageMarginInsertString(Me.Left_Margin_In_Twips, top, Me.Right_Margin_In_Twips, Me.Bottom_Margin_In_Twips)

        ErrorMessages = String.Empty

        Dim file_data As String
        Dim archived_data As Object

        For Each Letter_copy_id As Guid In LetterCopyID_list
            Try
                archived_data = Nothing
                archived_data = RetrieveArchivedLetterData(Letter_copy_id, typ)

                If archived_data.Equals(DBNull.Value) Then
                    If GenerateMissingLetterText(Letter_copy_id) Then
                        file_data = CStr(RetrieveArchivedLetterData(Letter_copy_id, typ))
                    Else
                        file_data = ""
                    End If
                Else
                    file_data = CStr(archived_data)
                End If

                ' Text with no "}" counts as missing.
                If IsNothing(file_data) OrElse file_data.LastIndexOf("}") < 0 Then
                    ErrorMessages = ErrorMessages & "Letter data does not exist for Letter ID '" & Letter_copy_id.ToString & Environment.NewLine
                Else
                    ' Each letter's own margin words are removed so only the inserted margin
                    ' string applies.
                    RemoveTagAndValues("\marg", file_data, 0)
                    ' firstDoc is cleared only after a letter is written, so if the first
                    ' letter fails, the next good one supplies the header.
                    If firstDoc Then
                        ' Keeps everything up to the last "}", so the group stays open for the
                        ' letters that follow.
                        file_data = file_data.Substring(0, file_data.LastIndexOf("}"))
                        ' Margins go right after \ansi, then \par is placed after the values
                        ' of the last \marg word.
                        InsertTagsAfterTag(file_data, letter_margin_string, ansi, False)
                        InsertTagsAfterTag(file_data, "\par", sect, True)
                        file_data = file_data.Replace("\viewkind4", "\viewkind1")
                        firstDoc = False
                    Else
                        ' Drops the first "{", and the last "}" with anything after it.
                        file_data = file_data.Substring(1, file_data.LastIndexOf("}") - 1)
                        RemoveTagAndValues("\rtf", file_data, 0)
                        RemoveTagAndValues("\ansi", file_data, 0)
                        RemoveTagAndValues("\viewkind", file_data, 0)
                        file_data = "\page\par" & file_data
                    End If
                    writer.Write(file_data)
                End If

                i += 1
                If Me.RaiseEvents Then
                    RaiseEvent LetterRTFMerged(i, items)
                End If
            Catch ex As Exception
                ' Past 16,000 characters, each further error adds only "...".
                If ErrorMessages.Length < 16000 Then
                    ErrorMessages = ErrorMessages & ex.Message & System.Environment.NewLine
                Else
                    ErrorMessages = ErrorMessages & "..."
                End If
            End Try
        Next

        'Finish document.
        writer.Write(" }")
        writer.Close()


    End Sub
#End Region

#End Region


#End Region


#Region " Letter Memory Management with Word Processor Object (Aspose) MM2007 4.1+ "

    Public Function MergeLetterDocumentsToFile(ByVal LetterCopyID_list As ArrayList, ByVal MergeFileName As String, ByVal FacilityID As Guid, ByRef ErrorMessages As String) As Long
        'Modified method for Aspose.Words
        Dim typ As Integer

        ' Merges stored letters into one Word document, saved only when at least one letter
        ' succeeded, and returns that count. Letters with no file are generated first, and
        ' failures are collected in ErrorMessages.
        Dim content As Aspose.Words.Document = Nothing

        Dim my_doc As Aspose.Words.Document = Nothing

        Dim items As Long = LetterCopyID_list.Count
        Dim i As Long = 0

        ErrorMessages = String.Empty

        For Each Letter_copy_id As Guid In LetterCopyID_list
            Try
                Dim file_data As Object
                file_data = Me.RetrieveArchivedLetterData(Letter_copy_id, typ)

                If file_data Is Nothing OrElse file_data.Equals(DBNull.Value) Then
                    Dim WasGenerated As Boolean = GenerateMissingLetterText(Letter_copy_id)
                    If WasGenerated Then
                        file_data = RetrieveArchivedLetterData(Letter_copy_id, typ)
                    Else
                        file_data = Nothing
                    End If
                End If

                Select Case typ
                    Case 1
                        ' RTF letters are turned into a document through an in-memory stream.
                        Dim letter_data_stream As New System.IO.MemoryStream
                        Dim letter_stream_writer As New System.IO.StreamWriter(letter_data_stream)

                        letter_stream_writer.Write(file_data.ToString)
                        letter_stream_writer.Flush()
                        letter_data_stream.Position = 0

                        my_doc = New Aspose.Words.Document(letter_data_stream)

                        letter_stream_writer.Close()

                        letter_data_stream.Close()
                    Case 2
                        my_doc = CType(file_data, Aspose.Words.Document)
                End Select

                If content Is Nothing Then
                    ' The first letter is cloned, so appending later letters does not change
                    ' its own document.
                    content = my_doc.Clone
                Else
                    Me.AppendDocument(content, my_doc)
                End If

                i += 1
                If Me.RaiseEvents Then
                    RaiseEvent LetterRTFMerged(i, items)
                End If
            Catch ex As Exception
                If ErrorMessages.Length < 16000 Then
                    ErrorMessages = ErrorMessages & ex.Message & System.Environment.NewLine
                Else
                    ErrorMessages = ErrorMessages & "..."
                End If

            End Try
        Next

        'Finish document.

        If i > 0 Then
            content.Save(MergeFileName, CType(8, Aspose.Words.SaveFormat))
        End If
        Return i
    End Function

    Private Sub AppendDocument(ByVal destination As Aspose.Words.Document, ByVal source As Aspose.Words.Document)
        ' Each source section is imported with destination styles, so where style names clash
        ' the appended letter takes the first letter's styles. Each section keeps its own page
        ' settings.
        Dim sourceSection As Aspose.Words.Section
        Dim nodeImport As Aspose.Words.Node

        For Each sourceSection In source
            ' Import document to end of new document
            nodeImport = destination.ImportNode(sourceSection, True, Aspose.Words.ImportFormatMode.UseDestinationStyles)
            destination.AppendChild(nodeImport)
        Next

    End Sub
#End Region

#Region " Letter Composer (all RTF functions) from MM2007 "

#Region " String Comparisons for Class "

    Private Sub RemoveTagAndValues(ByVal tag As String, ByRef rtf_string As String, ByVal start_index As Integer)
        ' Find text for first occurrence in sb after start index
        ' Remove text until next backslash character
        Dim tagPos As Integer = 0
        Dim backslashPos As Integer = 0
        Dim charsToDelete As Integer = 0

        If rtf_string.IndexOf(tag, start_index) > -1 Then
            tagPos = rtf_string.IndexOf(tag)
            backslashPos = rtf_string.IndexOf("\", tagPos + 1)
            charsToDelete = backslashPos - tagPos
            rtf_string = rtf_string.Remove(tagPos, charsToDelete)
            RemoveTagAndValues(tag, rtf_string, tagPos)
        End If
    End Sub

    Private Sub InsertTagsAfterTag(ByRef rtf_string As String, ByRef tags_string As String, ByVal tag_to_insert_after As String, ByVal is_value_tag As Boolean)
        ' Find text for first occurrence in sb
        ' Skip to next backslash character if looking for value tag
        Dim tagPos As Integer = -1
        Dim newPos As Integer = -1
        Dim space As String = ""
        Dim backslash As String = ""
        If Not is_value_tag Then
            space = " "
            backslash = "\"
        End If

        tagPos = rtf_string.LastIndexOf(tag_to_insert_after & space)
        If Not is_value_tag AndAlso tagPos < 0 Then
            tagPos = rtf_string.LastIndexOf(tag_to_insert_after & backslash)
        End If
        If tagPos > 0 Then
            If is_value_tag Then
                ' Font, font size, etc will go after this tag
                newPos = rtf_string.IndexOf("\", tagPos + 1)
                If newPos > 0 Then
                    rtf_string = rtf_string.Insert(newPos, tags_string)
                End If
            Else
                ' Section tag goes after the tag itself
                rtf_string = rtf_string.Insert(tagPos + tag_to_insert_after.Length, tags_string)
            End If
        End If
    End Sub

#End Region

    Public Function LetterIsForClassificationsDataTable(ByVal letter_id As Guid, ByVal protocol_id As Guid) As DataTable
        ' Build command object
        Dim selectCommand As New SqlCommand("", New SqlConnection(dcConnection.ConnectionString))
        ' The adapter opens and closes this connection itself during Fill.
        selectCommand.CommandType = System.Data.CommandType.Text
        ' Each row reads "first + second" for a qualifying pair of classifications, ordered by
        ' the UI sequence of the condition1 classification.
        selectCommand.CommandText = "SELECT HTClassification_1.description + ' + ' + dbo.HTClassification.description AS Classification " & _
        "FROM dbo.HTClassification AS HTClassification_1 " & _
        "INNER JOIN dbo.HTClassification INNER JOIN " & _
        "dbo.Letter_Qualification ON " & _
        "dbo.HTClassification.code = dbo.Letter_Qualification.condition1_code ON " & _
        " HTClassification_1.code = dbo.Letter_Qualification.condition2_code "

        selectCommand.CommandText += " where letter_id = '" & letter_id.ToString & "' " & _
        " ORDER BY HTClassification_1.UITreeSequence"

        Dim da As New SqlDataAdapter(selectCommand)
        Dim ds As New DataSet("Letter4T")
        da.Fill(ds)

        Return ds.Tables(0)

    End Function

#End Region

#Region " Letter Template Action Triggers "

    Function CheckForTriggerAction(ByVal letter_id As Guid) As LetterGenerationTriggerAction
        'If the letter requires a special action to be taken when it is generated... Indicate so here.
        'Specifically, We need to list the letters we want to have an indicator printed with and 
        'the Individuals Requiring Followup Report will be flagged for them
        Dim ei_referral_letter_id As New Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59820")
        ' Only the EI referral letter carries an action; every other letter returns Nothing.
        If letter_id.Equals(ei_referral_letter_id) Then
            Return New LetterGenerationTriggerAction("Generate Ind Dx Report For this letter", 2006)
        Else
            Return Nothing
        End If

    End Function

#End Region

#Region " Preview Letter Template "

    Public Sub WriteTemplateToFile(ByVal letter_data() As Byte, ByVal file_name As String)

        Dim doc As Aspose.Words.Document
        Dim letter_stream As New System.IO.MemoryStream(letter_data, True)
        doc = New Aspose.Words.Document(letter_stream)
        letter_stream.Close()

        doc.Save(file_name, CType(8, Aspose.Words.SaveFormat))

    End Sub

    Public Function GetTemplateTextOnly(ByVal file_name As String) As String

        Dim doc As New Aspose.Words.Document(file_name)

        Dim str As String = doc.ToTxt

        Return str


    End Function

#End Region

End Class
