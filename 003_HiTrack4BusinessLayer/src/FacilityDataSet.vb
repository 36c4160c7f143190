' Facility dataset that hands loading and saving to a facility data-access object. It also passes
' through that object's protocol list and its change-log and view-log queries. The constructor
' creates the data-access object first and then keys the Facility table on its id column.
Option Explicit On
Option Strict On
Imports HiTrack_4.BusinessLayer.DataAccess
Imports HiTrack_4.BusinessLayer.DataAccess.DsFacility
Public Class FacilityDataSet
	Inherits DataAccess.DsFacility
	Private m_DacFacility As DacFacility
	Public Sub New(ByVal ConnectionString As String)
           m_DacFacility = New DacFacility(ConnectionString)
           Dim FKey(1) As DataColumn
           FKey(0) = Me.Facility.Columns("id")
           Me.Facility.PrimaryKey = FKey
       End Sub

	Public Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
		m_DacFacility.Fill(Me, Params, TableNames)
	End Sub

	Public Sub Update(ByVal ParamArray TableNames() As String)
		m_DacFacility.Update(Me, TableNames)
	End Sub

	Public Sub SetSessionVariables(ByVal current_user_name As String, ByVal database_timeout As Short)
		m_DacFacility.SetSessionVariables(current_user_name, database_timeout)
	End Sub

       Public Function GetProtocolDDL() As System.Data.DataSet

           Return m_DacFacility.GetProtocolDDL

       End Function

       ''' <summary>
       ''' Passes the facility Guid, date range and command timeout straight to the data-access
       ''' object and returns the dataset that object builds. GetViewLog takes the same arguments.
       ''' </summary>
       Public Function GetChangeLog(ByVal gidFacilityID As System.Guid, ByVal oldestdate As System.DateTime, ByVal newestdate As System.DateTime, ByVal timeout As Integer) As System.Data.DataSet

           Return m_DacFacility.GetChangeLog(gidFacilityID, oldestdate, newestdate, timeout)

       End Function

       Public Function GetViewLog(ByVal gidFacilityID As System.Guid, ByVal oldestdate As System.DateTime, ByVal newestdate As System.DateTime, ByVal timeout As Integer) As System.Data.DataSet

           Return m_DacFacility.GetViewLog(gidFacilityID, oldestdate, newestdate, timeout)

       End Function
   End Class
