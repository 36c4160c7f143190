' Manages a person's record and related data against the database: the Person row, medical ids,
' addresses, phone numbers, e-mail, and the code tables used for drop-down lists. Person and
' medical-id rows live in two data sets owned by this class, while address, phone and e-mail work
' is handed to a Locator built from the same connection string, user name and timeout. Callers
' pass Hashtables keyed by column name. Add and modify calls validate those values, write a row
' into the cached data set, then push it with Update. Because those data sets are reused, a modify
' or delete acts on whatever rows the last Get call loaded.
Imports HiTrack_4.BusinessLayer.DataAccess
Imports HiTrack_4.BusinessLayer.Exceptions

Public Class PersonInfo
    ''' <summary>
    ''' Holds Person rows between GetPerson and the later modify or delete calls; GetPerson returns
    ''' this same instance.
    ''' </summary>
    Private m_PersonDataSet As PersonDataSet
    Private m_Locator As Locator
    ''' <summary>
    ''' Holds MedicalIds rows; GetMedicalIds returns this instance, and GetAllPersonInfo copies its
    ''' current contents.
    ''' </summary>
    Private m_MedIdDataSet As MedIdDataSet
    ''' <summary>
    ''' Kept for calls that open their own connections: the duplicate check, new id generation,
    ''' person search and code-table reads.
    ''' </summary>
    Private m_ConnectionString As String
