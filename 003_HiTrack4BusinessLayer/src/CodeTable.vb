' Reads and maintains the rows of named lookup tables. Each instance builds one codeTableDataSet
' from the connection string and gives it the session user and timeout. Insert, update and delete
' stage a change on that shared set, then push it with the table name passed as a parameter. The
' plain list methods skip the shared set and fill a new DataSet through a SqlDataAdapter. Insert
' and update call CheckForDuplicates first, so a duplicate throws before any row is staged.
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient

Imports HiTrack_4.BusinessLayer.Exceptions
Public Class CodeTable
	Private m_conn As String
	Public Const DAC_TABLE_NAME As String = "CodeType"
       Private m_codeDataSet As codeTableDataSet
	Public Sub New(ByVal conn As String, ByVal user_name As String, ByVal timeout As Int16)
		m_conn = conn
		m_codeDataSet = New codeTableDataSet(conn)
		m_codeDataSet.SetSessionVariables(user_name, timeout)
	End Sub
       ''' <summary>
       ''' Fills the list through the one-argument overload. When asked, it then appends one row
       ''' after the fetched rows, with an empty description and Guid.Empty as its code.
       ''' </summary>
       Public Function getCodeTableList(ByVal tableName As String, ByVal blnCreateBlankRow As Boolean) As DataSet
           Dim dsMain As New DataSet
           Dim drMain As DataRow
           dsMain = getCodeTableList(tableName)
           If blnCreateBlankRow = True Then
               drMain = dsMain.Tables(DAC_TABLE_NAME).NewRow()
               drMain.Item("description") = ""
               drMain.Item("code") = Guid.Empty
               dsMain.Tables(DAC_TABLE_NAME).Rows.Add(drMain)
           End If
           Return dsMain
       End Function
	Public Function getCodeTableList(ByVal tableName As String) As DataSet
           Dim dsMain As New DataSet
           Dim dsAdpt As SqlDataAdapter
           ' The table name goes to the stored procedure as a parameter and is not spliced into
           ' the command text. The result table is named DAC_TABLE_NAME so the overload above can
           ' find it.
           Dim strCmd As String = "EXEC procCodeListSelect @tableName"
           dsAdpt = New SqlDataAdapter(strCmd, m_conn)
           dsAdpt.SelectCommand.Parameters.AddWithValue("@tableName", tableName)
           dsAdpt.Fill(dsMain, DAC_TABLE_NAME)
           Return dsMain
       End Function
	Public Function getFullCodeTableList(ByVal tableName As String) As DataSet
		' The data set is shared by all calls, so it is cleared first; otherwise rows from an
		' earlier table would remain. The returned object is that same instance, so later calls
		' change what the caller holds.
		m_codeDataSet.Clear()
		m_codeDataSet.Fill(Common.Hash("TableName", tableName), DAC_TABLE_NAME)
		Return m_codeDataSet
	End Function
       Public Sub codeTableInsert(ByVal code As Guid, ByVal alt_code As String, ByVal description As String, ByVal date_obsoleted As DateTime, ByVal visibility As Int16, ByVal TableName As String)
		CheckForDuplicates(code, TableName, description, alt_code)
		Dim h As Hashtable
		h = Common.Hash("code", code, "description", Common.SQLText(description, True), "visibility", visibility)
           If alt_code <> "" Then h.Add("alt_code", alt_code)
           ' Either sentinel date here means there is no obsolete date, so the column is left out
           ' of the new row.
           If Not date_obsoleted.Equals(New Date(1900, 1, 1, 0, 0, 0)) AndAlso Not date_obsoleted.Equals(New Date(1000, 1, 1, 0, 0, 0)) Then h.Add("date_obsoleted", date_obsoleted)
           m_codeDataSet.AddRow(DAC_TABLE_NAME, h)
           m_codeDataSet.UpdateWithParams(Common.Hash("TableName", TableName), DAC_TABLE_NAME)
	End Sub
	Public Sub codeTableUpdate(ByVal code As Guid, ByVal alt_code As String, ByVal description As String, ByVal date_obsoleted As DateTime, ByVal visibility As Int16, ByVal TableName As String)
           Dim h As Hashtable = Common.Hash("description", Common.SQLText(description, True), "visibility", visibility)
		CheckForDuplicates(code, TableName, description, alt_code)
           ' Unlike insert, update writes Nothing for an empty alt code or a sentinel date, which
           ' clears any stored value.
           If alt_code <> "" Then h.Add("alt_code", alt_code) Else h.Add("alt_code", Nothing)
           If Not date_obsoleted.Equals(New Date(1900, 1, 1, 0, 0, 0)) AndAlso Not date_obsoleted.Equals(New Date(1000, 1, 1, 0, 0, 0)) Then h.Add("date_obsoleted", date_obsoleted) Else h.Add("date_obsoleted", Nothing)
           m_codeDataSet.ModifyRow(code, DAC_TABLE_NAME, h)
           m_codeDataSet.UpdateWithParams(Common.Hash("TableName", TableName), DAC_TABLE_NAME)
       End Sub
       Public Sub codeTableDelete(ByVal code As Guid, ByVal TableName As String)
           Try
               m_codeDataSet.DeleteRow(code, DAC_TABLE_NAME)
               m_codeDataSet.UpdateWithParams(Common.Hash("TableName", TableName), DAC_TABLE_NAME)
           Catch Sql As Exceptions.SQLException
               ' Only errors whose message contains "constraint" become an
               ' IllegalParameterException; every other SQLException is thrown again.
               If Sql.Message.Contains("constraint") Then
                   Throw New IllegalParameterException("This entry may be used by deleted records.  Call the HITRACK Help Desk to troubleshoot this problem.")
               Else
                   Throw Sql
               End If
           End Try
       End Sub

       Public Sub CheckForDuplicates(ByVal gidCode As Guid, ByVal strTableName As String, ByVal strDescription As String, ByVal strAltCode As String)
           Dim strMsg As String
           Dim bln As Boolean
           bln = m_codeDataSet.DuplicateExists(gidCode, strTableName, strDescription, strAltCode)
           If bln = True Then
               ' For example, table "Color", description "Red" and alt code "R" give "A(n) Color
               ' entry for Red or R already exists!"
               strMsg = "A(n) " & strTableName & " entry for " & strDescription
               If strAltCode <> "" Then strMsg = strMsg & " or " & strAltCode
               strMsg = strMsg & " already exists!"
               Throw New DuplicateEntryException(strMsg)
           End If

	End Sub
	''' <summary>
	''' Delegates to BaseDataSet with the stored connection string. The result is a Guid of the kind
	''' codeTableInsert takes as its code.
	''' </summary>
	Public Function GetNextGuid() As Guid
		Return BaseDataSet.GetNextGuid(m_conn)
	End Function

   End Class
