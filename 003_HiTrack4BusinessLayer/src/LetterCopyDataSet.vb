' Letter-copy dataset that sends filling, saving and session settings to a data-access object. It
' also exposes that object's check for whether a letter copy already exists.
Option Explicit On
Option Strict On
Imports HiTrack_4.BusinessLayer.DataAccess
Imports HiTrack_4.BusinessLayer.DataAccess.DsLetterCopy
Public Class LetterCopyDataSet
	Inherits DataAccess.DsLetterCopy
	Private m_DacLetterCopy As DacLetterCopy

	Public Sub New(ByVal ConnectionString As String)
		m_DacLetterCopy = New DacLetterCopy(ConnectionString)
	End Sub

	Public Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
		m_DacLetterCopy.Fill(Me, Params, TableNames)
	End Sub

	Public Sub Update(ByVal ParamArray TableNames() As String)
		m_DacLetterCopy.Update(Me, TableNames)
	End Sub

	Public Sub SetSessionVariables(ByVal current_user_name As String, ByVal database_timeout As Short)
		m_DacLetterCopy.SetSessionVariables(current_user_name, database_timeout)
	End Sub
	''' <summary>
	''' Passes the baby, letter and facility Guids straight through and returns the data-access
	''' object's answer.
	''' </summary>
	Public Function LetterExistsForBaby(ByVal baby_id As Guid, ByVal letter_id As Guid, ByVal facility_id As Guid) As Boolean
		Return m_DacLetterCopy.LetterExistsForBaby(baby_id, letter_id, facility_id)
	End Function
End Class
