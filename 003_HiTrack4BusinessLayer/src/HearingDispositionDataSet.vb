' Hearing-disposition dataset that sends filling, saving and session settings to a data-access
' object built from the connection string in its constructor.
Option Explicit On
Option Strict On
Imports HiTrack_4.BusinessLayer.DataAccess
Imports HiTrack_4.BusinessLayer.DataAccess.DsHearingDisposition
Public Class HearingDispositionDataSet
	Inherits DataAccess.DsHearingDisposition
	Private m_DacHearingDisposition As DacHearingDisposition

	Public Sub New(ByVal ConnectionString As String)
		m_DacHearingDisposition = New DacHearingDisposition(ConnectionString)
	End Sub

	''' <summary>
	''' Params and TableNames go straight to the data-access object, which loads rows into this
	''' dataset.
	''' </summary>
	Public Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
		m_DacHearingDisposition.Fill(Me, Params, TableNames)
	End Sub

	Public Sub Update(ByVal ParamArray TableNames() As String)
		m_DacHearingDisposition.Update(Me, TableNames)
	End Sub

	Public Sub SetSessionVariables(ByVal current_user_name As String, ByVal database_timeout As Short)
		m_DacHearingDisposition.SetSessionVariables(current_user_name, database_timeout)
	End Sub
End Class
