Imports HiTrack_4.BusinessLayer.DataAccess
Imports System.Data.SqlTypes
Imports System.Collections
''' <summary>
''' Wrapper over one DacPendingLetters. Loading, the parameterised update and the letter state
''' changes all forward to it, while the plain Update is refused.
''' </summary>
Public Class PendingLettersDataSet
    Inherits DsPendingLetters

    Private m_DacPendingLetters As DacPendingLetters

    Public Sub New()
        m_DacPendingLetters = New DacPendingLetters(String.Empty)
    End Sub
    Public Sub New(ByVal ConnectionString As String)
        m_DacPendingLetters = New DacPendingLetters(ConnectionString)
    End Sub

    Public Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)

        m_DacPendingLetters.Fill(Me, Params, TableNames)

    End Sub 'Fill

    Public Sub Update(ByVal ParamArray TableNames() As String)
        ' Always throws HiTrackException, so saving must go through UpdateWithParams.
        Throw New Exceptions.HiTrackException("Update On This Dac Is not Allowed.")

    End Sub 'Update

    Public Sub SetSessionVariables(ByVal current_user_name As String, ByVal database_timeout As Int16)
        m_DacPendingLetters.SetSessionVariables(current_user_name, database_timeout)
    End Sub

    ''' <summary>
    ''' The only save path for this dataset; the params hashtable is passed to the data access
    ''' object's Update along with the table names.
    ''' </summary>
    Public Sub UpdateWithParams(ByVal params As Hashtable, ByVal ParamArray TableNames() As String)
        m_DacPendingLetters.Update(Me, params, TableNames)
    End Sub 'UpdateWithParams
    ''' <summary>
    ''' The Boolean comes straight from the data access object; facility, user and print date are
    ''' forwarded unchanged.
    ''' </summary>
    Public Function UpdateLastLetterBatchDate(ByVal facility_id As Guid, ByVal current_user_id As String, ByVal printed_on_optional As Date) As Boolean
        Return m_DacPendingLetters.UpdateLastLetterBatchDate(facility_id, current_user_id, printed_on_optional)
    End Function
    ''' <summary>
    ''' isPrinted is a String rather than a Boolean and is passed through as is.
    ''' </summary>
    Public Sub PendingLetterStateChange(ByVal LetterCopyID As System.Guid, ByVal isPrinted As String)
        m_DacPendingLetters.PendingLetterStateChange(LetterCopyID, isPrinted)
    End Sub

    Public Sub PendingLetterDelete(ByVal LetterCopyID As System.Guid)
        m_DacPendingLetters.PendingLetterDelete(LetterCopyID)
    End Sub
End Class
