Imports System.Data.SqlClient

''' <summary>
''' Reads the definitions for user-defined reports. It has two shared methods, one for the report
''' elements and one for their parent elements, and each opens its own connection. Each method
''' treats an empty result as an error.
''' </summary>
Class UserDefinedElementRetriever
    ''' <summary>
    ''' The private constructor means the class is used only through its shared methods.
    ''' </summary>
    Private Sub New()
    End Sub
    Public Shared Function GetUserDefinedElements(ByVal strConn As String) As DataTable
        Dim cn As New SqlClient.SqlConnection(strConn)
        ' The connection is opened before the Try. If opening fails, nothing is left to close, and
        ' once it is open the Finally closes it whether the method returns or throws.
        cn.Open()
        Try
            Dim sql_statement As String = _
           "Select " & _
           "id," & _
           "description," & _
           "select_by_default," & _
           "parent_classification_code " & _
           "from User_Defined_Report_Element"
            Dim cmd As New SqlClient.SqlCommand(sql_statement, cn)
            cmd.CommandType = CommandType.Text
            Dim adapter As New SqlClient.SqlDataAdapter(cmd)
            Dim returnTable As New DataTable
            adapter.Fill(returnTable)
            ' An empty table is not returned; it becomes an exception, so callers never receive
            ' zero elements.
            If returnTable.Rows.Count = 0 Then
                Throw New Exception("No elements are present to be included in user defined reports")
            End If
            Return returnTable
        Finally
            cn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Same pattern as GetUserDefinedElements, reading the parent element table. It also throws
    ''' when that table has no rows.
    ''' </summary>
    Public Shared Function GetUserDefinedParentElements(ByVal strConn As String) As DataTable
        Dim cn As New SqlClient.SqlConnection(strConn)
        cn.Open()
        Try
            Dim sql_statement As String = _
           "SELECT id, procedure_name, parent_element_UI_name, requires_selection_rule FROM [User_Defined_Report_Parent_Element]"
            Dim cmd As New SqlClient.SqlCommand(sql_statement, cn)
            cmd.CommandType = CommandType.Text
            Dim adapter As New SqlClient.SqlDataAdapter(cmd)
            Dim returnTable As New DataTable
            adapter.Fill(returnTable)
            If returnTable.Rows.Count = 0 Then
                Throw New Exception("No parents elements are present to be included in user defined reports")
            End If
            Return returnTable
        Finally
            cn.Close()
        End Try
    End Function
End Class
