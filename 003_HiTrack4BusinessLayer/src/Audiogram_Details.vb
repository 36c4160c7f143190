''' <summary>
''' Text printed beside an audiogram: its title and the pure-tone averages of the right ear, the
''' left ear and the sound field.
''' </summary>
Public Class Audiogram_Details
    Public Title As String = ""
    Public PTARight As String = ""
    Public PTALeft As String = ""
    Public PTASF As String = ""
End Class
