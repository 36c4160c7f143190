Imports HiTrack_4.BusinessLayer
Namespace Global.HiTrack_4
''' <summary>
''' Holds day, month and year, plus time parts that are only filled from a DateTime. The values
''' 1/1/1900 mean empty, so a real 1 January 1900 reads as empty too.
''' </summary>
Public Class HTDate
    ' This class maintains a date with the understanding that it may be a fuzzy
    ' date, that is, only containing year and month.
    ' There is an empty state.

    ' Performance boost
    ' Disposing of DateTime; see MS: "DateTime Implementation: Overview" MSDN article
    'Note If a DateTime is a member of a class, DateTime may perform badly.
    'Such structures cause Microsoft .NET Framework to do extra GCs.
    'If a DateTime must be used as a member of a class, Microsoft recommends that it be converted to a long
    'when stored in the object, and turned back into a DateTime when read out.
    'The DateTime has two properties that will do this.

    ' This wrapper class is deprecated; must remove all references and implementations

    ' ------------------------------- Member Variables ---------------------------------
    Private mintMonth As Int16, mintDay As Int16, mintYear As Int16
    Private mintHour As Int16, mintMinute As Int16, mintSecond As Int16

    ' ------------------------------- Constructors -------------------------------------
    Public Sub New()
        ' Default to empty state
        mintMonth = 1
        ' Together with the month above and the year below, these values must match what IsEmpty
        ' tests.
        mintDay = 1
        mintYear = 1900
    End Sub
    Public Sub New(ByVal dteDateTime As DateTime)
        mintMonth = dteDateTime.Month
        mintDay = dteDateTime.Day
        mintYear = dteDateTime.Year
        mintHour = dteDateTime.Hour
        mintMinute = dteDateTime.Minute
        mintSecond = dteDateTime.Second
    End Sub
    ''' <summary>
    ''' Only years 1901 to 2999 are accepted, so this constructor can never build the empty state.
    ''' Any rejected input throws.
    ''' </summary>
    Public Sub New(ByVal intMonth As Int16, ByVal intDay As Int16, ByVal intYear As Int16)
        ' Sets the full date
        ' Sets default state
        mintMonth = 1
        mintDay = 1
        mintYear = 1900
        If intDay > 0 And intDay < 32 And intMonth > 0 And intMonth < 13 And intYear > 1900 And intYear < 3000 Then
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

    ' ------------------------------- Functions ----------------------------------------
    Public Function IsEmpty() As Boolean
        ' Returns true if empty state
        If mintMonth = 1 And mintDay = 1 And mintYear = 1900 Then Return True
        Return False  ' default
    End Function
    ''' <summary>
    ''' Requires day 1 to 31, month 1 to 12 and year 1901 to 2999. The empty state fails on its year
    ''' of 1900.
    ''' </summary>
    Public Function CheckFullDate() As Boolean
        ' Checks to see that the date is a full date that can exist
        ' dtes that are empty return false
        Dim dteTemp As Date
        If mintDay > 0 And mintDay < 32 And mintMonth > 0 And mintMonth < 13 And mintYear > 1900 And mintYear < 3000 Then
            ' First, look at day
            Try
                dteTemp = DateSerial(mintYear, mintMonth, mintDay)
                Return dteTemp.Day = mintDay
            Catch exc As Exception
                Return False
            End Try
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Only day, month and year are replaced; hour, minute and second keep their earlier values.
    ''' </summary>
    Public Sub SetFullDate(ByVal value As DateTime)
        ' sets a fuzzy date to a full date

        mintDay = value.Day ' DateTime returns 1 by default (not zero)
        mintMonth = value.Month
        mintYear = value.Year
    End Sub
    ''' <summary>
    ''' If DateSerial throws, this returns 1/1/1900, the same value as the empty state, so a failure
    ''' can't be told from empty.
    ''' </summary>
    Public Function GetFullDate() As DateTime
        ' Returns date.  This property should only be accessed if it is a full date
        ' Use Check full date before accessing
        Dim dte As Date
        Try
            dte = DateSerial(mintYear, mintMonth, mintDay)
            Return dte
        Catch exc As Exception
            Return #1/1/1900#
        End Try
    End Function
    ''' <summary>
    ''' The day is not range-checked here. DateSerial uses the fixed year 2000, so the stored year
    ''' never affects the day test.
    ''' </summary>
    Public Function CheckFuzzyDate() As Boolean
        Dim dteTemp As Date

        ' Checks to see if the month and year are in range (i.e., the date is)
        ' dates that are empty return false
        If mintMonth > 0 And mintMonth < 13 And mintYear > 1900 And mintYear < 3000 Then
            ' First, look at day
            Try
                dteTemp = DateSerial(2000, mintMonth, mintDay)
                ' the day parameter in this case is not set... if it throws an error,
                ' it means that the month makes the day out of range
                Return True
            Catch exc As Exception
                Return False
            End Try
        Else
            Return False
        End If
    End Function

    ' ------------------------------- Propertys ----------------------------------------
    Public Property Day() As Int16
        Get
            Return mintDay
        End Get
        Set(ByVal Value As Int16)
            mintDay = Value
        End Set
    End Property
    Public Property Month() As Int16
        Get
            Return mintMonth
        End Get
        Set(ByVal Value As Int16)
            mintMonth = Value
        End Set
    End Property
    Public Property Year() As Int16
        Get
            Return mintYear
        End Get
        Set(ByVal Value As Int16)
            mintYear = Value
        End Set
    End Property

End Class
End Namespace
