''' <summary>
''' One parameter: its code, name, task and value, with the value kept as text.
''' </summary>
Public Class Setting

    Private m_gidParamCode As Guid
    Private m_strParamName As String
    Private m_strParamTask As String
    Private m_strValue As String

    ''' <summary>
    ''' Leaves ParameterCode as Guid.Empty and the name, task and value strings as Nothing until
    ''' their properties are set.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Stores the arguments as given, with no validation. The value stays text, so callers convert
    ''' it themselves.
    ''' </summary>
    Public Sub New(ByVal code As Guid, ByVal name As String, ByVal task As String, ByVal value As String)
        m_gidParamCode = code
        m_strParamName = name
        m_strParamTask = task
        m_strValue = value
    End Sub

    Public Property ParameterCode() As Guid
        Get
            Return m_gidParamCode
        End Get

        Set(ByVal Value As Guid)
            m_gidParamCode = Value
        End Set

    End Property
    ''' <summary>
    ''' SettingCollection.IndexOf and Remove(String) search by Name. Renaming a Setting after it is
    ''' added changes which entry those calls find.
    ''' </summary>
    Public Property Name() As String
        Get
            Return m_strParamName
        End Get

        Set(ByVal Value As String)
            m_strParamName = Value
        End Set

    End Property
    Public Property ParameterTask() As String
        Get
            Return m_strParamTask
        End Get

        Set(ByVal Value As String)
            m_strParamTask = Value
        End Set

    End Property
    ''' <summary>
    ''' Returns the stored text unchanged. A Nothing value stays Nothing rather than becoming an
    ''' empty string.
    ''' </summary>
    Public Property Value() As String
        Get
            Return m_strValue
        End Get

        Set(ByVal Value As String)
            m_strValue = Value
        End Set

    End Property

End Class
