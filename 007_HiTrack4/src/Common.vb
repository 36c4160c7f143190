Imports System.IO
Imports System.Web
Imports System.Web.SessionState
Imports System.Web.UI.WebControls
Imports System.Web.Configuration
Imports HiTrack_4.BusinessLayer
Imports HiTrack_4.BusinessLayer.Context

''' <summary>
''' The web layer's shared helpers: client script for popups and messages, the business objects
''' and web-service proxies kept in the session, list and form helpers, required fields, the
''' protocol update, facility change, letters and the individual diagnostic report.
''' </summary>
Public Module Common

    ''' <summary>What the merger's TranslateCodeValuesForField answers for a field: no code table
    ''' (MergeRowStatus.Imported), its code translated (Matched) or a code left untranslated (UnknownCodes).</summary>
    Public Enum CodeTables
        NoCodeTable = 0
        CodeTable = 11
        Translated = 1
    End Enum

    ''' <summary>The appSettings keys the pages read; VerifyAllConfigurationKeysArePresent checks them.</summary>
    Private ReadOnly ConfigurationKeys() As String = {"ConnectionString", "MergeConnectionString", _
        "MergeLogLocation", "URLMergeLogLocation", "CleanUpMergeTimeout", "CandidateMergeTimeout", "MergeTimeout", _
        "TmpReports", "URLTmpReports", "AudiogramImagesTmp", "AudiogramImagesArchive", "URLAudiogramImagesArchive", _
        "CocoonServerReports", "WebServiceLocation"}

    ''' <summary>
    ''' This session key holds an ArrayList of every key under which GetBLObject stored an object;
    ''' BLGarbageCollector walks that list to drop them.
    ''' </summary>
    Private Const BL_OBJECT_KEYS As String = "BLGarbageCollector"
    ''' <summary>
    ''' This session key holds the one CookieContainer that all web-service proxies share. It is not
    ''' added to the BL_OBJECT_KEYS list, so BLGarbageCollector leaves it and the services' own
    ''' session outlives a facility change.
    ''' </summary>
    Private Const WS_COOKIES As String = "WSCookieContainer"

    ''' <summary>
    ''' Module fields are Shared, so there is one value for the whole application: a connection
    ''' string set at sign-in serves every session after it.
    ''' </summary>
    Private m_ConnectionString As String
    Private m_MergeConnectionString As String

#Region " Connection strings "

    ''' <summary>Set at sign-in from web.config; read from it while unset.</summary>
    Public Property ConnectionString() As String
        Get
            ' The setting is read lazily, the first time it is needed, and only while no value has
            ' been set. Once a value is set it wins, and web.config is not read again.
            If m_ConnectionString Is Nothing Then m_ConnectionString = WebConfigurationManager.AppSettings("ConnectionString")
            Return m_ConnectionString
        End Get
        Set(ByVal Value As String)
            m_ConnectionString = Value
        End Set
    End Property

    Public Property MergeConnectionString() As String
        Get
            ' Same lazy pattern as ConnectionString: an explicitly set value wins over
            ' MergeConnectionString in web.config.
            If m_MergeConnectionString Is Nothing Then m_MergeConnectionString = WebConfigurationManager.AppSettings("MergeConnectionString")
            Return m_MergeConnectionString
        End Get
        Set(ByVal Value As String)
            m_MergeConnectionString = Value
        End Set
    End Property

    Public Function VerifyAllConfigurationKeysArePresent(ByRef missingKeys As String) As Boolean
        missingKeys = String.Empty
        ' Only presence is checked: a key that is present but holds an empty value still counts as
        ' present.
        For Each key As String In ConfigurationKeys
            If WebConfigurationManager.AppSettings(key) Is Nothing Then
                ' The literal two-character "\n" goes between names so that, passed through
                ' PopupMessage, each missing key appears on its own line of the alert.
                If missingKeys <> String.Empty Then missingKeys &= "\n"
                missingKeys &= key
            End If
        Next
        Return missingKeys = String.Empty
    End Function

#End Region

