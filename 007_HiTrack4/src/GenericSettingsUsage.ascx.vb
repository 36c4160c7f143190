' Hosts a settings list and keeps its data table, object type and list name in session, keyed by
' the control's ClientID. LoadData fills the list, stores those entries, then registers a script
' that posts the page straight back. On that postback and later ones, Init rebuilds the list from
' session before postback events run. Saving delegates to the list, reports the outcome in a
' popup, and then refreshes facility state.
Imports System.Text

Public Class GenericSettingsUsage
    Inherits System.Web.UI.UserControl

#Region "   Page Event Handlers"

    Protected Sub Page_Init(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Init
        'Are we in a postback?  If so, restore the datagrid to what was there before the post-back
        If Not Session("SettingsData_" & Me.ClientID) Is Nothing And Not Session("ObjectType_" & Me.ClientID) Is Nothing Then
            LoadDataFromSession()
        End If
    End Sub

    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub

#End Region

#Region "   Load Data"

    ''' <summary>
    ''' Removing these two entries stops Init from rebuilding the list on later requests. The list
    ''' name entry is left in place.
    ''' </summary>
    Friend Sub ClearLastSessionVars()
        If Not Session("SettingsData_" & Me.ClientID) Is Nothing Then
            Session.Remove("SettingsData_" & Me.ClientID)
        End If

        If Not Session("ObjectType_" & Me.ClientID) Is Nothing Then
            Session.Remove("ObjectType_" & Me.ClientID)
        End If
    End Sub

    Public Sub LoadData(ByVal ListName As String, ByVal SettingsData As DataTable, ByVal ObjectType As String)
        SettingsList1.LoadData(SettingsData, ObjectType)

        Session("SettingsData_" & Me.ClientID) = SettingsData
        Session("ObjectType_" & Me.ClientID) = ObjectType
        Session("ListName_" & Me.ClientID) = ListName

        ' The forced postback makes Init restore the list from the stored session entries.
        TriggerPostBack()
    End Sub

    Private Sub LoadDataFromSession()
        SettingsList1.LoadData(Session("SettingsData_" & Me.ClientID), Session("ObjectType_" & Me.ClientID))
    End Sub

#End Region

#Region "   Trigger Post-Back"

    Private Sub TriggerPostBack()
        Dim sb As New StringBuilder

        sb.Append("<script language='JavaScript' type='text/javascript'>" & vbLf)
        sb.Append("<!--" & vbLf)
        ' The reference is a client postback call that targets this control with the argument
        ' "PBArg". As a startup script, it runs once the page has loaded.
        sb.Append(Page.ClientScript.GetPostBackEventReference(Me, "PBArg") & ";" & vbLf)
        sb.Append("// -->" & vbLf)
        sb.Append("</")
        sb.Append("script>" & vbLf)

        ' Registering under this type and key means a page gets at most one such script, even if
        ' several instances call LoadData.
        Page.ClientScript.RegisterStartupScript(GetType(GenericSettingsUsage), "AutoPostBackScript", sb.ToString)
    End Sub

#End Region

#Region "   Save Data"

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim CurrentSessionContext As SessionContext = Session("sessionContext")
        Dim strListName As String

        ' A False result means the save failed, and the list's ErrorMessages text is shown to the
        ' user.
        If Not SettingsList1.Save Then
            Common.PopupMessage(Response, "An error occurred when saving: " & SettingsList1.ErrorMessages)
        Else
            Common.PopupMessage(Response, "Settings were saved successfully.")

            ' Facility settings have changed; reinitialize the protocol engine
            CurrentSessionContext.Facility.InitializeProtocolEngine(Common.ConnectionString, CurrentSessionContext.User.Name, CurrentSessionContext.DatabaseTimeout)

            ' Did we just modify milestones?  If so, reload the baby list in case milestone mode is selected
            strListName = Session("ListName_" & Me.ClientID)

            ' The baby list is reloaded only when the milestones list was saved and milestone mode
            ' is on.
            If strListName = "FacilitySettings_Milestones" And CurrentSessionContext.BabyList.MilestoneMode Then
                CurrentSessionContext.BabyList.ReloadBabyList = True
            End If
        End If
    End Sub

#End Region

End Class
