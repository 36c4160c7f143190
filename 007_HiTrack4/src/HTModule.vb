' Defines six module codes, numbered consecutively from zero, stored as Short values.
Imports Microsoft.VisualBasic
Imports WebConfig
Imports System.Web.HttpContext

Public Enum HTModule As Short
    BabyList = 0
    LetterQueue = 1
    Reports = 2
    Tools = 3
    Merge = 4
    Setup = 5
End Enum
