' Facility-group dataset that sends filling, saving and session settings to a data-access object
' built from the connection string.
Option Explicit On
Option Strict On
Imports HiTrack_4.BusinessLayer.DataAccess
Imports HiTrack_4.BusinessLayer.DataAccess.dsFacilityGroup
Public Class FacilityGroupDataSet
	Inherits dsFacilityGroup
	Private m_DacFacilitygroup As dacFacilitygroup

	Public Sub New(ByVal ConnectionString As String)
		m_DacFacilitygroup = New dacFacilitygroup(ConnectionString)
	End Sub

	''' <summary>
	''' TableNames lists which tables are filled. Each call passes the dataset itself to be loaded.
	''' </summary>
	Public Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
		m_DacFacilitygroup.Fill(Me, Params, TableNames)
	End Sub

	Public Sub Update(ByVal ParamArray TableNames() As String)
		m_DacFacilitygroup.Update(Me, TableNames)
	End Sub

	Public Sub SetSessionVariables(ByVal current_user_name As String, ByVal database_timeout As Short)
		m_DacFacilitygroup.SetSessionVariables(current_user_name, database_timeout)
	End Sub
End Class
