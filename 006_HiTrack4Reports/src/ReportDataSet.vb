''' <summary>
''' Builds the DataSets behind the report filters' choice lists. Three helpers build a fixed two-row
''' table in memory with a label column and a code column. The others fill a new DataSet from SQL
''' Server through a SqlDataAdapter, which opens and closes the connection by itself, and put the
''' result under the table name the caller gives. ReportsConfigDataSet instead refills a table
''' inside a DataSet the caller owns. The facility and nursery lists hide entries whose name starts
''' with "*".
''' </summary>
Public Module ReportDataSet

    ''' <summary>
    ''' Gives a table with NameColumn as the shown text and ValueColumn as the stored code; for
    ''' example, ("yn", "name", "value") yields the rows (Yes, Y) and (No, N).
    ''' </summary>
    Public Function YesNoDataSet(ByVal TableName As String, ByVal NameColumn As String, ByVal ValueColumn As String) As DataSet
        Dim ds As New DataSet
        Dim rowValues(1) As String
        ' Any empty name returns Nothing instead of a DataSet, so callers must check for Nothing.
        If TableName = "" Or NameColumn = "" Or ValueColumn = "" Then
            Return Nothing
        End If
        ds.Tables.Add(TableName)
        ds.Tables(TableName).Columns.Add(NameColumn, GetType(System.String))
        ds.Tables(TableName).Columns.Add(ValueColumn, GetType(System.String))
        ' One array is reused for both rows; this works because Rows.Add copies the values into
        ' the new row, first element to first column.
        rowValues(0) = "Yes"
        rowValues(1) = "Y"
        ds.Tables(TableName).Rows.Add(rowValues)
        rowValues(0) = "No"
        rowValues(1) = "N"
        ds.Tables(TableName).Rows.Add(rowValues)

        Return ds
    End Function


    '-----------------------------------------------
    ' Name:  GenderDataSet
    ' Modified to be M/F instead of Y/N
    '-----------------------------------------------
    Public Function GenderDataSet(ByVal TableName As String, ByVal NameColumn As String, ByVal ValueColumn As String) As DataSet
        Dim ds As New DataSet
        Dim rowValues(1) As String
        If TableName = "" Or NameColumn = "" Or ValueColumn = "" Then
            Return Nothing
        End If
        ds.Tables.Add(TableName)
        ds.Tables(TableName).Columns.Add(NameColumn, GetType(System.String))
        ds.Tables(TableName).Columns.Add(ValueColumn, GetType(System.String))
        rowValues(0) = "Male"
        rowValues(1) = "M"
        ds.Tables(TableName).Rows.Add(rowValues)
        rowValues(0) = "Female"
        rowValues(1) = "F"
        ds.Tables(TableName).Rows.Add(rowValues)

        Return ds
    End Function

    '-----------------------------------------------
    ' Name:  TrueFalseDataSet
    '-----------------------------------------------
    Public Function TrueFalseDataSet(ByVal TableName As String, ByVal NameColumn As String, ByVal ValueColumn As String) As DataSet
        Dim ds As New DataSet
        Dim rowValues(1) As String
        If TableName = "" Or NameColumn = "" Or ValueColumn = "" Then
            Return Nothing
        End If
        ds.Tables.Add(TableName)
        ds.Tables(TableName).Columns.Add(NameColumn, GetType(System.String))
        ds.Tables(TableName).Columns.Add(ValueColumn, GetType(System.String))
        rowValues(0) = "True"
        rowValues(1) = "Y"
        ds.Tables(TableName).Rows.Add(rowValues)
        rowValues(0) = "False"
        rowValues(1) = "N"
        ds.Tables(TableName).Rows.Add(rowValues)

        Return ds
    End Function

    ''' <summary>
    ''' Calls the facility-or-facility-group stored procedure and fills a table named by tableName;
    ''' the loop below expects a party_name column.
    ''' </summary>
    Public Function FacilityDataSet(ByVal connectionString As String, _
                                    ByVal tableName As String) As DataSet


        Dim dataSet0 As New DataSet
        Dim adapter0 As New SqlClient.SqlDataAdapter
        Dim command0 As New SqlClient.SqlCommand
        Dim conn As New SqlClient.SqlConnection(connectionString)

        adapter0.SelectCommand = command0
        command0.Connection = conn
        command0.CommandType = CommandType.StoredProcedure
        command0.CommandText = "procFacilityOrFacilityGroupList"
        ' Fill accepts changes after loading, so every row starts Unchanged; the Delete calls
        ' below therefore mark rows rather than remove them.
        adapter0.Fill(dataSet0, tableName)

        ' Do not show the facilities that begin with "*" in the combobox
        Dim row As System.Data.DataRow
        Dim party_name As String
        ' Tables(0) is the table just filled, since the DataSet was empty before Fill.
        For Each row In dataSet0.Tables(0).Rows
            party_name = CStr(row("party_name"))
            ' Each party_name must be a non-empty string: Substring(0, 1) throws on an empty
            ' string, and CStr throws on a null value.
            If party_name.Substring(0, 1) = "*" Then
                ' A deleted row stays in Rows with state Deleted, so the For Each keeps going, but
                ' the row drops out of the current rows a bound list shows.
                row.Delete()
            End If
        Next

        Return dataSet0

    End Function

    Public Function NurseryDataSet(ByVal connectionString As String, _
                                    ByVal tableName As String) As DataSet


        Dim dataSet0 As New DataSet
        Dim adapter0 As New SqlClient.SqlDataAdapter
        Dim command0 As New SqlClient.SqlCommand
        Dim conn As New SqlClient.SqlConnection(connectionString)

        adapter0.SelectCommand = command0
        command0.Connection = conn
        command0.CommandType = CommandType.StoredProcedure
        command0.CommandText = "procNurseryOrNurseryGroupList"
        adapter0.Fill(dataSet0, tableName)

        ' Do not show the Nursery templates that begin with "*" in the combobox
        Dim row As System.Data.DataRow
        Dim description As String
        ' The table is read by the name the caller passed in tableName.
        For Each row In dataSet0.Tables(tableName).Rows
            ' Same rule as the facility list: descriptions must be non-empty, and a leading "*"
            ' hides the row.
            description = CStr(row("description"))

            If description.Substring(0, 1) = "*" Then
                row.Delete()
            End If
        Next

        Return dataSet0

    End Function

    ''' <summary>
    ''' Returns (code, label) pairs for classifications linked to the given stage; the filter
    ''' elements show label and match on code.
    ''' </summary>
    Public Function ClassificationDataSet(ByVal conn As String, ByVal tableName As String, ByVal stage As Guid) As DataSet
        Dim dataSet0 As New DataSet
        Dim dataAdapter As New SqlClient.SqlDataAdapter("select code, label from HTClassification inner join classification_is_for_stage on classf_code = code where stage_code = '" & stage.ToString & "'", conn)

        dataAdapter.Fill(dataSet0, tableName)
        Return dataSet0
    End Function

    ''' <summary>
    ''' Returns distinct (code, description) test results whose test types are linked to the given
    ''' stage; DISTINCT stops a result tied to several test types from showing twice.
    ''' </summary>
    Public Function TestResultDataSet(ByVal conn As String, ByVal tableName As String, ByVal stage As Guid) As DataSet
        Dim dataSet0 As New DataSet

        Dim dataAdapter As New SqlClient.SqlDataAdapter("select distinct code,description from test_result inner join Test_Result_is_for_Test_Type on Test_Result.code  = result_code inner join  Test_Type_is_for_Stage on Test_Result_is_for_Test_Type.type_code = Test_Type_is_for_Stage.test_type_code where stage_code = '" & stage.ToString & "'", conn)
        dataAdapter.Fill(dataSet0, tableName)

        'returning the dataset
        Return dataSet0
    End Function

    ''' <summary>
    ''' Runs the state list stored procedure as command text with a fixed id argument, and returns
    ''' its rows under tableName.
    ''' </summary>
    Public Function stateDataSet(ByVal conn As String, ByVal tableName As String) As DataSet
        Dim dataSet0 As New DataSet

        Dim str As String = "procStateSelectForDDL 'ABABABAB-FA1C-4398-9230-045D31321600'"

        Dim dataAdapter As New SqlClient.SqlDataAdapter(str, conn)
        dataAdapter.Fill(dataSet0, tableName)

        'returning the dataset
        Return dataSet0
    End Function
    ''' <summary>
    ''' Refills ds(tableName) with the active report entries (Title, Description, ReportID) that are
    ''' marked for facility use or for central use, sorted by list_order.
    ''' </summary>
    Public Sub ReportsConfigDataSet(ByRef ds As DataSet, ByVal conn As String, ByVal tableName As String, ByVal facility_use As String, ByVal central_use As String)
        Dim queryString As String
        Dim da As SqlClient.SqlDataAdapter
        Dim valid_boolean As Integer

        ' central_use must be exactly "Y" or "N"; valid_boolean ends up 0 for these values and 1
        ' for anything else.
        If (central_use = "N") OrElse (central_use = "Y") Then
            valid_boolean = 0
        Else

            valid_boolean = 1
        End If
        If valid_boolean <> 0 Then
            ' A bad value throws before the query runs, so the caller's table stays as it was.
            Throw New Exceptions.HiTrackException("invalid value for 'central_use':" & central_use)
        End If
        ' Clears the old rows first; without this Fill would add the new rows after the old ones,
        ' because the table has no key to merge on.
        If Not ds.Tables(tableName) Is Nothing Then
            ds.Tables(tableName).Clear()
        End If
        queryString = "select Title,Description,ReportID from Reports_Config where date_obsoleted is null and (facility_use = " & _
                        "@facility_use or central_use = @central_use) order by list_order "

        da = New System.Data.SqlClient.SqlDataAdapter(queryString, conn)
        ' A Nothing facility_use is sent as an empty string, so only the central_use test can
        ' match.
        da.SelectCommand.Parameters.AddWithValue("@facility_use", If(facility_use, String.Empty))
        da.SelectCommand.Parameters.AddWithValue("@central_use", central_use)
        da.Fill(ds, tableName)

    End Sub
    ''' <summary>
    ''' Same pattern as stateDataSet, using the stage list stored procedure.
    ''' </summary>
    Public Function EHDIStageDataSet(ByVal conn As String, ByVal tableName As String) As DataSet
        Dim dataSet0 As New DataSet

        Dim str As String = "procStageSelectForDDL 'ABABABAB-FA1C-4398-9230-045D31321600'"

        Dim dataAdapter As New SqlClient.SqlDataAdapter(str, conn)
        dataAdapter.Fill(dataSet0, tableName)

        'returning the dataset
        Return dataSet0
    End Function

    ''' <summary>
    ''' Fills the risk indicators for the given facility or facility group id.
    ''' </summary>
    Public Function riskIndicatorDataSet(ByVal conn As String, ByVal g_or_f_id As Guid, ByVal tableName As String) As DataSet
        Dim dataSet0 As New DataSet
        Dim str As String = "procRiskIndicatorDDLForFaciltyOrFacilityGroup '" & g_or_f_id.ToString & "'"

        Dim dataAdapter As New SqlClient.SqlDataAdapter(str, conn)
        Try
            dataAdapter.Fill(dataSet0, tableName)
        Catch ex As Exception
            Dim strMsg As String
            strMsg = ex.Message
        End Try

        'returning the dataset
        Return dataSet0

    End Function

End Module
