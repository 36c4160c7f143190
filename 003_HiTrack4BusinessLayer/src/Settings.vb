Option Explicit On 

Imports Microsoft.VisualBasic

Public Class Settings

#Region "Enums, Types & Member Variables"

    Private mdsSettings As DataAccess.SettingsDataSet

    Private mstrErrorMessages As String
    Private mstrConnectString As String

    ''' <summary>
    ''' Search orders for RequestSettingValue, from highest priority to lowest. Upward checks
    ''' user first; downward checks public first. Each letter must equal a Setting obj_type
    ''' exactly, since the comparison is case-sensitive.
    ''' </summary>
    Const mstrObjTypeUpwardPrecedence As String = "U,G,F,S,P"
    Const mstrObjTypeDownwardPrecedence As String = "P,S,F,G,U"

    ''' <summary>
    ''' IsDefault markers: "Yes" for a system-wide default row, "No" for a row backed by a
    ''' setting.
    ''' </summary>
    Const mstrSystemWideDefaultMessage As String = "Yes"
    Const mstrSettingMessage As String = "No"

    Private mstrObjTypeOrder As String()

#End Region

#Region "Constructor"

    Public Sub New( _
                ByVal strConnectString As String, _
                ByVal current_user_name As String, _
                ByVal database_timeout As Int16)
        mdsSettings = New DataAccess.SettingsDataSet(strConnectString)
        mdsSettings.SetSessionVariables(current_user_name, database_timeout)
        mstrConnectString = strConnectString
        mstrObjTypeOrder = mstrObjTypeUpwardPrecedence.Split(","c)
    End Sub

#End Region

#Region "Data initialization Services"

    Public Function LoadData() As Boolean
        Dim tmpHash As Hashtable
        ' Error text is reset only here and in SaveSettings. Other methods append to it, so it
        ' can hold several failures.
        mstrErrorMessages = ""
        Try
            tmpHash = New Hashtable
            ' Clearing first keeps a reload from duplicating rows.
            mdsSettings.Clear()
            mdsSettings.Fill(tmpHash)
        Catch e As Exception
            mstrErrorMessages = mstrErrorMessages & e.ToString
            Return False
        End Try
        Return True
    End Function

    Public Function LoadData(ByVal gidObjectID As System.Guid, ByVal strObjType As String) As Boolean
        ' Empty synonym for LoadData()
        mstrErrorMessages = "Functionality not impletemented yet"
        ' This overload always fails and leaves only this message.
        Return False
    End Function

#End Region

#Region "Save Services"

    Public Function SaveSettings() As Boolean
        Try
            mstrErrorMessages = ""
            ' Only the Setting table is written back, so edits to other tables in the dataset
            ' are not saved.
            mdsSettings.Update(New String() {"Setting"})
        Catch e As Exception
            mstrErrorMessages = mstrErrorMessages & e.ToString
            Return False
        End Try
        Return True
    End Function

#End Region

#Region "Retrieval Services"
    Public Function GetSettingsDataSet(ByVal gidObject As System.Guid, ByVal strObjType As String) As DataSet
        ' Returns the complete settable underlying appicable settings records, filling in the tables alone
        ' Fills up the NiceParameters Table, not the Settings Table
        RefreshNiceParameters(gidObject, strObjType, True)

        Dim dsReturnDS As New DataAccess.SettingsDataSet

        dsReturnDS.Tables.Remove("NiceParameters")
        ' A DataTable can belong to only one DataSet, so a copy is added. The copy keeps the
        ' name "NiceParameters", replacing the empty table removed above, and later refreshes
        ' of mdsSettings do not change it.
        dsReturnDS.Tables.Add(mdsSettings.NiceParameters.Copy)
        Return dsReturnDS
    End Function
    ' Function : GetFilteredSettingsDataSet
    ' OverLoaded Method : returns the setting information corresponding to the passed Taskarea and EntryType
    Public Function GetFilteredSettingsDataSet(ByVal gidObject As System.Guid, ByVal strObjType As String, ByVal TaskArea As String, ByVal EntryType As String) As DataSet
        Dim dsReturnDS As DataSet
        Dim dtbNiceParameters As DataTable
        dsReturnDS = GetSettingsDataSet(gidObject, strObjType)
        dtbNiceParameters = FilterExistingNiceParametersDataTable(dsReturnDS.Tables.Item("NiceParameters"), TaskArea, EntryType)
        dsReturnDS.Tables.Remove("NiceParameters")
        dsReturnDS.Tables.Add(dtbNiceParameters)
        Return dsReturnDS
    End Function
    ' Function:FilterExistingNiceParametersDataTable(ByRef  SettingsData As DataTable, ByVal TaskArea As String, ByVal EntryType As String) As DataTable
    ' Filters the existing vwParameter Datatable based the input filter parameters of Task Area and UIEntry Type
    Public Function FilterExistingNiceParametersDataTable(ByRef SettingsData As DataTable, ByVal TaskArea As String, ByVal EntryType As String) As DataTable
        Dim dtbFilteredNiceParameters As DataTable
        Dim dwOldDataRow() As DataRow
        Dim dwOldRow As DataRow
        Dim dwNewRow As DataRow
        Dim strFilter As String
        Dim strTaskArea As String
        Dim arrTaskArea As String()
        Dim strUIEntry As String
        Dim arrUIEntry As String()
        dtbFilteredNiceParameters = SettingsData.Clone
        strFilter = String.Empty
        If TaskArea.Trim <> String.Empty Then
            arrTaskArea = TaskArea.Split("|"c)
            ' Split always yields at least one element, so this holds whenever the trimmed
            ' text is non-empty. The 4 characters stripped after the loop are the trailing "
            ' OR ". Example: TaskArea "A|B" with EntryType "X" gives (nice_task_area='A' OR
            ' nice_task_area='B') AND (UIentry_type='X').
            If arrTaskArea.Length > 0 Then strFilter = strFilter + "("
            For Each strTaskArea In arrTaskArea
                strFilter = strFilter + "nice_task_area='" + strTaskArea + "' OR "
            Next
            If arrTaskArea.Length > 0 Then strFilter = strFilter.Substring(0, strFilter.Length - 4) + ")"
        End If
        ' And condition
        If EntryType.Trim <> String.Empty Then
            arrUIEntry = EntryType.Split("|"c)
            If arrUIEntry.Length > 0 Then
                If strFilter <> String.Empty Then strFilter = strFilter + " AND "
                strFilter = strFilter + "("
            End If
            For Each strUIEntry In arrUIEntry
                strFilter = strFilter + "UIentry_type='" + strUIEntry + "' OR "
            Next
            If arrUIEntry.Length > 0 Then strFilter = strFilter.Substring(0, strFilter.Length - 4) + ")"
        End If

        ' An empty filter selects every row. Rows are copied into the clone, so the result is
        ' detached from SettingsData and sorted by nice_param_name.
        dwOldDataRow = SettingsData.Select(strFilter, "nice_param_name ASC")
        For Each dwOldRow In dwOldDataRow
            dwNewRow = dtbFilteredNiceParameters.NewRow
            dwNewRow.ItemArray = dwOldRow.ItemArray
            dtbFilteredNiceParameters.Rows.Add(dwNewRow)
        Next
        Return dtbFilteredNiceParameters
    End Function


    Private Sub RefreshNiceParameters(ByVal gidObject As System.Guid, ByVal strObjType As String, ByVal blnincludeUIText As Boolean)
        ' This routine loads the complete applicable record set into the
        ' mdsSettings dataset, which is updated and returned from all methods

        mdsSettings.NiceParameters.Clear()

        ' The order of the two passes matters. Setting rows for the object are added first,
        ' and the second pass only adds default rows for parameters settable at this level
        ' that are not already present.
        If Not gidObject.Equals(System.Guid.Empty) Then
            ' using an actual object ID (User ID, Facility ID, etc.)
            ' collect all the existing record rows
            AppendNiceParamRows("", blnincludeUIText, "obj_id = '" & gidObject.ToString & "' and obj_type = '" & strObjType & "'")
            ' collect all the parameter rows without a corresponding setting rows
            AppendNiceParamRows(ObjectSettableCriteria(strObjType), blnincludeUIText)
        Else
            ' not using an actual object ID (default criteria) so only get parameter rows
            AppendNiceParamRows("", blnincludeUIText, "1=1")
        End If
    End Sub


    Private Sub AppendNiceParamRows(ByVal strParamCriteria As String, ByVal blnIncludeUIText As Boolean, Optional ByVal strSettingCriteria As String = "")
        ' Will add records to the NiceParameters Table either
        '   For all parameters regardless of corresponding Setting (strParamCriteria always present)
        '       - Parameters without settings will get Nice Values form the parameter lookup tables
        '   For settings with specific criteria (no param criteria, strSettingCriteria given)
        '       - settings records with corresponding parameters records
        '   For parameters without corresponding settings (both param and settings criteria required)
        Dim drwP() As DataAccess.DsSettings.NiceParametersRow
        Dim drwPm() As DataAccess.DsSettings.vwParametersRow
        Dim drwS() As DataAccess.DsSettings.SettingRow
        Dim intRow As Int16
        Dim intSubRow As Int16
        With mdsSettings.NiceParameters

            ' Do we want all vwParameters which have defined * NO * Setting ? but also match the requested criteria
            If strParamCriteria = "" AndAlso strSettingCriteria <> "" Then

                ' Yes we want settings with a corresponding parameter and a specified setting criteria
                drwS = mdsSettings.Setting.Select(strSettingCriteria, "parameter_code", DataViewRowState.CurrentRows)
                For intSubRow = 0 To drwS.Length - 1
                    CreateNiceParamRow(drwS(intSubRow), blnIncludeUIText)
                Next

            ElseIf strParamCriteria <> "" AndAlso strSettingCriteria = "" Then
                'Yes get all parameters regardless of existence of specific Setting
                drwPm = mdsSettings.vwParameters.Select(strParamCriteria, "nice_task_area", DataViewRowState.CurrentRows)
                For intRow = 0 To drwPm.Length - 1
                    ' If this record already exists in NiceParameters, then skip the creation
                    ' => the records exists only if there's a corresponding setting AND criteria
                    drwP = mdsSettings.NiceParameters.Select("substring(code_id,1,36) = '" & drwPm(intRow).code.ToString & "'", "nice_task_area", DataViewRowState.CurrentRows)
                    If drwP.Length = 0 Then
                        CreateNiceParamRow(drwPm(intRow), blnIncludeUIText)
                    End If
                Next

            ElseIf strParamCriteria <> "" AndAlso strSettingCriteria <> "" Then
                ' No get all the settings that match the criteria, and the corresponding vwParameter entry ?
                drwPm = mdsSettings.vwParameters.Select(strParamCriteria, "nice_task_area", DataViewRowState.CurrentRows)
                For intRow = 0 To drwPm.Length - 1
                    ' First detect whether the Key (returned from method GetCleanGuidString) exists in the NiceParameters table
                    ' If this record already exists in NiceParameters, then skip the creation
                    drwP = mdsSettings.NiceParameters.Select("substring(code_id,1,36) = '" & drwPm(intRow).code.ToString & "'", "nice_task_area", DataViewRowState.CurrentRows)
                    If drwP.Length = 0 Then
                        ' This unique key combination exists create a new entry
                        ' But first check if there are any matching Setting records
                        drwS = mdsSettings.Setting.Select(strSettingCriteria & " and parameter_code = '" & drwPm(intRow).code.ToString & "'", "parameter_code", DataViewRowState.CurrentRows)
                        For intSubRow = 0 To drwS.Length - 1
                            CreateNiceParamRow(drwS(intSubRow), blnIncludeUIText)
                        Next
                    End If
                Next
            End If
        End With
    End Sub


    Private Sub CreateNiceParamRow(ByRef drwS As DataAccess.DsSettings.SettingRow, ByVal blnincludeUIText As Boolean)
        ' This routine creates a new NiceParameters Table row from the given Setting Row
        ' The help text (NiceValue and Description) is filled in based on the given parameter.
        Dim drwNP As DataAccess.DsSettings.NiceParametersRow
        Dim drwP As DataAccess.DsSettings.vwParametersRow
        drwNP = mdsSettings.NiceParameters.NewNiceParametersRow

        ' First get the corresponding vwParameters row for a specific settings row, using the
        ' parameter_code / id parent relationship named vwParametersSetting
        drwP = DirectCast(drwS.GetParentRow("vwParametersSetting"), DataAccess.DsSettings.vwParametersRow)

        ' If the corresponding Parameters row is found, move parameter text data fields
        If Not drwP Is Nothing Then
            ' migrate key fields
            drwNP.obj_id = drwS.obj_id
            ' code_id is the parameter code followed by the setting id. The lookups at 198 and
            ' 493 read its first 36 characters back as the parameter code, so the parameter
            ' part must stay first.
            drwNP.code_id = Common.GetCleanGuidString(drwP.code) & Common.GetCleanGuidString(drwS.id)
            ' migrate descriptive fields
            If blnincludeUIText Then
                If Not drwS.IsNiceValueNull Then drwNP.NiceValue = drwS.NiceValue
                drwNP.description = drwP.description
            Else
                ' "~" stands in for the UI text when it is not requested. Setting rows are
                ' marked "No" in IsDefault.
                drwNP.NiceValue = "~"
                drwNP.description = "~"
            End If
            drwNP.IsDefault = mstrSettingMessage
            If Not drwS.IsvalueNull Then drwNP.value = drwS.value

            ' Setting Specific Fields
            drwNP.obj_type = drwS.obj_type
            ' Parameter Specific Fields
            drwNP.data_domain = drwP.data_domain
            drwNP.facility_settable = drwP.facility_settable
            drwNP.group_settable = drwP.group_settable
            drwNP.nice_param_name = drwP.nice_param_name
            drwNP.nice_task_area = drwP.nice_task_area
            drwNP.site_settable = drwP.site_settable
            drwNP.id = drwS.id
            If Not drwP.Issystem_wide_defaultNull Then drwNP.system_wide_default = drwP.system_wide_default
            drwNP.user_settable = drwP.user_settable
            drwNP.UIentry_type = drwP.UIentry_type

            ' add the row
            mdsSettings.NiceParameters.Rows.Add(drwNP)
        End If
    End Sub


    Private Sub CreateNiceParamRow(ByRef drwP As DataAccess.DsSettings.vwParametersRow, ByVal blnincludeUIText As Boolean)
        ' This function creates an out of the box NiceParameters record from the given parameter
        Dim drwNP As DataAccess.DsSettings.NiceParametersRow
        drwNP = mdsSettings.NiceParameters.NewNiceParametersRow
        ' migrate parameter specific data fields
        drwNP.code_id = Common.GetCleanGuidString(drwP.code)
        drwNP.data_domain = drwP.data_domain
        If blnincludeUIText Then
            drwNP.description = drwP.description
        Else
            drwNP.description = "~"
        End If
        drwNP.facility_settable = drwP.facility_settable
        drwNP.group_settable = drwP.group_settable
        drwNP.nice_param_name = drwP.nice_param_name
        drwNP.nice_task_area = drwP.nice_task_area
        drwNP.site_settable = drwP.site_settable
        ' Get the system wide defaults to both value and system_wide_default field
        If Not drwP.Issystem_wide_defaultNull Then
            drwNP.NiceValue = drwP.system_wide_default
            drwNP.system_wide_default = drwP.system_wide_default
        End If
        drwNP.IsDefault = mstrSystemWideDefaultMessage
        drwNP.UIentry_type = drwP.UIentry_type
        drwNP.user_settable = drwP.user_settable
        mdsSettings.NiceParameters.Rows.Add(drwNP)
    End Sub


    Private Function ObjectSettableCriteria(ByVal strObjectType As String) As String
        Return ObjectSettableField(strObjectType) & "= 'Y'"
    End Function


    Private Function ObjectSettableField(ByVal strObjectType As String) As String
        Select Case strObjectType.ToUpper
            Case "S" : Return "site_settable"
            Case "F" : Return "facility_settable"
            Case "G" : Return "group_settable"
            Case "U" : Return "user_settable"
            ' Any other type, including public "P", falls back to the site settable flag.
            ' ToUpper makes the match case-insensitive.
            Case Else : Return "site_settable"
        End Select
    End Function


    Public Function GetObjectListsDataSet() As DataSet
        ' this method returns the whole set with empty settings.  All we want are the lookup tables.
        Dim dsObjectListDataSet As DataAccess.SettingsDataSet
        ' Copy duplicates structure and data, so clearing the tables below does not touch
        ' mdsSettings.
        dsObjectListDataSet = DirectCast(mdsSettings.Copy, DataAccess.SettingsDataSet)
        ' remove the settings & parameters table, since we only want the lookup tables
        dsObjectListDataSet.Relations.Remove("vwParametersSetting")
        dsObjectListDataSet.Setting.Clear()
        dsObjectListDataSet.vwParameters.Clear()
        ' we don't have a NiceParameters yet, but just in case someone's planning ahead
        dsObjectListDataSet.NiceParameters.Clear()
        Return dsObjectListDataSet
    End Function


    ' This is what can be used to pass the whole dataset to the client side
    Public Function GetAllSettingsDataSet() As DataSet
        ' The live dataset is returned, so a caller's changes affect this object and anything
        ' SaveSettings writes.
        Return mdsSettings
    End Function


    Public Function RequestSettingValue( _
            ByVal strParamName As String, _
            ByVal gidSite As Guid, _
            ByVal gidFacility As Guid, _
            ByVal gidUserGroup As Guid, _
            ByVal gidUser As Guid, _
            ByRef NoSettingForParam As Boolean) As String
        Return RequestSettingValue(strParamName, gidSite, gidFacility, gidUserGroup, gidUser, NoSettingForParam, False)
    End Function
    Public Function RequestSettingValue( _
    ByVal strParamName As String, _
    ByVal gidSite As Guid, _
    ByVal gidFacility As Guid, _
    ByVal gidUserGroup As Guid, _
    ByVal gidUser As Guid, _
    ByRef NoSettingForParam As Boolean, _
    ByVal downward_precedence_order As Boolean) As String
        Dim drwP() As DataAccess.DsSettings.vwParametersRow
        Dim drwS() As DataAccess.DsSettings.SettingRow
        Dim strReturnString As String
        Dim strSearchOrder() As String
        Dim strCriteria As String
        Dim intRow1 As Int16
        Dim intRow2 As Int16
        Dim intRowPrecedence As Int16
        Dim intRowRecord As Int16
        ' first change the Nice Params name in to the parameters table name
        strParamName = strParamName.Replace("_", " ")
        ' get the parameter info row
        NoSettingForParam = False
        drwP = mdsSettings.vwParameters.Select("nice_param_name = '" & strParamName.Replace("'", "''") & "'")
        ' The name must match exactly one vwParameters row. With zero or several matches the
        ' result is an empty string and NoSettingForParam is True, with no fallback to a
        ' default.
        If drwP.Length <> 1 Then
            ' Parameter violation
            NoSettingForParam = True
            strReturnString = String.Empty
        Else
            ' Set the precedence order of the request
            If (Not downward_precedence_order) Then
                strSearchOrder = mstrObjTypeUpwardPrecedence.Split(","c)
            Else
                strSearchOrder = mstrObjTypeDownwardPrecedence.Split(","c)
            End If
            ' get the setting information
            strCriteria = " (obj_id = '" & gidSite.ToString & "' or obj_id = '" & gidFacility.ToString & _
                            "' or obj_id = '" & gidUserGroup.ToString & "' or obj_id = '" & gidUser.ToString & _
                            "' ) and parameter_code = '" & drwP(0).code.ToString & "'"
            drwS = mdsSettings.Setting.Select(strCriteria)

            ' Start searching the settings
            intRowRecord = -1
            intRow2 = drwS.Length
            If intRow2 > 0 Then
                ' When two or more settings match, the first obj_type in the search order
                ' wins. Among rows of that type, the first in Select order wins. If no row's
                ' obj_type is in the order, nothing is chosen and the system-wide default is
                ' returned. A single matching row is used whatever its obj_type.
                If intRow2 > 1 Then
                    For intRowPrecedence = 0 To strSearchOrder.Length - 1
                        ' Look at all the rows; Break on the record found
                        For intRow1 = 0 To intRow2 - 1
                            If drwS(intRow1).obj_type = strSearchOrder(intRowPrecedence) Then
                                intRowRecord = intRow1 : Exit For
                            End If
                        Next
                        ' break on outside loop
                        If intRowRecord > -1 Then Exit For
                    Next

                Else
                    ' a single record was retrieved
                    intRowRecord = 0
                End If ' intRow2 > 1
            End If ' intRows > 0
            ' NoSettingForParam is also True here, so callers cannot tell an empty system-wide
            ' default from a missing parameter by the flag alone.
            If intRowRecord < 0 Then
                ' No setting exists
                NoSettingForParam = True
                If Not drwP(0).Issystem_wide_defaultNull Then
                    strReturnString = drwP(0).system_wide_default
                Else
                    strReturnString = ""
                End If
            Else
                Try
                    ' The resolved value is the setting's NiceValue, not its value column.
                    If Not drwS(intRowRecord).IsNiceValueNull Then
                        strReturnString = drwS(intRowRecord).NiceValue
                    Else
                        strReturnString = ""
                    End If
                Catch e As Exception
                    mstrErrorMessages = mstrErrorMessages & e.ToString
                    strReturnString = ""
                End Try
            End If

        End If
        Return strReturnString
    End Function

    Public Function RequestTaskSettings( _
            ByVal strTaskName As String, _
            ByVal gidSite As Guid, _
            ByVal gidFacility As Guid, _
            ByVal gidUserGroup As Guid, _
            ByVal gidUser As Guid) As DataSet
        Return RequestTaskSettings(strTaskName, gidSite, gidFacility, gidUserGroup, gidUser, False)
    End Function
    Public Function RequestTaskSettings( _
            ByVal strTaskName As String, _
            ByVal gidSite As Guid, _
            ByVal gidFacility As Guid, _
            ByVal gidUserGroup As Guid, _
            ByVal gidUser As Guid, _
            ByVal downward_precedence_order As Boolean) As DataSet
        Dim dsReturnDS As DataAccess.SettingsDataSet
        Dim drwP() As DataAccess.DsSettings.vwParametersRow
        Dim drwNP() As DataAccess.DsSettings.NiceParametersRow
        Dim strNiceValue As String
        Dim blnNoSettingForParam As Boolean
        Dim intRow As Int16
        ' first change the Nice Params name in to the parameters table name
        strTaskName = strTaskName.Replace("_", " ")
        Try
            ' NiceParameters is shared with GetSettingsDataSet. Each call rebuilds it, and
            ' only the copies returned to callers keep earlier results.
            mdsSettings.NiceParameters.Clear()

            ' create a Nice Param record by request on each 
            drwP = mdsSettings.vwParameters.Select("nice_task_area = '" & strTaskName & "'")
            For intRow = 0 To drwP.Length - 1
                ' UI text is excluded, so description is "~" on every returned row.
                CreateNiceParamRow(drwP(intRow), False)
            Next

            ' get the settings information from the nice params table
            drwNP = mdsSettings.NiceParameters.Select("1 =1")
            For intRow = 0 To drwNP.Length - 1
                strNiceValue = RequestSettingValue( _
                        drwNP(intRow).nice_param_name, _
                        gidSite, _
                        gidFacility, _
                        gidUserGroup, _
                        gidUser, _
                        blnNoSettingForParam, downward_precedence_order)
                ' An empty resolved value keeps the system-wide default put there by
                ' CreateNiceParamRow. IsDefault still follows the flag, so a setting with an
                ' empty NiceValue shows the default value marked "No".
                If strNiceValue <> "" Then drwNP(intRow).NiceValue = strNiceValue 'Else Leave the original value as it is 
                If blnNoSettingForParam Then
                    drwNP(intRow).IsDefault = mstrSystemWideDefaultMessage
                Else
                    drwNP(intRow).IsDefault = mstrSettingMessage
                End If
            Next
            ' create a new Return value Dataset (like a clone)
            dsReturnDS = New DataAccess.SettingsDataSet
            dsReturnDS.Tables.Remove("NiceParameters")
            dsReturnDS.Tables.Add(mdsSettings.NiceParameters.Copy)
            Return dsReturnDS
        Catch e As Exception
            mstrErrorMessages = mstrErrorMessages & e.ToString
            ' On failure the caller gets Nothing and the exception text is appended to
            ' ErrorMessages.
            Return Nothing
        End Try
    End Function

    Private Function GetParameterGuidFromCode_id(ByRef drwNP As DataAccess.DsSettings.NiceParametersRow) As Guid
        ' No length check here, so a code_id shorter than 36 characters throws.
        Return New Guid(drwNP.code_id.Substring(0, 36))
    End Function
    Private Function GetParameterGuidFromCode_id(ByVal combined_code_id_value As String) As Guid
        ' This method will work for value_id and code_id; mere concatenations of the original component fields
        If combined_code_id_value.Length < 36 Then Return System.Guid.Empty
        Return New Guid(combined_code_id_value.Substring(0, 36))
    End Function

    Public Function GetAllSettingsByParameterName(ByVal strParamName As String) As DataSet
        Dim dtbVwParameters As New DataAccess.DsSettings.vwParametersDataTable
        Dim testds As DataSet
        Dim drwParamToRemove() As DataAccess.DsSettings.vwParametersRow
        Dim intRow As Int16
        ' Works on a copy. Rows with another name or no name are removed, leaving only the
        ' requested parameter.
        dtbVwParameters = DirectCast(mdsSettings.vwParameters.Copy, DataAccess.DsSettings.vwParametersDataTable)
        drwParamToRemove = DirectCast(dtbVwParameters.Select("nice_param_name <>'" & strParamName.Replace("_", " ") & "' or nice_param_name is null"), DataAccess.DsSettings.vwParametersRow())
        For intRow = 0 To drwParamToRemove.Length - 1
            dtbVwParameters.Rows.Remove(drwParamToRemove(intRow))
        Next
        testds = New DataSet
        testds.Tables.Add(dtbVwParameters)
        Return testds
    End Function

    Public Function GetSystemUseTypeEntities(ByVal gidSystemUseType As Guid, ByVal gidFacilityId As Guid) As DataSet
        Return mdsSettings.GetSystemUseTypeEntities(gidSystemUseType, gidFacilityId)
    End Function


    Public Function GetSettingIDForPublicParameter( _
            ByVal gidForParameter As Guid) As Guid
        ' Retrieves a unique conbination happens when the obj_type is public and ObjectID is empty guid
        Return GetExistingSettingIDForParameter("P", gidForParameter, Guid.Empty)
    End Function

    Public Function GetExistingSettingIDForParameter( _
            ByVal obj_type As String, _
            ByVal parameter_code As Guid, _
            ByVal optional_object_id As Guid) As Guid
        Dim drwS() As DataAccess.DsSettings.SettingRow
        Dim strSmallCriteria As String
        If mdsSettings.Tables.Count <= 0 Or mdsSettings.Setting.Rows.Count <= 0 Then GetAllSettingsDataSet()
        strSmallCriteria = String.Empty
        ' For public settings, or when no object ID is given, obj_id is ignored, and the first
        ' row of that type for the parameter is returned.
        If obj_type <> "P" AndAlso optional_object_id <> Guid.Empty Then strSmallCriteria = " and obj_id ='" & optional_object_id.ToString() & "'"
        drwS = mdsSettings.Setting.Select("obj_type='" & obj_type & "' and parameter_code='" & parameter_code.ToString & "'" & strSmallCriteria)
        If drwS.Length > 0 Then Return drwS(0).id
        Return Guid.Empty
    End Function

    Public Function AddSetting( _
            ByVal gidNewSettingID As Guid, _
            ByVal gidForParameter As Guid, _
            ByVal strObjType As String, _
            ByVal gidObjectId As Guid, _
            ByVal strValue As String, _
            ByVal strNiceValue As String) As Boolean
        Dim drwS As DataAccess.DsSettings.SettingRow

        Try
            drwS = mdsSettings.Setting.NewSettingRow()
            ' An empty ID means a new ID is taken from BaseDataSet.GetNextGuid. code_id is
            ' built the same way as in CreateNiceParamRow.
            If gidNewSettingID.Equals(System.Guid.Empty) Then gidNewSettingID = BaseDataSet.GetNextGuid(mdsSettings.ConnetionString)
            With drwS
                .id = gidNewSettingID
                .parameter_code = gidForParameter
                .obj_id = gidObjectId
                .obj_type = strObjType
                .value = strValue
                .NiceValue = strNiceValue
                .code_id = Common.GetCleanGuidString(gidForParameter) & Common.GetCleanGuidString(gidNewSettingID)
            End With
            ' The row exists only in memory until SaveSettings is called.
            mdsSettings.Setting.AddSettingRow(drwS)
        Catch e As Exception
            mstrErrorMessages = mstrErrorMessages & e.ToString
            Return False
        End Try
        Return True
    End Function

    Public Function AddorModifySetting( _
            ByVal gidForParameter As Guid, _
            ByVal strObjType As String, _
            ByVal gidObjectId As Guid, _
            ByVal strValue As String, _
            ByVal strNiceValue As String) As Boolean
        Dim gidNewSettingID As Guid
        gidNewSettingID = GetExistingSettingIDForParameter(strObjType, gidForParameter, gidObjectId)
        If gidNewSettingID.Equals(Guid.Empty) Then
            Return AddSetting(Guid.Empty, gidForParameter, strObjType, gidObjectId, strValue, strNiceValue)
        Else
            Return ModifySetting(gidNewSettingID, strValue, strNiceValue)
        End If
    End Function
    Public Function AddorModifySetting( _
    ByVal combined_code_id_value As String, _
    ByVal strObjType As String, _
    ByVal gidObjectId As Guid, _
    ByVal strValue As String, _
    ByVal strNiceValue As String) As Boolean
        Dim gidNewSettingID As Guid = Guid.Empty
        Dim gidParameterID As Guid
        gidParameterID = GetParameterGuidFromCode_id(combined_code_id_value)
        If gidParameterID.Equals(Guid.Empty) Then
            ' Unlike the other add and modify paths, a bad code is thrown rather than reported
            ' by returning False.
            Throw New Exceptions.IllegalParameterException("invalid parameter code sent as combined_code_id")
        End If
        gidNewSettingID = GetExistingSettingIDForParameter(strObjType, gidParameterID, gidObjectId)
        If gidNewSettingID.Equals(Guid.Empty) Then
            Return AddSetting(Guid.Empty, gidParameterID, strObjType, gidObjectId, strValue, strNiceValue)
        Else
            Return ModifySetting(gidNewSettingID, strValue, strNiceValue)
        End If
    End Function

    Public Function ModifySetting( _
                ByVal gidExistingSettingID As Guid, _
                ByVal strValue As String, _
                ByVal strNiceValue As String) As Boolean
        Try
            ' The new value and NiceValue overwrite both columns of the row with this ID, in
            ' memory only until SaveSettings.
            mdsSettings.ModifyRow(gidExistingSettingID, _
                    "Setting", Common.Hash("value", strValue, "NiceValue", strNiceValue))
        Catch e As Exception
            mstrErrorMessages = mstrErrorMessages & e.ToString
            Return False
        End Try
        Return True
    End Function

    Public Function ModifyDefaultOnSystemWideParameter( _
                    ByVal gidParameterID As Guid, _
                    ByVal strValue As String) As Boolean
        Dim sqlcmdUpdateParameter As SqlClient.SqlCommand
        Dim intReturnValue As Int16
        Try
            sqlcmdUpdateParameter = New SqlClient.SqlCommand
            sqlcmdUpdateParameter.Connection = New SqlClient.SqlConnection(mstrConnectString)
            sqlcmdUpdateParameter.CommandType = CommandType.Text
            ' Writes straight to the database, bypassing the dataset. vwParameters keeps the
            ' old default until LoadData runs again.
            sqlcmdUpdateParameter.CommandText = "update HT_Parameter set system_wide_default = @system_wide_default where code = @code"
            ' A Nothing value is stored as an empty string.
            sqlcmdUpdateParameter.Parameters.AddWithValue("@system_wide_default", If(strValue, String.Empty))
            sqlcmdUpdateParameter.Parameters.AddWithValue("@code", gidParameterID.ToString)
            sqlcmdUpdateParameter.Connection.Open()
            intReturnValue = CType(sqlcmdUpdateParameter.ExecuteNonQuery, Int16)
            sqlcmdUpdateParameter.Connection.Close()
        Catch
            ' Failures here return False without adding to ErrorMessages.
            If sqlcmdUpdateParameter IsNot Nothing AndAlso sqlcmdUpdateParameter.Connection IsNot Nothing Then sqlcmdUpdateParameter.Connection.Close()
            Return False
        End Try
        ' True only when at least one parameter row was changed. An unknown code returns
        ' False.
        Return intReturnValue > 0
    End Function

    Public Function ParameterDataDomain(ByVal gidP As Guid) As String
        Dim drwParam() As DataAccess.DsSettings.vwParametersRow
        drwParam = mdsSettings.vwParameters.Select("code = '" & gidP.ToString & "'")
        If drwParam.Length = 0 Then
            ' Unknown parameters and parameters with no data domain are both treated as
            ' "STRING".
            Return "STRING"
        ElseIf drwParam(0).Isdata_domainNull Then
            Return "STRING"
        Else
            Return drwParam(0).data_domain
        End If
    End Function

    Public Function RemoveSetting(ByVal gidExistingSettingID As Guid) As Boolean
        Try
            ' Marks the row for deletion in the dataset. The database changes only when
            ' SaveSettings runs.
            mdsSettings.DeleteRow(gidExistingSettingID, "Setting")
        Catch e As Exception
            mstrErrorMessages = mstrErrorMessages & e.ToString
            Return False
        End Try
        Return True
    End Function

#End Region

#Region "Error Handling Services"
    Public ReadOnly Property ErrorMessages() As String
        Get
            Return mstrErrorMessages
        End Get
    End Property

    Private Sub ClearErrorMessages()
        mstrErrorMessages = ""
    End Sub
#End Region

End Class
