' Wraps a typed equipment dataset that holds equipment rows and their parent equipment-type rows.
' The class loads that dataset by facility, by user and facility name, or in full, answers
' per-device lookups from the loaded rows, and writes added, changed or deleted equipment back
' through the dataset's Update. Lookups go from an Equipment row to its type row over the
' Equipment_TypeEquipment relation, so a LoadData overload must run before them. Add, modify and
' delete save at once, unless StartTrans was called; then edits collect in the dataset until
' FinishTrans saves the Equipment table in one call. A few methods skip the dataset and run
' parameterised SQL Server commands to check facility access or existing equipment types.
Imports HiTrack_4.BusinessLayer.DataAccess
Imports System.Data.SqlClient

Public Class Equipment
    ''' <summary>
    ''' Shared by every method: loads fill it, lookups read it, and edits are staged in it before
    ''' SaveData pushes them out.
    ''' </summary>
    Protected WithEvents mdsE As EquipmentDataSet
    ''' <summary>
    ''' Kept so the AddEquipment overload without a connection can open its own.
    ''' </summary>
    Protected mstrConnectString As String
    Protected mstrMessages As String
    Protected mgidFacilityID As Guid
    ''' <summary>
    ''' While True, AddEquipment, ModifyEquipment and DeleteEquipment only change rows in mdsE and
    ''' leave saving to FinishTrans.
    ''' </summary>
    Protected mblnTransInProgress As Boolean

    ''' <summary>
    ''' Starts batching without touching the database or the dataset. It only stops the edit methods
    ''' from saving one by one.
    ''' </summary>
    Public Sub StartTrans()
        mblnTransInProgress = True
    End Sub


    ''' <summary>
    ''' Clears the batching flag, then saves all pending Equipment-table changes in one SaveData
    ''' call. It returns SaveData's result and hands back its message. Nothing is rolled back on
    ''' failure, so the failed changes stay pending in mdsE.
    ''' </summary>
    Public Function FinishTrans(ByRef strMessage As String) As Boolean
        Dim strTemp As String = String.Empty

        mblnTransInProgress = False
        FinishTrans = SaveData(strTemp, "Equipment")
        strMessage = strTemp
    End Function
    ''' <summary>
    ''' Builds the dataset on the given connection string and passes the user name and timeout to
    ''' it. The facility id stays Guid.Empty until a facility-based LoadData runs.
    ''' </summary>
    Public Sub New(ByVal strConnectString As String, ByVal user_name As String, ByVal timeout As Int16)
        mstrConnectString = strConnectString
        mdsE = New EquipmentDataSet(strConnectString)
        mdsE.SetSessionVariables(user_name, timeout)
        mblnTransInProgress = False
    End Sub

    ''' <summary>
    ''' Same as the other constructor, but also records the current facility id. It does not load
    ''' any rows.
    ''' </summary>
    Public Sub New(ByVal strConnectString As String, ByVal gidCurrentFaciliyID As Guid, ByVal user_name As String, ByVal timeout As Int16)
        mstrConnectString = strConnectString
        mgidFacilityID = gidCurrentFaciliyID
        mdsE = New EquipmentDataSet(strConnectString)
        mdsE.SetSessionVariables(user_name, timeout)
        mblnTransInProgress = False
    End Sub

    ''' <summary>
    ''' Loads only equipment used at one facility, passing the id to Fill under the key
    ''' used_at_facility_id.
    ''' </summary>
    Public Sub LoadData(ByVal gidCurrentFaciliyID As Guid)
        Dim ht As New Hashtable

        ' The facility id reads as Guid.Empty while the old rows are cleared, and takes the new id
        ' only after clearing.
        mgidFacilityID = Nothing
        ClearTables()
        mgidFacilityID = gidCurrentFaciliyID
        ht.Add("used_at_facility_id", mgidFacilityID)
        ' Turning constraints off lets Fill load rows even when keys or relations between the
        ' tables are not yet satisfied during the fill.
        mdsE.EnforceConstraints = False
        mdsE.Fill(ht)

    End Sub

    ''' <summary>
    ''' Loads the facility's equipment and, if asked, removes every row whose EquipmentName contains
    ''' the exact, case-sensitive text "User Defined". Rows with a null name are kept.
    ''' </summary>
    Public Sub LoadData(ByVal gidCurrentFaciliyID As Guid, ByVal blnExcludeUserDefinedImports As Boolean)
        LoadData(gidCurrentFaciliyID)
        If blnExcludeUserDefinedImports Then
            Dim dr As DataRow
            For Each dr In mdsE.Tables("Equipment").Rows
                If Not dr.IsNull("EquipmentName") AndAlso dr("EquipmentName").ToString.Contains("User Defined") Then
                    ' Delete only marks the row as Deleted; accepting the changes below takes it out
                    ' of the table, so no later save removes the device.
                    dr.Delete()
                End If
            Next
            mdsE.Tables("Equipment").AcceptChanges()
        End If
    End Sub
    ''' <summary>
    ''' Loads without a filter: Fill gets Nothing instead of a parameter table.
    ''' </summary>
    Public Sub LoadData()

        ClearTables()
        mdsE.EnforceConstraints = False
        mdsE.Fill(Nothing)
    End Sub

    ''' <summary>
    ''' facility_name may hold either a facility name or a Guid string. A string that passes
    ''' IsStringGuid and parses filters by used_at_facility_id; anything else, including a Guid
    ''' string that fails to parse, filters by facility_name.
    ''' </summary>
    Public Sub LoadData(ByVal user_name As String, _
            ByVal facility_name As String)
        Dim ht As New Hashtable
        Dim gidFacilityID As Guid = Guid.Empty

        ClearTables()
        If Common.IsStringGuid(facility_name) Then
            Try
                gidFacilityID = New Guid(facility_name)
            Catch ex As Exception
                ' A parse failure falls back to the name-based filter below instead of throwing.
                gidFacilityID = Guid.Empty
            End Try
        End If
        ht.Add("user_name", user_name)
        If gidFacilityID = Guid.Empty Then
            ht.Add("facility_name", facility_name)
        Else
            ht.Add("used_at_facility_id", gidFacilityID)
        End If
        mdsE.EnforceConstraints = False
        mdsE.Fill(ht)

    End Sub

    ''' <summary>
    ''' Empties every table in mdsE before a reload so rows from a previous load don't mix in. Any
    ''' exception while clearing is swallowed and loading goes on.
    ''' </summary>
    Private Sub ClearTables()
        Try
            For Each dt As Data.DataTable In mdsE.Tables
                dt.Clear()
            Next
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Pushes pending changes for the named tables through mdsE.Update and turns known failures
    ''' into a False result plus a message. Exception types not caught here pass up to the caller.
    ''' </summary>
    Private Function SaveData(ByRef strMessage As String, ByVal ParamArray TableNames() As String) As Boolean

        Try
            mdsE.Update(TableNames)
        Catch ex As Exceptions.DBConcurrencyException
            strMessage = ex.ErrorsAsMessage
            Return False
        Catch dbRowEx As Exceptions.DBNonExistantRowException
            strMessage = ""
            Return True
        Catch sqlex As System.Data.SqlClient.SqlException
            strMessage = sqlex.Message
            Return False
        Catch dlex As Exceptions.HiTrackException
            strMessage = dlex.Message
            Return False
        End Try

        Return True
    End Function
    ''' <summary>
    ''' Returns the live dataset, so a caller's edits to it are the same rows this class later
    ''' saves.
    ''' </summary>
    Public Function MyDataSet() As Data.DataSet
        Return (mdsE)
    End Function
    Public Function EquipmentTypes() As dsEquipment.Equipment_TypeDataTable
        Return (mdsE.Equipment_Type)
    End Function
    ''' <summary>
    ''' Deletes from the Equipment table every row with uses_merge_level 40 or file_name 'ETF4',
    ''' then accepts the changes. The rows leave the shared dataset for good: later lookups and
    ''' saves on this instance no longer see them, and no save removes them from the database.
    ''' </summary>
    Public Function MyDataSetCentralized() As Data.DataSet

        Dim dtEquip As DataTable
        Dim drsEquip As DataRow()
        Dim i As Int16

        dtEquip = mdsE.Tables("Equipment")
        drsEquip = dtEquip.Select("uses_merge_level= " & 40 & " or file_name ='ETF4'")

        For i = 0 To drsEquip.Length - 1

            drsEquip(i).Delete()
        Next
        dtEquip.AcceptChanges()
        MyDataSetCentralized = mdsE
    End Function
    ''' <summary>
    ''' Finds the equipment row by id and reads Data_Model_Used from its type row. It returns -1
    ''' when there is no type row or the value is null. When no equipment row matches, it returns 0,
    ''' because EquipType keeps its default.
    ''' </summary>
    Public Function GetDataModel(ByVal ForEquipID As Int32) As Int32
        Dim drsEquip As DataRow()
        Dim EquipType As Int32
        Dim drpParent As DataRow

        drsEquip = mdsE.Tables("Equipment").Select("id = " & ForEquipID)
        If drsEquip.Length > 0 Then
            drpParent = drsEquip(0).GetParentRow("Equipment_TypeEquipment")
            If Not drpParent Is Nothing Then
                If Not drpParent.IsNull("Data_Model_Used") Then
                    EquipType = drpParent("Data_Model_Used")
                Else
                    EquipType = -1
                End If
            Else
                EquipType = -1
            End If
        Else
        End If
        GetDataModel = EquipType
    End Function


    ''' <summary>
    ''' Same lookup as GetDataModel, but through the typed rows, reading uses_merge_level. It
    ''' likewise returns -1 for a missing type row or a null value, and 0 when the id is not loaded.
    ''' </summary>
    Public Function GetMergeLevel(ByVal ForEquipID As Int32) As Int32
        Dim drsEquip As dsEquipment.EquipmentRow()
        Dim EquipType As Int32
        Dim drEquipmentType As dsEquipment.Equipment_TypeRow

        drsEquip = mdsE.Equipment.Select("id = " & ForEquipID)
        If drsEquip.Length > 0 Then
            drEquipmentType = drsEquip(0).GetParentRow("Equipment_TypeEquipment")
            If Not drEquipmentType Is Nothing Then
                If Not drEquipmentType.Isuses_merge_levelNull Then
                    EquipType = drEquipmentType.uses_merge_level
                Else
                    EquipType = -1
                End If
            Else
                EquipType = -1
            End If
        Else
        End If
        GetMergeLevel = EquipType
    End Function
    ''' <summary>
    ''' Returns the equipment's own File_Location. It returns the string "-1" when the id is not
    ''' loaded or the column is null.
    ''' </summary>
    Public Function GetSourcePath(ByVal ForEquipID As Int32) As String
        Dim drsEquip As DataRow()

        drsEquip = mdsE.Tables("Equipment").Select("id = " & ForEquipID)
        If drsEquip.Length > 0 Then
            If Not drsEquip(0).IsNull("File_Location") Then
                GetSourcePath = drsEquip(0).Item("File_Location")
            Else
                GetSourcePath = "-1"
            End If
        Else
            GetSourcePath = "-1"
        End If
    End Function


    ''' <summary>
    ''' Reads Equipment_Type straight from the equipment row and does not use the type table. It
    ''' returns -1 when the row is missing or the value is null.
    ''' </summary>
    Public Function GetEquipmentType(ByVal ForEquipID As Int32) As Int32
        Dim drsEquip As DataRow()

        drsEquip = mdsE.Tables("Equipment").Select("id = " & ForEquipID)
        If drsEquip.Length > 0 Then
            If Not drsEquip(0).IsNull("Equipment_Type") Then
                GetEquipmentType = drsEquip(0).Item("Equipment_Type")
            Else
                GetEquipmentType = -1
            End If
        Else
            GetEquipmentType = -1
        End If
    End Function


    ''' <summary>
    ''' Fills three ByRef outputs: parameters come from the equipment row, while path and handle
    ''' come from its type row. If the id is not loaded, all three keep whatever the caller passed
    ''' in.
    ''' </summary>
    Public Sub GetExeInfo(ByVal ForEquipID As Int32, ByRef strExePath As String, ByRef strExeHandle As String, ByRef strExeParams As String)
        Dim drsEquip As DataRow()
        Dim dr As DataRow

        drsEquip = mdsE.Tables("Equipment").Select("id = " & ForEquipID)
        If drsEquip.Length > 0 Then
            If Not drsEquip(0).IsNull("execution_parameters") Then
                strExeParams = drsEquip(0).Item("execution_parameters")
            Else
                strExeParams = ""
            End If
            dr = drsEquip(0).GetParentRow("Equipment_TypeEquipment")
            If Not dr Is Nothing Then
                ' Appending "" turns a DBNull column into an empty string instead of throwing.
                strExePath = dr.Item("Executable_Path") & ""
                strExeHandle = dr.Item("Exe_Handle") & ""
            Else
                strExeHandle = ""
                strExePath = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' True only when the equipment's type row has is_user_defined equal to "Y". A missing row,
    ''' missing type or null flag all give False.
    ''' </summary>
    Public Function IsEquipmentUserDefinedImport(ByVal EquipID As Int32) As Boolean
        Dim drsEquip As DataRow()
        Dim dr As DataRow

        drsEquip = mdsE.Tables("Equipment").Select("id = " & EquipID)
        If drsEquip.Length > 0 Then
            dr = drsEquip(0).GetParentRow("Equipment_TypeEquipment")
            If dr Is Nothing Then
                Return False
            Else
                If Not dr.IsNull("is_user_defined") Then
                    If dr.Item("is_user_defined") = "Y" Then
                        Return True
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If

            End If
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Takes file_name from the type row, or "" if there is no type row or the value is null. The
    ''' output is left unchanged when the id is not loaded.
    ''' </summary>
    Public Sub GetFileName(ByVal ForEquipID As Int32, ByRef strFileName As String)
        Dim drsEquip As DataRow()
        Dim dr As DataRow

        drsEquip = mdsE.Tables("Equipment").Select("id = " & ForEquipID)
        If drsEquip.Length > 0 Then
            dr = drsEquip(0).GetParentRow("Equipment_TypeEquipment")
            If Not (dr Is Nothing) AndAlso Not dr.IsNull("file_name") Then
                strFileName = dr("file_name")
            Else
                strFileName = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as GetFileName, but for the type row's import_alias column.
    ''' </summary>
    Public Sub GetImport_Alias(ByVal ForEquipID As Int32, ByRef strImport_Alias As String)
        Dim drsEquip As DataRow()
        Dim dr As DataRow

        drsEquip = mdsE.Tables("Equipment").Select("id = " & ForEquipID)
        If drsEquip.Length > 0 Then
            dr = drsEquip(0).GetParentRow("Equipment_TypeEquipment")
            If Not (dr Is Nothing) AndAlso Not dr.IsNull("import_alias") Then
                strImport_Alias = dr("import_alias")
            Else
                strImport_Alias = ""
            End If
        End If
    End Sub

    Public Function FacilityAlreadyHasThisEquipmentType(ByVal EquipmentType As Int32, _
                                                        ByVal facility_id As Guid, _
                                                        ByRef cnn As SqlClient.SqlConnection) As Boolean
        Dim cmdSelectEquip As New SqlClient.SqlCommand("select @result =case when exists (select id from dbo.Equipment inner join dbo.Equipment_used_at_Facility on equipment.id = equip_id where Equipment_Type=@typeo and facility_id = @facility_id) then 1 else 0 end", cnn)

        With cmdSelectEquip
            .Parameters.Add("@result", SqlDbType.TinyInt).Direction = ParameterDirection.Output
            .Parameters.Add("@typeo", SqlDbType.Int).Value = EquipmentType
            .Parameters.Add("@facility_id", SqlDbType.UniqueIdentifier).Value = facility_id
            If Not cnn.State = ConnectionState.Open Then
                cnn.Open()
            End If

            .ExecuteNonQuery()
            ' The connection is closed here even when the caller passed it in already open.
            cnn.Close()

            If .Parameters("@result").Value = 1 Then
                Return True
            Else
                Return False
            End If
        End With
    End Function
    ''' <summary>
    ''' Returns the facility id when the user has an active role there, with role_end null and
    ''' active 'Y', and a password that has no expiry or has not expired yet, and the facility uses
    ''' the given equipment. It returns Guid.Empty when no such row exists.
    ''' </summary>
    Public Function ValidateFileUploadForFacility(ByVal source_id As Int32, _
                                         ByVal user_name As String, _
                                         ByVal facility_id As Guid, _
                                         ByVal connectstring As String) As Guid

        Dim cnn As New SqlClient.SqlConnection(connectstring)
        Dim sqlcmd As SqlClient.SqlCommand
        Dim strCommandText As String

        strCommandText = "select @id = (select top 1 vwfacility.id " & _
        "FROM dbo.Equipment inner join dbo.Equipment_used_at_Facility on dbo.Equipment.ID = dbo.Equipment_used_at_Facility.equip_id " & _
        "inner join dbo.vwFacility ON dbo.vwFacility.id = dbo.Equipment_used_at_Facility.facility_id " & _
        "INNER JOIN dbo.Contact_Role ON dbo.vwFacility.id = dbo.Contact_Role.for_party_id " & _
        "INNER JOIN dbo.HT_User ON dbo.Contact_Role.contact_id = dbo.HT_User.id " & _
        "WHERE dbo.vwFacility.id = @facility_Id and dbo.HT_User.username = @user_name " & _
        "and role_end is null and active='Y' and equipment.id=@source_id and " & _
        "(password_expiration_date>getdate() or password_expiration_date is null)) "


        ' The command gets its own connection, which is closed in the Finally block whether or not
        ' the query throws.
        sqlcmd = New SqlClient.SqlCommand(strCommandText, cnn)

        With sqlcmd
            .Parameters.Add("@user_name", SqlDbType.VarChar).Value = user_name
            .Parameters.Add("@facility_id", SqlDbType.UniqueIdentifier).Value = facility_id
            .Parameters.Add("@source_id", SqlDbType.Int).Value = source_id
            .Parameters.Add("@id", SqlDbType.UniqueIdentifier).Direction = ParameterDirection.Output
            Try
                If Not cnn.State = ConnectionState.Open Then
                    cnn.Open()
                End If
                .ExecuteNonQuery()
            Finally
                cnn.Close()
            End Try
            ' The subquery yields NULL when nothing matches, so the output comes back as DBNull.
            ' That case maps to Guid.Empty.
            If Not .Parameters("@id").Value.Equals(DBNull.Value) Then
                Return .Parameters("@id").Value
            Else
                Return Guid.Empty
            End If
        End With


    End Function

    Public Function ValidateFileUploadForFacility(ByVal source_id As Int32, _
                                      ByVal user_name As String, _
                                      ByVal facility_name As String, _
                                      ByVal connectstring As String) As Guid
        Dim cnn As New SqlClient.SqlConnection(connectstring)
        Dim sqlcmd As SqlClient.SqlCommand
        Dim strCommandText As String
        Dim gidFacilityID As Guid
        gidFacilityID = Guid.Empty
        ' Unlike the name-based LoadData, the Guid conversion here sits outside any Try, so it
        ' relies on IsStringGuid alone.
        If Common.IsStringGuid(facility_name) Then gidFacilityID = New Guid(facility_name)

        strCommandText = "select @id = (select top 1 vwfacility.id " & _
        "FROM dbo.Equipment inner join dbo.Equipment_used_at_Facility on dbo.Equipment.ID = dbo.Equipment_used_at_Facility.equip_id " & _
        "inner join dbo.vwFacility ON dbo.vwFacility.id = dbo.Equipment_used_at_Facility.facility_id " & _
        "INNER JOIN dbo.Contact_Role ON dbo.vwFacility.id = dbo.Contact_Role.for_party_id " & _
        "INNER JOIN dbo.HT_User ON dbo.Contact_Role.contact_id = dbo.HT_User.id " & _
        "WHERE "
        ' The SQL text and the parameters added below must take the same branch. Otherwise the
        ' command names a parameter that was never supplied.
        If gidFacilityID = Guid.Empty Then
            strCommandText &= " dbo.vwFacility.party_name = @facility_name "
        Else
            strCommandText &= " dbo.vwFacility.id = @fid "
        End If

        strCommandText &= " and dbo.HT_User.username = @user_name " & _
        "and role_end is null and active='Y' and equipment.id=@source_id and " & _
        "(password_expiration_date>getdate() or password_expiration_date is null)) "


        sqlcmd = New SqlClient.SqlCommand(strCommandText, cnn)

        With sqlcmd
            .Parameters.Add("@user_name", SqlDbType.VarChar).Value = user_name
            If gidFacilityID = Guid.Empty Then
                .Parameters.Add("@facility_name", SqlDbType.VarChar).Value = facility_name
            Else
                .Parameters.Add("@fid", SqlDbType.UniqueIdentifier).Value = gidFacilityID
            End If

            .Parameters.Add("@source_id", SqlDbType.Int).Value = source_id
            .Parameters.Add("@id", SqlDbType.UniqueIdentifier).Direction = ParameterDirection.Output
            Try
                If Not cnn.State = ConnectionState.Open Then
                    cnn.Open()
                End If
                .ExecuteNonQuery()
            Finally
                cnn.Close()
            End Try
            If Not .Parameters("@id").Value.Equals(DBNull.Value) Then
                Return .Parameters("@id").Value
            Else
                Return Guid.Empty
            End If
        End With

    End Function
    ''' <summary>
    ''' Validates the fields, adds a row to the dataset's Equipment table, and saves at once unless
    ''' a batch is open. It opens cnn if needed but never closes it; the caller owns the connection.
    ''' </summary>
    Public Function AddEquipment(ByVal ID As Int32, _
                            ByVal EquipmentType As Int32, _
                            ByVal EquipmentName As String, _
                            ByVal SerialNumber As String, _
                            ByVal ModelName As String, _
                            ByVal execution_parameters As String, _
                            ByVal File_Location As String, _
                            ByVal used_at_facility_id As Guid, _
                            ByVal user_name As String, _
                            ByRef strMessage As String, _
                            ByRef cnn As System.Data.SqlClient.SqlConnection) As Boolean
        Dim cmd1 As SqlClient.SqlCommand
        Dim mhasEquipment As New Hashtable()

        If Not cnn.State = ConnectionState.Open Then
            cnn.Open()
        End If

        ' An ID of 0 means "assign one": the new id is the table's current maximum plus 1. With
        ' ids up to 17 the new row gets 18. On an empty table, isnull yields 1, so the first id is
        ' 2.
        If ID = 0 Then
            ''get the last (highest) index used
            ''and increment it
            cmd1 = New System.Data.SqlClient.SqlCommand("select isnull(max(Equipment.id),1) from Equipment", cnn)
            With cmd1
                ID = CType(.ExecuteScalar, Integer) + 1
            End With
        End If
        With mhasEquipment
            .Add("ID", ID)
            .Add("Equipment_Type", EquipmentType)
            .Add("EquipmentName", EquipmentName)
            .Add("SerialNumber", SerialNumber)
            .Add("ModelName", ModelName)
            .Add("execution_parameters", execution_parameters)
            .Add("File_Location", File_Location)
            .Add("used_at_facility_id", used_at_facility_id)
            .Add("user_name", user_name)

            ' Length errors are returned before anything is added to the dataset.
            If Not validateFlds(mhasEquipment, strMessage) Then
                Return False
            End If
            Try
                mdsE.AddRow("Equipment", mhasEquipment)
                If Not mblnTransInProgress Then
                    If Not SaveData(strMessage, "Equipment") Then
                        Return False
                    End If
                End If
                Return True
            Catch ex As Exception
                strMessage = ex.Message
                Return False
            End Try
        End With
   End Function
    ''' <summary>
    ''' Convenience overload that opens a connection from the stored connection string and always
    ''' closes it afterwards.
    ''' </summary>
    Public Function AddEquipment(ByVal ID As Int32, _
                           ByVal EquipmentType As Int32, _
                           ByVal EquipmentName As String, _
                           ByVal SerialNumber As String, _
                           ByVal ModelName As String, _
                           ByVal execution_parameters As String, _
                           ByVal File_Location As String, _
                           ByVal used_at_facility_id As Guid, _
                           ByVal user_name As String, _
                           ByRef strMessage As String) As Boolean

        Dim cnn As SqlClient.SqlConnection

        cnn = New System.Data.SqlClient.SqlConnection(mstrConnectString)
        Try
            Return AddEquipment(ID, EquipmentType, EquipmentName, _
                SerialNumber, ModelName, execution_parameters, File_Location, used_at_facility_id, user_name, strMessage, cnn)
        Finally
            cnn.Close()
        End Try

    End Function

 
    ''' <summary>
    ''' Builds the same field table as AddEquipment and updates the row with that ID in the dataset.
    ''' It needs no connection and does not assign ids, so ID must already exist.
    ''' </summary>
    Public Function ModifyEquipment(ByVal ID As Int32, _
                            ByVal EquipmentType As Int32, _
                            ByVal EquipmentName As String, _
                            ByVal SerialNumber As String, _
                            ByVal ModelName As String, _
                            ByVal execution_parameters As String, _
                            ByVal File_Location As String, _
                            ByVal used_at_facility_id As Guid, _
                            ByVal user_name As String, _
                            ByRef strMessage As String) As Boolean

        Dim mhasEquipment As New Hashtable()

        With mhasEquipment
            .Add("ID", ID)
            .Add("Equipment_Type", EquipmentType)
            .Add("EquipmentName", EquipmentName)
            .Add("SerialNumber", SerialNumber)
            .Add("ModelName", ModelName)
            .Add("execution_parameters", execution_parameters)
            .Add("File_Location", File_Location)
            .Add("used_at_facility_id", used_at_facility_id)
            .Add("user_name", user_name)

            If Not validateFlds(mhasEquipment, strMessage) Then
                Return False
            End If
            Try
                mdsE.ModifyRow(ID, "Equipment", mhasEquipment)
                If Not mblnTransInProgress Then
                    If Not SaveData(strMessage, "Equipment") Then
                        Return False
                    End If
                End If
                Return True
            Catch ex As Exception
                strMessage = ex.Message
                Return False
            End Try
        End With

    End Function
    ''' <summary>
    ''' Checks string lengths and appends one message per failing field to msg, so several failures
    ''' are all reported together. For example, a 51-character EquipmentName plus a 31-character
    ''' user_name adds two sentences and returns False. Limits: names and serial 50, execution
    ''' parameters 400, file location 1000, user name 30. Only the last four tolerate Nothing.
    ''' </summary>
    Private Function validateFlds(ByRef hash As Hashtable, ByRef msg As String) As Boolean
        Dim Result As Boolean = True

        If CType(hash("EquipmentName"), String).Length > 50 Then
            msg &= "EquipmentName cannot be longer than 50 characters. "
            Result = False
        End If
        If CType(hash("SerialNumber"), String).Length > 50 Then
            msg &= "SerialNumber cannot be longer than 50 characters. "
            Result = False
        End If
        If Not IsNothing(hash("ModelName")) AndAlso CType(hash("ModelName"), String).Length > 50 Then
            msg &= "ModelName cannot be longer then 50 characters. "
            Result = False
        End If
        If Not IsNothing(hash("execution_parameters")) AndAlso CType(hash("execution_parameters"), String).Length > 400 Then
            msg &= "execution_parameters cannot be longer than 400 characters. "
            Result = False
        End If
        If Not IsNothing(hash("File_Location")) AndAlso CType(hash("File_Location"), String).Length > 1000 Then
            msg &= "File_Location cannot be longer than 1000 characters. "
            Result = False
        End If
        If Not IsNothing(hash("user_name")) AndAlso CType(hash("user_name"), String).Length > 30 Then
            msg &= "user_name cannot be longer than 30 characters. "
            Result = False
        End If

        Return (Result)
    End Function

    ''' <summary>
    ''' Deletes the row with the given id from the dataset, and from the database through SaveData
    ''' unless a batch is open. Any exception becomes a False result with its message.
    ''' </summary>
    Public Function DeleteEquipment(ByVal id As Integer, _
                          ByRef strMessage As String) As Boolean

        Try
            mdsE.DeleteRow(id, "Equipment")
            If Not mblnTransInProgress Then
                If Not SaveData(strMessage, "Equipment") Then
                    Return False
                End If
            End If

            Return True
        Catch ex As Exception
            strMessage = ex.Message
            Return False
        End Try
    End Function
End Class
