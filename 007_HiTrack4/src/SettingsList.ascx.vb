' Builds an editable grid of settings from a DataTable and writes the changes back through the
' facility settings held in the session context. LoadData creates one nested SettingsEntry per
' row. Each entry writes its own table row of raw HTML and input controls into the shared
' PlaceHolder1 while it is constructed. Save first checks every entry, then asks each changed
' entry to stage an add, change or removal in sc.Facility.Settings, then writes those settings to
' the database and reloads them. LoadData must run on the request before Save, because only
' LoadData fills the entry array and the session context.
Imports HiTrack_4.BusinessLayer
Imports HiTrack_4.Controls

Imports System.Drawing
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
''' <summary>
''' Error state is collected across one Save call and read back through ErrorOccured and
''' ErrorMessages, so callers check those after Save returns False.
''' </summary>
Public Class SettingsList
    Inherits System.Web.UI.UserControl


    ''' <summary>
    ''' Receives both literal table markup and server controls, in order, so the HTML written
    ''' between control additions forms the table structure around them.
    ''' </summary>
    Protected WithEvents PlaceHolder1 As System.Web.UI.WebControls.PlaceHolder

    '------ Constants that effectively adjust spacing ------------------------
    Private Const DETAILS_BUTTON_X As Integer = 8
    Private Const DESCRIPTION_LABEL_X As Integer = 28
    Private Const ENTRY_CONTROL_X As Integer = 308
    Private Const DEFAULT_BUTTON_X As Integer = 600
    Private Const ITEM_Y_SPACING As Integer = 30

    '------ Variables ---------------------------------------------------------
    Private AllSettingsEntries() As SettingsEntry
    ''' <summary>
    ''' Set by GenerateError and reset only by ClearErrors.
    ''' </summary>
    Private bErrorOccurred As Boolean = False
    ''' <summary>
    ''' Holds every message since the last ClearErrors, each ending in a line feed.
    ''' </summary>
    Private strErrorMessages As String = String.Empty
    ''' <summary>
    ''' Taken from session in LoadData and used by Save to reach the facility settings.
    ''' </summary>
    Private sc As SessionContext

    '----------------------------------------------------------------------------
    '-------- Routine:    Page_Load
    '-------- Purpose:    Initialize the screen
    '-------- Parameters: None
    '----------------------------------------------------------------------------
    Protected Sub Page_Load( _
        ByVal sender As System.Object,
        ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Rebuilds the whole grid: each row's data_domain column decides which input control its entry
    ''' uses, and ObjectType is passed to every entry to choose the owner of the saved values.
    ''' </summary>
    Public Sub LoadData(ByVal SettingsData As DataTable, ByVal ObjectType As String)
        Dim i As Integer
        Dim ItemY As Integer
        Dim EntryBackgroundColor As Color

        ' Save depends on this assignment, so Save cannot run unless LoadData ran first.
        sc = CType(Session("sessionContext"), SessionContext)

        '------ Initialize variables ---------------------
        Dim color_1 As Color = Color.FromArgb(242, 230, 211)
        ' The two row colours alternate so that neighbouring settings can be told apart.
        Dim color_2 As Color = Color.FromArgb(255, 241, 225)

        ' Sized to the row count, so zero rows gives an empty array, an empty table, and a Save
        ' with nothing to check or stage.
        ReDim AllSettingsEntries(SettingsData.Rows.Count - 1)

        '----------------------------------------------------------------------------
        '------ Setup a table for the settings entries
        '----------------------------------------------------------------------------
        Common.WriteHTMLToPage(PlaceHolder1, "<table>")

        '------ For each setting record -------------------------------------------------
        For i = 0 To SettingsData.Rows.Count - 1
            '------ Determine where to place each setting row ----------
            ItemY = i * ITEM_Y_SPACING

            '------ Setup an alternating background color ----
            If i Mod 2 = 0 Then
                ' Even rows (0, 2, 4…) get the first colour.
                EntryBackgroundColor = color_1
            Else
                ' Odd rows (1, 3, 5…) get the second colour.
                EntryBackgroundColor = color_2
            End If

            '------ Draw the entry for this setting --------------------------
            AllSettingsEntries(i) = New SettingsEntry( _
                EntryBackgroundColor,
                PlaceHolder1,
                SettingsData.Rows(i),
                ObjectType)

            '------ Put the settings entry on the screen ----------
            PlaceHolder1.Controls.Add(AllSettingsEntries(i))
        Next

        ' Closes the table only after every entry has written its own opening and closing tr tags.
        Common.WriteHTMLToPage(PlaceHolder1, "</table>")
    End Sub

    ''' <summary>
    ''' Returns True only when every entry is valid, every entry stages without error and the
    ''' database write succeeds; any failure leaves the reasons in ErrorMessages.
    ''' </summary>
    Public Function Save() As Boolean
        ' Clears messages from an earlier Save so they do not show up again.
        ClearErrors()

        '------ Make sure that all the entires are valid ---------
        Dim i As Integer
        ' The loop does not stop at the first failure, so each invalid entry adds its own message;
        ' two bad rows named A and B give two lines.
        For i = 0 To AllSettingsEntries.Length - 1
            If AllSettingsEntries(i).EntryValid = False Then
                GenerateError("Entry is not valid for '" & AllSettingsEntries(i).ShortDescription & "'")
            End If
        Next
        ' A single invalid entry stops the save before anything is staged.
        If ErrorOccured Then Return False

        ' SaveEntry only stages work in sc.Facility.Settings; nothing reaches the database until
        ' SaveSettings runs.
        For i = 0 To AllSettingsEntries.Length - 1
            If AllSettingsEntries(i).SaveEntry() = False Then
                GenerateError("Error occurred when saving value '" & AllSettingsEntries(i).ShortDescription & "'")
            End If
        Next
        ' Entries staged before a failing one stay staged in sc.Facility.Settings when this
        ' returns.
        If ErrorOccured Then Return False

        ' Writes every staged change in one call.
        If sc.Facility.Settings.SaveSettings() = False Then
            GenerateError("Error occurred when writing settings to the database.")
            Return False
        End If

        ' Reloads so that the in-memory settings match what was just stored.
        sc.Facility.Settings.LoadData()
        Return True
    End Function

    ''' <summary>
    ''' Appends rather than replaces, so Save can report several rows at once.
    ''' </summary>
    Private Sub GenerateError(ByVal NewMessage As String)
        strErrorMessages &= NewMessage & (ControlChars.Lf)
        bErrorOccurred = True
    End Sub

    ''' <summary>
    ''' Public so the host page can also reset the error state.
    ''' </summary>
    Public Sub ClearErrors()
        strErrorMessages = String.Empty
        bErrorOccurred = False
    End Sub

    ''' <summary>
    ''' True once any message has been added since the last ClearErrors.
    ''' </summary>
    Public ReadOnly Property ErrorOccured() As Boolean
        Get
            Return bErrorOccurred
        End Get
    End Property

    ''' <summary>
    ''' Messages are separated by line feeds, with one after the last message as well.
    ''' </summary>
    Public ReadOnly Property ErrorMessages() As String
        Get
            Return strErrorMessages
        End Get
    End Property

    ''' <summary>
    ''' One setting row. The entry adds its child controls and markup to the parent placeholder
    ''' instead of to itself, and keeps the input control so it can read, validate and save the
    ''' value later. Every member repeats the same data_domain Select Case, so a new domain must be
    ''' added to each list.
    ''' </summary>
    Private Class SettingsEntry
        Inherits System.Web.UI.UserControl

        ''' <summary>
        ''' The source row; the columns read are description, nice_param_name, data_domain,
        ''' NiceValue, Value, id, code_id and system_wide_default.
        ''' </summary>
        Private drData As DataRow
        ''' <summary>
        ''' Built only when the row has a description.
        ''' </summary>
        Private btnDetails As HtmlImage
        Private lblDescription As Label
        ''' <summary>
        ''' Its real type depends on data_domain: TextBox, BooleanSetting, NumericUpDown,
        ''' ColorSetting, DropDownList or HTDateBox. It stays Nothing for an unknown domain.
        ''' </summary>
        Private EntryControl As Object
        Private btnDefault As Button
        Private strObjectType As String
        ''' <summary>
        ''' Owner of a saved value: the facility id for S or F, the user id for U, and Guid.Empty
        ''' otherwise.
        ''' </summary>
        Private gObjectID As Guid
        Private sc As SessionContext
        Private phParentContainer As PlaceHolder
        Private litControlPlacement As Literal

        ''' <summary>
        ''' Writes one tr into ParentContainer containing an optional help cell, a label cell, an
        ''' input cell and an optional Reset cell, and loads the row's current value into the input.
        ''' </summary>
        Public Sub New(
                ByVal BackgroundColor As Color,
                ByVal ParentContainer As PlaceHolder,
                ByVal SettingsEntry As DataRow,
                ByVal ObjectType As String)
            Dim ctlTextBox As TextBox
            Dim ctlBooleanBox As BooleanSetting
            Dim ctlNumericUpDown As NumericUpDown
            Dim ctlColorSetting As ColorSetting
            Dim dvLocations As DataView
            Dim drpFacility As DropDownList
            Dim drpList As DropDownList
            Dim ctdData As BusinessLayer.CodeTable
            Dim dvCodeTable As DataView
            Dim htdtDateBox As HTDateBox

            ' The nested control reads the session context directly, because it is not handed one
            ' by LoadData.
            sc = CType(System.Web.HttpContext.Current.Session("sessionContext"), SessionContext)

            phParentContainer = ParentContainer
            strObjectType = ObjectType
            drData = SettingsEntry
            ' Compared in upper case, so "s", "f" and "u" are accepted too.
            Select Case ObjectType.ToUpper
                Case "S", "F" '------ Site or facility --------------------------------------------
                    gObjectID = sc.Facility.Id
                Case "U"
                    gObjectID = sc.User.Id
                Case Else
                    ' An unrecognised type only shows a popup; construction continues, with
                    ' gObjectID left at Guid.Empty.
                    Common.PopupMessage(Response, "SettingsEntry:Constructor" & ControlChars.Lf & ControlChars.Lf & _
                        "Handler not defined for ObjectType '" & ObjectType & "'." & ControlChars.Lf & ControlChars.Lf & _
                        "This is a programming bug!")
            End Select

            '------ Setup the background of the row ----------------------------------------
            Common.WriteHTMLToPage(phParentContainer, "<tr bgcolor='" & ColorTranslator.ToHtml(BackgroundColor) & "'>")

            '------ Setup a ? button for 'droppable' descriptions --------------------------
            '       This is optional.
            If Not (drData("description") Is Nothing) AndAlso drData("description").ToString.Trim <> String.Empty Then
                ' Rows without a description get no help cell at all, so those rows have one cell
                ' fewer.
                Common.WriteHTMLToPage(phParentContainer, "<td>")
                btnDetails = New HtmlImage
                ' The icon path is built from the application root, so it resolves under a virtual
                ' directory.
                btnDetails.Src = System.Web.HttpContext.Current.Request.ApplicationPath & "/Graphics/HelpIcon.jpg"
                ' Single quotes are escaped because the text sits inside a single-quoted
                ' JavaScript string; for example, a name O'Neil becomes O\'Neil, and \n\n makes a
                ' blank line in the alert.
                btnDetails.Attributes.Add("onclick", "alert('" & drData("nice_param_name").ToString.Replace("'", "\'") & " Details\n\n" & _
                    drData("description").ToString.Replace("'", "\'") & "');")
                phParentContainer.Controls.Add(btnDetails)
                Common.WriteHTMLToPage(phParentContainer, "</td>")
            End If

            '------ Setup a label for the description --------------------------------------
            Common.WriteHTMLToPage(phParentContainer, "<td>")
            ' The label shows the same nice_param_name that is used in Save error messages.
            lblDescription = New Label
            lblDescription.CssClass = "prompt_text"
            lblDescription.Text = drData("nice_param_name").ToString
            lblDescription.Width = 200
            phParentContainer.Controls.Add(lblDescription)
            Common.WriteHTMLToPage(phParentContainer, "</td>")

            '------ Setup a control to enter/edit the value -----------------------------------
            Common.WriteHTMLToPage(phParentContainer, "<td>")
            ' The domain decides the control. Text-style controls are loaded from NiceValue, while
            ' the list domains are loaded from Value so the stored key can be matched.
            Select Case drData("data_domain").ToString.ToUpper
                Case "FLOAT"
                    ctlTextBox = New TextBox
                    ' The control is added to the placeholder before its value is set, so it sits
                    ' inside the open td.
                    phParentContainer.Controls.Add(ctlTextBox)
                    ctlTextBox.Width = 50
                    EntryControl = ctlTextBox
                    ' For example, a FLOAT row whose NiceValue is "2.5" shows 2.5 in a 50-pixel
                    ' box.
                    Value = drData("NiceValue").ToString

                Case "STRING", "FOLDER_PATH"
                    ctlTextBox = New TextBox
                    phParentContainer.Controls.Add(ctlTextBox)
                    ctlTextBox.Width = 250
                    EntryControl = ctlTextBox
                    Value = drData("NiceValue").ToString

                Case "BOOLEAN"
                    ' User controls loaded from .ascx files are created through LoadControl, not
                    ' New.
                    ctlBooleanBox = CType(Me.LoadControl("~/Controls/HTSetup/BooleanSetting.ascx"), BooleanSetting)
                    phParentContainer.Controls.Add(ctlBooleanBox)
                    EntryControl = ctlBooleanBox
                    Value = drData("NiceValue").ToString

                Case "INTEGER"
                    ' The setter converts the stored text to Int16 and ignores failures.
                    ctlNumericUpDown = CType(Me.LoadControl("~/Controls/UpDown/NumericUpDown.ascx"), NumericUpDown)
                    phParentContainer.Controls.Add(ctlNumericUpDown)
                    EntryControl = ctlNumericUpDown
                    Value = drData("NiceValue").ToString

                Case "COLOR"
                    ' The key ButtonColor_ plus the ClientID is also written by btnDefault_Click
                    ' and removed by SaveEntry.
                    ctlColorSetting = CType(Me.LoadControl("~/Controls/HTSetup/ColorSetting.ascx"), ColorSetting)
                    phParentContainer.Controls.Add(ctlColorSetting)
                    EntryControl = ctlColorSetting
                    ' The stored colour is cleared only on the first load, so a Reset colour
                    ' stored during a postback survives the rebuild.
                    If Not phParentContainer.Page.IsPostBack Then
                        System.Web.HttpContext.Current.Session.Remove("ButtonColor_" & ctlColorSetting.ClientID)
                    End If
                    Value = drData("NiceValue").ToString

                Case "FACILITY"
                    '---- Setup a dropdown list ---------------
                    drpFacility = New DropDownList
                    phParentContainer.Controls.Add(drpFacility)

                    dvLocations = New DataView
                    dvLocations = sc.VisibleFacilityList
                    ' List text comes from party_name and values from id, with Guid.Empty's string
                    ' and "-Blank-" passed as the extra arguments. Picking that value later makes
                    ' SaveEntry remove an existing setting.
                    Common.SetupDropDownList(drpFacility, dvLocations, "party_name", "id", Guid.Empty.ToString, "-Blank-")

                    EntryControl = drpFacility
                    ' The list is matched on the stored key (Value), not on the display text.
                    Value = drData("Value").ToString

                Case "VWSCREENINGTESTTYPES", "NURSERY_LEVEL", "INSURANCE_TYPE"
                    '---- Setup a dropdown list ---------------
                    drpList = New DropDownList
                    phParentContainer.Controls.Add(drpList)

                    ' Opens a code table reader using the application connection string, the
                    ' current user name and the session's database timeout.
                    ctdData = New BusinessLayer.CodeTable(Common.ConnectionString, sc.User.Name, sc.DatabaseTimeout)
                    ' The code table name is the data_domain itself, and the first table is copied
                    ' before the view is made.
                    dvCodeTable = New DataView(ctdData.getFullCodeTableList(drData("data_domain").ToString).Tables(0).Copy)
                    ' Only rows with visibility 1 become list items.
                    dvCodeTable.RowFilter = "visibility = 1"
                    Common.SetupDropDownList(drpList, dvCodeTable, "description", "code", Guid.Empty.ToString, "-Blank-")

                    EntryControl = drpList
                    Value = drData("Value").ToString

                Case "DATETIME"
                    ' DATETIME also loads a user control; its CalendarDate and IsFullDate drive
                    ' the value and the check.
                    htdtDateBox = CType(LoadControl("~/Controls/HTDateBox/HTDateBox.ascx"), HTDateBox)
                    phParentContainer.Controls.Add(htdtDateBox)
                    EntryControl = htdtDateBox
                    Value = drData("NiceValue").ToString

                ' An unknown domain leaves EntryControl as Nothing; the other members show a popup
                ' for the same domain instead of using it.
                Case Else
                    Common.PopupMessage(System.Web.HttpContext.Current.Response, "Initialization" + ControlChars.Lf + ControlChars.Lf + _
                        "A handler was not set up to handle a data_domain item of type: " + drData("data_domain") + ControlChars.Lf + _
                        ControlChars.Lf + "This is a programming bug!")
            End Select
            ' The input cell is closed even when no control was created.
            Common.WriteHTMLToPage(phParentContainer, "</td>")

            '----------------------------------------------------------------------------
            '------ Setup a default all button, if this is a valid setting ----- 
            '----------------------------------------------------------------------------
            If Not (drData("data_domain") Is Nothing) AndAlso drData("data_domain").ToString.Trim <> String.Empty Then
                ' A Reset button is added only for rows that have a data_domain.
                Common.WriteHTMLToPage(phParentContainer, "<td>")
                btnDefault = New Button
                btnDefault.Text = "Reset"
                btnDefault.Width = 50
                btnDefault.CssClass = "button_common"
                ' The handler is attached as the control is built, so the Click is raised on
                ' postback only if LoadData rebuilds the entries again on that request.
                AddHandler btnDefault.Click, AddressOf btnDefault_Click
                phParentContainer.Controls.Add(btnDefault)
                Common.WriteHTMLToPage(phParentContainer, "</td>")
            End If

            '------ End the background of the row ----------------------------------------
            Common.WriteHTMLToPage(phParentContainer, "</tr>")
        End Sub

        '######################################################################################################################################
        '------ Setting Type -----------------------------------------------------------------------------------------------------------------
        Public Property Value() As String
            Get
                Dim ctlTextBox As TextBox
                Dim ctlBooleanBox As BooleanSetting
                Dim ctlNumericUpDown As NumericUpDown
                Dim ctlColorSetting As ColorSetting
                Dim drpList As DropDownList
                Dim htdtDateBox As HTDateBox

                ' Reads the control into the stored text form that SaveEntry compares and saves.
                Select Case drData("data_domain").ToString.ToUpper
                    Case "FLOAT", "STRING", "FOLDER_PATH"
                        ctlTextBox = CType(EntryControl, TextBox)
                        Return ctlTextBox.Text
                    Case "BOOLEAN"
                        ctlBooleanBox = CType(EntryControl, BooleanSetting)
                        ' Booleans are stored as "Y" or "N".
                        Return CStr(IIf(ctlBooleanBox.Value = True, "Y", "N"))
                    Case "INTEGER"
                        ctlNumericUpDown = CType(EntryControl, NumericUpDown)
                        Return CStr(ctlNumericUpDown.Value)
                    Case "COLOR"
                        ctlColorSetting = CType(EntryControl, ColorSetting)
                        ' Colours are stored as "R|G|B"; pure red gives "255|0|0".
                        Return ctlColorSetting.Value.R.ToString & "|" & ctlColorSetting.Value.G.ToString & "|" & ctlColorSetting.Value.B.ToString()
                    Case "FACILITY", "VWSCREENINGTESTTYPES", "NURSERY_LEVEL", "INSURANCE_TYPE"
                        drpList = CType(EntryControl, DropDownList)
                        ' Returns the selected key, such as a facility id or a code, not the text
                        ' shown.
                        Return drpList.SelectedValue.ToString
                    Case "DATETIME"
                        htdtDateBox = CType(EntryControl, HTDateBox)
                        ' Uses the current culture's short date pattern.
                        Return htdtDateBox.CalendarDate.ToShortDateString
                    Case Else
                        Common.PopupMessage(System.Web.HttpContext.Current.Response, "Entry:Get Value" + ControlChars.Lf + ControlChars.Lf + _
                            "A handler was not set up to handle a data_domain item of type: " + drData("data_domain") + ControlChars.Lf + _
                            ControlChars.Lf + "This is a programming bug!")
                        ' Unknown domains read as empty text after the popup.
                        Return String.Empty
                End Select
            End Get
            Set(ByVal value As String)
                Dim ctlTextBox As TextBox
                Dim ctlBooleanBox As BooleanSetting
                Dim ctlNumericUpDown As NumericUpDown
                Dim ctlColorSetting As ColorSetting
                Dim strColors() As String
                Dim clrColor As Color
                Dim drpList As DropDownList
                Dim htdtDateBox As HTDateBox

                ' Parses the stored text into the control; parse failures are swallowed, so the
                ' control keeps whatever it showed before.
                Select Case drData("data_domain").ToString.ToUpper
                    Case "FLOAT", "STRING", "FOLDER_PATH"
                        ctlTextBox = CType(EntryControl, TextBox)
                        ctlTextBox.Text = value
                    Case "BOOLEAN"
                        ctlBooleanBox = CType(EntryControl, BooleanSetting)
                        ' Only "Y" counts as true after trimming and uppercasing: " y " gives
                        ' True, while "1" or "true" give False.
                        ctlBooleanBox.Value = CBool(IIf(value.Trim.ToUpper = "Y", True, False))
                    Case "INTEGER"
                        ctlNumericUpDown = CType(EntryControl, NumericUpDown)
                        Try
                            ' Text that is not a number, or that lies outside -32768 to 32767,
                            ' leaves the control unchanged.
                            ctlNumericUpDown.Value = Convert.ToInt16(value)
                        Catch
                        End Try
                    Case "COLOR"
                        ctlColorSetting = CType(EntryControl, ColorSetting)
                        Try
                            ' "0|128|255" splits into three parts and becomes Color.FromArgb(0,
                            ' 128, 255). Fewer than three parts or a component above 255 throws
                            ' and is ignored.
                            strColors = value.Split("|".ToCharArray)
                            clrColor = Color.FromArgb(Convert.ToInt16(strColors(0)), Convert.ToInt16(strColors(1)), Convert.ToInt16(strColors(2)))
                            ctlColorSetting.Value = clrColor
                        Catch
                        End Try
                    Case "FACILITY", "VWSCREENINGTESTTYPES", "NURSERY_LEVEL", "INSURANCE_TYPE" '------ A dropdown list ---------------------------------------------------------------
                        drpList = CType(EntryControl, DropDownList)
                        Try
                            ' An empty list is left alone, since there is no item to fall back to.
                            If drpList.Items.Count > 0 Then
                                ' If the key is not in the list, the first item is selected
                                ' instead, either through the index check or through the catch.
                                drpList.SelectedValue = value
                                If drpList.SelectedIndex = -1 Then drpList.SelectedIndex = 0
                            End If
                        Catch ex As Exception
                            drpList.SelectedIndex = 0
                        End Try
                    Case "DATETIME"
                        htdtDateBox = CType(EntryControl, HTDateBox)
                        ' Empty or unparseable text leaves the box's current date.
                        Try
                            htdtDateBox.CalendarDate = Convert.ToDateTime(value.ToString)
                        Catch ex As Exception
                        End Try
                    Case Else
                        ' No control is changed for an unknown domain.
                        Common.PopupMessage(System.Web.HttpContext.Current.Response, "Entry:Set Value" + ControlChars.Lf + ControlChars.Lf + _
                            "A handler was not set up to handle a data_domain item of type: " + drData("data_domain") + ControlChars.Lf + _
                            ControlChars.Lf + "This is a programming bug!")
                End Select
            End Set
        End Property
        '######################################################################################################################################

        '###########################################################################################################################################
        '------ Nice setting ---------------------------------------------------------------------------------------------------------------------
        Public ReadOnly Property NiceValue() As String
            Get
                Dim ctlBooleanBox As BooleanSetting
                Dim drpList As DropDownList

                ' Gives the display form that is stored next to Value when saving.
                Select Case drData("data_domain").ToString.ToUpper
                    Case "INTEGER", "COLOR", "FLOAT", "STRING", "DATETIME", "FOLDER_PATH"
                        ' For these domains the display form is the stored text itself.
                        Return Value

                    Case "BOOLEAN"
                        ctlBooleanBox = CType(EntryControl, BooleanSetting)
                        ' Same Y/N form as Value.
                        Return CStr(IIf(ctlBooleanBox.Value = True, "Y", "N"))

                    Case "FACILITY", "VWSCREENINGTESTTYPES", "NURSERY_LEVEL", "INSURANCE_TYPE"
                        drpList = CType(EntryControl, DropDownList)
                        ' A list returns the shown text, such as a facility name, and empty text
                        ' when nothing is selected.
                        If drpList.SelectedItem Is Nothing Then Return String.Empty
                        Return drpList.SelectedItem.Text

                    Case Else
                        Common.PopupMessage(System.Web.HttpContext.Current.Response, "Entry:Get NiceValue" + ControlChars.Lf + ControlChars.Lf + _
                            "A handler was not set up to handle a data_domain item of type: " + drData("data_domain") + ControlChars.Lf + _
                            ControlChars.Lf + "This is a programming bug!")
                        ' Unknown domains read as empty text after the popup.
                        Return String.Empty
                End Select
            End Get
        End Property
        '###########################################################################################################################################

        '######################################################################################################################################
        '------ Determine if the set is valid ------------------------------------------------------------------------------------------------
        Public Function EntryValid() As Boolean
            Dim ctlTextBox As TextBox
            Dim dblValue As Double
            Dim ctlNumericUpDown As NumericUpDown
            Dim shtValue As Int16
            Dim exError As Exception
            Dim htdtDateBox As HTDateBox

            ' Only FLOAT, INTEGER and DATETIME are actually checked; the other known domains
            ' always pass.
            Select Case drData("data_domain").ToString.ToUpper
                Case "FLOAT"
                    Try
                        ctlTextBox = CType(EntryControl, TextBox)
                        dblValue = Convert.ToDouble(ctlTextBox.Text)
                        Return True
                    Catch
                        Return False
                    End Try

                Case "INTEGER" '------ Numeric 
                    Try
                        ctlNumericUpDown = CType(EntryControl, NumericUpDown)
                        ' The control's value must fit an Int16 to pass.
                        shtValue = Convert.ToInt16(ctlNumericUpDown.Value)
                        Return True
                    Catch exError
                        Return False
                    End Try

                Case "DATETIME"
                    htdtDateBox = CType(EntryControl, HTDateBox)
                    ' Defers to the date box's own completeness check.
                    Return htdtDateBox.IsFullDate

                Case "STRING", "BOOLEAN", "COLOR", "FACILITY", "VWSCREENINGTESTTYPES", "NURSERY_LEVEL", "INSURANCE_TYPE", "FOLDER_PATH"
                    Return True

                Case Else
                    Common.PopupMessage(System.Web.HttpContext.Current.Response, "Entry Valid" + ControlChars.Lf + ControlChars.Lf + _
                        "A handler was not set up to handle a data_domain item of type: " + drData("data_domain") + ControlChars.Lf + _
                        ControlChars.Lf + "This is a programming bug!")
                    ' An unknown domain counts as invalid, so Save reports it and stages nothing.
                    Return False
            End Select
        End Function
        '######################################################################################################################################

        '######################################################################################################################################
        '------ Save an entry ----------------------------------------------------------------------------------------------------------------
        Public Function SaveEntry() As Boolean
            Dim bEntryChanged As Boolean = False
            Dim ctlColorSetting As ColorSetting

            ' Each domain is compared with the same column it was loaded from, so an untouched row
            ' does not count as changed and stages nothing.
            Select Case drData("data_domain").ToString.ToUpper
                Case "FLOAT", "STRING", "BOOLEAN", "INTEGER", "COLOR", "DATETIME", "FOLDER_PATH"
                    If Value <> drData("NiceValue").ToString Then bEntryChanged = True

                Case "FACILITY", "VWSCREENINGTESTTYPES", "NURSERY_LEVEL", "INSURANCE_TYPE"
                    If Value <> drData("Value").ToString Then bEntryChanged = True

                Case Else
                    Common.PopupMessage(System.Web.HttpContext.Current.Response, "Save Entry" + ControlChars.Lf + ControlChars.Lf + _
                        "A handler was not set up to handle a data_domain item of type: " + drData("data_domain") + ControlChars.Lf + _
                        ControlChars.Lf + "This is a programming bug!")
                    ' Only an unknown domain makes SaveEntry return False.
                    Return False
            End Select

            If bEntryChanged Then

                '------ Check to see if the setting has been deleted
                If Not drData.IsNull("id") AndAlso (Value = drData("system_wide_default").ToString OrElse _
                   Value = Guid.Empty.ToString) Then
                    sc.Facility.Settings.RemoveSetting(New Guid(drData("id").ToString))
                Else
                    ' Saves both the raw value and its display form against the setting code and
                    ' the owner chosen in the constructor.
                    sc.Facility.Settings.AddorModifySetting(drData("code_id").ToString, strObjectType, gObjectID, Value, NiceValue)
                End If
                If drData("data_domain").ToString.ToUpper = "COLOR" Then
                    ctlColorSetting = CType(EntryControl, ColorSetting)
                    ' Clears the stored Reset colour once the value has been staged.
                    Session.Remove("ButtonColor_" & ctlColorSetting.ClientID)
                End If
            End If
            ' Returns True whether or not anything changed.
            Return True
        End Function
        '######################################################################################################################################

        '######################################################################################################################################
        '------ Get descriptions  ------------------------------------------------------------------------------------------------------------
        Public ReadOnly Property ShortDescription() As String
            Get
                ' Used to name the row in Save's error messages.
                Return drData("nice_param_name").ToString
            End Get
        End Property

        Public ReadOnly Property LongDescription() As String
            Get
                ' The same text the help icon shows in its alert.
                Return drData("description").ToString
            End Get
        End Property
        '######################################################################################################################################

        '############################################################################################################
        '------ A button to set all values for one given setting -----------------------------------------------------
        Public Sub btnDefault_Click( _
            ByVal sender As Object, _
            ByVal e As EventArgs)
            Dim ctlColorSetting As ColorSetting

            ' Only resets the control to system_wide_default; nothing is saved until a later Save
            ' sees the new value differ from the loaded one.
            Select Case drData("data_domain").ToString.ToUpper
                Case "COLOR"
                    ctlColorSetting = CType(EntryControl, ColorSetting)
                    ' Any older stored colour is removed before the value is reset.
                    Session.Remove("ButtonColor_" & ctlColorSetting.ClientID)
                    Value = drData("system_wide_default").ToString
                    ' The reset colour is then stored under the same ClientID key that the
                    ' constructor clears on first load and SaveEntry clears after saving.
                    Session("ButtonColor_" & ctlColorSetting.ClientID) = ctlColorSetting.Value

                Case Else
                    ' Other domains go through the Value setter, so a default that cannot be
                    ' parsed leaves the control as it was.
                    Value = drData("system_wide_default").ToString
            End Select
        End Sub
        '############################################################################################################

    End Class


End Class
