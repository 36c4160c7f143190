''' <summary>
''' Fixed text for report screens: hearing-loss inclusion choices, the extended screening
''' definition, prompts about group element limits, and confirmations for deleting a report or
''' discarding changed settings.
''' </summary>
Public Class ReportDisplayMessages

    'report display messages
    Private Const NO_BABIES_RETURNED As String = "No babies are returned for the selection criteria you mentioned."
    Public Const INCLUDE_BOTH_LOSSES As String = "Include Babies with either Confirmed Losses or Suspected Losses"
    Public Const INCLUDE_CONFIRMED_LOSSES As String = "Include Only Babies with Confirmed Hearing Losses"
    Public Const INCLUDE_SUSPECTED_LOSSES As String = "Include Only Babies with Suspected Hearing Losses"
    Public Const EXTENDED_SCREENING_DEFINITION As String = "Include babies having Could Not Test and Invalid test results also as screened"
    ''' <summary>
    ''' Paired vbLf characters split each prompt into separate paragraphs in the popup.
    ''' </summary>
    Public Const MAX_ELEMENT_LIMIT_REACHED As String = "You have selected the maximum elements allowed." & vbLf & vbLf & " To add different elements, You need to remove existing elements."
    Public Const MIN_ELEMENT_REACHED As String = "You must have at least one element inside this group." & vbLf & vbLf & " Include additional elements before trying to remove this element."
    ''' <summary>
    ''' Worded as a Yes/No question, so it suits a confirmation dialog rather than a plain notice.
    ''' </summary>
    Public Const DELETE_UDR As String = "Clicking Yes will cause Hi*Track to delete this report from the system." & vbLf & vbLf & " Once a report is deleted,You cannot retrive it back." & vbLf & " Are you sure you want to do this?"
    ''' <summary>
    ''' Pressing No discards the changes, as the text warns.
    ''' </summary>
    Public Const SETTINGS_CHANGED As String = "HI*TRACK has detected that you have changed the settings. " & vbLf & vbLf & " Do you want to save these settings? " & vbLf & " If you press No, you will lose your changes"
End Class
