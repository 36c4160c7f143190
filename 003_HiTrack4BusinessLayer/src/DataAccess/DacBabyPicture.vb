Imports System
Imports System.Data
Imports System.Data.SqlClient

Namespace DataAccess
''' <summary>
''' Data access for a single-baby detail view. Thirteen adapter and command pairs, each calling one
''' stored procedure over a shared connection, are registered in the inherited m_Adapters under the
''' keys at the end of the constructor.
''' </summary>
Public Class DacBabyPicture
    Inherits DataAccessor

    ''' <summary>
    ''' Relies on the field initializers below, which VB runs before this body after the implicit
    ''' base constructor call, so the connection, every adapter and every command already exist when
    ''' they are configured here.
    ''' </summary>
    Public Sub New(ByVal conn As String)
        ' Set first, because each command below is connected to this connection.
        Me.SqlConnection1.ConnectionString = conn
        ' Every section below follows the same pattern: the adapter's SelectCommand runs one
        ' procedure. None sets CommandTimeout, so the SqlCommand default of 30 seconds applies,
        ' none calls Prepare or declares a return value, and no adapter adds TableMappings, so
        ' filled tables keep the column names each procedure returns.
        With Me.DacBabyPictureBabyDetail
            .SelectCommand = Me.BabyDetailSelect
        End With
        With Me.BabyDetailSelect
            .CommandText = "procBabyPictureBabyDetail"
            .CommandType = CommandType.StoredProcedure
            .Connection = Me.SqlConnection1
            .Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", SqlDbType.UniqueIdentifier, 16))
            ' Only the baby detail query also takes @facility_id; each other command here takes
            ' just a baby id.
            .Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        End With


        With Me.DacBabyPictureLetter
            .SelectCommand = Me.LetterSelect
        End With
        With Me.LetterSelect
            .CommandText = "procBabyPictureLetterHistory"
            .CommandType = CommandType.StoredProcedure
            .Connection = Me.SqlConnection1
            ' The letter history is filtered by baby alone, so it has no facility input like the
            ' detail query does.
            .Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", SqlDbType.UniqueIdentifier, 16))

        End With


        With Me.DacBabyPictureHearingDisposition
            .SelectCommand = Me.HearingDispositionSelect
        End With
        With Me.HearingDispositionSelect
            .CommandText = "procBabyPictureHearingDisposition"
            .CommandType = CommandType.StoredProcedure
            .Connection = Me.SqlConnection1
            .Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", SqlDbType.UniqueIdentifier, 16))


        End With

        With Me.DacBabyPictureMCR
            .SelectCommand = Me.MCRSelect
        End With
        With Me.MCRSelect
            .CommandText = "procBabyPictureMCR"
            .CommandType = CommandType.StoredProcedure
            .Connection = Me.SqlConnection1
            .Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", SqlDbType.UniqueIdentifier, 16))
        End With

        With Me.DacBabyPictureDxTests
            .SelectCommand = Me.DxTestsSelect
        End With

        With Me.DxTestsSelect
            .CommandText = "procBabyPictureDxTests"
            .CommandType = CommandType.StoredProcedure
            .Connection = Me.SqlConnection1
            .Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", SqlDbType.UniqueIdentifier, 16))
        End With

        With Me.DacBabyPictureAudiogram
            .SelectCommand = Me.AudiogramSelect
        End With

        With Me.AudiogramSelect
            .CommandText = "procBabyPictureAudiogram"
            .CommandType = CommandType.StoredProcedure
            .Connection = Me.SqlConnection1
            .Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", SqlDbType.UniqueIdentifier, 16))
        End With

        With Me.DacBabyPictureRecommendation
            .SelectCommand = Me.RecommendationSelect
        End With

        With Me.RecommendationSelect
            ' This procedure is registered under the key "Recommendation", which differs from its
            ' procedure name.
            .CommandText = "procBabyPictureRecomAction"
            .CommandType = CommandType.StoredProcedure
            .Connection = Me.SqlConnection1
            .Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", SqlDbType.UniqueIdentifier, 16))
        End With

        With Me.DacBabyPictureAmplification
            .SelectCommand = Me.AmplificationSelect
        End With

        With Me.AmplificationSelect
            .CommandText = "procBabyPictureAmp"
            .CommandType = CommandType.StoredProcedure
            .Connection = Me.SqlConnection1
            ' This procedure, like procBabyPictureEnroll, names its parameter @babyID instead of
            ' @baby_id, so callers filling these two adapters must use that exact name.
            .Parameters.Add(New System.Data.SqlClient.SqlParameter("@babyID", SqlDbType.UniqueIdentifier, 16))
        End With

        With Me.DacBabyPictureContacts
            .SelectCommand = Me.ContactsSelect
        End With

        With Me.ContactsSelect
            .CommandText = "procBabyPictureContacts"
            .CommandType = CommandType.StoredProcedure
            .Connection = Me.SqlConnection1
            .Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", SqlDbType.UniqueIdentifier, 16))
        End With

        With Me.DacBabyPictureRiskIndicator
            .SelectCommand = Me.RiskIndicatorSelect
        End With

        With Me.RiskIndicatorSelect
            .CommandText = "procBabyPictureRiskIndicator"
            .CommandType = CommandType.StoredProcedure
            .Connection = Me.SqlConnection1
            .Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", SqlDbType.UniqueIdentifier, 16))
        End With

        With Me.DacBabyPictureStateHistory
            .SelectCommand = Me.StateHistorySelect
        End With

        With Me.StateHistorySelect
            .CommandText = "procBabyPictureStateHistory"
            .CommandType = CommandType.StoredProcedure
            .Connection = Me.SqlConnection1
            .Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", SqlDbType.UniqueIdentifier, 16))
        End With

        With Me.DacBabyPictureNotes
            .SelectCommand = Me.NotesSelect
        End With

        With Me.NotesSelect
            .CommandText = "procBabyPictureNotes"
            .CommandType = CommandType.StoredProcedure
            .Connection = Me.SqlConnection1
            .Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", SqlDbType.UniqueIdentifier, 16))
        End With

        ' This adapter is registered as "Enrollment" and runs procBabyPictureEnroll.
        With Me.DacEnrollment
            .SelectCommand = Me.EnrollSelect
        End With

        With Me.EnrollSelect
            .CommandText = "procBabyPictureEnroll"
            .CommandType = CommandType.StoredProcedure
            .Connection = Me.SqlConnection1
            .Parameters.Add(New System.Data.SqlClient.SqlParameter("@babyID", SqlDbType.UniqueIdentifier, 16))
        End With

        ' These are the keys through which the base class exposes the adapters. A caller asking
        ' for a section by name must use these exact strings, and a new section needs an adapter,
        ' a command and a key added here.
        m_Adapters.Add("BabyDetail", Me.DacBabyPictureBabyDetail)
        m_Adapters.Add("Letter", Me.DacBabyPictureLetter)
        m_Adapters.Add("HearingDisposition", Me.DacBabyPictureHearingDisposition)
        m_Adapters.Add("MCR", Me.DacBabyPictureMCR)
        m_Adapters.Add("DxTests", Me.DacBabyPictureDxTests)
        m_Adapters.Add("Audiogram", Me.DacBabyPictureAudiogram)
        m_Adapters.Add("Recommendation", Me.DacBabyPictureRecommendation)
        m_Adapters.Add("Amplification", Me.DacBabyPictureAmplification)
        m_Adapters.Add("Contacts", Me.DacBabyPictureContacts)
        m_Adapters.Add("RiskIndicator", Me.DacBabyPictureRiskIndicator)
        m_Adapters.Add("StateHistory", Me.DacBabyPictureStateHistory)
        m_Adapters.Add("Notes", Me.DacBabyPictureNotes)


        m_Adapters.Add("Enrollment", Me.DacEnrollment)


    End Sub

    ''' <summary>
    ''' Each field is created at its declaration so that the constructor body can configure it
    ''' directly without allocating it.
    ''' </summary>
    Private DacBabyPictureBabyDetail As New System.Data.SqlClient.SqlDataAdapter
    Private BabyDetailSelect As New System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' This private connection is used by all thirteen commands and gets its connection string from
    ''' the constructor's conn argument.
    ''' </summary>
    Private SqlConnection1 As New System.Data.SqlClient.SqlConnection
    Private DacBabyPictureLetter As New System.Data.SqlClient.SqlDataAdapter
    Private LetterSelect As New System.Data.SqlClient.SqlCommand
    Private DacBabyPictureHearingDisposition As New System.Data.SqlClient.SqlDataAdapter
    Private HearingDispositionSelect As New System.Data.SqlClient.SqlCommand
    Private DacBabyPictureMCR As New System.Data.SqlClient.SqlDataAdapter
    Private MCRSelect As New System.Data.SqlClient.SqlCommand
    Private DacBabyPictureDxTests As New System.Data.SqlClient.SqlDataAdapter
    Private DxTestsSelect As New System.Data.SqlClient.SqlCommand
    Private DacBabyPictureAudiogram As New System.Data.SqlClient.SqlDataAdapter
    Private AudiogramSelect As New System.Data.SqlClient.SqlCommand
    Private DacBabyPictureRecommendation As New System.Data.SqlClient.SqlDataAdapter
    Private RecommendationSelect As New System.Data.SqlClient.SqlCommand
    Private DacBabyPictureAmplification As New System.Data.SqlClient.SqlDataAdapter
    Private AmplificationSelect As New System.Data.SqlClient.SqlCommand
    Private DacBabyPictureContacts As New System.Data.SqlClient.SqlDataAdapter
    Private ContactsSelect As New System.Data.SqlClient.SqlCommand
    Private DacBabyPictureRiskIndicator As New System.Data.SqlClient.SqlDataAdapter
    Private RiskIndicatorSelect As New System.Data.SqlClient.SqlCommand
    Private DacBabyPictureStateHistory As New System.Data.SqlClient.SqlDataAdapter
    Private StateHistorySelect As New System.Data.SqlClient.SqlCommand
    Private DacBabyPictureNotes As New System.Data.SqlClient.SqlDataAdapter
    Private NotesSelect As New System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' The enrollment pair is named without the DacBabyPicture prefix but is wired and registered
    ''' in the same way as the others.
    ''' </summary>
    Private DacEnrollment As New System.Data.SqlClient.SqlDataAdapter
    Private EnrollSelect As New System.Data.SqlClient.SqlCommand


End Class
End Namespace
