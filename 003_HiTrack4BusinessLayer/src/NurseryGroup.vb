Option Strict On
Option Explicit On

Imports System.Data.SqlClient

''' <summary>
''' Every public method catches any exception, copies its message into m_ErrorMessages and returns
''' Nothing, Guid.Empty or False instead of rethrowing, so callers must check the return value and
''' then read ErrorMessage. A later successful call does not clear the stored text, so ErrorMessage
''' may still hold an earlier failure.
''' </summary>
Public Class NurseryGroup

#Region "Member Variables"

    ''' <summary>
    ''' Created once in the constructor and used by every query and command in the class.
    ''' </summary>
    Private dcConnection As DataAccess.DatabaseConnection
    ''' <summary>
    ''' One DataSet shared by all the Retrieve methods; each Fill goes into this same instance
    ''' rather than a new one.
    ''' </summary>
    Private dsResults As New DataSet
    ''' <summary>
    ''' Holds the text of the most recent caught exception and starts out empty.
    ''' </summary>
    Private m_ErrorMessages As String = String.Empty

#End Region

#Region "Constructors"

    Public Sub New(ByVal ConnectionString As String)
        dcConnection = New DataAccess.DatabaseConnection(ConnectionString)
        ' Construction fails with an exception when validation fails, so an instance that exists
        ' passed this connection check when it was created.
        If Not dcConnection.ValidateConnection(False) Then
            Throw New Exceptions.SQLException("Could not validate database connection." & ControlChars.NewLine & ControlChars.NewLine & "Please restart HI*TRACK and try this operation again.")
        End If
    End Sub

#End Region

#Region "Public Methods"

    Public Function RetrieveNurseryList() As DataTable
        Try
            Dim strSQL As String
            ' Keeps only nursery levels whose date_obsoleted is null, so obsoleted rows are
            ' excluded.
            strSQL = "select * from Nursery_Level where date_obsoleted is null"
            dcConnection.Fill(strSQL, dsResults)
            ' Hands back the first table of the shared DataSet, not a table created for this call.
            Return dsResults.Tables(0)
        Catch ex As Exception
            m_ErrorMessages = ex.Message
            Return Nothing
        End Try
    End Function

    Public Function RetrieveNurseryGroupList() As DataTable
        Try
            dcConnection.Fill("procNurseryGroupSelect", dsResults)
            Return dsResults.Tables(0)
        Catch ex As Exception
            m_ErrorMessages = ex.Message
            Return Nothing
        End Try
    End Function

    Public Function RetrieveNurseryNotInGroupList(ByVal NurseryGroupID As Guid) As DataSet
        Try
            ' Guid.ToString gives the 36-character hyphenated form, which is wrapped in single
            ' quotes as the procedure's only argument.
            dcConnection.Fill("procNurseriesNotInGroup '" & NurseryGroupID.ToString & "'", dsResults)
            Return dsResults
        Catch ex As Exception
            m_ErrorMessages = ex.Message
            Return Nothing
        End Try
    End Function

    Public Function RetrieveNurseryInGroupList(ByVal NurseryGroupID As Guid) As DataSet
        Try
            ' Built the same way as the not-in-group query above but calls the in-group procedure,
            ' and returns the whole shared DataSet.
            dcConnection.Fill("procNurseriesInGroup '" & NurseryGroupID.ToString & "'", dsResults)
            Return dsResults
        Catch ex As Exception
            m_ErrorMessages = ex.Message
            Return Nothing
        End Try
    End Function

    Public Function CreateNurseryGroup(ByVal description As String, ByVal date_obsoleted As Date) As Guid

        Dim conn As String = dcConnection.ConnectionString
        ' The key is generated before the insert so the same value can be passed to the procedure
        ' and returned to the caller.
        Dim newGuid As Guid = BaseDataSet.GetNextGuid(conn)

        ' Single quotes are doubled so the text stays inside its SQL literal; for example "Ward's"
        ' is sent as 'Ward''s'.
        description = description.Replace("'", "''")

        Try
            ' The sentinel date means "not obsoleted" and is sent as NULL; any other date is
            ' formatted as yyyyMMdd HH:mm:ss with the invariant culture, so the text sent does not
            ' depend on the machine's regional settings.
            If date_obsoleted = #1/1/1900# Then
                dcConnection.ExecuteNonQuery("procNurseryGroupInsert '" & newGuid.ToString & "',NULL,'" & description & "'")
            Else
                dcConnection.ExecuteNonQuery("procNurseryGroupInsert '" & newGuid.ToString & "','" & date_obsoleted.ToString("yyyyMMdd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "','" & description & "'")
            End If
        Catch ex As Exception
            m_ErrorMessages = ex.Message
            ' On failure the generated Guid is discarded and Guid.Empty is returned as the failure
            ' signal.
            Return Guid.Empty
        End Try

        Return newGuid

    End Function

    Public Function UpdateNurseryGroup(ByVal NurseryGroupID As Guid, ByVal date_obsoleted As Date, ByVal description As String) As Boolean
        Try
            ' Quote doubling happens inside the Try, so a Nothing description is reported through
            ' ErrorMessage and False rather than thrown.
            description = description.Replace("'", "''")
            ' Same sentinel rule as in CreateNurseryGroup: the sentinel date becomes NULL and
            ' other dates use the invariant yyyyMMdd HH:mm:ss text.
            If date_obsoleted = #1/1/1900# Then
                dcConnection.ExecuteNonQuery("procNurseryGroupUpdate '" & NurseryGroupID.ToString & "',NULL,'" & description & "'")
            Else
                dcConnection.ExecuteNonQuery("procNurseryGroupUpdate '" & NurseryGroupID.ToString & "','" & date_obsoleted.ToString("yyyyMMdd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "','" & description & "'")
            End If
        Catch ex As Exception
            m_ErrorMessages = ex.Message
            Return False
        End Try
        Return True
    End Function

    Public Function DeleteNurseryGroup(ByVal NurseryGroupID As Guid) As Boolean
        Try
            dcConnection.ExecuteNonQuery("procNurseryGroupDelete '" & NurseryGroupID.ToString & "'")
        Catch ex As Exception
            m_ErrorMessages = ex.Message
            Return False
        End Try
        Return True
    End Function

    Public Function AddNurseryToNurseryGroup(ByVal NurseryGroupID As Guid, ByVal NurseryID As Guid) As Boolean
        Try
            ' The procedure takes the nursery id first and the group id second, which is the
            ' reverse of this method's parameter order.
            dcConnection.ExecuteNonQuery("procNurseryInGroupInsert '" & NurseryID.ToString & "','" & NurseryGroupID.ToString & "'")
        Catch ex As Exception
            m_ErrorMessages = ex.Message
            Return False
        End Try
        Return True
    End Function

    Public Function RemoveNurseryFromNurseryGroup(ByVal NurseryGroupID As Guid, ByVal NurseryID As Guid) As Boolean
        Try
            ' Uses the same argument order as the insert: nursery id, then group id.
            dcConnection.ExecuteNonQuery("procNurseryInGroupDelete '" & NurseryID.ToString & "','" & NurseryGroupID.ToString & "'")
        Catch ex As Exception
            m_ErrorMessages = ex.Message
            Return False
        End Try
        Return True
    End Function

#End Region

#Region "Public Properties"

    ''' <summary>
    ''' Read this after a method returns Nothing, Guid.Empty or False to get the caught exception's
    ''' message.
    ''' </summary>
    Public ReadOnly Property ErrorMessage() As String
        Get
            Return m_ErrorMessages
        End Get
    End Property

#End Region

End Class
