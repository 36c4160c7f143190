' Looks up a record's hyphenated ID number by its Guid through the procFriendlyIDNumberSelect
' stored procedure and returns it in the ByRef argument IDHyphen, using the connection string
' given to the constructor.
Imports HiTrack_4.BusinessLayer.DataAccess
Imports System.Data.SqlClient
Imports System.Data.Common

Public Class FriendlyIDNumber
  Private m_conn As String

  Public Sub New(ByVal conn As String)
    m_conn = conn
  End Sub

  Public Sub LoadID(ByVal id As System.Guid, ByRef IDHyphen As String)
    ' Create the main container dataset
    Dim ds As DataSet = New DataSet()
    Dim da As DataAdapter

    Using (New AutoConnectionOpener(m_conn))
      Using (New AutoConnectionOpener(m_conn))
        Dim cmd As SqlCommand = New SqlCommand("procFriendlyIDNumberSelect", SqlHelper.Connection)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandTimeout = SqlHelper.SQLCOMMAND_TIMEOUT_SECONDS
        cmd.Parameters.AddWithValue("@id", id)
        da = New SqlDataAdapter(cmd)
        da.Fill(ds)
      End Using

      ' One table with zero or several rows gives an empty string; any other table count leaves
      ' IDHyphen as the caller passed it.
      If ds.Tables.Count = 1 Then
        If ds.Tables(0).Rows.Count = 1 Then
          Dim hyphen As String
          hyphen = ds.Tables(0).Rows(0)("IDNumberHyphen")
          IDHyphen = hyphen
        Else
          IDHyphen = ""
        End If
      End If
    End Using

  End Sub
End Class
