' Builds a single general-purpose adapter, registered in m_Adapters as Merge, whose four commands
' share one connection but receive no command text or parameters here. The select runs plain SQL
' text, while insert, update and delete are stored procedures. Callers must therefore supply
' CommandText and parameters, and set the target table through SetTableMappings, before use.
Option Strict Off
Option Explicit On
Imports System.data.sqlClient
Namespace DataAccess
Partial Public Class DacMergeReal
    Inherits DataAccessor

#Region "Windows Form Designer generated code "

	Friend WithEvents sdaEvent As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents cmdSelect As System.Data.SqlClient.SqlCommand
    Friend WithEvents cmdInsert As System.Data.SqlClient.SqlCommand
    Friend WithEvents cmdUpdate As System.Data.SqlClient.SqlCommand
    Friend WithEvents cmdDelete As System.Data.SqlClient.SqlCommand
    Friend WithEvents cnn As System.Data.SqlClient.SqlConnection

#Region "Constructor"
	Public Sub New(ByVal ConnectionString as String)
		MyBase.New()
		sdaEvent = New SqlDataAdapter
		cmdSelect = New SqlCommand
		cmdInsert = New SqlCommand
		cmdUpdate = New SqlCommand
		cmdDelete = New SqlCommand
		cnn = New SqlConnection


		'Create Adapters

		'sdaEvent
		'
		sdaEvent.InsertCommand = cmdInsert
		sdaEvent.SelectCommand = cmdSelect
		sdaEvent.DeleteCommand = cmdDelete
		sdaEvent.UpdateCommand = cmdUpdate

		'
		'cmdSelect
		'
		cmdSelect.CommandType = System.Data.CommandType.Text
		cmdSelect.Connection = cnn

		'
		'cmdDelete
		'
		cmdDelete.CommandType = System.Data.CommandType.StoredProcedure
		cmdDelete.Connection = cnn

		'
		'cmdInsert
		'
		cmdInsert.CommandType = System.Data.CommandType.StoredProcedure
		cmdInsert.Connection = cnn

		'
		'cmdUpdate
		'
		cmdUpdate.CommandType = System.Data.CommandType.StoredProcedure
		cmdUpdate.Connection = cnn


		'
		'cnn
		'
		cnn.ConnectionString = ConnectionString

		'Initialize adapters of this object
		m_Adapters.Add("Merge", sdaEvent)

	End Sub

    ''' <summary>
    ''' Clears every existing mapping before adding tm, so after each call exactly one mapping
    ''' decides which DataSet table and columns the Merge adapter fills and saves.
    ''' </summary>
    Public Sub SetTableMappings(ByVal tm As System.Data.Common.DataTableMapping)
        With Me.sdaEvent
            .TableMappings.Clear()
            .TableMappings.Add(tm)
        End With
    End Sub

#End Region

#End Region

End Class
End Namespace