#Region " Client script "

    ''' <summary>Makes text safe inside a single-quoted script string; "\n" written by callers stays a line break.</summary>
    Private Function ScriptText(ByVal text As String) As String
        ' Nothing becomes an empty string, so callers can pass unset text straight into a script
        ' literal.
        If text Is Nothing Then Return ""
        ' CRLF is replaced before lone CR and LF, so a Windows line end becomes one "\n" and not
        ' two. Backslashes are left alone, so a literal "\n" a caller wrote still reaches
        ' JavaScript as a line break. Changing "</" to "<\/" keeps a "</script>" inside the text
        ' from closing the script block.
        Return text.Replace("'", "\'").Replace(vbCrLf, "\n").Replace(vbCr, "\n").Replace(vbLf, "\n").Replace("</", "<\/")
    End Function

    Private Sub WriteScript(ByVal response As HttpResponse, ByVal script As String)
        ' The script is written straight into the response, so it runs where that output lands in
        ' the page, in the order the calls are made.
        response.Write("<script type=""text/javascript"">" & script & "</script>")
    End Sub

    Public Sub PopupMessage(ByVal response As HttpResponse, ByVal message As String)
        WriteScript(response, "alert('" & ScriptText(message) & "');")
    End Sub

    Public Sub showRequiredFieldsMessage(ByVal fields As String, ByVal response As HttpResponse)
        PopupMessage(response, "The following fields must be entered:\n\n" & fields)
    End Sub

    Public Sub CloseWindow()
        CloseWindow(HttpContext.Current.Response)
    End Sub

    ''' <summary>Closes this popup; with refresh_parent the opener reloads first.</summary>
    Public Sub CloseWindow(ByVal refresh_parent As Boolean)
        ' The opener is refreshed before the close script, because once this window is closed it
        ' can no longer reach its opener.
        If refresh_parent Then RefreshParent(HttpContext.Current.Response, "")
        CloseWindow(HttpContext.Current.Response)
    End Sub

    Public Sub CloseWindow(ByVal response As HttpResponse)
        WriteScript(response, "window.close();")
    End Sub

    Public Sub browserBack(ByVal response As HttpResponse)
        WriteScript(response, "history.back();")
    End Sub

    ''' <summary>Reloads the window that opened this popup, or sends it to url when one is given.</summary>
    Public Sub RefreshParent(ByVal response As HttpResponse, Optional ByVal url As String = "")
        If url Is Nothing OrElse url = "" Then
            ' Assigning href to itself reloads the opener. The opener check avoids a script error
            ' when the popup was opened directly or its opener has already been closed.
            WriteScript(response, "if (window.opener && !window.opener.closed) { window.opener.location.href = window.opener.location.href; }")
        Else
            WriteScript(response, "if (window.opener && !window.opener.closed) { window.opener.location.href = '" & ScriptText(url) & "'; }")
        End If
    End Sub

    Public Sub RefreshPage(ByVal response As HttpResponse, Optional ByVal url As String = "")
        If url Is Nothing OrElse url = "" Then
            WriteScript(response, "window.location.href = window.location.href;")
        Else
            WriteScript(response, "window.location.href = '" & ScriptText(url) & "';")
        End If
    End Sub

    Private Function PopupUrl(ByVal url As String, ByVal query_string As String) As String
        If query_string Is Nothing OrElse query_string = "" Then Return url
        ' The query string is joined with "&" when the URL already has a "?", otherwise with "?".
        ' For example, "a.aspx?x=1" with "y=2" gives "a.aspx?x=1&y=2".
        Return url & If(url.IndexOf("?"c) >= 0, "&", "?") & query_string
    End Function

    ''' <summary>
    ''' Opens url (with query_string appended) in a popup with the window.open features: a new window
    ''' each call when unique_window, else the one window kept for that page.
    ''' </summary>
    Public Sub PopupWindow(ByVal response As HttpResponse, ByVal url As String, ByVal features As String, ByVal query_string As String, ByVal unique_window As Boolean)
        Dim target As String = "_blank"
        ' The window name is the URL with each character other than a letter or digit replaced by
        ' "_", for example "Reports/Dx.aspx" becomes "Reports_Dx_aspx". Every call for the same
        ' page therefore targets one named window and reuses it.
        If Not unique_window Then target = System.Text.RegularExpressions.Regex.Replace(url, "[^A-Za-z0-9]", "_")
        ' The target needs no escaping, since it is either "_blank" or letters, digits and
        ' underscores. The w check covers a browser that blocks the popup and returns null.
        WriteScript(response, "var w = window.open('" & ScriptText(PopupUrl(url, query_string)) & "', '" & target & "', '" & ScriptText(features) & "'); if (w) { w.focus(); }")
    End Sub

    ''' <summary>Opens url in the window named window_name, so a second call reuses that window.</summary>
    Public Sub PopupNamedWindow(ByVal response As HttpResponse, ByVal url As String, ByVal features As String, ByVal query_string As String, ByVal window_name As String)
        ' With no name given, the window is "_blank", so each call opens a new window.
        If window_name Is Nothing OrElse window_name = "" Then window_name = "_blank"
        WriteScript(response, "var w = window.open('" & ScriptText(PopupUrl(url, query_string)) & "', '" & ScriptText(window_name) & "', '" & ScriptText(features) & "'); if (w) { w.focus(); }")
    End Sub

    Public Sub WriteHTMLToPage(ByVal container As System.Web.UI.Control, ByVal html As String)
        ' The HTML is added to the container as-is, without encoding, so callers must encode any
        ' user text they put in it.
        container.Controls.Add(New System.Web.UI.LiteralControl(html))
    End Sub

    Public Function SafeEncodeHTML(ByVal source As String) As String
        If source Is Nothing Then Return ""
        Return source.Replace("<", "&lt").Replace(">", "&gt")
    End Function

    Public Function SafeDecodeHTML(ByVal source As String) As String
        If source Is Nothing Then Return ""
        Return source.Replace("&lt", "<").Replace("&gt", ">")
    End Function

#End Region

#Region " Session and rights "

    ''' <summary>
    ''' True while the user is signed in. Otherwise a full window (is_main_window) goes to the sign-in
    ''' page, and a popup sends its opener there and closes.
    ''' </summary>
    Public Function ValidateSessionForPopUp(ByVal is_main_window As Boolean, ByVal sc As SessionContext, ByVal response As HttpResponse) As Boolean
        ' A null context and a context that is not signed in are treated the same way.
        If sc IsNot Nothing AndAlso sc.IsLoggedIn() Then Return True
        Dim login_url As String = VirtualPathUtility.ToAbsolute("~/Login.aspx") & "?msg=to"
        If is_main_window Then
            ' With endResponse False, Redirect does not stop the request, so the page keeps
            ' running; callers must stop their own work when this returns False.
            response.Redirect(login_url, False)
        Else
            ' A popup cannot show the sign-in page itself, so the opener is sent there and the
            ' popup closes itself.
            RefreshParent(response, login_url)
            CloseWindow(response)
        End If
        Return False
    End Function

    ''' <summary>True when the user holds every right named.</summary>
    Public Function authorized(ByVal usr As UserContext, ByVal ParamArray rights() As String) As Boolean
        If usr Is Nothing Then Return False
        For Each right As String In rights
            ' Each right must be present. With no rights named the loop never runs, so any
            ' non-null user is authorized.
            If Not usr.AccessRights.Contains(right) Then Return False
        Next
        Return True
    End Function

    Public Function IsInSession(ByVal session As HttpSessionState, ByVal key As String) As Boolean
        ' A missing session and a missing key both give False, so this can be called before the
        ' session exists.
        Return session IsNot Nothing AndAlso session(key) IsNot Nothing
    End Function

    ''' <summary>Days the registration has left; an evaluation copy (no registration file) has no end date.</summary>
    Public Function DaysTillExpiration() As Integer
        Dim message As String = String.Empty
        Dim state As RegCodeValidator.ExpireState
        Try
            ' Only an IOException, such as a missing registration file, is mapped to Blank. Any
            ' other exception from the validator reaches the caller.
            state = New RegCodeValidator(AppendSlash(HttpRuntime.AppDomainAppPath)).LicenseExpired(message, True)
        Catch ex As IOException
            state = RegCodeValidator.ExpireState.Blank
        End Try
        Select Case state
            Case RegCodeValidator.ExpireState.Expired
                ' An expired registration counts as 0 days left.
                Return 0
            Case RegCodeValidator.ExpireState.ExpireWarning
                ' Registrations run out on the first of April.
                Dim expires As Date = DateSerial(Date.Now.Year, 4, 1)
                ' If the first of April this year is today or already past, the next one is used.
                ' For example, from 20 March the result is 12 days; on the first of April itself
                ' it is a full year.
                If expires <= Date.Today Then expires = expires.AddYears(1)
                Return CInt(expires.Subtract(Date.Today).TotalDays)
            Case Else
                ' A registration that is neither expired nor warning, including Blank, reports
                ' Integer.MaxValue, so comparisons against a warning threshold never fire.
                Return Integer.MaxValue
        End Select
    End Function

