Imports System.Data.SqlClient
Namespace DataAccess
    ''' <summary>
    ''' Holds the connection an AutoConnectionOpener opened for the current thread, so code inside
    ''' its Using block builds commands on SqlHelper.Connection.
    ''' </summary>
    Public NotInheritable Class SqlHelper
        Public Const SQLCOMMAND_TIMEOUT_SECONDS As Integer = 60

        <ThreadStatic()> Private Shared m_Connection As SqlConnection

        Private Sub New()
        End Sub

        Public Shared Property Connection() As SqlConnection
            Get
                Return m_Connection
            End Get
            Friend Set(ByVal value As SqlConnection)
                m_Connection = value
            End Set
        End Property
    End Class
End Namespace
