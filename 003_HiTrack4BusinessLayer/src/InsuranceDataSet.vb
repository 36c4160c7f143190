' Insurance-policy dataset that sends filling, saving and session settings to a data-access object
' built from the connection string.
Option Explicit On
Option Strict On
Imports HiTrack_4.BusinessLayer.DataAccess
Imports HiTrack_4.BusinessLayer.DataAccess.dsInsurancePolicy
Public Class InsuranceDataSet
	Inherits DataAccess.dsInsurancePolicy
	Private m_DacIP As DacInsurance

	Public Sub New(ByVal ConnectionString As String)
		m_DacIP = New DacInsurance(ConnectionString)
	End Sub

	Public Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
		m_DacIP.Fill(Me, Params, TableNames)
	End Sub

	''' <summary>
	''' TableNames lists which of this dataset's tables are saved.
	''' </summary>
	Public Sub Update(ByVal ParamArray TableNames() As String)
		m_DacIP.Update(Me, TableNames)
	End Sub

	Public Sub SetSessionVariables(ByVal current_user_name As String, ByVal database_timeout As Short)
		m_DacIP.SetSessionVariables(current_user_name, database_timeout)
	End Sub
   End Class
