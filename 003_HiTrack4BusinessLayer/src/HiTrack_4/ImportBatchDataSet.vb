' Import-batch dataset that sends filling, saving and session settings to a data-access object. It
' can also fetch a new Guid through the cmdGetNextGuid command. The class is declared in the
' global HiTrack_4 namespace.
Imports HiTrack_4.BusinessLayer
Imports HiTrack_4.BusinessLayer.DataAccess
Namespace Global.HiTrack_4
Public Class ImportBatchDataSet
    Inherits BusinessLayer.DataAccess.DsImportBatch
    Private m_DacIB As DacImportBatch

    Public Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        m_DacIB.Fill(Me, Params, TableNames)
    End Sub

    Public Sub Update(ByVal ParamArray TableNames() As String)
        m_DacIB.Update(Me, TableNames)
    End Sub

    Public Sub New(ByVal ConnectionString As String)
        m_DacIB = New DacImportBatch(ConnectionString)
    End Sub
    Public Function GetNewID() As Guid
        ' Reads the @NextID output of the command run by the data-access object. A null value
        ' returns Guid.Empty.
        Dim cmd As SqlClient.SqlCommand = m_DacIB.ExecuteNonQuery("cmdGetNextGuid", Nothing)
        If Not cmd.Parameters("@NextID").Value.Equals(DBNull.Value) Then
            Return CType(cmd.Parameters("@NextID").Value, Global.System.Guid)
        Else
            Return Guid.Empty
        End If
    End Function
    Public Sub SetSessionVariables(ByVal current_user_name As String, ByVal database_timeout As Short)
        m_DacIB.SetSessionVariables(current_user_name, database_timeout)
    End Sub

End Class
End Namespace
