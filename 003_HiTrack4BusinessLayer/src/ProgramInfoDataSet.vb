Imports System.Collections
Imports HiTrack_4.BusinessLayer.DataAccess

''' <summary>
''' Three fill variants over one DacProgramInfoExport: plain, row-limited, and with a table-name
''' list passed to FillExcludeTables. There is no save method.
''' </summary>
Public Class ProgramInfoDataSet
    Inherits DSProgramInfo


    Private m_DacHTProgramInfoExport As DacProgramInfoExport
    Sub New(ByVal cnn As String)
        m_DacHTProgramInfoExport = New DacProgramInfoExport(cnn)
    End Sub

    Public Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        m_DacHTProgramInfoExport.Fill(Me, Params, TableNames)
    End Sub
    ''' <summary>
    ''' Uses the data access object's Fill overload that takes a row cap first; the dataset,
    ''' parameters and tables follow as in Fill.
    ''' </summary>
    Public Sub FillLimitedRows(ByVal intMaxRows As Int32, ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        m_DacHTProgramInfoExport.Fill(intMaxRows, Me, Params, TableNames)
    End Sub
    Public Sub FillExcludeTables(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        m_DacHTProgramInfoExport.FillExcludeTables(Me, Params, TableNames)
    End Sub
End Class
