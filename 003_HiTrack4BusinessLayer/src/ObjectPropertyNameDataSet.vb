Imports HiTrack_4.BusinessLayer.DataAccess
Imports System.Data.SqlClient
''' <summary>
''' Thin wrapper over one DacObjectPropertyName; every member forwards to it, passing this dataset
''' to Fill and Update.
''' </summary>
Public Class ObjectPropertyNameDataSet
    Inherits DsObjectPropertyName

    Private m_DacObjectType As DacObjectPropertyName

    Public Sub New(ByVal ConnectionString As String)
        m_DacObjectType = New DacObjectPropertyName(ConnectionString)

    End Sub
    Public Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        m_DacObjectType.Fill(Me, Params, TableNames)
    End Sub 'Fill

    Public Sub Update(ByVal ParamArray TableNames() As String)
        m_DacObjectType.Update(Me, TableNames)
    End Sub 'Update

    Public Overloads Function ExecuteNonQuery(ByVal CommandName As String, ByVal Params As Hashtable) As SqlCommand
        Return m_DacObjectType.ExecuteNonQuery(CommandName, Params)
    End Function
    ''' <summary>
    ''' Reads and writes the connection string held by the data access object itself, not a copy
    ''' kept here.
    ''' </summary>
    Public Property ConnectionString() As String
        Get
            Return m_DacObjectType.ConnectionString
        End Get
        Set(ByVal Value As String)
            m_DacObjectType.ConnectionString = Value
        End Set

    End Property

    Public Sub SetSessionVariables(ByVal current_user_name As String, ByVal database_timeout As Int16)
        m_DacObjectType.SetSessionVariables(current_user_name, database_timeout)
    End Sub


End Class 'ObjectPropertyNameDataSet
