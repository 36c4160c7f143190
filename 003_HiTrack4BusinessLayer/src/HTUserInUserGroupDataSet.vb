' User-in-group membership dataset that sends filling, saving and session settings to a
' data-access object built from the connection string in its constructor.
Option Explicit On
Option Strict On
Imports HiTrack_4.BusinessLayer.DataAccess
Imports HiTrack_4.BusinessLayer.DataAccess.DsHTUserInUserGroup
Public Class HTUserInUserGroupDataSet
	Inherits DataAccess.DsHTUserInUserGroup
	Private m_DacHTUserInUserGroup As DacHTUserInUserGroup

	Public Sub New(ByVal ConnectionString As String)
		m_DacHTUserInUserGroup = New DacHTUserInUserGroup(ConnectionString)
	End Sub

	Public Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
		m_DacHTUserInUserGroup.Fill(Me, Params, TableNames)
	End Sub

	''' <summary>
	''' TableNames lists which of this dataset's tables are saved. The dataset itself is passed as
	''' the source of changes.
	''' </summary>
	Public Sub Update(ByVal ParamArray TableNames() As String)
		m_DacHTUserInUserGroup.Update(Me, TableNames)
	End Sub

	Public Sub SetSessionVariables(ByVal current_user_name As String, ByVal database_timeout As Short)
		m_DacHTUserInUserGroup.SetSessionVariables(current_user_name, database_timeout)
	End Sub

End Class
