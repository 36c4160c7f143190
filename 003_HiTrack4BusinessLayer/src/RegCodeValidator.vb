''' <summary>
''' Decides whether the license is current by comparing the 11-character code line stored in cp.ht4
''' under the given folder with a code built from the current month and year. LicenseExpired builds
''' that expected code into m_ExpireCode, reads the file and maps the result and the calendar month
''' to an ExpireState. Unless in passive mode, it raises PromptUserToEnterCode and then
''' EnterRegistrationRequest so the host can ask the user for a code. A matching entry is written
''' back into the file by WriteNewRegCode, replacing the old code line. RegisterCode and the prompts
''' compare against m_ExpireCode, so LicenseExpired must run before them.
''' </summary>
Public Class RegCodeValidator

    Public Enum ExpireState As Integer
        Expired = 1
        ExpireWarning = 2
        NoExpireNeeded = 3
        Blank = 4
    End Enum

    ''' <summary>
    ''' Month the license lapses in. The warning period is the month before it, and the expiry date
    ''' shown is the first day of this month in the current year.
    ''' </summary>
    Private Const MONTH_OF_EXPIRE As Integer = 4
    Public Const NO_OF_CODE_DIGITS As Integer = 10
    Private Const START_POS_FOR_CODE_PICKUP As Integer = 1

    ''' <summary>
    ''' Joined directly with the file names, so it must end with a path separator.
    ''' </summary>
    Private m_CPFileLocation As String
    Private m_CodeG As RegCodeGenerator
    ''' <summary>
    ''' Expected code for the current month and year. It is set only by LicenseExpired and compared
    ''' by DisableExpiration and RegisterCode.
    ''' </summary>
    Private m_ExpireCode As String

    ''' <summary>
    ''' Handlers fill code by reference. With no handler it stays empty and the entry does not
    ''' match.
    ''' </summary>
    Public Event EnterRegistrationRequest(ByRef code As String, ByVal Message As String)
    ''' <summary>
    ''' Handlers set WillEnterCode by reference. Callers start it at False, so with no handler no
    ''' code is requested.
    ''' </summary>
    Public Event PromptUserToEnterCode(ByRef WillEnterCode As Boolean, ByVal Message As String, ByVal ExpireDate As DateTime)

    Public Sub New(ByVal CPFileLocation As String)
        m_CPFileLocation = CPFileLocation
        m_CodeG = New RegCodeGenerator
    End Sub

    ''' <summary>
    ''' Returns the first line of exactly 11 characters, or an empty string if there is none; all
    ''' other lines are ignored. Opening the reader throws if cp.ht4 does not exist.
    ''' </summary>
    Private Function ReadRegCodeFromCPFile() As String
        Dim SR As System.IO.StreamReader = Nothing
        Dim line As String
        Dim line_num As Integer = 0
        SR = New System.IO.StreamReader(m_CPFileLocation & "cp.ht4")
        line = SR.ReadLine
        While Not (line Is Nothing)
            '-- Read code from the line that holds it (only one line should contain code)
            If Len(line) = 11 Then
                SR.Close()
                Return line
            End If
            line = SR.ReadLine()

        End While
        SR.Close()
        Return String.Empty
    End Function

    '-- Start Expire Code Checking Precosses --'
    Public Function LicenseExpired(ByRef message As String, ByVal passive_mode As Boolean) As ExpireState
        Dim CP As String = String.Empty
        message = String.Empty
        Dim rcg As New RegCodeGenerator
        ' Rebuilt on every call from the current month and year, so the stored code is always
        ' checked against today's expected value.
        m_ExpireCode = "4" & rcg.GenerateCode(CStr(Month(Now)), CStr(Year(Now)), MONTH_OF_EXPIRE, NO_OF_CODE_DIGITS, START_POS_FOR_CODE_PICKUP)

        '-- Read reg code from file --'
        CP = ReadRegCodeFromCPFile()

        ' No code line means demo mode. Interactive callers get a chance to register now;
        ' otherwise the result is Blank.
        If CP = String.Empty Then
            If Not passive_mode Then
                If DemoModePromptEnteredValidRegCode(message) Then
                    Return ExpireState.NoExpireNeeded
                End If
            End If
            Return ExpireState.Blank
        End If

        '-- If reg code matches current reg code skip all checking --'
        If CP = m_ExpireCode Then
            Return ExpireState.NoExpireNeeded
        End If

        '-- Get Expire Info --'
        Dim dteExpire As Date
        ' Always the first of MONTH_OF_EXPIRE in the current year, for example 1 April when the
        ' value is 4.
        dteExpire = DateSerial(Date.Now.Year, MONTH_OF_EXPIRE, 1)


        '-- Passive mode does not prompt for code entry or change message --'
        If Not passive_mode Then
            ' Any month outside the warning period gets the expired wording. For example, on 10
            ' March CheckForWarningPeriod is True, so blnExpired is False and the prompt says 22
            ' days remain; in May the expired text is used. A valid code entered here ends all
            ' checking.
            If PrepareCodePrompt(Not CheckForWarningPeriod, dteExpire, message) Then
                Return ExpireState.NoExpireNeeded
            End If
            If CheckForWarningPeriod() Then
                Return ExpireState.ExpireWarning
            Else
                Return ExpireState.Expired
            End If
        Else
            ' Gives the same state decision but raises no event, so message stays empty.
            If CheckForWarningPeriod() Then
                Return ExpireState.ExpireWarning
            Else
                Return ExpireState.Expired
            End If
        End If

    End Function

    Public Function LicenseExpired(ByRef message As String) As ExpireState
        ' Interactive form that may raise the prompt events.
        Return LicenseExpired(message, False)
    End Function
    ''' <summary>
    ''' Returns True only when the current month is the month before MONTH_OF_EXPIRE in the current
    ''' year, which is March when the value is 4.
    ''' </summary>
    Private Function CheckForWarningPeriod() As Boolean
        Dim currentMonth, currentYear As Integer
        Dim warningMonth, warningYear As Integer
        Dim previous As Boolean = False

        currentMonth = Month(Now)
        currentYear = Year(Now)

        If previous = True Then
            warningMonth = 12
            warningYear = currentYear - 1
        Else
            warningMonth = MONTH_OF_EXPIRE - 1 '3
            warningYear = currentYear
        End If

        If warningMonth = currentMonth And warningYear = currentYear Then
            Return True
        Else
            Return False
        End If
    End Function

    '-- Not Used --'
    Private Function GetExpireDay() As DateTime
        Dim currentMonth, currentYear As Integer
        Dim expireMonth, expireYear As Integer
        Dim previous As Boolean = False
        currentMonth = Month(Now)
        currentYear = Year(Now)

        If previous = True Then
            expireMonth = 12
            expireYear = currentYear - 1
        Else
            expireMonth = MONTH_OF_EXPIRE - 1
            expireYear = currentYear
        End If
    End Function


    '-- Used to display user clickable prompt --'
    Private Function PrepareCodePrompt(ByVal blnExpired As Boolean, ByVal dteExpire As Date, ByRef strInvalidCodeMessage As String) As Boolean
        '-- Two messages special for Expired licenses showing --'
        Dim strIncorrectCodeMessage As String
        Dim strCodeMessage As String
        Dim strEnterPromptMessage As String
        Dim blnWillEnterCode As Boolean


        ' Returns True only when the user chose to enter a code and it matched. Otherwise the
        ' message is set to the incorrect-code text if they tried, or to the plain reminder if
        ' they declined.
        If blnExpired Then
            strEnterPromptMessage = "Your HITRACK has expired." & vbCr & vbCr & _
                    "If you or your state purchased a yearly license" & vbCr & _
                    "and have not yet received the HITRACK update" & vbCr & _
                    "please call the HITRACK HelpDesk at 555-555-0100." & vbCr & vbCr & _
                    "If you or your state made a one-time purchase" & vbCr & _
                    "of HITRACK.  Please call the HITRACK HelpDesk" & vbCr & _
                    "at 555-555-0100 for your one time purchase code" & vbCr & _
                    "to continue use." & vbCr & vbCr & _
                    "Would you like to enter the code now?"

            strCodeMessage = "Without the correct code HITRACK will not" & vbCr & _
                    "allow full continued use.  Please call the HITRACK" & vbCr & _
                    "HelpDesk at 555-555-0100 for assistance."

        Else

            strEnterPromptMessage = "Your HITRACK license will expire in " & DateDiff("d", Today, dteExpire) & " days." & vbCr & _
                    "If you or your state purchased a yearly license" & vbCr & _
                    "you will automatically receive an update prior" & vbCr & _
                    "to the expiration date and no further action is" & vbCr & _
                    "required.  Click 'No' below to continue." & vbCr & vbCr & _
                    "If you or your state have made a one-time" & vbCr & _
                    "purchase of HITRACK.  Please call the HITRACK" & vbCr & _
                    "HelpDesk at 555-555-0100 for your one time" & vbCr & _
                    "purchase code to continue use." & vbCr & vbCr & _
                    "Would you like to enter the code now?"

            strCodeMessage = "Without the correct code HITRACK will only allow" & vbCr & _
                    DateDiff("d", Today, dteExpire) & " more days of fully functional use!  Please call the" & vbCr & _
                    "HITRACK HelpDesk at 555-555-0100 for assistance."
        End If

        strIncorrectCodeMessage = "The code you have entered is incorrect." & vbCr & vbCr & strCodeMessage

        blnWillEnterCode = False
        ' The handler gets the expiry date so it can show it alongside the message.
        RaiseEvent PromptUserToEnterCode(blnWillEnterCode, strEnterPromptMessage, dteExpire)

        If (blnWillEnterCode) Then
            If DisableExpiration() Then
                Return True
            End If
            strInvalidCodeMessage = strIncorrectCodeMessage
            Return False
        End If
        '-- User has indicated they will not enter a valid code at this time, so set message for cases in which
        '-- main method NOT getting called in passive mode.
        strInvalidCodeMessage = strCodeMessage
        Return False
    End Function

    '-- Used to first enter ever code --'
    Private Function DemoModePromptEnteredValidRegCode(ByRef strInvalidCodeMessage As String) As Boolean

        Dim strPromptMessage As String = ""
        strPromptMessage = "Thank you for evaluating HITRACK." & vbCr & vbCr & _
                "Please call the HITRACK HelpDesk at 555-555-0100." & vbCr & _
                "for purchase information." & vbCr & vbCr & _
                vbCr & _
                "If you already have purchased HITRACK" & vbCr & _
                "you may enter your registration code now." & vbCr & vbCr & _
                vbCr & _
                "Would you like to enter the code now?"

        ' Follows the same flow as PrepareCodePrompt but for a missing code. If the user declines,
        ' the message is left empty.
        Dim blnWillEnterCode As Boolean = False
        RaiseEvent PromptUserToEnterCode(blnWillEnterCode, strPromptMessage, #1/1/1900#)
        If (blnWillEnterCode) Then
            If DisableExpiration() Then
                Return True
            End If

            '--"Invalid message" --'
            strInvalidCodeMessage = "The code you have entered is incorrect."
            Return False
        End If

        strInvalidCodeMessage = "" '-- Demo Message --'
        Return False
    End Function

    '-- Check valid reg code for reg code file --'
    Private Function DisableExpiration() As Boolean
        ' Asks the host for a code. If it equals m_ExpireCode, the code is stored so that later
        ' reads of the file match.
        Dim strCodeToExamine As String = String.Empty
        RaiseEvent EnterRegistrationRequest(strCodeToExamine, "Please enter the 11 digit code you received " & vbCr & "from the HITRACK HelpDesk.")
        If strCodeToExamine = m_ExpireCode Then
            WriteNewRegCode()
            Return True
        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' Registers a code the caller collected itself, without raising events. It still depends on
    ''' LicenseExpired having set m_ExpireCode.
    ''' </summary>
    Public Function RegisterCode(ByVal code As String) As Boolean
        If code = m_ExpireCode Then
            WriteNewRegCode()
            Return True
        Else
            Return False
        End If
    End Function
    '-- Validity of code check --'
    Private Sub WriteNewRegCode()
        '-- Writes the proper 11 digit code to file trying not to mess up previously written expire codes
        Dim SR As New System.IO.StreamReader(m_CPFileLocation & "cp.ht4")
        ' Rewrites cp.ht4 through temp.cp4. Each 11-character line becomes the current code and
        ' all other lines are kept in order; if no such line existed, the code is appended at the
        ' end.
        Dim SW As New System.IO.StreamWriter(m_CPFileLocation & "temp.cp4", False)
        Dim line As String
        Dim needs_to_write_code As Boolean = False
        line = SR.ReadLine()
        While Not (line Is Nothing)
            If Not (line.Length = 11) Then
                SW.WriteLine(line)
            Else
                needs_to_write_code = True
                SW.WriteLine(m_ExpireCode)
            End If
            line = SR.ReadLine
        End While
        If Not needs_to_write_code Then
            SW.WriteLine(m_ExpireCode)
        End If
        ' Both streams must be closed before the delete and copy below, because the files are
        ' still open until then.
        SR.Close()
        SW.Close()
        ' cp.ht4 already exists here, since the reader above opened it. Deleting it and copying
        ' the temporary file over it swaps in the rewritten content.
        System.IO.File.Delete(m_CPFileLocation & "cp.ht4")
        System.IO.File.Copy(m_CPFileLocation & "temp.cp4", m_CPFileLocation & "cp.ht4")
        System.IO.File.Delete(m_CPFileLocation & "temp.cp4")
    End Sub

End Class
