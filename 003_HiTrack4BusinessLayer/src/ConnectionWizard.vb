Imports System.Data.SqlClient
Imports System.Runtime.InteropServices

''' <summary>
''' Opens a SQL Server connection string and reports the outcome to the user; every path of
''' TestConnection shows a modal message box.
''' </summary>
Public Class ConnectionWizard

    Private Declare Function SQLDataSources Lib "ODBC32.DLL" (ByVal henv As Integer, ByVal fDirection As Int16, ByVal szDSN As String, ByVal cbDSNMax As Int16, ByRef pcbDSN As Int16, ByVal szDescription As String, ByVal cbDescriptionMax As Int16, ByRef pcbDescription As Int16) As Int16
    ' Returns the list of available data sources
    Private Declare Function SQLAllocEnv Lib "ODBC32.DLL" (ByRef env As Int32) As Int16
    ' Passes the environment handle to use between calls
    Private Declare Function SQLConfigDataSource Lib "ODBCCP32.DLL" (ByVal hwndParent As Integer, ByVal ByValfRequest As Integer, ByVal lpszDriver As String, ByVal lpszAttributes As String) As Integer
    ' Opens the driver specific ODBC configuration dialog
    Private Declare Function SQLInstallerError Lib "ODBCCP32.DLL" (ByVal iError As Long, ByRef lngErrorCode As Long, ByVal lpszErrorMsg As String, ByVal cbMsgMax As Long, ByRef cbMsgLen As Long) As Long

    Private Const vbAPINull As Integer = 0
    Private Const SQL_SUCCESS As Integer = 0
    Private Const SQL_FETCH_NEXT As Integer = 1
    Private Const ODBC_ADD_DSN As Short = 1        ' Add data source
    Private Const ODBC_CONFIG_DSN As Short = 2     ' Configure (edit) data source
    Private Const ODBC_REMOVE_DSN As Short = 3     ' Remove data source
    Private Const ODBC_ADD_SYS_DSN As Short = 4    ' Add system data source


#Region " TestConnection() "

    ''' <summary>
    ''' Returns True only when Open succeeds and the state is Open afterwards. Any other outcome
    ''' shows a message and returns False.
    ''' </summary>
    Public Function TestConnection(ByVal ConnectStr As String, ByVal strConnNameInMsg As String) As Boolean

        Dim cnTest As SqlConnection


        ' TestConnection
        '
        ' Used to test the connection string, optionally takes a name to print
        ' in the message


        cnTest = New SqlConnection

        Try
            cnTest.ConnectionString = ConnectStr
            ' Failures to open, such as an unreachable server or a rejected login, raise
            ' exceptions. Their text is shown as is, and False is returned.
            cnTest.Open()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "HI*TRACK")
            Return False
        End Try

        If cnTest.State = ConnectionState.Open Then
            cnTest.Dispose()
            ' In Visual Basic, Nothing compares equal to "", so a missing name also gives the
            ' generic message.
            If strConnNameInMsg = "" Then
                MsgBox("Connection Successful!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "HI*TRACK")
            Else
                MsgBox("Connection '" & strConnNameInMsg & "' Successful!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "HI*TRACK")
            End If
            Return True
        Else
            If strConnNameInMsg = "" Then
                MsgBox("Connection Failed!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "HI*TRACK")
            Else
                MsgBox("Connection '" & strConnNameInMsg & "' Failed!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "HI*TRACK")
            End If
            Return False
        End If

    End Function

#End Region ' TestConnection()

End Class
