Imports HiTrack_4.BusinessLayer.DataAccess
Imports System.Data
Imports System.Data.SqlTypes
Imports System.Collections
''' <summary>
''' Derives from a plain DataSet with no typed schema, so its tables are whatever DacPersonList.Fill
''' adds.
''' </summary>
Public Class PersonListDataSet
    Inherits DataSet

    Private m_DacPersonList As DacPersonList

    Public Sub New(ByVal ConnectionString As String)
        m_DacPersonList = New DacPersonList(ConnectionString)

    End Sub

    Public Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)

        m_DacPersonList.Fill(Me, Params, TableNames)

    End Sub 'Fill
End Class
