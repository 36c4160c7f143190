''' <summary>
''' A user control that shows the facility's letter settings and saves them together with the letter
''' usage. Page_Load caches the session context in sc, which the save handler reuses. Saving runs in
''' a fixed order: letter usage, then the settings list, then a protocol engine reload, stopping at
''' the first failure.
''' </summary>
Public Class LetterUsage
    Inherits System.Web.UI.UserControl

    Protected WithEvents FacilityLetterUsage1 As Global.HiTrack_4.Controls.FacilityLetterUsage
    Protected WithEvents SettingsList1 As Global.HiTrack_4.SettingsList
    Protected WithEvents btnSaveLetterSetup As Global.System.Web.UI.WebControls.Button

    Private sc As SessionContext

    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This runs on every load, postbacks included, so sc is set before the click handler uses
        ' it.
        sc = DirectCast(Session("sessionContext"), SessionContext)

        Dim facilitySettings As BusinessLayer.Settings = sc.Facility.Settings
        Dim category As String = "F"

        Dim ds As DataTable = facilitySettings.GetSettingsDataSet(sc.Facility.Id, category).Tables("NiceParameters")
        ds = facilitySettings.FilterExistingNiceParametersDataTable(ds, "Letters", "P")

        SettingsList1.LoadData(ds, category)


    End Sub


    ''' <summary>
    ''' The getter reports only the button's state, while the setter also shows or hides both child
    ''' controls.
    ''' </summary>
    Public Property LetterUsageEnabled() As Boolean
        Get
            Return btnSaveLetterSetup.Enabled
        End Get
        Set(ByVal value As Boolean)
            btnSaveLetterSetup.Enabled = value
            SettingsList1.Visible = value
            FacilityLetterUsage1.Visible = value
        End Set
    End Property


    Private Sub btnSaveLetterSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveLetterSetup.Click
        Dim sErrorMessage As String = String.Empty

        FacilityLetterUsage1.SaveLetterUsage(sErrorMessage)

        ' Any non-blank text in sErrorMessage counts as a failure.
        If sErrorMessage.Trim <> String.Empty Then
            Common.PopupMessage(Response, "An error occurred when saving Letters: " & sErrorMessage)
            Exit Sub
        End If


        If Not SettingsList1.Save() Then
            Common.PopupMessage(Response, "An error occurred when saving Letters: " & SettingsList1.ErrorMessages)
            Exit Sub
        End If

        ' This is reached only after both saves succeed.
        sc.Facility.InitializeProtocolEngine(Common.ConnectionString, sc.User.Name, sc.DatabaseTimeout)


        Common.PopupMessage(Response, "Letter Settings were saved successfully.")

    End Sub
End Class
