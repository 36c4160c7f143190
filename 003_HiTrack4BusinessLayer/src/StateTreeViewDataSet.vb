' Typed state tree-view DataSet that can only be loaded, through Fill on a DacStateTreeView built
' from the connection string.
Option Strict Off
Option Explicit On 
Imports HiTrack_4.BusinessLayer.DataAccess

Public Class StateTreeViewDataSet
    Inherits DsStateTreeView

    Private m_DacStateTreeView As DacStateTreeView

    Public Sub New(ByVal ConnectionString As String)
        MyBase.New()

        m_DacStateTreeView = New DacStateTreeView(ConnectionString)
    End Sub

    Public Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        Me.m_DacStateTreeView.Fill(Me, Params, TableNames)
    End Sub
End Class
