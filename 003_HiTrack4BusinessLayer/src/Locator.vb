' Manages a party's address, phone number and e-mail records through three data sets that are
' created once per Locator and reused by every call. Each Get method clears its data set and loads
' it for one party_id. Add, Modify and Delete validate or key the input, change rows in the
' matching data set and send the change to the database straight away. Validation runs
' ValidateCommon first and then the type-specific checks, collecting every failure message into
' one string instead of stopping at the first. SQL and HiTrack errors raised while saving are
' rethrown as a new SQLException that says nothing was saved.
Imports HiTrack_4.BusinessLayer.Exceptions

''' <summary>
''' One instance is one session: the same connection string, user name and timeout are applied to
''' all three data sets in the constructor.
''' </summary>
Public Class Locator

#Region "PRIVATE MEMBERS"
    ' Declare a connection string variable.
    Dim m_ConnectionString As String

    ' Declare objects that will access the data.
    Dim m_dsPhone As PhoneNumberDataSet
    ''' <summary>
    ''' Each data set is a single instance shared by every call on this Locator. A Get clears rows
    ''' that an earlier Get or Add left in it, and the object a Get returns is this same instance.
    ''' </summary>
    Dim m_dsAddr As AddressDataSet
    Dim m_dsEmail As EmailDataSet
#End Region

#Region "PUBLIC METHODS"

