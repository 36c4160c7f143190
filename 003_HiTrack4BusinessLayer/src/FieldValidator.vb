' Works out which required fields apply to a task area for a site, facility, group and user, from
' the task settings held by a shared Settings object, and returns their names as one
' pipe-separated string. checkRequiredFields narrows the list to fields missing from the caller's
' values, while AllRequiredFields returns every required name.
Imports HiTrack_4.BusinessLayer.DataAccess

Public Class FieldValidator
#Region "Types"
    Public Enum TypeOfRequiredFields
        AllRequiredFields
        FieldsNotEnteredByUser
    End Enum
#End Region
#Region "Objects"
    Private _settings As Settings
#End Region
#Region "Constructors"
    ''' <summary>
    ''' The connection string is not kept; a null Settings is rejected here, but ReLoadSettings
    ''' takes any reference unchecked.
    ''' </summary>
    Public Sub New(ByVal cnnStr As String, ByRef settings As Settings)
        If settings Is Nothing Then Throw New Exceptions.IllegalParameterException("Settings Reference cannot be null!")
        _settings = settings
    End Sub

    Public ReadOnly Property Settings() As Settings
        Get
            Return _settings
        End Get
    End Property
    Public Sub ReLoadSettings(ByRef settings As Settings)
        _settings = settings
    End Sub
#End Region
#Region "Methods"
    Public Function checkRequiredFields(ByVal taskArea As String, ByVal siteId As Guid, ByVal facilityId As Guid, ByVal groupId As Guid, ByVal userId As Guid, ByVal flds As Hashtable) As String
        Return getRequiredFields(taskArea, siteId, facilityId, groupId, userId, flds, TypeOfRequiredFields.FieldsNotEnteredByUser)
    End Function

    Public Function getRequiredFields(ByVal taskArea As String, ByVal siteId As Guid, ByVal facilityId As Guid, ByVal groupId As Guid, ByVal userId As Guid, ByVal flds As Hashtable, ByVal typeOfFields As TypeOfRequiredFields) As String

        Dim settingsDS As SettingsDataSet
        Dim niceParameterDT As DataTable
        Dim niceParameterRows As DsSettings.NiceParametersRow()

        Dim i As Integer
        Dim maxRow As Integer

        Dim strMessage As String
        Dim paramName As String

        strMessage = ""

        settingsDS = _settings.RequestTaskSettings(taskArea, siteId, facilityId, groupId, userId, True)

        ' A missing settings set gives an empty result, the same as nothing being required.
        If IsNothing(settingsDS) Then
            strMessage = ""
        Else

            niceParameterRows = settingsDS.Tables("NiceParameters").Select("UIentry_type = 'R' and NiceValue = 'Y'")
            maxRow = niceParameterRows.Length - 1

            niceParameterDT = settingsDS.Tables("NiceParameter")

            For i = 0 To maxRow

                If typeOfFields = TypeOfRequiredFields.FieldsNotEnteredByUser Then
                    If Not niceParameterRows(i).IsNiceValueNull AndAlso niceParameterRows(i).NiceValue = "Y" Then
                        ' Spaces become underscores to match the keys in flds, e.g. "Birth Weight"
                        ' is looked up as "Birth_Weight".
                        paramName = niceParameterRows(i).nice_param_name.Replace(" ", "_")
                        ' A field counts as entered only when its key exists and its text is
                        ' neither empty nor the empty Guid.
                        If flds.Contains(paramName) AndAlso flds(paramName).ToString <> "" AndAlso flds(paramName).ToString <> Guid.Empty.ToString Then
                        Else
                            strMessage += paramName + "|"
                        End If
                    End If
                ElseIf typeOfFields = TypeOfRequiredFields.AllRequiredFields Then
                    strMessage += niceParameterRows(i).nice_param_name.Replace(" ", "_") + "|"
                End If
            Next

            ' Drops the trailing separator, so missing A and B give "A|B".
            strMessage = strMessage.TrimEnd("|"c)

            niceParameterDT = Nothing
        End If

        Return strMessage

    End Function
#End Region
End Class
