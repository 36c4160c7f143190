''' <summary>
''' Stores a month, day and year as separate Short fields and checks them at two levels. The
''' defaults of 1/1/1900 are what IsEmpty treats as empty. Those defaults fail both checks and the
''' constructor, because each requires a year above 1900 and below 3000. CheckFullDate requires a
''' real calendar date, while CheckFuzzyDate only range-checks month and year. GetFullDate turns the
''' fields into a Date, falling back to 1900-01-01.
''' </summary>
Public Class HTDate1


    Private mintMonth As Short = 1
    Private mintDay As Short = 1
    Private mintYear As Short = 1900

    Public Sub New()

    End Sub

    ''' <summary>
    ''' The range test keeps out-of-range parts from reaching the fields. CheckFullDate then catches
    ''' days a month lacks: for example, 4/31/2005 passes the range test but throws here.
    ''' </summary>
    Public Sub New(ByVal intMonth As Short, ByVal intDay As Short, ByVal intYear As Short)
        If intDay > 0 And intDay < 32 _
        And intMonth > 0 And intMonth < 13 _
        And intYear > 1900 And intYear < 3000 Then

            mintMonth = intMonth
            mintDay = intDay
            mintYear = intYear
            If CheckFullDate() = False Then
                Throw New Exception("Invalid date passed to HTDate.New")
            End If
        Else
            Throw New Exception("Invalid date passed to HTDate.New")
        End If
    End Sub

    Public Function IsEmpty() As Boolean
        If mintMonth = 1 And mintDay = 1 And mintYear = 1900 Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function CheckFullDate() As Boolean

        If mintDay > 0 And mintDay < 32 _
        And mintMonth > 0 And mintMonth < 13 _
        And mintYear > 1900 And mintYear < 3000 Then
            Try
                Dim SerialDate As Date = DateSerial(mintYear, mintMonth, mintDay)
                ' DateSerial rolls extra days into the next month, so 2/30/2001 becomes 3/2/2001;
                ' the Day mismatch (2 against 30) is what rejects it.
                If SerialDate.Day <> mintDay Then Return False

                Return True
            Catch ex As Exception
                Return False
            End Try
        Else
            Return False
        End If


    End Function

    Public Sub SetFullDate(ByVal value As Date)
        mintDay = value.Day
        mintMonth = value.Month
        mintYear = value.Year
    End Sub

    Public Function GetFullDate() As Date
        Try
            Return DateSerial(mintYear, mintMonth, mintDay)
        Catch ex As Exception
            ' The fallback equals the empty defaults, so IsEmpty-style checks on the result see
            ' 1/1/1900.
            Return New Date(1900, 1, 1)
        End Try
    End Function

    Public Function CheckFuzzyDate() As Boolean

        If mintMonth > 0 And mintMonth < 13 _
         And mintYear > 1900 And mintYear < 3000 Then
            Try
                ' Only month and year are range-checked; the day goes through DateSerial in the
                ' year 2000, but the result is never compared.
                Dim SerialDate As Date = DateSerial(2000, mintMonth, mintDay)

                Return True
            Catch ex As Exception
                Return False
            End Try
        Else
            Return False
        End If
    End Function

    Public Property Day() As Short
        Get
            Day = mintDay
        End Get

        Set(ByVal Value As Short)
            mintDay = Value
        End Set

    End Property

    Public Property Month() As Short
        Get
            Month = mintMonth
        End Get

        Set(ByVal Value As Short)
            mintMonth = Value
        End Set

    End Property

    Public Property Year() As Short
        Get
            Year = mintYear
        End Get

        Set(ByVal Value As Short)
            mintYear = Value
        End Set

    End Property


End Class
