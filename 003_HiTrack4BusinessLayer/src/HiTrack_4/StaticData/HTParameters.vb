' Holds fixed Guid strings under readable names, grouped into object-type ids and parameter ids,
' for other code to compare against or pass on. Because they are plain strings, case and format
' matter for any comparison that does not parse them as Guids.
Imports HiTrack_4.BusinessLayer
Namespace Global.HiTrack_4.StaticData
Public Class ObjectType
	Public Const Party As String = "12121212-FA1C-4398-9230-045D3CE59601"
	Public Const Birth As String = "12121212-FA1C-4398-9230-045D3CE59602"
	Public Const Event_ As String = "12121212-FA1C-4398-9230-045D3CE59603"
	Public Const Risk_Indicator_Result As String = "12121212-FA1C-4398-9230-045D3CE59604"
	Public Const Test As String = "12121212-FA1C-4398-9230-045D3CE59605"
	Public Const Locator As String = "12121212-FA1C-4398-9230-045D3CE59606"
	Public Const Letter_Copy As String = "12121212-FA1C-4398-9230-045D3CE59607"
	Public Const Recommended_Action As String = "12121212-FA1C-4398-9230-045D3CE59608"
	Public Const Amplification As String = "12121212-FA1C-4398-9230-045D3CE59609"
	Public Const Transfer As String = "12121212-FA1C-4398-9230-045D3CE59610"
	Public Const Imported_Data As String = "12121212-FA1C-4398-9230-045D3CE59611"
	Public Const Audiogram As String = "12121212-FA1C-4398-9230-045D3CE59612"
	Public Const Risk_Indicators As String = "12121212-FA1C-4398-9230-045D3CE59613"
	Public Const Person As String = "12121212-FA1C-4398-9230-045D3CE59614"
	Public Const Early_Intervention As String = "12121212-FA1C-4398-9230-045D3CE59615"
	''' <summary>
	''' This has the same value as Event_, so a stored id matches both names.
	''' </summary>
	Public Const HTEvent As String = "12121212-FA1C-4398-9230-045D3CE59603"
	''' <summary>
	''' This has the same value as Locator, and Contact_Role below has the same value as
	''' Early_Intervention.
	''' </summary>
	Public Const Address As String = "12121212-FA1C-4398-9230-045D3CE59606"
	Public Const Contact_Role As String = "12121212-FA1C-4398-9230-045D3CE59615"
	Public Const Person_Assigned_Medical_ID As String = "12121212-FA1C-4398-9230-045D3CE59616"
	Public Const Hearing_Disposition As String = "12121212-FA1C-4398-9230-045D3CE59619"
    Public Const State_History_Record As String = "12121212-FA1C-4398-9230-045D3CE5961A"
	Public Const Phone_Number As String = "12121212-FA1C-4398-9230-045D3CE5961B"
	Public Const Tracking_Status_History As String = "12121212-FA1C-4398-9230-045D3CE5961C"
	Public Const Insurance_Policy As String = "12121212-FA1C-4398-9230-045D3CE5961D"
	Public Const Frequency_Measurement As String = "12121212-FA1C-4398-9230-045D3CE59618"
End Class
''' <summary>
''' These are string constants, not Guid values, so callers must convert them with New Guid(...)
''' wherever a UniqueIdentifier is needed.
''' </summary>
Public Class HTParameters
	Public Const WelcomeMessage As String = "4415242A-BBBB-4398-9230-045D3CE59607"
	Public Const Introduction As String = "4415242A-BBBB-4398-9230-045D3CE59608"
	Public Const HiTrackOverview As String = "4415242A-BBBB-4398-9230-045D3CE59609"
	Public Const BackupPath As String = "4415242A-BBBB-4398-9230-045D3CE59630"
	Public Const Nursey_Level_AutoFill As String = "4415242A-BBBB-4398-9230-045D3CE59631"
	Public Const TransferPath As String = "4415242A-BBBB-4398-9230-045D3CE59632"
	Public Const Centralized_database As String = "4415242A-BBBB-4398-9230-045D3CE5A804"
    Public Const Export_PI_Path As String = "4415242A-BBBB-4398-9230-045D3CE5A805"
	Public Const View_Logging As String = "4415242A-BBBB-4398-9230-045D3CE5A814"
	Public Const Password_Expire_Days As String = "4415242A-BBBB-4398-9230-045D3CE5A815"
	''' <summary>
	''' This and the next id are written in lowercase hex, unlike the others, so a case-sensitive
	''' string comparison against an uppercase Guid.ToString() form fails, whereas parsing both as
	''' Guids matches.
	''' </summary>
	Public Const Broken_Appointment_Days As String = "4415242a-bbbb-4398-9230-045d3ce5a818"
	Public Const Sending_Facility_Keeps_Access_After_Transfer As String = "4415242a-bbbb-4398-9230-045d3ce5a844"
End Class

End Namespace
