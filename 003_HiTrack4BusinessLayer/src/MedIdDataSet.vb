' Wraps the typed DsMedId DataSet around a DacMedId data-access object and passes fills, updates
' and session settings through to it. Fields exposes the column-name constants.
Imports HiTrack_4.BusinessLayer.DataAccess

Public Class MedIdDataSet
    Inherits HiTrack_4.BusinessLayer.DataAccess.DsMedId

    Dim m_DacMedId As HiTrack_4.BusinessLayer.DataAccess.DacMedId
    ''' <summary>
    ''' MyBase.New runs implicitly and EnforceConstraints keeps its default of True, so unlike the
    ''' other wrappers here, Fill keeps constraint checks on.
    ''' </summary>
    Public Sub New(ByVal ConnectionString As String)
        m_DacMedId = New HiTrack_4.BusinessLayer.DataAccess.DacMedId(ConnectionString)
    End Sub

    Public Overloads Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        m_DacMedId.Fill(Me, Params, TableNames)
    End Sub

    Public Sub SetSessionVariables(ByVal current_user_name As String, ByVal database_timeout As Short)
        m_DacMedId.SetSessionVariables(current_user_name, database_timeout)
    End Sub
    Public Overloads Sub Update(ByVal ParamArray TableNames() As String)
        m_DacMedId.Update(Me, TableNames)
    End Sub

    'summary: just contains constants appearing in sql file to prevent bugs from chaning the table structure
    Public Class Fields
        Public Const idNumber As String = "idnumber"
        Public Const person_id As String = "person_id"
        Public Const facility_id As String = "facility_id"
        Public Const birth_id As String = "birth_id"
        Public Const date_assigned As String = "date_assigned"
    End Class
End Class
