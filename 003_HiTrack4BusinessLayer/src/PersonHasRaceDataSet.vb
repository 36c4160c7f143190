Imports HiTrack_4.BusinessLayer.DataAccess
Imports System.Data.SqlClient
''' <summary>
''' Fill, Update and UpdateWithParams all forward to one DacPersonHasRace built in the constructor.
''' </summary>
Public Class PersonHasRaceDataSet
    Inherits dsPersonHasRace

    Private m_DacPersonHasRace As DacPersonHasRace
    Private cnn As String


    Public Sub New(ByVal ConnectionString As String)
        m_DacPersonHasRace = New DacPersonHasRace(ConnectionString)
        cnn = ConnectionString
    End Sub
    ''' <summary>
    ''' Sends a parameter hashtable with the table names, while Update sends table names only. Both
    ''' pass this dataset as the source of changes.
    ''' </summary>
    Public Sub UpdateWithParams(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        m_DacPersonHasRace.Update(Me, Params, TableNames)
    End Sub 'UpdateWithParams


    Public Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        m_DacPersonHasRace.Fill(Me, Params, TableNames)
    End Sub 'Fill

    Public Sub Update(ByVal ParamArray TableNames() As String)
        m_DacPersonHasRace.Update(Me, TableNames)
    End Sub 'Update

    Public Sub SetSessionVariables(ByVal current_user_name As String, ByVal database_timeout As Int16)
        m_DacPersonHasRace.SetSessionVariables(current_user_name, database_timeout)
    End Sub

End Class
