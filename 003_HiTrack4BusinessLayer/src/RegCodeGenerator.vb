''' <summary>
''' Generates registration codes, given a month and year.
''' </summary>
Public Class RegCodeGenerator

    Private currentYear As Short

    ''Generates a numCodeDigits-digit code, given a month and year.
    ''Specification for txtY is a 4-digit year, or anything that evaluates to zero via Val() -- like an empty string.
    ''A month above 12 results in an exception being thrown.
    ''If txtY evaluates to zero, the current month and year are used.
    Public Function GenerateCode(ByVal txtM As String, ByVal txtY As String, ByVal expMonth As Short, ByVal numCodeDigits As Short, ByVal posCodePickup As Short) As String

        '
        ' declare local variables
        '
        Dim currentMonth As Short, inputMonth As Short, inputYear As Short

        inputMonth = Val(txtM)
        inputYear = Val(txtY)

        If inputYear > 0 Then
            currentYear = inputYear
            currentMonth = inputMonth
        Else
            currentYear = Year(Now)
            currentMonth = Month(Now)
        End If

        If currentMonth > 12 Then
            Throw New Exceptions.IllegalParameterException("Invalid month parameter value")
        End If

        '
        ' increment current year if current code expires
        '
        If currentMonth >= expMonth - 1 Then
            currentYear = currentYear + 1
        End If

        Return fnPickupCode(fnShiftStr(fnReverseStr(fnRearrangeChar(fnCreateInitialStr)), numCodeDigits), posCodePickup, numCodeDigits)
    End Function

    '
    ' general method to create initial string
    '
    Private Function fnCreateInitialStr() As String
        '
        ' declare local variables
        '
        Dim curCharPointer As Short, curCharVal As Short
        Dim initialStr As String, OE As Short

        initialStr = ""

        OE = fnSumOfDigits(currentYear) Mod 2
        For curCharPointer = 0 To 1
            Select Case OE
                Case 0
                    '
                    ' congruent, build numeric characters first
                    '
                    curCharVal = AscW("0")
                    Do Until curCharVal > AscW("9")
                        initialStr = initialStr & Chr(curCharVal)
                        curCharVal = curCharVal + 1
                    Loop
                    '
                    ' then build alphabets
                    '
                    OE = 1
                Case 1
                    '
                    ' incongruent, build alphabets first
                    '
                    curCharVal = AscW("A")
                    Do Until curCharVal > AscW("Z")
                        initialStr = initialStr & Chr(curCharVal)
                        curCharVal = curCharVal + 1
                    Loop
                    '
                    ' then build numeric characters
                    '
                    OE = 0
            End Select
        Next

        Return initialStr
    End Function

    '
    ' sum of digits of an integer
    '
    Private Function fnSumOfDigits(ByVal n As Short) As Integer
        '
        ' declare local variables
        '
        Dim tmp As Short, digitSum As Integer

        digitSum = 0
        tmp = n
        Do While tmp > 0
            digitSum = digitSum + (tmp Mod 10)
            tmp = (tmp - (tmp Mod 10)) / 10
        Loop

        Return digitSum
    End Function

    '
    ' product of digits of an integer
    '
    Private Function fnProductOfDigits(ByVal n As Short) As Integer
        '
        ' declare local variables
        '
        Dim digitProduct As Integer, tmp As Short, i As Short

        digitProduct = 1
        tmp = n
        i = 1
        Do While tmp > 0
            If tmp Mod 10 <> 0 Then
                digitProduct = digitProduct * (tmp Mod 10) + i
                tmp = (tmp - (tmp Mod 10)) / 10
            Else
                tmp = tmp \ 10
            End If
            i = i + 1
        Loop

        Return digitProduct
    End Function

    '
    ' rearrange characters in string
    '
    Private Function fnRearrangeChar(ByVal str_Renamed As String) As String
        '
        ' declare local variables
        '
        Dim i As Object, j As Object, startPointer As Short, arrTmp As Object
        Dim tmpSum As Short, tmpCharStr As String, s_test As String

        s_test = str_Renamed

        tmpCharStr = ""
        tmpSum = fnSumOfDigits(currentYear)
        startPointer = tmpSum
        For i = 1 To Len(str_Renamed)
            tmpCharStr = tmpCharStr & Mid(s_test, startPointer, 1)
            arrTmp = Split(s_test, Mid(s_test, startPointer, 1))
            s_test = ""
            For j = LBound(arrTmp) To UBound(arrTmp)
                s_test = s_test + arrTmp(j)
            Next j
            startPointer = startPointer + tmpSum
            If Len(s_test) <> 0 Then

                If startPointer > Len(s_test) Then

                    Do Until startPointer <= Len(s_test)
                        startPointer = startPointer - Len(s_test)
                    Loop
                End If
            End If
        Next

        Return tmpCharStr
    End Function

    '
    ' reverse a string
    '
    Private Function fnReverseStr(ByVal str_Renamed As String) As String
        If (fnSumOfDigits(currentYear) Mod 2) = 0 Then
            Return StrReverse(str_Renamed)
        Else
            Return str_Renamed
        End If
    End Function

    '
    ' shift the content of a string
    '
    Private Function fnShiftStr(ByVal str_Renamed As String, ByVal numDigits As Short) As String
        '
        ' declare local variables
        '
        Dim j As Short, shift As Short, c As Short, tmpStr As String

        tmpStr = ""
        shift = fnProductOfDigits(currentYear) Mod numDigits
        For j = 1 To Len(str_Renamed)
            c = fnAdjustPointer(Asc(Mid(str_Renamed, j, 1)) + shift, shift)
            tmpStr = tmpStr & Chr(c)
        Next

        Return tmpStr
    End Function

    '
    ' adjust position of pointer to desirable characters
    '
    Private Function fnAdjustPointer(ByVal p As Short, ByVal shift As Short) As Short
        '
        ' declare local variables
        '
        Dim c As Short

        If p - shift > AscW("@") Then
            '
            ' the A-Z sequence
            '
            If p > AscW("Z") Then
                c = AscW("@") + (p - AscW("Z"))
            Else
                c = p
            End If

        ElseIf p - shift > AscW("/") Then
            '
            ' the 0-9 sequence
            '
            If p > AscW("9") Then
                c = AscW("/") + (p - AscW("9"))
            Else
                c = p
            End If
        End If

        Return CShort(c)
    End Function

    '
    ' pick up the characters needed
    '
    Private Function fnPickupCode(ByVal str_Renamed As String, ByVal start As Short, ByVal numDigits As Short) As String
        Return Mid(str_Renamed, start, numDigits)
    End Function
End Class