#Region "constructor"
    ''' <summary>
    ''' Creates the three data sets on the same connection string and gives each the same user name
    ''' and timeout through SetSessionVariables, in phone, address, e-mail order. Every other member
    ''' uses these fields without a null check, so they are only usable after this has finished.
    ''' </summary>
    Public Sub New(ByVal ConnectionString As String, ByVal current_user_name As String, ByVal db_timeout As Short)
        ' The connection string is also kept on its own because the Add methods pass it to
        ' BaseDataSet.GetNextGuid to obtain new ids.
        m_ConnectionString = ConnectionString
        ' Initialize the Locator session
        '
        ' Start with the phone number dataset
        m_dsPhone = New PhoneNumberDataSet(m_ConnectionString)
        ' setup session variables
        '
        m_dsPhone.SetSessionVariables(current_user_name, db_timeout)

        ' NEXT:  create the address dataset
        m_dsAddr = New AddressDataSet(m_ConnectionString)
        ' setup session variables
        '
        m_dsAddr.SetSessionVariables(current_user_name, db_timeout)

        ' THEN DO THE SAME FOR THE EMAIL DATASET
        m_dsEmail = New EmailDataSet(m_ConnectionString)

        ' setup session variables
        '
        m_dsEmail.SetSessionVariables(current_user_name, db_timeout)

    End Sub
#End Region

#Region "Locator addresses"
    ''' <summary>
    ''' Accepts exactly one search parameter, party_id, and rejects anything else before the
    ''' database is touched. The returned object is the Locator's own address data set rather than a
    ''' new one, so a later Get, Add or Modify on this Locator changes what the caller holds.
    ''' </summary>
    Public Function GetAddress(ByVal params As Hashtable) As AddressDataSet
        ' The Count test catches both an empty hashtable and one with extra keys. The Contains
        ' test then only has to confirm that the single key is party_id.
        If (params.Count <> 1) Then
            Throw New IllegalParameterException("AddressDataSet.Fill() only requires 1 parameter.")
        ElseIf (Not params.Contains("party_id")) Then
            Throw New IllegalParameterException("AddressDataSet.Fill() must have party_id as its parameter.")
        End If

        ' Clearing first drops rows left by earlier calls, so only what this Fill loads remains in
        ' the Address table.
        m_dsAddr.Clear()
        m_dsAddr.Fill(params, "Address")
        Return Me.m_dsAddr
    End Function

    ''' <summary>
    ''' Validates the fields, makes sure an id exists, adds one row to the Address table and saves
    ''' it at once, then returns the id. When validation fails, FieldValidationFailureException
    ''' carries every collected message and nothing is added to the data set.
    ''' </summary>
    Public Function AddAddress(ByVal addrFlds As Hashtable) As Guid
        ' strErr starts empty because the validators only append to it with &=.
        Dim strErr As String = String.Empty

        If (ValidateAddressFields(addrFlds, strErr)) Then
            Try
                ' create a guid for id
                If Not addrFlds.Contains("id") Then
                    ' A missing id key gets a fresh value from BaseDataSet.GetNextGuid. The
                    ' caller's hashtable is changed in place, so the caller also sees the new id.
                    addrFlds.Item("id") = BaseDataSet.GetNextGuid(m_ConnectionString)
                ElseIf addrFlds.Item("id").Equals(Guid.Empty) Then
                    ' An id equal to Guid.Empty is treated like a missing one and replaced in the
                    ' same way.
                    addrFlds.Item("id") = BaseDataSet.GetNextGuid(m_ConnectionString)
                End If

                ' Add the address to the data set.
                Me.m_dsAddr.AddRow("Address", addrFlds)

                ' Update the database.
                Me.m_dsAddr.Update("Address")
            Catch exceTbl As TableDoesNotExistException
                ' This exception passes through with its own type. It is listed before the broader
                ' clauses so that, should it also match one of them, it is not rewrapped.
                Throw exceTbl
            Catch exceSQL As SQLException
                ' Only the text of the database error is carried over, after a line break, into a
                ' new SQLException that states no address data was saved.
                strErr = "HiTrack received the following SQL exception from the database.	 "
                strErr &= "No address	data was saved	to	the database." & ControlChars.CrLf & exceSQL.Message

                Throw New SQLException(strErr)
            Catch exce As HiTrackException
                ' A HiTrackException is also reported as an SQLException, so callers see one
                ' exception type for both kinds of save failure.
                strErr = "HiTrack received the following exception.	"
                strErr &= "No address	data was saved	to	the database." & ControlChars.CrLf & exce.Message
                Throw New SQLException(strErr)
            End Try
        Else
            Throw New FieldValidationFailureException(strErr)
        End If

        ' The id is read back from the hashtable, so it is the generated value when one was needed
        ' and the caller's own value otherwise.
        Return CType(addrFlds.Item("id"), Guid)
    End Function

    ''' <summary>
    ''' Expects addrFlds to carry both id and party_id, which form the two-part key that ModifyRow
    ''' looks up. The change is saved immediately with a parameterless Update on the address data
    ''' set.
    ''' </summary>
    Public Sub ModifyAddress(ByVal addrFlds As Hashtable)
        Dim strErr As String = String.Empty
        ' pk(1) sets the upper bound to 1, which gives two slots: the record id at 0 and party_id
        ' at 1.
        Dim pk(1) As Guid

        If (ValidateAddressFields(addrFlds, strErr)) Then
            Try
                ' determine whether we have the record, if not, call to retrieve
                If Me.m_dsAddr.Address.Rows.Count = 0 Then
                    Dim params As New Hashtable
                    ' party_id comes from the fields being saved, so the load brings in that
                    ' party's addresses, which must include the row being changed.
                    params.Add("party_id", addrFlds.Item("party_id"))
                    Me.m_dsAddr.Fill(params, "Address")
                End If

                ' A missing id converts to Guid.Empty, because VB turns Nothing into the default
                ' value. A value of another type fails the conversion with an exception that none
                ' of the Catch clauses takes.
                pk(0) = CType(addrFlds.Item("id"), Guid)
                pk(1) = CType(addrFlds.Item("party_id"), Guid)
                Me.m_dsAddr.ModifyRow(pk, "Address", addrFlds)

                ' Update the database.
                Me.m_dsAddr.Update()
            Catch exceSQL As SQLException
                ' No TableDoesNotExistException clause comes first here, so a HiTrackException of
                ' any subtype is turned into an SQLException.
                strErr = "Received an SQL exception.  No	address information has been	"
                strErr &= "changed	in	the database." & ControlChars.CrLf & exceSQL.Message
                Throw New SQLException(strErr)
            Catch exce As HiTrackException
                strErr = "Received an exception.  No	address information has been	"
                strErr &= "changed	in	the database." & ControlChars.CrLf & exce.Message
                Throw New SQLException(strErr)
            End Try
        Else
            Throw New FieldValidationFailureException(strErr)
        End If
    End Sub

    ''' <summary>
    ''' The key array is passed unchanged to DeleteRow and to KeyText for messages. The deletion is
    ''' sent to the database right away with Update on the Address table.
    ''' </summary>
    Public Sub DeleteAddress(ByVal addr_id As Guid())
        Dim strErr As String
        Try
            Me.m_dsAddr.DeleteRow(addr_id, "Address")
            Me.m_dsAddr.Update("Address")
        Catch exceTbl As TableDoesNotExistException
            Throw exceTbl
        Catch exceSQL As SQLException
            ' KeyText lists every key value separated by commas, so the message names the record
            ' that was left in place.
            strErr = "Received an SQL exception.	 Address	record	(" & KeyText(addr_id)
            strErr &= ") was not	deleted from the database." & ControlChars.CrLf & exceSQL.Message
            Throw New SQLException(strErr)
        Catch exce As HiTrackException
            strErr = "Received an exception.  Address	record	(" & KeyText(addr_id)
            strErr &= ") was not	deleted from the database." & ControlChars.CrLf & exce.Message
            Throw New SQLException(strErr)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when ValidateCommon and every address check pass. Each failure appends a
    ''' line to strErr and clears the flag, and no check stops the ones after it. Keys that are
    ''' absent, DBNull or empty strings are skipped, because a Hashtable gives Nothing for a missing
    ''' key. That leaves party_id and change_user_id, both checked in ValidateCommon, as the only
    ''' required values.
    ''' </summary>
    Private Function ValidateAddressFields(ByVal flds As Hashtable, ByRef strErr As String) As Boolean
        ' start with the optimistic approach
        '
        Dim bTrue As Boolean = True
        Dim strVal As String

        ' FIRST VALIDATE COMMON VALUES
        '
        bTrue = ValidateCommon(flds, strErr)

        ' address_type
        '
        If (Not (flds.Item("address_type") Is DBNull.Value OrElse flds.Item("address_type") Is Nothing OrElse flds.Item("address_type") = "")) Then
            ' The guard tests DBNull and Nothing before the string comparison, and OrElse stops at
            ' the first true test. As a result, only real values reach the = "" comparison and the
            ' check below.
            strVal = CType(flds.Item("address_type"), String)
            ' And evaluates both comparisons, and the value passes only when it equals D or F.
            If (strVal <> "D" And strVal <> "F") Then
                strErr &= "Address_type must be	either 'F' or	'D'.  F=Foreign	or D=Domestic" & ControlChars.Cr
                bTrue = False
            End If
        End If

        ' address_use
        '
        If (Not (flds.Item("address_use") Is DBNull.Value OrElse flds.Item("address_use") Is Nothing OrElse flds.Item("address_use") = "")) Then
            strVal = CType(flds.Item("address_use"), String)
            ' Same pattern as address_type: only R or M is accepted.
            If (strVal <> "R" And strVal <> "M") Then
                strErr &= "Address_use	must be either 'R' or 'M'.  R=Residential	or	M=Mailing" & ControlChars.Cr
                bTrue = False
            End If
        End If

        ' line_1
        '
        If (Not (flds.Item("line_1") Is DBNull.Value OrElse flds.Item("line_1") Is Nothing OrElse flds.Item("line_1") = "")) Then
            ' line_1 may hold up to 64 characters. For example, a 70-character value fails and
            ' adds a message ending with (70).
            If (CType(flds.Item("line_1"), String).Length > 64) Then
                strErr &= "Line_1 value	is	too long. (" & CType(flds.Item("line_1"), String).Length & ")." & ControlChars.Cr
                bTrue = False
            End If
        End If

        ' line_2
        '
        If (Not (flds.Item("line_2") Is DBNull.Value OrElse flds.Item("line_2") Is Nothing OrElse flds.Item("line_2") = "")) Then
            If (CType(flds.Item("line_2"), String).Length > 64) Then
                strErr &= "Line_2 value	is	too long. (" & CType(flds.Item("line_2"), String).Length & ")." & ControlChars.Cr
                bTrue = False
            End If
        End If

        ' line_3
        '
        If (Not (flds.Item("line_3") Is DBNull.Value OrElse flds.Item("line_3") Is Nothing OrElse flds.Item("line_3") = "")) Then
            If (CType(flds.Item("line_3"), String).Length > 64) Then
                strErr &= "Line_3 value	is	too long. (" & CType(flds.Item("line_3"), String).Length & ")." & ControlChars.Cr
                bTrue = False
            End If
        End If

        ' city_state_zip_equiv
        '
        If (Not (flds.Item("city_state_zip_equiv") Is DBNull.Value OrElse flds.Item("city_state_zip_equiv") Is Nothing OrElse flds.Item("city_state_zip_equiv") = "")) Then
            If (CType(flds.Item("city_state_zip_equiv"), String).Length > 64) Then
                strErr &= "City_state_zip_equiv value is too long. (" & CType(flds.Item("city_state_zip_equiv"), String).Length & ")." & ControlChars.Cr
                bTrue = False
            End If
        End If

        ' city
        '
        If (Not (flds.Item("city") Is DBNull.Value OrElse flds.Item("city") Is Nothing OrElse flds.Item("city") = "")) Then
            ' City has a tighter limit of 32 characters, so a 33-character city fails while 32
            ' passes.
            If (CType(flds.Item("city"), String).Length > 32) Then
                strErr &= "City	value is too long. (" & CType(flds.Item("city"), String).Length & ")." & ControlChars.Cr
                bTrue = False
            End If
        End If

        ' county
        '
        If (Not (flds.Item("county") Is DBNull.Value OrElse flds.Item("county") Is Nothing OrElse flds.Item("county") = "")) Then
            ' County allows up to 100 characters, the widest limit among the address fields.
            If (CType(flds.Item("county"), String).Length > 100) Then
                strErr &= "County value	is	too long. (" & CType(flds.Item("county"), String).Length & ")." & ControlChars.Cr
                bTrue = False
            End If
        End If

        ' state
        '
        If (Not (flds.Item("state") Is DBNull.Value OrElse flds.Item("state") Is Nothing OrElse flds.Item("state") = "")) Then
            If (CType(flds.Item("state"), String).Length > 20) Then
                strErr &= "State value is too long. (" & CType(flds.Item("state"), String).Length & ")." & ControlChars.Cr
                bTrue = False
            End If
        End If

        ' zip
        '
        If (Not (flds.Item("zip") Is DBNull.Value OrElse flds.Item("zip") Is Nothing OrElse flds.Item("zip") = "")) Then
            ' Zip allows up to 10 characters, so an 11-character value fails with (11) in its
            ' message.
            If (CType(flds.Item("zip"), String).Length > 10) Then
                strErr &= "Zip	value is too	long. (" & CType(flds.Item("zip"), String).Length & ")." & ControlChars.Cr
                bTrue = False
            End If
        End If

        ' country
        '
        If (Not (flds.Item("country") Is DBNull.Value OrElse flds.Item("country") Is Nothing OrElse flds.Item("country") = "")) Then
            If (CType(flds.Item("country"), String).Length > 64) Then
                strErr &= "Country value is too long. (" & CType(flds.Item("country"), String).Length & ")." & ControlChars.Cr
                bTrue = False
            End If
        End If

        ' PO_Box
        '
        If (Not (flds.Item("PO_Box") Is DBNull.Value OrElse flds.Item("PO_Box") Is Nothing OrElse flds.Item("PO_Box") = "")) Then
            If (CType(flds.Item("PO_Box"), String).Length > 32) Then
                strErr &= "PO_box value is too long. (" & CType(flds.Item("PO_Box"), String).Length & ")." & ControlChars.Cr
                bTrue = False
            End If
        End If

        ' zip4
        '
        If (Not (flds.Item("zip4") Is DBNull.Value OrElse flds.Item("zip4") Is Nothing OrElse flds.Item("zip4") = "")) Then
            ' zip4 allows at most 4 characters, and a 5-character value is rejected.
            If (CType(flds.Item("zip4"), String).Length > 4) Then
                strErr &= "Zip4 value	is	too long. (" & CType(flds.Item("zip4"), String).Length & ")." & ControlChars.Cr
                bTrue = False
            End If
        End If

        ' carrier_route_code
        '
        If (Not (flds.Item("carrier_route_code") Is DBNull.Value OrElse flds.Item("carrier_route_code") Is Nothing OrElse flds.Item("carrier_route_code") = "")) Then
            ' The carrier route code is limited to 5 characters.
            If (CType(flds.Item("carrier_route_code"), String).Length > 5) Then
                strErr &= "Carrier_route_code value	is	too long.	(" & CType(flds.Item("carrier_route_code"), String).Length & ")." & ControlChars.Cr
                bTrue = False
            End If
        End If

        ' postal_country_code
        '
        If (Not (flds.Item("postal_country_code") Is DBNull.Value OrElse flds.Item("postal_country_code") Is Nothing OrElse flds.Item("postal_country_code") = "")) Then
            ' The postal country code, postal state code and delivery point below each allow up to
            ' 6 characters.
            If (CType(flds.Item("postal_country_code"), String).Length > 6) Then
                strErr &= "Postal_country_code value	is too long. (" & CType(flds.Item("postal_country_code"), String).Length & ")." & ControlChars.Cr
                bTrue = False
            End If
        End If

        ' postal_state_code
        '
        If (Not (flds.Item("postal_state_code") Is DBNull.Value OrElse flds.Item("postal_state_code") Is Nothing OrElse flds.Item("postal_state_code") = "")) Then
            If (CType(flds.Item("postal_state_code"), String).Length > 6) Then
                strErr &= "Postal_state_code value	is too long. (" & CType(flds.Item("postal_state_code"), String).Length & ")." & ControlChars.Cr
                bTrue = False
            End If
        End If

        '  delivery_point
        '
        If (Not (flds.Item("delivery_point") Is DBNull.Value OrElse flds.Item("delivery_point") Is Nothing OrElse flds.Item("delivery_point") = "")) Then
            If (CType(flds.Item("delivery_point"), String).Length > 6) Then
                strErr &= "Delivery_point value	is	too long.	(" & CType(flds.Item("delivery_point"), String).Length & ")." & ControlChars.Cr
                bTrue = False
            End If
        End If

        ' CASS_certified
        '
        If (Not (flds.Item("CASS_certified") Is DBNull.Value OrElse flds.Item("CASS_certified") Is Nothing OrElse flds.Item("CASS_certified") = "")) Then
            ' The value is compared late-bound with the strings Y and N, and it passes only when
            ' it equals one of them.
            If (flds.Item("CASS_certified") <> "Y" And flds.Item("CASS_certified") <> "N") Then
                strErr &= "CASS_certified must be 'Y' or 'N'." & ControlChars.Cr
                bTrue = False
            End If
        End If

        ' Returning the flag instead of throwing leaves the exception to the Add and Modify
        ' callers, which pass strErr into FieldValidationFailureException.
        Return (bTrue)
    End Function
#End Region

#Region "Locator phone numbers"
    ''' <summary>
    ''' Same one-key contract as GetAddress, party_id only. The same shared phone data set instance
    ''' is returned, now loaded from the Phone_Number table.
    ''' </summary>
    Public Function GetPhoneNumber(ByVal params As Hashtable) As PhoneNumberDataSet
        If (params.Count <> 1) Then

            Throw New IllegalParameterException("PhoneNumberDataSet.Fill() only requires 1	parameter.")

        ElseIf (Not params.Contains("party_id")) Then

            Throw New IllegalParameterException("PhoneNumberDataSet.Fill() must	have party_id	as its parameter.")

        End If

        ' clear out any previous work
        '
        m_dsPhone.Clear()

        ' now ask the dataset to fill itself
        '
        m_dsPhone.Fill(params, "Phone_Number")

        ' return a reference to the dataset
        '
        Return Me.m_dsPhone
    End Function

    ''' <summary>
    ''' Follows the AddAddress sequence step for step against the Phone_Number table: validate,
    ''' supply an id, add the row, save, and return the id.
    ''' </summary>
    Public Function AddPhoneNumber(ByVal phnumFlds As Hashtable) As Guid
        Dim strErr As String = String.Empty

        If (ValidatePhoneNumberFields(phnumFlds, strErr)) Then
            Try
                ' create a guid for id
                '
                If Not phnumFlds.Contains("id") Then
                    ' A missing id and an id of Guid.Empty both receive a value from GetNextGuid,
                    ' written back into the caller's hashtable.
                    phnumFlds.Item("id") = BaseDataSet.GetNextGuid(m_ConnectionString)
                ElseIf phnumFlds.Item("id").Equals(Guid.Empty) Then
                    phnumFlds.Item("id") = BaseDataSet.GetNextGuid(m_ConnectionString)
                End If

                ' Add the phnum to the data set.
                Me.m_dsPhone.AddRow("Phone_Number", phnumFlds)

                ' Update the database.
                Me.m_dsPhone.Update("Phone_Number")
            Catch exceTbl As TableDoesNotExistException
                ' Passed through unwrapped, as in AddAddress.
                Throw exceTbl
            Catch exceSQL As SQLException
                strErr = "HiTrack received the following SQL exception from the database.	 "
                strErr &= "No phone number	data was saved	to	the database." & ControlChars.CrLf & exceSQL.Message
                ' The new SQLException keeps only the message text of the database error.
                Throw New SQLException(strErr)
            Catch exce As HiTrackException
                strErr = "HiTrack received the following exception.	"
                strErr &= "No phone number	data was saved	to	the database." & ControlChars.CrLf & exce.Message
                Throw New SQLException(strErr)
            End Try
        Else
            Throw New FieldValidationFailureException(strErr)
        End If

        Return CType(phnumFlds.Item("id"), Guid)
    End Function

    ''' <summary>
    ''' Mirrors ModifyAddress: it loads by party_id only when Phone_Number is empty, then modifies
    ''' the row keyed by id and party_id and saves it.
    ''' </summary>
    Public Sub ModifyPhoneNumber(ByVal phnumFlds As Hashtable)
        Dim strErr As String = String.Empty
        Dim pk(1) As Guid


        If (ValidatePhoneNumberFields(phnumFlds, strErr)) Then
            Try
                ' determine whether we have the record, if not, call to retrieve
                If Me.m_dsPhone.Phone_Number.Rows.Count = 0 Then
                    Dim params As New Hashtable
                    params.Add("party_id", phnumFlds.Item("party_id"))
                    Me.m_dsPhone.Fill(params, "Phone_Number")
                End If

                ' The key order, id then party_id, matches ModifyAddress and ModifyEmail.
                pk(0) = CType(phnumFlds.Item("id"), Guid)
                pk(1) = CType(phnumFlds.Item("party_id"), Guid)
                Me.m_dsPhone.ModifyRow(pk, "Phone_Number", phnumFlds)

                ' Update the database.
                Me.m_dsPhone.Update()
            Catch exceSQL As SQLException
                strErr = "Received an SQL exception.  No	phone number information has been	"
                strErr &= "changed	in	the database." & ControlChars.CrLf & exceSQL.Message
                Throw New SQLException(strErr)
            Catch exce As HiTrackException
                strErr = "Received an exception.  No	phone	number information has been	"
                strErr &= "changed	in	the database." & ControlChars.CrLf & exce.Message
                Throw New SQLException(strErr)
            End Try
        Else
            Throw New FieldValidationFailureException(strErr)
        End If
    End Sub

    ''' <summary>
    ''' Deletes by the given key array and saves the Phone_Number table at once. Failures are
    ''' reported with the key values in the message.
    ''' </summary>
    Public Sub DeletePhoneNumber(ByVal phnum_id As Guid())
        Dim strErr As String
        Try
            Me.m_dsPhone.DeleteRow(phnum_id, "Phone_Number")
            Me.m_dsPhone.Update("Phone_Number")
        Catch exceTbl As TableDoesNotExistException
            Throw exceTbl
        Catch exceSQL As SQLException
            strErr = "Received an SQL exception.	 Phone_Number record (" & KeyText(phnum_id)
            strErr &= ") was not	deleted from the database." & ControlChars.CrLf & exceSQL.Message
            Throw New SQLException(strErr)
        Catch exce As HiTrackException
            strErr = "Received an exception.  Phone_Number record (" & KeyText(phnum_id)
            strErr &= ") was not	deleted from the database." & ControlChars.CrLf & exce.Message
            Throw New SQLException(strErr)
        End Try
    End Sub

    ''' <summary>
    ''' Adds the phone checks to ValidateCommon's result. best_start and best_end must lie between 0
    ''' and 1439 inclusive, and phone_number may be at most 32 characters.
    ''' </summary>
    Private Function ValidatePhoneNumberFields(ByVal flds As Hashtable, ByRef strErr As String) As Boolean
        ' start with the optimistic approach
        '
        Dim bTrue As Boolean = True

        ' FIRST VALIDATE COMMON VALUES
        '
        bTrue = ValidateCommon(flds, strErr)

        ' best_end
        '
        If Not (flds.Item("best_end") Is DBNull.Value Or flds.Item("best_end") Is Nothing) Then
            ' The guard uses Or, so both Is tests run, which is harmless because Is never throws.
            ' A present value goes to a late-bound numeric comparison: 1440 or -1 fails, while 0
            ' and 1439 pass.
            If (flds.Item("best_end") > 1439 Or flds.Item("best_end") < 0) Then
                strErr &= "Best_time_end	must be between 0 and 1439." & ControlChars.Cr
                bTrue = False
            End If
        End If

        ' best_start
        '
        If Not (flds.Item("best_start") Is DBNull.Value Or flds.Item("best_start") Is Nothing) Then
            ' Same bounds as best_end. The two values are checked independently, and neither is
            ' compared with the other.
            If (flds.Item("best_start") > 1439 Or flds.Item("best_start") < 0) Then
                strErr &= "Best_time_start must be	between	0 and 1439." & ControlChars.Cr
                bTrue = False
            End If
        End If

        ' phone_number
        '
        If (Not (flds.Item("phone_number") Is DBNull.Value OrElse flds.Item("phone_number") Is Nothing OrElse flds.Item("phone_number") = "")) Then
            ' Up to 32 characters are allowed, and an empty string is skipped like a missing
            ' value.
            If (CType(flds.Item("phone_number"), String).Length > 32) Then
                strErr &= "Phone number	value is too	long. (" & CType(flds.Item("phone_number"), String).Length & ")." & ControlChars.Cr
                bTrue = False
            End If
        End If

        ' False here means at least one message was appended to strErr by this method or by
        ' ValidateCommon.
        Return (bTrue)
    End Function
#End Region

#Region "Locator email"
    ''' <summary>
    ''' Same one-key contract as the other Get methods. It clears and reloads the shared e-mail data
    ''' set from the E_mail table.
    ''' </summary>
    Public Function GetEmail(ByVal params As Hashtable) As EmailDataSet
        If (params.Count <> 1) Then
            Throw New IllegalParameterException("EmailDataSet.Fill() only requires 1 parameter.")
        ElseIf (Not params.Contains("party_id")) Then
            Throw New IllegalParameterException("EmailDataSet.Fill() must have party_id as its parameter.")
        End If

        m_dsEmail.Clear()
        m_dsEmail.Fill(params, "E_mail")
        Return Me.m_dsEmail
    End Function

    ''' <summary>
    ''' Same sequence as AddAddress against the E_mail table. The id written into emailFlds,
    ''' generated or supplied, is returned.
    ''' </summary>
    Public Function AddEmail(ByVal emailFlds As Hashtable) As Guid
        Dim strErr As String = String.Empty

        If (ValidateEmailFields(emailFlds, strErr)) Then
            Try
                ' create a guid for id
                If Not emailFlds.Contains("id") Then
                    ' New ids come from the database through GetNextGuid on the stored connection
                    ' string.
                    emailFlds.Item("id") = BaseDataSet.GetNextGuid(m_ConnectionString)
                ElseIf emailFlds.Item("id").Equals(Guid.Empty) Then
                    emailFlds.Item("id") = BaseDataSet.GetNextGuid(m_ConnectionString)
                End If

                ' Add the email to the data set.
                Me.m_dsEmail.AddRow("E_mail", emailFlds)

                ' Update the database.
                Me.m_dsEmail.Update("E_mail")
            Catch exceTbl As TableDoesNotExistException
                Throw exceTbl
            Catch exceSQL As SQLException
                strErr = "HiTrack received the following SQL exception from the database.	 "
                strErr &= "No email	data was saved	to	the database." & ControlChars.CrLf & exceSQL.Message
                Throw New SQLException(strErr)
            Catch exce As HiTrackException
                strErr = "HiTrack received the following exception.	"
                strErr &= "No email	data was saved	to	the database." & ControlChars.CrLf & exce.Message
                Throw New SQLException(strErr)
            End Try
        Else
            Throw New FieldValidationFailureException(strErr)
        End If
        ' Reached only after the row was added and saved, since every failure path above throws.
        Return CType(emailFlds.Item("id"), Guid)
    End Function

    ''' <summary>
    ''' Mirrors ModifyAddress for the E_mail table, with the same two-part key and the same
    ''' load-only-when-empty rule.
    ''' </summary>
    Public Sub ModifyEmail(ByVal emailFlds As Hashtable)
        Dim strErr As String = String.Empty
        Dim pk(1) As Guid

        If (ValidateEmailFields(emailFlds, strErr)) Then
            Try
                ' determine whether we have the record, if not, call to retrieve
                If Me.m_dsEmail.E_mail.Rows.Count = 0 Then
                    ' The lookup hashtable holds only party_id, which matches the one-key contract
                    ' that GetEmail enforces.
                    Dim pms As New Hashtable
                    pms.Add("party_id", emailFlds.Item("party_id"))
                    Me.m_dsEmail.Fill(pms, "E_mail")
                End If

                pk(0) = CType(emailFlds.Item("id"), Guid)
                pk(1) = CType(emailFlds.Item("party_id"), Guid)
                Me.m_dsEmail.ModifyRow(pk, "E_mail", emailFlds)

                ' Update the database.
                Me.m_dsEmail.Update()
            Catch exceSQL As SQLException
                strErr = "Received an SQL exception.  No	email information has been	"
                strErr &= "changed	in	the database." & ControlChars.CrLf & exceSQL.Message
                Throw New SQLException(strErr)
            Catch exce As HiTrackException
                strErr = "Received an exception.  No	email information	has been	"
                strErr &= "changed	in	the database." & ControlChars.CrLf & exce.Message
                Throw New SQLException(strErr)
            End Try
        Else
            Throw New FieldValidationFailureException(strErr)
        End If
    End Sub

    ''' <summary>
    ''' Deletes by the given key array and saves the E_mail table immediately.
    ''' </summary>
    Public Sub DeleteEmail(ByVal email_id As Guid())
        Dim strErr As String
        Try
            Me.m_dsEmail.DeleteRow(email_id, "E_mail")
            Me.m_dsEmail.Update("E_mail")
        Catch exceTbl As TableDoesNotExistException
            Throw exceTbl
        Catch exceSQL As SQLException
            strErr = "Received an SQL exception.	 E_mail record (" & KeyText(email_id)
            strErr &= ") was not	deleted from the database." & ControlChars.CrLf & exceSQL.Message
            Throw New SQLException(strErr)
        Catch exce As HiTrackException
            strErr = "Received an exception.  E_mail record (" & KeyText(email_id)
            strErr &= ") was not	deleted from the database." & ControlChars.CrLf & exce.Message
            Throw New SQLException(strErr)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a single e-mail check to ValidateCommon's result: email_address may be at most 128
    ''' characters. Its content is not checked.
    ''' </summary>
    Private Function ValidateEmailFields(ByVal flds As Hashtable, ByRef strErr As String) As Boolean
        ' start with the optimistic approach
        '
        Dim bTrue As Boolean = True

        ' FIRST VALIDATE COMMON VALUES
        '
        bTrue = ValidateCommon(flds, strErr)

        ' email_address
        '
        If (Not (flds.Item("email_address") Is DBNull.Value OrElse flds.Item("email_address") Is Nothing OrElse flds.Item("email_address") = "")) Then
            ' For example, a 129-character address fails and reports (129).
            If (CType(flds.Item("email_address"), String).Length > 128) Then
                strErr &= "Email	address value is too long.	(" & CType(flds.Item("email_address"), String).Length & ")." & ControlChars.Cr
                bTrue = False
            End If
        End If

        Return (bTrue)
    End Function
