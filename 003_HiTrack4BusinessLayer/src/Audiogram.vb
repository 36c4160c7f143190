#Region "Option"
Option Strict Off
Option Explicit On
#End Region

Imports System.Drawing
Imports System.Drawing.Imaging

''' <summary>
''' A baby's audiograms. An audiogram is an event of type "A"; each of its tests is one ear and
''' conduction, holding the thresholds measured per frequency. The rows are read through
''' EventTestFreqDataSet.
''' </summary>
Public Class Audiogram

    ' The frequencies of the entry grid, in Hz, spaced by octave on the chart.
    Private Shared ReadOnly ChartFrequencies() As Integer = {125, 250, 500, 750, 1000, 1500, 2000, 3000, 4000, 6000, 8000}
    Private Const MIN_DB As Integer = -10
    Private Const MAX_DB As Integer = 120
    ' db_level_qualifier of a level at which the baby gave no response.
    Private Shared ReadOnly NO_RESPONSE_QUALIFIER As New Guid("00CABBBB-FA1C-4398-9230-045D3CE59602")

    Private m_conn As String
    Private mds As EventTestFreqDataSet

    Public Sub New(ByVal conn As String, ByVal user_name As String, ByVal timeout As Short)
        m_conn = conn
        mds = New EventTestFreqDataSet(conn)
        mds.SetSessionVariables(user_name, timeout)
    End Sub

    Public Function getNextGuid() As Guid
        Return BaseDataSet.GetNextGuid(m_conn)
    End Function

    ''' <summary>
    ''' An event_type of Nothing loads the tests of every event type.
    ''' </summary>
    Private Sub LoadBaby(ByVal baby_id As Guid, ByVal event_type As String)
        mds.Clear()
        mds.Fill(Hash("baby_id", baby_id, "event_type", event_type), "procTestListForBaby", "procFrequencyMeasurementListForBaby")
    End Sub

    ''' <summary>
    ''' The baby's tests outside audiograms that hold frequency measurements, which can be
    ''' imported into an audiogram: table "AudiogramTestList" with test_id and
    ''' TestDesc_ForAudiogram (date, test type and ear).
    ''' </summary>
    Public Function getDDLForTestDescription(ByVal baby_id As Guid) As DataSet
        LoadBaby(baby_id, Nothing)
        Dim ds As New DataSet
        Dim dt As DataTable = ds.Tables.Add("AudiogramTestList")
        dt.Columns.Add("test_id", GetType(Guid))
        dt.Columns.Add("TestDesc_ForAudiogram", GetType(String))
        For Each test As DataRow In mds.Tables("procTestListForBaby").Select("event_type is null or event_type <> 'A'", "test_date")
            If mds.Tables("procFrequencyMeasurementListForBaby").Select("test_id = '" & test("test_id").ToString & "'").Length > 0 Then
                Dim test_date As String = ""
                If Not test.IsNull("test_date") Then test_date = CDate(test("test_date")).ToShortDateString
                dt.Rows.Add(test("test_id"), Trim(test_date & " " & test("test_type_desc").ToString & " " & test("ear_desc").ToString))
            End If
        Next
        Return ds
    End Function

    ''' <summary>
    ''' Draws the audiogram as a JPEG at image_file: a grid of frequency against hearing level, and
    ''' a mark per measured level in the ear's colour (right red, left blue, sound field black),
    ''' joined per test. A mark uses the symbol file of its slot when that file exists (the
    ''' nr_image_files one for a no response). The pure-tone averages are the mean air-conduction
    ''' thresholds at 500, 1000 and 2000 Hz, a masked level taking the place of an unmasked one; -1
    ''' when one of the three is missing.
    ''' </summary>
    Public Sub getImage(ByVal image_file As String, ByVal width As Int32, ByVal height As Int32, ByVal audiogram_id As Guid, ByVal baby_id As Guid, _
            ByVal top_margin As Int32, ByVal left_margin As Int32, ByVal image_files() As String, ByVal nr_image_files() As String, _
            ByRef pta_right As Decimal, ByRef pta_left As Decimal, ByRef pta_soundF As Decimal)
        Dim thresholds As New Hashtable   ' "ear:frequency" -> air-conduction level
        LoadBaby(baby_id, "A")
        Using bmp As New Bitmap(width, height), g As Graphics = Graphics.FromImage(bmp), font As New Font(FontFamily.GenericSansSerif, 6.5F)
            g.Clear(Color.White)
            Dim plot As New Rectangle(left_margin, top_margin, width - left_margin - 10, height - top_margin - 10)
            For Each freq As Integer In ChartFrequencies
                Dim x As Integer = ChartPoint(plot, freq, 0).X
                g.DrawLine(Pens.LightGray, x, plot.Top, x, plot.Bottom)
                ' Only the octaves (125 times a power of two) are labelled.
                Dim n As Integer = freq \ 125
                If (n And (n - 1)) = 0 Then g.DrawString(CStr(IIf(freq >= 1000, (freq \ 1000) & "k", freq)), font, Brushes.Black, x - 8, plot.Top - 14)
            Next
            For db As Integer = MIN_DB To MAX_DB Step 10
                Dim y As Integer = ChartPoint(plot, 125, db).Y
                g.DrawLine(Pens.LightGray, plot.Left, y, plot.Right, y)
                g.DrawString(db.ToString, font, Brushes.Black, 2, y - 6)
            Next
            g.DrawRectangle(Pens.Black, plot)

            For Each test As DataRow In mds.Tables("procTestListForBaby").Select("event_id = '" & audiogram_id.ToString & "'")
                Dim ear As String = test("ear").ToString
                Dim air As Boolean = test("conduction").ToString <> "B"
                Dim has_last As Boolean = False
                Dim last As Point
                Using pen As New Pen(CType(IIf(ear = "R", Color.Red, IIf(ear = "L", Color.Blue, Color.Black)), Color))
                    For Each m As DataRow In mds.Tables("procFrequencyMeasurementListForBaby").Select("test_id = '" & test("test_id").ToString & "' and frequency is not null and db_level is not null", "frequency")
                        Dim masked As Boolean = m("masked").ToString = "Y"
                        Dim no_response As Boolean = m("db_level_qualifier").Equals(NO_RESPONSE_QUALIFIER)
                        Dim p As Point = ChartPoint(plot, CInt(m("frequency")), CInt(m("db_level")))
                        DrawMark(g, pen, p, ear, SymbolSlot(ear, air, masked), CType(IIf(no_response, nr_image_files, image_files), String()), no_response)
                        If Not no_response Then
                            If has_last Then g.DrawLine(pen, last, p)
                            last = p
                            has_last = True
                            Dim key As String = ear & ":" & m("frequency").ToString
                            If air AndAlso (masked OrElse Not thresholds.Contains(key)) Then thresholds(key) = CDec(m("db_level"))
                        End If
                    Next
                End Using
            Next
            bmp.Save(image_file, ImageFormat.Jpeg)
        End Using
        pta_right = PureToneAverage(thresholds, "R")
        pta_left = PureToneAverage(thresholds, "L")
        pta_soundF = PureToneAverage(thresholds, "S")
    End Sub

    ''' <summary>
    ''' Frequencies sit on a log scale from 125 to 8000 Hz; levels grow downward from -10 dB.
    ''' </summary>
    Private Function ChartPoint(ByVal plot As Rectangle, ByVal frequency As Integer, ByVal db As Integer) As Point
        Dim octave As Double = Math.Log(Math.Max(frequency, 1) / 125.0, 2) / 6.0
        Dim level As Double = (db - MIN_DB) / CDbl(MAX_DB - MIN_DB)
        Return New Point(plot.Left + CInt(octave * plot.Width), plot.Top + CInt(level * plot.Height))
    End Function

    ''' <summary>
    ''' The symbol slots follow the audiogram entry grid: right/left air unmasked 0/1, masked 2/3;
    ''' right/left bone unmasked 4/5, masked 6/7; sound field bone 8, air 9.
    ''' </summary>
    Private Function SymbolSlot(ByVal ear As String, ByVal air As Boolean, ByVal masked As Boolean) As Integer
        If ear = "S" Then Return CInt(IIf(air, 9, 8))
        Return CInt(IIf(air, 0, 4)) + CInt(IIf(masked, 2, 0)) + CInt(IIf(ear = "L", 1, 0))
    End Function

    ''' <summary>
    ''' Without a symbol file the mark is a circle for the right ear, a cross for the left and a
    ''' square for the sound field, with a short line down for a no response.
    ''' </summary>
    Private Sub DrawMark(ByVal g As Graphics, ByVal pen As Pen, ByVal p As Point, ByVal ear As String, ByVal slot As Integer, ByVal files() As String, ByVal no_response As Boolean)
        If files IsNot Nothing AndAlso slot < files.Length AndAlso files(slot) <> "" AndAlso IO.File.Exists(files(slot)) Then
            Using icon As New Icon(files(slot))
                g.DrawIcon(icon, New Rectangle(p.X - 6, p.Y - 6, 12, 12))
            End Using
            Return
        End If
        Select Case ear
            Case "R"
                g.DrawEllipse(pen, p.X - 4, p.Y - 4, 8, 8)
            Case "L"
                g.DrawLine(pen, p.X - 4, p.Y - 4, p.X + 4, p.Y + 4)
                g.DrawLine(pen, p.X - 4, p.Y + 4, p.X + 4, p.Y - 4)
            Case Else
                g.DrawRectangle(pen, p.X - 4, p.Y - 4, 8, 8)
        End Select
        If no_response Then g.DrawLine(pen, p.X, p.Y + 4, p.X, p.Y + 10)
    End Sub

    Private Function PureToneAverage(ByVal thresholds As Hashtable, ByVal ear As String) As Decimal
        Dim total As Decimal = 0
        For Each freq As Integer In New Integer() {500, 1000, 2000}
            If Not thresholds.Contains(ear & ":" & freq) Then Return -1
            total += CDec(thresholds(ear & ":" & freq))
        Next
        Return total / 3
    End Function

End Class
