''' <summary>
''' Pairs a tracking-status Guid code with a description. Assigning TrackingStatusCode fills in the
''' description for six fixed codes. The two-argument constructor and StatusDescription set the text
''' directly.
''' </summary>
Public Class TrackingStatusContext

    Private m_gidcode As Guid
    Private m_strDescription As String

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Assigns the fields directly, bypassing the code lookup, so the given name is kept even for
    ''' one of the fixed codes.
    ''' </summary>
    Public Sub New(ByVal name As String, ByVal statuscode As Guid)
        m_strDescription = name
        m_gidcode = statuscode
    End Sub


    Public Property TrackingStatusCode() As Guid
        Get
            Return m_gidcode
        End Get

        Set(ByVal Value As Guid)
            ' Only an exact match with one of the six Guids below overwrites the description. Any
            ' other code, Guid.Empty included, keeps the previous text.
            m_gidcode = Value
            ' THIS IS A PROPERTY THAT CAN BE SET FROM SQL DB BECAUSE IT IS A CODE_TABLE BUT THE DESCRIPTION CAN 
            ' CHANGE. SO, BECAUSE SECONDARY CLASSIFICATES ARE COMPLICATED, LET'S USE "CASES"
            If Value = New Guid("AD105D1A-B10F-ACE0-0000-000000000006") Then
                Me.m_strDescription = "Complete"
            End If
            If Value = New Guid("AD105D1A-B10F-ACE0-0000-000000000004") Then
                Me.m_strDescription = "Deceased"
            End If
            If Value = New Guid("AD105D1A-B10F-ACE0-0000-000000000001") Then
                Me.m_strDescription = "In Progress"
            End If

            If Value = New Guid("AD105D1A-B10F-ACE0-0000-000000000005") Then
                Me.m_strDescription = "Discontinued"
            End If
            If Value = New Guid("AD105D1A-B10F-ACE0-0000-000000000002") Then
                Me.m_strDescription = "Refused"
            End If
            If Value = New Guid("AD105D1A-B10F-ACE0-0000-000000000003") Then
                Me.m_strDescription = "Transferred Out"
            End If

        End Set

    End Property

    ''' <summary>
    ''' Setting this after TrackingStatusCode overrides the text the code lookup filled in.
    ''' </summary>
    Public Property StatusDescription() As String

        Get
            Return m_strDescription
        End Get

        Set(ByVal Value As String)
            m_strDescription = Value
        End Set

    End Property

End Class
