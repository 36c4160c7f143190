''' <summary>
''' Wraps the typed baby transfer dataset, with loading, saving and two stored commands all going
''' through one DataAccess.DacBabyTransfer created in the constructor. UpdateWithParams and
''' UpdateOutOfFacility make the same Dac call with a parameter table, so they differ only in name,
''' while Update saves without parameters. transferOutOfSystem and transferBackIntoSystem run the
''' commands cmdBabyTransferOutOfSystem and cmdBabyTransferBackIntoSystem directly and discard the
''' returned command, so the tables of this dataset are not touched by them.
''' </summary>
Public Class BabyTransferDataSet
    Inherits DataAccess.DsBabyTransfer

    Private m_DacBabyTransfer As DataAccess.DacBabyTransfer



    Public Overloads Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        m_DacBabyTransfer.Fill(DirectCast(Me, DataSet), Params, TableNames)
    End Sub

    Public Overloads Sub UpdateWithParams(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        m_DacBabyTransfer.Update(DirectCast(Me, DataSet), Params, TableNames)
    End Sub
    Public Overloads Sub UpdateOutOfFacility(ByVal MyHash As Hashtable, ByVal ParamArray TableNames() As String)
        m_DacBabyTransfer.Update(DirectCast(Me, DataSet), MyHash, TableNames)
    End Sub
    Public Overloads Sub Update(ByVal ParamArray TableNames() As String)
        m_DacBabyTransfer.Update(DirectCast(Me, DataSet), TableNames)
    End Sub
    Public Sub New(ByVal ConnectionString As String)
        m_DacBabyTransfer = New DataAccess.DacBabyTransfer(ConnectionString)
    End Sub
    Public Sub transferOutOfSystem(ByVal Params As Hashtable)
        m_DacBabyTransfer.ExecuteNonQuery("cmdBabyTransferOutOfSystem", Params)
    End Sub

    Public Sub transferBackIntoSystem(ByVal Params As Hashtable)
        m_DacBabyTransfer.ExecuteNonQuery("cmdBabyTransferBackIntoSystem", Params)
    End Sub
    Public Sub SetSessionVariables(ByVal current_user_name As String, ByVal database_timeout As Short)
        m_DacBabyTransfer.SetSessionVariables(current_user_name, database_timeout)
    End Sub

End Class
