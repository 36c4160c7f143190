''' <summary>
''' Pairs a description with a navigation action ID, set by the constructor into public fields.
''' </summary>
Public Class LetterGenerationTriggerAction

    Public Description As String
    Public Navigation_Action_ID As Integer

    Public Sub New(ByVal action_descrption As String, ByVal nav_action_id As Integer)
        Description = action_descrption
        Navigation_Action_ID = nav_action_id
    End Sub
End Class
