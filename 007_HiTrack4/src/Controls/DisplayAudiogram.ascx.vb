' Shows one of a baby's audiograms at a time, with paging, delete and PDF report actions.
' Page_Load checks the session login and loads the business objects. It then uses several session
' flags to choose which audiogram to show and calls GetDatasets, which reloads the baby's
' audiogram data set, fills the labels, redraws the chart image and sets the paging buttons.
' Session("setIndex") holds the position of the shown audiogram and survives the redirects made by
' Next and Previous; Session("audiogram_id") names the audiogram that re-selection and delete act
' on. The report path builds XML for every audiogram, posts it to a configured report service and
' saves the returned PDF in a temporary folder.
Imports HiTrack_4.BusinessLayer.ApplicationConfiguration
Imports System.Text
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Data.SqlClient

Namespace Controls

    Public Class DisplayAudiogram
        Inherits System.Web.UI.UserControl


#Region " Variables "

        ''' <summary>
        ''' Read again from the session on every request; every helper that touches Baby, User or
        ''' Protocol needs it set first.
        ''' </summary>
        Private m_SessionContext As SessionContext
        ''' <summary>
        ''' Taken from the session on each load; it supplies the audiogram data sets and carries out
        ''' the deletes and the save.
        ''' </summary>
        Private m_EventTestFreq As BusinessLayer.EventTestFreq
        ''' <summary>
        ''' Draws the chart image files and returns the PTA values through getImage.
        ''' </summary>
        Private m_Audiogram As BusinessLayer.Audiogram


#End Region

#Region " Web Form Designer Generated Code "

        Protected WithEvents BtnEdit As System.Web.UI.HtmlControls.HtmlInputButton
        Protected WithEvents btnDelete As System.Web.UI.WebControls.Button
        Protected WithEvents btnGenerateReport As System.Web.UI.WebControls.Button
        Protected WithEvents lblRightPta As System.Web.UI.WebControls.Label
        Protected WithEvents lblLeftPta As System.Web.UI.WebControls.Label
        Protected WithEvents lblSoundF As System.Web.UI.WebControls.Label
        Protected WithEvents btnShowNext As System.Web.UI.WebControls.Button
        Protected WithEvents lblAudiogramNo As System.Web.UI.WebControls.Label
        Protected WithEvents lblSlash As System.Web.UI.WebControls.Label
        Protected WithEvents lblTotalAudiogram As System.Web.UI.WebControls.Label
        Protected WithEvents btnShowPrevious As System.Web.UI.WebControls.Button
        Protected WithEvents lblATitle As System.Web.UI.WebControls.Label
        Protected WithEvents lblAudiologist As System.Web.UI.WebControls.Label
        Protected WithEvents lblDCreated As System.Web.UI.WebControls.Label
        Protected WithEvents lblStage As System.Web.UI.WebControls.Label
        ''' <summary>
        ''' Its onclick is replaced in GetDatasets by a client-side setNew or setEdit call that
        ''' returns false, so a click on the chart never posts back.
        ''' </summary>
        Protected WithEvents AudiogramImgBtn As System.Web.UI.WebControls.ImageButton
        Protected WithEvents lblDateCreated As System.Web.UI.WebControls.Label

        'This call is required by the Web Form Designer.
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

        End Sub

        Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
            'CODEGEN: This method call is required by the Web Form Designer
            'Do not modify it using the code editor.
            InitializeComponent()
        End Sub

#End Region

#Region ""

        Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

            Dim audiogramCount As Int16
            Dim dsPlaybackData As New DataSet

            ' Response.Redirect with endResponse True stops the request, so the code below never
            ' runs without a logged-in context.
            m_SessionContext = CType(Session("sessionContext"), SessionContext)
            If m_SessionContext Is Nothing Then
                Response.Redirect("Login.aspx?msg=to&from=AudgDisp", True)
            ElseIf Not m_SessionContext.IsLoggedIn Then
                Response.Redirect("Login.aspx?msg=lo&from=AudgDisp", True)
            End If

            ' When the dialog is cancelled, the returned false stops the postback, so
            ' btnDelete_Click runs only after the user confirms.
            Me.btnDelete.Attributes.Add("onclick", "if(confirm('Do you want to delete this Audiogram?')){}else{return false}")

            m_EventTestFreq = Common.GetBLObject("EventTestFreq", Session)
            m_Audiogram = Common.GetBLObject("Audiogram", Session)

            ' The choice of which audiogram to show is made only on a first request; postbacks
            ' reach the display through the event handlers instead.
            If Not IsPostBack Then

                ' After a create, the new audiogram's id is looked up in the fresh rows and its
                ' row position becomes setIndex; for example, three rows with the new id in the
                ' third gives 2. The loop bound is evaluated once.
                If Session("CreateAudiogram") = True Then
                    dsPlaybackData = m_EventTestFreq.getFreshEventTestFreqDataSet(getBabyId(), "A")

                    For i As Int16 = 0 To (GetAudiogramCount() - 1) Step 1

                        If dsPlaybackData.Tables("procAudiogramSelect").Rows(i).Item("id").Equals(Session("audiogram_id")) Then
                            Session("setIndex") = i
                        End If

                    Next i

                    ' Forces the reload branch below, which repeats the id lookup inside
                    ' GetDatasets.
                    Session("ReloadDatasets") = True
                End If

                If Session("EditAudiogram") = True Then
                    Session("ReloadDatasets") = True
                End If
                If Session("RefreshAudiogramAfterDelete") = True Then
                    Session("RefreshAudiogramAfterDelete") = False
                End If

                ' There are three paths: a reload that looks up the index by id, a return from
                ' paging that keeps setIndex as Next or Previous left it, or a default that shows
                ' the last row. GetDatasets always sets ReloadDatasetsAfterBrowse, so the default
                ' is reached only while that flag has never been set in the session.
                If Session("ReloadDatasets") = True Then
                    Session("ReloadDatasets") = False
                    GetDatasets(True)
                ElseIf Session("ReloadDatasetsAfterBrowse") = True Then
                    Session("ReloadDatasetsAfterBrowse") = False
                    GetDatasets(False)
                Else

                    ' With four audiograms this gives 3. With none it gives -1, which GetDatasets
                    ' leaves alone because it skips row access when the count is zero.
                    Session("setIndex") = GetAudiogramCount() - 1
                    GetDatasets(False)
                End If

                ' A logging failure only shows a popup and does not stop the page from rendering.
                If m_SessionContext.Log_User_Views Then
                    Try
                        m_SessionContext.Facility.ProtocolEngine.LogUserView(m_SessionContext.Baby.Id, "Audiograms", m_SessionContext.User.Name)
                    Catch x As Exception
                        Common.PopupMessage(Response, "Could not log user view:" & x.Message)
                    End Try
                End If

            End If

            ' Runs on postbacks too, so the first audiogram always renders with Previous disabled.
            If Session("setIndex") = 0 Then
                btnShowPrevious.Enabled = False
            End If

            audiogramCount = GetAudiogramCount()

            ' disable clicks on Audiogram chart only for Guest user
            Me.AudiogramImgBtn.Enabled = False


            ' Clicking the chart is allowed to start a new audiogram when none exist and the user
            ' may add, or to edit when some exist and the user may edit; otherwise it stays
            ' disabled.
            If (audiogramCount < 1 And m_SessionContext.User.AllowUserToAddRecords()) Then

                Me.AudiogramImgBtn.Enabled = True

            End If

            If (audiogramCount > 0 And m_SessionContext.User.AllowUserToEditRecords()) Then

                Me.AudiogramImgBtn.Enabled = True

            End If
            ' Mono draws a disabled ImageButton without "disabled", so the browser would still run its onclick.
            If Not Me.AudiogramImgBtn.Enabled Then Me.AudiogramImgBtn.Attributes("disabled") = "disabled"

            ' Edit and Delete are hidden entirely, not just disabled, for users without edit
            ' rights.
            Me.BtnEdit.Visible = m_SessionContext.User.AllowUserToEditRecords()
            Me.btnDelete.Visible = m_SessionContext.User.AllowUserToEditRecords()
            ' The markup binds the New Audiogram button's style (GetVisibiltyForAddButton).
            DataBind()

        End Sub

        ''' <summary>
        ''' Asks m_EventTestFreq for a new type "A" data set on each call and counts its
        ''' procAudiogramSelect rows; nothing is cached between calls.
        ''' </summary>
        Private Function GetAudiogramCount() As Int32
            Dim local_baby_id As Guid = getBabyId()
            Dim dsPlaybackData As DataSet

            dsPlaybackData = m_EventTestFreq.getFreshEventTestFreqDataSet(local_baby_id, "A")

            Return dsPlaybackData.Tables("procAudiogramSelect").Rows.Count

        End Function

        Private Function getBabyId() As Guid
            Return m_SessionContext.Baby.Id

        End Function

        Private Function getBabyName() As String
            Return m_SessionContext.Baby.Name


        End Function

        ''' <summary>
        ''' Called from the markup binding run by DataBind in Page_Load. CSS visibility hidden keeps
        ''' the button's layout space, whereas display none would not.
        ''' </summary>
        Protected Function GetVisibiltyForAddButton() As String

            If m_SessionContext.User.AllowUserToAddRecords Then

                Return "visibility: visible;"
            Else
                Return "visibility: hidden;"
            End If
        End Function

        ''' <summary>
        ''' btnDelete_Click reads the stored data set and count on the next postback, so GetDatasets
        ''' must have run on the request that rendered the page.
        ''' </summary>
        Private Sub setSessions(ByVal baby_id As Guid, ByVal dsEventTestFreq As DataSet, ByVal count As Int32)

            Session("baby_id") = baby_id
            Session("dsEventTestFreq") = dsEventTestFreq
            Session("count") = count

        End Sub

        ''' <summary>
        ''' Edit is an HTML input button, so it takes the inverted Disabled property rather than
        ''' Enabled.
        ''' </summary>
        Private Sub enableButtons(ByVal enable As Boolean)
            btnDelete.Enabled = enable
            BtnEdit.Disabled = Not enable
            lblSlash.Visible = enable

        End Sub

        Private Sub clearPtaText()
            lblLeftPta.Text = ""
            lblRightPta.Text = ""
            lblSoundF.Text = ""
        End Sub

        Private Sub clearAudiNoText()
            lblAudiogramNo.Text = ""
            lblTotalAudiogram.Text = ""
        End Sub

        ''' <summary>
        ''' The text is HTML-encoded here because AudiogramPrinterPopupHTML later copies these label
        ''' texts into HTML without encoding them again.
        ''' </summary>
        Private Sub setLabelsText(ByVal audiogram_title As String, ByVal date_created As String, ByVal audi_no As Int32, ByVal count As Int32)

            lblATitle.Text = Server.HtmlEncode(audiogram_title)
            lblDCreated.Text = Server.HtmlEncode(date_created)
        End Sub

        Private Sub enableNextAndPrevious(ByVal enable As Boolean)

            btnShowNext.Enabled = enable
            btnShowPrevious.Enabled = enable
        End Sub

        ''' <summary>
        ''' -1 marks a missing value; that label is then left as clearPtaText emptied it. Math.Round
        ''' on a Decimal rounds halves to even, so 23.45 shows as 23.4 and 23.35 also shows as 23.4.
        ''' </summary>
        Private Sub displayPtaValues(ByVal pta_left As Decimal, ByVal pta_right As Decimal, ByVal pta_soundF As Decimal)


            If pta_left <> -1 Then
                Me.lblLeftPta.Text = Math.Round(pta_left, 1)
            End If

            If pta_right <> -1 Then
                Me.lblRightPta.Text = Math.Round(pta_right, 1)
            End If

            If pta_soundF <> -1 Then
                Me.lblSoundF.Text = Math.Round(pta_soundF, 1)
            End If

        End Sub

        ''' <summary>
        ''' Both arrays need at least ten slots, and slot k in each holds the same symbol, plain in
        ''' s and the no-response form in snr. The configured folder is joined by plain
        ''' concatenation, so the setting must already end with a separator.
        ''' </summary>
        Private Sub getImagePaths(ByRef s() As String, ByRef snr() As String)

            Dim path As String = System.Web.Configuration.WebConfigurationManager.AppSettings("AudiogramImagesTmp")

            ' These are the file names stored on file system
            s(0) = path & "smallcircle.ico"
            s(1) = path & "smallcross.ico"
            s(2) = path & "smalltriangle.ico"
            s(3) = path & "smallbox.ico"
            s(4) = path & "smallredlessthan.ico"
            s(5) = path & "smallbluegreaterthan.ico"
            s(6) = path & "smallredbox.ico"
            s(7) = path & "smallbluebox.ico"
            s(8) = path & "smallv.ico"
            s(9) = path & "smalls.ico"

            ' The NR files indicate 'no response'
            snr(0) = path & "smallcirclenr.ico"
            snr(1) = path & "smallcrossnr.ico"
            snr(2) = path & "smalltrianglenr.ico"
            snr(3) = path & "smallboxnr.ico"
            snr(4) = path & "smallredlessthannr.ico"
            snr(5) = path & "smallbluegreaterthannr.ico"
            snr(6) = path & "smallredboxnr.ico"
            snr(7) = path & "smallblueboxnr.ico"
            snr(8) = path & "smallvnr.ico"
            snr(9) = path & "smallsnr.ico"

        End Sub


        ''' <summary>
        ''' The chart size is fixed at 335 by 335 with 25-pixel margins. Results come back through
        ''' the ByRef PTA arguments.
        ''' </summary>
        Private Sub getImage(ByRef imgUrl As String, ByRef pta_left As Decimal, ByRef pta_right As Decimal, ByRef pta_soundF As Decimal, ByVal index As Int32, ByVal audiogram_id As Guid, ByVal baby_id As Guid)
            Dim imgwidth As Int32 = 335
            Dim imgwidth1 As Int32 = 335
            Dim topMargin As Int32 = 25
            Dim leftMargin As Int32 = 25

            Dim image_files(9) As String
            Dim nr_image_files(9) As String

            getImagePaths(image_files, nr_image_files)

            ' The file name comes from the row index and the baby id, for example index 2 gives
            ' "audiogram2" followed by the baby's Guid and ".jpg". Redrawing the same position
            ' therefore overwrites the same file.
            imgUrl = System.Web.Configuration.WebConfigurationManager.AppSettings("AudiogramImagesArchive") & "audiogram" & index & Convert.ToString(baby_id) & ".jpg"

            'Modify the image file path to contain the baby_id

            m_Audiogram.getImage(imgUrl, imgwidth1, imgwidth, audiogram_id, baby_id, topMargin, leftMargin, image_files, nr_image_files, pta_right, pta_left, pta_soundF)

        End Sub

        ''' <summary>
        ''' Any error while drawing only shows a popup; the image URL is not changed, and the PTA
        ''' labels stay empty.
        ''' </summary>
        Private Sub getaudiogramImage(ByVal index As Int32, ByVal audiogram_id As Guid, ByVal baby_id As Guid)
            Dim imgUrl As String = String.Empty
            Dim pta_left As Decimal
            Dim pta_right As Decimal
            Dim pta_soundF As Decimal

            Try
                getImage(imgUrl, pta_left, pta_right, pta_soundF, index, audiogram_id, baby_id)
                ' The file's name follows the archive's URL. The ?X= query changes with the current
                ' millisecond (0–999), so the browser refetches the regenerated file under its
                ' reused name.
                Me.AudiogramImgBtn.ImageUrl = System.Web.Configuration.WebConfigurationManager.AppSettings("URLAudiogramImagesArchive") & System.IO.Path.GetFileName(imgUrl) & "?X=" & System.DateTime.Now.Millisecond
                displayPtaValues(pta_left, pta_right, pta_soundF)

            Catch e As Exception
                Common.PopupMessage(Response, "Unable to generate audiogram image on the server.  Ask your administrator to check the server configuration.")
            End Try

        End Sub

        ''' <summary>
        ''' Searches the stage list of the current protocol row by row and returns the first
        ''' description whose code matches. It returns an empty string when nothing matches, as with
        ''' the Guid.Empty that createXML passes for an audiogram without an event row.
        ''' </summary>
        Private Function getAudiogramStage(ByVal baby_stage_code As Guid) As String
            Dim dsStage As DataSet
            Dim stageCount As Int32
            Dim i As Integer
            Dim protocol_id As Guid = m_SessionContext.Protocol.Id

            dsStage = m_EventTestFreq.getDDLForStage(protocol_id)
            stageCount = dsStage.Tables("EHDI_Stage").Rows.Count

            For i = 0 To stageCount - 1 Step 1

                If dsStage.Tables("EHDI_Stage").Rows(i).Item("code").Equals(baby_stage_code) Then
                    Return dsStage.Tables("EHDI_Stage").Rows(i).Item("description")
                End If
            Next

            Return String.Empty

        End Function

        ''' <summary>
        ''' Appends one Audiogram element to the ByRef xml string. Every text value except note is
        ''' escaped, so note must already be well-formed XML.
        ''' </summary>
        Private Sub getXML(ByRef xml As String, ByVal audiogram_title As String, ByVal date_created As String, ByVal ImgUrl As String, ByVal audiologist As String, ByVal audiogram_stage As String, ByVal note As String)


            xml &= "<Audiogram>" & _
                        "<Title>" & System.Security.SecurityElement.Escape(audiogram_title) & "</Title>" & _
                        "<Date>" & System.Security.SecurityElement.Escape(date_created) & "</Date>" & _
                        "<Image url= '" & System.Security.SecurityElement.Escape(ImgUrl) & " ' />" & _
                        "<Audiologist>" & System.Security.SecurityElement.Escape(audiologist) & "</Audiologist>" & _
                        "<Stage>" & System.Security.SecurityElement.Escape(audiogram_stage) & "</Stage>" & _
                        note & _
                    "</Audiogram>"


        End Sub

        ''' <summary>
        ''' Main rendering step: reload data, save it in the session, set the buttons, resolve the
        ''' index, fill the labels and draw the chart. GetNewIndex True means the index is found
        ''' from Session("audiogram_id") instead of taken from setIndex.
        ''' </summary>
        Private Sub GetDatasets(ByVal GetNewIndex As Boolean)
            Dim audiogram_title As String
            Dim audiogram_id As Guid
            Dim sDateCreated As String
            Dim local_baby_id As Guid
            Dim audiogramCount As Int32
            Dim dsPlaybackData As New DataSet

            clearPtaText()

            local_baby_id = getBabyId()

            dsPlaybackData = m_EventTestFreq.getFreshEventTestFreqDataSet(local_baby_id, "A")

            audiogramCount = dsPlaybackData.Tables("procAudiogramSelect").Rows.Count

            ' Saved for the delete postback, which works from this data set rather than reloading.
            setSessions(local_baby_id, dsPlaybackData, audiogramCount)

            ' With no audiograms the page shows a blank chart, and clicking it starts a new
            ' audiogram on the client.
            If audiogramCount = 0 Then

                enableButtons(False)
                clearAudiNoText()
                Dim blankImgurl As String = "../../Images/blank_audiogram.gif"
                Me.AudiogramImgBtn.ImageUrl = blankImgurl
                AudiogramImgBtn.Attributes.Add("onclick", "javascript:setNew();return false;")

            Else
                AudiogramImgBtn.Attributes.Add("onclick", "javascript:setEdit();return false;")
                enableButtons(True)

            End If
            ' Makes later first requests keep the current setIndex instead of jumping to the last
            ' audiogram.
            Session("ReloadDatasetsAfterBrowse") = True
            ' With zero or one audiogram there is nowhere to page to, so both buttons are
            ' disabled.
            If audiogramCount = 0 Or audiogramCount = 1 Then
                enableNextAndPrevious(False)
            Else
                enableNextAndPrevious(True)
            End If

            If (Not audiogramCount = 0) Then

                ' If no row matches the stored id, setIndex keeps its earlier value.
                If GetNewIndex Then
                    For i As Integer = 0 To audiogramCount - 1 Step 1

                        If dsPlaybackData.Tables("procAudiogramSelect").Rows(i).Item("id").Equals(Session("audiogram_id")) Then
                            Session("setIndex") = i
                        End If
                    Next i
                End If
                ' Clamps the -1 that an empty list produced earlier, so the first row is used once
                ' audiograms exist.
                Dim c As Integer = Session("setIndex")
                If c < 0 Then
                    c = 0
                    Session("setIndex") = 0
                End If
                audiogram_id = dsPlaybackData.Tables("procAudiogramSelect").Rows(c).Item("id")
                audiogram_title = dsPlaybackData.Tables("procAudiogramSelect").Rows(c).Item("title")
                Session("audiogram_title") = audiogram_title
                ' Keeps only the text before the first space, dropping the time from the converted
                ' date; this relies on the current culture putting a space between date and time.
                If Not dsPlaybackData.Tables("procAudiogramSelect").Rows(c).IsNull("date_created") Then
                    sDateCreated = Convert.ToString(dsPlaybackData.Tables("procAudiogramSelect").Rows(c).Item("date_created"))
                    sDateCreated = sDateCreated.Substring(0, sDateCreated.IndexOf(" "))
                Else
                    sDateCreated = ""
                End If

                setLabelsText(audiogram_title, sDateCreated, c + 1, audiogramCount)

                Dim rows() As DataRow
                ' The event row shares its id with the audiogram, so this filter finds the
                ' audiologist and stage; the first match is used, and when there is none those
                ' labels keep their earlier text.
                rows = dsPlaybackData.Tables("procEventListForBabyTest").Select("id = '" & audiogram_id.ToString & "'")

                If rows.Length > 0 Then
                    Dim tempRow As DataRow
                    tempRow = rows(0)
                    Me.lblAudiologist.Text = Server.HtmlEncode(tempRow.Item("FullName").ToString)
                    Me.lblStage.Text = Server.HtmlEncode(getAudiogramStage(tempRow.Item("stage_code")))
                End If

                ' Delete and later reloads act on the audiogram stored here.
                Session("audiogram_id") = audiogram_id
                Me.getaudiogramImage(c, audiogram_id, local_baby_id)

            End If
            ' These adjustments apply only at the ends of a list of two or more; in the middle
            ' both buttons stay enabled. For example, with three audiograms, index 2 disables Next
            ' and index 0 disables Previous.
            If Session("setIndex") = audiogramCount - 1 And Not audiogramCount = 0 And Not audiogramCount = 1 Then
                btnShowNext.Enabled = False
                btnShowPrevious.Enabled = True
            End If
            If Session("setIndex") = 0 And Not audiogramCount = 0 And Not audiogramCount = 1 Then
                btnShowPrevious.Enabled = False
                btnShowNext.Enabled = True

            End If
            ' Clears the create and edit flags so a later load does not repeat the id lookup.
            Session("EditAudiogram") = False
            Session("CreateAudiogram") = False

        End Sub

        ''' <summary>
        ''' Moves the index and redirects to reload. The page comes back as a first request and
        ''' takes the paging branch, because GetDatasets has set ReloadDatasetsAfterBrowse.
        ''' </summary>
        Private Sub btnShowNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowNext.Click

            Session("setIndex") = Session("setIndex") + 1
            Session("RefreshAudiogramAfterBrowse") = True
            Response.Redirect("ShowAudiogram.aspx", False)
        End Sub

        Private Sub btnShowPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowPrevious.Click

            Session("setIndex") = Session("setIndex") - 1
            Session("RefreshAudiogramAfterBrowse") = True

            Response.Redirect("ShowAudiogram.aspx", False)

        End Sub

        ''' <summary>
        ''' Uses the data set stored by setSessions. It finds the first test whose event_id equals
        ''' the current audiogram id, deletes that test's frequency measurements before the test
        ''' itself, and returns, so only that one test is handled.
        ''' </summary>
        Private Sub DeleteFrequenciesAndTests()
            Dim dsEventTestFreq As New DataSet
            Dim frequency_measurement_count As Int32
            Dim test_count As Int32

            dsEventTestFreq = Session("dsEventTestFreq")
            test_count = dsEventTestFreq.Tables("procTestListForBaby").Rows.Count
            Dim i As Integer
            Dim j As Integer
            Dim frequency_measurement_id As Guid
            Dim test_id As Guid

            For i = 0 To test_count - 1
                If dsEventTestFreq.Tables("procTestListForBaby").Rows(i).Item("event_id").Equals(getEventId) Then
                    test_id = dsEventTestFreq.Tables("procTestListForBaby").Rows(i).Item("test_id")
                    frequency_measurement_count = dsEventTestFreq.Tables("procFrequencyMeasurementListForBaby").Rows.Count

                    For j = 0 To frequency_measurement_count - 1
                        If dsEventTestFreq.Tables("procFrequencyMeasurementListForBaby").Rows(j).Item("test_id").Equals(test_id) Then
                            frequency_measurement_id = dsEventTestFreq.Tables("procFrequencyMeasurementListForBaby").Rows(j).Item("id")
                            m_EventTestFreq.deleteFrequencyMeasurement(frequency_measurement_id)
                        End If
                    Next

                    m_EventTestFreq.deleteTest(test_id)

                    Return
                End If
            Next

        End Sub

        ''' <summary>
        ''' The audiogram id also serves as its event id.
        ''' </summary>
        Private Function getEventId() As Guid
            Return CType(Session("audiogram_id"), Guid)

        End Function

        Private Sub ClearTitleAndDateLabels()

            lblATitle.Text = String.Empty
            lblDCreated.Text = String.Empty
            lblAudiologist.Text = String.Empty
            lblStage.Text = String.Empty

        End Sub

        ''' <summary>
        ''' Always sets Next and Previous to opposite states.
        ''' </summary>
        Private Sub btnNextEnable(ByVal enable As Boolean)
            btnShowNext.Enabled = enable
            btnShowPrevious.Enabled = Not enable

        End Sub

        ''' <summary>
        ''' Runs after count has been reduced. If the deleted audiogram was the last one, setIndex
        ''' steps back; for example, with three audiograms showing index 2, deleting sets count to 2
        ''' and setIndex to 1.
        ''' </summary>
        Private Sub setButtons()
            If Session("setIndex") = Session("count") Then
                Session("setIndex") = Session("setIndex") - 1
                btnNextEnable(False)
            End If
            If Session("setIndex") = 0 Then
                btnNextEnable(True)
            End If

        End Sub

        ''' <summary>
        ''' Delete order: clear the labels, then delete child frequency measurements and the test,
        ''' then the event and the audiogram, then save once. The count and index are adjusted
        ''' before GetDatasets redraws the page.
        ''' </summary>
        Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click

            ClearTitleAndDateLabels()
            DeleteFrequenciesAndTests()

            m_EventTestFreq.deleteEvent(getEventId())
            m_EventTestFreq.deleteAudiogram(getEventId())
            m_EventTestFreq.SaveData()
            Session("count") = Session("count") - 1
            setButtons()

            GetDatasets(False)

        End Sub

        ''' <summary>
        ''' Returns XML whose Baby root is still open; btnGenerateReport_Click closes it. For each
        ''' audiogram the last matching event row wins, because the inner loop does not stop at the
        ''' first match.
        ''' </summary>
        Private Function createXML() As String
            Dim audiogram_id As Guid
            Dim i As Int32
            Dim index As Int32
            Dim dsPlaybackData As New DataSet
            Dim audiogram_title As String = string.Empty
            Dim audiogram_stage As String = string.Empty
            Dim audiogram_stage_code As Guid
            Dim audiologist As String = String.Empty
            Dim date_created As String = string.Empty
            Dim pta_left As Decimal
            Dim pta_right As Decimal
            Dim pta_soundf As Decimal

            Dim ImgUrl As String = String.Empty
            Dim note As String = String.Empty
            Dim audiogramCount As Int32
            Dim xml As String = "<?xml version='1.0' ?>" & _
                        "<Baby>" & _
                            "<Name> " & System.Security.SecurityElement.Escape(getBabyName()) & "</Name>"

            dsPlaybackData = m_EventTestFreq.getFreshEventTestFreqDataSet(getBabyId(), "A")

            audiogramCount = dsPlaybackData.Tables("procAudiogramSelect").Rows.Count

            For index = 0 To audiogramCount - 1
                audiogram_id = dsPlaybackData.Tables("procAudiogramSelect").Rows(index).Item("id")
                audiogram_title = dsPlaybackData.Tables("procAudiogramSelect").Rows(index).Item("title")

                If Not dsPlaybackData.Tables("procAudiogramSelect").Rows(index).IsNull("date_created") Then
                    date_created = Convert.ToString(dsPlaybackData.Tables("procAudiogramSelect").Rows(index).Item("date_created"))
                    date_created = date_created.Substring(0, date_created.IndexOf(" "))
                Else
                    date_created = String.Empty
                End If
                ' Reset for each audiogram so an audiogram without an event row does not inherit
                ' the previous one's audiologist or stage.
                audiologist = String.Empty
                audiogram_stage_code = Guid.Empty
                Dim audiogram_events As Int32 = dsPlaybackData.Tables("procEventListForBabyTest").Rows.Count
                For i = 0 To audiogram_events - 1
                    If dsPlaybackData.Tables("procEventListForBabyTest").Rows(i).Item("id").Equals(audiogram_id) Then
                        Dim medical_person_id As Guid = dsPlaybackData.Tables("procEventListForBabyTest").Rows(i).Item("medical_person_id")
                        audiologist = dsPlaybackData.Tables("procEventListForBabyTest").Rows(i).Item("FullName")
                        audiogram_stage_code = dsPlaybackData.Tables("procEventListForBabyTest").Rows(i).Item("stage_code")

                    End If
                Next

                audiogram_stage = getAudiogramStage(audiogram_stage_code)
                ' Redraws every audiogram's image file. Each position gets its own file name, and
                ' that file path is what goes into the XML.
                getImage(ImgUrl, pta_left, pta_right, pta_soundf, index, audiogram_id, getBabyId())

                getXML(xml, audiogram_title, date_created, ImgUrl, audiologist, audiogram_stage, note)
            Next

            Return xml

        End Function

        ''' <summary>
        ''' Closes the Baby element, has the PDF generated, then opens it in a popup at the reports
        ''' URL folder joined with the returned file name.
        ''' </summary>
        Private Sub btnGenerateReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGenerateReport.Click

            Dim xml As String = createXML()
            xml &= "</Baby>"
            Dim url As String
            url = Common.AppendSlash(System.Web.Configuration.WebConfigurationManager.AppSettings("URLTmpReports")) & _
                               GenerateReport(Server, xml, "Audiogram.pdf")

            Common.PopupWindow(Response, url, "", "", True)

        End Sub

        ''' <summary>
        ''' Passes the XML and report name straight to GeneratePDFReport.
        ''' </summary>
        Overloads Function GenerateReport(ByVal Server As System.Web.HttpServerUtility, ByVal xml As String, Optional ByVal rptName As String = "") As String

            Return GeneratePDFReport(rptName, xml)

        End Function

        ''' <summary>
        ''' Posts the XML as the form field "report" to the configured report URL plus the report
        ''' name, then writes the returned bytes to a new file in TmpReports. Only the file name is
        ''' returned, so TmpReports and URLTmpReports must point to the same place. The WebClient is
        ''' disposed even on error.
        ''' </summary>
        Private Function GeneratePDFReport(ByVal rptName As String, ByVal xml As String) As String
            Dim nvcData As New System.Collections.Specialized.NameValueCollection
            Dim WebClient As New System.Net.WebClient()
            Try

                nvcData.Add("report", xml)
                Dim nvcBinary As Byte() = WebClient.UploadValues(Common.AppendSlash(System.Web.Configuration.WebConfigurationManager.AppSettings("CocoonServerReports")) & _
                                                      rptName, nvcData)
                Dim tmpFolder As String
                Dim fn As String

                tmpFolder = Common.AppendSlash(System.Web.Configuration.WebConfigurationManager.AppSettings("TmpReports"))
                fn = Common.UniqueFilename(Now, "pdf")

                ' Keeps drawing new names from the current time until the name is not taken in the
                ' folder.
                Do While (File.Exists(tmpFolder & fn) Or File.Exists(tmpFolder & fn))
                    fn = Common.UniqueFilename(Now, "pdf")
                Loop

                Common.WriteDataToFile(nvcBinary, tmpFolder & fn)

                Return fn
            Catch ex As Exception

                Throw ex

            Finally
                WebClient.Dispose()
            End Try

        End Function

        ''' <summary>
        ''' Builds a printable HTML page from the current label texts and returns it as a
        ''' single-quoted JavaScript string literal, for script on the page to open.
        ''' </summary>
        Public Function AudiogramPrinterPopupHTML() As String
            Try
                Dim sb As New StringBuilder

                ' Placeholder for the image URL, kept out of the string until after escaping.
                Dim imageToken As String = "AUDIOGRAMIMAGESHOWNHERE~"

                sb.Append(String.Empty)


                sb.Append("<html><head><LINK href='css/CommonStyles.css' type='text/css' rel='stylesheet'></head><body bgColor=#FFFFFF>")

                sb.Append("<table width=100% class='normal_text'>")

                sb.Append("<tr class='prompt_text'><td colspan=2>HITRACK 4.5.2</td></tr>")
                sb.Append("<tr class='prompt_text'><td colspan=2>Audiogram for " & Server.HtmlEncode(m_SessionContext.Baby.Name) & "</td></tr>")

                sb.Append("<tr><td>Title:</td><td>" & lblATitle.Text & "</td></tr>")
                sb.Append("<tr><td>Audiologist:</td><td>" & lblAudiologist.Text & "</td></tr>")
                sb.Append("<tr><td>Stage:</td><td>" & lblStage.Text & "</td></tr>")
                sb.Append("<tr><td>Date:</td><td>" & lblDCreated.Text & "</td></tr>")

                sb.Append("<tr><td colspan=2 align=center><img src='" & imageToken & "'/></td></tr>")

                sb.Append("<tr><td>PTA Right:</td><td>" & lblRightPta.Text & "</td></tr>")
                sb.Append("<tr><td>PTA Left:</td><td>" & lblLeftPta.Text & "</td></tr>")
                sb.Append("<tr><td>PTA Sound F:</td><td>" & lblSoundF.Text & "</td></tr>")


                sb.Append("<tr><td colspan=2 align=center><span style='font-size:x-small;'><a href='JavaScript:window.print();'>Click here to Print</a></span></td></tr>")

                sb.Append("</table>")

                ' Escapes quotes and line breaks so the page fits inside the quoted literal. CR
                ' and LF each become \n, so a CRLF pair yields two.
                sb = sb.Replace("'", "\'").Replace(vbLf, "\n").Replace(vbCr, "\n")

                sb.Append("</body></html>")

                ' The image URL is inserted after the escaping step, so its text does not get the
                ' quote and line-break escaping.
                sb = sb.Replace(imageToken, AudiogramImgBtn.ImageUrl)

                Return "'" & sb.ToString & "'"

            Catch ex As Exception

                ' On error the plain message is returned instead of a quoted literal.
                Return "An error occured loading audiogram print screen:" & ex.Message

            End Try

        End Function

#End Region

    End Class

End Namespace
