' Keeps the recommended-action rows for one baby in a cached RecomActionDataSet and saves changes
' to them. getRecomAction loads the rows. deleteRecomAction and editRecomAction act on the cached
' rows, while addRecomAction appends a new one. saveToDataBase instead rebuilds the cache from a
' client DiffGram, resolves typed names to person ids, gives new rows ids and saves them. After a
' successful save, a row that still has a responsible person id is passed to
' ProcessContactRolesForAction.
Imports System.Data.SqlClient
Imports HiTrack_4.BusinessLayer.DataAccess
Imports HiTrack_4.BusinessLayer.Exceptions

Public Class RecomAction
    ''' <summary>
    ''' The connection string, reused for new ids, drop-down queries, the extra DataSets and the
    ''' Contacts object built in ProcessContactRolesForAction.
    ''' </summary>
    Private m_conn As String
    Private m_RecomActionDataSet1 As RecomActionDataSet
    Private m_StatusDataSet1 As RecomActionDataSet
    Private m_ActionTypeDataSet1 As RecomActionDataSet

    ''' <summary>
    ''' Kept so the Contacts object built in ProcessContactRolesForAction gets the same session
    ''' variables as the main DataSet.
    ''' </summary>
    Private m_UserName As String
    Private m_Timeout As Short

    Public Sub New(ByVal conn As String, ByVal user_name As String, ByVal timeout As Short)
        m_conn = conn
        m_RecomActionDataSet1 = New RecomActionDataSet(conn)
        ' Session variables are set only on the main DataSet, not on the two built by
        ' InitDBObjects.
        m_RecomActionDataSet1.SetSessionVariables(user_name, timeout)
        m_UserName = user_name
        m_Timeout = timeout
        InitDBObjects()
    End Sub

    Public Sub New(ByVal ConnectionString As String, ByVal blnSingleBabyMode As Boolean, ByVal user_name As String, ByVal timeout As Short)
        m_conn = ConnectionString
        m_RecomActionDataSet1 = New RecomActionDataSet(ConnectionString, blnSingleBabyMode)
        m_RecomActionDataSet1.SetSessionVariables(user_name, timeout)
        m_UserName = user_name
        m_Timeout = timeout
        InitDBObjects()
    End Sub

    Private Sub InitDBObjects()
        m_StatusDataSet1 = New RecomActionDataSet(m_conn)
        m_ActionTypeDataSet1 = New RecomActionDataSet(m_conn)
    End Sub


    ''' <summary>
    ''' Clearing first stops rows from an earlier call staying mixed in. The cached instance itself
    ''' is returned, so a caller's reference changes when this object loads or saves again.
    ''' </summary>
    Public Function getRecomAction(ByVal baby_id As Guid) As DataSet
        m_RecomActionDataSet1.Clear()
        m_RecomActionDataSet1.Fill(Hash("baby_id", baby_id), "procRecomActionSelect")
        Return m_RecomActionDataSet1
    End Function

    ''' <summary>
    ''' Returns a new DataSet each call, separate from the cache. It holds three tables: ActionType
    ''' and RecomStatus come from code tables, and RespOrg comes from procRespOrgDDLForRecom for the
    ''' given facility.
    ''' </summary>
    Public Function getRecomActionDDL(ByVal facility_id As Guid) As DataSet
        Dim da As SqlDataAdapter
        Dim DS As New DataSet()

        fillCodeTableDDL(m_conn, "Action_Type", DS, "ActionType")
        fillCodeTableDDL(m_conn, "Recommendation_Status", DS, "RecomStatus")
        Dim command As String = "procRespOrgDDLForRecom @facility_id"
        da = New SqlDataAdapter(command, m_conn)
        da.SelectCommand.Parameters.AddWithValue("@facility_id", facility_id)
        da.Fill(DS, "RespOrg")
        Return DS
    End Function

    ''' <summary>
    ''' The row must already be in the cache loaded by getRecomAction. DeleteRow marks it there, and
    ''' Update then sends the deletion.
    ''' </summary>
    Public Sub deleteRecomAction(ByVal recom_id As Guid)
        Try
            m_RecomActionDataSet1.DeleteRow(recom_id, "procRecomActionSelect")
            m_RecomActionDataSet1.Update("procRecomActionSelect")
        Catch e As Exception
            Throw e
        End Try
    End Sub

    ''' <summary>
    ''' Sentinel inputs mean "none". These are Guid.Empty for ids, a date on 1/1/1900, -1 for
    ''' months, and "" for the contact type and notes. notes must not be Nothing, because its Length
    ''' is read.
    ''' </summary>
    Public Sub addRecomAction(ByVal BabyID As Guid, ByVal UserID As Guid, _
                              ByVal action_code As Guid, ByVal action_name As String, _
                              ByVal target_date As DateTime, ByVal confirm_date As DateTime, _
                              ByVal status_code As Guid, ByVal status_name As String, _
                              ByVal notes As String, ByVal Resp_is_person As Boolean, _
                              ByVal Resp_LName As String, ByVal Resp_FName As String, ByVal Resp_Person_Code As Guid, _
                              ByVal Recom_LName As String, ByVal Recom_FName As String, ByVal Recom_Person_Code As Guid, _
                              ByVal Recom_date As DateTime, _
                              ByVal Resp_Party_Id As Guid, _
                              ByVal BabyBasket_User_Id As Guid, _
                              ByVal target_months As Int32, _
                              ByVal confirm_months As Int32, _
                              ByVal contact_type_code As String)

        Dim dr As DsRecomAction.procRecomActionSelectRow
        dr = m_RecomActionDataSet1.Tables(0).NewRow
        dr.Item("recom_id") = GetNextGuid()
        dr.is_Person = Resp_is_person
        dr.action_type_code = action_code
        dr.status_code = status_code
        dr.status = status_name
        dr.action_type = action_name

        If contact_type_code = "" Then
            dr.Setcontact_typeNull()
        Else
            dr.contact_type = contact_type_code
        End If

        ' The name columns are combined "Last, First". For example, "Lee" and "Ann" give "Lee,
        ' Ann", only "Lee" gives "Lee" with the first-name column null, and only "Ann" gives "Ann"
        ' with the last-name column null. The separate first and last name columns are never given
        ' text here.
        If (Resp_LName = "" And Resp_FName = "") Then
            dr.Setresp_person_FNameNull()
            dr.Setresp_person_LNameNull()
            dr.Setresp_person_nameNull()
        ElseIf (Not Resp_LName = "" And Not Resp_FName = "") Then
            dr.resp_person_name = Resp_LName & ", " & Resp_FName
        ElseIf Not Resp_LName = "" Then
            dr.resp_person_name = Resp_LName
            dr.Setresp_person_FNameNull()
        Else
            dr.resp_person_name = Resp_FName
            dr.Setresp_person_LNameNull()
        End If
        If (Recom_LName = "" And Recom_FName = "") Then
            dr.Setmed_person_FNameNull()
            dr.Setmed_person_LNameNull()
            dr.Setmed_person_nameNull()
        ElseIf (Not Recom_LName = "" And Not Recom_FName = "") Then
            dr.med_person_name = Recom_LName & ", " & Recom_FName
        ElseIf Not Recom_LName = "" Then
            dr.med_person_name = Recom_LName
            dr.Setmed_person_FNameNull()
        Else
            dr.med_person_name = Recom_FName
            dr.Setmed_person_LNameNull()
        End If
        ' Between this block and the next, a responsible party id always wins. Person X with no
        ' party stores X and a null party. Person X with party P stores a null person and party P.
        If (Resp_Person_Code.Equals(Guid.Empty)) Then
            dr.Setresp_person_idNull()
        Else
            If (Resp_Party_Id.Equals(Guid.Empty) = True) Then
                dr.resp_person_id = Resp_Person_Code
            Else
                dr.Setresp_person_idNull()
            End If
        End If
        If Resp_Party_Id.Equals(Guid.Empty) Then
            dr.Setresp_party_idNull()
        Else
            dr.resp_party_id = Resp_Party_Id
            dr.Setresp_person_idNull()
        End If
        If (Recom_Person_Code.Equals(Guid.Empty)) Then
            dr.Setmed_person_idNull()
        Else
            dr.med_person_id = Recom_Person_Code
        End If
        dr.baby_id = BabyID
        ' Only the date part is compared and stored, so any time on 1/1/1900 also means "no date",
        ' and the time of day is dropped.
        If confirm_date.Date <> #1/1/1900# Then
            dr.confirm_date = confirm_date.Date
        Else
            dr.Setconfirm_dateNull()
        End If
        If Recom_date.Date <> #1/1/1900# Then
            dr.recom_date = Recom_date.Date
        Else
            dr.Setrecom_dateNull()
        End If
        If target_date.Date = #1/1/1900# Then
            dr.Settarget_moNull()
            dr.Settarget_dyNull()
            dr.Settarget_yrNull()
            dr.Settarget_date_strNull()
        Else
            ' The target date is stored as month, day and year parts plus a short date string.
            ' That string is formatted by the current culture.
            dr.target_mo = target_date.Month
            dr.target_dy = target_date.Day
            dr.target_yr = target_date.Year
            dr.target_date_str = target_date.ToShortDateString
        End If
        ' Both timestamps come from this machine's clock at save time.
        dr.date_status_changed = DateTime.Now
        dr.change_datetime = DateTime.Now
        dr.change_user_id = UserID.ToString
        If notes.Length = 0 Then
            dr.SetdescriptionNull()
            dr.SetshortNotesNull()
        Else
            dr.description = notes
            ' Notes longer than 27 characters get a shortened shortNotes from
            ' TrimStringWithEllipsis. Notes of exactly 27 characters are kept whole.
            If notes.Length > 27 Then
                dr.shortNotes = TrimStringWithEllipsis(notes, 27)
            Else
                dr.shortNotes = notes
            End If
        End If

        ' These values are not row columns. They go to UpdateWithParams as extra parameters, and
        ' each "none" sentinel becomes DBNull.
        Dim tColumnsAffectingTarget As New Hashtable()
        If Not BabyBasket_User_Id.Equals(Guid.Empty) Then
            tColumnsAffectingTarget.Add("baby_basket_user_id", BabyBasket_User_Id)
        Else
            tColumnsAffectingTarget.Add("baby_basket_user_id", DBNull.Value)
        End If

        If Not target_months.Equals(-1) Then
            tColumnsAffectingTarget.Add("target_months", target_months)
        Else
            tColumnsAffectingTarget.Add("target_months", DBNull.Value)
        End If

        If Not confirm_months.Equals(-1) Then
            tColumnsAffectingTarget.Add("confirm_months", confirm_months)
        Else
            tColumnsAffectingTarget.Add("confirm_months", DBNull.Value)
        End If

        Try
            m_RecomActionDataSet1.Tables("procRecomActionSelect").Rows.Add(dr)
            m_RecomActionDataSet1.UpdateWithParams(tColumnsAffectingTarget, "procRecomActionSelect")

            ' The contact role is handled only after the insert succeeds, and only if a
            ' responsible person id survived, which requires an empty party id.
            If Not dr.Isresp_person_idNull() Then
                ProcessContactRolesForAction(dr.baby_id, dr.action_type_code, dr.resp_person_id)
            End If
        Catch e As Exception
            Throw e
        End Try
    End Sub

    ''' <summary>
    ''' Works like addRecomAction, but it updates the cached row with this recom_id instead of
    ''' adding one. It does not set change_datetime or pass the extra month and basket-user values.
    ''' The row must have been loaded by getRecomAction.
    ''' </summary>
    Public Sub editRecomAction(ByVal Recom_ID As Guid, _
                               ByVal BabyID As Guid, ByVal UserID As Guid, _
                               ByVal action_code As Guid, ByVal action_name As String, _
                               ByVal target_date As DateTime, ByVal confirm_date As DateTime, _
                               ByVal status_code As Guid, ByVal status_name As String, _
                               ByVal notes As String, ByVal Resp_is_person As Boolean, _
                               ByVal Resp_LName As String, ByVal Resp_FName As String, _
                               ByVal Resp_Person_Code As Guid, ByVal Recom_LName As String, _
                               ByVal Recom_FName As String, ByVal Recom_Person_Code As Guid, _
                               ByVal Recom_date As DateTime, ByVal Resp_Party_ID As Guid, _
                               ByVal contact_type_code As String)

        Dim dr As DsRecomAction.procRecomActionSelectRow
        ' The row is found with a DataTable filter on the id's string form.
        dr = m_RecomActionDataSet1.Tables(0).Select("recom_id='" & Recom_ID.ToString & "'")(0)
        If dr Is Nothing Then
            Throw New Exception("RA datatable missing row")
        End If
        dr.recom_id = Recom_ID
        dr.is_Person = Resp_is_person
        dr.action_type_code = action_code
        dr.status_code = status_code
        dr.status = status_name
        dr.action_type = action_name
        If contact_type_code = "" Then
            dr.Setcontact_typeNull()
        Else
            dr.contact_type = contact_type_code
        End If
        If (Resp_LName = "" And Resp_FName = "") Then
            dr.Setresp_person_FNameNull()
            dr.Setresp_person_LNameNull()
            dr.Setresp_person_nameNull()
        ElseIf (Not Resp_LName = "" And Not Resp_FName = "") Then
            dr.resp_person_name = Resp_LName & ", " & Resp_FName
        ElseIf Not Resp_LName = "" Then
            dr.resp_person_name = Resp_LName
            dr.Setresp_person_FNameNull()
        Else
            dr.resp_person_name = Resp_FName
            dr.Setresp_person_LNameNull()
        End If
        If (Recom_LName = "" And Recom_FName = "") Then
            dr.Setmed_person_FNameNull()
            dr.Setmed_person_LNameNull()
            dr.Setmed_person_nameNull()
        ElseIf (Not Recom_LName = "" And Not Recom_FName = "") Then
            dr.med_person_name = Recom_LName & ", " & Recom_FName
        ElseIf Not Recom_LName = "" Then
            dr.med_person_name = Recom_LName
            dr.Setmed_person_FNameNull()
        Else
            dr.med_person_name = Recom_FName
            dr.Setmed_person_LNameNull()
        End If
        If (Resp_Person_Code.Equals(Guid.Empty)) Then
            dr.Setresp_person_idNull()
        Else
            If (Resp_Party_ID.Equals(Guid.Empty) = True) Then
                dr.resp_person_id = Resp_Person_Code
            Else
                dr.Setresp_person_idNull()
            End If
        End If
        If Resp_Party_ID.Equals(Guid.Empty) Then
            dr.Setresp_party_idNull()
        Else
            ' A party id here does not clear the person id itself; the block above has already
            ' nulled it when a party id is present.
            dr.resp_party_id = Resp_Party_ID
        End If
        If (Recom_Person_Code.Equals(Guid.Empty)) Then
            dr.Setmed_person_idNull()
        Else
            dr.med_person_id = Recom_Person_Code
        End If
        dr.baby_id = BabyID
        If confirm_date.Date <> #1/1/1900# Then
            dr.confirm_date = confirm_date.Date
        Else
            dr.Setconfirm_dateNull()
        End If
        If Recom_date.Date <> #1/1/1900# Then
            dr.recom_date = Recom_date.Date
        Else
            dr.Setrecom_dateNull()
        End If
        If target_date.Date = #1/1/1900# Then
            dr.Settarget_moNull()
            dr.Settarget_dyNull()
            dr.Settarget_yrNull()
            dr.Settarget_date_strNull()
        Else
            dr.target_mo = target_date.Month
            dr.target_dy = target_date.Day
            dr.target_yr = target_date.Year
            dr.target_date_str = target_date.ToShortDateString
        End If
        dr.date_status_changed = DateTime.Now
        dr.change_user_id = UserID.ToString
        If notes.Length = 0 Then
            dr.SetdescriptionNull()
            dr.SetshortNotesNull()
        Else
            dr.description = notes
            If notes.Length > 27 Then
                dr.shortNotes = TrimStringWithEllipsis(notes, 27)
            Else
                dr.shortNotes = notes
            End If
        End If

        Try
            m_RecomActionDataSet1.Update("procRecomActionSelect")

            If Not dr.Isresp_person_idNull() Then
                ProcessContactRolesForAction(dr.baby_id, dr.action_type_code, dr.resp_person_id)
            End If

        Catch e As Exception
            Throw e
        End Try
    End Sub

    ''' <summary>
    ''' The id of the person with this last and first name (procGetIDBasedOnName), Guid.Empty when no
    ''' one has it: saveToDataBase and the desktop's Recommended Actions take typed names so.
    ''' </summary>
    Public Function checkName(ByVal lastName As String, ByVal firstName As String) As Guid
        Dim hash As Hashtable

        hash = New Hashtable
        hash.Add("lastName", lastName)
        hash.Add("firstName", firstName)
        ' The helper returns the command it ran, so the output parameter @person_id can be read
        ' from it afterwards.
        Dim c As SqlCommand = m_RecomActionDataSet1.ExecuteNonQuery("cmdGetIDBasedOnName", hash)

        Dim id As Guid
        If c.Parameters("@person_id").Value Is System.DBNull.Value Then
            Return Guid.Empty
        Else
            Return CType(c.Parameters("@person_id").Value, Guid)
        End If

    End Function

    ''' <summary>
    ''' New ids are drawn through BaseDataSet.GetNextGuid on this object's connection.
    ''' </summary>
    Private Function GetNextGuid() As Guid
        Return BaseDataSet.GetNextGuid(m_conn)
    End Function
    ''' <summary>
    ''' Replaces the cache with the client's DiffGram, so the row states come from the client. The
    ''' return value is the freshly reloaded DataSet, or Nothing when a "directAdd" save is refused.
    ''' strError collects messages for unknown names and for save failures.
    ''' </summary>
    Public Function saveToDataBase(ByVal baby_id As Guid, ByVal mode As String, ByRef strError As String, ByVal strDiffGram As String) As DataSet
        m_RecomActionDataSet1.Clear()
        Dim xmlReader As New Xml.XmlTextReader(strDiffGram, Xml.XmlNodeType.Document, Nothing)
        ' With DTDs prohibited, a document that carries one fails to load instead of being
        ' processed.
        xmlReader.DtdProcessing = Xml.DtdProcessing.Prohibit
        m_RecomActionDataSet1.ReadXml(xmlReader, Data.XmlReadMode.DiffGram)
        strError = ""
        Dim r As DsRecomAction.procRecomActionSelectRow = Nothing
        Dim changedRows As New System.Collections.Generic.List(Of DsRecomAction.procRecomActionSelectRow)
        For Each r In m_RecomActionDataSet1.procRecomActionSelect.Rows
            ' The responsible name is looked up only when is_Person is "Y", but the recommended
            ' name is looked up on every changed row. Changed rows are kept so contact roles can
            ' be handled after the save.
            If r.RowState = DataRowState.Modified Or r.RowState = DataRowState.Added Then
                If Not r.Isis_PersonNull() Then
                    If r.is_Person = "Y" Then
                        Me.process_Resp_person(r, mode, strError)
                    End If
                End If

                Me.process_Med_person(r, mode, strError)
                changedRows.Add(r)
            End If
            ' Each added row gets a new recom_id, replacing whatever id the client sent.
            If r.RowState = DataRowState.Added Then
                r.recom_id = GetNextGuid()
            End If
        Next
        ' The save goes ahead unless the mode is "directAdd" and a name lookup failed. In other
        ' modes, unknown names only add messages, and their ids have already been nulled.
        If Not (mode = "directAdd" And Not strError = "") Then
            Try
                m_RecomActionDataSet1.Update("procRecomActionSelect")

                ' Contact roles run inside the same Try. A failure here is reported through
                ' strError even though the rows have already been saved.
                For Each cr As DsRecomAction.procRecomActionSelectRow In changedRows
                    If Not cr.Isresp_person_idNull() Then
                        ProcessContactRolesForAction(cr.baby_id, cr.action_type_code, cr.resp_person_id)
                    End If
                Next

            Catch dbce As Exceptions.DBConcurrencyException
                strError = "HiTrack was unable to update this information because another user" & _
                " changed the information after HiTrack had retrieved it for editing." & _
                " The new information will be retrieved when you click OK." + vbCrLf
            Catch ex As HiTrackException
                strError = ex.Message
            Catch ex As Exception
                strError = ex.Message
            End Try
            ' Reloading from the database makes the returned DataSet show what is actually stored,
            ' including after a failed save.
            getRecomAction(baby_id)
            Return m_RecomActionDataSet1
        Else
            Return Nothing
        End If
    End Function
    Private Sub process_Resp_person(ByRef row As DsRecomAction.procRecomActionSelectRow, ByVal mode As String, ByRef strError As String)
        ' The lookup happens only when both name parts are present; otherwise the row's id is left
        ' as it came.
        If Not (row.Isresp_person_FNameNull() Or row.Isresp_person_LNameNull()) Then
            Dim id As Guid = Me.checkName(row.resp_person_LName, row.resp_person_FName)
            If id.Equals(Guid.Empty) Then
                ' In "directAdd" mode the id is left as it is, because saveToDataBase then skips
                ' the save entirely.
                If mode = "directAdd" Then
                    strError = strError & "The responsible name you entered-" & _
                    row.resp_person_LName & "," & _
                    row.resp_person_FName & _
                    ", is not in the database! " & _
                    "Please verify the name!" + vbCrLf
                Else
                    strError = strError & "The responsible name you entered-" & _
                    row.resp_person_LName & "," & _
                    row.resp_person_FName & _
                    ", is not in the database! That field will be left empty!" + vbCrLf
                    row.Setresp_person_idNull()
                End If
            Else
                row.resp_person_id = id
            End If
        End If
    End Sub
    Private Sub process_Med_person(ByRef row As DsRecomAction.procRecomActionSelectRow, ByVal mode As String, ByRef strError As String)
        ' Mirrors process_Resp_person for the recommended person's name and id.
        If Not (row.Ismed_person_FNameNull() Or row.Ismed_person_LNameNull()) Then
            Dim id As Guid = Me.checkName(row.med_person_LName, row.med_person_FName)
            If id.Equals(Guid.Empty) Then
                If mode = "directAdd" Then
                    strError = strError & "The recommended name you entered-" & _
                    row.med_person_LName & "," & _
                    row.med_person_FName & _
                    ", is not in the database! " & _
                    "Please verify the name!" + vbCrLf
                Else
                    strError = strError & "The recommended name you entered-" & _
                    row.med_person_LName & "," & _
                    row.med_person_FName & _
                    ", is not in the database! That field will be left empty!" + vbCrLf
                    row.Setmed_person_idNull()
                End If
            Else
                row.med_person_id = id
            End If
        End If
    End Sub

    ''' <summary>
    ''' Acts only for one fixed action type and a non-empty responsible party. It loads the baby's
    ''' contacts and adds the party with one fixed role. If that add reports failure, it throws a
    ''' HiTrackException carrying the returned message.
    ''' </summary>
    Private Sub ProcessContactRolesForAction(ByVal baby As Guid, ByVal action_type As Guid, ByVal responsible_party As Guid)
        If responsible_party.Equals(Guid.Empty) = False Then
            If action_type.Equals(New Guid("00C0BBBB-FA1C-4398-9230-045D3CE59602")) Then
                Dim c As New Contacts(m_conn, baby, "B", "Y")
                Dim error_message As String = ""

                c.SetSessionVariables(m_UserName, m_Timeout)
                c.LoadData()

                If c.AddContactRole(responsible_party, New Guid("CAAABBBB-FA1C-4398-9230-045D3CE59648"), error_message) = False Then
                    Throw New HiTrackException("Could not process contact role for action: " & error_message)
                End If
            End If
        End If
    End Sub


#Region " Properties "

    ''' <summary>
    ''' Reads and writes the single-baby flag on the main DataSet directly; it keeps no copy of its
    ''' own.
    ''' </summary>
    Private Property SingleBabyMode() As Boolean
        Get
            Return m_RecomActionDataSet1.SingleBabyMode
        End Get
        Set(ByVal Value As Boolean)
            m_RecomActionDataSet1.SingleBabyMode = Value
        End Set
    End Property


#End Region

End Class
