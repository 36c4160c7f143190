''' <summary>
''' Loads baby picture tables into a plain DataSet through a DataAccess.DacBabyPicture; it offers
''' loading only, with no save.
''' </summary>
Public Class BabyPictureDataSet
    Inherits DataSet

    Private m_DacBabyPicture As DataAccess.DacBabyPicture

    Public Sub New(ByVal ConnectionString As String)
        m_DacBabyPicture = New DataAccess.DacBabyPicture(ConnectionString)
    End Sub
    Public Overloads Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        m_DacBabyPicture.Fill(DirectCast(Me, DataSet), Params, TableNames)
    End Sub

End Class
