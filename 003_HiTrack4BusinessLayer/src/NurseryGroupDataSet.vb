Imports HiTrack_4.BusinessLayer.DataAccess
Imports System.Data.SqlTypes
Imports System.Collections
Imports System.Data.SqlClient

''' <summary>
''' Exposes no save method: the constructor and Fill both hand off to a DacNurseryGroup built from
''' the connection string.
''' </summary>
Public Class NurseryGroupDataSet
    Inherits DSNurseryGroup

    Private m_DacNurseryGroup As DacNurseryGroup

    Public Sub New(ByVal ConnectionString As String)
        m_DacNurseryGroup = New DacNurseryGroup(ConnectionString)
    End Sub

    Public Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)


        m_DacNurseryGroup.Fill(Me, Params, TableNames)

    End Sub 'Fill
End Class