#End Region

    ''' <summary>
    ''' Saves the named tables in the order given, sending each name to its data set. Names must
    ''' match Address, Phone_Number or E_mail.
    ''' </summary>
    Public Sub Update(ByVal ParamArray TableNames As String())
        Dim iCtr As Int32
        Dim iNumParams As Int32

        ' GetUpperBound(0) is the last index, so the loop runs once per name. With no arguments it
        ' is -1 and nothing is saved.
        iNumParams = TableNames.GetUpperBound(0)

        ' iterate through the params
        '
        For iCtr = 0 To iNumParams
            Select Case TableNames(iCtr)
                Case "Address"
                    ' send an update to the address data set
                    '
                    m_dsAddr.Update("Address")
                Case "Phone_Number"
                    ' send an update to the phone number data set
                    '
                    m_dsPhone.Update("Phone_Number")
                Case "E_mail"
                    ' send an update to the email data set
                    '
                    m_dsEmail.Update("E_mail")
                Case Else
                    ' An unknown name throws at that point, after the tables listed before it have
                    ' already been saved. For example, passing Address and then Phone saves
                    ' Address and then throws for Phone.
                    Throw New TableDoesNotExistException(TableNames(iCtr) & "	does not exist.")
            End Select
        Next

    End Sub

    ''' <summary>
    ''' Saves all three tables in address, phone, e-mail order with no error handling. An exception
    ''' from one of them stops the tables after it from being sent.
    ''' </summary>
    Public Sub UpdateAll()


        Me.m_dsAddr.Update("Address")
        Me.m_dsPhone.Update("Phone_Number")

        Me.m_dsEmail.Update("E_mail")

    End Sub
