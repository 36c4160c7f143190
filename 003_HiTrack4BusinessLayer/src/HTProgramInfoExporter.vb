Imports System
Imports System.Linq
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Windows.Forms
Imports System.IO
Imports HiTrack_4.BusinessLayer.Exceptions

''' <summary>
''' Writes a group's or facility's reference lists as text, DBF and XML files into one folder,
''' optionally zipped. It also builds the printable code/name list.
''' </summary>
Public Class HTProgramInfoExporter
    Public Enum ErrorType
        ''' <summary>
        ''' Numbering starts at 1, so PREVIOUS_EXPORT_FILES_EXIST is 2 and NO_ERROR is 3. An
        ''' unassigned ErrorType (0) matches none of them.
        ''' </summary>
        DIRECTORY_NOT_FOUND = 1         '  destination directory must exist
        PREVIOUS_EXPORT_FILES_EXIST     '  no export files may exist in the destination directory before export 
        NO_ERROR
    End Enum

    Private m_cnn As String                 '  stores the connection string to the HiTrack database 
    Private g_or_f_id As Guid               '  the id of the group or facility to be exported; data will be retrieved for all facilities within a group 
    Private g_or_f_name As String           '  the name of to the group or facility to be exported 
    Private m_user_id As Guid               '  the id of the HiTrack user who called this class 
    Private m_timeout As Int16              '  command timeout for long running retrievals 


    Public Sub New(ByVal cnn As String, ByVal group_or_facility_id As Guid, ByVal group_or_facility_name As String, ByVal gidUserID As Guid, ByVal db_timeout As Int16)
        m_cnn = cnn
        g_or_f_id = group_or_facility_id
        g_or_f_name = group_or_facility_name
        m_user_id = gidUserID
        m_timeout = db_timeout
    End Sub

    ''' <summary>
    ''' Text files are checked before DBF files. Leftovers of either kind give the same result,
    ''' so the caller cannot tell which kind was found.
    ''' </summary>
    Public Shared Function IsExportPossible(ByVal directory_path As String) As ErrorType
        If (Not Directory.Exists(directory_path)) Then
            Return ErrorType.DIRECTORY_NOT_FOUND
        End If
        If (TextFileConverter.PreviousExportFilesExist(directory_path)) Then
            Return ErrorType.PREVIOUS_EXPORT_FILES_EXIST
        End If
        If (DBFFileConverter.PreviousExportFilesExist(directory_path)) Then
            Return ErrorType.PREVIOUS_EXPORT_FILES_EXIST
        End If
        Return ErrorType.NO_ERROR
    End Function

    Public Event ProgressReport(ByVal i As Long, ByVal total As Long, ByVal message As String)

    ' returns the full path of the exported xml file
    Public Function Export(ByVal destination_folder As String, ByVal only_visible As Boolean) As String
        ' Text and DBF files come from the ProgramInfoDataSet first. Only after that reference
        ' is dropped is the HT4 set loaded for the XML, so both sets are never referenced
        ' together here.
        Dim program_info As ProgramInfoDataSet = GetProgramInfoFromDatabase(only_visible)
        ExportAsTextFiles(program_info, destination_folder)
        ExportAsDBFFiles(program_info, destination_folder)
        '  set the program info object to null to cause garbage collection
        program_info = Nothing
        Dim program_info_ht4 As HT4MergeDataSet = GetProgramInfoFromDatabaseHT4()
        Return ExportAsXmlFile(program_info_ht4, destination_folder)
    End Function

    Public Function GetProgramInfoFromDatabase(ByVal only_visible As Boolean) As ProgramInfoDataSet
        Dim program_info As New ProgramInfoDataSet(m_cnn)
        Dim param_hashtable As Hashtable = PrepareParameters()
        ' Constraints are off during Fill so a bad row does not abort the load. Switching them
        ' back on checks every row at once.
        program_info.EnforceConstraints = False
        If only_visible Then
            param_hashtable.Add("visible_only", "Y")
        Else
            param_hashtable.Add("visible_only", "N")
        End If
        program_info.Fill(param_hashtable, "Program_Info_Export")
        '  WARNING: in some weird circumstances the Fill returns corrupted data
        '  BUT ONLY IN SOME COMPUTERS
        '  cause: constraint failure on Performance_Info
        Try
            program_info.EnforceConstraints = True
        Catch ex As Exception
            ' Only constraint failures become a DuplicateEntryException, with one "Table: ...
            ' Row Error: ..." line per failing row. Any other exception is rethrown.
            If (ex.Message.ToUpper.IndexOf("CONSTRAINT") > 0) Then

                '  build the error message 
                Dim message As String = ""

                ' Tables without row errors add nothing, so the message may hold only its
                ' prefix.
                For Each p_i_data_table As DataTable In program_info.Tables
                    '  if no errors in the table go to next table 
                    For Each row_in_error As DataRow In p_i_data_table.GetErrors
                        message += "Table: " + p_i_data_table.TableName + " Row Error: " + row_in_error.RowError + Environment.NewLine
                    Next

                Next

                Throw New DuplicateEntryException("Constraint problem detected: " + message)
            Else
                Throw ex
            End If
        End Try

        '  if everything is OK, allow constraint enforcement
        program_info.EnforceConstraints = True
        Return program_info
    End Function

    '  gets program info from database as HT4MergeDataSet
    Private Function GetProgramInfoFromDatabaseHT4() As HT4MergeDataSet
        ' This set gets the timeout and facility_id but not the user id or the visibility flag
        ' used for the text and DBF files.
        Dim program_info As New HT4MergeDataSet(m_cnn, HT4MergeDataSet.State.EXPORT, m_timeout)
        Dim param_hashtable As New Hashtable
        param_hashtable.Add("facility_id", g_or_f_id)
        ' Both dates are the current time and the where clause is empty, the same parameters
        ' GetPrintListDataSet passes.
        param_hashtable.Add("start_date", DateTime.Now)
        param_hashtable.Add("end_date", DateTime.Now)
        param_hashtable.Add("retrieval_criteria", 3) ' ALL_BABIES
        param_hashtable.Add("where_clause", "")
        program_info.Fill(param_hashtable)
        Return program_info
    End Function

    '  sets up the parameters needed for the stored procedure call used to fill the dataset
    Private Function PrepareParameters() As Hashtable
        Dim param_hashtable As New Hashtable
        param_hashtable.Add("g_or_f_id", g_or_f_id)
        param_hashtable.Add("ht_user_id", m_user_id)
        Return param_hashtable
    End Function

    '  builds a single table dataset with codes and names of the program info lists, for printing
    Public Function GetPrintListDataSet() As DataSet
        Dim program_info_ht4 As New HT4MergeDataSet(m_cnn, HT4MergeDataSet.State.EXPORT, m_timeout)

        Dim print_list As New DataSet("PrintList")
        print_list.Tables.Add("PrintList")
        Dim print_row As DataRow
        Dim print_table As DataTable = print_list.Tables(0)
        With print_table.Columns
            .Add("Code", GetType(String))
            .Add("Name", GetType(String))
        End With

        Dim param_hashtable As New Hashtable
        param_hashtable.Add("facility_id", g_or_f_id)
        param_hashtable.Add("start_date", DateTime.Now)
        param_hashtable.Add("end_date", DateTime.Now)
        param_hashtable.Add("retrieval_criteria", 3) ' ALL_BABIES
        param_hashtable.Add("where_clause", "")
        program_info_ht4.Fill(param_hashtable)
        ' This is set after Fill so the Select filters below, including the system_use_type
        ' list, compare strings without regard to case.
        program_info_ht4.CaseSensitive = False

        Dim tab_list() As String = {"System_Person", _
                                    "Facility", _
                                    "Nursery_Level", _
                                    "Party"}     '  lists the tables to be examined 
        Dim desc_column_str As String = "description"               '  column with description, it may vary between tables 
        Dim code_column_str As String = "code"                      '  column with the id of the desc, it may vary between tables 
        Dim order_by_str As String = ""                             '  order by for each code, it varies between tables 
        Dim filter_str As String = ""                               '  filtering system people, it varies between tables 
        Dim last_use_type_str As String = ""                        '  the system use type of the last person listed 
        Dim sign_line_str As String = "_________________________________"

        Dim note_code_sign_initials_map As New Hashtable
        ' Keys are upper case because the lookup below upper-cases the stored use type. These
        ' are the same three values the System_Person filter allows, so every listed person
        ' finds a header.
        note_code_sign_initials_map.Add("CCCCCCCC-FA1C-4398-9230-045D3CE59641", "Physician")
        note_code_sign_initials_map.Add("CCCCCCCC-FA1C-4398-9230-045D3CE59648", "Screener")
        note_code_sign_initials_map.Add("CCCCCCCC-FA1C-4398-9230-045D3CE59642", "Audiologist")

        '  creating a computed column for the name of system_people
        program_info_ht4.Tables("System_Person").Columns.Add("FullName", GetType(String), "isnull(last_name,'')  + isnull(', '+ first_name,'') + isnull(' - ' + organization,'')")

        For i As Short = 0 To tab_list.Length - 1
            ' Progress is 1-based, for example Nursery_Level is step 3 of 4 with the message
            ' "Nursery Level".
            RaiseEvent ProgressReport(i + 1, tab_list.Length, tab_list(i).Replace("_", " "))
            Dim cur_table As DataTable = program_info_ht4.Tables(tab_list(i))
            ' Tables with a code column print alt_code, while System_Person and Party print
            ' alt_id. Every branch sets all four values because they carry over from the
            ' previous table.
            If (cur_table.Columns.Contains("code")) Then
                desc_column_str = "description"
                code_column_str = "alt_code"
                order_by_str = "description"
                filter_str = ""
            Else
                ' filter_str begins with " and " because it is appended to the visibility
                ' condition.
                If cur_table.TableName = "System_Person" Then
                    desc_column_str = "FullName"
                    code_column_str = "alt_id"
                    order_by_str = "system_use_type,FullName"
                    '  only show people who sign hospital notes for now 
                    filter_str = " and system_use_type in ('CCCCCCCC-FA1C-4398-9230-045D3CE59641'," + _
                                                          "'CCCCCCCC-FA1C-4398-9230-045D3CE59648'," + _
                                                          "'CCCCCCCC-FA1C-4398-9230-045D3CE59642')"
                Else
                    desc_column_str = "party_name"
                    code_column_str = "alt_id"
                    order_by_str = "party_name"
                    filter_str = ""
                End If
            End If
            '  select just what is needed for the code and description
            Dim rows_to_export() As DataRow = cur_table.Select("visibility = 1 and " + desc_column_str + " is not null and " + code_column_str + " is not null" + filter_str, order_by_str, DataViewRowState.CurrentRows)

            ' System_Person gets no table header. Instead a header row is added whenever
            ' system_use_type changes, which relies on ordering by system_use_type to keep
            ' each type's rows together.
            Dim sign_line_inserted As Boolean
            If cur_table.TableName = "System_Person" Then
                sign_line_inserted = True
            Else
                sign_line_inserted = False

                '  header line for the table 
                print_row = print_table.NewRow
                ' Header rows hold the table name in the code column and a sign line in the
                ' name column.
                print_row("code") = tab_list(i).Replace("_", " ")
                print_row("name") = sign_line_str
                print_table.Rows.Add(print_row)
            End If

            For j As Long = 0 To rows_to_export.Length - 1
                If (sign_line_inserted) Then
                    '  insert a header line for each kind of person 
                    If last_use_type_str <> rows_to_export(j)("system_use_type") Then
                        ' This value is not reset between tables. It is only read for
                        ' System_Person, which is first in tab_list, so it starts empty.
                        last_use_type_str = CStr(rows_to_export(j)("system_use_type"))
                        print_row = print_table.NewRow
                        print_row("code") = note_code_sign_initials_map(last_use_type_str.ToUpper)
                        print_row("name") = sign_line_str
                        print_table.Rows.Add(print_row)
                    End If
                End If
                print_row = print_table.NewRow
                print_row("code") = rows_to_export(j)(code_column_str)
                print_row("name") = rows_to_export(j)(desc_column_str)
                print_table.Rows.Add(print_row)
            Next
        Next
        Return print_list
    End Function

    'Gets the export result as an XML file by writing an XML from a dataset.
    Private Function ExportAsXmlFile(ByVal program_info_ht4 As HT4MergeDataSet, ByVal destination_folder As String) As String
        ' destination_folder is joined without a separator, so it must end with one, here and
        ' in ExportZipped.
        Dim xml_file_name As String = Common.GenerateUniqueExportFileName(g_or_f_id, g_or_f_name, "xml", "EP")
        program_info_ht4.WriteXml(destination_folder + xml_file_name)
        Return destination_folder + xml_file_name
    End Function

    Private Sub ExportAsTextFiles(ByVal program_info As ProgramInfoDataSet, ByVal destination_folder As String)
        TextFileConverter.ExportDataSet(program_info, destination_folder)
    End Sub

    Private Sub ExportAsDBFFiles(ByVal program_info As ProgramInfoDataSet, ByVal destination_folder As String)
        DBFFileConverter.ExportDataSet(program_info, destination_folder)
    End Sub

    Public Function ExportZipped(ByVal destination_folder As String, ByVal only_visible As Boolean) As String

        Try
            ' Only the name is generated here. The XML entry below is found by swapping ".zip"
            ' for ".XML" in it, so the zip and XML names must differ only in extension.
            Dim ep_zip_file As String = Common.GenerateUniqueExportFileName(g_or_f_id, g_or_f_name, "zip", "EP")
            If (File.Exists(destination_folder + ep_zip_file)) Then
                File.Delete(destination_folder + ep_zip_file)
            End If

            Dim ep_xml_file As String = Export(destination_folder, only_visible)

            ' Nothing is written to disk until Save is called.
            Using ep_zip As New Ionic.Zip.ZipFile(destination_folder + ep_zip_file)

            '  sample of HT3 file names 
            '    if you add an item here please put it in HT3's order (code for now)
            ep_zip.AddFile(destination_folder + "audnetid.txt", "")
            ' Every file goes to the archive root. A file that is not present makes the call
            ' throw, which ends in the exception below.
            ep_zip.AddFile(destination_folder + "audnetid.dbf", "")
            ep_zip.AddFile(destination_folder + "hospital.txt", "")
            ep_zip.AddFile(destination_folder + "hospital.dbf", "")
            ep_zip.AddFile(destination_folder + "nur_type.txt", "")
            ep_zip.AddFile(destination_folder + "pednames.txt", "")
            ep_zip.AddFile(destination_folder + "peds.dbf", "")
            ep_zip.AddFile(destination_folder + "race.txt", "")

            ep_zip.AddFile(destination_folder + "screener.txt", "")
            ep_zip.AddFile(destination_folder + "screener.dbf", "")
            ep_zip.AddFile(destination_folder + "scrner.dbf", "")
            ep_zip.AddFile(destination_folder + ep_zip_file.Replace(".zip", ".XML"), "")

            ep_zip.Save()
            End Using
            Return destination_folder + ep_zip_file
        Catch ex As Exception
            ' Any failure in this block, including the export itself, is reported as this
            ' exception, keeping only the original message.
            Throw New IllegalParameterException("cannot zip PI:" + ex.Message + Environment.NewLine)
        End Try

    End Function

End Class 'HTProgramInfoExporter
