' Defines the application's exception types: HiTrackException derives from Exception and adds a
' settable Name, and every other class here derives from it. Each constructor passes either a
' fixed default message or the caller's text to the base constructor, then stamps Name with a
' fixed tag, so a handler can branch on Name or on the type. DBConcurrencyException also collects
' parsed error records through repeated AddError calls and renders them with ErrorsAsMessage.
' MissingLetterTemplatesException carries a LanguageCodes collection that callers fill after
' construction.
Namespace Exceptions
    Public Class HiTrackException
        Inherits Exception

        ''' <summary>
        ''' Backing field for Name; it stays Nothing until a constructor assigns it.
        ''' </summary>
        Private m_name As String
        Public Property Name() As String
            Get
                Return m_name
            End Get
            Set(ByVal value As String)
                m_name = value
            End Set
        End Property

        Public Sub New()
            MyBase.New("Base HiTrackException.")
            ' The base constructor call must come first in a VB constructor, so Name is assigned
            ' afterwards; a subclass constructor runs its own assignment after this one, replacing
            ' "Base" with its tag.
            Name = "Base"
        End Sub

        Public Sub New(ByVal Message As String)
            MyBase.New(Message)
            Name = "Base"
        End Sub

    End Class


    ''' <summary>
    ''' Inside this namespace, an unqualified DataException resolves to this class rather than
    ''' System.Data.DataException.
    ''' </summary>
    Public Class DataException
        Inherits HiTrackException

        Public Sub New()
            MyBase.New("There is data inconsistency.")
            Name = "DataException"
        End Sub

        Public Sub New(ByVal Message As String)
            MyBase.New(Message)
            Name = "DataException"
        End Sub

    End Class

    Public Class DuplicateEntryException
        Inherits HiTrackException

        Public Sub New()
            MyBase.New("There is already an entry for this item.")
            Name = "DuplicateEntryException"
        End Sub

        Public Sub New(ByVal Message As String)
            MyBase.New(Message)
            Name = "DuplicateEntryException"
        End Sub

    End Class

    Public Class NoLetterRecipientException
        Inherits HiTrackException

        Public Sub New()
            MyBase.New("There is no recipient for this letter.")
            Name = "NoLetterRecipientException"
        End Sub

        Public Sub New(BabyId As Guid, LetterID As Guid)
            ' Both Guids are formatted with ToString and wrapped in braces, so the message names
            ' the exact baby and letter.
            MyBase.New("There is not a Recipient for Baby = {" & BabyId.ToString & "} Letter = {" & LetterID.ToString & "}")
            Name = "NoLetterRecipientException"
        End Sub

        Public Sub New(ByVal Message As String)
            MyBase.New(Message)
            Name = "NoLetterRecipientException"
        End Sub

    End Class

    Public Class MissingLetterTemplatesException
        Inherits HiTrackException

        ''' <summary>
        ''' VB Collection, 1-based and created empty for each instance; none of the constructors
        ''' adds to it.
        ''' </summary>
        Public LanguageCodes As New Collection

        Public Sub New()
            MyBase.New("There are missing letter templates.")
            Name = "MissingLetterTemplatesException"
        End Sub

        Public Sub New(ByVal Message As String)
            MyBase.New(Message)
            Name = "MissingLetterTemplatesException"
        End Sub

        Public Sub New(LetterID As Guid)
            MyBase.New("The letter {" & LetterID.ToString & "} is missing some needed templates.")
            Name = "MissingLetterTemplatesException"
        End Sub

    End Class

    ''' <summary>
    ''' VB names are case-insensitive, so inside this namespace SQLException resolves here and not
    ''' to SqlClient's SqlException.
    ''' </summary>
    Public Class SQLException
        Inherits HiTrackException

        Public Sub New()
            MyBase.New("SQL Exception.")
            Name = "SQLException"
        End Sub

        Public Sub New(ByVal Message As String)
            MyBase.New(Message)
            Name = "SQLException"
        End Sub

    End Class

    ''' <summary>
    ''' Inside this namespace, this class hides System.Data.DBConcurrencyException for unqualified
    ''' references.
    ''' </summary>
    Public Class DBConcurrencyException
        Inherits HiTrackException

        'Error information structure
        Structure DBConncurrentError
            ''' <summary>
            ''' All three fields are strings and start as Nothing; AddError fills only those it
            ''' manages to parse.
            ''' </summary>
            Dim RowID As String
            Dim ChangeDate As String
            Dim TableName As String
        End Structure

        ''' <summary>
        ''' Holds DBConncurrentError values boxed as Object, indexed from 1; Errors hands out this
        ''' same instance, so callers that change it change this exception's contents.
        ''' </summary>
        Private mErrorCol As New Collection  'Error collection

        Public ReadOnly Property Errors() As Collection
            Get
                Errors = mErrorCol
            End Get
        End Property

        Public ReadOnly Property ErrorsAsMessage() As String
            Get
                ' Builds a fixed header, then one line per stored error, using late-bound member
                ' access on the boxed structures. Fields that are still Nothing concatenate as
                ' empty text, so one record with TableName "Baby", no date and RowID "42" yields
                ' "Table:Baby Time: ID:42" followed by a carriage return (Chr(13)) with no line
                ' feed.
                Dim str As String = "HiTrack was unable to complete this operation." & Environment.NewLine & " This usually occurs when another user has made changes to the data while you were working on it." & Environment.NewLine & "The view will be refreshed when you click OK. " & Environment.NewLine & "Error details: " & Environment.NewLine
                Dim i As Int16
                For i = 1 To mErrorCol.Count
                    str = str & "Table:" & mErrorCol(i).tablename
                    str = str & " Time:" & mErrorCol(i).changedate
                    str = str & " ID:" & mErrorCol(i).rowid & Chr(13)
                Next
                Return str
            End Get
        End Property

        ''' <summary>
        ''' Starts with an empty error collection; callers are expected to call AddError once per
        ''' failed row before throwing.
        ''' </summary>
        Public Sub New()
            MyBase.New("DB Concurrency exception.")
            Name = "DBConcurrencyException"
        End Sub

        ''' <summary>
        ''' Extracts table, change time and row id from tag-delimited text in a database error
        ''' message and appends one record per call.
        ''' </summary>
        Public Sub AddError(ByVal strExceptionMessage As String)
            Dim ErrorInfo As DBConncurrentError
            Dim astrTempString As String
            Dim i As Int16
            ErrorInfo = New DBConncurrentError
            Try
                ' Messages of 40 characters or fewer skip parsing entirely, and the record is
                ' still added with every field Nothing.
                If Len(strExceptionMessage) > 40 Then
                    'Table name of failed record
                    astrTempString = Mid$(strExceptionMessage, (InStr(strExceptionMessage, "<HTobject_name>", CompareMethod.Text) + 15))
                    ' Example: text "<HTobject_name>Baby</HTobject_name>" — skipping the
                    ' 15-character start tag leaves "Baby</HTobject_name>", the end tag is found
                    ' at position 5, so i is 4 and Mid takes "Baby". If the start tag is missing,
                    ' InStr returns 0 and extraction starts at character 15 of the whole message.
                    i = (InStr(astrTempString, "</HTobject_name>", CompareMethod.Text) - 1)
                    ErrorInfo.TableName = Mid$(astrTempString, 1, i)
                    'Date of failed record
                    astrTempString = Mid$(strExceptionMessage, (InStr(strExceptionMessage, "<HTchange_datetime>", CompareMethod.Text) + 19))
                    ' The start tag is 19 characters long. If the end tag is missing, i becomes -1
                    ' and Mid throws; the empty Catch swallows the exception, leaving this and
                    ' later fields unset.
                    i = (InStr(astrTempString, "</HTchange_datetime>", CompareMethod.Text) - 1)
                    ' A value that IsDate rejects is dropped, so ChangeDate stays Nothing and
                    ' prints as empty.
                    If IsDate(Mid$(astrTempString, 1, i)) Then ErrorInfo.ChangeDate = Mid$(astrTempString, 1, i)
                    'Row ID of failed record
                    astrTempString = Mid$(strExceptionMessage, (InStr(strExceptionMessage, "<HTrow>", CompareMethod.Text) + 7))
                    ' The row tag is 7 characters long; an empty tag pair gives i = 0 and an empty
                    ' RowID.
                    i = (InStr(astrTempString, "</HTrow>", CompareMethod.Text) - 1)
                    ErrorInfo.RowID = Mid$(astrTempString, 1, i)
                End If
            Catch
            End Try
            ' Runs whether or not parsing succeeded, so the collection's Count equals the number
            ' of AddError calls.
            mErrorCol.Add(ErrorInfo)
        End Sub

        ''' <summary>
        ''' Creates no error records; ErrorsAsMessage then returns only the header text.
        ''' </summary>
        Public Sub New(ByVal Message As String)
            MyBase.New(Message)
            Name = "DBConcurrencyException"
        End Sub

    End Class

    Public Class DBNonExistantRowException
        Inherits HiTrackException

        Public Sub New()
            MyBase.New("DB Non Existant Row exception.")
            Name = "DBNonExistantRowException"
        End Sub

        Public Sub New(ByVal Message As String)
            MyBase.New(Message)
            Name = "DBNonExistantRowException"
        End Sub

    End Class
    ''' <summary>
    ''' Inside this namespace, an unqualified InvalidCastException means this class, not
    ''' System.InvalidCastException, so a Catch written there will not catch the framework
    ''' exception.
    ''' </summary>
    Public Class InvalidCastException
        Inherits HiTrackException

        Public Sub New()
            MyBase.New("Invalid Cast.")
            Name = "InvalidCastException"
        End Sub

        Public Sub New(ByVal Message As String)
            MyBase.New(Message)
            Name = "InvalidCastException"
        End Sub

    End Class
    Public Class TableDoesNotExistException
        Inherits HiTrackException

        Public Sub New()
            MyBase.New("The table does not exist.")
            Name = "TableDoesNotExistException"
        End Sub

        Public Sub New(ByVal Message As String)
            MyBase.New(Message)
            Name = "TableDoesNotExistException"
        End Sub

    End Class
    Public Class FieldValidationFailureException
        Inherits HiTrackException

        Public Sub New()
            MyBase.New("One or more fields are not valid.")
            Name = "FieldValidationFailureException"
        End Sub

        Public Sub New(ByVal Message As String)
            MyBase.New(Message)
            Name = "FieldValidationFailureException"
        End Sub
    End Class
    Public Class IllegalParameterException
        Inherits HiTrackException

        Public Sub New()
            MyBase.New("One or parameters are not valid.")
            Name = "IllegalParameterException"
        End Sub

        Public Sub New(ByVal Message As String)
            MyBase.New(Message)
            Name = "IllegalParameterException"
        End Sub
    End Class
    Public Class UserDoesNotExist
        Inherits HiTrackException

        Public Sub New()
            MyBase.New("The user does not exist.")
            Name = "UserDoesNotExist"
        End Sub

        Public Sub New(ByVal Message As String)
            MyBase.New(Message)
            Name = "UserDoesNotExist"
        End Sub
    End Class
    Public Class UserGroupDoesNotExist
        Inherits HiTrackException

        Public Sub New()
            MyBase.New("The user group does not exist.")
            Name = "UserGroupDoesNotExist"
        End Sub

        Public Sub New(ByVal Message As String)
            MyBase.New(Message)
            Name = "UserGroupDoesNotExist"
        End Sub
    End Class
    Public Class FacilityGroupDoesNotExist
        Inherits HiTrackException

        Public Sub New()
            MyBase.New("The facility group does not exist.")
            Name = "FacilityGroupDoesNotExist"
        End Sub

        Public Sub New(ByVal Message As String)
            MyBase.New(Message)
            Name = "FacilityGroupDoesNotExist"
        End Sub
    End Class
    Public Class PasswordDoesNotMatch
        Inherits HiTrackException

        Public Sub New()
            MyBase.New("The Password does not match.")
            Name = "PasswordDoesNotMatch"
        End Sub

        Public Sub New(ByVal Message As String)
            MyBase.New(Message)
            Name = "PasswordDoesNotMatch"
        End Sub

    End Class
    Public Class EquipMergeException
        Inherits HiTrackException

        ''' <summary>
        ''' Has no parameterless constructor, so every throw must supply a description of the merge
        ''' problem.
        ''' </summary>
        Public Sub New(ByVal strMergeProblemMessage As String)
            MyBase.New(strMergeProblemMessage)
            Name = "EquipMergeException"
        End Sub

    End Class

    Public Class EquipMergeTempDataExists
        Inherits HiTrackException

        Public Sub New()
            MyBase.New("Temporary merge records exist")
            Name = "EquipMergeException"
        End Sub
    End Class

    ''' <summary>
    ''' Has only the default constructor; its message is always "Query Too Complex".
    ''' </summary>
    Public Class QueryTooComplex
        Inherits HiTrackException

        Public Sub New()
            MyBase.New("Query Too Complex")
            Name = "QueryTooComplex"
        End Sub

    End Class

    Public Class EditAmplificationException
        Inherits HiTrackException

        Public Sub New()
            MyBase.New("The Amplification record could not be edit")
            Name = "EditAmplificationException"
        End Sub

        Public Sub New(ByVal Message As String)
            MyBase.New(Message)
            Name = "EditAmplificationException"
        End Sub

    End Class

    Public Class LetterGeneratorParameterException
        Inherits HiTrackException

        Public Sub New()
            MyBase.New("One or parameters are not valid.")
            Name = "LetterGeneratorParameterException"
        End Sub

        Public Sub New(ByVal Message As String)
            MyBase.New(Message)
            Name = "LetterGeneratorParameterException"
        End Sub
    End Class

    Public Class GeneratedFacilityException
        Inherits HiTrackException

        Public Sub New()
            ' The default text is a user-facing instruction, naming the Advanced Tools step needed
            ' before the operation can proceed.
            MyBase.New("Generated Facilities Exist.  To continue, please use Advanced Tools to correct generated Facility placeholders.")
            Name = "GeneratedFacilityException"
        End Sub

        Public Sub New(ByVal Message As String)
            MyBase.New(Message)
            Name = "GeneratedFacilityException"
        End Sub
    End Class

End Namespace
