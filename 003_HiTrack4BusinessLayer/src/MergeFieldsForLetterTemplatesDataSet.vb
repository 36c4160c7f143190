' Wraps the typed DsMergeFieldsForLetterTemplates DataSet around its data-access object and passes
' fills, updates and session settings through. Constraints are switched off so Fill can load rows
' without ConstraintException.
Imports HiTrack_4.BusinessLayer.DataAccess
Public Class MergeFieldsForLetterTemplatesDataSet
    Inherits HiTrack_4.BusinessLayer.DataAccess.DsMergeFieldsForLetterTemplates
    Dim m_DacMFLT As HiTrack_4.BusinessLayer.DataAccess.DacMergeFieldsForLetterTemplates
    Public Sub New(ByVal ConnectionString As String)
        MyBase.New()
        Me.EnforceConstraints = False
        m_DacMFLT = New HiTrack_4.BusinessLayer.DataAccess.DacMergeFieldsForLetterTemplates(ConnectionString)
    End Sub
    ''' <summary>
    ''' Leaves m_DacMFLT unset, so Fill, Update and SetSessionVariables need the connection-string
    ''' constructor.
    ''' </summary>
    Public Sub New()
    End Sub
    Public Overloads Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        m_DacMFLT.Fill(Me, Params, TableNames)
    End Sub
    Public Overloads Sub Update(ByVal ParamArray TableNames() As String)
        m_DacMFLT.Update(Me, TableNames)
    End Sub
    Public Sub SetSessionVariables(ByVal current_user_name As String, ByVal database_timeout As Short)
        m_DacMFLT.SetSessionVariables(current_user_name, database_timeout)
    End Sub
End Class