#End Region

#Region "PRIVATE METHODS"
    ''' <summary>
    ''' Checks the columns that every locator table shares. party_id must be present and
    ''' change_user_id must be non-blank, while the other fields are only checked when given.
    ''' Messages are appended to the caller's strErr, so messages from both levels end up in one
    ''' string.
    ''' </summary>
    Private Function ValidateCommon(ByVal flds As Hashtable, ByRef strErr As String) As Boolean
        ' start with the optimistic approach
        '
        Dim bTrue As Boolean = True
        Dim strVal As String

        ' party_id
        '
        If flds.Item("party_id") Is DBNull.Value Or flds.Item("party_id") Is Nothing Then
            strErr &= "There	is no person associated	with this	locator	(party_id =	null)."
            bTrue = False
        End If

        ' status_code
        '
        If (Not (flds.Item("status_code") Is DBNull.Value OrElse flds.Item("status_code") Is Nothing OrElse flds.Item("status_code") = "")) Then
            strVal = CType(flds.Item("status_code"), String)
            ' Only C or H is accepted as a status code.
            If (strVal <> "C" And strVal <> "H") Then
                strErr &= "Status_code must be either: 'C' or 'H'.  C=Current	or	H=Historic" & ControlChars.Cr
                bTrue = False
            End If
        End If

        ' purpose
        '
        If (Not (flds.Item("purpose") Is DBNull.Value OrElse flds.Item("purpose") Is Nothing OrElse flds.Item("purpose") = "")) Then
            ' Purpose and source each allow up to 20 characters.
            If (CType(flds.Item("purpose"), String).Length > 20) Then
                strErr &= "Purpose	value is too	long. (" & CType(flds.Item("purpose"), String).Length & ")." & ControlChars.Cr
                bTrue = False
            End If
        End If

        ' source
        '
        If (Not (flds.Item("source") Is DBNull.Value OrElse flds.Item("source") Is Nothing OrElse flds.Item("source") = "")) Then
            If (CType(flds.Item("source"), String).Length > 20) Then
                strErr &= "Source value	is	too long. (" & CType(flds.Item("source"), String).Length & ")." & ControlChars.Cr
                bTrue = False
            End If
        End If

        ' confidence_level
        '
        If Not (flds.Item("confidence_level") Is DBNull.Value Or flds.Item("confidence_level") Is Nothing) Then
            ' Zero is allowed, and only values below zero are rejected.
            If (flds.Item("confidence_level") < 0) Then
                strErr &= "Confidence_level value cannot be negative.	(" & flds.Item("confidence_level") & ")." & ControlChars.Cr
                bTrue = False
            End If
        End If

        '  start_date_dy
        '
        If (Not (flds.Item("start_date_dy") Is DBNull.Value OrElse flds.Item("start_date_dy") Is Nothing OrElse flds.Item("start_date_dy") = 0)) Then
            ' For the date parts, zero is treated like a missing value and skipped. A day of 32
            ' fails with a range message, while 0 does not.
            If (flds.Item("start_date_dy") < 1 Or flds.Item("start_date_dy") > 31) Then
                strErr &= "Start_date_dy value	(" & flds.Item("start_date_dy") & "). Is not in	range (1-31)" & ControlChars.Cr
                bTrue = False
            End If
        End If

        '  start_date_mo
        '
        If (Not (flds.Item("start_date_mo") Is DBNull.Value OrElse flds.Item("start_date_mo") Is Nothing OrElse flds.Item("start_date_mo") = 0)) Then
            ' Months must be 1 to 12 when given, so 13 fails and 0 is skipped.
            If (flds.Item("start_date_mo") < 1 Or flds.Item("start_date_mo") > 12) Then
                strErr &= "Start_date_mo	value (" & flds.Item("start_date_mo") & "). Is not in range	(1-12)" & ControlChars.Cr
                bTrue = False
            End If
        End If

        '  start_date_yr
        '
        If (Not (flds.Item("start_date_yr") Is DBNull.Value OrElse flds.Item("start_date_yr") Is Nothing OrElse flds.Item("start_date_yr") = 0)) Then
            ' Years are only checked for sign, so any positive year passes.
            If (flds.Item("start_date_yr") < 0) Then
                strErr &= "Start_date_yr value (" & flds.Item("start_date_yr") & ").	Can	not be	negative." & ControlChars.Cr
                bTrue = False
            End If
        End If

        '  end_date_dy
        '
        If (Not (flds.Item("end_date_dy") Is DBNull.Value OrElse flds.Item("end_date_dy") Is Nothing OrElse flds.Item("end_date_dy") = 0)) Then
            ' The end date parts follow the same rules as the start date parts, and the two dates
            ' are never compared with each other.
            If (flds.Item("end_date_dy") < 1 Or flds.Item("end_date_dy") > 31) Then
                strErr &= "End_date_dy value (" & flds.Item("end_date_dy") & ").	Is	not in range (1-31)" & ControlChars.Cr
                bTrue = False
            End If
        End If

        '  end_date_mo
        '
        If (Not (flds.Item("end_date_mo") Is DBNull.Value OrElse flds.Item("end_date_mo") Is Nothing OrElse flds.Item("end_date_mo") = 0)) Then
            If (flds.Item("end_date_mo") < 1 Or flds.Item("end_date_mo") > 12) Then
                strErr &= "End_date_mo value	(" & flds.Item("end_date_mo") & "). Is not	in	range (1-12)" & ControlChars.Cr
                bTrue = False
            End If
        End If

        '  end_date_yr
        '
        If (Not (flds.Item("end_date_yr") Is DBNull.Value OrElse flds.Item("end_date_yr") Is Nothing OrElse flds.Item("end_date_yr") = 0)) Then
            If (flds.Item("end_date_yr") < 0) Then
                strErr &= "End_date_yr	value (" & flds.Item("end_date_yr") & "). Can not be negative." & ControlChars.Cr
                bTrue = False
            End If
        End If

        ' change_user_id
        '
        If (flds.Item("change_user_id") Is DBNull.Value OrElse flds.Item("change_user_id") Is Nothing OrElse flds.Item("change_user_id") = "") Then
            ' The condition has no Not, unlike the optional checks: here a missing, DBNull or
            ' empty value is the error.
            strErr &= "Change_user_id should not be blank." & ControlChars.Cr
            bTrue = False
        End If

        ' The result reflects only the common fields. The caller combines it with its own checks.
        Return (bTrue)
    End Function
    ''' <summary>
    ''' Lists the values of a key array, separated by commas, for use in messages.
    ''' </summary>
    Private Function KeyText(ByVal keys As Guid()) As String
        ' Appends ", " before every key after the first, so two keys give "k0, k1". An empty array
        ' has upper bound -1 and gives an empty string.
        Dim strKeys As String = String.Empty
        Dim iCtr As Int32
        For iCtr = 0 To keys.GetUpperBound(0)
            If iCtr > 0 Then strKeys &= ", "
            strKeys &= keys(iCtr).ToString
        Next
        Return strKeys
    End Function
#End Region

End Class
