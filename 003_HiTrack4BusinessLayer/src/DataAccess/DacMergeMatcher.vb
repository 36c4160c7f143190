' Prepares two load-only SqlDataAdapters for merge matching: daMVFilter fills Merge_View_Filter
' through procMergeViewFilterSelect, and daMergeClue fills Match_Clue through
' procMergeClueSelectForView. Both run on one SqlConnection built from strConnect and take the
' same pair of inputs, a view id and a merge level. The constructor creates the objects, sets the
' connection string, wires each select command with its parameters and table mapping, and
' registers both adapters in m_Adapters under their table names.
Option Strict Off
Option Explicit On
Imports System.data.sqlClient
Namespace DataAccess
Partial Public Class DacMergeMatcher
    Inherits DataAccessor
#Region " Windows Form Designer generated code "

	''' <summary>
	''' Both select commands share this single connection.
	''' </summary>
	Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
	Friend WithEvents daMVFilter As System.Data.SqlClient.SqlDataAdapter
	Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
	Friend WithEvents daMergeClue As System.Data.SqlClient.SqlDataAdapter
	Friend WithEvents SqlSelectCommand3 As System.Data.SqlClient.SqlCommand

#Region "Constructor"
	Public Sub New(ByVal intForView as Integer, ByVal strConnect as String, ByVal gidFacility As Guid)
		MyBase.New()
		SqlConnection1 = New SqlConnection
		daMVFilter = New SqlDataAdapter
		SqlSelectCommand2 = New SqlCommand
		daMergeClue = New SqlDataAdapter
		SqlSelectCommand3 = New SqlCommand


		SqlConnection1.ConnectionString = strConnect

		'
		'daMVFilter
		'
		daMVFilter.SelectCommand = SqlSelectCommand2
		' Renames the default Table result set to Merge_View_Filter, with column names such as
		' sql_text and filter_sequence passed through unchanged.
		daMVFilter.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Merge_View_Filter", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), _
         New System.Data.Common.DataColumnMapping("view_id", "view_id"), New System.Data.Common.DataColumnMapping("sql_text", "sql_text"), _
         New System.Data.Common.DataColumnMapping("filter_sequence", "filter_sequence")})})
		'
		'SqlSelectCommand2
		'
		SqlSelectCommand2.CommandText = "[procMergeViewFilterSelect]"
		SqlSelectCommand2.CommandType = System.Data.CommandType.StoredProcedure
		SqlSelectCommand2.Connection = SqlConnection1
		SqlSelectCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, (CType(0, Byte)), (CType(0, Byte)), "", System.Data.DataRowVersion.Current, Nothing))
		' Fill does not read the view_id source column, so @for_view_id and @merge_level get their
		' values only from what is assigned to the parameters before the adapter runs, and neither
		' is set here.
		SqlSelectCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@for_view_id", System.Data.SqlDbType.Int, 4, "view_id"))
		SqlSelectCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_level", System.Data.SqlDbType.Int, 4))

		'
		'daMergeClue
		'
		daMergeClue.SelectCommand = SqlSelectCommand3
		' Maps the clue result set to Match_Clue with eight identically named columns, from weight
		' and clue_function through clue_sequence.
		daMergeClue.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Match_Clue", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), _
         New System.Data.Common.DataColumnMapping("view_id", "view_id"), New System.Data.Common.DataColumnMapping("weight", "weight"), _
         New System.Data.Common.DataColumnMapping("merge_field", "merge_field"), New System.Data.Common.DataColumnMapping("candidate_field", "candidate_field"), _
         New System.Data.Common.DataColumnMapping("clue_function", "clue_function"), New System.Data.Common.DataColumnMapping("clue_precision", "clue_precision"), _
         New System.Data.Common.DataColumnMapping("clue_sequence", "clue_sequence")})})
		'
		'SqlSelectCommand3
		'
		SqlSelectCommand3.CommandText = "[procMergeClueSelectForView]"
		SqlSelectCommand3.CommandType = System.Data.CommandType.StoredProcedure
		SqlSelectCommand3.Connection = SqlConnection1
		SqlSelectCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, (CType(0, Byte)), (CType(0, Byte)), "", System.Data.DataRowVersion.Current, Nothing))
		' Takes the same two inputs as the filter command, so setting one view id and merge level
		' on both commands loads the filters and clues for a single view.
		SqlSelectCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@for_view_id", System.Data.SqlDbType.Int, 4, "view_id"))
		SqlSelectCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_level", System.Data.SqlDbType.Int, 4))


		'Initialize adapters of this object
		m_Adapters.Add("Match_Clue", daMergeClue)
		' Neither adapter gets insert, update or delete commands, so both tables can only be
		' loaded through this class.
		m_Adapters.Add("Merge_View_Filter", daMVFilter)

	End Sub

#End Region

#End Region

End Class
End Namespace
