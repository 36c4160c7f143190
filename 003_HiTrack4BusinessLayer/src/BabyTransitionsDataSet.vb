' Wraps the typed baby transitions dataset around a DataAccess.DacBabyTransitions, which also
' carries out post-processing of a baby's state. Only the three-argument constructor creates the
' Dac, passing the user name and timeout at construction; the parameterless constructor leaves it
' Nothing. Fill, FillExcludeTables, UpdateWithParams and GetConnectString call InitializedCheck
' first, so in that case they raise an IllegalParameterException, while Update,
' SetSessionVariables and PostProcessBaby go to the Dac directly.
Option Explicit On
Public Class BabyTransitionsDataSet
	Inherits DataAccess.DsBabyTransitions

	Private m_DacBabyTransitions As DataAccess.DacBabyTransitions

	Public Overloads Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
		InitializedCheck()
		m_DacBabyTransitions.Fill(DirectCast(Me, DataSet), Params, TableNames)
	End Sub

	Public Overloads Sub FillExcludeTables(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
		InitializedCheck()
		m_DacBabyTransitions.FillExcludeTables(Me, Params, TableNames)
	End Sub

	Public Overloads Sub UpdateWithParams(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
		InitializedCheck()
		m_DacBabyTransitions.Update(DirectCast(Me, DataSet), Params, TableNames)
	End Sub

	Public Overloads Sub Update(ByVal ParamArray TableNames() As String)
		m_DacBabyTransitions.Update(DirectCast(Me, DataSet), TableNames)
	End Sub

	Public Sub New(ByVal ConnectionString As String, ByVal current_user_name As String, ByVal intConnectTimeout As Short)
		m_DacBabyTransitions = New DataAccess.DacBabyTransitions(ConnectionString, current_user_name, intConnectTimeout)
	End Sub
	''' <summary>
	''' Leaves m_DacBabyTransitions as Nothing; the object can hold data, but every Dac-backed call
	''' needs the other constructor.
	''' </summary>
	Public Sub New()
	End Sub

	Private Sub InitializedCheck()
		If m_DacBabyTransitions Is Nothing Then
			Throw New Exceptions.IllegalParameterException("BabyTransitions was not initialzed properly (possibly wrong constructor).")
		End If
	End Sub
	Public Function GetConnectString() As String
		InitializedCheck()
		Return m_DacBabyTransitions.GetConnectString()
	End Function

	Private Function GetErrorCorrectionTransitions(ByVal gidbabyid As Guid) As DataSet
		InitializedCheck()
	End Function

	Public Sub SetSessionVariables(ByVal current_user_name As String, ByVal database_timeout As Short)
		m_DacBabyTransitions.SetSessionVariables(current_user_name, database_timeout)
	End Sub

	''' <summary>
	''' gidProtocolState and gidTrackingStatus are ByRef, so the caller's variables receive whatever
	''' values the Dac call leaves in them.
	''' </summary>
	Public Sub PostProcessBaby(ByVal gidBaby As Guid, ByRef gidProtocolState As Guid, ByRef gidTrackingStatus As Guid, ByVal blnOnlyProtocolState As Boolean, ByVal blnProcessAutoRisks As Boolean, ByVal blnCentralizedDatabase As Boolean)
		m_DacBabyTransitions.PostProcessBaby(gidBaby, gidProtocolState, gidTrackingStatus, blnOnlyProtocolState, blnProcessAutoRisks, blnCentralizedDatabase)
	End Sub


End Class
