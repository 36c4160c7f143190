''' <summary>
''' Shared compile-time constants for baby-information export: the names of the transfer kinds, the
''' earliest date allowed, and the export history table name.
''' </summary>
Public Class HTBabyInfoExportConstants
    Public Const STANDARD_DATA_TRANSFER As String = "Standard Transfer"
    Public Const BIRTH_DATE_TRANSFER As String = "Birth date Transfer"
    Public Const CHANGE_DATE_TRANSFER As String = "Change date Transfer"
    Public Const DATA_TRANSFER_FACILITY As String = "Facility Transfer"
    Public Const USER_BABY_BASKET_TRANSFER As String = "User Baby Basket Transfer"
    Public Const MAICO_MB11_TRANSFER As String = "Maico MB11 Transfer"
    Public Const MIN_DATE_ALLOWED As Date = #1/1/1900#
    Public Const HISTORY_TABLE_NAME As String = "Export_History"

End Class
