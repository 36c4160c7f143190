Imports System.Data.SqlClient
Namespace DataAccess
    ''' <summary>
    ''' Opens a connection for the current thread and makes it SqlHelper.Connection until disposed.
    ''' Nested openers for the same connection string reuse the open connection; only the opener
    ''' that opened it closes it and puts back the one that was current before.
    ''' </summary>
    Public Class AutoConnectionOpener
        Implements IDisposable

        <ThreadStatic()> Private Shared m_CurrentConnectionString As String

        Private m_Previous As SqlConnection
        Private m_PreviousConnectionString As String
        Private m_Opened As SqlConnection

        Public Sub New(ByVal ConnectionString As String)
            m_Previous = SqlHelper.Connection
            m_PreviousConnectionString = m_CurrentConnectionString
            If m_Previous Is Nothing OrElse m_Previous.State <> ConnectionState.Open _
               OrElse m_CurrentConnectionString <> ConnectionString Then
                m_Opened = New SqlConnection(ConnectionString)
                m_Opened.Open()
                SqlHelper.Connection = m_Opened
                m_CurrentConnectionString = ConnectionString
            End If
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If m_Opened IsNot Nothing Then
                m_Opened.Close()
                m_Opened = Nothing
                SqlHelper.Connection = m_Previous
                m_CurrentConnectionString = m_PreviousConnectionString
            End If
        End Sub
    End Class
End Namespace