#End Region

#Region " Business objects "

    Public Function GetBLObject(ByVal name As String) As Object
        ' This overload uses the current request's session and passes no arguments.
        Return GetBLObject(name, HttpContext.Current.Session)
    End Function

    ''' <summary>
    ''' The business object or web-service proxy called name, made once per session and kept under
    ''' that name. Web-service proxies share one CookieContainer, since the services keep their
    ''' state in their session. Passing arguments for "WSMerger" makes a fresh object, since
    ''' those arguments set it up for one use; "Contacts" is kept once per set of arguments.
    ''' </summary>
    Public Function GetBLObject(ByVal name As String, ByVal session As HttpSessionState, ByVal ParamArray params() As Object) As Object
        If session Is Nothing Then session = HttpContext.Current.Session
        ' A fresh object is built only for "WSMerger" with at least one argument; every other
        ' name, and WSMerger without arguments, goes through the cache.
        Dim fresh As Boolean = name = "WSMerger" AndAlso params IsNot Nothing AndAlso params.Length > 0
        Dim key As String = name
        ' For example, Contacts with (1, id, "R", "N") is kept under "Contacts:1,<id>,R,N", so
        ' each distinct set of arguments has its own cached object.
        If name = "Contacts" AndAlso params IsNot Nothing Then key = name & ":" & String.Join(",", params)
        If Not fresh AndAlso session(key) IsNot Nothing Then Return session(key)

        Dim obj As Object = MakeBLObject(name, session, params)
        ' Even a fresh WSMerger is stored under its key, replacing the earlier one, so a later
        ' call without arguments returns the most recently configured merger.
        session(key) = obj
        Dim keys As ArrayList = CType(session(BL_OBJECT_KEYS), ArrayList)
        If keys Is Nothing Then
            keys = New ArrayList
            session(BL_OBJECT_KEYS) = keys
        End If
        ' The key is listed only once, however often its object is rebuilt, so BLGarbageCollector
        ' removes each key a single time.
        If Not keys.Contains(key) Then keys.Add(key)
        Return obj
    End Function

    Private Function Param(ByVal params() As Object, ByVal index As Integer) As Object
        ' A missing array or a short array gives Nothing instead of throwing, so the Select cases
        ' can probe arguments that may not be there.
        If params Is Nothing OrElse params.Length <= index Then Return Nothing
        Return params(index)
    End Function

    Private Function WebServiceUrl(ByVal asmx As String) As String
        ' AppendSlash makes sure there is a separator before the .asmx name.
        Return AppendSlash(WebConfigurationManager.AppSettings("WebServiceLocation")) & asmx
    End Function

    Private Function WebServiceCookies(ByVal session As HttpSessionState) As System.Net.CookieContainer
        ' The container is created on first use and then shared by every proxy in the session, so
        ' cookies one service sets are sent to the others.
        If session(WS_COOKIES) Is Nothing Then session(WS_COOKIES) = New System.Net.CookieContainer
        Return CType(session(WS_COOKIES), System.Net.CookieContainer)
    End Function

    Private Function MakeBLObject(ByVal name As String, ByVal session As HttpSessionState, ByVal params() As Object) As Object
        Dim sc As SessionContext = CType(session("sessionContext"), SessionContext)
        Dim user_name As String = ""
        ' Without a session context, objects get an empty user name, a 60-second timeout and
        ' Guid.Empty as the facility.
        Dim timeout As Short = 60
        Dim facility_id As Guid = Guid.Empty
        If sc IsNot Nothing Then
            user_name = sc.User.Name
            timeout = sc.DatabaseTimeout
            If sc.Facility IsNot Nothing Then facility_id = sc.Facility.Id
        End If
        Dim cs As String = ConnectionString
        ' A string as the first argument replaces the connection string, for example to point at a
        ' different database. Contacts and WSMerger are excluded, since their first argument means
        ' something else.
        If TypeOf Param(params, 0) Is String AndAlso name <> "Contacts" AndAlso name <> "WSMerger" Then cs = CStr(params(0))
        ' A Guid as the first argument overrides the current facility; this affects only the names
        ' that take a facility, MCResults and Equipment.
        If TypeOf Param(params, 0) Is Guid Then facility_id = CType(params(0), Guid)

        Select Case name
            Case "EventTestFreq"
                Return New EventTestFreq(cs, user_name, timeout)
            Case "MedicalPersons"
                Return New MedicalPersons(cs, timeout)
            Case "BabyDetail"
                Return New babyDetail(cs, user_name, timeout)
            Case "RecomAction"
                Return New BusinessLayer.RecomAction(cs, user_name, timeout)
            Case "CodeTable"
                Return New BusinessLayer.CodeTable(cs, user_name, timeout)
            Case "Facility"
                Return New BusinessLayer.Facility(cs, user_name, timeout)
            Case "Contacts"
                ' 1: for a party (party id, relation mode, show system-use contacts); 2: relation mode, show system-use contacts.
                Dim contacts As Contacts
                ' With no arguments, Param gives Nothing, CInt turns that into 0, and the second
                ' form is used with Nothing for both of its values.
                If CInt(Param(params, 0)) = 1 Then
                    contacts = New Contacts(cs, CType(params(1), Guid), CStr(params(2)), CStr(params(3)))
                Else
                    contacts = New Contacts(cs, CStr(Param(params, 1)), CStr(Param(params, 2)))
                End If
                contacts.SetSessionVariables(user_name, timeout)
                Return contacts
            Case "UserMaintainence"
                Return New UserMaintainence(cs, user_name, timeout)
            Case "StateTreeView", "WSStageTreeView"
                ' Both names build the same kind of object, but each is cached under its own key.
                Return New StateTreeView(cs)
            Case "PersonInfo"
                Return New PersonInfo(cs, user_name, timeout)
            Case "ObjProperty"
                Dim rights As New ArrayList
                If sc IsNot Nothing Then
                    ' The object receives the names of the user's rights as a plain string array,
                    ' read once when it is built; rights granted later are not seen until the
                    ' object is rebuilt.
                    For i As Integer = 0 To sc.User.AccessRights.Count - 1
                        rights.Add(sc.User.AccessRights(i).Name)
                    Next
                End If
                Return New BusinessLayer.ObjProperty(cs, user_name, timeout, CType(rights.ToArray(GetType(String)), String()))
            Case "ObjPropertyName"
                Return New ObjectPropertyName(cs, user_name, timeout)
            Case "MCResults"
                Dim facility_settings As Settings = Nothing
                ' The facility's settings are passed only when a facility is set; otherwise the
                ' object gets Nothing.
                If sc IsNot Nothing AndAlso sc.Facility IsNot Nothing Then facility_settings = sc.Facility.Settings
                Return New MostConclusiveResults(cs, facility_id, facility_settings, user_name, timeout)
            Case "BabyTransitions", "BabyRecomAction"
                Return New BabyTransitions(cs, user_name, timeout)
            Case "Audiogram"
                Return New BusinessLayer.Audiogram(cs, user_name, timeout)
            Case "Amplification"
                Return New BusinessLayer.Amplification(cs, user_name, timeout)
            Case "RiskIndicators"
                Return New BusinessLayer.RiskIndicators(cs, user_name, timeout)
            Case "NurseryGroup"
                Return New BusinessLayer.NurseryGroup(cs)
            Case "Login"
                Return New BusinessLayer.Login(cs)
            Case "HearingDisposition"
                Return New BusinessLayer.HearingDisposition(cs, user_name, timeout)
            Case "Equipment"
                Return New BusinessLayer.Equipment(cs, facility_id, user_name, timeout)
            Case "BabyPicture"
                Return New BabyPicture(cs)
            Case "WSMerger"
                Dim merger As New WSMerger(WebServiceUrl("WSMerger.asmx"))
                merger.CookieContainer = WebServiceCookies(session)
                Return merger
            Case "WSImporter"
                Dim importer As New WSImporter(WebServiceUrl("WSImporter.asmx"))
                importer.CookieContainer = WebServiceCookies(session)
                ' CleanUpMergeTimeout is in seconds and the proxy timeout in milliseconds, so 600
                ' becomes 600000.
                importer.Timeout = CType(WebConfigurationManager.AppSettings("CleanUpMergeTimeout"), Int16) * 1000
                Return importer
            Case Else
                ' Any name not listed here throws, and nothing is stored under that name.
                Throw New ArgumentException("No business object is named " & name & ".", "name")
        End Select
    End Function

    ''' <summary>Drops the business objects GetBLObject kept in the session: the one named key, or all of them.</summary>
    Public Sub BLGarbageCollector(ByVal session As HttpSessionState, Optional ByVal key As String = "")
        ' A missing session, or one where GetBLObject has never stored anything, is left
        ' untouched.
        If session Is Nothing Then Exit Sub
        Dim keys As ArrayList = CType(session(BL_OBJECT_KEYS), ArrayList)
        If keys Is Nothing Then Exit Sub
        If key Is Nothing OrElse key = "" Then
            ' All listed keys are removed and then the list is cleared. The list object stays in
            ' the session, and any session entries not in the list, such as the cookie container,
            ' are kept.
            For Each k As String In keys
                session.Remove(k)
            Next
            keys.Clear()
        ElseIf keys.Contains(key) Then
            ' A single key is removed only if GetBLObject registered it, so this cannot drop
            ' unrelated session entries.
            session.Remove(key)
            keys.Remove(key)
        End If
    End Sub

#End Region

#Region " Session context "

    ''' <summary>Makes facility the session's current one: protocols, settings, timeout, protocol engine and letters.</summary>
    Public Sub ChangeFacility(ByVal session As HttpSessionState, ByVal facility As FacilityContext)
        Dim sc As SessionContext = CType(session("sessionContext"), SessionContext)
        Dim is_set As Boolean = False
        ' The facility is stored in the session context first, before the steps below read or fill
        ' it.
        sc.Facility = facility

        Dim login As New BusinessLayer.Login(ConnectionString)
        Dim facility_id As Guid = facility.Id
        ' The facility's protocols are read through a plain Login object, not through the session
        ' cache that is cleared at the end.
        facility.setProtocols(login.GetFacilityProtocols(facility_id))

        facility.Settings = New Settings(ConnectionString, sc.User.Name, sc.DatabaseTimeout)
        ' The settings must be loaded before any RequestSettingValue call below.
        facility.Settings.LoadData()
        Try
            ' The timeout is read before the protocol engine and the doctors list are built,
            ' because both use sc.DatabaseTimeout. A missing setting or one that does not convert
            ' to Short falls back to 60 seconds.
            sc.DatabaseTimeout = CShort(facility.Settings.RequestSettingValue("DB_Timeout", sc.Site.Id, facility.Id, Guid.Empty, sc.User.Id, is_set))
        Catch ex As Exception
            sc.DatabaseTimeout = 60
        End Try

        If facility.InstanceRepresentsAGroup() Then
            ' A facility that stands for a group gets an empty protocol context instead of a
            ' current protocol.
            sc.Protocol = New ProtocolContext
        Else
            sc.Protocol = facility.CurrentProtocol
        End If
        sc.Centralized_Database = BusinessLayer.Common.GetCentralized_DatabaseParameter(facility.Settings)
        sc.Log_User_Views = BusinessLayer.Common.GetView_LoggingParameter(facility.Settings)
        Try
            ' Folder counts are shown only when the setting is exactly "Y"; any read failure turns
            ' them off.
            facility.LoadFolderCounts = facility.Settings.RequestSettingValue("Show_Folder_Counts", sc.Site.Id, facility.Id, Guid.Empty, sc.User.Id, is_set) = "Y"
        Catch ex As Exception
            facility.LoadFolderCounts = False
        End Try

        facility.InitializeProtocolEngine(ConnectionString, sc.User.Name, sc.DatabaseTimeout)
        ' This uses the timeout just read from the facility settings.
        facility.FacilityDoctors = New BusinessLayer.Facility(ConnectionString, sc.User.Name, sc.DatabaseTimeout).PrimaryCareProviders(facility_id)
        ' The baby list is flagged for reload because it belongs to the previous facility.
        sc.BabyList.ReloadBabyList = True
        ' Business objects made for the previous facility are made again on next use.
        BLGarbageCollector(session, "")
    End Sub

    ''' <summary>Makes baby_id the session's current baby; False when no one is signed in.</summary>
    Public Function SetBabySessionContext(ByVal baby_id As Guid) As Boolean
        Dim sc As SessionContext = CType(HttpContext.Current.Session("sessionContext"), SessionContext)
        ' A Guid.Empty id is refused, just as a session that is not signed in is.
        If sc Is Nothing OrElse Not sc.IsLoggedIn() OrElse baby_id.Equals(Guid.Empty) Then Return False
        ' Asking for the baby that is already current changes nothing. Otherwise isSet is cleared
        ' while the id changes and is set again afterwards.
        If Not sc.Baby.Id.Equals(baby_id) Then
            sc.Baby.isSet = False
            sc.Baby.Id = baby_id
            sc.Baby.isSet = True
        End If
        Return True
    End Function

    ''' <summary>
    ''' Runs the protocol engine for the current baby (taking automatic transitions when
    ''' take_auto_transitions); transitions_occurred turns True when the baby moved.
    ''' </summary>
    Public Sub updateProtocol(ByVal session As HttpSessionState, ByRef transitions_occurred As Boolean, ByVal take_auto_transitions As Boolean)
        Dim sc As SessionContext = CType(session("sessionContext"), SessionContext)
        Dim engine As BabyTransitions = sc.Facility.ProtocolEngine
        Dim messages As String = ""
        Dim ds As DataSet = Nothing
        ' The protocol state is updated and its outcome reported through the engine kept on the
        ' current facility, together with the facility id and the letters flag from the session.
        If Not sc.Baby.UpdateBabyProtocolState(take_auto_transitions, engine, messages, transitions_occurred, ds, sc.Facility.Id, sc.Use_Current_Facility_For_Letters) Then
            ' The message uses the literal "\n" so that it displays well when a caller passes it
            ' to PopupMessage.
            Throw New Exception("An error occurred when updating the baby's protocol.\n\nDetails: " & messages)
        End If
        ' The list is reloaded only when the baby actually moved, since a move can change where
        ' the baby is listed.
        If transitions_occurred Then sc.BabyList.ReloadBabyList = True
    End Sub

    Public Function GetFacilityNameFromID(ByVal session As HttpSessionState, ByVal id As Object) As String
        Dim sc As SessionContext = CType(session("sessionContext"), SessionContext)
        If sc Is Nothing OrElse sc.FacilityList Is Nothing OrElse id Is Nothing OrElse IsDBNull(id) Then Return String.Empty
        ' The id is matched by its text inside a DataTable.Select filter.
        Dim rows() As DataRow = sc.FacilityList.Select("id = '" & id.ToString() & "'")
        ' Both no match and more than one match give an empty string.
        If rows.Length <> 1 Then Return String.Empty
        Return rows(0)("party_name").ToString()
    End Function

    ''' <summary>The status codes of the protocol share the leading eight digits AD105D1A.</summary>
    Public Function isStatusCode(ByVal code As Guid) As Boolean
        ' Guid.ToString gives lower-case hex, so the first eight characters are upper-cased before
        ' they are compared.
        Return code.ToString().Substring(0, 8).ToUpper() = "AD105D1A"
    End Function

