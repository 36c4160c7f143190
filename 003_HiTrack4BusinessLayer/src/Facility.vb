' Manages facility records and everything hung off them: the protocols a facility uses, its phone
' numbers and addresses, facility groups, group membership and user-to-group links. Facility and
' protocol rows live in one shared FacilityDataSet cache (m_Facility); the list and get calls
' clear and refill it, and the add, modify and remove calls edit its rows. Those edits reach the
' database either at once or later through Save, depending on SaveImmediate. Phone and address
' calls are handed to a Locator. The facility-group calls mostly build a fresh
' FacilityGroupDataSet per call and write it straight away, while several lookups run stored
' procedures directly through SqlClient.
Imports HiTrack_4.BusinessLayer.DataAccess
Imports HiTrack_4.BusinessLayer.Exceptions
Imports System.Text
Public Class Facility
    Private m_ConnectionString As String
    ''' <summary>
    ''' Shared cache returned by reference from every list and get call, so a DataSet a caller holds
    ''' is cleared and refilled by the next list or get call on this object.
    ''' </summary>
    Private m_Facility As FacilityDataSet = Nothing
    Private m_Locator As Locator
    ''' <summary>
    ''' When False, facility and protocol edits stay pending in m_Facility until Save is called;
    ''' facility-group edits ignore this flag and are always written at once.
    ''' </summary>
    Private m_SaveImmediate As Boolean
    ''' <summary>
    ''' User name and timeout are kept so each per-call FacilityGroupDataSet can be given the same
    ''' session settings as the cache.
    ''' </summary>
    Private m_user_name As String
    Private m_timeout As Int16
    Public Sub New(ByVal ConnectionString As String, ByVal current_user_name As String, ByVal db_timeout As Int16)
        m_ConnectionString = ConnectionString
        m_Facility = New FacilityDataSet(m_ConnectionString)

        ' Session settings are applied to the cache before any fill or update can run on it.
        m_Facility.SetSessionVariables(current_user_name, db_timeout)

        m_user_name = current_user_name
        m_timeout = db_timeout


        m_Locator = New Locator(m_ConnectionString, current_user_name, db_timeout)
        ' New objects write each change immediately unless a caller turns this off.
        m_SaveImmediate = True

    End Sub

    Public Property SaveImmediate() As Boolean
        Get
            Return (m_SaveImmediate)
        End Get
        Set(ByVal Value As Boolean)
            m_SaveImmediate = Value
        End Set
    End Property

    ''' <summary>Method <c>FacilityList</c> returns a dataset of all 
    '''  Facilities.
    ''' </summary>
    Public Function FacilityList() As DataSet
        Try
            ' Only the Facility table is cleared here, so cached Protocol_used_by_Facility rows
            ' survive; the ddOnly overload clears the whole dataset instead.
            m_Facility.Facility.Clear()
            ' Constraint checking is switched off before the fill and is not switched back on
            ' here, so the loaded Facility rows are not checked against the dataset's constraints.
            m_Facility.EnforceConstraints = False
            ' An empty Hashtable passes no filter parameters to the fill.
            m_Facility.Fill(New Hashtable, New String() {"Facility"})
        Catch ex As Exception
            Throw New BusinessLayer.Exceptions.DataException( _
                "Fill failed.:" & ex.Message)
        End Try

        Return m_Facility
    End Function

    ''' <summary>
    ''' Clears every table in the cache, protocols included, then fills Facility with ddOnly passed
    ''' as a fill parameter; FacilityListByHTUserAssignment calls this with "Y".
    ''' </summary>
    Public Function FacilityList(ByVal ddOnly As String) As DataSet
        Try
            m_Facility.Clear()
            m_Facility.EnforceConstraints = False
            Dim params As New Hashtable
            params.Add("ddOnly", ddOnly)
            m_Facility.Fill(params, New String() {"Facility"})
        Catch ex As Exception
            Throw New BusinessLayer.Exceptions.DataException( _
                "Fill failed.:" & ex.Message)
        End Try

        Return m_Facility
    End Function


    ''' <summary>
    ''' Loads the "Y" list into the cache, then strips every facility the user is not linked to.
    ''' Example: cached facilities A, B, C and the user's facility table holding only B leaves just
    ''' B. Rows are taken out with Rows.Remove, which detaches them instead of marking them deleted,
    ''' so a later Update does not delete those facilities from the database.
    ''' </summary>
    Public Function FacilityListByHTUserAssignment(ByVal HTUserID As System.Guid) As DataSet
        FacilityList("Y")
        Dim rslt As DataRow
        Dim loginobj As New Login(m_ConnectionString)
        Dim i As Int16
        Dim j As Int16
        Dim findmatch As DataSet
        Dim arlrslt As ArrayList
        Dim finished As Boolean

        ' The first table of this result is read for the related_party_id of each facility linked
        ' to the user.
        findmatch = loginobj.GetUserFacilities(HTUserID)
        arlrslt = New ArrayList

        i = 0
        j = 0

        'Save all non-matching facilites on an array list.
        For i = 0 To m_Facility.Tables("Facility").Rows.Count - 1
            finished = True
            For j = 0 To findmatch.Tables(0).Rows.Count - 1
                ' Both values are turned into strings and rebuilt as Guids, so the comparison
                ' works whatever type each column holds.
                If New System.Guid(findmatch.Tables(0).Rows(j).Item("related_party_id").ToString) = New System.Guid(m_Facility.Tables("Facility").Rows(i)("id").ToString) Then
                    finished = False

                    Exit For
                End If
            Next

            ' finished stays True only when the inner loop found no matching related_party_id.
            If finished = True Then
                arlrslt.Add(m_Facility.Tables("Facility").Rows(i))
            End If


        Next


        'Remove the unwanted facilites.

        For Each rslt In arlrslt
            ' Removal waits for this second loop because taking rows out during the indexed loop
            ' above would shift the row positions it walks.
            m_Facility.Tables("Facility").Rows.Remove(rslt)
        Next

        Return m_Facility

    End Function


    ''' <summary>Method <c>GetFacility</c> returns the 
    ''' requested facility.
    ''' </summary>
    Default Public ReadOnly Property [GetFacility]( _
                                    ByVal fid As System.Guid) As DataSet
        Get
            Try
                Dim params As New Hashtable
                params.Add("id", fid)

                m_Facility.Clear()
                m_Facility.Fill(params, New String() {"Facility"})
            Catch e As Exception
                Throw New BusinessLayer.Exceptions.DataException( _
                        "Fill failed for id: " & fid.ToString & "." & e.Message)
            End Try

            Return m_Facility
        End Get
    End Property


    ''' <summary>Method <c>AddFacility</c> requires the following
    ''' fields to be passed in the Hashtable - 
    ''' id, party_name, aggregate_site_id, facility_type and alt_id.  The
    ''' party_name and alt_id must not exist for another facility.  No
    ''' database changes occur if validation fails.
    ''' </summary>
    Public Function AddFacility(ByVal flds As Hashtable) As System.Guid
        Dim msg As String = String.Empty
        Dim id As System.Guid
        ' A missing id is generated from the database and written back into the caller's
        ' Hashtable, so the caller's flds is changed by this call.
        If Not (flds.Contains("id")) Then
            id = BaseDataSet.GetNextGuid(m_ConnectionString)
            flds.Add("id", id)
        Else
            id = CType(flds.Item("id"), System.Guid)
        End If
        ' Validation can also throw instead of returning False, for missing required keys or a
        ' duplicate name or code; only length failures arrive here as False with msg filled in.
        If ValidateFacilityFields(flds, True, msg) Then
            m_Facility.AddRow("Facility", flds)

            ' With SaveImmediate off the new row waits for Save, yet the id is still returned.
            If m_SaveImmediate Then m_Facility.Update(New String() {"Facility"})
        Else
            Throw New FieldValidationFailureException(msg)
        End If
        Return id
    End Function

    '''<summary>Method <c>RemoveFacility</c> removes the facility
    ''' from the cache and from the database.
    ''' </summary>
    Public Sub RemoveFacility(ByVal id As System.Guid)
        Try
            ' An empty Guid is ignored without error and no row is touched.
            If Not id.Equals(System.Guid.Empty) Then
                m_Facility.DeleteRow(id, "Facility")

                ' This Update call passes no table list, unlike the Facility-only and
                ' protocol-only updates elsewhere.
                If m_SaveImmediate Then m_Facility.Update()
            End If
        Catch e As Exception
            Throw New BusinessLayer.Exceptions.DataException( _
                    "Delete failed:" & e.Message)
        End Try
    End Sub

    ''' A hashtable that includes the field 'id' and all the fields to
    ''' be changed must be included for this to work.  Additionally, 
    ''' party_name cannot exceed 102 in length, alt_id cannot exceed 50 in
    ''' length, aggregate_site_id must be specified.
    Public Sub ModifyFacility(ByVal flds As Hashtable)
        Dim msg As String = String.Empty
        If m_Facility Is Nothing Then
            'Presumably, no one called FacilityList before calling this
            'method.  Give them a real list.
            m_Facility = New FacilityDataSet(m_ConnectionString)
        End If
        If ValidateFacilityFields(flds, False, msg) Then
            ' ModifyRow receives the key as a one-element array holding the facility id.
            Dim keys(0) As Object
            keys(0) = flds.Item("id")

            Try
                ' Both catch branches below rethrow as BusinessLayer.Exceptions.SQLException with
                ' the original message appended; any other exception type passes up unchanged.
                m_Facility.ModifyRow(keys, "Facility", flds)
                If m_SaveImmediate Then m_Facility.Update()
            Catch sqlx As SQLException
                msg = "Received an SQL exception.  No Facility information has been "
                msg &= "changed in the database." & vbCrLf & sqlx.Message

                Throw New BusinessLayer.Exceptions.SQLException(msg)
            Catch ex As HiTrackException
                msg = "Received an exception.  No Facility information has been "
                msg &= "changed in the database." & vbCrLf & ex.Message

                Throw New BusinessLayer.Exceptions.SQLException(msg)
            End Try

        Else
            Throw New FieldValidationFailureException(msg)
        End If
    End Sub

    ''' <summary>
    ''' With blnReFresh False the cached protocol rows are returned as they are, and they may belong
    ''' to whichever facility was filled last.
    ''' </summary>
    Public Function GetProtocolsForFacility(ByVal gidFacility As System.Guid, ByVal blnReFresh As Boolean) As FacilityDataSet
        If blnReFresh Then
            m_Facility.Protocol_used_by_Facility.Clear()
            m_Facility.Fill(Common.Hash("facility_id", gidFacility), New String() {"Protocol_used_by_Facility"})
        End If
        Return m_Facility

    End Function
    Public Function AddProtocolUsedForFacility(ByVal gidFacility As System.Guid, ByVal gidProtocol As System.Guid, ByVal strProtocolName As String) As Boolean
        Dim rows() As DsFacility.Protocol_used_by_FacilityRow
        Dim row As DsFacility.Protocol_used_by_FacilityRow
        ' Looks for an existing facility/protocol pair first, so repeated calls do not add a
        ' second row for the same pair.
        rows = m_Facility.Protocol_used_by_Facility.Select("protocol_id = '" & gidProtocol.ToString & "' and facility_id = '" & gidFacility.ToString & "'")
        If rows.Length = 0 Then
            row = m_Facility.Protocol_used_by_Facility.NewProtocol_used_by_FacilityRow
            row.protocol_id = gidProtocol
            row.facility_id = gidFacility
            row.protocol_name = strProtocolName
            m_Facility.Protocol_used_by_Facility.Rows.Add(row)
        End If
        ' The update runs even when no row was added, and the function returns True in every case.
        If m_SaveImmediate Then m_Facility.Update(New String() {"Protocol_used_by_Facility"})
        Return True
    End Function
    Public Function RemoveProtocolForFacility(ByVal gidFacility As System.Guid, ByVal gidProtocol As System.Guid) As Boolean
        Dim rows() As DsFacility.Protocol_used_by_FacilityRow
        rows = m_Facility.Protocol_used_by_Facility.Select("protocol_id = '" & gidProtocol.ToString & "' and facility_id = '" & gidFacility.ToString & "'")
        ' The row is deleted only when exactly one match is found; zero matches, or more than one,
        ' leave the table unchanged. Delete marks the row, so the next Update sends the delete to
        ' the database.
        If rows.Length = 1 Then
            rows(0).Delete()
        End If
        If m_SaveImmediate Then m_Facility.Update(New String() {"Protocol_used_by_Facility"})
        Return True
    End Function

    ''' <summary>
    ''' Reads the protocol drop-down data through the cache's own dataset.
    ''' </summary>
    Public Function GetProtocolDDL() As DataSet
        Return m_Facility.GetProtocolDDL

    End Function
    Public Function GetPhoneNumber(ByVal params As Hashtable) As PhoneNumberDataSet
        ' This call and the address calls below pass their arguments straight to the Locator built
        ' in the constructor.
        Return m_Locator.GetPhoneNumber(params)
    End Function
    Public Function AddPhoneNumber(ByVal phnumFlds As Hashtable) As System.Guid
        Return m_Locator.AddPhoneNumber(phnumFlds)
    End Function
    Public Sub ModifyPhoneNumber(ByVal phnumFlds As Hashtable)
        m_Locator.ModifyPhoneNumber(phnumFlds)
    End Sub
    Public Sub DeletePhoneNumber(ByVal phnum_id() As System.Guid)
        m_Locator.DeletePhoneNumber(phnum_id)
    End Sub

    Public Function GetAddress(ByVal params As Hashtable) As AddressDataSet
        Return m_Locator.GetAddress(params)
    End Function

    Public Function AddAddress(ByVal addrFlds As Hashtable) As System.Guid
        Return m_Locator.AddAddress(addrFlds)
    End Function

    Public Sub ModifyAddress(ByVal addrFlds As Hashtable)
        m_Locator.ModifyAddress(addrFlds)
    End Sub

    Public Sub DeleteAddress(ByVal addr_id() As System.Guid)
        m_Locator.DeleteAddress(addr_id)
    End Sub

    Public Sub Save()
        ' Does anything only when immediate saving is off, and writes just the Facility and
        ' Protocol_used_by_Facility tables.
        If Not m_Facility Is Nothing AndAlso Not m_SaveImmediate Then m_Facility.Update(New String() {"Facility", "Protocol_used_by_Facility"})
    End Sub

    Public ReadOnly Property PersonKnownToFacilityBySystemUseType( _
            ByVal FacilityID As System.Guid, _
            ByVal SystemUseType As System.Guid _
        ) As System.Data.DataSet
        Get
            ' An empty system use type is rejected before any query runs.
            If SystemUseType.Equals(System.Guid.Empty) Then
                Throw New IllegalParameterException("Empty Guid for SUT not supported!")
            End If

            ' Both ids are placed as quoted strings in the command text. The command timeout is
            ' twice the session timeout, so 30 seconds becomes 60.
            Dim da As New SqlClient.SqlDataAdapter("procGetSystemPerson '" + SystemUseType.ToString + "','" + FacilityID.ToString + "'", m_ConnectionString)
            da.SelectCommand.CommandTimeout = 2 * m_timeout
            Dim ds As New DataSet
            da.Fill(ds, "Person")

            'HA-1121: Facility information - Want to change the option below allowing more than 2 PCPs at a Facility
            If SystemUseType.Equals(New System.Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59641")) OrElse SystemUseType.Equals(New System.Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59651")) Then
                Dim droppers() As DataRow
                Dim i As Integer
                ' Select returns an array snapshot, so removing its rows from the table inside the
                ' loop does not shift the array being walked.
                droppers = ds.Tables("Person").Select("is_person='N'")
                For i = 0 To droppers.Length - 1
                    ds.Tables("Person").Rows.Remove(droppers(i))
                Next
            End If

            Return ds
        End Get
    End Property

    'GetSystemPerson
    Public ReadOnly Property PrimaryCareProviders(ByVal FacilityID As System.Guid) As System.Data.DataSet
        Get
            ' Runs the same procedure with the first of the two fixed system-use-type ids. The
            ' facility parameter is left out entirely when FacilityID is empty.
            Dim cmd As New SqlClient.SqlCommand
            With cmd
                .Connection = New SqlClient.SqlConnection(m_ConnectionString)
                .CommandType = CommandType.StoredProcedure
                .CommandText = "procGetSystemPerson"
                .Parameters.Add("@system_use_type", SqlDbType.UniqueIdentifier).Value = New System.Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59641")
                If FacilityID.Equals(System.Guid.Empty) = False Then
                    .Parameters.Add("@facility_id", SqlDbType.UniqueIdentifier).Value = FacilityID
                End If
            End With

            ' Fill opens the closed connection itself and closes it again after loading the PCP
            ' table.
            Dim da As New SqlClient.SqlDataAdapter(cmd)
            Dim ds As New DataSet
            da.Fill(ds, "PCP")
            Return ds
        End Get
    End Property


    Public Function SystemUseTypes() As DataSet
        ' Uses a separate PersonListDataSet, so the shared facility cache is not touched.
        Dim pds As New PersonListDataSet(m_ConnectionString)

        pds.Fill(New Hashtable, New String() {"SystemUseType"})

        Return pds
    End Function

    ''' <summary>
    ''' Missing id, party_name, aggregate_site_id, facility_type or change_user_id throws
    ''' IllegalParameterException, and a duplicate name or code throws DuplicateEntryException.
    ''' Length problems are only appended to strErr and turn the result False, so several can be
    ''' reported together. The checks run in order, so a duplicate-name check reaches the database
    ''' before aggregate_site_id is looked for.
    ''' </summary>
    Private Function ValidateFacilityFields(ByVal flds As Hashtable, _
            ByVal Adding As Boolean, ByRef strErr As String) As Boolean
        Dim alt_id As String
        Dim valid As Boolean = True
        If Not flds.Contains("id") Then _
            Throw New IllegalParameterException("'id' must be " _
                    & "specified")

        'add check for facility code, this is called alt_id
        alt_id = ""
        If flds.Contains("party_name") Then
            ' Names up to 102 characters pass; a 103-character name fails.
            If CType(flds("party_name"), String).Length > 102 Then
                strErr &= "'party_name' must be less than 103 characters in length." & vbCrLf
                valid = False
            End If


            ' A DBNull or absent alt_id is treated as an empty code.
            If flds.Contains("alt_id") AndAlso _
                    Not flds("alt_id").Equals(DBNull.Value) Then
                alt_id = CType(flds("alt_id"), String)
            End If

            ' Sends the trimmed name, the facility's own id and the trimmed code to the database
            ' duplicate check.
            If FacilityNameExists(flds("party_name").ToString.Trim, CType(flds.Item("id"), System.Guid), alt_id.Trim) = True Then
                strErr = "This facility name or code already exists!"
                valid = False
                Throw New DuplicateEntryException("This facility name or code already exists!")
            End If
        Else
            Throw New IllegalParameterException("party_name must " & _
                    "be specified")
        End If

        If Not flds.Contains("aggregate_site_id") Then _
         Throw New IllegalParameterException("'aggregate_site_id' " & _
            "must be specified")
        ' A 51-character code fails, while 50 or fewer passes.
        If alt_id.Length > 0 AndAlso alt_id.Length > 50 Then
            strErr &= "'alt_id' cannot be longer than 50 " & _
                            "characters." & vbCrLf
            valid = False
        End If

        If Not flds.Contains("facility_type") Then _
           Throw New IllegalParameterException("'facilityType' must " & _
              "be specified")

        ' change_user_id is required and may be at most 30 characters; a longer value is echoed in
        ' the error text between angle brackets.
        If flds.ContainsKey("change_user_id") Then
            If CType(flds("change_user_id"), String).Length > 30 Then
                strErr &= "Change_user_id can't be longer than 30 characters.  "
                strErr &= "Change_user_id = <" & flds("change_user_id") & ">" & vbCrLf
                valid = False
            End If
        Else
            Throw New IllegalParameterException("'Change_user_id' must be specified")
        End If

        Return valid

    End Function


    Public Function GetChangeLog(ByVal gidFacilityID As System.Guid, ByVal oldestdate As Date, ByVal newestdate As Date, ByVal timeout As Integer) As DataSet
        ' The log lookups use the caller's timeout rather than the session timeout.
        Return m_Facility.GetChangeLog(gidFacilityID, oldestdate, newestdate, timeout)
    End Function
    Public Function GetViewLog(ByVal gidFacilityID As System.Guid, ByVal oldestdate As Date, ByVal newestdate As Date, ByVal timeout As Integer) As DataSet
        Return m_Facility.GetViewLog(gidFacilityID, oldestdate, newestdate, timeout)
    End Function

    ''' <summary>
    ''' An empty result counts as an error. Because that throw sits inside the Try, the catch below
    ''' wraps it again, so the caller sees "Could not get facility types. No facility types found in
    ''' the database."
    ''' </summary>
    Public Function GetFacilityTypes() As System.Data.DataSet

        Dim cmd As New Data.SqlClient.SqlCommand
        With cmd
            .Connection = New SqlClient.SqlConnection(m_ConnectionString)
            .CommandType = CommandType.StoredProcedure
            .CommandText = "procGetFacilityTypes"

        End With

        Dim da As New Data.SqlClient.SqlDataAdapter(cmd)

        Try
            Dim ds As New DataSet
            da.Fill(ds, "Facility_Type")

            If IsNothing(ds) OrElse ds.Tables("Facility_Type").Rows.Count = 0 Then
                Throw New DataException("No facility types found in the database.")

            Else 'Return to calling function  
                Return ds
            End If

        Catch e As Exception
            Throw New DataException("Could not get facility types. " & e.Message)
        End Try
    End Function

    Public ReadOnly Property FacilityGroup() As DataSet
        Get
            ' The procedure name alone is the command text, with no parameters.
            Dim da As New SqlClient.SqlDataAdapter("procFacilityGroupSelect", m_ConnectionString)
            Dim ds As New DataSet
            da.Fill(ds, "Facility_Group")
            Return ds
        End Get
    End Property

    Public ReadOnly Property FacilitiesInGroup( _
        ByVal facility_group_id As System.Guid _
    ) As DataSet
        Get
            ' The group id is placed as a quoted string in the command text; the result table is
            ' named after the procedure.
            Dim da As New SqlClient.SqlDataAdapter("procFacilitiesInGroup '" & facility_group_id.ToString & "'", m_ConnectionString)
            Dim ds As New DataSet
            da.Fill(ds, "procFacilitiesInGroup")
            Return ds
        End Get
    End Property

    Public ReadOnly Property FacilitiesNotInGroup( _
        ByVal facility_group_id As System.Guid _
    ) As DataSet
        Get
            Dim da As New SqlClient.SqlDataAdapter("procFacilitiesNotInGroup '" & facility_group_id.ToString & "'", m_ConnectionString)
            Dim ds As New DataSet
            da.Fill(ds, "procFacilitiesNotInGroup")
            Return ds
        End Get
    End Property

    ''' <summary>
    ''' The self-join counts ordered pairs of different facilities with the same party_name. Two
    ''' facilities both named X give a count of 2, and any count above zero returns True.
    ''' </summary>
    Public Function DuplicateFacilityNamesExist() As Boolean

        'Create SQL connection
        Dim conn As New SqlClient.SqlConnection(m_ConnectionString)

        'Create Sql command based on parameters in order to test for duplicate facility names.
        Dim sqlCmd As New SqlClient.SqlCommand("select count(*) from vwfacility f inner join vwfacility x on x.party_name=f.party_name where x.id!=f.id", conn)

        ' Open connection
        conn.Open()

        Dim val As Object
        Try
            ' Count facilities sharing a name
            val = sqlCmd.ExecuteScalar
        Finally
            ' The connection is closed in Finally, so it is released even if the query throws.
            conn.Close()
        End Try

        ' A DBNull result is handled before the numeric comparison so it is never compared with
        ' zero.
        If val.Equals(DBNull.Value) Then Return False

        If val = 0 Then Return False
        Return True


    End Function


    Public Function CreateFacilityGroup(ByVal description As String, _
                                        ByVal date_obsoleted As Date) As System.Guid

        ' This group dataset is separate from m_Facility and is written at the end of the call
        ' whatever SaveImmediate says.
        Dim fds As New FacilityGroupDataSet(m_ConnectionString)

        fds.SetSessionVariables(m_user_name, m_timeout)


        Dim id As System.Guid = BaseDataSet.GetNextGuid(m_ConnectionString)

        ' A date_obsoleted equal to this fixed tick value is stored as DBNull instead of a date.
        If date_obsoleted = New Date(599266080000000000) Then
            fds.AddRow("Facility_Group", Common.Hash("id", id, _
                                                     "date_obsoleted", DBNull.Value, _
                                                     "description", description))
        Else
            fds.AddRow("Facility_Group", Common.Hash("id", id, _
                                                     "date_obsoleted", date_obsoleted, _
                                                     "description", description))
        End If
        fds.Update(New String() {"Facility_Group"})

        Return id

    End Function

    Public Function FacilityInFacilityGroup(ByVal Facility As System.Guid, _
                                           ByVal FacilityGroup As System.Guid) As Boolean

        Dim fds As New FacilityGroupDataSet(m_ConnectionString)
        fds.SetSessionVariables(m_user_name, m_timeout)

        fds.Fill(Common.Hash("facility_id", Facility, _
                            "group_id", FacilityGroup), _
                            New String() {"Facility_In_Group"})

        ' Exactly one membership row gives True; zero rows, or more than one, give False.
        If fds.Tables("Facility_In_Group").Rows.Count = 1 Then Return True

        Return False

    End Function

    ''' <summary>
    ''' Returns one "Y|" or "N|" per row of fids, in row order, with a trailing pipe. Example: rows
    ''' f1, f2, f3 with only f2 in the group give "N|Y|N|". An empty group gives all "N|".
    ''' </summary>
    Public Function FacilitiesInFacilityGroupList(ByVal fids As DataTable, ByVal FacilityGroup As System.Guid) As String

        Dim fds As DataSet = Me.FacilitiesInGroup(FacilityGroup)
        Dim i As Integer
        Dim sArr As New StringBuilder
        Dim dtFIG As DataTable
        If fds.Tables.Count > 0 AndAlso fds.Tables(0).Rows.Count > 0 Then

            dtFIG = fds.Tables(0)
            For i = 0 To fids.Rows.Count - 1
                ' Each facility id is matched as text against the id column of the in-group
                ' result.
                If dtFIG.Select("id='" & fids.Rows(i)("id").ToString & "'").Length > 0 Then
                    sArr.Append("Y|")
                Else
                    sArr.Append("N|")
                End If
            Next
            Return sArr.ToString
        Else
            For i = 0 To fids.Rows.Count - 1
                sArr.Append("N|")
            Next
            Return sArr.ToString
        End If

    End Function

    Public Sub AddFacilityToFacilityGroup(ByVal Facility As System.Guid, _
                                           ByVal FacilityGroup As System.Guid)
        Dim fds As New FacilityGroupDataSet(m_ConnectionString)
        fds.SetSessionVariables(m_user_name, m_timeout)

        fds.Fill(Common.Hash("facility_id", Facility, _
                            "group_id", FacilityGroup), _
                            New String() {"Facility_In_Group"})

        ' The row is inserted only when the pair is absent, so calling again for the same pair
        ' changes nothing.
        If fds.Tables("Facility_In_Group").Rows.Count = 0 Then

            fds.AddRow("Facility_In_Group", Common.Hash("facility_id", Facility, _
                                                    "group_id", FacilityGroup))

            fds.Update(New String() {"Facility_In_Group"})
        End If

    End Sub

    Public Sub RemoveFacilityFromFacilityGroup(ByVal Facility As System.Guid, _
                                               ByVal FacilityGroup As System.Guid)
        Dim fds As New FacilityGroupDataSet(m_ConnectionString)
        fds.SetSessionVariables(m_user_name, m_timeout)

        Dim KeyVals(1) As Object

        fds.Fill(Common.Hash("facility_id", Facility, _
                            "group_id", FacilityGroup), _
                            New String() {"Facility_In_Group"})

        If fds.Tables("Facility_In_Group").Rows.Count = 1 Then

            ' The key array puts the group id before the member id, the same order
            ' DeleteFacilityGroup uses.
            KeyVals(0) = FacilityGroup
            KeyVals(1) = Facility

            fds.DeleteRow(KeyVals, "Facility_In_Group")
            fds.Update(New String() {"Facility_In_Group"})
        End If

    End Sub

    Public Function UserAssociatedToFacilityGroup(ByVal HTUser As System.Guid, _
                                                  ByVal FacilityGroup As System.Guid) As Boolean

        Dim fds As New FacilityGroupDataSet(m_ConnectionString)
        fds.SetSessionVariables(m_user_name, m_timeout)

        fds.Fill(Common.Hash("user_id", HTUser, _
                             "group_id", FacilityGroup), _
                             New String() {"HT_User_uses_Facility_Group"})

        If fds.Tables("HT_User_uses_Facility_Group").Rows.Count = 1 Then Return True

        Return False

    End Function

    ''' <summary>
    ''' Returns the group dataset itself, with only HT_User_uses_Facility_Group filled for the
    ''' group.
    ''' </summary>
    Public Function UsersAssociatedToFacilityGroup(ByVal FacilityGroup As System.Guid) As DataSet

        Dim fds As New FacilityGroupDataSet(m_ConnectionString)
        fds.SetSessionVariables(m_user_name, m_timeout)

        fds.Fill(Common.Hash("group_id", FacilityGroup), _
                             New String() {"HT_User_uses_Facility_Group"})

        Return fds

    End Function

    Public Sub AssociateUserToFacilityGroup(ByVal HTUser As System.Guid, _
                                            ByVal FacilityGroup As System.Guid)
        Dim fds As New FacilityGroupDataSet(m_ConnectionString)
        fds.SetSessionVariables(m_user_name, m_timeout)

        fds.Fill(Common.Hash("user_id", HTUser, _
                             "group_id", FacilityGroup), _
                             New String() {"HT_User_uses_Facility_Group"})

        ' The link is added only when it does not already exist.
        If fds.Tables("HT_User_uses_Facility_Group").Rows.Count = 0 Then

            fds.AddRow("HT_User_uses_Facility_Group", _
                 Common.Hash("user_id", HTUser, _
                             "group_id", FacilityGroup))
            fds.Update(New String() {"HT_User_uses_Facility_Group"})
        End If

    End Sub

    Public Sub DisAssociateFromFacilityGroup(ByVal HTUser As System.Guid, _
                                             ByVal FacilityGroup As System.Guid)

        Dim KeyVals(1) As Object

        Dim fds As New FacilityGroupDataSet(m_ConnectionString)
        fds.SetSessionVariables(m_user_name, m_timeout)

        fds.Fill(Common.Hash("user_id", HTUser, _
                            "group_id", FacilityGroup), _
                            New String() {"HT_User_uses_Facility_Group"})

        ' The link is removed only when exactly one matching row was loaded.
        If fds.Tables("HT_User_uses_Facility_Group").Rows.Count = 1 Then

            KeyVals(0) = FacilityGroup
            KeyVals(1) = HTUser
            fds.DeleteRow(KeyVals, "HT_User_uses_Facility_Group")
            fds.Update(New String() {"HT_User_uses_Facility_Group"})
        End If

    End Sub

    Public Sub ChangeFacilityGroupDescription(ByVal id As System.Guid, _
                                              ByVal Description As String)

        Dim fds As New FacilityGroupDataSet(m_ConnectionString)
        fds.SetSessionVariables(m_user_name, m_timeout)

        fds.Fill(Common.Hash("id", id), New String() {"Facility_Group"})

        ' Stops with FacilityGroupDoesNotExist unless exactly one group row was loaded, before any
        ' change is made.
        If fds.Tables("Facility_Group").Rows.Count <> 1 Then Throw (New FacilityGroupDoesNotExist("The facility group - " & id.ToString() & " - does not exist."))

        fds.ModifyRow(id, "Facility_Group", Common.Hash("description", Description))

        fds.Update()

    End Sub

    ''' <summary>
    ''' Loads the group together with its membership and user-link rows and deletes all of them in
    ''' the dataset. The updates then run child tables first, so no membership or user row still
    ''' points at the group when the group row itself is removed.
    ''' </summary>
    Public Sub DeleteFacilityGroup(ByVal id As System.Guid)
        Dim i As Integer
        Dim fds As New FacilityGroupDataSet(m_ConnectionString)
        Dim KeyVals(1) As Object

        fds.SetSessionVariables(m_user_name, m_timeout)

        fds.Fill(Common.Hash("id", id), New String() {"Facility_Group"})

        fds.Fill(Common.Hash("group_id", id), New String() {"Facility_In_Group"})
        fds.Fill(Common.Hash("group_id", id), New String() {"HT_User_uses_Facility_Group"})


        ' KeyVals is reused on each pass, with the group id first and the row's facility id or
        ' user id second.
        For i = 0 To fds.Tables("Facility_In_Group").Rows.Count - 1
            KeyVals(0) = id
            KeyVals(1) = fds.Tables("Facility_In_Group").Rows(i)("facility_id")
            fds.DeleteRow(KeyVals, "Facility_In_Group")
        Next

        For i = 0 To fds.Tables("HT_User_uses_Facility_Group").Rows.Count - 1
            KeyVals(0) = id
            KeyVals(1) = fds.Tables("HT_User_uses_Facility_Group").Rows(i)("user_id")
            fds.DeleteRow(KeyVals, "HT_User_uses_Facility_Group")
        Next

        fds.DeleteRow(id, "Facility_Group")

        fds.Update(New String() {"Facility_In_Group"})
        fds.Update(New String() {"HT_User_uses_Facility_Group"})
        fds.Update(New String() {"Facility_Group"})

    End Sub

    Public Sub SaveObsoleteDate(ByVal id As System.Guid, _
                                ByVal date_obsoleted As Date)

        Dim fds As New FacilityGroupDataSet(m_ConnectionString)

        fds.SetSessionVariables(m_user_name, m_timeout)

        ' Unlike ChangeFacilityGroupDescription, this method does not check how many rows the fill
        ' loaded before modifying.
        fds.Fill(Common.Hash("id", id), New String() {"Facility_Group"})

        ' The same fixed tick value as in CreateFacilityGroup clears the obsolete date to DBNull.
        If date_obsoleted = New Date(599266080000000000) Then
            fds.ModifyRow(id, "Facility_Group", Common.Hash("date_obsoleted", DBNull.Value))
        Else
            fds.ModifyRow(id, "Facility_Group", Common.Hash("date_obsoleted", date_obsoleted))
        End If

        fds.Update(New String() {"Facility_Group"})

    End Sub

    Public Function FacilityNameExists(ByVal party_name As String, ByVal facility_id As System.Guid, ByVal altid As String) As Boolean
        Dim ReturnValue As Boolean
        Dim alt_id As Object
        Dim cmdCheckFacilityName As New SqlClient.SqlCommand

        If altid = String.Empty Then
            alt_id = System.DBNull.Value
        Else : alt_id = altid
        End If

        With cmdCheckFacilityName
            .CommandText = "procIsDupFacilityName"
            .CommandType = CommandType.StoredProcedure
            .Connection = New SqlClient.SqlConnection(m_ConnectionString)
            .Parameters.Add(New SqlClient.SqlParameter("@party_name", SqlDbType.VarChar)).Value = party_name
            .Parameters.Add(New SqlClient.SqlParameter("@facility_id", SqlDbType.UniqueIdentifier)).Value = facility_id
            .Parameters.Add(New SqlClient.SqlParameter("@alt_id", SqlDbType.VarChar)).Value = alt_id
            ' Output parameter of type int, size 4, read after the command has executed.
            .Parameters.Add(New SqlClient.SqlParameter("@retVal", SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))
            .Connection.Open()
            Try
                .ExecuteScalar()
                ReturnValue = CType(.Parameters.Item("@retVal").Value, Boolean)
            Finally
                ' The connection is closed in Finally even if the procedure throws.
                .Connection.Close()
            End Try
        End With
        Return ReturnValue
    End Function

    ''' <summary>
    ''' RemoveProtocolForFacility always returns True, so the add always runs and its True becomes
    ''' the result. With SaveImmediate on, the removal and the addition are each written by a
    ''' separate Update.
    ''' </summary>
    Public Function ChangeDefaultProtocolForFacility(ByVal gidfacility As System.Guid, ByVal gidOldProtocol As System.Guid, ByVal gidNewProtocol As System.Guid, ByVal strNewProtocolName As String) As Boolean
        If RemoveProtocolForFacility(gidfacility, gidOldProtocol) Then
            Return AddProtocolUsedForFacility(gidfacility, gidNewProtocol, strNewProtocolName)
        End If
        Return False
    End Function

End Class
