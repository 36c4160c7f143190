' Gives callers one object for reading, adding, changing and deleting a party record and its
' addresses, phone numbers and e-mails. The party rows live in a single PartyInfoDataSet, and the
' contact details go through a Locator, both built from the same connection string, user name and
' timeout. Reads fill the datasets from hashtables of parameters. Edits change rows in memory and
' are sent to the database by the Update calls. Option Strict Off lets hashtable values be
' compared, cast and assigned without explicit conversions, as the validation and id handling
' below rely on.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports HiTrack_4.BusinessLayer.DataAccess
Imports HiTrack_4.BusinessLayer.Exceptions


Public Class PartyInfo

    Private m_PartyInfoDataSet As PartyInfoDataSet
    Private m_Locator As Locator
    Private m_ConnectionString As String

    ''' <summary>
    ''' Holds change_datetime from the first row of the latest GetPartyInfo that returned rows; a
    ''' read with no rows leaves the earlier value in place.
    ''' </summary>
    Private m_changedate As Date
    Public Sub New(ByVal ConnectionString As String, ByVal current_user_name As String, ByVal db_timeout As Short)

        m_ConnectionString = ConnectionString

        m_PartyInfoDataSet = New PartyInfoDataSet(ConnectionString)
        ' Session variables are set here, once, before any fill or update runs against this
        ' dataset.
        m_PartyInfoDataSet.SetSessionVariables(current_user_name, db_timeout)

        m_Locator = New Locator(ConnectionString, current_user_name, db_timeout)

    End Sub

    '------------------------------------------------------------------------------------
    ' Purpose:  To return all of the information for the specific party
    '------------------------------------------------------------------------------------
    Public Sub GetAllPartyInfo(ByVal PartyId As Guid, ByRef all_ds As DataSet)

        Dim address_ds As AddressDataSet
        Dim email_ds As EmailDataSet
        Dim pinfo_ds As PartyInfoDataSet
        Dim phone_ds As PhoneNumberDataSet

        ' The four reads run outside the Try, so their failures reach the caller unwrapped; only
        ' the combining step below is wrapped.
        pinfo_ds = Me.GetPartyInfo(Common.Hash("id", PartyId))
        address_ds = Me.GetAddress(Common.Hash("party_id", PartyId))
        phone_ds = Me.GetPhoneNumber(Common.Hash("party_id", PartyId))
        email_ds = Me.GetEmail(Common.Hash("party_id", PartyId))

        Try

            ' Any DataSet the caller passes in is disposed and replaced, and the caller receives
            ' the new reference through ByRef.
            If Not all_ds Is Nothing Then
                all_ds.Dispose()
                all_ds = Nothing
            End If

            all_ds = New DataSet("All_Party_Data")

            With all_ds.Tables
                ' Copy is needed because a DataTable can belong to only one DataSet, and these
                ' tables already belong to their typed datasets.
                .Add(pinfo_ds.procPartySelect.Copy)
                .Add(address_ds.Address.Copy)
                .Add(phone_ds.Phone_Number.Copy)
                .Add(email_ds.E_mail.Copy)
            End With

        Catch e As Exception

            Throw New Exception("Could not combine dataset tables." & e.Message)

        End Try

    End Sub

    Public Function GetPartyInfo(ByVal params As Hashtable) As PartyInfoDataSet

        Dim party_row As dsPartyInfo.procPartySelectRow

        ' An empty hashtable passes; a non-empty one must contain "id", though other keys may sit
        ' alongside it. For example {"id": g} passes, and {"party_id": g} throws.
        If params.Count > 0 Then

            If Not params.Contains("id") Then
                Throw New IllegalParameterException("id must be the parameter " &
                                                    "for PartyInfoDataSet.Fill()")
            End If

        End If

        ' The same dataset instance is reused for every read, so it is cleared before each fill to
        ' keep rows from an earlier read out of this result.
        m_PartyInfoDataSet.Clear()

        m_PartyInfoDataSet.Fill(params, "procPartySelect")

        If m_PartyInfoDataSet.procPartySelect.Rows.Count > 0 Then
            party_row = m_PartyInfoDataSet.procPartySelect.Rows(0)
            ' Only the first row's date is kept; assigning Rows(0) to the typed row variable
            ' relies on the implicit cast that Option Strict Off allows.
            m_changedate = party_row.change_datetime
        End If

        Return m_PartyInfoDataSet

    End Function

    Public ReadOnly Property ChangeDate As Date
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
    ''' Names are handled in order. An unknown name throws only after the names before it have been
    ''' saved, so Update("Address", "Foo") saves addresses and then throws. An empty call saves
    ''' nothing.
    ''' </summary>
    Public Sub Update(ByVal ParamArray TableNames() As String)

        For i As Integer = 0 To TableNames.GetUpperBound(0)

            Select Case TableNames(i)

                Case "procPartySelect"

                    m_PartyInfoDataSet.Update("procPartySelect")

                Case "Address"

                    m_Locator.Update("Address")

                Case "Phone_Number"

                    m_Locator.Update("Phone_Number")

                Case "E_mail"

                    m_Locator.Update("E_mail")

                Case Else

                    Throw New TableDoesNotExistException(TableNames(i) & " does not exist.")

            End Select

        Next

    End Sub

    Public Function AddParty(ByVal partyFlds As Hashtable,
                             ByVal current_facility_id As Guid) As Guid

        Dim errStr As String = String.Empty
        Dim new_id As Guid

        ' Validation runs first; if it fails, nothing is added and the collected messages go into
        ' FieldValidationFailureException.
        If ValidatePartyFields(partyFlds, errStr) Then

            Try

                ' When "id" is missing or Guid.Empty, a new Guid is fetched from the database and
                ' written back into the caller's hashtable; otherwise the given id is kept and
                ' returned.
                If Not partyFlds.Contains("id") Then  'Get id field for party
                    new_id = BaseDataSet.GetNextGuid(m_ConnectionString)
                    partyFlds.Item("id") = new_id
                Else
                    If partyFlds.Item("id").Equals(Guid.Empty) Then
                        new_id = BaseDataSet.GetNextGuid(m_ConnectionString)
                        partyFlds.Item("id") = new_id
                    Else
                        new_id = partyFlds.Item("id")
                    End If
                End If  'Has id field

                ' The row is added in memory before the save, so each failure path below deletes
                ' it and runs Update to undo the addition.
                m_PartyInfoDataSet.AddRow("procPartySelect", partyFlds)

                Try

                    ' The current facility id is passed as an extra parameter to the save of the
                    ' new party row.
                    m_PartyInfoDataSet.UpdateWithParams(Common.Hash("facility_id", current_facility_id), "procPartySelect")

                Catch oSQLEx As SqlClient.SqlException

                    m_PartyInfoDataSet.DeleteRow(new_id, "procPartySelect")
                    m_PartyInfoDataSet.Update("procPartySelect")
                    errStr = "Received an SQL exception when saving" & ControlChars.Cr
                    errStr &= partyFlds.Item("party_name")
                    errStr &= "to the current facility ("
                    errStr &= current_facility_id.ToString()
                    errStr &= ")." & ControlChars.Cr & ControlChars.Cr
                    errStr &= ControlChars.CrLf
                    errStr &= oSQLEx.Message
                    Throw New SQLException(errStr)

                Catch oEx As Exception

                    m_PartyInfoDataSet.DeleteRow(new_id, "procPartySelect")
                    m_PartyInfoDataSet.Update("procPartySelect")
                    errStr = "Received an exception while saving "
                    errStr &= partyFlds.Item("party_name")
                    errStr &= "to the current facility." & ControlChars.Cr & ControlChars.Cr
                    errStr &= ControlChars.CrLf
                    errStr &= oEx.Message

                    Throw New HiTrackException(errStr)

                End Try

            Catch oTableEx As TableDoesNotExistException

                ' These outer handlers pass the two listed exception types through; other
                ' exceptions from id generation or AddRow also reach the caller, since nothing
                ' else catches them.
                Throw oTableEx

            Catch oSQLEx As SQLException

                Throw oSQLEx

            End Try

        Else

            Throw New FieldValidationFailureException(errStr)

        End If

        Return new_id

    End Function

    Public Sub ModifyParty(ByVal partyFlds As Hashtable,
                           ByVal current_facility_id As Guid)


        Dim errStr As String = String.Empty

        If ValidatePartyFields(partyFlds, errStr) Then

            ' The row to change is found by the "id" value in the hashtable, so the fields must
            ' carry the party's id.
            m_PartyInfoDataSet.ModifyRow(partyFlds.Item("id"), "procPartySelect", partyFlds)
            m_PartyInfoDataSet.Update()

        Else

            Throw New FieldValidationFailureException(errStr)

        End If

    End Sub

    Public Sub DeleteParty(ByVal party_id As Guid)

        Dim errStr As String

        Try

            ' The row is marked deleted in memory first, and Update then sends the deletion to the
            ' database.
            m_PartyInfoDataSet.DeleteRow(party_id, "procPartySelect")

            m_PartyInfoDataSet.Update("procPartySelect")

        Catch oTableEx As TableDoesNotExistException

            Throw oTableEx

        Catch oSQLEx As SQLException

            errStr = "Received an SQL exception.  Party record ("
            errStr &= party_id.ToString()
            errStr &= ") was not deleted from the database." & ControlChars.CrLf
            errStr &= oSQLEx.Message

            Throw New SQLException(errStr)

        Catch oEx As HiTrackException

            errStr = "Received an exception.  Party record ("
            errStr &= party_id.ToString()
            errStr &= ") was not deleted from the database." & ControlChars.CrLf
            errStr &= oEx.Message

            Throw New SQLException(errStr)

        End Try

    End Sub

    ''' <summary>
    ''' The contact methods from here on pass their fields or id arrays straight to the Locator,
    ''' which owns those tables.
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
    ''' Saves the party table first, then every table the Locator holds.
    ''' </summary>
    Private Sub UpdateAll()

        m_PartyInfoDataSet.Update("procPartySelect")
        m_Locator.UpdateAll()

    End Sub

    ''' <summary>
    ''' Every check runs, so all problems are reported together; messages are appended to strErr,
    ''' not replacing it. Limits are 30 characters for change_user_id, 20 for alt_id and 102 for
    ''' party_name.
    ''' </summary>
    Private Function ValidatePartyFields(ByVal flds As Hashtable,
                                         ByRef strErr As String) As Boolean

        Dim boolRet As Boolean = True

        If CType(flds.Item("change_user_id"), String).Length > 30 Then
            strErr &= "Change user id is too long. ("
            strErr &= CType(CType(flds.Item("change_user_id"), String).Length, String)
            strErr &= ")." & ControlChars.Cr
            boolRet = False
        End If

        If Not (flds.Item("alt_id") Is DBNull.Value Or flds.Item("alt_id") Is Nothing) Then

            If CType(flds.Item("alt_id"), String).Length > 20 Then
                strErr &= "Code (alt-id) is too long. ("
                strErr &= CType(CType(flds.Item("alt_id"), String).Length, String)
                strErr &= ")." & ControlChars.Cr
                boolRet = False
            End If

        End If

        If Not (flds.Item("visibility") Is DBNull.Value Or flds.Item("visibility") Is Nothing) Then

            ' Visibility must lie between -1 and 1, so 2 or -2 fails and 0 passes.
            If flds.Item("visibility") > 1S Or flds.Item("visibility") < -1S Then
                strErr &= "Visibility should be -1, 1 for true or 0 for false." & ControlChars.Cr
                boolRet = False
            End If

        End If

        ' A blank, null or missing name skips the length check; a 103-character name fails and
        ' reports "(103)".
        If Not (flds.Item("party_name") Is DBNull.Value OrElse
                flds.Item("party_name") Is Nothing OrElse
                flds.Item("party_name") = "") Then

            If (CType(flds.Item("party_name"), String).Length > 102) Then
                strErr &= "Party Name is too long. ("
                strErr &= CType(CType(flds.Item("party_name"), String).Length, String)
                strErr &= ")." & ControlChars.Cr
                boolRet = False
            End If

        End If

        Return boolRet

    End Function


End Class
