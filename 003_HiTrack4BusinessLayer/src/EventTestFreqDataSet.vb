Option Explicit On
Option Strict On
Imports HiTrack_4.BusinessLayer.DataAccess
Imports HiTrack_4.BusinessLayer.DataAccess.DsEventTestFreq
''' <summary>
''' Typed record set for event test frequencies. Loading and saving go through DacEventTestFreq.
''' </summary>
Public Class EventTestFreqDataSet
	Inherits DataAccess.DsEventTestFreq
	Private m_DacEventTestFreq As DacEventTestFreq

	Public Sub New(ByVal ConnectionString As String)
		m_DacEventTestFreq = New DacEventTestFreq(ConnectionString)
	End Sub

	Public Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
		m_DacEventTestFreq.Fill(Me, Params, TableNames)
	End Sub

	Public Sub Update(ByVal ParamArray TableNames() As String)
		' A missing-row error or a concurrency clash during Update is passed on here. The
		' caller is told that the save did not fully apply.
		m_DacEventTestFreq.Update(Me, TableNames)
	End Sub

	Public Sub SetSessionVariables(ByVal current_user_name As String, ByVal database_timeout As Short)
		m_DacEventTestFreq.SetSessionVariables(current_user_name, database_timeout)
	End Sub
End Class
