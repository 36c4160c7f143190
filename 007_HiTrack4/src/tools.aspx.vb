Imports HiTrack_4.BusinessLayer
Imports System.Web.Configuration
Imports System.Web
Imports System.IO
Imports System.Linq
Imports System.Web.UI.WebControls

Public Class Tools
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

    Protected WithEvents btnDatabaseHistory As System.Web.UI.WebControls.Button

#End Region

    <System.CLSCompliant(False)> Protected WithEvents tsSetup As Microsoft.Web.UI.WebControls.TabStrip
    <System.CLSCompliant(False)> Protected WithEvents TabPages As Microsoft.Web.UI.WebControls.MultiPage

    ''' <summary>
    ''' Set in Page_Load, which runs before the button click handlers that use it.
    ''' </summary>
    Private sc As SessionContext

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sc = Session("sessionContext")
        If sc Is Nothing Then
            Response.Redirect("Login.aspx?msg=to&from=Tools", True)
        ElseIf Not sc.IsLoggedIn Then
            Response.Redirect("Login.aspx?msg=lo&from=Tools", True)
        End If

        If Not Authorized(sc.User, "Tools") Then
            PopupMessage(Response, "You do not have access to Tools.")
            browserBack(Response)
            Response.End()
        End If


        ' Without "Advanced Tools" the fix-codes panel is hidden again on every request.
        If Not (Authorized(sc.User, "Advanced Tools")) Then pnlFixUCs.Visible = False
        ' The markup binds the panel's style (GetVisibiltyForFixUC).
        pnlFixUCs.DataBind()

        'First Time Visit
        If Not Page.IsPostBack Then
            BLGarbageCollector(Session)
            ' Facility settings are reloaded only on the first visit, not on postbacks.
            sc.Facility.Settings.LoadData()
        End If

    End Sub


#Region " Setup User Interface Methods"
    Public Function getPageTitle() As String
        Return "HI*TRACK Tools"
    End Function

    Public Function getMainHeight() As String
        Return "height:670px;"
    End Function

    Public Function getMessages() As String
        Return ""
    End Function

    Protected Function getFixUnknownCodesMessage() As String
        Return "HI*TRACK will create unknown code placeholders when importing data with unknown values.  " + _
               "Use this tool to resolve these placeholders."
    End Function

    Protected Function getExportPIMessage() As String
        Return "This utility will export your program information to a file for transfer into another installation " + _
                "or for other screening machine software"
    End Function

    Public Function getWidth() As String
        Return "width:700px;"
    End Function

#End Region

#Region " Button Events and Methods "

    Private Sub btnExportProgInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportProgInfo.Click
        'creating file location local to this .aspx form
        'zip the file from its current location, because this code requires 
        'create temp files here

        'Check temp path existence or create it
        Dim mergeTempPath As String = GetMergeTempPathForFacility(sc.Facility.Id)
        Dim tempError As String = String.Empty
        If Not Directory.Exists(mergeTempPath) Then
            ' A failed create only shows a popup and does not stop here; the IsExportPossible
            ' check below then ends the export with "Cannot find".
            Dim tempResult As Boolean = CreateMergeTempForFacility(Session("sessionContext").facility.id, tempError)
            If Not tempResult Then
                PopupMessage(Response, "Error creating temporary merge directory on the server!\n\nDetails: " & tempError)
            End If
        End If

        'Create new Merge Object
        Dim instanceName As String = sc.Facility.Name  'gets instance name as set-up in HT
        ' Substring(1) drops the first character, so "XNorth" becomes "North". The name must have
        ' at least one character, or Substring throws.
        If sc.Facility.InstanceRepresentsAGroup Then 'then strip out instance name and just return group name
            instanceName = instanceName.Substring(1)
        End If

        Dim ProgInfoExporter As New HTProgramInfoExporter(ConnectionString, sc.Facility.Id, instanceName, sc.User.Id, sc.DatabaseTimeout)

        'Check temp path existence or create it
        Dim tmpErrorType As HTProgramInfoExporter.ErrorType = HTProgramInfoExporter.IsExportPossible(mergeTempPath)
        ' Only NoTempPath stops the export; any other error type carries on to ExportZipped.
        Select Case tmpErrorType
            Case HTProgramInfoExporter.ErrorType.DIRECTORY_NOT_FOUND
                Common.PopupMessage(Response, "Cannot find " + mergeTempPath)
                Exit Sub
        End Select

        'Create the zip file on the server
        Dim newZip As String = ProgInfoExporter.ExportZipped(mergeTempPath, True)

        'Put the file on the web server
        Dim zipLocation As String = WebConfigurationManager.AppSettings("MergeLogLocation") & GetFileNameFromPath(newZip)
        ' The file name is appended straight to both settings, so each must already end with its
        ' path separator.
        Dim urlZipLocation As String = WebConfigurationManager.AppSettings("URLMergeLogLocation") & GetFileNameFromPath(newZip)

        ' The copy overwrites a zip of the same name. The temp zip is deleted only after a
        ' successful copy, so a failed copy leaves it in the merge temp folder.
        Try
            'Move the file to the top level of where the zipped download will be when user clicks hyperlink
            File.Copy(newZip, zipLocation, True)

            'Remove temp zip file
            File.Delete(newZip)

            'Make it available via url location
            hlProgInfoZip.Visible = True
            hlProgInfoZip.NavigateUrl = urlZipLocation

        Catch excp As System.UnauthorizedAccessException
            ' On any failure the link is hidden, so no link to a stale or missing file is shown.
            hlProgInfoZip.Visible = False
            Common.PopupMessage(Response, "Unable to copy file '" & newZip & "' to location '" & zipLocation & _
                                "'\n\nAsk your administrator to check the server configuration.")
        Catch exc As Exception
            hlProgInfoZip.Visible = False
            Common.PopupMessage(Response, "Error:" & exc.Message)
        End Try

    End Sub

    Protected Function GetVisibiltyForFixUC() As String
        ' Returns an inline CSS style. It is visible only when the user may edit records and also
        ' has "Advanced Tools".
        If ((sc.User.AllowUserToEditRecords)) AndAlso (Authorized(sc.User, "Advanced Tools")) Then
            Return ("visibility: visible;")
        Else
            Return ("visibility: hidden;")
        End If
    End Function

    Private Sub btnDatabaseHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDatabaseHistory.Click
        ' The history is handed to the popup page through the session key "DataSetPrinterSource",
        ' so the key must be set before the window opens.
        Dim objDbHist As New BusinessLayer.Database_History(ConnectionString)

        'Set up and call the "DataSetPrinter" page...
        Session("DataSetPrinterSource") = objDbHist.GetDatabaseHistory()
        PopupWindow(Response, "Popups/DataSetPrinter.aspx", "", "", True)
    End Sub

#End Region

End Class
