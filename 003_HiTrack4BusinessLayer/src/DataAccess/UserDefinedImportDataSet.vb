' Typed DataSet for user-defined import data. Fill, Update and SetSessionVariables each forward
' this instance or their values to a DacUserDefinedImport built from the connection string. Unlike
' SettingsDataSet, Fill passes Params on unchanged.
Option Strict On
Option Explicit On 
Imports System.Data.SqlClient


Namespace DataAccess

    Public Class UserDefinedImportDataSet
        Inherits DsUserDefinedImport

        Private m_Dac As DacUserDefinedImport

        Public Sub New(ByVal ConnectionString As String)
            MyBase.New()
            m_Dac = New DacUserDefinedImport(ConnectionString)
        End Sub

        Public Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
            Me.m_Dac.Fill(Me, Params, TableNames)
        End Sub

        Public Sub Update(ByVal ParamArray TableNames() As String)
            Me.m_Dac.Update(Me, TableNames)
        End Sub

        Public Sub SetSessionVariables(ByVal current_user_name As String, _
                                       ByVal database_timeout As Short)
            m_Dac.SetSessionVariables(current_user_name, database_timeout)
        End Sub
    End Class
End Namespace
