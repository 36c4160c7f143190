''' <summary>
''' The structure of the Binary Export Data
''' </summary>
<System.CLSCompliant(False)> _
Public Structure BinaryExportPacket
    ''' <summary>
    ''' Array lengths are not fixed here; record size depends on how callers fill them.
    ''' </summary>
    Public name() As Char
    Public identifier() As Char
    Public month As UShort
    Public dayofmonth As UShort
    Public year As UShort
    Public hour As UShort
    Public miniute As UShort
    Public second As UShort
    ''' <summary>
    ''' A .NET Char is a 16-bit UTF-16 unit, not one byte.
    ''' </summary>
    Public side As Char
    Public result As UShort
    Public technique As UShort
    Public reserved() As Char
End Structure
