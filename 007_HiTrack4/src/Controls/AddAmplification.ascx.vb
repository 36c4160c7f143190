' Lets a user record hearing-aid amplification for the baby in the current session from a popup
' window, with one set of inputs per ear. On the first load it fills the audiologist, style, type
' and processing-type lists, each with a blank first entry meaning no choice. On every load it
' checks the session and limits the date pickers by the baby's birth date and today. Clicking Add
' runs every date rule for both ears; Add then finds which ears hold any data, requires a Type for
' each of those, and saves one record per ear through the Amplification business object. On
' success it warns about blank fitted dates, sets a session flag, refreshes the opener and closes
' the popup.
Namespace Controls
Partial Class AddAmplification
    Inherits System.Web.UI.UserControl

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

#End Region

    ''' <summary>
    ''' Reloaded from the session in Page_Load and again in btnAdd_Click; supplies the user name,
    ''' facility, database timeout and the baby's birth date read throughout the control.
    ''' </summary>
    Private sc As SessionContext
    Private m_Audiogram As BusinessLayer.Audiogram
    ''' <summary>
    ''' Code table object used to fill the style, type and processing-type lists for both ears.
    ''' </summary>
    Private m_CodeTableamp As BusinessLayer.CodeTable
    ''' <summary>
    ''' Business object whose CreateAmplification writes each ear's record.
    ''' </summary>
    Private m_Amplification As BusinessLayer.Amplification
    Dim value As String

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The session check runs before anything reads sc, because the calendar limits below
    ''' dereference sc.Baby; when it fails this method returns and nothing else is set up.
    ''' </summary>
    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        sc = CType(Session("sessionContext"), SessionContext)
        If Not Common.ValidateSessionForPopUp(False, sc, Response) Then
            Return
        End If
        ' The business objects are fetched from the session through Common.GetBLObject on each
        ' request, since the control instance and its fields last only one request.
        m_Audiogram = DirectCast(Common.GetBLObject("Audiogram", Session), BusinessLayer.Audiogram)
        m_CodeTableamp = DirectCast(Common.GetBLObject("CodeTable", Session), BusinessLayer.CodeTable)
        m_Amplification = DirectCast(Common.GetBLObject("Amplification", Session), BusinessLayer.Amplification)
        'Set calendar date range limitations
        L_DateFitted.SetLimitStartRangeFromDate(sc.Baby.DOB)
        R_DateFitted.SetLimitStartRangeFromDate(sc.Baby.DOB)
        L_DateFitted.SetLimitEndRangeFromDate(Date.Now)
        R_DateFitted.SetLimitEndRangeFromDate(Date.Now)

        ' Discontinued dates share the fitted-date window: no earlier than birth, no later than
        ' today.
        L_DiscontinuedDate.SetLimitStartRangeFromDate(sc.Baby.DOB)
        R_DiscontinuedDate.SetLimitStartRangeFromDate(sc.Baby.DOB)
        L_DiscontinuedDate.SetLimitEndRangeFromDate(Date.Now)
        R_DiscontinuedDate.SetLimitEndRangeFromDate(Date.Now)

        ' Purchase dates only get an upper bound of today; the picker allows a purchase before
        ' birth.
        L_PurchaseDate.SetLimitEndRangeFromDate(Date.Now)
        R_PurchaseDate.SetLimitEndRangeFromDate(Date.Now)


        ' Lists are bound only on the first request; on postbacks the dropdowns keep their items
        ' and selections in view state, so rebinding here would wipe the user's choices.
        If Not IsPostBack Then
            lblBabyName.Text = "Add Amplification Entry"
            BindDDLs()
        End If
    End Sub

    ''' <summary>
    ''' The order of the four binders does not matter; each fills the left and right control from
    ''' the same data.
    ''' </summary>
    Private Sub BindDDLs()
        BindAudiologistsDDL()
        BindStyleDDL()
        BindTypeDDL()
        BindProcessingTypeDDL()
    End Sub

    ''' <summary>
    ''' Both ears share one list: people known to the current facility with the audiologist system
    ''' use type, taken from the first table of the returned DataSet.
    ''' </summary>
    Private Sub BindAudiologistsDDL()
        Dim objFac As New BusinessLayer.Facility(Common.ConnectionString, sc.User.Name, sc.DatabaseTimeout)
        Dim dtAudiologistsList As DataTable = objFac.PersonKnownToFacilityBySystemUseType(sc.Facility.Id, New Guid(StaticData.SystemUseType.Audiologist)).Tables(0)

        ' Guid.Empty is passed here, and the ear checks below treat a selected value of Guid.Empty
        ' as no audiologist chosen.
        L_lckAudiologist.SetParameters(dtAudiologistsList, "", System.Guid.Empty, "FullName", "id")
        L_lckAudiologist.LockingAvailable = False
        R_lckAudiologist.SetParameters(dtAudiologistsList, "", System.Guid.Empty, "FullName", "id")
        R_lckAudiologist.LockingAvailable = False
    End Sub

    Private Sub BindStyleDDL()
        Dim dsStyle As DataSet
        ' Shows each code's description and keeps its code as the item value; insertLeftEar and
        ' insertRightEar later parse that value as a Guid.
        dsStyle = m_CodeTableamp.getCodeTableList("Amplification_Style")
        BindingDDL(dsStyle, L_ddlStyle, "CodeType", "description", "code")
        BindingDDL(dsStyle, R_ddlStyle, "CodeType", "description", "code")
    End Sub

    Private Sub BindTypeDDL()
        Dim dsType As DataSet
        ' Same binding for the Type list, whose blank entry is what requiredLeftFieldsNotEntered
        ' and requiredRightFieldsNotEntered test for.
        dsType = m_CodeTableamp.getCodeTableList("Amplification_Type")
        BindingDDL(dsType, L_ddlType, "CodeType", "description", "code")
        BindingDDL(dsType, R_ddlType, "CodeType", "description", "code")
    End Sub

    Private Sub BindProcessingTypeDDL()
        Dim dsProcessingType As DataSet
        ' Same binding for the processing-type list.
        dsProcessingType = m_CodeTableamp.getCodeTableList("Processing_Type")
        BindingDDL(dsProcessingType, L_ddlProcessingType, "CodeType", "description", "code")
        BindingDDL(dsProcessingType, R_ddlProcessingType, "CodeType", "description", "code")
    End Sub

    ''' <summary>
    ''' Binds one table of the DataSet to the dropdown, then inserts an empty item at index 0. Other
    ''' methods rely on this: SelectedIndex 0 means nothing chosen, and that item's value is "",
    ''' which the insert methods turn into Guid.Empty.
    ''' </summary>
    Private Sub BindingDDL(ByVal ds As DataSet, ByVal ddl As System.Web.UI.WebControls.DropDownList, ByVal DataMember As String, ByVal DataTextField As String, ByVal DataValueField As String)
        With ddl
            .DataSource = ds
            .DataMember = DataMember
            .DataTextField = DataTextField
            .DataValueField = DataValueField
            .DataBind()
            .Items.Insert(0, "")
            ' Clearing the selection after the insert leaves the blank entry as the one shown, so
            ' a fresh form starts with nothing chosen.
            .SelectedIndex = -1
        End With
    End Sub


    ''' <summary>
    ''' Called only from btnAdd_Click after every date rule passes. It decides for each ear whether
    ''' anything was entered and skips untouched ears, so one click can save left only, right only,
    ''' or both.
    ''' </summary>
    Private Sub Add()
        Dim isRightEarAdded As Boolean = False
        ' Collects which saved ears have no fitted date, for the warning at the end.
        Dim missingDateFittedField As String = String.Empty

        ' Any filled ear missing its Type stops the whole add before either record is saved.
        If (Not isLeftEarNull() AndAlso requiredLeftFieldsNotEntered()) OrElse (Not isRightEarNull() AndAlso requiredRightFieldsNotEntered()) Then
            ThrowError()
            Return
        End If

        ' The inner Type check repeats the guard above and so finds nothing missing here; the left
        ' record is written before the right one.
        If Not isLeftEarNull() Then
            If requiredLeftFieldsNotEntered() Then
                ThrowError()
            Else
                If L_DateFitted.IsEmpty() Then
                    missingDateFittedField = "Left ear"
                End If
                insertAmplificationRecord("Left")
                ' Set by either ear's save, so it means at least one record was written.
                isRightEarAdded = True
            End If
        End If

        ' Both ears' Type checks have already passed above, so neither record is saved while the
        ' other ear is missing its Type.
        If Not isRightEarNull() Then
            If requiredRightFieldsNotEntered() Then
                ThrowError()
            Else
                If R_DateFitted.IsEmpty() Then
                    ' Example: both ears filled with both fitted dates blank gives "Left ear" and
                    ' then "Left and Right ears"; only the right date blank gives "Right ear".
                    If missingDateFittedField = String.Empty Then
                        missingDateFittedField = "Right ear"
                    Else
                        missingDateFittedField = "Left and Right ears"
                    End If
                End If
                insertAmplificationRecord("Right")
                isRightEarAdded = True
            End If
        End If

        ' When both ears are empty nothing is saved, no message appears and the popup stays open.
        If isRightEarAdded Then
            If missingDateFittedField <> String.Empty Then
                ' The warning does not block anything; the records are already written by this
                ' point.
                Common.PopupMessage(Response, "Warning:  The Date Fitted for the " & missingDateFittedField & " is blank.  Without a fitted date, this record will not be counted on the JCIH 2007 Benchmark for Amplification Report.")
            End If
            ' Flag set in the session before the opener is refreshed and this popup closed.
            Session("NewAmp") = "yes"
            Common.RefreshParent(Me.Response, "")
            Common.CloseWindow(Me.Response)
        End If
    End Sub

    ''' <summary>
    ''' Type is the only required field; index 0 is the blank item BindingDDL inserted.
    ''' </summary>
    Private Function requiredLeftFieldsNotEntered() As Boolean
        Return L_ddlType.SelectedIndex.Equals(0)
    End Function

    Private Function requiredRightFieldsNotEntered() As Boolean
        Return R_ddlType.SelectedIndex.Equals(0)
    End Function

    ''' <summary>
    ''' Only queues a popup message; the caller decides whether to return or go on.
    ''' </summary>
    Private Sub ThrowError()
        Common.PopupMessage(Response, "Amplification Type must be entered!")
    End Sub

    ''' <summary>
    ''' Reads the baby id through a late-bound call on the session object rather than through the sc
    ''' field.
    ''' </summary>
    Private Function getBabyId() As Guid
        Return CType(Session("sessionContext").Baby.Id, Guid)
    End Function

    ''' <summary>
    ''' Any ear_Type other than "Left" or "Right" does nothing.
    ''' </summary>
    Private Sub insertAmplificationRecord(ByVal ear_Type As String)
        Dim baby_Id As Guid = getBabyId()

        If ear_Type.Equals("Left") Then
            insertLeftEar(baby_Id)
        ElseIf ear_Type.Equals("Right") Then
            insertRightEar(baby_Id)
        End If
    End Sub

    ''' <summary>
    ''' Turns the left-ear inputs into the arguments for CreateAmplification. Blank dropdowns become
    ''' Guid.Empty and blank dates become 1 Jan 1900 through the getL_ functions, so every date and
    ''' Guid argument always holds a value.
    ''' </summary>
    Private Sub insertLeftEar(ByVal baby_id As Guid)
        Dim LeftEar As String = "Left"
        Dim audiologist_id As Guid, manufacturer As String, model_number As String, processing_type As Guid
        Dim style As Guid, type As Guid, serial_number As String, audLeftGuid As Guid, audLeftGuid2 As Guid

        ' The blank item's value "" maps to Guid.Empty; any other value is a code from the code
        ' table parsed as a Guid.
        If Not L_ddlStyle.SelectedItem.Value = "" Then
            style = New Guid(L_ddlStyle.SelectedItem.Value)
        Else
            style = Guid.Empty
        End If

        If Not L_ddlType.SelectedItem.Value = "" Then
            type = New Guid(L_ddlType.SelectedItem.Value)
        Else
            type = Guid.Empty
        End If

        ' Text boxes are passed exactly as typed, empty strings included.
        manufacturer = L_txtManufacturer.Text
        model_number = L_txtModelNumber.Text
        serial_number = L_txtSerialNumber.Text

        If Not L_ddlProcessingType.SelectedItem.Value = "" Then
            processing_type = New Guid(L_ddlProcessingType.SelectedItem.Value)
        Else
            processing_type = Guid.Empty
        End If

        'CONVERT DROPDOWN TO GUID FOR AUDIOLOGYIST ID
        audLeftGuid = New Guid(L_lckAudiologist.SelectedValue.ToString)

        ' The check below either reparses the same selected value or uses Guid.Empty when that
        ' value is already Empty, so audiologist_id always ends up equal to audLeftGuid.
        audLeftGuid2 = audLeftGuid

        'If AUDIOLOGIST DROPDOWN HAS NO SELECTED VALUE.....THEN set audiologist_id to Guid.Empty on insert or update
        If Not audLeftGuid2.Equals(Guid.Empty) Then
            audiologist_id = New Guid(L_lckAudiologist.SelectedValue.ToString)
        Else
            audiologist_id = Guid.Empty
        End If

        ' The ear is stored as the text "Left"; empty dates arrive as 1 Jan 1900.
        m_Amplification.CreateAmplification(baby_id, LeftEar, style, type, getL_Date_Fitted(), getL_Discontinued_Date(), manufacturer, model_number, serial_number, getL_Warranty_Date(), getL_Date_Of_Purchase(), audiologist_id, processing_type)
    End Sub

    ''' <summary>
    ''' Mirror of insertLeftEar that reads the R_ controls and stores the ear as "Right".
    ''' </summary>
    Private Sub insertRightEar(ByVal baby_id As Guid)
        Dim RightEar As String = "Right"
        Dim audiologist_id As Guid, manufacturer As String, model_number As String, processing_type As Guid
        Dim style As Guid, type As Guid, serial_number As String, audRightGuid As Guid, audRightGuid2 As Guid
        If Not R_ddlStyle.SelectedItem.Value = "" Then
            style = New Guid(R_ddlStyle.SelectedItem.Value)
        Else
            style = Guid.Empty
        End If

        If Not R_ddlType.SelectedItem.Value = "" Then
            type = New Guid(R_ddlType.SelectedItem.Value)
        Else
            type = Guid.Empty
        End If

        manufacturer = R_txtManufacturer.Text
        model_number = R_txtModelNumber.Text
        serial_number = R_txtSerialNumber.Text

        If Not R_ddlProcessingType.SelectedItem.Value = "" Then
            processing_type = New Guid(R_ddlProcessingType.SelectedItem.Value)
        Else
            processing_type = Guid.Empty
        End If

        'CONVERT DROPDOWN TO GUID FOR AUDIOLOGISTS ID
        audRightGuid = New Guid(R_lckAudiologist.SelectedValue.ToString)

        ' As on the left, audiologist_id always ends up equal to the parsed selection.
        audRightGuid2 = audRightGuid

        'If AUDIOLOGIST DROPDOWN HAS NO SELECTED VALUE.....THEN set audiologist_id to Guid.Empty on insert or update
        If Not audRightGuid2.Equals(Guid.Empty) Then
            audiologist_id = New Guid(R_lckAudiologist.SelectedValue.ToString)
        Else
            audiologist_id = Guid.Empty
        End If

        m_Amplification.CreateAmplification(baby_id, RightEar, style, type, getR_Date_Fitted(), getR_Discontinued_Date(), manufacturer, model_number, serial_number, getR_Warranty_Date(), getR_Date_Of_Purchase(), audiologist_id, processing_type)
    End Sub

    ''' <summary>
    ''' Plain negation of bothEarsNull.
    ''' </summary>
    Private Function notBothEarsNull() As Boolean
        If bothEarsNull() Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Checks every date on both ears before saving. Each broken rule shows its own popup and sets
    ''' hasprob instead of returning, so one click reports every problem; Add runs only when hasprob
    ''' stays False.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim hasprob As Boolean = False

        ' Checked again here because a Return in Page_Load does not stop this click event from
        ' running.
        sc = CType(Session("sessionContext"), SessionContext)
        If Not Common.ValidateSessionForPopUp(False, sc, Response) Then
            Return
        End If

        ' Fitted-date rules run only when something is entered. Going by the messages, a result of
        ' -1 means the box's date is later than the date passed in, and 1 means it is earlier.
        If Not L_DateFitted.IsEmpty Then
            If Not L_DateFitted.IsFullDate Then
                'Throw error - invalid date format
                Common.PopupMessage(Response, "The Left Ear Date Fitted is either invalid or not in the correct format: MM/DD/YYYY")
                hasprob = True
            End If
            If L_DateFitted.ComparePassedDateToInternalDate(Date.Now.Month, Date.Now.Day, Date.Now.Year) = -1 Then
                'throw error - must be in the past
                Common.PopupMessage(Response, "The Left Ear Date Fitted should not be later than today's date!")
                hasprob = True
            End If
            If L_DateFitted.ComparePassedDateToInternalDate(sc.Baby.DOB.Month, sc.Baby.DOB.Day, sc.Baby.DOB.Year) = 1 Then
                'throw error - must be after DOB
                Common.PopupMessage(Response, "The Left Ear Date Fitted should not be earlier than baby's birth date!")
                hasprob = True
            End If

            ' Cross-field rules: the fitted date must not be after the discontinued date or before
            ' the purchase date. Those two dates are read through CalendarDate before their own
            ' format checks further down.
            If Not L_DiscontinuedDate.IsEmpty Then
                If L_DateFitted.ComparePassedDateToInternalDate(L_DiscontinuedDate.CalendarDate.Month, L_DiscontinuedDate.CalendarDate.Day, L_DiscontinuedDate.CalendarDate.Year) = -1 Then
                    'throw error - must be before discontinued date
                    Common.PopupMessage(Response, "The Left Ear Date Fitted should be earlier than its Date Discontinued!")
                    hasprob = True
                End If
            End If

            If Not L_PurchaseDate.IsEmpty Then
                If L_DateFitted.ComparePassedDateToInternalDate(L_PurchaseDate.CalendarDate.Month, L_PurchaseDate.CalendarDate.Day, L_PurchaseDate.CalendarDate.Year) = 1 Then
                    'throw error - must be after purchase date
                    Common.PopupMessage(Response, "The Left Ear Date Fitted should not be earlier than its Date Purchased!")
                    hasprob = True
                End If
            End If

        End If

        ' The discontinued date gets the same today and birth-date bounds plus a purchase-date
        ' bound; its order against the fitted date is checked only in the block above, when a
        ' fitted date exists.
        If Not L_DiscontinuedDate.IsEmpty Then
            If Not L_DiscontinuedDate.IsFullDate Then
                'Throw error - invalid date format
                Common.PopupMessage(Response, "The Left Ear Date Discontinued is either invalid or not in the correct format: MM/DD/YYYY")
                hasprob = True
            End If
            If L_DiscontinuedDate.ComparePassedDateToInternalDate(Date.Now.Month, Date.Now.Day, Date.Now.Year) = -1 Then
                'throw error - must be in the past
                Common.PopupMessage(Response, "The Left Ear Date Discontinued should not be later than today's date!")
                hasprob = True
            End If
            If L_DiscontinuedDate.ComparePassedDateToInternalDate(sc.Baby.DOB.Month, sc.Baby.DOB.Day, sc.Baby.DOB.Year) = 1 Then
                'throw error - must be after DOB
                Common.PopupMessage(Response, "The Left Ear Date Discontinued should not be earlier than baby's birth date!")
                hasprob = True
            End If

            If Not L_PurchaseDate.IsEmpty Then
                If L_DiscontinuedDate.ComparePassedDateToInternalDate(L_PurchaseDate.CalendarDate.Month, L_PurchaseDate.CalendarDate.Day, L_PurchaseDate.CalendarDate.Year) = 1 Then
                    'throw error - must be after purchase date
                    Common.PopupMessage(Response, "The Left Ear Date Discontinued should not be earlier than its Date Purchased!")
                    hasprob = True
                End If
            End If

        End If
        ' The warranty date gets only a format check, with no bound by birth or today.
        If Not L_WarrantyDate.IsEmpty Then
            If Not L_WarrantyDate.IsFullDate Then
                'Throw error - invalid date format
                Common.PopupMessage(Response, "The Left Ear Warranty Date is either invalid or not in the correct format: MM/DD/YYYY")
                hasprob = True
            End If
        End If
        ' The purchase date must be well formed and not later than today; it has no lower bound.
        If Not L_PurchaseDate.IsEmpty Then
            If Not L_PurchaseDate.IsFullDate Then
                'Throw error - invalid date format
                Common.PopupMessage(Response, "The Left Ear Purchase Date is either invalid or not in the correct format: MM/DD/YYYY")
                hasprob = True
            End If
            If L_PurchaseDate.ComparePassedDateToInternalDate(Date.Now.Month, Date.Now.Day, Date.Now.Year) = -1 Then
                'throw error - must be in the past
                Common.PopupMessage(Response, "The Left Ear Purchase Date should not be later than today's date!")
                hasprob = True
            End If
        End If
        ' The right-ear blocks repeat the left-ear rules in the same order, using the R_ controls
        ' and "Right Ear" messages.
        If Not R_DateFitted.IsEmpty Then
            If Not R_DateFitted.IsFullDate Then
                'Throw error - invalid date format
                Common.PopupMessage(Response, "The Right Ear Date Fitted is either invalid or not in the correct format: MM/DD/YYYY")
                hasprob = True
            End If

            If R_DateFitted.ComparePassedDateToInternalDate(Date.Now.Month, Date.Now.Day, Date.Now.Year) = -1 Then
                'throw error - must be in the past
                Common.PopupMessage(Response, "The Right Ear Date Fitted should not be later than today's date!")
                hasprob = True
            End If

            If R_DateFitted.ComparePassedDateToInternalDate(sc.Baby.DOB.Month, sc.Baby.DOB.Day, sc.Baby.DOB.Year) = 1 Then
                'throw error - must be after DOB
                Common.PopupMessage(Response, "The Right Ear Date Fitted should not be earlier than baby's birth date!")
                hasprob = True
            End If

            If Not R_DiscontinuedDate.IsEmpty Then
                If R_DateFitted.ComparePassedDateToInternalDate(R_DiscontinuedDate.CalendarDate.Month, R_DiscontinuedDate.CalendarDate.Day, R_DiscontinuedDate.CalendarDate.Year) = -1 Then
                    'throw error - must be before discontinued date
                    Common.PopupMessage(Response, "The Right Ear Date Fitted should be earlier than its Date Discontinued!")
                    hasprob = True
                End If
            End If

            If Not R_PurchaseDate.IsEmpty Then
                If R_DateFitted.ComparePassedDateToInternalDate(R_PurchaseDate.CalendarDate.Month, R_PurchaseDate.CalendarDate.Day, R_PurchaseDate.CalendarDate.Year) = 1 Then
                    'throw error - must be after purchase date
                    Common.PopupMessage(Response, "The Right Ear Date Fitted should not be earlier than its Date Purchased!")
                    hasprob = True
                End If
            End If
        End If

        If Not R_DiscontinuedDate.IsEmpty Then
            If Not R_DiscontinuedDate.IsFullDate Then
                'Throw error - invalid date format
                Common.PopupMessage(Response, "The Right Ear Date Discontinued is either invalid or not in the correct format: MM/DD/YYYY")
                hasprob = True
            End If
            If R_DiscontinuedDate.ComparePassedDateToInternalDate(Date.Now.Month, Date.Now.Day, Date.Now.Year) = -1 Then
                'throw error - must be in the past
                Common.PopupMessage(Response, "The Right Ear Date Discontinued should not be later than today's date!")
                hasprob = True
            End If
            If R_DiscontinuedDate.ComparePassedDateToInternalDate(sc.Baby.DOB.Month, sc.Baby.DOB.Day, sc.Baby.DOB.Year) = 1 Then
                'throw error - must be after DOB
                Common.PopupMessage(Response, "The Right Ear Date Discontinued should not be earlier than baby's birth date!")
                hasprob = True
            End If

            If Not R_PurchaseDate.IsEmpty Then
                If R_DiscontinuedDate.ComparePassedDateToInternalDate(R_PurchaseDate.CalendarDate.Month, R_PurchaseDate.CalendarDate.Day, R_PurchaseDate.CalendarDate.Year) = 1 Then
                    'throw error - must be after purchase date
                    Common.PopupMessage(Response, "The Right Ear Date Discontinued should not be earlier than its Date Purchased!")
                    hasprob = True
                End If
            End If

        End If
        If Not R_WarrantyDate.IsEmpty Then
            If Not R_WarrantyDate.IsFullDate Then
                'Throw error - invalid date format
                Common.PopupMessage(Response, "The Right Ear Warranty Date is either invalid or not in the correct format: MM/DD/YYYY")
                hasprob = True
            End If
        End If
        If Not R_PurchaseDate.IsEmpty Then
            If Not R_PurchaseDate.IsFullDate Then
                'Throw error - invalid date format
                Common.PopupMessage(Response, "The Right Ear Purchase Date is either invalid or not in the correct format: MM/DD/YYYY")
                hasprob = True
            End If
            If R_PurchaseDate.ComparePassedDateToInternalDate(Date.Now.Month, Date.Now.Day, Date.Now.Year) = -1 Then
                'throw error - must be in the past
                Common.PopupMessage(Response, "The Right Ear Purchase Date should not be later than today's date!")
                hasprob = True
            End If
        End If

        ' Add still runs its own Type checks and may show a message and save nothing.
        If Not hasprob Then
            Add()
        End If
    End Sub

    ''' <summary>
    ''' Uses And rather than AndAlso, so both ear checks run even when the left ear holds data.
    ''' </summary>
    Private Function bothEarsNull() As Boolean
        Dim nullEars As Boolean = False
        If isLeftEarNull() And isRightEarNull() Then
            nullEars = True
        End If
        Return nullEars
    End Function

    ''' <summary>
    ''' Returns True only when every left input is blank: all three dropdowns on index 0, the
    ''' audiologist selection Guid.Empty, all four dates equal to 1 Jan 1900 and all three text
    ''' boxes empty. The first filled field returns False. Example: typing only a manufacturer
    ''' passes every earlier test, fails the manufacturer test, and so Add treats the left ear as
    ''' entered and demands a Type.
    ''' </summary>
    Private Function isLeftEarNull() As Boolean
        Dim Ldate_fitted As DateTime, audLeftGuid As Guid, audLeftGuid2 As Guid

        If Not L_ddlStyle.SelectedIndex.Equals(0) Then
            Return False
        End If

        If Not L_ddlType.SelectedIndex.Equals(0) Then
            Return False
        End If
        If Not L_ddlProcessingType.SelectedIndex.Equals(0) Then
            Return False
        End If
        Ldate_fitted = getL_Date_Fitted()
        ' A picker holding 1 Jan 1900 reads the same as an empty one here, because the getters
        ' return that date for an empty picker.
        If Not Ldate_fitted.Equals(New DateTime(1900, 1, 1)) Then
            Return False
        End If

        'CONVERT DROPDOWN TO GUID
        audLeftGuid = New Guid(L_lckAudiologist.SelectedValue.ToString)
        audLeftGuid2 = audLeftGuid

        'CHECK IF AUDIOLOGIST DROPDOWN HAS A SELECTED VALUE
        If Not audLeftGuid2.Equals(Guid.Empty) Then
            Return False
        End If

        If Not getL_Discontinued_Date().Equals(New DateTime(1900, 1, 1)) Then
            Return False
        End If

        If Not L_txtManufacturer.Text.Equals("") Then
            Return False
        End If
        If Not L_txtModelNumber.Text.Equals("") Then
            Return False
        End If
        If Not L_txtSerialNumber.Text.Equals("") Then
            Return False
        End If

        If Not getL_Warranty_Date().Equals(New DateTime(1900, 1, 1)) Then
            Return False
        End If

        If Not getL_Date_Of_Purchase().Equals(New DateTime(1900, 1, 1)) Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Mirror of isLeftEarNull over the R_ controls, with the same order and the same 1 Jan 1900
    ''' comparison.
    ''' </summary>
    Private Function isRightEarNull() As Boolean
        Dim Rdate_fitted As DateTime, audRightGuid As Guid, audRightGuid2 As Guid

        If Not R_ddlStyle.SelectedIndex.Equals(0) Then
            Return False
        End If
        If Not R_ddlType.SelectedIndex.Equals(0) Then
            Return False
        End If
        If Not R_ddlProcessingType.SelectedIndex.Equals(0) Then
            Return False
        End If
        Rdate_fitted = getR_Date_Fitted()
        If Not Rdate_fitted.Equals(New DateTime(1900, 1, 1)) Then
            Return False
        End If

        'CONVERT DROPDOWN TO GUID
        audRightGuid = New Guid(R_lckAudiologist.SelectedValue.ToString)

        audRightGuid2 = audRightGuid

        'CHECK IF AUDIOLOGIST DROPDOWN HAS A SELECTED VALUE
        If Not audRightGuid2.Equals(Guid.Empty) Then
            Return False
        End If

        If Not getR_Discontinued_Date().Equals(New DateTime(1900, 1, 1)) Then
            Return False
        End If

        If Not R_txtManufacturer.Text.Equals("") Then
            Return False
        End If
        If Not R_txtModelNumber.Text.Equals("") Then
            Return False
        End If
        If Not R_txtSerialNumber.Text.Equals("") Then
            Return False
        End If

        If Not getR_Warranty_Date().Equals(New DateTime(1900, 1, 1)) Then
            Return False
        End If

        If Not getR_Date_Of_Purchase().Equals(New DateTime(1900, 1, 1)) Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' An empty picker has CalendarDate equal to Nothing, which for DateTime is its default value;
    ''' that is mapped to 1 Jan 1900 so the null checks and CreateAmplification see one fixed empty
    ''' date. The other seven getters below work the same way for their own picker.
    ''' </summary>
    Private Function getL_Date_Fitted() As DateTime
        If L_DateFitted.CalendarDate = Nothing Then
            Return New DateTime(1900, 1, 1)
        Else
            Return L_DateFitted.CalendarDate
        End If
    End Function

    Private Function getL_Discontinued_Date() As DateTime
        If L_DiscontinuedDate.CalendarDate = Nothing Then
            Return New DateTime(1900, 1, 1)
        Else
            Return L_DiscontinuedDate.CalendarDate
        End If
    End Function

    Private Function getL_Warranty_Date() As DateTime
        If L_WarrantyDate.CalendarDate = Nothing Then
            Return New DateTime(1900, 1, 1)
        Else
            Return L_WarrantyDate.CalendarDate
        End If
    End Function

    Private Function getL_Date_Of_Purchase() As DateTime
        If L_PurchaseDate.CalendarDate = Nothing Then
            Return New DateTime(1900, 1, 1)
        Else
            Return L_PurchaseDate.CalendarDate
        End If
    End Function

    Private Function getR_Date_Fitted() As DateTime
        If R_DateFitted.CalendarDate = Nothing Then
            Return New DateTime(1900, 1, 1)
        Else
            Return R_DateFitted.CalendarDate
        End If
    End Function

    Private Function getR_Discontinued_Date() As DateTime
        If R_DiscontinuedDate.CalendarDate = Nothing Then
            Return New DateTime(1900, 1, 1)
        Else
            Return R_DiscontinuedDate.CalendarDate
        End If
    End Function

    Private Function getR_Warranty_Date() As DateTime
        If R_WarrantyDate.CalendarDate = Nothing Then
            Return New DateTime(1900, 1, 1)
        Else
            Return R_WarrantyDate.CalendarDate
        End If
    End Function

    Private Function getR_Date_Of_Purchase() As DateTime
        If R_PurchaseDate.CalendarDate = Nothing Then
            Return New DateTime(1900, 1, 1)
        Else
            Return R_PurchaseDate.CalendarDate
        End If
    End Function

    ''' <summary>
    ''' Per-ear date pickers: each is range-limited in Page_Load, validated in btnAdd_Click and read
    ''' through its get function.
    ''' </summary>
    Protected L_DateFitted As HiTrack_4.Controls.HTDateBox
    Protected L_DiscontinuedDate As HiTrack_4.Controls.HTDateBox
    Protected L_WarrantyDate As HiTrack_4.Controls.HTDateBox
    Protected L_PurchaseDate As HiTrack_4.Controls.HTDateBox
    Protected R_DateFitted As HiTrack_4.Controls.HTDateBox
    Protected R_DiscontinuedDate As HiTrack_4.Controls.HTDateBox
    Protected R_WarrantyDate As HiTrack_4.Controls.HTDateBox
    Protected R_PurchaseDate As HiTrack_4.Controls.HTDateBox
    ''' <summary>
    ''' Per-ear audiologist selectors filled by BindAudiologistsDDL; their SelectedValue is parsed
    ''' as a Guid wherever an ear is read.
    ''' </summary>
    Protected L_lckAudiologist As LockableDDL
    Protected R_lckAudiologist As LockableDDL
End Class
End Namespace