#End Region

#Region " Lists and forms "

    ''' <summary>
    ''' Binds ddl to a table of ds, with an optional first entry blank_text (its value Guid.Empty for a
    ''' Guid value column, else empty), and selects the item whose value is default_id when one is given.
    ''' </summary>
    Public Sub SetupDropDownList(ByVal ddl As ListControl, ByVal ds As DataSet, ByVal data_member As String, ByVal text_field As String, ByVal value_field As String, ByVal default_id As String, ByVal blank_text As String)
        ' The named table must exist in the DataSet, because its DefaultView is read directly.
        SetupDropDownList(ddl, ds.Tables(data_member).DefaultView, text_field, value_field, default_id, blank_text)
    End Sub

    Public Sub SetupDropDownList(ByVal ddl As ListControl, ByVal source As DataView, ByVal text_field As String, ByVal value_field As String, ByVal default_id As String, ByVal blank_text As String)
        ddl.Items.Clear()
        ddl.DataSource = source
        ddl.DataTextField = text_field
        Dim has_value As Boolean = value_field IsNot Nothing AndAlso value_field <> ""
        If has_value Then ddl.DataValueField = value_field
        ' Items are bound first and the blank entry is inserted afterwards; DataBind would remove
        ' an entry inserted before it.
        ddl.DataBind()
        If blank_text IsNot Nothing AndAlso blank_text <> "" Then
            Dim blank_value As String = ""
            ' The blank entry's value is Guid.Empty's text when the value column holds Guids, so
            ' code reading the selection as a Guid still parses it.
            If has_value AndAlso source.Table.Columns(value_field).DataType Is GetType(Guid) Then blank_value = Guid.Empty.ToString()
            ddl.Items.Insert(0, New ListItem(blank_text, blank_value))
        End If
        ' Passing -1 as the fallback means a default that matches no item leaves nothing selected.
        If default_id IsNot Nothing AndAlso default_id <> "" Then SetDDLIndexForValue(ddl, default_id, -1)
    End Sub

    ''' <summary>Selects the item whose value matches (case ignored); default_index when none does.</summary>
    Public Function SetDDLIndexForValue(ByVal ddl As ListControl, ByVal value As Object, ByVal default_index As Integer) As Boolean
        ' Nothing and DBNull fall back to default_index and return False, which is the same as a
        ' value that matches nothing.
        If value Is Nothing OrElse IsDBNull(value) Then
            ddl.SelectedIndex = default_index
            Return False
        End If
        ' Both sides are upper-cased, so a Guid stored in lower case matches the same Guid in
        ' upper case; the first matching item wins.
        Dim target As String = value.ToString().ToUpper()
        For i As Integer = 0 To ddl.Items.Count - 1
            If ddl.Items(i).Value.ToUpper() = target Then
                ddl.SelectedIndex = i
                Return True
            End If
        Next
        ddl.SelectedIndex = default_index
        Return False
    End Function

    ''' <summary>Selects the item whose text matches (case ignored); default_index when none does.</summary>
    Public Function SetDDLIndexForText(ByVal ddl As ListControl, ByVal text As Object, ByVal default_index As Integer) As Boolean
        If text Is Nothing OrElse IsDBNull(text) Then
            ddl.SelectedIndex = default_index
            Return False
        End If
        ' Line feeds are removed only from the text searched for, so a stored multi-line value
        ' still matches a single-line item.
        Dim target As String = text.ToString().Replace(vbLf, "").ToUpper()
        For i As Integer = 0 To ddl.Items.Count - 1
            If ddl.Items(i).Text.ToUpper() = target Then
                ddl.SelectedIndex = i
                Return True
            End If
        Next
        ddl.SelectedIndex = default_index
        Return False
    End Function

    Public Sub SetDDLIndexFromDataRow(ByVal ddl As ListControl, ByVal row As DataRow, ByVal item_name As String, ByVal default_index As Integer)
        ' A DBNull column uses default_index; otherwise the match is made on the item values.
        If row.IsNull(item_name) Then
            ddl.SelectedIndex = default_index
        Else
            SetDDLIndexForValue(ddl, row(item_name), default_index)
        End If
    End Sub

    Public Sub SetTextBoxFromDataRow(ByVal box As TextBox, ByVal row As DataRow, ByVal item_name As String, ByVal default_value As String)
        If row.IsNull(item_name) Then
            box.Text = default_value
        Else
            box.Text = row(item_name).ToString()
        End If
    End Sub

    ''' <summary>"Y" in the row checks the box.</summary>
    Public Sub SetCheckBoxFromDataRow(ByVal box As CheckBox, ByVal row As DataRow, ByVal item_name As String, ByVal default_value As Boolean)
        If row.IsNull(item_name) Then
            box.Checked = default_value
        Else
            ' Only exactly "Y" checks the box. Lower-case "y", "N" or any other value leaves it
            ' unchecked.
            box.Checked = row(item_name).ToString() = "Y"
        End If
    End Sub

    Public Function NullValueString(ByVal row As DataRow, ByVal field As String) As String
        ' DBNull becomes an empty string instead of the text of DBNull.
        If row.IsNull(field) Then Return ""
        Return row(field).ToString()
    End Function

    ''' <summary>Removes the characters the pattern matches (by default control characters other than tab and line ends), so passwords and paths keep every typed character.</summary>
    Public Function Strip(ByVal s As String, ByVal ParamArray regex_str() As String) As String
        If s Is Nothing Then Return s
        ' The default pattern keeps tab (9), line feed (10) and carriage return (13) and removes
        ' the other control characters. For example, "ab" + Chr(1) + "c" becomes "abc".
        Dim pattern As String = "[\x00-\x08\x0B\x0C\x0E-\x1F\x7F]"
        ' Only the first pattern passed is used, and it replaces the default pattern entirely.
        If regex_str IsNot Nothing AndAlso regex_str.Length > 0 AndAlso regex_str(0) IsNot Nothing Then pattern = regex_str(0)
        Return System.Text.RegularExpressions.Regex.Replace(s, pattern, "")
    End Function

    ''' <summary>Letters, space, apostrophe and accented letters only.</summary>
    Public Function isValidName(ByVal name As String) As Boolean
        For Each c As Char In name
            Dim code As Integer = AscW(c)
            ' The check is by character code: space, apostrophe, A to Z, a to z, and 162 to 254,
            ' which includes accented letters such as é (233). An empty name has no characters to
            ' reject, so it passes.
            If Not (code = 32 OrElse code = 39 OrElse (code >= 65 AndAlso code <= 90) OrElse (code >= 97 AndAlso code <= 122) OrElse (code >= 162 AndAlso code <= 254)) Then Return False
        Next
        Return True
    End Function

    Public Function CreateArray(ByVal ParamArray items() As Object) As Object()
        ' A ParamArray already arrives as an array, so the array is returned as it is.
        Return items
    End Function

    ''' <summary>Pairs of name and value in fields, as a Hashtable.</summary>
    Public Function CreateHashTableFromNameValueObjArray(ByVal fields() As Object) As Hashtable
        Return BusinessLayer.Common.Hash(fields)
    End Function

    Public Function UniqueFilename(ByVal use_date As Date, ByVal extension As String) As String
        Dim rnd As New Random(Date.Now.Millisecond)
        ' The time stamp, down to fractions of a second, plus a random number keeps names apart
        ' for calls made close together.
        Return Format(use_date, "yyyy-MM-dd-hh-mm-ss-ffff") & "_" & rnd.Next() & "." & extension
    End Function

    ''' <summary>Writes data to a new file; an existing file is never overwritten.</summary>
    Public Sub WriteDataToFile(ByVal data() As Byte, ByVal file_name As String)
        ' CreateNew throws an IOException if the file already exists, so an earlier report is
        ' never replaced.
        Using out As New FileStream(file_name, FileMode.CreateNew)
            out.Write(data, 0, data.Length)
        End Using
    End Sub

    ' The same helpers as the business layer's, under the names the pages call.
    Public Function AppendSlash(ByVal path As String) As String
        Return BusinessLayer.Common.AppendSlash(path)
    End Function

    Public Function IsNullDate(ByVal d As Date) As Boolean
        Return BusinessLayer.Common.IsNullDate(d)
    End Function

    Public Function formatDate(ByVal d As Date) As String
        Return BusinessLayer.Common.formatDate(d)
    End Function

    Public Sub CopyDataRow(ByVal source As DataRow, ByVal destination As DataRow, Optional ByVal stop_at_column As Short = -1)
        BusinessLayer.Common.CopyDataRow(source, destination, stop_at_column)
    End Sub

    Public Sub ResortDataTableIntoAlphabeticalOrder(ByRef source As DataTable, ByVal column As String)
        BusinessLayer.Common.ResortDataTableIntoAlphabeticalOrder(source, column)
    End Sub

    ''' <summary>The party's advanced details as an HTML table (information and date), with a title row when with_title.</summary>
    Public Function GetAdvancedDetailHTMLForParty(ByVal details As babyDetail, ByVal party_id As Guid, ByVal with_title As Boolean, ByVal party_name As String, ByVal timeout As Short) As String
        Dim html As New System.Text.StringBuilder
        html.Append("<table class=""AdvDetails"">")
        ' The party name and every cell value are HTML-encoded before they go into the markup.
        If with_title Then html.Append("<tr><th colspan=""2"">Advanced Details for " & HttpUtility.HtmlEncode(party_name) & "</th></tr>")
        html.Append("<tr><th>Information</th><th>Date</th></tr>")
        Dim ds As DataSet = details.AdvancedPartyDetails(party_id, timeout, "")
        ' With no result table, only the header rows and the closing tag are produced.
        If ds.Tables.Count > 0 Then
            For Each row As DataRow In ds.Tables(0).Rows
                html.Append("<tr><td>" & HttpUtility.HtmlEncode(row("info_value").ToString()) & "</td><td>" & HttpUtility.HtmlEncode(row("info_date").ToString()) & "</td></tr>")
            Next
        End If
        html.Append("</table>")
        Return html.ToString()
    End Function

#End Region

#Region " Required fields "

    ''' <summary>The fields as the validator takes them: a Hashtable, or name and value pairs in an array.</summary>
    Private Function FieldTable(ByVal fields As Object) As Hashtable
        ' A Hashtable is passed through unchanged; anything else must be an Object array, or CType
        ' throws.
        If TypeOf fields Is Hashtable Then Return CType(fields, Hashtable)
        Dim pairs() As Object = CType(fields, Object())
        Dim table As New Hashtable
        ' The loop steps in pairs. With an odd length, for example 5, it reads pairs at 0 and 2,
        ' and the unpaired last element is ignored. A pair whose name is Nothing is skipped.
        For i As Integer = 0 To pairs.Length - 2 Step 2
            If pairs(i) IsNot Nothing Then table(pairs(i)) = pairs(i + 1)
        Next
        Return table
    End Function

    Private Function FieldValidatorFor(ByVal session As HttpSessionState) As FieldValidator
        Dim sc As SessionContext = CType(session("sessionContext"), SessionContext)
        ' The validator uses the current facility's settings, so ChangeFacility must have run
        ' first.
        Return New FieldValidator(ConnectionString, sc.Facility.Settings)
    End Function

    ''' <summary>Nothing when every required field of task_area is filled, else the missing ones, "|"-separated.</summary>
    Public Function checkRequiredFields(ByVal task_area As String, ByVal site_id As Guid, ByVal facility_id As Guid, ByVal group_id As Guid, ByVal user_id As Guid, ByVal fields As Object, ByVal session As HttpSessionState) As String
        ' The site, facility, group and user ids are passed on as given, so the caller chooses
        ' which settings level applies.
        Return FieldValidatorFor(session).checkRequiredFields(task_area, site_id, facility_id, group_id, user_id, FieldTable(fields))
    End Function

    ''' <summary>All required fields of task_area, "|"-separated.</summary>
    Public Function getRequiredFieldsForArea(ByVal task_area As String, ByVal site_id As Guid, ByVal facility_id As Guid, ByVal group_id As Guid, ByVal user_id As Guid, ByVal fields As Object, ByVal session As HttpSessionState) As String
        ' This returns every field the settings make required, whether or not it is filled.
        Return FieldValidatorFor(session).getRequiredFields(task_area, site_id, facility_id, group_id, user_id, FieldTable(fields), FieldValidator.TypeOfRequiredFields.AllRequiredFields)
    End Function

    ''' <summary>The screen labels of the "|"-separated required-field keys; unknown keys are left out.</summary>
    Public Function getPrettyRequiredFieldNames(ByVal missing_fields As String) As String
        If missing_fields Is Nothing Then Return ""
        ' The comparer ignores case, so "baby_dob_required" finds the same label as
        ' "Baby_DOB_Required".
        Dim labels As New Hashtable(StringComparer.OrdinalIgnoreCase)
        labels("Baby_BirthHosp_Required") = "Birth Facility"
        labels("Baby_MedicalID_Required") = "Medical ID"
        labels("Baby_DOB_Required") = "Birth-Date"
        labels("Baby_Lastname_Required") = "Baby last"
        labels("Baby_Firstname_Required") = "Baby first"
        labels("Baby_Birthtime_Required") = "Time"
        labels("Baby_Birthweight_Required") = "Weight"
        labels("Baby_Alternate_ID_Required") = "Alt. ID"
        labels("Baby_Middlename_Required") = "Middle"
        labels("Baby_Birth_Order_Required") = "Order"
        labels("Baby_Nursery_Required") = "Nursery"
        labels("Baby_Physician_Required") = "Physician"
        labels("Baby_Gender_Required") = "Gender"
        labels("Baby_Race_Required") = "Race"
        labels("Baby_Gest_Age_Required") = "Gestational Age"
        labels("Baby_ICU_Days_Required") = "ICU Days"
        labels("Contact_Firstname_Required") = "Contact first name"
        labels("Contact_Lastname_Required") = "Contact last name"
        labels("Contact_Address_Required") = "Address"
        labels("Contact_City_Required") = "City"
        labels("Contact_Zip_Required") = "Zip"
        labels("Contact_State_Required") = "State"
        labels("Contact_Phone_Required") = "Phone number"
        labels("Contact_Organization_Required") = "Organization"
        labels("Screener_Name_Required") = "Screener"
        labels("Screening_Date_Required") = "Date"
        labels("Screening_Time_Required") = "Time"
        labels("Screening_Type_Required") = "Type"
        labels("Screening_Result_Required") = "Result"
        labels("User_Lastname_Required") = "Last name"
        Dim pretty As New System.Text.StringBuilder
        For Each key As String In missing_fields.Split("|"c)
            ' For example, "Baby_DOB_Required|Other|Contact_Zip_Required" gives "Birth-Date|Zip":
            ' unknown keys are dropped, and the trailing "|" is trimmed at the end.
            If labels.ContainsKey(key) Then pretty.Append(labels(key)).Append("|")
        Next
        Return pretty.ToString().TrimEnd("|"c)
    End Function

#End Region

#Region " Merge folders "

    ''' <summary>The folder, under MergeLogLocation, where a facility's uploaded merge files wait.</summary>
    Public Function GetMergeTempPathForFacility(ByVal facility_id As Guid) As String
        ' Each facility gets its own subfolder, MergeTemp/<facility id>, under MergeLogLocation,
        ' so uploads from different facilities stay apart.
        Return AppendSlash(AppendSlash(WebConfigurationManager.AppSettings("MergeLogLocation")) & "MergeTemp/" & facility_id.ToString())
    End Function

    Public Function CreateMergeTempForFacility(ByVal facility_id As Guid, ByRef error_message As String) As Boolean
        Try
            ' CreateDirectory also succeeds when the folder already exists, so this can be called
            ' before every upload.
            Directory.CreateDirectory(GetMergeTempPathForFacility(facility_id))
            Return True
        Catch ex As Exception
            error_message = ex.Message
            Return False
        End Try
    End Function

#End Region

#Region " Letters and reports "

    ''' <summary>
    ''' Writes the selected letters into one document under TmpReports and opens it in a new window
    ''' (RTF letters and the other kind each in their own document).
    ''' </summary>
    Public Sub GenerateAndLaunchSelectedLetters(ByVal response As HttpResponse, ByVal facility_id As Guid, ByVal do_events As Boolean, _
            ByVal letter_copy_ids As ArrayList, ByVal letter_copy_ids_second As ArrayList, ByVal rtf_mode As Boolean, _
            ByVal print_later_ids As Hashtable, ByVal letter_generator As LetterGenerator, ByVal optional_baby_id As Guid)
        Dim tmp_folder As String = AppendSlash(WebConfigurationManager.AppSettings("TmpReports"))
        Dim tmp_url As String = AppendSlash(WebConfigurationManager.AppSettings("URLTmpReports"))
        ' The first document's format follows rtf_mode.
        Dim first_name As String = UniqueFilename(Date.Now, If(rtf_mode, "rtf", "docx"))
        ' The second document's name swaps the extension of the first, so both share one stem. For
        ' example, "x_5.rtf" goes with "x_5.docx".
        Dim second_name As String = If(rtf_mode, first_name.Replace(".rtf", ".docx"), first_name.Replace(".docx", ".rtf"))
        Dim errors As String = String.Empty

        ' RaiseEvents is switched on only for the duration of this run and switched off again
        ' after both merges.
        If do_events Then letter_generator.RaiseEvents = True
        ' Letter text is generated for the whole queue before any file is written from it.
        letter_generator.GenerateLetterTextForQueue(facility_id, optional_baby_id, print_later_ids)
        If rtf_mode Then
            ' In RTF mode the first list goes to the RTF merge and the second to the document
            ' merge; the else branch reverses this. A list is merged only if it has entries.
            If letter_copy_ids.Count > 0 Then letter_generator.MergeRTFDataToFile(letter_copy_ids, tmp_folder & first_name, facility_id, errors)
            If letter_copy_ids_second.Count > 0 Then letter_generator.MergeLetterDocumentsToFile(letter_copy_ids_second, tmp_folder & second_name, facility_id, errors)
        Else
            If letter_copy_ids.Count > 0 Then letter_generator.MergeLetterDocumentsToFile(letter_copy_ids, tmp_folder & first_name, facility_id, errors)
            If letter_copy_ids_second.Count > 0 Then letter_generator.MergeRTFDataToFile(letter_copy_ids_second, tmp_folder & second_name, facility_id, errors)
        End If
        If do_events Then letter_generator.RaiseEvents = False

        ' Whatever both merges put into errors is reported together in one alert.
        If errors.Trim() <> String.Empty Then
            PopupMessage(response, "The following errors occurred when writing the letter data to the file:\n\n" & errors)
        End If
        If letter_copy_ids.Count > 0 Then
            ' A window is opened only for a file that now exists on disk; otherwise the user gets
            ' a message.
            If File.Exists(tmp_folder & first_name) Then
                PopupWindow(response, tmp_url & first_name, "", "", True)
            Else
                PopupMessage(response, "Merged Letters Document could not be created!")
            End If
        End If
        If letter_copy_ids_second.Count > 0 Then
            If File.Exists(tmp_folder & second_name) Then
                PopupWindow(response, tmp_url & second_name, "", "", True)
            Else
                PopupMessage(response, "Merged Letters Document (second format) could not be created!")
            End If
        End If
    End Sub

    ''' <summary>The individual diagnostic report of baby_id as a PDF under TmpReports, opened in a new window.</summary>
    Public Sub PopUpIndividualDxReport(ByVal baby_id As Guid, ByVal facility_id As Guid, ByVal facility_name As String, ByVal response As HttpResponse)
        Dim sc As SessionContext = CType(HttpContext.Current.Session("sessionContext"), SessionContext)
        ' The report data is filled for this baby and facility using the signed-in user's id.
        Dim ds As HiTrack_4_Reports.DsIndividualDx = HiTrack_4_Reports.ReportCommon.IndividualDxReport(baby_id, facility_id, ConnectionString, sc.User.Id, False)
        Dim criteria As New DataSet
        ' The header is built with empty criteria and advanced-criteria tables, since this report
        ' has no selection criteria to show.
        criteria.Tables.Add("criteria")
        Dim adv_criteria As New DataSet
        adv_criteria.Tables.Add("advCriteria")
        HiTrack_4_Reports.ReportCommon.winGenerateReportHeader(ds, "Individual Diagnostic Report", facility_name, "", criteria, adv_criteria)

        Dim file_name As String = UniqueFilename(Date.Now, "pdf")
        ' Using disposes the report once the PDF is on disk, and the popup opens it afterwards.
        Using report As New HiTrack_4_Reports.IndividualDx
            report.SetDataSource(ds)
            report.Refresh()
            report.ExportToDisk(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat, AppendSlash(WebConfigurationManager.AppSettings("TmpReports")) & file_name)
        End Using
        ' The file is opened through the URL folder that matches TmpReports, under its unique file
        ' name.
        PopupWindow(response, AppendSlash(WebConfigurationManager.AppSettings("URLTmpReports")) & file_name, "", "", True)
    End Sub

#End Region

End Module
