' Binds the external-link typed dataset to a data-access object that receives the connection
' string, user name and timeout when it is built. Fill, update and session changes go through that
' object, while AddRow uses the base dataset.
Imports HiTrack_4.BusinessLayer.DataAccess
Public Class ExternalLinksDataSet
    Inherits dsExternalLink
#Region " Members "
    Private m_Dac As DacExternalLinks
#End Region
#Region " Constructors "
    Public Sub New(ByVal ConnectionString As String, ByVal user_name As String, ByVal timeout As Short)
        MyBase.New()
        m_Dac = New DacExternalLinks(ConnectionString, user_name, timeout)
    End Sub
#End Region

#Region " Methods "
    Public Shadows Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        m_Dac.Fill(Me, Params, TableNames)

    End Sub

    Public Shadows Sub Update(ByVal ParamArray TableNames() As String)
        m_Dac.Update(Me, TableNames)
    End Sub

    Public Shadows Sub SetSessionVariables(ByVal current_user_name As String, ByVal database_timeout As Short)
        m_Dac.SetSessionVariables(current_user_name, database_timeout)
    End Sub

    ''' <summary>
    ''' Shadows hides the base AddRow, so a call made through a dsExternalLink reference goes
    ''' straight to the base. Params defaults to Nothing.
    ''' </summary>
    Public Shadows Sub AddRow(ByVal TableName As String, Optional ByVal Params As Hashtable = Nothing)
        MyBase.AddRow(TableName, Params)
    End Sub
#End Region
End Class
