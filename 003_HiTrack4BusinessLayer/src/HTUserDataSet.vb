' User dataset whose saves can fail with a password mismatch reported through the update command's
' @error_message output. That parameter is reset to null after filling, after setting session
' variables and just before each update. The reset keeps a message left by an earlier save from
' being read as a new failure.
Option Explicit On
Option Strict On
Imports HiTrack_4.BusinessLayer.DataAccess
Imports HiTrack_4.BusinessLayer.DataAccess.DsHTUser
Public Class HTUserDataSet
	Inherits DataAccess.DsHTUser
	Private m_DacHTUser As DacHTUser
	Public Sub New(ByVal ConnectionString As String)
		m_DacHTUser = New DacHTUser(ConnectionString)
	End Sub
	Public Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
           m_DacHTUser.Fill(Me, Params, TableNames)
           m_DacHTUser.SqlUpdateCommand1.Parameters("@error_message").Value = DBNull.Value
       End Sub

	Public Sub Update(ByVal ParamArray TableNames() As String)
           m_DacHTUser.SqlUpdateCommand1.Parameters("@error_message").Value = DBNull.Value
           m_DacHTUser.Update(Me, TableNames)
           ' A non-null message after the save is raised as PasswordDoesNotMatch with the returned
           ' text.
           If Not m_DacHTUser.SqlUpdateCommand1.Parameters("@error_message").Value.Equals(DBNull.Value) Then Throw New Exceptions.PasswordDoesNotMatch(m_DacHTUser.SqlUpdateCommand1.Parameters("@error_message").Value.ToString)
	End Sub

	Public Sub SetSessionVariables(ByVal current_user_name As String, ByVal database_timeout As Short)
           m_DacHTUser.SetSessionVariables(current_user_name, database_timeout)
           m_DacHTUser.SqlUpdateCommand1.Parameters("@error_message").Value = DBNull.Value
	End Sub

End Class
