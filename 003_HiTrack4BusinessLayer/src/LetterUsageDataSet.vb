' Letter-usage dataset that sends filling, saving and session settings to a data-access object
' built from the connection string.
Option Explicit On
Option Strict On
Imports HiTrack_4.BusinessLayer.DataAccess
Imports HiTrack_4.BusinessLayer.DataAccess.DsLetterIsForStateAndBabyRole
Public Class LetterUsageDataset
    Inherits DataAccess.DsLetterIsForStateAndBabyRole
    Private m_DacLetterIsForStateAndBabyRole As DacLetterIsForStateAndBabyRole
    Public Sub New(ByVal ConnectionString As String)
        m_DacLetterIsForStateAndBabyRole = New DacLetterIsForStateAndBabyRole(ConnectionString)
        ' With constraints off, filled rows that break the dataset's keys or relations are still
        ' accepted.
        EnforceConstraints = False
    End Sub

    ''' <summary>
    ''' Overloads adds this Fill alongside any same-named base members instead of hiding them.
    ''' </summary>
    Public Overloads Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        m_DacLetterIsForStateAndBabyRole.Fill(Me, Params, TableNames)
    End Sub

    Public Overloads Sub Update(ByVal ParamArray TableNames() As String)
        m_DacLetterIsForStateAndBabyRole.Update(Me, TableNames)
    End Sub

    Public Sub SetSessionVariables(ByVal current_user_name As String, ByVal database_timeout As Short)
        m_DacLetterIsForStateAndBabyRole.SetSessionVariables(current_user_name, database_timeout)
    End Sub
End Class
