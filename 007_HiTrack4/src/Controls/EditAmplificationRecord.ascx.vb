' Loads one existing amplification record for the current baby into dropdowns, text boxes and date
' boxes, checks the dates when the user saves, and writes the edited values back through the
' business layer. Page_Load restores the session context and the business objects from session. On
' the first request only, it binds the code-table dropdowns and then fills them from the record
' whose id is in Session("ampid"). The save button runs date validation, and when no errors are
' found it passes through Add, insertAmplificationRecord and EditEar to EditAmplification, using
' the same Session("ampid"). A successful save refreshes the parent window, closes this popup and
' sets Session("EditAmp") to "yes".
Option Strict On

Imports System.Web.UI
Imports System.Web.UI.WebControls

Imports HiTrack_4.Common
Imports HiTrack_4.BusinessLayer
Imports HiTrack_4.ErrorMessages
Imports HiTrack_4.ErrorLog

Namespace Controls
    Public Class EditAmplificationRecord
        Inherits System.Web.UI.UserControl


#Region " Web Form Designer Generated Code "
        Protected WithEvents lblBabyName As System.Web.UI.WebControls.Label
        ''' <summary>
        ''' Despite its name, this dropdown supplies the ear value of the record being edited. On
        ''' load its selection is found by matching item text against the record's "ear" column, and
        ''' on save its SelectedValue is sent as-is.
        ''' </summary>
        Protected WithEvents ddlLeftEar As System.Web.UI.WebControls.DropDownList

        ''' <summary>
        ''' These three dropdowns are filled from code tables, so their item values are Guid strings
        ''' that EditEar parses. Their first item is always the blank entry added by BindingDDL.
        ''' </summary>
        Protected WithEvents L_ddlType As System.Web.UI.WebControls.DropDownList
        Protected WithEvents L_ddlStyle As System.Web.UI.WebControls.DropDownList
        Protected WithEvents L_ddlProcessingType As System.Web.UI.WebControls.DropDownList
        Protected WithEvents L_txtManufacturer As System.Web.UI.WebControls.TextBox
        Protected WithEvents L_txtModelNumber As System.Web.UI.WebControls.TextBox
        Protected WithEvents L_txtSerialNumber As System.Web.UI.WebControls.TextBox

        Protected WithEvents btnSave As System.Web.UI.WebControls.Button

        'NOTE: The following placeholder declaration is required by the Web Form Designer.
        'Do not delete or move it.
        Private designerPlaceholderDeclaration As System.Object

        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        End Sub

        Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
            'CODEGEN: This method call is required by the Web Form Designer
            'Do not modify it using the code editor.
            InitializeComponent()
        End Sub

#End Region

        Protected WithEvents btnHidden As System.Web.UI.WebControls.Button
        'The following is used for finding JavaScript postbacks.
        Protected WithEvents hidPostBack As System.Web.UI.HtmlControls.HtmlInputHidden

        ''' <summary>
        ''' On save, an empty date box is sent as 1 January 1900 rather than DateTime.MinValue; see
        ''' getFitted_Date and the three functions after it.
        ''' </summary>
        Protected FittedDate As HTDateBox
        Protected DiscontinuedDate As HTDateBox
        Protected WarrantyDate As HTDateBox
        Protected PurchaseDate As HTDateBox
        ''' <summary>
        ''' Set in both Page_Load and btnSave_Click, so the save path never relies on a value left
        ''' from an earlier request.
        ''' </summary>
        Private sc As SessionContext
        Private m_Audiogram As Audiogram
        Private m_CodeTableamp As BusinessLayer.CodeTable
        Private m_Amplification As Amplification

        ''' <summary>
        ''' Holds the fitter for the record; its selected value is parsed into person_id when
        ''' saving.
        ''' </summary>
        Protected lckAudiologist As LockableDDL

        ''' <summary>
        ''' If ValidateSessionForPopUp returns False, the handler exits before any business object
        ''' is fetched. Loading happens only when IsPostBack is False; on postbacks the controls
        ''' keep their values from view state, so the user's edits are not overwritten.
        ''' </summary>
        Private Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
            'Store the sessioncontext for easy access
            sc = CType(Session("sessionContext"), SessionContext)

            'See if we timed out and require the user to log back in.
            If Not Common.ValidateSessionForPopUp(False, sc, Response) Then Exit Sub

            'Get the business layer
            m_Audiogram = CType(Common.GetBLObject("Audiogram", Session), BusinessLayer.Audiogram)
            m_CodeTableamp = CType(Common.GetBLObject("CodeTable", Session), BusinessLayer.CodeTable)
            m_Amplification = CType(Common.GetBLObject("Amplification", Session), BusinessLayer.Amplification)
            ' BindDDLs must run before bindValues, because setDdls looks for items by text;
            ' against empty lists every lookup would return -1.
            If Not IsPostBack Then
                lblBabyName.Text = "Edit Amplification Entry "
                'Bind AudiologistDropDown
                BindDDLs()
                'Bind Header
                bindValues(CType(Session("ampid"), System.Guid))
            End If
        End Sub

