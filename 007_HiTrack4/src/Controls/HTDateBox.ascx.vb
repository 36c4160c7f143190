Namespace Controls
Public Class HTDateBox
    Inherits System.Web.UI.UserControl

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub
    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    'Do not delete or move it.
    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
        overDiv.Attributes.Add("style", "visibility:hidden")
        overDiv.Attributes.Add("style", "visibility:hidden;position:absolute")
    End Sub

#End Region

    Private DaysOfMonth() As Int16 = {31, 28, 31, 30, 31, 30, 31, 31, 30, 31, 30, 31}
    Private LeapDaysOfMonth() As Int16 = {31, 29, 31, 30, 31, 30, 31, 31, 30, 31, 30, 31}
    Private HTDateBoxLimitStartRange As String = #1/1/1901#.ToShortDateString
    Private HTDateBoxLimitEndRange As String = #12/12/2999#.ToShortDateString

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Property CalendarDate() As DateTime
        Get
            ' NOTE: For those who'll need to take this up:
            ' when we say 31 Days, or today, or 42 days of age,
            ' by combining this baby's birth date with today's date,
            ' we get only the standard date (no time).  The normalized
            ' hour is 12, that is midnight. 
            '
            ' However, ths same isn't true for dates that are not
            ' blatantly parsable as a date (like what the nurse will
            ' type in the date box, instead of choosing it from the
            ' calendar control).  Those dates, for example, this one: 
            ' 07/23/2001, will have /12:00 (midnight hour) appended to
            ' it, which, in a DateTime (y,M,D,h,m,s,ms) format would look
            ' like this: 07/23/2001 h0:m0:s0:ms0.  That is, as we are 
            ' only dealing with dates, we must match exclusively days.
            ' To avoid this common problem, I created ComparePassedDate...()
            ' so that all calling troubles go away, even though constructors
            ' of DateTime were overloaded when the .NET framework was 
            ' designed, the idea that we only deal with dates then 
            ' is not of concern, nor the time when it was taken.

            Dim intMonth, intDay, intYear As Int16
            intMonth = 0 : intDay = 0 : intYear = 0
            Call ParseDate(field.Text, intMonth, intDay, intYear)

            If intYear < 1900 Or intYear > 2999 Or intMonth < 1 _
                Or intMonth > 12 Or intDay < 1 Or intDay > 31 Then
                ' Nothing here is DateTime.MinValue (year 1), which the setter turns back into an
                ' empty box.
                Return Nothing
            End If

            ' Catches impossible days that passed the 1..31 check, such as 2/30 or 2/29 in a
            ' non-leap year.
            Try
                Return New DateTime(intYear, intMonth, intDay)
            Catch
                Return Nothing
            End Try

        End Get
        Set(ByVal Value As DateTime)

            ' Year 1 means no date and blanks the box. Other dates are written unpadded as
            ' M/D/YYYY, a form ParseDate reads back.
            If Value.Year = 1 Then
                field.Text = ""
            Else
                field.Text = Value.Month.ToString + "/" + _
                    Value.Day.ToString + "/" + Value.Year.ToString
            End If

        End Set

    End Property

    Function GetFuzzyDate(ByRef Month As Int16, ByRef Day As Int16, ByRef Year As Int16) As Boolean
        ' On an invalid date the ByRef outputs are not touched, so callers keep whatever they
        ' passed in.
        If Not IsValidDate() Then
            GetFuzzyDate = False
            Exit Function
        End If

        GetFuzzyDate = ParseDate(field.Text, Month, Day, Year)
    End Function

    Function IsFullDate() As Boolean
        Dim intMonth, intDay, intYear As Int16
        Dim retval As Boolean
        Dim LimitMinDate, LimitMaxDate As DateTime

        retval = ParseDate(field.Text, intMonth, intDay, intYear)

        ' The limit strings are parsed with Convert.ToDateTime, which uses the current culture, so
        ' they must stay in a form it reads.
        LimitMinDate = System.Convert.ToDateTime(HTDateBoxLimitStartRange)
        LimitMaxDate = System.Convert.ToDateTime(HTDateBoxLimitEndRange)

        'A full date is valid if:
        '	it actually parses with ParseDate (when it returns true)
        '	month is between 1 and 12
        '	day is between 1 and #day of that month this year
        '	year is between Limit Begin and Limit End
        If retval Then
            If intMonth >= 1 And intMonth <= 12 Then
                If intDay > 0 And intDay <= GetDaysOfMonth(intMonth, intYear) Then
                    ' Only the year of each limit is compared, so a start limit of 6/15/2000 still
                    ' admits 1/1/2000.
                    If intYear >= LimitMinDate.Year And intYear <= LimitMaxDate.Year Then Return True
                End If
            End If
        End If

        Return False
    End Function

    Sub Clear()
        field.Text = String.Empty
    End Sub

    Function IsFuzzyDate() As Boolean

        Dim intMonth, intDay, intYear As Int16
        Dim retval As Boolean

        retval = ParseDate(field.Text, intMonth, intDay, intYear, True)
        If retval Then
            If intMonth >= 1 And intMonth <= 12 Then
                If intDay = 0 Then
                    If intYear > 1900 And intYear < 9999 Then Return True
                End If
            End If
        End If

        Return False

    End Function

    Function IsValidDate(Optional ByVal ZeroDayAllowed As Boolean = False) As Boolean
        Dim intMonth, intDay, intYear As Int16
        Dim retval As Boolean

        If IsEmpty() Then
            Return False
        End If

        retval = ParseDate(field.Text, intMonth, intDay, intYear, ZeroDayAllowed)
        If retval Then
            If intMonth >= 1 And intMonth <= 12 Then
                ' The year bounds here are exclusive (1901..9998), while ParseDate already rejects
                ' years over 3000.
                If intYear > 1900 And intYear < 9999 Then
                    If intDay >= 0 And intDay <= GetDaysOfMonth(intMonth, intYear) Then Return True
                End If
            End If
        End If

        Return False
    End Function

    Property BackColor() As System.Drawing.Color
        Get
            Return field.BackColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            field.BackColor = Value
        End Set
    End Property

    Property ForeColor() As System.Drawing.Color
        Get
            Return field.ForeColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            field.ForeColor = Value
        End Set
    End Property

    Enum FuzzyDateFormat
        FormatError
        Year
        YearMonth
        YearMonthDay
    End Enum

    Function CheckFuzzyDateFormat() As FuzzyDateFormat
        Dim intMonth, intDay, intYear As Int16, retval As Boolean

        retval = ParseDate(field.Text, intMonth, intDay, intYear, True)

        'valid dates only
        If Not retval Or Not IsValidDate(True) Then
            Return FuzzyDateFormat.FormatError
        End If

        If retval And intDay > 0 Then Return FuzzyDateFormat.YearMonthDay
        If retval And intDay = 0 Then Return FuzzyDateFormat.YearMonth

        Return FuzzyDateFormat.FormatError
    End Function

    ''' <summary>
    ''' The mask is fixed as month/day/year, and the text must have exactly three slash-separated
    ''' parts. On any failure the ByRef outputs are left as they were. Day 0, the day of a fuzzy
    ''' month/year date, parses only when ZeroDayAllowed is given.
    ''' </summary>
    Private Function ParseDate(ByVal ParseString As String, ByRef Month As Int16, ByRef Day As Int16, ByRef Year As Int16, Optional ByVal ZeroDayAllowed As Boolean = False) As Boolean
        Dim intMonth, intDay, intYear As Int16
        intYear = 0 : intMonth = -1 : intDay = 0

        Dim FieldValue() As String = ParseString.Split("/"c)
        Dim FieldMask As String = "mm/dd/yy"
        Dim MaskValue() As String = FieldMask.Split("/"c)

        Dim i As Int16 = 0

        If FieldValue.Length <> 3 Then Return False
        For i = 0 To FieldValue.Length - 1
            If MaskValue(i) = "d" Or MaskValue(i) = "dd" Then
                Try
                    ' Text that is not numeric, or numbers too large for Int16, throw in the
                    ' conversion and end up in the Catch as False.
                    intDay = CInt(FieldValue(i))
                    If intDay < 0 Or intDay > 31 Or (intDay = 0 And Not ZeroDayAllowed) Then Return False
                Catch
                    Return False
                End Try
            End If
            If MaskValue(i) = "m" Or MaskValue(i) = "mm" Then
                Try
                    intMonth = CInt(FieldValue(i))
                    If intMonth < 1 Or intMonth > 12 Then Return False
                Catch
                    Return False
                End Try
            End If
            If MaskValue(i) = "y" Or MaskValue(i) = "yy" Then
                Try
                    intYear = CInt(FieldValue(i))
                    If intYear > 3000 Then Return False
                Catch
                    Return False
                End Try
                ' 1999 or 2020 the same 
                If intYear < 100 Then
                    ' < 30 = 2000 +
                    ' > 30 = 1900 +
                    If intYear > 29 Then
                        intYear = intYear + 1900
                    Else
                        intYear = intYear + 2000
                    End If
                End If

            End If
        Next

        Month = intMonth
        Day = intDay
        Year = intYear
        Return True
    End Function

    Public Function IsEmpty() As Boolean
        If field.Text.Length > 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    Public Function ComparePassedDateToInternalDate(ByVal PassedMonth As Int16, ByVal PassedDay As Int16, ByVal PassedYear As Int16) As Int16
        'this function compares a passed date (subset of a datetime)
        'in which we compare only year month day portions
        'to the internally stored date (which is a validated date)
        'if it is greater than we return 1; if it is less, -1; if
        'the days are equal, return 0

        'note, this function was created with the given fact that a
        'call could look like this:
        'X.ComparePassedDateToInternalDate( _
        'regdate.value.month, regdate.value.day, regdate.value.year)

        Dim intMonth, intDay, intYear As Int16, retval As Boolean

        retval = ParseDate(field.Text, intMonth, intDay, intYear)

        If retval Then
            ' Returns 1 when the passed date is later than the box date, and -1 when it is
            ' earlier.
            If PassedYear < intYear Then Return -1
            If PassedYear > intYear Then Return 1
            If PassedMonth < intMonth Then Return -1
            If PassedMonth > intMonth Then Return 1
            If PassedDay < intDay Then Return -1
            If PassedDay > intDay Then Return 1
            Return 0
        Else
            ' Unparseable text also returns 0, so a 0 cannot tell an equal date from a bad one.
            ' Check IsValidDate first.
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Month must be 1..12, or the array index fails. Gregorian rule: 1900 gives 28 for February,
    ''' 2000 gives 29.
    ''' </summary>
    Public Function GetDaysOfMonth(ByVal Month As Int16, ByVal Year As Int16) As Int16
        'note that fromindex to + + will thence be converted to 0 based index
        'into the storage array DAYSOFMONTH - hence, just substract 1 from 
        'the given month, store in variable for readability

        'returns +1 from index to + + for number of days:  in other words
        'if you call this with .GetDaysOfMonth(1,2003) = 31

        Month -= 1
        If Year Mod 4 = 0 Then
            If (Year Mod 100 = 0) And (Not Year Mod 400 = 0) Then
                Return DaysOfMonth(Month)
            Else
                Return LeapDaysOfMonth(Month)
            End If
        Else
            Return DaysOfMonth(Month)
        End If
    End Function

    Sub Reinitialize()
        field.Text = ""
    End Sub

    ReadOnly Property LimitStartRange() As String
        Get
            Return HTDateBoxLimitStartRange
        End Get
    End Property

    ReadOnly Property LimitEndRange() As String
        Get
            Return HTDateBoxLimitEndRange
        End Get
    End Property

    Sub SetLimitStartRangeFromDate(ByVal d As DateTime)
        HTDateBoxLimitStartRange = d.Month.ToString + "/" + _
            d.Day.ToString + "/" + d.Year.ToString
    End Sub

    Sub SetLimitEndRangeFromDate(ByVal d As DateTime)
        HTDateBoxLimitEndRange = d.Month.ToString + "/" + _
            d.Day.ToString + "/" + d.Year.ToString
    End Sub

    WriteOnly Property Enabled() As Boolean
        Set(ByVal Value As Boolean)
            field.Enabled = Value
        End Set
    End Property

End Class
End Namespace
