Imports System.Web.UI
Imports System.Web.UI.WebControls

''' <summary>
''' A button whose background colour is animated in the browser by the script emitted in Page_Load
''' and switched on or off through PulseEnabled.
''' </summary>
Public Class PulsingButton
    Inherits System.Web.UI.WebControls.Button

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The script declares page-global variables such as timeout and the current colour values.
        ' These are shared by every copy of the functions, so two pulsing buttons on one page
        ' would share one timer and one colour state.
        Dim scriptString As String = "var timeout;" & System.Environment.NewLine
        ' The resting colour is rgb(242,230,211), and it is restored whenever pulsing stops.
        scriptString += "var originalRed = 242;" & System.Environment.NewLine
        scriptString += "var originalGreen = 230;" & System.Environment.NewLine
        scriptString += "var originalBlue = 211;" & System.Environment.NewLine
        scriptString += "var currentRed = originalRed;" & System.Environment.NewLine
        scriptString += "var currentGreen = originalGreen;" & System.Environment.NewLine
        scriptString += "var currentBlue = originalBlue;" & System.Environment.NewLine
        ' The interval in milliseconds between colour steps.
        scriptString += "var pulseRate = 10;" & System.Environment.NewLine
        scriptString += "var IncrementingUp = false;" & System.Environment.NewLine
        scriptString += "function PulseEnabled(EnabledState)" & System.Environment.NewLine
        scriptString += "{" & System.Environment.NewLine
        scriptString += "var Button = document.getElementById('" & Me.ClientID & "');" & System.Environment.NewLine
        scriptString += "if (Button != null)" & System.Environment.NewLine
        scriptString += "{" & System.Environment.NewLine
        ' The check also accepts the string 'True', because the property emits the Boolean as
        ' quoted text.
        scriptString += "if (EnabledState == 'True' || EnabledState == true)" & System.Environment.NewLine
        scriptString += "{" & System.Environment.NewLine
        ' Starts a timer only when none is running, so repeated enable calls do not stack
        ' intervals.
        scriptString += "if(timeout == null)" & System.Environment.NewLine
        scriptString += "timeout = setInterval(""IncrementPulse()"", pulseRate);" & System.Environment.NewLine
        scriptString += "}" & System.Environment.NewLine
        scriptString += "else" & System.Environment.NewLine
        scriptString += "{" & System.Environment.NewLine
        scriptString += "clearInterval(timeout);" & System.Environment.NewLine
        scriptString += "timeout = null;" & System.Environment.NewLine
        scriptString += "Button.style.backgroundColor = ""rgb("" + originalRed + "","" + originalGreen + "","" + originalBlue + "")"";" & System.Environment.NewLine

        scriptString += "}" & System.Environment.NewLine
        scriptString += "}" & System.Environment.NewLine
        scriptString += "}" & System.Environment.NewLine
        scriptString += "function IncrementPulse()" & System.Environment.NewLine
        scriptString += "{" & System.Environment.NewLine

        ' Red stays at 242 while green and blue fall by 1 each tick. Blue drops from 211 to 160
        ' after 51 ticks (about 0.5 s at 10 ms), then both rise until blue reaches 212, and the
        ' cycle repeats.
        scriptString += "if (currentBlue < (originalBlue - 50) || currentGreen < (originalGreen - 50))" & System.Environment.NewLine
        scriptString += "IncrementingUp = true;" & System.Environment.NewLine
        scriptString += "if (currentBlue > originalBlue || currentGreen > originalGreen)" & System.Environment.NewLine
        scriptString += "IncrementingUp = false;" & System.Environment.NewLine
        scriptString += "if (IncrementingUp == true)" & System.Environment.NewLine
        scriptString += "{" & System.Environment.NewLine
        scriptString += "currentGreen++;" & System.Environment.NewLine
        scriptString += "currentBlue++;" & System.Environment.NewLine
        scriptString += "}" & System.Environment.NewLine
        scriptString += "else" & System.Environment.NewLine
        scriptString += "{" & System.Environment.NewLine
        scriptString += "currentGreen--;" & System.Environment.NewLine
        scriptString += "currentBlue--;" & System.Environment.NewLine
        scriptString += "}" & System.Environment.NewLine
        scriptString += "var Button = document.getElementById('" & Me.ClientID & "');" & System.Environment.NewLine
        scriptString += "Button.style.backgroundColor = ""rgb("" + currentRed + "","" + currentGreen + "","" + currentBlue + "")"";" & System.Environment.NewLine
        scriptString += "}" & System.Environment.NewLine
        ' With the same type and key, only the first registration is emitted per page. The block
        ' goes near the start of the form, so the functions exist before the startup call
        ' registered by PulseEnabled runs.
        Page.ClientScript.RegisterClientScriptBlock(Type.GetType("System.String"), "startup", scriptString, True)
    End Sub

    Public WriteOnly Property PulseEnabled() As Boolean
        Set(ByVal value As Boolean)
            ' Concatenation turns the value into "True" or "False", and "False" clears the timer
            ' and restores the colour. The call is registered as a startup script, so it runs
            ' after the button's element has been rendered.
            Page.ClientScript.RegisterStartupScript(Type.GetType("System.String"), "PulseEnabled", "PulseEnabled('" & value & "');", True)
        End Set
    End Property
End Class