#Region "Search Methods"
        Private Sub BindDDLs()
            BindAudiologistsDDL()
            BindStyleDDL()
            BindTypeDDL()
            BindProcessingTypeDDL()
        End Sub
        Private Sub BindAudiologistsDDL()
            'facility user data
            Dim f As New BusinessLayer.Facility(Common.ConnectionString, sc.User.Name, sc.DatabaseTimeout)

            'audiologist
            Dim dt As DataTable = f.PersonKnownToFacilityBySystemUseType(sc.Facility.Id, New System.Guid(StaticData.SystemUseType.Audiologist)).Tables(0)
            ' Shows each person's FullName and uses their id as the item value. Locking is then
            ' turned off so the user can change the fitter.
            lckAudiologist.SetParameters(dt, "", System.Guid.Empty, "FullName", "id")
            lckAudiologist.LockingAvailable = False
        End Sub
        Private Sub BindStyleDDL()
            Dim ds As DataSet

            Dim function_type As String = "Amplification_Style"
            ' The returned DataSet is read through its "CodeType" table by BindingDDL; the same
            ' pattern repeats for type and processing type.
            ds = m_CodeTableamp.getCodeTableList(function_type)
            BindingDDL(ds, L_ddlStyle, "CodeType", "description", "code")

        End Sub
        Private Sub BindTypeDDL()
            Dim ds As DataSet

            Dim function_type As String = "Amplification_Type"
            ds = m_CodeTableamp.getCodeTableList(function_type)
            BindingDDL(ds, L_ddlType, "CodeType", "description", "code")
        End Sub
        Private Sub BindProcessingTypeDDL()
            Dim ds As DataSet

            Dim function_type As String = "Processing_Type"
            ds = m_CodeTableamp.getCodeTableList(function_type)
            BindingDDL(ds, L_ddlProcessingType, "CodeType", "description", "code")

        End Sub
        ''' <summary>
        ''' DataMember selects the table inside the DataSet. The blank item is inserted only after
        ''' DataBind so that it sits at index 0 ahead of the bound rows.
        ''' requiredLeftFieldsNotEntered depends on index 0 being this blank entry.
        ''' </summary>
        Private Sub BindingDDL(ByVal ds As DataSet, ByVal ddl As DropDownList, ByVal DataMember As String, ByVal _
                               DataTextField As String, ByVal DataValueField As String)
            With ddl
                'bind the session to Codetable
                .DataSource = ds
                .DataMember = DataMember
                .DataTextField = DataTextField
                .DataValueField = DataValueField
                .DataBind()
                'add an empty Item
                .Items.Insert(0, "")
                .SelectedIndex = -1
            End With
        End Sub
#End Region

        'Fill text boxes with appropriate values from unit
        Public Sub bindValues(ByVal id As System.Guid)
            'Get the amplification records of the baby.
            Dim ampDs As DataSet
            Dim id2 As Guid
            id2 = getBabyId()
            ' Both calls take the baby id from the session context. The second returns the
            ' position of record id within the first's rows, and that index i is used for every
            ' later Rows(i) read.
            ampDs = m_Amplification.get_AmplificationRecords(id2)
            Dim i As Int32 = m_Amplification.get_Amplification(id2, id)
            ' If the record cannot be read, no control is filled; the popup has already been told
            ' to refresh its parent and close.
            If Not setSessionFitterId(ampDs, i) Then Exit Sub
            setDdls(ampDs, i)
            setDates(ampDs, i)
            setTextBoxes(ampDs, i)
        End Sub

        ''' <summary>
        ''' Doubles as an existence check: any exception while reading row i, such as an index past
        ''' the end, is taken to mean the record was removed. The user is told, the parent is
        ''' refreshed, the window is closed and False stops bindValues. A null fitter_id is stored
        ''' in Session("fitter_id") as Guid.Empty.
        ''' </summary>
        Private Function setSessionFitterId(ByVal ampDs As DataSet, ByVal i As Integer) As Boolean

            Dim fitterId As Guid
            Try
                If ampDs.Tables("Amplification").Rows(i).IsNull("fitter_id") Then
                    fitterId = Guid.Empty
                Else
                    fitterId = CType(ampDs.Tables("Amplification").Rows(i)("fitter_id"), Guid)
                End If
            Catch
                PopupMessage(Response, "HI*TRACK was unable to load this amplification record.\n\nThis usually occurs because another user deleted this information after you selected it.\n\nThe amplification record view will be refreshed when you click OK.")
                Common.RefreshParent(Response, "")
                Common.CloseWindow(Response)
                Return False
            End Try
            Session("fitter_id") = fitterId
            Return True
        End Function

        ''' <summary>
        ''' Null columns become empty strings, so text left over from view state is never carried
        ''' into a record that has no value.
        ''' </summary>
        Private Sub setTextBoxes(ByVal ampDs As DataSet, ByVal i As Integer)
            If ampDs.Tables("Amplification").Rows(i).IsNull("manufacturer") Then
                L_txtManufacturer.Text = ""
            Else
                L_txtManufacturer.Text = CType(ampDs.Tables("Amplification").Rows(i)("manufacturer"), String)
            End If
            If ampDs.Tables("Amplification").Rows(i).IsNull("model_number") Then
                L_txtModelNumber.Text = ""
            Else
                L_txtModelNumber.Text = CType(ampDs.Tables("Amplification").Rows(i)("model_number"), String)
            End If

            If ampDs.Tables("Amplification").Rows(i).IsNull("serial_number") Then
                L_txtSerialNumber.Text = ""
            Else
                L_txtSerialNumber.Text = CType(ampDs.Tables("Amplification").Rows(i)("serial_number"), String)
            End If
        End Sub

        ''' <summary>
        ''' A null date calls Reinitialize to clear the box instead of assigning a value.
        ''' </summary>
        Private Sub setDates(ByRef ampDs As DataSet, ByVal i As Integer)
            If ampDs.Tables("Amplification").Rows(i).IsNull("date_fitted") Then
                FittedDate.Reinitialize()
            Else
                FittedDate.CalendarDate = CType(ampDs.Tables("Amplification").Rows(i)("date_fitted"), DateTime)
            End If

            If ampDs.Tables("Amplification").Rows(i).IsNull("discontinued_date") Then
                DiscontinuedDate.Reinitialize()
            Else
                DiscontinuedDate.CalendarDate = CType(ampDs.Tables("Amplification").Rows(i)("discontinued_date"), DateTime)
            End If

            If ampDs.Tables("Amplification").Rows(i).IsNull("warranty_date") Then
                WarrantyDate.Reinitialize()
            Else
                WarrantyDate.CalendarDate = CType(ampDs.Tables("Amplification").Rows(i)("warranty_date"), DateTime)
            End If

            If ampDs.Tables("Amplification").Rows(i).IsNull("date_of_purchase") Then
                PurchaseDate.Reinitialize()
            Else
                PurchaseDate.CalendarDate = CType(ampDs.Tables("Amplification").Rows(i)("date_of_purchase"), DateTime)
            End If

        End Sub

        ''' <summary>
        ''' Ear, type, style and processing type are matched by display text, not by code. For
        ''' example, a type_desc equal to an item's text selects that item, while a description with
        ''' no matching item gives -1 and clears the selection.
        ''' </summary>
        Private Sub setDdls(ByRef ampDs As DataSet, ByVal i As Integer)
            'add the selected value of the drop down
            Me.ddlLeftEar.SelectedIndex = FindDropDownIndex(ddlLeftEar, ampDs.Tables("Amplification").Rows(i)("ear").ToString)
            'add the selected Value of the Audiologist dropdown
            lckAudiologist.LockedText = ampDs.Tables("Amplification").Rows(i)("FullName").ToString
            If Not ampDs.Tables("Amplification").Rows(i).IsNull("fitter_id") Then
                lckAudiologist.SelectedValue = New Guid(ampDs.Tables("Amplification").Rows(i)("fitter_id").ToString)
            End If
            'add the selected Value of the Amplification Type dropdown
            L_ddlType.SelectedIndex = FindDropDownIndex(L_ddlType, ampDs.Tables("Amplification").Rows(i)("type_desc").ToString)
            'add the selected Value of the Style dropdown
            L_ddlStyle.SelectedIndex = FindDropDownIndex(L_ddlStyle, ampDs.Tables("Amplification").Rows(i)("style_desc").ToString)
            'add the selected value of the Processing Type dropdown
            L_ddlProcessingType.SelectedIndex = FindDropDownIndex(L_ddlProcessingType, ampDs.Tables("Amplification").Rows(i)("processing_type_desc").ToString)
        End Sub


        ''' <summary>
        ''' Linear, case-sensitive exact comparison on item text; the first match wins, and -1 means
        ''' not found.
        ''' </summary>
        Private Function FindDropDownIndex(ByVal DropDown As DropDownList, ByVal Value As String) As Integer
            For i As Integer = 0 To DropDown.Items.Count - 1
                If DropDown.Items(i).Text = Value Then
                    Return i
                End If
            Next
            Return -1
        End Function


        'Get baby id from session
        Private Function getBabyId() As Guid
            Return sc.Baby.Id
        End Function



        ''' <summary>
        ''' Despite its name, this updates the existing record. When the type is blank, a popup
        ''' appears and the window stays open for correction; only a completed save refreshes the
        ''' parent and closes the popup.
        ''' </summary>
        Private Sub Add()
            Dim isAdded As Boolean = False
            ' InitialiseValues has no body, so this call has no effect.
            InitialiseValues()
            If requiredLeftFieldsNotEntered() Then
                setLabel()
            Else
                insertAmplificationRecord("Left")
                isAdded = True
            End If
            If isAdded Then
                Common.RefreshParent(Response, "")
                Common.CloseWindow(Response)
                Session("EditAmp") = "yes"
            End If
        End Sub

        Private Sub InitialiseValues()

        End Sub
        ''' <summary>
        ''' Index 0 is the blank item from BindingDDL, so leaving the type unselected blocks the
        ''' save. Style and processing type are optional.
        ''' </summary>
        Private Function requiredLeftFieldsNotEntered() As Boolean
            If L_ddlType.SelectedIndex.Equals(0) Then
                Return True
            Else
                Return False
            End If
        End Function
        Private Sub setLabel()
            PopupMessage(Response, "Amplification Type must be entered!")
        End Sub

        Private Sub insertAmplificationRecord(ByVal ear_Type As String)
            Dim baby_id As Guid = getBabyId()

            ' Add always passes "Left", so this branch is the only path that saves.
            If ear_Type.Equals("Left") Then
                EditEar(baby_id)
            End If

        End Sub

        ''' <summary>
        ''' A style, type or processing type left blank keeps the Guid structure's default value,
        ''' because New Guid is called only for non-empty item values. The text boxes are sent
        ''' exactly as entered, including empty strings.
        ''' </summary>
        Private Sub EditEar(ByVal baby_id As Guid)
            Dim ear As String = ddlLeftEar.SelectedValue
            Dim person_id As Guid
            Dim manufacturer As String
            Dim model_number As String
            Dim processing_type_id As Guid
            Dim serial_number As String

            Dim style_id As Guid
            If L_ddlStyle.SelectedItem.Value <> "" Then
                style_id = New Guid(L_ddlStyle.SelectedItem.Value)
            End If

            Dim amplification_type_id As Guid
            If L_ddlType.SelectedItem.Value <> "" Then
                amplification_type_id = New Guid(L_ddlType.SelectedItem.Value)
            End If

            manufacturer = L_txtManufacturer.Text
            model_number = L_txtModelNumber.Text
            serial_number = L_txtSerialNumber.Text

            If L_ddlProcessingType.SelectedItem.Value <> "" Then
                processing_type_id = New Guid(L_ddlProcessingType.SelectedItem.Value)
            End If

            ' The fitter's selected value must parse as a Guid. The record id is read again from
            ' Session("ampid"), the key the load used, so both sides work on the same record.
            person_id = New Guid(lckAudiologist.SelectedValue.ToString)
            m_Amplification.EditAmplification(CType(Session("ampid"), Guid), baby_id, ear, style_id, _
                                              amplification_type_id, getFitted_Date(), getDiscontinued_Date(), _
                                              manufacturer, model_number, serial_number, getWarranty_Date(), getDate_Of_Purchase(), person_id, _
                                              processing_type_id)
        End Sub

        ''' <summary>
        ''' Every date box is checked, and all failing checks show their messages before errorsExist
        ''' decides whether to save. A blank fitted date only warns and does not block. The warranty
        ''' date has no future-date check, and the discontinued and purchase dates may be blank.
        ''' </summary>
        Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
            Dim errorsExist As Boolean = False

            'Store the sessioncontext for easy access
            sc = CType(Session("sessionContext"), SessionContext)

            'See if we timed out and require the user to log back in.
            If Not Common.ValidateSessionForPopUp(False, sc, Response) Then Exit Sub

            If Not FittedDate.IsEmpty Then

                If Not FittedDate.IsFullDate Then
                    Common.PopupMessage(Response, "The Date Fitted is either invalid or not in the correct format: MM/DD/YYYY")
                    errorsExist = True
                End If

                ' A result of -1 from comparing with today's month, day and year is treated as the
                ' entered date being later than today. This check also runs when IsFullDate has
                ' already failed, so one box can raise two messages.
                If FittedDate.ComparePassedDateToInternalDate(CType(System.DateTime.Now.Month, Int16), CType(System.DateTime.Now.Day, Int16), CType(System.DateTime.Now.Year, Int16)) = -1 Then
                    Common.PopupMessage(Response, "The Date Fitted should not be later than today's date!")
                    errorsExist = True
                End If
            Else
                ' This warning does not set errorsExist, so the record is still saved.
                Common.PopupMessage(Response, "Warning:  The Date Fitted is blank.  Without a fitted date, this record will not be counted on the JCIH 2007 Benchmark for Amplification Report.")
            End If

            If Not DiscontinuedDate.IsEmpty Then
                If Not DiscontinuedDate.IsFullDate Then
                    Common.PopupMessage(Response, "The Date Discontinued is either invalid or not in the correct format: MM/DD/YYYY")
                    errorsExist = True
                End If

                If DiscontinuedDate.ComparePassedDateToInternalDate(CType(System.DateTime.Now.Month, Int16), CType(System.DateTime.Now.Day, Int16), CType(System.DateTime.Now.Year, Int16)) = -1 Then
                    Common.PopupMessage(Response, "The Date Discontinued should not be later than today's date!")
                    errorsExist = True
                End If
            End If

            If Not WarrantyDate.IsEmpty Then
                If Not WarrantyDate.IsFullDate Then
                    Common.PopupMessage(Response, "The Warranty Date is either invalid or not in the correct format: MM/DD/YYYY")
                    errorsExist = True
                End If
            End If

            If Not PurchaseDate.IsEmpty Then
                If Not PurchaseDate.IsFullDate Then
                    Common.PopupMessage(Response, "The Purchase Date is either invalid or not in the correct format: MM/DD/YYYY")
                    errorsExist = True
                End If

                If PurchaseDate.ComparePassedDateToInternalDate(CType(System.DateTime.Now.Month, Int16), CType(System.DateTime.Now.Day, Int16), CType(System.DateTime.Now.Year, Int16)) = -1 Then
                    Common.PopupMessage(Response, "The Purchase Date should not be later than today's date!")
                    errorsExist = True
                End If
            End If

            ' Add runs only when every check passed; any earlier popup message blocks the update.
            If Not errorsExist Then
                Add()
            End If
        End Sub

        ''' <summary>
        ''' A CalendarDate equal to DateTime.MinValue is taken as no date. For example, an unset
        ''' fitted date is sent to EditAmplification as 1900-01-01, while 3 March 2020 passes
        ''' through unchanged.
        ''' </summary>
        Private Function getFitted_Date() As DateTime
            If FittedDate.CalendarDate = System.DateTime.MinValue Then
                Dim d1900 As New DateTime(1900, 1, 1)
                Return d1900
            Else
                Return FittedDate.CalendarDate
            End If
        End Function

        ''' <summary>
        ''' Same MinValue-to-1900 rule as getFitted_Date, for the discontinued date.
        ''' </summary>
        Private Function getDiscontinued_Date() As DateTime
            If DiscontinuedDate.CalendarDate = System.DateTime.MinValue Then
                Dim d1900 As New DateTime(1900, 1, 1)
                Return d1900
            Else
                Return DiscontinuedDate.CalendarDate
            End If
        End Function

        ''' <summary>
        ''' Same MinValue-to-1900 rule, for the warranty date.
        ''' </summary>
        Private Function getWarranty_Date() As DateTime
            If WarrantyDate.CalendarDate = System.DateTime.MinValue Then
                Dim d1900 As New DateTime(1900, 1, 1)
                Return d1900
            Else
                Return WarrantyDate.CalendarDate
            End If
        End Function

        ''' <summary>
        ''' Same MinValue-to-1900 rule, for the purchase date.
        ''' </summary>
        Private Function getDate_Of_Purchase() As DateTime
            If PurchaseDate.CalendarDate = System.DateTime.MinValue Then
                Dim d1900 As New DateTime(1900, 1, 1)
                Return d1900
            Else
                Return PurchaseDate.CalendarDate
            End If
        End Function

    End Class
End Namespace
