''' <summary>
''' Provides data access for medical and system persons: it lists them through stored procedures,
''' checks whether one is still referenced by dependent tables or known to other facilities or
''' groups, merges one item into another, deletes items, and links or unlinks persons and
''' facilities. The constructor stores the connection string and builds two reusable commands, each
''' on its own connection, which SystemPersonKnownToOtherFacilities and ReplaceItem open and close
''' on every call. Merge metadata comes from a Merger that SetupMetaDataInfoSource creates on first
''' use, so SystemItemIsBeingUsed, ReplaceItem and DeleteItem call it before reading view rows or
''' table names. Most other methods build a fresh command and connection per call, and two build
''' in-memory SPL DataSets for a single replacement item.
''' </summary>
Public Class MedicalPersons


    ''' <summary>
    ''' Connection string from the constructor; every connection, adapter and Common.ExecuteCommand
    ''' call in the class is built from it.
    ''' </summary>
    Dim cnnStr As String
    Dim saveNow As Boolean
    Dim physician_id As System.Guid
    Dim screener_id As System.Guid
    Dim audiologist_id As System.Guid

    ''' <summary>
    ''' Builds the two commands the class keeps: the check whether a system person is known only to
    ''' the given facility or group, and the merge of one system item into another. Both run with
    ''' the given timeout on their own connection.
    ''' </summary>
    Public Sub New(ByVal strConnectString As String, ByVal intTimeout As Integer)
        cnnStr = strConnectString
        ' Each reusable command gets its own connection, so either can be opened and closed
        ' without affecting the other; both commands keep that connection for the object's
        ' lifetime.
        cmdKnownEx = New SqlClient.SqlCommand("procSystemPersonKnownExclusively", New SqlClient.SqlConnection(cnnStr))
        With cmdKnownEx
            .CommandType = CommandType.StoredProcedure
            .CommandTimeout = intTimeout
            .Parameters.Add(New SqlClient.SqlParameter("@party_Id", SqlDbType.UniqueIdentifier, 16))
            .Parameters.Add(New SqlClient.SqlParameter("@g_or_f_id", SqlDbType.UniqueIdentifier, 16))
            .Parameters.Add(New SqlClient.SqlParameter("@is_facility_group", SqlDbType.Char, 1))
            ' SystemPersonKnownToOtherFacilities reads these two output values after execution,
            ' and it compares known_exclusively only with 'Y'.
            .Parameters.Add(New SqlClient.SqlParameter("@known_exclusively", SqlDbType.Char, 1)).Direction = ParameterDirection.Output
            .Parameters.Add(New SqlClient.SqlParameter("@usage_info", SqlDbType.VarChar, 500)).Direction = ParameterDirection.Output
        End With
        cmdMergeTogether = New SqlClient.SqlCommand("procSystemPersonMergeTogether", New SqlClient.SqlConnection(cnnStr))
        With cmdMergeTogether
            .CommandType = CommandType.StoredProcedure
            .CommandTimeout = intTimeout
            .Parameters.Add(New SqlClient.SqlParameter("@view_id", SqlDbType.SmallInt, 2))
            .Parameters.Add(New SqlClient.SqlParameter("@from_id", SqlDbType.UniqueIdentifier, 16))
            ' Later statements in ReplaceItem and DeleteItem take their timeout from this
            ' command's CommandTimeout plus 60 or 100 seconds.
            .Parameters.Add(New SqlClient.SqlParameter("@target_id", SqlDbType.UniqueIdentifier, 16))
        End With
    End Sub

    ''' <summary>
    ''' Runs procGetMedicalPersons for one facility and system use type and returns the rows in a
    ''' table named MedicalPersons. Fill opens the closed connection and closes it again afterwards.
    ''' </summary>
    Public Function getMedicalPersons(ByVal sysUse As System.Guid, ByVal facility_id As System.Guid) As System.Data.DataSet
        Dim cmd As New Data.SqlClient.SqlCommand
        With cmd
            .CommandText = "procGetMedicalPersons"
            .CommandType = CommandType.StoredProcedure
            .Connection = New Data.SqlClient.SqlConnection(cnnStr)
            .Parameters.Add(New Data.SqlClient.SqlParameter("@facility_id", SqlDbType.UniqueIdentifier, 16)).Value = facility_id
            .Parameters.Add(New Data.SqlClient.SqlParameter("@sys_use_type", SqlDbType.UniqueIdentifier, 16)).Value = sysUse
        End With
        Dim adp As New Data.SqlClient.SqlDataAdapter(cmd)
        Dim ds As New Data.DataSet
        adp.Fill(ds, "MedicalPersons")
        Return ds
    End Function

    ''' <summary>
    ''' Merge metadata shared by the usage check, replace and delete methods.
    ''' SetupMetaDataInfoSource creates it once with this class's connection string and the fixed
    ''' arguments shown, and later calls reuse the same instance.
    ''' </summary>
    Private meta_data As Merger
    Private Sub SetupMetaDataInfoSource()
        If meta_data Is Nothing Then
            meta_data = New Merger(cnnStr, "", Guid.Empty, System.Guid.Empty, "", 30, "med_persons")
        End If
    End Sub
    ''' <summary>
    ''' Lists system persons for a facility or facility group through procSystemPersonList. Both
    ''' Boolean flags become 'Y' or 'N' character parameters, and a view id of zero or less is sent
    ''' as NULL. The first result table is renamed SPL and made case-insensitive, along with the
    ''' DataSet, so later Select or RowFilter string comparisons ignore case.
    ''' </summary>
    Public Function SystemItemList(ByVal g_or_f_id As System.Guid, ByVal user_id As System.Guid, ByVal filter_by_generated As Boolean, ByVal for_facility_group As Boolean, ByVal optional_merge_view_id As Short) As System.Data.DataSet

        Dim ds As New Data.DataSet("SPL")
        Dim adp As New Data.SqlClient.SqlDataAdapter("procSystemPersonList", Me.cnnStr)
        With adp.SelectCommand
            .CommandType = CommandType.StoredProcedure
            .Parameters.AddWithValue("@g_or_f_id", g_or_f_id)
            .Parameters.AddWithValue("@user_id", user_id)
            If for_facility_group Then
                .Parameters.AddWithValue("@is_facility_group", "Y")
            Else
                .Parameters.AddWithValue("@is_facility_group", "N")
            End If
            If filter_by_generated Then
                .Parameters.AddWithValue("@generated_only", "Y")
            Else
                .Parameters.AddWithValue("@generated_only", "N")
            End If
            If optional_merge_view_id > 0 Then
                .Parameters.AddWithValue("@optional_view_id", optional_merge_view_id)
            Else
                .Parameters.AddWithValue("@optional_view_id", DBNull.Value)
            End If
        End With
        adp.Fill(ds)
        ' If the procedure returns no result set, the DataSet has no tables, so there is nothing
        ' to rename.
        If ds.Tables.Count > 0 Then
            ds.Tables(0).TableName = "SPL"
            ds.Tables(0).CaseSensitive = False
        End If
        ds.CaseSensitive = False
        Return ds
    End Function


    ''' <summary>
    ''' Returns True when any table that depends on the subject's merge view still holds a row that
    ''' refers to subject_id, and builds a readable list of those uses in strUsageInfo. For each
    ''' dependency row from the metadata, it runs an EXISTS query on the dependent view's base
    ''' table, filtered by the foreign key column. While the text is under 1000 characters, a TOP 1
    ''' query then adds a short description of one matching row. With quick_method the loop stops at
    ''' the first hit; otherwise each entry ends with ', ', so the list keeps a trailing separator.
    ''' </summary>
    Public Function SystemItemIsBeingUsed(ByVal subject_id As System.Guid, ByVal subject_view_id As Short, ByRef strUsageInfo As String, Optional ByVal quick_method As Boolean = False) As Boolean
        Dim retVal As Boolean = False
        SetupMetaDataInfoSource()

        Dim dependant_views() As HiTrack_4.BusinessLayer.dataaccess.dsmergeviews.Merge_View_DependencyRow = meta_data.GetDependantViews(subject_view_id, True)

        Dim sql As String = ""
        Dim ExtraCriteria As String = ""

        strUsageInfo = ""

        ' A single connection serves the whole method, and each query just replaces CommandText.
        ' 'select 1' is only initial text and is never executed. The Finally block closes the
        ' connection even when a query throws.
        Dim cmdCheckDependants As New Data.SqlClient.SqlCommand("select 1", New Data.SqlClient.SqlConnection(cnnStr))
        cmdCheckDependants.Connection.Open()
        Try
        ' With no dependent views the loop body never runs, and only the Contact Role check below
        ' can set the result.
        For i As Short = 0 To dependant_views.Length - 1
            ExtraCriteria = ""
            Dim dependency As HiTrack_4.BusinessLayer.dataaccess.dsmergeviews.Merge_View_DependencyRow = dependant_views(i)
            Dim dependant_view As HiTrack_4.BusinessLayer.dataaccess.dsmergeviews.Merge_ViewRow = meta_data.Merge_ViewDataRow(dependency.view_id)
            ' Builds ' select <primary keys> from <base table> with (nolock) where
            ' <for_key>='<subject guid>''. The nolock hint reads without waiting on locks held by
            ' other sessions.
            sql = " select " & dependant_view.primary_keys & " from " & meta_data.GetBaseDataBaseTableName(dependant_view, False) & " with (nolock) where " & dependency.for_key & "='" & subject_id.ToString() & "'"
            ' Baby and Person rows count only when they are not soft-deleted. The two medical ID
            ' views count only rows whose owning baby or person is not soft-deleted. Contact_Role
            ' skips one role type, which the separate Contact Role check below also skips.
            If dependency.view_id = Merger.MergeViews.Baby OrElse dependency.view_id = Merger.MergeViews.Person Then
                ExtraCriteria = " and deleted='N' "
            ElseIf dependency.view_id = Merger.MergeViews.Baby_Medical_ID Then
                ExtraCriteria = " and person_id in (select b2.id from baby b2 where b2.deleted='N') "
            ElseIf dependency.view_id = Merger.MergeViews.Person_Medical_ID Then
                ExtraCriteria = " and person_id in (select p2.id from person p2 where p2.deleted='N') "
            ElseIf dependency.view_id = Merger.MergeViews.Contact_Role Then
                ExtraCriteria = " and contact_role_type !='CAAABBBB-FA1C-4398-9230-045D3CE59655'"
            End If

            ' CASE WHEN EXISTS always yields one row holding 0 or 1. This lets ExecuteScalar get a
            ' value, and the server can stop at the first matching row.
            cmdCheckDependants.CommandText = "select case when exists (" & sql & ExtraCriteria & ") then 1 else 0 end as outcome"
            Dim outcome As Object = cmdCheckDependants.ExecuteScalar
            ' outcome = 1 compares an Object with an Integer, which relies on late binding.
            If Not outcome.Equals(DBNull.Value) Then
                If outcome = 1 Then
                    ' A view named Baby_Medical_ID whose for_key is person_id would add "Baby
                    ' Medical ID 'person id'", because underscores become spaces in both parts.
                    strUsageInfo &= dependant_view.view_name.Replace("_", " ") & " '" & dependency.for_key.Replace("_", " ") & "'"
                    retVal = True
                    ' The 1000-character check only stops fetching detail text. Labels for later
                    ' hits are still appended, so the string can grow past 1000.
                    If strUsageInfo.Length < 1000 Then
                        ' Reuses the same WHERE clause and extra criteria to fetch one descriptive
                        ' value from SQLUsageColumnsForView. If this detail query fails, the entry
                        ' simply has no detail, and the usage result stands.
                        cmdCheckDependants.CommandText = " select top 1 " & SQLUsageColumnsForView(dependant_view.ID) & " from " & meta_data.GetBaseDataBaseTableName(dependant_view, False) & " with (nolock) where " & dependency.for_key & "='" & subject_id.ToString() & "' " & ExtraCriteria
                        Try
                            Dim usage_detail As Object = cmdCheckDependants.ExecuteScalar()
                            If Not usage_detail.Equals(DBNull.Value) Then
                                strUsageInfo &= ": " & Convert.ToString(usage_detail)
                            End If
                        Catch ex As Exception

                        End Try
                    End If
                    ' Quick mode only needs a yes or no, so it stops at the first dependent table
                    ' found.
                    If quick_method Then
                        Exit For
                    Else
                        strUsageInfo &= ", "
                    End If
                End If
            End If
        Next

        ' The Contact Role check always runs when quick_method is False. In quick mode it runs
        ' only when no dependant was found and the subject view is System_Person, Person, Party or
        ' Facility.
        If Not quick_method OrElse (Not retVal AndAlso (subject_view_id = Merger.MergeViews.System_Person OrElse subject_view_id = Merger.MergeViews.Person OrElse subject_view_id = Merger.MergeViews.Party OrElse subject_view_id = Merger.MergeViews.Facility)) Then
            'Next, we need to check the Contact Role table.
            'No way this is the best way to do this.  
            'Best way probably is to run a lookup of whether 
            'the seletect single word is in the dependants' lookup table.
            'This code was convenient and gets it working fast.
            cmdCheckDependants.CommandText = "select case when exists (select contact_id from contact_role where contact_id='" & subject_id.ToString() & "' and contact_role_Type !='CAAABBBB-FA1C-4398-9230-045D3CE59655') then 1 else 0 end as outcome"
            ' Same EXISTS pattern as the loop, this time against contact_role by contact_id. A hit
            ' is reported under the fixed label Contact Role.
            Dim iO As Object = cmdCheckDependants.ExecuteScalar
            If Not iO.Equals(DBNull.Value) Then
                If iO = 1 Then
                    ' In full mode the previous entry already ends with ', ', so the label follows
                    ' it directly. No separator is added after this label.
                    strUsageInfo &= "Contact Role"
                    retVal = True
                    If strUsageInfo.Length < 1000 Then
                        ' The detail is role_start from one contact_role row for the subject,
                        ' formatted by SQLUsageColumnsForView.
                        cmdCheckDependants.CommandText = " select top 1 " & SQLUsageColumnsForView(Merger.MergeViews.Contact_Role) & " from contact_role with (nolock) where contact_id='" & subject_id.ToString() & "'"
                        Try
                            Dim dtmO As Object = cmdCheckDependants.ExecuteScalar()
                            If Not dtmO.Equals(DBNull.Value) Then
                                strUsageInfo &= ": " & Convert.ToString(dtmO)
                            End If
                        Catch ex As Exception

                        End Try
                    End If
                End If
            End If

        End If

        Finally
        ' Runs whether the method ends normally or through an exception, so the connection opened
        ' above is never left open by this method.
        If Not cmdCheckDependants.Connection.State = ConnectionState.Closed Then
            cmdCheckDependants.Connection.Close()
        End If
        End Try

        Return retVal
    End Function
    ''' <summary>
    ''' Returns the select-list expression, always aliased used_item, that the usage check uses to
    ''' describe one matching row of the given view. isnull wrappers make a NULL name drop its
    ''' prefix instead of nulling the whole text. Dates are converted to varchar(12). Views not
    ''' listed fall back to change_datetime.
    ''' </summary>
    Private Function SQLUsageColumnsForView(ByVal subject_view_id As Short) As String
        Select Case subject_view_id
            Case Merger.MergeViews.Baby
                ' birth_datetime is not wrapped in isnull, so a NULL birth date makes the whole
                ' value NULL, and the caller then adds no detail.
                Return "isnull(' ' + last_name,'') + isnull(', '+first_name,'') + ' '+ convert(varchar(12),birth_datetime) as used_item"
            Case Merger.MergeViews.Person, Merger.MergeViews.System_Person
                Return " isnull(' '+last_name,'') + isnull(','+first_name,'') as used_item"
            Case Merger.MergeViews.Event_
                Return " 'Type:' +event_type + ' ' + convert(varchar(12),event_date) as used_item "
            Case Merger.MergeViews.Contact_Role
                Return " convert(varchar(12),role_start) as used_item "
            Case Merger.MergeViews.Test
                Return " convert(varchar(12),test_date) as used_item "
            Case Merger.MergeViews.Transfer
                Return " isnull(' '+convert(varchar(12),transfered_date),'') as used_item "
            Case Else
                Return " convert(varchar(12),change_datetime) as used_item "
        End Select
    End Function
    ''' <summary>
    ''' Asks procSystemPersonKnownExclusively whether the person is known only to the given facility
    ''' or group. Returns False only when the procedure sets known_exclusively to 'Y'; any other
    ''' value, including NULL, returns True. strOtherFacilityName receives usage_info when the
    ''' procedure returns one and otherwise stays empty.
    ''' </summary>
    Public Function SystemPersonKnownToOtherFacilities(ByVal subject_id As System.Guid, ByVal g_or_f_id As System.Guid, ByVal Is_Facility_Group As Boolean, ByRef strOtherFacilityName As String) As Boolean

        strOtherFacilityName = ""
        With cmdKnownEx
            ' The shared command may be reused across calls, so it opens only when it is not
            ' already open.
            If Not .Connection.State = ConnectionState.Open Then
                .Connection.Open()
            End If
            .Parameters("@party_Id").Value = subject_id
            .Parameters("@g_or_f_id").Value = g_or_f_id
            If Is_Facility_Group Then
                .Parameters("@is_facility_group").Value = "Y"
            Else
                .Parameters("@is_facility_group").Value = "N"
            End If
            .ExecuteNonQuery()
            ' The connection closes before the outputs are read. The output parameter values stay
            ' on the command after execution, so they are still readable.
            .Connection.Close()

            If Not .Parameters("@known_exclusively").Value.Equals(DBNull.Value) Then
                If Not .Parameters("@usage_info").Value.Equals(DBNull.Value) Then
                    strOtherFacilityName = .Parameters("@usage_info").Value
                End If
                If .Parameters("@known_exclusively").Value = "Y" Then
                    Return False
                Else
                    Return True

                End If
            Else
                Return True
            End If
        End With

    End Function
    ''' <summary>
    ''' Built once in the constructor and reused on every call. Parameter values from the previous
    ''' call remain until overwritten, so each method sets every input parameter before executing.
    ''' </summary>
    Private cmdKnownEx As SqlClient.SqlCommand
    Private cmdMergeTogether As SqlClient.SqlCommand
   
    ''' <summary>
    ''' Merges the item old_pk into new_pk for the given view and returns the sum of rows affected
    ''' by each step. First procSystemPersonMergeTogether runs with both keys. Then, if
    ''' set_new_alt_pk is non-empty, the new item's alternate key column is updated. Finally, if
    ''' delete_old is set, DeleteItem removes the old item, and a match history entry linking the
    ''' old and new keys is written and committed. ExecuteNonQuery returns -1 when the procedure
    ''' reports no row counts, and that value goes into the total.
    ''' </summary>
    Public Function ReplaceItem(ByVal old_pk As System.Guid, ByVal new_pk As System.Guid, ByVal delete_old As Boolean, ByVal subject_view_id As Short, ByVal set_new_alt_pk As String) As Long
        Dim totReturn As Long = 0


        Dim base_table_name As String
        Dim meta_data_row As dataaccess.dsmergeviews.Merge_ViewRow
        Dim new_pk_field_name As String
        Dim new_alt_pk_field_name As String

        Try

            SetupMetaDataInfoSource()

            'Get this information once to use throughout the function.
            With cmdMergeTogether
                If Not .Connection.State = ConnectionState.Open Then
                    .Connection.Open()
                End If
                .Parameters("@view_id").Value = subject_view_id
                .Parameters("@from_id").Value = old_pk
                .Parameters("@target_id").Value = new_pk
                totReturn += .ExecuteNonQuery()
                .Connection.Close()
            End With


            meta_data_row = meta_data.Merge_ViewDataRow(subject_view_id)
            base_table_name = meta_data.GetBaseDataBaseTableName(meta_data_row, False)
            ' Only the first entry of the comma-separated primary key list is used. For example,
            ' 'id' and 'id,other' both give 'id'.
            new_pk_field_name = meta_data_row.primary_keys.Split(",")(0)


            ' Party, Facility and System_Person update alt_id. Baby gets no update, because its
            ' field name is cleared. Any other view updates alt_code only when its key column is
            ' named code; otherwise nothing is updated.
            If Not set_new_alt_pk.Equals(String.Empty) Then
                new_alt_pk_field_name = ""
                Select Case subject_view_id
                    Case Merger.MergeViews.Party, Merger.MergeViews.Facility, Merger.MergeViews.System_Person
                        new_alt_pk_field_name = "alt_id"
                    Case Merger.MergeViews.Baby
                        set_new_alt_pk = ""
                        new_alt_pk_field_name = ""
                    Case Else
                        If new_pk_field_name = "code" Then
                            new_alt_pk_field_name = "alt_code"
                        End If
                End Select

                If Not new_alt_pk_field_name.Equals(String.Empty) Then
                    ' Single quotes are doubled so the value fits inside a SQL string literal:
                    ' O'Neil becomes 'O''Neil'. The row is located by the new key in the first key
                    ' column.
                    totReturn += Common.ExecuteCommand(cnnStr, "update " & base_table_name & " set " & new_alt_pk_field_name & "='" & set_new_alt_pk.Replace("'", "''") & "' where " & new_pk_field_name & "='" & new_pk.ToString & "'", cmdMergeTogether.CommandTimeout + 60)
                End If

            End If

            If delete_old Then
                totReturn += DeleteItem(old_pk, subject_view_id)

                With meta_data
                    ' Both key sets are named by the same first key column, and index 0 holds the
                    ' old or new GUID.
                    Dim old_key_set As New Common.HTKeySet(new_pk_field_name), new_key_set As New Common.HTKeySet(new_pk_field_name)
                    old_key_set(0) = old_pk
                    new_key_set(0) = new_pk
                    .CreateMatchHistoryEntry(meta_data_row, old_key_set, new_key_set, True, -1.0F)
                    .CommitMatchHistory()
                End With

            End If


            Return totReturn

        Catch ex As Data.SqlClient.SqlException
            ' Server error number 52225 is rethrown as a DBConcurrencyException carrying the same
            ' message. Other SQL errors and all other exceptions propagate to the caller.
            If ex.Number = 52225 Then
                Throw New Exceptions.DBConcurrencyException(ex.Message)
            Else
                Throw ex
            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Function
    ''' <summary>
    ''' Deletes one item of the given view by its first primary key column and returns the affected
    ''' row count from Common.ExecuteCommand. Facilities are handled separately: soft-deleted babies
    ''' born there and that facility's medical ID assignments go first. Then come contact roles,
    ''' equipment, the facility row and finally its party row, so rows that refer to the facility
    ''' are removed before the rows they refer to.
    ''' </summary>
    Public Function DeleteItem(ByVal id As System.Guid, ByVal subject_view_id As Short) As Long
        Try

            SetupMetaDataInfoSource()
            Dim meta_data_row As dataaccess.dsmergeviews.Merge_ViewRow = meta_data.Merge_ViewDataRow(subject_view_id)
            Dim base_table_name As String = meta_data.GetBaseDataBaseTableName(meta_data_row, False)
            Dim key_field_name As String = meta_data_row.primary_keys.Split(",")(0)
            If subject_view_id = Merger.MergeViews.Facility Then
                ' Each string holds several DELETE statements separated only by spaces. They run
                ' as one batch, and the two batch counts are added together.
                Dim facility_reference As Int64 = Common.ExecuteCommand(cnnStr, "delete from baby where deleted = 'Y' and birthing_facility_id = '" & id.ToString & "' delete from Person_Assigned_Medical_ID_for_Birth_at_Facility where facility_id='" & id.ToString & "'", cmdMergeTogether.CommandTimeout + 60)
                Return facility_reference + Common.ExecuteCommand(cnnStr, "delete from contact_role where for_party_id = '" & id.ToString & "' delete from equipment_used_at_facility where facility_id = '" & id.ToString & "' delete from facility where id='" & id.ToString & "' delete from party where id='" & id.ToString & "'", cmdMergeTogether.CommandTimeout + 60)
            Else
                Return Common.ExecuteCommand(cnnStr, "delete from " & base_table_name & "  where " & key_field_name & "='" & id.ToString & "'", cmdMergeTogether.CommandTimeout + 100)
            End If
        Catch ex As Data.SqlClient.SqlException
            ' A SQL message that mentions a constraint, such as a reference conflict, becomes an
            ' IllegalParameterException telling the user the entry may still be in use. Other
            ' errors propagate unchanged.
            If ex.Message.Contains("constraint") Then
                Throw New Exceptions.IllegalParameterException("Entry could not be deleted because this entry may be still in use.  Call the HITRACK Help Desk to troubleshoot this problem." & Environment.NewLine & "Error:" & ex.Message)
            Else
                Throw ex
            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Function
    ''' <summary>
    ''' NewRow returns a row whose schema comes from a fresh SPL table but which is never added to
    ''' it. The caller gets a detached row that is useful only for its values.
    ''' </summary>
    Public Function CreateSingleItemReplacementDataSource(ByVal pk As System.Guid, ByVal party_name As String, ByVal alt_pk As String, ByVal system_use_type As System.Guid, ByVal merge_view_id As Short) As System.Data.DataRow
        Dim dt As System.Data.DataTable = SingleItemTable()

        Dim dr As System.Data.DataRow = dt.NewRow
        FillInSingleItemRow(dr, pk, party_name, alt_pk, system_use_type, merge_view_id)
        Return dr


    End Function
    ''' <summary>
    ''' Same values as CreateSingleItemReplacementDataSource, but the row is added to its table
    ''' inside a DataSet. The DataSet and table are both named SPL, the same names SystemItemList
    ''' uses.
    ''' </summary>
    Public Function CreateSingleItemReplacementDataSet(ByVal pk As System.Guid, ByVal party_name As String, ByVal alt_pk As String, ByVal system_use_type As System.Guid, ByVal merge_view_id As Short) As System.Data.DataSet
        Dim ds As New Data.DataSet("SPL")
        Dim dt As System.Data.DataTable = SingleItemTable()


        Dim dr As System.Data.DataRow = dt.NewRow
        FillInSingleItemRow(dr, pk, party_name, alt_pk, system_use_type, merge_view_id)
        dt.Rows.Add(dr)
        ds.Tables.Add(dt)
        Return ds

    End Function
    ''' <summary>
    ''' Holds only the columns needed to describe one replacement item. alt_id is a string, and
    ''' view_id is an Int16 to match the merge view ids.
    ''' </summary>
    Private Function SingleItemTable() As System.Data.DataTable
        Dim dt As System.Data.DataTable = New Data.DataTable("SPL")
        With dt.Columns
            .Add(New Data.DataColumn("id", Type.GetType("System.Guid")))
            .Add(New Data.DataColumn("party_name", Type.GetType("System.String")))
            .Add(New Data.DataColumn("alt_id", Type.GetType("System.String")))
            .Add(New Data.DataColumn("system_use_type", Type.GetType("System.Guid")))
            .Add(New Data.DataColumn("view_id", Type.GetType("System.Int16")))
        End With
        Return dt
    End Function
    Private Sub FillInSingleItemRow(ByRef destination As System.Data.DataRow, ByVal pk As System.Guid, ByVal party_name As String, ByVal alt_pk As String, ByVal system_use_type As System.Guid, ByVal merge_view_id As Short)

        destination("id") = pk
        destination("party_name") = party_name
        ' In Visual Basic, Nothing compares equal to "", so both an empty and a Nothing alt_pk
        ' store DBNull.
        If alt_pk <> "" Then destination("alt_id") = alt_pk Else destination("alt_id") = DBNull.Value
        destination("system_use_type") = system_use_type
        destination("view_id") = merge_view_id
    End Sub
    ''' <summary>
    ''' Builds a filter expression on system_use_type. The Facility view ignores sut and matches
    ''' Facility rows with a NULL or one fixed use type. The Screener type matches two fixed use
    ''' types. Guid.Empty gives (1=1), which matches everything. Any other GUID becomes a plain
    ''' equality test.
    ''' </summary>
    Function SystemUseTypeFilter(ByVal sut As System.Guid, ByVal view_id As Short) As String
        If view_id = Merger.MergeViews.Facility Then
            Return " ((system_use_type is null or system_use_type='CCCCCCCC-FA1C-4398-9230-045D3CE59649') and TableName='Facility') "
        End If
        If sut.Equals(New Guid(StaticData.SystemUseType.Screener)) Then
            Return "(system_use_type ='CCCCCCCC-FA1C-4398-9230-045D3CE59648' or system_use_type='CCCCCCCC-FA1C-4398-9230-045D3CE59642')"
        ElseIf sut.Equals(Guid.Empty) Then
            Return "(1=1)"
        Else
            Return "(system_use_type ='" & sut.ToString & "')"
        End If
    End Function
    Public ReadOnly Property GENERATED_ROW_FILTER() As String
        Get
            ' Matches rows whose party_name contains 'Generate' or has fewer than 5 characters, or
            ' whose first or last name equals alt_id. The filtered table must have party_name,
            ' first_name, last_name and alt_id columns.
            Return "party_name like '%Generate%' or len(party_name)<5 or last_name = alt_id or first_name = alt_id "
        End Get
    End Property
    Public ReadOnly Property EXCLUDE_GENERATED_ROW_FILTER() As String
        Get
            ' Complement of GENERATED_ROW_FILTER, with explicit NULL checks. For example, a row
            ' with NULL last_name is not matched there, because the comparison is unknown, but it
            ' is kept here through 'last_name is null'.
            Return "party_name not like '%Generate%' and len(party_name)>4 and (last_name<>alt_id or last_name is null or alt_id is null) and (first_name<>alt_id or first_name is null or alt_id is null) "
        End Get
    End Property
    Public Sub AddPersonKnownToFacilities(ByVal person_id As Guid, ByVal g_or_f_ids() As Guid, ByVal gidCR_Type As Guid, ByVal change_user As String)
        ' Each facility is added with its own call and connection. An exception stops the loop,
        ' leaving earlier facilities linked.
        For i As Int16 = 0 To g_or_f_ids.Length - 1
            AddPersonKnownToFacility(person_id, g_or_f_ids(i), gidCR_Type, change_user)
        Next
    End Sub
    ''' <summary>
    ''' Links the person to one facility or group through procCreatePartyRoleForFacility. An empty
    ''' role GUID is sent as NULL. Parameter types are inferred from the values. The Finally block
    ''' closes the connection even if the procedure fails.
    ''' </summary>
    Public Sub AddPersonKnownToFacility(ByVal person_id As Guid, ByVal g_or_f_id As Guid, ByVal gidCR_Type As Guid, ByVal change_user As String)
        Dim cmd As New Data.SqlClient.SqlCommand
        Dim cnn As New Data.SqlClient.SqlConnection(cnnStr)
        With cmd
            .CommandText = "procCreatePartyRoleForFacility"
            .CommandType = CommandType.StoredProcedure
            .Connection = cnn
            .Parameters.Add(New Data.SqlClient.SqlParameter("@party_id", person_id))
            .Parameters.Add(New Data.SqlClient.SqlParameter("@g_or_f_id", g_or_f_id))

            If gidCR_Type.Equals(Guid.Empty) Then
                .Parameters.Add(New Data.SqlClient.SqlParameter("@role", DBNull.Value))
            Else
                .Parameters.Add(New Data.SqlClient.SqlParameter("@role", gidCR_Type))
            End If

            .Parameters.Add(New Data.SqlClient.SqlParameter("@change_user_id", change_user))
            .Connection.Open()
            Try
                .ExecuteNonQuery()
            Finally
                .Connection.Close()
            End Try
        End With
        cmd.Dispose()
        cnn.Dispose()
    End Sub
    Public Sub RemoveFromFacilities(ByVal person_id As Guid, ByVal g_or_f_ids() As Guid)
        ' The status strings returned by RemoveFromFacility are discarded here.
        For i As Int16 = 0 To g_or_f_ids.Length - 1
            RemoveFromFacility(person_id, g_or_f_ids(i))
        Next
    End Sub
    ''' <summary>
    ''' Unlinks the person through procRemovePartyFromFacility and reports the outcome as text
    ''' instead of throwing. A count below 1, including -1 when the procedure reports no count,
    ''' returns the 'No rows were affected' message.
    ''' </summary>
    Public Function RemoveFromFacility(ByVal person_id As Guid, ByVal g_or_f_id As Guid) As String
        Dim affectedRows As Integer = 0
        Dim cmd As New Data.SqlClient.SqlCommand
        Dim cnn As New Data.SqlClient.SqlConnection(cnnStr)
        With cmd
            .CommandText = "procRemovePartyFromFacility"
            .CommandType = CommandType.StoredProcedure
            .Connection = cnn
            .Parameters.Add(New Data.SqlClient.SqlParameter("@party_id", person_id))
            .Parameters.Add(New Data.SqlClient.SqlParameter("@facility_Id", g_or_f_id))
            .Connection.Open()
            affectedRows = .ExecuteNonQuery()
            .Connection.Close()

        End With
        cmd.Dispose()
        cnn.Dispose()
        If affectedRows < 1 Then
            Return "No rows were affected.  Persons must be known to at least one facilitiy"
        Else
            Return affectedRows.ToString & " rows affected."
        End If
    End Function
    ''' <summary>
    ''' In Visual Basic, Nothing for a Guid is Guid.Empty, so both checks return False for an empty
    ''' type without querying. The facilities are checked in order, and the loop stops at the first
    ''' one reporting a duplicate, whose text is left in existing_info. With an empty array,
    ''' existing_info keeps the caller's value.
    ''' </summary>
    Public Function AltIDExistsForAnotherPerson(ByVal altId As String, ByVal sysUseType As Guid, ByVal facilities() As System.Guid, ByVal person_id As Guid, ByVal first_name As String, ByVal last_name As String, ByVal organization As String, ByVal party_only_name As String, ByRef existing_info As String) As Boolean
        Dim retVal As Boolean = False
        If sysUseType.Equals(Nothing) OrElse sysUseType.Equals(Guid.Empty) Then
            Return False
        End If
        For Each item As Guid In facilities
            retVal = AltIDExistsForAnotherPerson(altId, sysUseType, item, person_id, first_name, last_name, organization, party_only_name, existing_info)
            If retVal = True Then Return True
        Next
        Return retVal
    End Function
    ''' <summary>
    ''' Returns the facility_id column of party_known_to_facility rows for the person. When none
    ''' exist the table is empty.
    ''' </summary>
    Public Function KnownToFacilities(ByVal person_id As System.Guid) As System.Data.DataTable

        Dim adp As New System.Data.SqlClient.SqlDataAdapter("select facility_id from party_known_to_facility where party_id='" & person_id.ToString & "'", cnnStr)
        Dim ds As New System.Data.DataSet
        adp.Fill(ds, "Party_Known_to_facility")
        adp.SelectCommand.Connection.Close()
        Return ds.Tables(0)

    End Function

    Public Function AltIDExistsForAnotherPerson(ByVal altId As String, ByVal sysUseType As Guid, ByVal facilityId As Guid, ByVal person_id As Guid, ByVal first_name As String, ByVal last_name As String, ByVal organization As String, ByVal party_only_name As String, ByRef existing_info As String) As Boolean
        Dim cmd As New Data.SqlClient.SqlCommand
        existing_info = String.Empty
        With cmd
            .CommandText = "procIsDupAltId"
            .CommandType = CommandType.StoredProcedure
            .Connection = New Data.SqlClient.SqlConnection(cnnStr)
            .Parameters.Add(New Data.SqlClient.SqlParameter("@sysUseType", SqlDbType.UniqueIdentifier, 16)).Value = sysUseType
            .Parameters.Add(New Data.SqlClient.SqlParameter("@altId", SqlDbType.VarChar)).Value = altId
            .Parameters.Add(New Data.SqlClient.SqlParameter("@facilityId", SqlDbType.UniqueIdentifier, 16)).Value = facilityId
            .Parameters.Add(New Data.SqlClient.SqlParameter("@id", SqlDbType.UniqueIdentifier, 16)).Value = person_id
            ' @info is the only output read back, as a varchar of up to 1000 characters.
            .Parameters.Add(New Data.SqlClient.SqlParameter("@info", SqlDbType.VarChar, 1000, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))

            If Not first_name Is Nothing AndAlso Not first_name.Trim = "" Then
                .Parameters.Add(New Data.SqlClient.SqlParameter("@first_name", SqlDbType.VarChar)).Value = first_name
            End If
            If Not last_name Is Nothing AndAlso Not last_name.Trim = "" Then
                .Parameters.Add(New Data.SqlClient.SqlParameter("@last_name", SqlDbType.VarChar)).Value = last_name
            End If
            If Not organization Is Nothing AndAlso Not organization.Trim = "" Then
                .Parameters.Add(New Data.SqlClient.SqlParameter("@organization", SqlDbType.VarChar)).Value = organization
            End If
            If Not party_only_name Is Nothing AndAlso Not party_only_name.Trim = "" Then
                .Parameters.Add(New Data.SqlClient.SqlParameter("@party_name", SqlDbType.VarChar)).Value = party_only_name
            End If


            .Connection.Open()
            .ExecuteScalar()
            If Not .Parameters("@info").Value Is DBNull.Value Then
                existing_info = .Parameters("@info").Value.ToString
                .Connection.Close()
                Return True
            Else
                .Connection.Close()
            End If

        End With

        Return False


    End Function

End Class
