Imports HiTrack_4.BusinessLayer
Imports System.Runtime.Serialization.Formatters.Soap
Imports System.Runtime.Serialization.Formatters.Binary
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.IO
Imports System.Text
Imports System.Xml
Imports System.Xml.XPath

Public Class UserDefinedReportGenerator
    Inherits IReport

    Private m_elementsToIncude As DataTable 'all the elements to be included in a user defined report (any friggen element)
    Private m_elementParents As DataTable

    Private ResultsPresentInDataSet As Boolean

    'sets upper limit on how many elements
    'a user can select for inclusion in a user defined report.
    Public Const MAX_ELEMENTS_TO_INCLUDE = 8
    Public Const MIN_ELEMENTS_TO_INCLUDE = 1

    'Constructor reads available user defined elements from the database       
    Public Sub New(ByVal connStr As String)
        MyBase.New(connStr)

        m_elementsToIncude = UserDefinedElementRetriever.GetUserDefinedElements(connStr)
        m_elementParents = UserDefinedElementRetriever.GetUserDefinedParentElements(connStr)

    End Sub
    Public Overrides Sub SetExplanationText(ByRef ExplanationSection As CrystalDecisions.CrystalReports.Engine.Section)
        ExplanationSection.SectionFormat.EnableSuppress = False
        Dim ExplanationTextField As TextObject = ExplanationSection.ReportObjects("txtExplanation")
        ExplanationTextField.Text = ""
    End Sub

    Public Overrides Function Run(ByVal strWhereClause As String, ByVal isContactIncluded As String, ByVal isMethodDescIncluded As Boolean, ByVal isMCROnly As String, ByVal sortByColumnName As String, ByVal facilityName As String, ByVal sortByDisplayName As String, ByVal dsCriteria As DataSet, ByVal dsAdvCriteria As DataSet) As DataSet
        'No support for traditional ways of returning a report
        Throw New ApplicationException("This function is not supported by User Defined Report Generator")
    End Function

    'Returns the list of user defined elements with the given parent id
    Public Function GetUserDefinedReportElements(ByVal parent_id As Integer) As DataTable
        Dim elements_with_parent_id_table As New DataTable
        elements_with_parent_id_table = m_elementsToIncude.Copy()
        Dim i As Integer
        For i = 0 To elements_with_parent_id_table.Rows.Count - 1
            If elements_with_parent_id_table.Rows(i).Item("parent_classification_code") <> parent_id Then
                elements_with_parent_id_table.Rows(i).Delete()
            End If
        Next

        Return elements_with_parent_id_table

    End Function

    'Returns back the list of user defined elements sharing a common parrent
    Public Function GetUserDefinedReportElements(ByVal parent_element_UI_name As String) As DataTable
        Dim FindRows() As DataRow
        Dim iRowIter As Integer
        Dim iParentIter As Integer
        Dim elements_with_parent_id_table As New DataTable
        elements_with_parent_id_table = m_elementsToIncude.Copy()

        For iParentIter = 0 To m_elementParents.Rows.Count - 1
            If m_elementParents.Rows(iParentIter).Item("parent_element_UI_name") <> parent_element_UI_name Then
                FindRows = elements_with_parent_id_table.Select("parent_classification_code=" & m_elementParents.Rows(iParentIter).Item("id"))

                For iRowIter = 0 To FindRows.Length - 1
                    FindRows(iRowIter).Delete()
                Next
            End If

        Next

        Return elements_with_parent_id_table

    End Function

    'allows easy transfer of information between selected and non-selected elements in the element lists.
    Public Sub CopyElementRowIntoToTable(ByRef row_to_copy As DataRow, ByRef into_table As DataTable, ByVal optional_selection_rule As String)


        Dim newrow As DataRow = into_table.NewRow
        With row_to_copy
            newrow("id") = .Item("id")
            newrow("description") = .Item("description")
            newrow("select_by_default") = .Item("select_by_default")
            newrow("parent_classification_code") = .Item("parent_classification_code")
            If into_table.Columns.Contains("selection_rule") Then
                If optional_selection_rule <> "" Then
                    newrow("selection_rule") = optional_selection_rule
                Else
                    newrow("selection_rule") = System.DBNull.Value
                End If
            End If

            If optional_selection_rule <> "" Then
                If optional_selection_rule = "ASC" Then
                    newrow("display_column") = newrow("description") & " (First)"
                Else
                    newrow("display_column") = newrow("description") & " (Recent)"
                End If
            Else
                newrow("display_column") = newrow("description")
            End If
        End With
        into_table.Rows.Add(newrow)
    End Sub

    'Returns the list of all available elements
    Public Function GetUserDefinedReportElements() As DataTable
        Return m_elementsToIncude
    End Function

    'Return me a copy of the list of potential element "groupings"
    Public Function GetUserDefinedReportParentElements() As DataTable
        Return m_elementParents.Copy()
    End Function

    ''' <summary>
    ''' Special function returns a DataTable with everything a User Defined Report selections...
    ''' but is formatted like the DBTable (m_elementsToInclude) 
    ''' Table will be populated with a columns for selection rule and display column that are NOT 
    ''' part of the databse table.
    ''' </summary>
    ''' <returns>A clean dataTable to hold Selected Element UI information</returns>
    ''' <remarks></remarks>
    Public Function GetSelectedElementsDataTable() As DataTable
        Dim SelectedElementsDataTable As New DataTable()
        SelectedElementsDataTable = m_elementsToIncude.Clone()
        SelectedElementsDataTable.Columns.Add(New DataColumn("selection_rule",  _
            System.Type.GetType("System.String")))
        SelectedElementsDataTable.Columns.Add(New DataColumn("display_column",  _
            System.Type.GetType("System.String")))
        SelectedElementsDataTable.AcceptChanges()
        Return SelectedElementsDataTable
    End Function


    ''' <summary>
    ''' Special function returns a DataTable with everything a User Defined Report selections...
    ''' but is formatted like the DBTable (SelectedElementsDataTable) 
    ''' </summary>
    ''' <returns>A clean dataTable to hold Selected Element UI information</returns>
    ''' <remarks></remarks>
    Public Function GetAvailableElementsDataTable() As DataTable
        Dim AvailableElementsDataTable As New DataTable()
        AvailableElementsDataTable = m_elementsToIncude.Copy()
        AvailableElementsDataTable.Columns.Add(New DataColumn("requires_selection_rule",  _
            System.Type.GetType("System.String")))
        AvailableElementsDataTable.Columns.Add(New DataColumn("display_column",  _
            System.Type.GetType("System.String"), _
            "isnull(description,'') + ' ' + isnull(requires_selection_rule,'')"))
        UpdateSelectionRuleFlag(AvailableElementsDataTable)
        AvailableElementsDataTable.AcceptChanges()
        Return AvailableElementsDataTable
    End Function

    ''' <summary>
    ''' MAP the requires_selection_rule flag to a asterisk
    ''' </summary>
    ''' <param name="available_element_list"></param>
    ''' <remarks></remarks>
    Public Sub UpdateSelectionRuleFlag(ByRef available_element_list As DataTable)
        For Each row As DataRow In available_element_list.Rows
            If Me.RequiresSelectionFunction(row("parent_classification_code")) Then
                row("requires_selection_rule") = "*"
            Else
                row("requires_selection_rule") = System.DBNull.Value
            End If
        Next
        available_element_list.AcceptChanges()
    End Sub
    Public Sub FilterSelectedRowsOutOfAvailableList(ByRef AvailableDataTable As DataTable, ByRef SelectedDataTable As DataTable)
        For Each srcRow As DataRow In SelectedDataTable.Rows
            For Each targetRow As DataRow In AvailableDataTable.Rows
                If targetRow("id") = srcRow("id") Then
                    AvailableDataTable.Rows.Remove(targetRow)
                    Exit For
                End If
            Next targetRow
        Next srcRow
    End Sub

    ''' <summary>
    ''' No selection rules attached to Parent Elements... 
    ''' Get me all Distinct Parent Records
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetUserDefinedReportParentElementsDistinct() As DataTable
        Dim distinctParentList As New DataTable()
        Dim ParentRows() As DataRow
        Dim sLastParentUIName As String = "!!"
        distinctParentList = m_elementParents.Clone()
        'Convenient way to get the table presorted..
        ParentRows = m_elementParents.Select("", "parent_element_UI_name, requires_selection_rule desc")
        Dim i As Integer
        For i = 0 To ParentRows.Length - 1
            If sLastParentUIName <> ParentRows(i).Item("parent_element_UI_name") Then
                ' Copy into a table that performs some semblance of an Unique index
                Dim NewRow As DataRow = distinctParentList.NewRow()
                HiTrack_4.BusinessLayer.Common.CopyDataRow(ParentRows(i), NewRow, -1)
                distinctParentList.Rows.Add(NewRow)
                sLastParentUIName = ParentRows(i).Item("parent_element_UI_name")
            End If
        Next
        Return distinctParentList
    End Function

    'Check to see if a element has a parent selection rule option
    Public Function RequiresSelectionFunction(ByVal parent_element_UI_name As String) As Boolean
        Dim select_Parent = m_elementParents.Select("parent_element_UI_name = '" & Replace(parent_element_UI_name, "'", "''") & "' and requires_selection_rule='Y'")

        If select_Parent.Length = 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    'Check to see if a element has a parent selection rule option
    Public Function RequiresSelectionFunction(ByVal parent_id As Integer) As Boolean
        Dim select_Parent = m_elementParents.Select("id = " & parent_id.ToString & " and requires_selection_rule='Y'")

        If select_Parent.Length = 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    'Generates and returns a report
    Public Function GenerateReport(ByVal request As UserDefinedReportGenerationRequest) As DataTable

        Dim dsResults As DataSet = GetDataFromDataBase(request)
        dsResults.Tables(0).TableName = "Baby"
        dsResults.Tables(1).TableName = "ElementMetaData"
        Me.ResultsPresentInDataSet = IIf(dsResults.Tables("Baby").Rows.Count > 0, True, False)

        Return FormatResults(dsResults)
    End Function

    'Returns a dataset filled with data, headers in Element Meta Data Table
    Private Function GetDataFromDataBase(ByVal request As UserDefinedReportGenerationRequest) As DataSet

        If request.WhereClause.Length >= WHERECLAUSE_MAXLENGTH Then
            Throw New Exceptions.QueryTooComplex
        End If

        Dim conn As New SqlConnection(Me.ConnectionString)
        conn.Open()

        Try
            Dim selectCMD As New SqlCommand("procUserDefinedReport", conn)
            selectCMD.CommandType = CommandType.StoredProcedure
            selectCMD.CommandTimeout = Me.LongCommandTimeout()
            selectCMD.Parameters.Add(New SqlParameter("@whereClause", request.WhereClause))
            selectCMD.Parameters.Add(New SqlParameter("@elementsselectedstr", request.IncludeElementsClause))
            selectCMD.Parameters.Add(New SqlParameter("@sortClause", request.SortClause))
            selectCMD.Parameters.Add(New SqlParameter("@selectfunctionstr", request.SelectionFunctionsForElementsClause))

            Dim da As New SqlDataAdapter(selectCMD)
            Dim ds As New DataSet
            da.Fill(ds)
            Return ds
        Finally
            conn.Close()
        End Try
    End Function

    Private Function FormatResults(ByVal source As DataSet) As DataTable

        'transfer the columns names over in the first row to the column names
        Dim i As Integer
        For i = 0 To source.Tables("ElementMetaData").Rows.Count - 1
            source.Tables("Baby").Columns(i).ColumnName = source.Tables("ElementMetaData").Rows(i).Item(0).ToString
        Next

        source.Tables.Remove("ElementMetaData")
        Return source.Tables("Baby")
    End Function

    'Saves the report settings and returns the id of the saved setting
    Public Function SaveUDR(ByVal user_id As Guid, ByVal g_or_f_id As Guid, ByVal existing_setting_id As Guid, ByVal xml_contents As String, ByVal title As String) As Guid
        Dim returned_setting_id As Guid

        Dim conn As New SqlConnection(Me.ConnectionString)
        conn.Open()
        Try

        Dim updateCommand As SqlCommand = Me.PrepareUDRCommand(user_id, g_or_f_id, 34)
        updateCommand.Parameters.Add(New SqlParameter("@content", System.Data.SqlDbType.Image))
        Dim temp_bytes As Byte() = StrToByteArray(xml_contents)
        updateCommand.Parameters("@content").Value = temp_bytes

        'add the returned id to the parameters list so the generated value can be persisted for future reference
        Dim next_id_param As SqlParameter
        next_id_param = New SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier)
        next_id_param.Direction = ParameterDirection.InputOutput
        'see if this is a save or a save as
        If existing_setting_id.Equals(Guid.Empty) = False Then
            'save
            next_id_param.Value = existing_setting_id
        End If
        updateCommand.Parameters.Add(next_id_param)

        'add a name for the report if it was provided
        If title <> String.Empty Then
            updateCommand.Parameters.Add(New SqlParameter("@name", title))
        End If

        updateCommand.Connection = conn
        updateCommand.CommandText = "procInsertOrUpdateFormSetting"
        updateCommand.CommandType = System.Data.CommandType.StoredProcedure
        updateCommand.ExecuteNonQuery()

        returned_setting_id = New Guid(next_id_param.Value.ToString)

        Finally
            conn.Close()
        End Try
        Return returned_setting_id

    End Function
    ''' <summary>
    ''' Make a copy of an existing UDR and save it using the form_id
    ''' </summary>
    ''' <param name="existing_setting_id"></param>
    ''' <remarks></remarks>
    Public Function DuplicateUDR(ByVal existing_setting_id As Guid) As Boolean
        Dim conn As New SqlConnection(Me.ConnectionString)
        conn.Open()

        Dim strSQL As String = "insert into Form_Settings (id, form_id, g_or_f_id, user_id, content, change_datetime, name) " _
            & "select NEWID(),34,g_or_f_id,user_id,content,getdate(),isnull(name+ ' Copy','UDR Copy') from Form_settings " _
            & "where id=@id"
        Dim cmd As New SqlCommand(strSQL, conn)
        cmd.Parameters.AddWithValue("@id", existing_setting_id)
        Try
            cmd.ExecuteNonQuery()
            Return True
        Catch x As XmlException
            'This can serve as a test for content structure compatibility
            Throw New Exception("Incompatible structure!  Reports created prior to V4.4.5 must be recreated.  Details: System.Xml.XmlException " & x.Message)
        Finally
            conn.Close()
        End Try
    End Function

    'Loads the saved report settings
    Public Function LoadUDR(ByVal user_id As Guid, ByVal g_or_f_id As Guid, ByVal existing_setting_id As Guid) As DSUserDefinedReport

        Dim conn As New SqlConnection(Me.ConnectionString)
        conn.Open()

        Dim udrResults As New DSUserDefinedReport
        Dim query_xml_command As SqlCommand = PrepareUDRCommand(user_id, g_or_f_id, 34)
        query_xml_command.Connection = conn
        query_xml_command.CommandType = CommandType.StoredProcedure
        query_xml_command.CommandText = "procGetSettingRequestForForm"
        query_xml_command.Parameters.AddWithValue("@setting_id", existing_setting_id)

        Dim returned_settings As New DataSet
        Dim setting_da As New SqlDataAdapter(query_xml_command)

        Try
            setting_da.Fill(returned_settings)
            If returned_settings.Tables(0).Rows.Count > 0 AndAlso returned_settings.Tables(0).Rows(0).IsNull("content") = False Then

                'first test for HT4 content
                If returned_settings.Tables(0).Columns.Contains("ht_version") = False Then
                    Dim xml_bytes As Byte() = returned_settings.Tables.Item(0).Rows(0).Item("content")
                    Dim xml_str As String = ByteArrayToStr(xml_bytes)
                    Dim temp_string_reader As New StringReader(xml_str)

                    udrResults.ReadXml(temp_string_reader, XmlReadMode.InferSchema)
                Else
                    'if examine columns is successful we have HT5 content
                    'next two lines, exists to effectively reinitialize "udrResults"
                    udrResults = New DSUserDefinedReport
                    Dim row As DSUserDefinedReport.ReportOptionsRow = udrResults.ReportOptions.NewReportOptionsRow()

                    row.option_name = "Description"
                    row.option_value = "Incompatible HiTrack 5 Custom Report"
                    udrResults.ReportOptions.Rows.Add(row)

                    Return udrResults
                End If
            End If

        Catch x As XmlException
            'This can serve as a test for content structure compatibility

            udrResults = New DSUserDefinedReport
            Dim row As DSUserDefinedReport.ReportOptionsRow
            row = udrResults.ReportOptions.NewReportOptionsRow
            row.option_name = "Description"
            row.option_value = "Error:" & x.Message
            udrResults.ReportOptions.Rows.Add(row)

            Return udrResults

        Catch x As Exception
            Throw x
        Finally
            conn.Close()
        End Try


        Return udrResults

    End Function

    Private Function StrToByteArray(ByVal str As String) As Byte()

        Dim encoding As New UTF8Encoding
        Return encoding.GetBytes(str)

    End Function

    Private Function ByteArrayToStr(ByVal dBytes As Byte()) As String

        Dim encoding As New UTF8Encoding
        Return encoding.GetString(dBytes)

    End Function

    Private Function PrepareUDRCommand(ByVal user_id As Guid, ByVal g_or_f_id As Guid, ByVal form_id As Integer) As SqlCommand
        Dim new_cmd As New SqlCommand
        new_cmd.CommandType = CommandType.StoredProcedure

        new_cmd.Parameters.Add("@g_or_f_id", SqlDbType.UniqueIdentifier)
        new_cmd.Parameters.Add("@user_id", SqlDbType.UniqueIdentifier)

        If g_or_f_id.Equals(Guid.Empty) = False Then
            new_cmd.Parameters("@g_or_f_id").Value = g_or_f_id
        End If

        If user_id.Equals(Guid.Empty) = False Then
            new_cmd.Parameters("@user_id").Value = user_id
        End If

        new_cmd.Parameters.AddWithValue("@form_id", form_id) 'pass reports id to procedure
        Return new_cmd
    End Function

    Public ReadOnly Property ResultsPresentInReportData() As Boolean
        Get
            Return Me.ResultsPresentInDataSet
        End Get
    End Property

End Class
Public Enum GROUP_BY_OPTION
    NO_GROUP = 0
    BIRTH_GROUP = 1
    SCREENING_GROUP = 2
    GROUP_BY_NONE = NO_GROUP
    GROUP_BY_FACILITY = BIRTH_GROUP
    GROUP_BY_IP_SCR_SITE = SCREENING_GROUP
End Enum
