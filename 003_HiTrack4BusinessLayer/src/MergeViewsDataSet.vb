' Wraps the typed merge-views DataSet around a data-access object created for one facility. It
' passes fills, protocol and source-facility assignment for imported batches, and error writing
' and reading, through to that object. AdvancedCombineDataTableStructure compares an incoming
' record with a candidate record, each given as a field-name/value list. It builds a per-field
' table showing which incoming values would overwrite the candidate under each field's
' merge_action, touching no database and only reading both input tables.
Imports HiTrack_4.BusinessLayer.DataAccess
Public Class MergeViewsDataSet
    Inherits HiTrack_4.BusinessLayer.DataAccess.DsMergeViews
    Private m_DacMV As HiTrack_4.BusinessLayer.DataAccess.DacMergeViews

    Public Sub New(ByVal ConnectionString As String, ByVal gidFacility As Guid)
        m_DacMV = New HiTrack_4.BusinessLayer.DataAccess.DacMergeViews(ConnectionString, gidFacility)
    End Sub
    Public Overloads Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        m_DacMV.Fill(Me, Params, TableNames)
    End Sub

    ''' <summary>
    ''' The Friend members are reachable only from this assembly and forward their arguments to the
    ''' data-access object unchanged.
    ''' </summary>
    Friend Sub SetProtocolForImportedDataCall(ByVal gidBatch As Guid, ByVal gidProtocol As Guid, ByVal gidFacility As Guid, ByVal gidStartingProtocolState As Guid, ByVal gidStartingEHDIStage As Guid, ByVal intCommandTimeout As Short)
        m_DacMV.SetProtocolForImportedData(gidBatch, gidProtocol, gidFacility, gidStartingProtocolState, gidStartingEHDIStage, intCommandTimeout)
    End Sub

    Friend Sub SetSourceFacilityForImportedBabies(ByVal gidBatch As Guid, ByVal gidFacility As Guid, ByVal intCommandTimeout As Short)
        m_DacMV.SetSourceFacilityForImportedBabies(gidBatch, gidFacility, intCommandTimeout)
    End Sub
    Friend Sub WriteErrorMessagetoDB(ByVal gidBatch As Guid, ByVal gidFacility As Guid, ByVal intViewID As Short, ByVal strMessage As String, ByVal strDetails As String)
        m_DacMV.WriteErrorMessagetoDB(gidBatch, gidFacility, intViewID, strMessage, strDetails)
    End Sub

    Public Function GetBatchErrorMessages(ByVal gidBatch As Guid) As DataSet
        Return m_DacMV.GetBatchErrorMessages(gidBatch)
    End Function

    ''' <summary>
    ''' Both tables need field_name and field_value, and incoming_fields also needs merge_action.
    ''' The result holds one row per field, where output is the value that would be kept and user_ow
    ''' tells whether the incoming value wins.
    ''' </summary>
    Public Function AdvancedCombineDataTableStructure(ByVal incoming_fields As DataTable, ByVal candidate_fields As DataTable) As DataTable
        Dim dtbAdvCombine As New DataTable("AdvancedCombine")

        dtbAdvCombine.Columns.Add(New DataColumn("field_name", System.Type.GetType("System.String"), "", System.Data.MappingType.Element))
        dtbAdvCombine.Columns.Add(New DataColumn("candidate_value", System.Type.GetType("System.Object"), "", System.Data.MappingType.Element))
        dtbAdvCombine.Columns.Add(New DataColumn("incoming_value", System.Type.GetType("System.Object"), "", System.Data.MappingType.Element))
        dtbAdvCombine.Columns.Add(New DataColumn("user_ow", System.Type.GetType("System.Boolean"), "", System.Data.MappingType.Element))
        dtbAdvCombine.Columns.Add(New DataColumn("flag", System.Type.GetType("System.String"), "", System.Data.MappingType.Element))
        dtbAdvCombine.Columns.Add(New DataColumn("output", System.Type.GetType("System.String"), "", System.Data.MappingType.Element))

        dtbAdvCombine.Columns.Add(New DataColumn("original_value", System.Type.GetType("System.String"), "", System.Data.MappingType.Element))


        'save off outputted fields for later use
        For Each row As DataRow In incoming_fields.Rows()
            ' Incoming fields whose merge_action is "~" or a single space are left out and never
            ' take part in the comparison.
            If (row.Item("merge_action") <> "~" AndAlso row.Item("merge_action") <> " ") Then
                Dim dw As DataRow = dtbAdvCombine.NewRow
                dw("field_name") = row.Item("field_name")
                dw("incoming_value") = row.Item("field_value")
                dw("user_ow") = False
                dtbAdvCombine.Rows.Add(dw)
            End If
        Next

        'save off outputted fields for later use
        Dim drs() As DataRow
        Dim drsCandidate() As DataRow
        ' A candidate field that matches exactly one collected row fills in that row's candidate
        ' value and output. With no match, or a duplicated name, it gets its own row marked as not
        ' overwritable; either way output starts as the candidate value.
        For Each row As DataRow In candidate_fields.Rows
            drs = dtbAdvCombine.Select("field_name='" & row.Item("field_name") & "'")
            If drs.Length = 1 Then
                drs(0).Item("candidate_value") = row.Item("field_value")
                drs(0).Item("output") = row.Item("field_value")
            Else
                Dim dw As DataRow = dtbAdvCombine.NewRow
                dw("field_name") = row.Item("field_name")
                dw("candidate_value") = row.Item("field_value")
                dw("output") = row.Item("field_value")
                dw("incoming_value") = "(results cannot overwrite)"
                dw("user_ow") = False
                dtbAdvCombine.Rows.Add(dw)
            End If
        Next

        Dim o2 As Object
        Dim oOutput As Object = Nothing

        Dim dteIncomingChange As Date = New Date(1900, 1, 1)
        Dim dteCandChange As Date = New Date(1900, 1, 1)

        Dim blnCBlank As Boolean

        ' Candidate-only fields find no incoming row and keep the candidate value as output;
        ' incoming-only fields find no candidate row below, so their output stays DBNull.
        For Each row As DataRow In dtbAdvCombine.Rows
            'for already stated fields
            drs = incoming_fields.Select("field_name='" & row.Item("field_name") & "'")
            If drs.Length = 1 Then
                oOutput = drs(0).Item("field_value")
                ' A null or whitespace incoming value never overwrites anything.
                If Not (oOutput.Equals(System.DBNull.Value) OrElse (oOutput.ToString.Trim = "")) Then
                    o2 = System.DBNull.Value
                    ' Change times come from each list's "change datetime" entry. A missing
                    ' incoming time falls back to the year-1900 placeholder, so "If newer" cannot
                    ' win; a missing candidate time becomes the current time, so the incoming time
                    ' must be later than now.
                    o2 = LocateFieldValueFromFieldList("change datetime", incoming_fields, "field_value")
                    If Not o2.Equals(System.DBNull.Value) Then
                        dteIncomingChange = CDate(o2)
                    Else
                        dteIncomingChange = New Date(1900, 1, 1)
                    End If
                    o2 = LocateFieldValueFromFieldList("change datetime", candidate_fields, "field_value")
                    If Not o2.Equals(System.DBNull.Value) Then
                        dteCandChange = CDate(o2)
                    Else
                        dteCandChange = Date.Now
                    End If

                    drsCandidate = candidate_fields.Select("field_name='" & row.Item("field_name") & "'")
                    If drsCandidate.Length = 1 Then
                        'if they are equal, nothing to do

                        blnCBlank = False
                        o2 = drsCandidate(0).Item("field_value")

                        ' DBNull becomes an empty string so the ToString comparison works, and
                        ' both it and whitespace count as blank for "If blank".
                        If o2.Equals(System.DBNull.Value) Then
                            blnCBlank = True
                            o2 = ""
                        ElseIf o2.ToString.Trim = "" Then
                            blnCBlank = True
                        Else
                            blnCBlank = False
                        End If

                        If oOutput.ToString <> o2.ToString Then
                            Dim oRule As Object
                            oRule = drs(0).Item("merge_action")

                            ' Example with candidate "Smith" and incoming "Smyth": "Always" sets
                            ' output to "Smyth" and user_ow to True, while "If blank" keeps
                            ' "Smith" because the candidate is not blank. "If newer" switches only
                            ' when the incoming change time is strictly later. An empty rule or
                            ' any other text leaves the row as built.
                            Select Case oRule
                                Case "Always"
                                    row.Item("user_ow") = True
                                    row.Item("output") = oOutput
                                Case "If blank"
                                    If blnCBlank Then
                                        row.Item("user_ow") = True
                                        row.Item("output") = oOutput
                                    End If
                                Case "If newer", "if field newer"
                                    If dteIncomingChange > dteCandChange Then
                                        row.Item("user_ow") = True
                                        row.Item("output") = oOutput
                                    End If
                                Case ""
                                    row.Item("user_ow") = False

                            End Select
                        End If
                    End If
                End If
            Else

            End If
        Next
        Return dtbAdvCombine
    End Function

    ''' <summary>
    ''' Returns the value column of the single row with the given field name; no row, or more than
    ''' one, gives DBNull.
    ''' </summary>
    Private Function LocateFieldValueFromFieldList(ByVal column_name As String, ByRef field_table As DataTable, ByVal value_field_name As String) As Object
        Dim drs() As DataRow = field_table.Select("field_name='" & column_name & "'")
        If drs.Length = 1 Then
            Return drs(0).Item(value_field_name)
        Else
            Return System.DBNull.Value
        End If
    End Function
End Class