#Region "Public Constructors"
    ''' <summary>
    '''  Sets the DB connection and creates DataAdapters for tables that
    '''  will be available to external (non-business layer) code.
    ''' </summary>
    ''' <param name="ConnectionString">SQL Server DB connection string</param>
    Public Sub New(ByVal ConnectionString As String, ByVal current_user_name As String, ByVal db_timeout As Short)
        ' Each data set and the Locator get the same connection string, user name and timeout, so
        ' every table this class touches runs with one session setup.
        m_ConnectionString = ConnectionString
        m_PersonDataSet = New PersonDataSet(ConnectionString)
        m_PersonDataSet.SetSessionVariables(current_user_name, db_timeout)
        m_Locator = New Locator(ConnectionString, current_user_name, db_timeout)

        m_MedIdDataSet = New MedIdDataSet(ConnectionString)
        m_MedIdDataSet.SetSessionVariables(current_user_name, db_timeout)

    End Sub
#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Clearing before Fill makes the result hold only rows that match params. The return value is
    ''' the shared field, so a caller's earlier result is emptied and refilled by the next call.
    ''' </summary>
    Public Function GetMedicalIds(ByRef params As Hashtable) As DataSet
        m_MedIdDataSet.Clear()
        m_MedIdDataSet.Fill(params, "MedicalIds")
        Return m_MedIdDataSet
    End Function
    ''' <summary>
    ''' Updates one medical-id row, found by its person, facility and birth key. All of the person's
    ''' medical ids are reloaded first, so the row to change is in the data set when ModifyRow looks
    ''' it up.
    ''' </summary>
    Public Sub ModifyMedicalIds(ByRef params As Hashtable)
        Try
            Dim check_params As Hashtable = New Hashtable
            ' The facility and birth keys are passed as DBNull, so the reload is filtered by
            ' person_id alone.
            check_params.Add("person_id", params("person_id"))
            check_params.Add("facility_id", DBNull.Value)
            check_params.Add("birth_id", DBNull.Value)
            GetMedicalIds(check_params)

            Dim strErr As String = String.Empty
            ' Validation runs after the reload. A failure raises IllegalParameterException, which
            ' the Catch below turns into a HiTrackException like any other error.
            If validateMedIdFields(params, strErr) = True Then
                ' The key order is person_id, facility_id, birth_id, the same order
                ' DeleteMedicalIds uses.
                Dim keyValues() As Object = {params("person_id"), params("facility_id"), params("birth_id")}
                m_MedIdDataSet.ModifyRow(keyValues, "MedicalIds", params)
                m_MedIdDataSet.Update("MedicalIds")
            Else
                Throw New IllegalParameterException(strErr)
            End If
        Catch ex As Exception
            ' The inner message is joined straight after the period, with no separator.
            Throw New HiTrackException("ModifyMedicalIds failure." & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Unlike ModifyMedicalIds, nothing is reloaded here. The new row is added to whatever the data
    ''' set already holds, and Update is called without a table name.
    ''' </summary>
    Public Sub AddMedicalIds(ByRef params As Hashtable)
        Try
            Dim strErr As String = String.Empty
            If validateMedIdFields(params, strErr) = True Then
                m_MedIdDataSet.AddRow("MedicalIds", params)
                m_MedIdDataSet.Update()
            Else
                Throw New IllegalParameterException(strErr)
            End If
        Catch ex As Exception
            Throw New HiTrackException("AddMedicalIds failure." & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' No reload happens here, so the key must match a row left by the last GetMedicalIds or
    ''' ModifyMedicalIds call. Any failure comes back as a HiTrackException.
    ''' </summary>
    Public Sub DeleteMedicalIds(ByRef params As Hashtable)
        Try
            Dim keyValues() As Object = {params("person_id"), params("facility_id"), params("birth_id")}
            m_MedIdDataSet.DeleteRow(keyValues, "MedicalIds")
            m_MedIdDataSet.Update()
        Catch ex As Exception
            Throw New HiTrackException("DeleteMedicalIds failure." & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Passes only when a med_id key is present and its text is at most 50 characters. A missing
    ''' med_id fails with the same length message. For example, 50 characters gives True, and 51
    ''' sets strErr and gives False.
    ''' </summary>
    Private Function validateMedIdFields(ByRef params As Hashtable, ByRef strErr As String) As Boolean
        validateMedIdFields = True
        Dim i As Integer
        If params.Contains("med_id") AndAlso CType(params("med_id"), String).Length <= 50 Then
            i = 0
        Else
            i = 1
        End If
        If i <> 0 Then
            strErr = "The med_id" & vbTab & "parameter cannot be longer" & vbTab & "than 50 characters."
            validateMedIdFields = False
        End If
    End Function

    ''' <summary>
    ''' Asks the procIsDuplicateMedId stored procedure whether medId is already in use, and reads
    ''' the answer from its TinyInt output parameter.
    ''' </summary>
    Public Function isDuplicateMedId(ByVal person_id As Guid, _
            ByVal facility_id As Guid, _
            ByVal medId As String, _
            ByVal isBaby As Char) As Boolean
        Dim DupCmd As New SqlClient.SqlCommand(m_ConnectionString)
        With DupCmd
            .CommandType = CommandType.StoredProcedure
            .CommandText = "procIsDuplicateMedId"
            With .Parameters
                .Add(New SqlClient.SqlParameter("@person_id", SqlDbType.UniqueIdentifier)).Value = person_id
                .Add(New SqlClient.SqlParameter("@facility_id", SqlDbType.UniqueIdentifier)).Value = facility_id
                .Add(New SqlClient.SqlParameter("@med_id", SqlDbType.VarChar, 50)).Value = medId
                ' The flag is upper-cased, so 'y' and 'Y' reach the procedure the same way.
                .Add(New SqlClient.SqlParameter("@is_baby", SqlDbType.Char, 1)).Value = Char.ToUpper(isBaby)
                ' Output-only TinyInt with precision 10, scale 0 and no source column; the
                ' procedure sets its value.
                .Add(New SqlClient.SqlParameter("@retVal", SqlDbType.TinyInt, 1, ParameterDirection.Output, False, CType(10, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))
            End With

            ' The command uses its own connection, not the data sets', and opens and closes it
            ' around this one call.
            .Connection = New System.Data.SqlClient.SqlConnection(m_ConnectionString)
            .Connection.Open()
            .ExecuteNonQuery()

            ' CType to Boolean maps 0 to False and any nonzero byte to True.
            isDuplicateMedId = CType(.Parameters("@retVal").Value, Boolean)

            .Connection.Close()
        End With
    End Function

    ''' <summary>
    ''' Collects the person, address, phone number, e-mail and medical id tables
    ''' of a person into one dataset.
    ''' </summary>
    ''' <param name="personId">Id of the person whose data is collected.</param>
    ''' <param name="all_ds">All_Person_Data dataset, including the Person, Address, 
    ''' Phone_Number, E_mail and MedicalIDs tables.</param>
    Public Sub GetAllPersonInfo(ByVal personId As Guid, ByRef all_ds As DataSet)
        ' These four reads run outside the Try, so their exceptions reach the caller unwrapped.
        ' Only person, address, phone and e-mail are refetched here.
        Dim person_ds As PersonDataSet = GetPerson(Hash("person_id", personId))
        Dim address_ds As AddressDataSet = GetAddress(Hash("party_id", personId))
        Dim phnum_ds As PhoneNumberDataSet = GetPhoneNumber(Hash("party_id", personId))
        Dim email_ds As EmailDataSet = GetEmail(Hash("party_id", personId))

        Try
            ' Because all_ds is ByRef, any data set the caller passed in is disposed and replaced
            ' with a new one.
            If Not (all_ds Is Nothing) Then
                all_ds.Dispose()
                all_ds = Nothing
            End If

            all_ds = New DataSet("All_Person_Data")
            With all_ds.Tables
                ' Copy is needed because a DataTable can belong to only one DataSet; adding the
                ' original tables would throw.
                .Add(person_ds.Person.Copy)
                .Add(address_ds.Address.Copy)
                .Add(phnum_ds.Phone_Number.Copy)
                .Add(email_ds.E_mail.Copy)
                ' Medical ids are not refetched; this copies whatever the last GetMedicalIds or
                ' ModifyMedicalIds left in the shared data set.
                .Add(m_MedIdDataSet.MedicalIds.Copy)
            End With
        Catch ex As Exception
            Throw New Exception("Could not" & vbTab & "combine dataset tables." & ex.Message)
        End Try

    End Sub
    ''' <param name="params">Column names must match the Person table.</param>
    Public Function GetPerson(ByVal params As Hashtable) As PersonDataSet
        ' An empty Hashtable skips the check and goes straight to Fill. A non-empty one must
        ' include person_id, and other keys may come with it.
        If params.Count > 0 Then
            If Not params.Contains("person_id") Then Throw New IllegalParameterException("person_id" & vbTab & "must be the parameter" & vbTab & "for PersonDataSet.Fill()")
        End If
        m_PersonDataSet.Clear()
        m_PersonDataSet.Fill(params, "Person")
        ' ChangeDate changes only when a row comes back, and it is taken from the first row; an
        ' empty result keeps the previous value.
        If m_PersonDataSet.Person.Rows.Count > 0 Then
            Dim p As DsPerson.PersonRow
            p = CType(m_PersonDataSet.Person.Rows(0), DsPerson.PersonRow)
            m_changedate = p.change_datetime
        End If
        Return m_PersonDataSet
    End Function
    ''' <summary>
    ''' Set by GetPerson from the Person row's change_datetime; it keeps its default until a
    ''' GetPerson call returns a row.
    ''' </summary>
    Private m_changedate As DateTime
    Public ReadOnly Property ChangeDate() As DateTime
        Get
            Return m_changedate
        End Get
    End Property

    Public Function GetAddress(ByVal params As Hashtable) As AddressDataSet
        Return m_Locator.GetAddress(params)
    End Function

    Public Function GetPhoneNumber(ByVal params As Hashtable) As PhoneNumberDataSet
        Return m_Locator.GetPhoneNumber(params)
    End Function
    Public Function GetEmail(ByVal params As Hashtable) As EmailDataSet
        Return m_Locator.GetEmail(params)
    End Function
    ''' <summary>
    ''' Updates the given tables.
    ''' </summary>
    ''' <param name="TableNames">
    ''' List of table names to be updated. Table names are:
    ''' <list type="table">
    '''   <item>Person</item> 
    '''   <item>Address</item> 
    '''   <item>Phone_Number</item> 
    '''   <item>E_mail</item> 
    ''' </list>
    ''' <example>
    ''' PersonInfoObject.Update("Person", "Address", "E_mail")
    ''' </example>
    ''' </param>
    Public Sub Update(ByVal ParamArray TableNames() As String)
        ' Tables are saved in the order given, and no rollback happens. Update("Person", "Foo")
        ' saves Person, then throws TableDoesNotExistException for Foo. MedicalIds is not accepted
        ' here.
        Dim i As Integer
        For i = 0 To TableNames.GetUpperBound(0)
            Select Case TableNames(i)
                Case "Person"
                    m_PersonDataSet.Update("Person")
                Case "Address"
                    m_Locator.Update("Address")
                Case "Phone_Number"
                    m_Locator.Update("Phone_Number")
                Case "E_mail"
                    m_Locator.Update("E_mail")
                Case Else
                    Throw New TableDoesNotExistException(TableNames(i) & vbTab & "does not exist.")
            End Select
        Next
    End Sub

    ''' <summary>
    ''' adds a person to the database.
    ''' </summary>
    ''' <param name="personFlds">required fields:
    '''   <list type="table">
    '''       <item>change_user_id</item>
    '''   </list>
    ''' </param>
    Public Function AddPerson(ByVal personFlds As Hashtable, ByVal current_facility_id As Guid) As Guid
        ' Returns the new person's id. Validation errors are reported together as one
        ' FieldValidationFailureException before anything is written.
        Dim strErr As String = String.Empty
        Dim id As Guid
        If ValidatePersonFields(personFlds, strErr) Then
            Try
                ' A missing id, or one equal to Guid.Empty, is replaced by a new id from
                ' BaseDataSet.GetNextGuid and written back into personFlds, so the caller's
                ' Hashtable carries it afterwards.
                If Not personFlds.Contains("id") Then
                    id = BaseDataSet.GetNextGuid(m_ConnectionString)
                    personFlds("id") = id
                Else
                    If personFlds("id").Equals(Guid.Empty) Then
                        id = BaseDataSet.GetNextGuid(m_ConnectionString)
                        personFlds("id") = id
                    Else
                        id = CType(personFlds("id"), Guid)
                    End If
                End If
                ' Run after validation, so year, month and day have already been range-checked
                ' before a year of 1900 or earlier is cleared.
                ProcessPersonDOB(personFlds)
                m_PersonDataSet.AddRow("Person", personFlds)
                Try
                    ' The insert is sent with the current facility as an extra parameter.
                    m_PersonDataSet.UpdateWithParams(Hash("facility_id", current_facility_id), "Person")
                Catch ex1 As SqlClient.SqlException
                    ' On failure the new row is deleted and Update is called again, so the cached
                    ' data set does not keep the failed insert for a later Update.
                    m_PersonDataSet.DeleteRow(id, "Person")
                    m_PersonDataSet.Update("Person")
                    ' The message names the person by last and first name and includes the
                    ' facility id, followed by the database message.
                    strErr = "Received an SQL exception" & vbTab & "when saving" & vbCr
                    strErr &= personFlds("last_name") & ", " & personFlds("first_name")
                    strErr &= "to" & vbTab & "the current" & vbTab & "facility" & vbTab & "(" & current_facility_id.ToString & ")." & vbCr & vbCr
                    strErr &= vbCrLf & ex1.Message
                    Throw New SQLException(strErr)
                Catch ex2 As Exception
                    m_PersonDataSet.DeleteRow(id, "Person")
                    m_PersonDataSet.Update("Person")
                    strErr = "Received an exception" & vbTab & "while saving "
                    strErr &= personFlds("last_name") & ", " & personFlds("first_name")
                    strErr &= "to" & vbTab & "the current" & vbTab & "facility." & vbCr & vbCr
                    strErr &= vbCrLf & ex2.Message
                    Throw New HiTrackException(strErr)
                End Try
            Catch ex3 As TableDoesNotExistException
                Throw ex3
            Catch ex4 As SQLException
                Throw ex4
            End Try
        Else
            Throw New FieldValidationFailureException(strErr)
        End If
        Return id
    End Function
    ''' <summary>
    ''' Unlike AddPerson, this sends no facility parameter. The row with key personFlds("id") must
    ''' already be loaded in m_PersonDataSet, for example by GetPerson.
    ''' </summary>
    Public Sub ModifyPerson(ByVal personFlds As Hashtable, ByVal current_facility_id As Guid)
        Dim strErr As String = String.Empty
        If ValidatePersonFields(personFlds, strErr) Then
            ProcessPersonDOB(personFlds)
            m_PersonDataSet.ModifyRow(personFlds("id"), "Person", personFlds)
            m_PersonDataSet.Update()
        Else
            Throw New FieldValidationFailureException(strErr)
        End If
    End Sub
    ''' <summary>
    ''' Treats a birth year of 1900 or earlier as unknown and sets year, month and day to DBNull in
    ''' the caller's Hashtable. For example, year 1900 clears all three, while 1901 keeps them. The
    ''' month and day keys are set even if they were absent.
    ''' </summary>
    Public Sub ProcessPersonDOB(ByRef personFlds As Hashtable)
        Dim nd As DateTime = Convert.ToDateTime(#1/1/1900#)
        If personFlds.Contains("birthdate_yr") AndAlso Not IsDBNull(personFlds("birthdate_yr")) AndAlso personFlds("birthdate_yr") <= nd.Year Then
            personFlds("birthdate_yr") = DBNull.Value
            personFlds("birthdate_mo") = DBNull.Value
            personFlds("birthdate_dy") = DBNull.Value
        End If
    End Sub
    ''' <summary>
    ''' Deletes a person record.
    ''' </summary>
    ''' <param name="person_id">person-id of the person to be deleted.</param>
    Public Sub DeletePerson(ByVal person_id As Guid)
        ' A TableDoesNotExistException is rethrown as it came in. SQL and HiTrack failures are
        ' both re-raised as SQLException, with the person id added to the message. Other
        ' exceptions pass through unchanged.
        Dim strErr As String = String.Empty
        Try
            m_PersonDataSet.DeleteRow(person_id, "Person")
            m_PersonDataSet.Update("Person")
        Catch ex3 As TableDoesNotExistException
            Throw ex3
        Catch ex4 As SQLException
            strErr = "Received an SQL exception." & vbTab & " Person record (" & person_id.ToString
            strErr &= ") was not" & vbTab & "deleted from the database." & vbCrLf & ex4.Message
            Throw New SQLException(strErr)
        Catch ex5 As HiTrackException
            strErr = "Received an exception." & " " & " Person record (" & person_id.ToString
            strErr &= ") was not" & vbTab & "deleted from the database." & vbCrLf & ex5.Message
            Throw New SQLException(strErr)
        End Try
    End Sub
    ''' <summary>
    ''' The e-mail, phone and address members below hand their work straight to the Locator, which
    ''' owns those tables. No validation happens at this level. Each Delete takes an array of ids.
    ''' </summary>
    Public Function AddEmail(ByVal emailFlds As Hashtable) As Guid
        Return m_Locator.AddEmail(emailFlds)
    End Function
    Public Sub ModifyEmail(ByVal emailFlds As Hashtable)
        m_Locator.ModifyEmail(emailFlds)
    End Sub
    Public Sub DeleteEmail(ByVal email_id() As Guid)
        m_Locator.DeleteEmail(email_id)
    End Sub

    Public Function AddPhoneNumber(ByVal phnumFlds As Hashtable) As Guid
        Return m_Locator.AddPhoneNumber(phnumFlds)
    End Function
    Public Sub ModifyPhoneNumber(ByVal phnumFlds As Hashtable)
        m_Locator.ModifyPhoneNumber(phnumFlds)
    End Sub
    Public Sub DeletePhoneNumber(ByVal phnum_id() As Guid)
        m_Locator.DeletePhoneNumber(phnum_id)
    End Sub

    Public Function AddAddress(ByVal addrFlds As Hashtable) As Guid
        Return m_Locator.AddAddress(addrFlds)
    End Function
    Public Sub ModifyAddress(ByVal addrFlds As Hashtable)
        m_Locator.ModifyAddress(addrFlds)
    End Sub
    Public Sub DeleteAddress(ByVal addr_id() As Guid)
        m_Locator.DeleteAddress(addr_id)
    End Sub

    ''' <summary>
    ''' Saves Person, then every Locator table; medical ids are not included.
    ''' </summary>
    Private Sub UpdateAll()
        m_PersonDataSet.Update("Person")
        m_Locator.UpdateAll()
    End Sub
#End Region

#Region "Private Methods"
    ''' <summary>
    ''' Checks each known field and adds one line to strErr for each failure, ending each line with
    ''' vbCr. It keeps going after a failure, so every problem is reported at once. A key that is
    ''' missing from the Hashtable reads as Nothing and is skipped like DBNull. Gender and
    ''' preferred_language_code are normalised in the caller's Hashtable as well.
    ''' </summary>
    Private Function ValidatePersonFields(ByVal flds As Hashtable, ByRef strErr As String) As Boolean
        ValidatePersonFields = True
        ' The meaning of i flips between blocks. Where the test is Not CType(i, Boolean), i = 0
        ' means a value is present. For alt_id, visibility, preferred_name and the language code,
        ' i = 1 means present.
        Dim i As Integer
        If flds("is_person") IsNot Nothing AndAlso flds("is_person") IsNot DBNull.Value Then
            i = 0
        Else
            i = 1
        End If
        Dim zid As Guid
        Dim nd As Guid
        ' An empty string counts as not given, so only non-empty values must be 'Y' or 'N'.
        If Not CType(i, Boolean) AndAlso Not (flds("is_person") = "") Then
            If (flds("is_person") <> "Y") And (flds("is_person") <> "N") Then
                strErr &= "Is-person must be" & vbTab & "'Y' or 'N'." & vbCr
                ValidatePersonFields = False
            End If
        End If
        If flds("deleted") IsNot Nothing AndAlso flds("deleted") IsNot DBNull.Value Then
            i = 0
        Else
            i = 1
        End If
        If Not CType(i, Boolean) AndAlso Not (flds("deleted") = "") Then
            If (flds("deleted") <> "Y") And (flds("deleted") <> "N") Then
                strErr &= "deleted must be 'Y' or 'N'." & vbCr
                ValidatePersonFields = False
            End If
        End If
        ' change_user_id is checked with no presence test, so callers must supply it as a string.
        ' For example, 31 characters fails and the message ends with "(31).".
        If CType(flds("change_user_id"), String).Length > 30 Then
            strErr &= "Change user id" & vbTab & "is too long. ("
            strErr &= CType(flds("change_user_id"), String).Length & ")." & vbCr
            ValidatePersonFields = False
        End If
        If Not flds("alt_id") Is DBNull.Value AndAlso Not flds("alt_id") Is Nothing Then
            i = 1
        Else
            i = 0
        End If
        If CType(i, Boolean) Then
            If CType(flds("alt_id"), String).Length > 50 Then
                strErr &= "Code (person" & vbTab & "alt-id) is too long. ("
                strErr &= CType(flds("alt_id"), String).Length & ")." & vbCr
                ValidatePersonFields = False
            End If
        End If
        If flds("visibility") Is DBNull.Value OrElse flds("visibility") Is Nothing Then
            i = 0
        Else
            i = 1
        End If
        If CType(i, Boolean) Then
            ' Accepts -1, 0 and 1. Any other value fails here.
            If (flds("visibility") > 1S) OrElse (flds("visibility") < -1S) Then
                strErr &= "Visibility" & vbTab & "should be -1, 1 for" & vbTab & "true" & vbTab & "or" & vbTab & "0 for false." & vbCr
                ValidatePersonFields = False
            End If
        End If

        If Not flds("person_type") Is DBNull.Value AndAlso Not flds("person_type") Is Nothing Then
            i = 0
        Else
            i = 1
        End If
        ' Only the length is checked, at most one character; the value itself is not.
        If Not CType(i, Boolean) AndAlso Not (flds("person_type") = "") Then
            If CType(flds("person_type"), String).Length > 1 Then
                strErr &= "Person type is too" & vbTab & "long. ("
                strErr &= CType(flds("person_type"), String).Length & ")." & vbCr
                ValidatePersonFields = False
            End If
        End If
        If Not flds("deceased") Is DBNull.Value AndAlso Not flds("deceased") Is Nothing Then
            i = 0
        Else
            i = 1
        End If
        If Not CType(i, Boolean) AndAlso Not (flds("deceased") = "") Then
            If (flds("deceased") <> "Y") And (flds("deceased") <> "N") Then
                strErr &= "Deceased must" & vbTab & "be 'Y' or 'N'." & vbCr
                ValidatePersonFields = False
            End If
        End If
        If Not flds("last_name") Is DBNull.Value AndAlso Not flds("last_name") Is Nothing Then
            i = 0
        Else
            i = 1
        End If
        If Not CType(i, Boolean) AndAlso Not (flds("last_name") = "") Then
            If CType(flds("last_name"), String).Length > 50 Then
                strErr &= "Lastname is too long. ("
                strErr &= CType(flds("last_name"), String).Length & ")." & vbCr
                ValidatePersonFields = False
            End If
        End If
        If Not flds("first_name") Is DBNull.Value AndAlso Not flds("first_name") Is Nothing Then
            i = 0
        Else
            i = 1
        End If
        If Not CType(i, Boolean) AndAlso Not (flds("first_name") = "") Then
            If CType(flds("first_name"), String).Length > 50 Then
                strErr &= "Firstname is too long. ("
                strErr &= CType(flds("first_name"), String).Length & ")." & vbCr
                ValidatePersonFields = False
            End If
        End If
        If Not flds("middle_names") Is DBNull.Value AndAlso Not flds("middle_names") Is Nothing Then
            i = 0
        Else
            i = 1
        End If
        If Not CType(i, Boolean) AndAlso Not (flds("middle_names") = "") Then
            If CType(flds("middle_names"), String).Length > 50 Then
                strErr &= "Middle name is too long." & vbTab & "("
                strErr &= CType(flds("middle_names"), String).Length & ")." & vbCr
                ValidatePersonFields = False
            End If
        End If
        If Not flds("national_id") Is DBNull.Value AndAlso Not flds("national_id") Is Nothing Then
            i = 0
        Else
            i = 1
        End If
        ' national_id allows up to 20 characters.
        If Not CType(i, Boolean) AndAlso Not (flds("national_id") = "") Then
            If CType(flds("national_id"), String).Length > 20 Then
                strErr &= "SSN is too long." & vbTab & "("
                strErr &= CType(flds("national_id"), String).Length & ")." & vbCr
                ValidatePersonFields = False
            End If
        End If
        ' This is a second visibility test. A value of 3 fails both this one and the earlier range
        ' check, adding two messages; 2 fails only the earlier one.
        If flds("visibility") Is Nothing OrElse flds("visibility") Is DBNull.Value Then
            i = 0
        Else
            i = 1
        End If
        If CType(i, Boolean) Then
            If flds("visibility") > 2 Then
                strErr &= "visibility" & vbTab & "value invalid or not set" & vbCr
                ValidatePersonFields = False
            End If
        End If
        If Not flds("birthdate_dy") Is Nothing AndAlso Not flds("birthdate_dy") Is DBNull.Value Then
            i = 0
        Else
            i = 1
        End If
        ' Zero counts as not given. Day is checked against 1 to 31 only, with no month check, so
        ' day 31 with month 2 passes.
        If Not CType(i, Boolean) AndAlso Not (flds("birthdate_dy") = 0) Then
            If (flds("birthdate_dy") < 1) Or (flds("birthdate_dy") > 31) Then
                strErr &= "Birthdate Day value" & vbTab & "("
                strErr &= CType(flds("birthdate_dy"), String) & "). Is not" & vbTab & "in" & vbTab & "range (1-31)" & vbCr
                ValidatePersonFields = False
            End If
        End If
        If Not flds("birthdate_mo") Is DBNull.Value AndAlso Not flds("birthdate_mo") Is Nothing Then
            i = 0
        Else
            i = 1
        End If
        If Not CType(i, Boolean) AndAlso Not (flds("birthdate_mo") = 0) Then
            If (flds("birthdate_mo") < 1) Or (flds("birthdate_mo") > 12) Then
                strErr &= "Birthdate Month value" & vbTab & "("
                strErr &= CType(flds("birthdate_mo"), String) & "). Is not in range (1-12)" & vbCr
                ValidatePersonFields = False
            End If
        End If
        If Not flds("birthdate_yr") Is DBNull.Value AndAlso Not flds("birthdate_yr") Is Nothing Then
            i = 0
        Else
            i = 1
        End If
        ' Only negative years are rejected here. ProcessPersonDOB later clears 1900 and earlier,
        ' including a year of zero.
        If Not CType(i, Boolean) AndAlso Not (flds("birthdate_yr") = 0) Then
            If flds("birthdate_yr") < 0 Then
                strErr &= "Birthdate Year value ("
                strErr &= CType(flds("birthdate_yr"), String) & "). Can not be" & vbTab & "negative." & vbCr
                ValidatePersonFields = False
            End If
        End If
        If Not flds("suffix") Is Nothing AndAlso Not flds("suffix") Is DBNull.Value Then
            i = 0
        Else
            i = 1
        End If
        If Not CType(i, Boolean) AndAlso Not (flds("suffix") = "") Then
            If CType(flds("suffix"), String).Length > 10 Then
                strErr &= "Suffix" & vbTab & "is" & vbTab & "too long. ("
                strErr &= CType(flds("suffix"), String).Length & ")." & vbCr
                ValidatePersonFields = False
            End If
        End If
        If Not flds("honorific") Is Nothing AndAlso Not flds("honorific") Is DBNull.Value Then
            i = 0
        Else
            i = 1
        End If
        If Not CType(i, Boolean) AndAlso Not (flds("honorific") = "") Then
            If CType(flds("honorific"), String).Length > 10 Then
                strErr &= "Title is too long. ("
                strErr &= CType(flds("honorific"), String).Length & ")." & vbCr
                ValidatePersonFields = False
            End If
        End If
        ' preferred_name is limited to 20 characters, which is shorter than the other name fields.
        If Not flds("preferred_name") Is Nothing AndAlso Not flds("preferred_name").Equals(DBNull.Value) Then
            i = 1
        Else
            i = 0
        End If
        If CType(i, Boolean) Then
            If CType(flds("preferred_name"), String).Length > 20 Then
                strErr &= "Preferred name is too long." & vbTab & "("
                strErr &= CType(flds("preferred_name"), String).Length & ")." & vbCr
                ValidatePersonFields = False
            End If
        End If
        ' Unlike the other fields, only DBNull is skipped here. An empty string is turned into
        ' DBNull in the caller's Hashtable, and anything else must be "M" or "F".
        If flds("gender") IsNot DBNull.Value Then
            If flds("gender").ToString = String.Empty Then
                flds("gender") = DBNull.Value
            ElseIf (flds("gender") <> "M") And (flds("gender") <> "F") Then
                strErr &= "Gender must" & vbTab & "be 'M' or 'F'" & vbTab & "or" & vbTab & "string.Empty or DBNull." & vbCr
                ValidatePersonFields = False
            End If
        End If

        If flds("preferred_language_code") Is Nothing OrElse flds("preferred_language_code") Is DBNull.Value Then
            i = 0
        Else
            i = 1
        End If
        ' An empty string or Guid.Empty becomes DBNull. Any other text is parsed as a Guid, and
        ' text that is not a Guid makes New Guid throw a FormatException.
        If CType(i, Boolean) Then
            Dim fg As Boolean
            fg = flds("preferred_language_code").ToString = String.Empty
            If Not fg Then
                zid = New Guid(flds("preferred_language_code").ToString)
                nd = zid
            End If
            If fg Or nd.Equals(Guid.Empty) Then
                flds("preferred_language_code") = DBNull.Value
            End If
        End If
    End Function
    Private Function FindPerson_3(ByVal Firstname As String, ByVal Lastname As String, ByVal WhereClause As String) As DataSet
        Dim strSql As String = String.Empty
        Dim cmdPerson As SqlClient.SqlDataAdapter
        Dim dsPerson As DataSet
        If Firstname <> "" Then
            strSql &= " first_name LIKE @first_name + '%' "
        End If
        If Lastname <> "" Then
            If strSql <> "" Then
                strSql &= " AND "
            End If
            strSql &= " last_name LIKE @last_name + '%' "
        End If
        If strSql <> "" OrElse WhereClause <> "" Then
            If strSql <> "" Then
                strSql &= " AND "
            End If
            strSql = "WHERE" & vbTab & strSql & WhereClause
        End If
        cmdPerson = New SqlClient.SqlDataAdapter _
                    ("SELECT vwPersonFull.* FROM vwPersonFull " & strSql & _
                        " ORDER BY last_name, first_name", _
                     m_ConnectionString)
        If Firstname <> "" Then cmdPerson.SelectCommand.Parameters.AddWithValue("@first_name", Firstname)
        If Lastname <> "" Then cmdPerson.SelectCommand.Parameters.AddWithValue("@last_name", Lastname)
        dsPerson = New DataSet
        cmdPerson.Fill(dsPerson, "Person")

        If dsPerson.Tables("Person").Rows.Count > 0 Then
            Return dsPerson
        Else
            Return Nothing
        End If

    End Function
    ''' <summary>
    ''' Reads code and description from the named table, keeping rows with visibility = 1 sorted by
    ''' description. The result table is named data_set_table. The adapter opens and closes the
    ''' connection itself during Fill.
    ''' </summary>
    Private Function FillCodeTableDataSet(ByVal table As String, ByVal data_set_table As String) As DataSet
        Dim cmd As SqlClient.SqlDataAdapter
        Dim cn As New SqlClient.SqlConnection(m_ConnectionString)
        cmd = New SqlClient.SqlDataAdapter("SELECT code, description FROM" & vbTab & _
                                   table & " WHERE" & vbTab & "visibility = 1 ORDER BY" & vbTab & "description", cn)

        Dim ds As New DataSet
        cmd.Fill(ds, data_set_table)
        Return ds

    End Function

    ''' <summary>
    ''' The result table names differ from the database tables: Race becomes "race" and
    ''' World_Language becomes "Language", so callers must use these names.
    ''' </summary>
    Public Function GetPersonRaceDDL() As DataSet
        Return FillCodeTableDataSet("Race", "race")
    End Function
    Public Function GetPersonEthnicityDDL() As DataSet
        Return FillCodeTableDataSet("Ethnicity", "Ethnicity")
    End Function
    Public Function GetPersonLanguageDDL() As DataSet
        Return FillCodeTableDataSet("World_Language", "Language")
    End Function
    Public Function GetEducationDDL() As DataSet
        Return FillCodeTableDataSet("Education", "Education")
    End Function
#End Region

End Class
