Imports System.Data

''' <summary>
''' Lists, adds, changes and deletes rows of Object_Property_Name, validating the field name and
''' possible values first; failures return Guid.Empty or False and leave their text in
''' ErrorMessages.
''' </summary>
Public Class ObjectPropertyName
    Private m_ObjectPropertyNameDataSet As ObjectPropertyNameDataSet
    ''' <summary>
    ''' The same name serves as the DataSet table name and the database table name given to the
    ''' duplicate check.
    ''' </summary>
    Private Const TableName As String = "Object_Property_Name"

    Sub New(ByVal ConnectionString As String, ByVal user_name As String, ByVal timeout As Short)
        m_ObjectPropertyNameDataSet = New ObjectPropertyNameDataSet(ConnectionString)
        m_ObjectPropertyNameDataSet.SetSessionVariables(user_name, timeout)
    End Sub

    Public Function GetObjectPropertyNameList() As DataTable
        ' Clearing first means a repeated call returns a fresh list instead of adding the same
        ' rows again.
        m_ObjectPropertyNameDataSet.Tables(TableName).Clear()
        ' An empty Hashtable means no parameters are passed to the fill.
        m_ObjectPropertyNameDataSet.Fill(New Hashtable, TableName)
        Return m_ObjectPropertyNameDataSet.Tables(TableName)
    End Function

    Public Function AddObjectPropertyName(ByVal Description As String, ByVal DateObsoleted As Date, ByVal Visible As Boolean, _
                                            ByVal ListOrder As Short, ByVal PossibleValues As String, ByVal ChangeUserName As String, _
                                            ByVal Alt_Code As String) As Guid


        Dim tmpCode As Guid
        Try
            ' The name is trimmed before every check, so "  " counts as blank and " baby " counts
            ' as reserved.
            Description = Description.Trim()
            If Description = String.Empty Then
                m_Messages = "Field Name entry cannot be blank!"
                Return Guid.Empty
            End If

            ' A name containing either bracket character is rejected.
            If Description.IndexOf("[") > -1 Or Description.IndexOf("]") > -1 Then
                m_Messages = "Bracket characters [ and ] are not allowed in the Field Name! "
                Return Guid.Empty
            End If

            ' The comparison is case-insensitive, so "BABY" is rejected too.
            If Description.ToLower = "baby" Then
                m_Messages = "The Field Name 'Baby' has been reserved for use by the system." & ControlChars.Lf & ControlChars.Lf & _
                             "Please use a different Field Name."
                Return Guid.Empty
            End If
            ' The new key is created before the duplicate check, which receives it as the row's
            ' own code.
            tmpCode = BaseDataSet.GetNextGuid(m_ObjectPropertyNameDataSet.ConnectionString)
            Dim NewRow As New Hashtable
            Dim dt As New CodeTable(m_ObjectPropertyNameDataSet.ConnectionString, "objprop", 60)

            Try
                ' Only DuplicateEntryException is turned into a user message here; any other
                ' exception falls to the outer Catch.
                dt.CheckForDuplicates(tmpCode, ObjectPropertyName.TableName, Description, Alt_Code)
            Catch ex As Exceptions.DuplicateEntryException
                m_Messages = "A category with the Field Name '" & Description & "' or this code already exists." & ControlChars.Lf & ControlChars.Lf & _
                             "Please use a different Field Name or code."
                Return Guid.Empty
            End Try

            ' Each comma-separated value is trimmed and the trailing comma dropped: " red ,
            ' green,blue " becomes "red,green,blue"; empty entries stay, so "a,,b" is kept as
            ' "a,,b".
            PossibleValues = PossibleValues.Trim
            If Not PossibleValues.Equals(String.Empty) Then
                Dim StringDelimiter() As Char = {","c}
                Dim CleanedValue As String = String.Empty
                For Each pv As String In PossibleValues.Split(StringDelimiter)
                    CleanedValue += (pv.Trim() & ",")
                Next
                PossibleValues = CleanedValue.Substring(0, CleanedValue.Length - 1)
            End If

            NewRow.Add("code", tmpCode)
            ' A blank or whitespace-only alt code is stored as DBNull, though a non-blank one is
            ' stored untrimmed.
            If Not Alt_Code.Trim.Equals(String.Empty) Then
                NewRow.Add("alt_code", Alt_Code)
            Else
                NewRow.Add("alt_code", DBNull.Value)
            End If
            ' Every row this class writes gets this fixed object type code.
            NewRow.Add("obj_type_code", New Guid("12121212-FA1C-4398-9230-045D3CE59602"))
            NewRow.Add("description", Description)
            If Not PossibleValues.Equals(String.Empty) Then
                NewRow.Add("possible_values", PossibleValues)
            Else
                NewRow.Add("possible_values", DBNull.Value)
            End If

            NewRow.Add("change_user_id", ChangeUserName)

            ' With the sentinel date the column is left out of the row.
            If DateObsoleted <> #1/1/1900# Then
                NewRow.Add("date_obsoleted", DateObsoleted)
            End If

            ' The Boolean is stored as 1 or 0.
            If Visible = True Then
                NewRow.Add("visibility", 1)
            Else
                NewRow.Add("visibility", 0)
            End If

            ' A negative list order leaves list_order out of the row.
            If ListOrder >= 0 Then NewRow.Add("list_order", ListOrder)

            m_ObjectPropertyNameDataSet.AddRow(TableName, NewRow)
            ' The add is written to the database straight away.
            m_ObjectPropertyNameDataSet.Update(New String() {TableName})
        Catch ex As Exception
            ' The full exception text, stack trace included, is stored rather than just the
            ' message.
            m_Messages = ex.ToString
            Return Guid.Empty
        End Try
        Return tmpCode
    End Function

    Public Function ModifyObjectPropertyName(ByVal Code As Guid, ByVal Description As String, ByVal DateObsoleted As Date, ByVal Visible As Boolean, _
                                            ByVal ListOrder As Short, ByVal PossibleValues As String, ByVal ChangeUserName As String, _
                                            ByVal Alt_Code As String) As Boolean

        Try
            Description = Description.Trim()
            ' Runs the same validation and cleanup as AddObjectPropertyName, but failures return
            ' False.
            If Description.Trim = String.Empty Then
                m_Messages = "Field Name entry cannot be blank!"
                Return False
            End If

            If Description.IndexOf("[") > -1 Or Description.IndexOf("]") > -1 Then
                m_Messages = "Bracket characters [ and ] are not allowed in the Field Name! "
                Return False
            End If
            If Description.Trim.ToLower = "baby" Then
                m_Messages = "The Field Name 'Baby' has been reserved for use by the system." & ControlChars.Lf & ControlChars.Lf & _
                             "Please use a different Field Name."
                Return False
            End If

            'check for duplicates
            Dim dt As New CodeTable(m_ObjectPropertyNameDataSet.ConnectionString, "objprop", 60)

            Try
                ' The existing Code is passed so the duplicate check is made against this row's
                ' own code.
                dt.CheckForDuplicates(Code, ObjectPropertyName.TableName, Description, Alt_Code)
            Catch ex As Exceptions.DuplicateEntryException
                m_Messages = "A category with the Field Name '" & Description & "' or this code already exists." & ControlChars.Lf & ControlChars.Lf & _
                             "Please use a different Field Name or code."
                Return False
            End Try

            PossibleValues = PossibleValues.Trim

            If Not PossibleValues.Equals(String.Empty) Then
                Dim StringDelimiter() As Char = {","c}
                Dim CleanedValue As String = String.Empty
                For Each pv As String In PossibleValues.Split(StringDelimiter)
                    CleanedValue += (pv.Trim() & ",")
                Next
                PossibleValues = CleanedValue.Substring(0, CleanedValue.Length - 1)
            End If

            Dim NewRow As New Hashtable
            If Not Alt_Code.Trim.Equals(String.Empty) Then
                NewRow.Add("alt_code", Alt_Code)
            Else
                NewRow.Add("alt_code", DBNull.Value)
            End If

            NewRow.Add("description", Description)
            NewRow.Add("obj_type_code", New Guid("12121212-FA1C-4398-9230-045D3CE59602"))

            If Not PossibleValues.Equals(String.Empty) Then
                NewRow.Add("possible_values", PossibleValues)
            Else
                NewRow.Add("possible_values", DBNull.Value)
            End If

            NewRow.Add("change_user_id", ChangeUserName)

            If DateObsoleted <> #1/1/1900# Then
                NewRow.Add("date_obsoleted", DateObsoleted)
            End If

            If Visible = True Then
                NewRow.Add("visibility", 1)
            Else
                NewRow.Add("visibility", 0)
            End If

            If ListOrder >= 0 Then NewRow.Add("list_order", ListOrder)

            ' The row is found by Code, changed with these fields and written at once;
            ' obj_type_code is set to the same fixed value as on insert.
            m_ObjectPropertyNameDataSet.ModifyRow(Code, TableName, NewRow)
            m_ObjectPropertyNameDataSet.Update(New String() {TableName})
        Catch ex As Exception
            m_Messages = ex.ToString
            Return False
        End Try
        Return True
    End Function

    Public Function DeleteObjectPropertyName(ByVal Code As Guid) As Boolean
        Try
            ' Deletes the cached row with this code and sends the delete to the database at once.
            m_ObjectPropertyNameDataSet.DeleteRow(Code, TableName)
            m_ObjectPropertyNameDataSet.Update(New String() {TableName})
        Catch ex As Exception
            m_Messages = ex.ToString
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Holds the last validation message or exception text; a successful call does not clear it.
    ''' </summary>
    Private m_Messages As String
    Public ReadOnly Property ErrorMessages() As String
        Get
            Return m_Messages
        End Get
    End Property
End Class
