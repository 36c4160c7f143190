' Lists, adds, edits and deletes property entries attached to the session's baby object, which are
' either free-form notes or values picked from a category's comma-separated possible values.
' Working state lives in Session under keys prefixed with the control's ID, so it survives
' postbacks: the first request clears those keys, stores the object IDs, loads the grid and builds
' the category dropdown, while later requests restore the keys in GetSessionVars. Clicking a grid
' row leads to prepareEditPanel, and choosing a category leads to the dropdown handler and
' PrepareForAdd; both set the session flags that SaveChanges reads when it inserts or modifies a
' row and reloads. A name filter in Session("Notes_Property_Name_Filter") narrows both the grid
' and the dropdown.
Namespace Controls
Public Class ObjProperty
    Inherits System.Web.UI.UserControl

    ''' <summary>
    ''' Mirrored in Session under ID &amp; "ForPartyID" by its setter and restored on postback;
    ''' SaveChanges takes for_party_id from sc.Baby.Id instead.
    ''' </summary>
    Private m_ForPartyID As Guid
    Private m_ObjTypeID As Guid
    ''' <summary>
    ''' Held only for the current request; unlike the other setters, its setter writes nothing to
    ''' Session.
    ''' </summary>
    Private m_ObjTypeName As String
    Private m_ObjID As Guid
    Protected BLObjProperty As BusinessLayer.ObjProperty
    ''' <summary>
    ''' Cached in Session by LoadData and restored by GetSessionVars, so btnDelete_Click can use the
    ''' field on a postback.
    ''' </summary>
    Protected PropertyDataSource As BusinessLayer.PropertyDataSet

    Protected sc As SessionContext
    Private HTCurrencyManager As System.Windows.Forms.CurrencyManager

    ''' <summary>
    ''' An empty string means no filtering; otherwise only rows and categories whose name equals
    ''' this value are shown.
    ''' </summary>
    Private m_Property_Name_Filter As String = ""

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    ''' <summary>
    ''' Runs before Page_Load on every request; if session validation fails it exits before the
    ''' business object is fetched.
    ''' </summary>
    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        sc = CType(Session("sessionContext"), SessionContext)
        If Not (Common.ValidateSessionForPopUp(False, sc, Response)) Then
            Exit Sub
        End If

        InitializeComponent()

        dgProperty.DataKeyField = "id"
        lblError.Visible = False
        ' The business object is fetched again on each request through Common rather than kept in
        ' a field across postbacks.
        BLObjProperty = CType(Common.GetBLObject("ObjProperty", Session), BusinessLayer.ObjProperty)
        ' Panels start hidden only on the first request; on postbacks their visibility is carried
        ' over from the previous render.
        If Not IsPostBack Then
            notesdiv.Visible = False
            PnlEdit.Visible = False
        End If
    End Sub

#End Region

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sc = CType(Session("sessionContext"), SessionContext)
        If Not (Common.ValidateSessionForPopUp(False, sc, Response)) Then
            Exit Sub
        End If

        ' All three client events call LimitTextBoxEntry with the same 4096-character limit, so
        ' typing, pasting and refocusing are all checked.
        txtValue.Attributes.Add("OnKeyUp", "return LimitTextBoxEntry(event, 4096);")
        txtValue.Attributes.Add("OnChange", "return LimitTextBoxEntry(event, 4096);")
        txtValue.Attributes.Add("OnFocus", "return LimitTextBoxEntry(event, 4096);")

        notesdiv.Style.Add("overflow", "auto")


        If Not (Common.ValidateSessionForPopUp(True, sc, Response)) Then
            Exit Sub
        End If
        ' Read on every request, because LoadData and BindTypeDDL both depend on the filter.
        If Not (Session("Notes_Property_Name_Filter") Is Nothing) Then
            m_Property_Name_Filter = CStr(Session("Notes_Property_Name_Filter"))
        End If

        ' Order matters here: ClearSessionVars removes state left by an earlier use of this
        ' control ID, and the ObjTypeID and ObjID setters must run before LoadData, since LoadData
        ' reads both IDs from Session, not from the fields.
        If Not IsPostBack Then

            Call ClearSessionVars()
            ' "Baby" is the default name given to free-form notes; SaveChanges writes it as
            ' property_name and dgProperty_ItemCommand compares rows against it.
            Session(Me.ID & "Selected_Property_Name") = "Baby"
            Me.ObjTypeID = New Guid("12121212-FA1C-4398-9230-045D3CE59602") 'baby's object type
            ' Use baby id for now.
            Me.ObjID = Me.sc.Baby.Id

            ' Row clicks only work for users allowed to edit; the add button is shown only for
            ' users allowed to add.
            dgProperty.Enabled = sc.User.AllowUserToEditRecords()
            If sc.User.AllowUserToAddRecords() Then
                Me.btnAddNew.Enabled = True
                Me.btnAddNew.Visible = True
            Else
                Me.btnAddNew.Enabled = False
            End If

            ' Bind the grid.
            LoadData()
            ' Bind type combo
            BindTypeDDL()
        Else
            ' On postbacks the fields are rebuilt from Session, because the values set on the
            ' first request are not kept in the page object.
            Call GetSessionVars()
        End If
    End Sub

    ''' <summary>
    ''' Removes five per-control keys; the bSaveAsNote, bSaveAsNewAdd and dtFullCategoryList keys
    ''' are left in place and are overwritten by the code paths that use them.
    ''' </summary>
    Private Sub ClearSessionVars()
        If Not (Session(Me.ID & "PropertyDataSource") Is Nothing) Then
            Session.Remove(Me.ID & "PropertyDataSource")
        End If
        If Not (Session(Me.ID & "ForPartyID") Is Nothing) Then
            Session.Remove(Me.ID & "ForPartyID")
        End If
        If Not (Session(Me.ID & "ObjTypeID") Is Nothing) Then
            Session.Remove(Me.ID & "ObjTypeID")
        End If
        If Not (Session(Me.ID & "ObjID") Is Nothing) Then
            Session.Remove(Me.ID & "ObjID")
        End If
        If Not (Session(Me.ID & "Selected_Property_Name") Is Nothing) Then
            Session.Remove(Me.ID & "Selected_Property_Name")
        End If

    End Sub

    ''' <summary>
    ''' Each key is restored only when present; otherwise the field keeps its default, Nothing or
    ''' Guid.Empty.
    ''' </summary>
    Private Sub GetSessionVars()
        If Not (Session(Me.ID & "PropertyDataSource") Is Nothing) Then
            PropertyDataSource = CType(Session(Me.ID & "PropertyDataSource"), BusinessLayer.PropertyDataSet)
        End If
        If Not (Session(Me.ID & "ForPartyID") Is Nothing) Then
            Me.m_ForPartyID = CType(Session(Me.ID & "ForPartyID"), Guid)
        End If
        If Not (Session(Me.ID & "ObjTypeID") Is Nothing) Then
            Me.m_ObjTypeID = CType(Session(Me.ID & "ObjTypeID"), Guid)
        End If
        If Not (Session(Me.ID & "ObjID") Is Nothing) Then
            Me.m_ObjID = CType(Session(Me.ID & "ObjID"), Guid)
        End If

        If Not (Session("Notes_Property_Name_Filter") Is Nothing) Then
            m_Property_Name_Filter = CStr(Session("Notes_Property_Name_Filter"))
        End If
    End Sub

    ''' <summary>
    ''' Each Guid setter writes through to Session, because LoadData reads the IDs from there;
    ''' Session.Add replaces any earlier value under the same key.
    ''' </summary>
    Public WriteOnly Property ForPartyID() As Guid
        Set(ByVal Value As Guid)
            Me.m_ForPartyID = Value
            Session.Add(Me.ID & "ForPartyID", Me.m_ForPartyID)
        End Set
    End Property

    Public WriteOnly Property ObjTypeID() As Guid
        Set(ByVal Value As Guid)
            Me.m_ObjTypeID = Value
            Session.Add(Me.ID & "ObjTypeID", Me.m_ObjTypeID)
        End Set
    End Property

    Public WriteOnly Property ObjTypeName() As String
        Set(ByVal Value As String)
            Me.m_ObjTypeName = Value
        End Set
    End Property

    Public WriteOnly Property ObjID() As Guid
        Set(ByVal Value As Guid)
            Me.m_ObjID = Value
            Session.Add(Me.ID & "ObjID", Me.m_ObjID)
        End Set
    End Property

    ''' <summary>
    ''' Returns True once the grid is bound, or False after showing the error in a popup; in both
    ''' cases the business object is reset first so each load starts fresh.
    ''' </summary>
    Public Function LoadData() As Boolean
        BLObjProperty = CType(Common.GetBLObject("ObjProperty", Session), BusinessLayer.ObjProperty)
        Try

            Me.BLObjProperty.Reset()


            Dim sRowFilter As String = ""
            Dim i As Int16
            ' Single quotes are doubled so the filter stays a valid row-filter literal, e.g.
            ' O'Brien becomes property_name = 'O''Brien'.
            If Not (m_Property_Name_Filter = "") Then
                sRowFilter = "property_name = '" & m_Property_Name_Filter.Replace("'", "''") & "'"
            End If
            Me.PropertyDataSource = Me.BLObjProperty.getPropertyList(CType(Session(Me.ID & "ObjID"), Guid), CType(Session(Me.ID & "ObjTypeID"), Guid), sRowFilter)
            Session(Me.ID & "PropertyDataSource") = Me.PropertyDataSource
            ' The grid is bound to the procPropertySelect table by row position, and the row
            ' handlers later map SelectedIndex back to the same table.
            Me.dgProperty.DataSource = CType(Me.PropertyDataSource, BusinessLayer.DataAccess.DsProperty).Tables("procPropertySelect")
            Me.dgProperty.DataBind()

            ' Clears any selection left over from before the reload, so no row still counts as the
            ' one being edited.
            dgProperty.SelectedIndex = -1
            ' With no entries at all, the list is hidden and the panel opens straight away as a
            ' new free-form note.
            If CType(Me.PropertyDataSource, BusinessLayer.DataAccess.DsProperty).Tables("procPropertySelect").Rows.Count = 0 Then
                With notesdiv
                    .Visible = False
                End With
                Me.PrepareUIForNoteEntry(True)
                Me.PrepareForAdd(True)

            Else
                ' change the property_name if obj_property_description is not empty
                With notesdiv
                    .Visible = True
                End With
                ' This runs after DataBind, so the grid drawn on this request shows the original
                ' names, while the rows read later from Session carry the description instead,
                ' which prepareEditPanel shows and dgProperty_ItemCommand compares.
                With CType(Me.PropertyDataSource, BusinessLayer.DataAccess.DsProperty).Tables("procPropertySelect")
                    For i = 0 To CShort(.Rows.Count - 1)
                        If (Not .Rows(i).IsNull("obj_property_description")) Then
                            .Rows(i)("property_name") = .Rows(i)("obj_property_description")
                        End If
                    Next
                End With

            End If
            If Not (m_Property_Name_Filter = "") Then
                btnAddNew.Text = "Add"
            End If
            Return True
        Catch ex As Exception
            Common.PopupMessage(Response, "An error occured when loading the notes grid: " & ex.Message)
            Return False
        End Try

    End Function

#Region " Control Functions "

    ''' <summary>
    ''' Only notes need a value; pick-list entries always pass. A missing flag converts to False, so
    ''' it also passes.
    ''' </summary>
    Private Function checkRequiredFields() As Boolean
        If CBool(Session(Me.ID & "bSaveAsNote")) Then
            Return Not txtValue.Text.Equals(String.Empty)
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Builds the category dropdown from a schema-only clone of the full list, which is also cached
    ''' in Session for later lookups by code. The list starts with a [Baby Note] row whose code is
    ''' Guid.Empty, which the dropdown handler treats as a free-form note, followed by the visible
    ''' categories in list_order.
    ''' </summary>
    Private Sub BindTypeDDL()
        ' get Full category list
        Dim oPropertyName As New BusinessLayer.ObjectPropertyName(Common.ConnectionString, Me.sc.User.Name, Me.sc.DatabaseTimeout)
        Session(Me.ID & "dtFullCategoryList") = oPropertyName.GetObjectPropertyNameList
        Dim dt As DataTable = CType(Session(Me.ID & "dtFullCategoryList").Clone, DataTable)

        'Default row for baby note
        Dim dr, tmpDr As DataRow
        dr = dt.NewRow
        dr("code") = System.Guid.Empty
        dr("obj_type_code") = System.Guid.Empty
        dr("alt_code") = "[Baby Note]"
        dr("description") = "[Baby Note]"
        dr("visibility") = 1
        dr("list_order") = 0
        dt.Rows.Add(dr)

        Dim i As Integer
        ' only assign visibility=yes category

        For Each tmpDr In Session(Me.ID & "dtFullCategoryList").Select("visibility=1", "list_order ASC")
            dr = dt.NewRow
            ' Copies by column index, which works because the clone has exactly the source's
            ' columns in the same order.
            For i = 0 To Session(Me.ID & "dtFullCategoryList").Columns.Count - 1 Step 1
                dr(i) = tmpDr(i)
            Next
            dt.Rows.Add(dr)
        Next

        ' only assign filtered category
        If Not (m_Property_Name_Filter = "") Then
            ' Removes every row whose description differs from the filter, including [Baby Note]
            ' unless the filter equals that text.
            RemoveRows(dt, "description<>'" & m_Property_Name_Filter.Replace("'", "''") & "'")
            ' If no category matched the filter, a row named after the filter is added with an
            ' empty code, so choosing it leads to the free-form note path.
            If dt.Rows.Count = 0 Then
                dr = dt.NewRow
                dr("code") = System.Guid.Empty
                dr("obj_type_code") = System.Guid.Empty
                dr("description") = m_Property_Name_Filter
                dr("visibility") = 1
                dr("list_order") = 1
                dt.Rows.Add(dr)
            End If

        End If
        ' Item values are category code strings, which the handlers turn back into Guids and use
        ' to look up rows in dtFullCategoryList.
        ddlObjectPropertyName.DataValueField = "code"
        ddlObjectPropertyName.DataTextField = "description"
        ddlObjectPropertyName.DataSource = dt
        ddlObjectPropertyName.DataBind()
    End Sub

    ''' <summary>
    ''' Handles any row command without checking its name, and finds the data row by the clicked
    ''' item's index in the session table.
    ''' </summary>
    Private Sub dgProperty_ItemCommand(ByVal source As Object, ByVal e As _
    System.Web.UI.WebControls.DataGridCommandEventArgs) Handles dgProperty.ItemCommand
        sc = CType(Session("sessionContext"), SessionContext)
        If Not (Common.ValidateSessionForPopUp(False, sc, Response)) Then
            Exit Sub
        End If

        If sc.User.AllowUserToEditRecords() Then
            Session(Me.ID & "Selected_Property_Name") = "Baby"

            Dim objDataItem As Object
            Dim item As System.Data.DataRow
            Dim edit_mode As Boolean
            Dim rowsFound() As DataRow
            Dim blCanEdit As Boolean
            dgProperty.SelectedIndex = e.Item.ItemIndex
            objDataItem = e.Item.DataItem
            item = CType(Session(Me.ID & "PropertyDataSource").Tables("procPropertySelect").Rows(dgProperty.SelectedIndex), DataRow)

            ' Despite its name, edit_mode marks a row to be treated as a note: either it has no
            ' category code, or its category has blank possible_values.
            edit_mode = item("obj_property_name_code") Is System.DBNull.Value
            If Not edit_mode Then
                ' load to dropdownlist
                rowsFound = Session(Me.ID & "dtFullCategoryList").Select("code='" & item("obj_property_name_code").ToString & "'")
                If rowsFound.Length > 0 Then
                    ' only true word but no possible value is "blank"
                    If rowsFound(0)("possible_values").ToString.Trim = String.Empty Then
                        edit_mode = True
                        Session(Me.ID & "Selected_Property_Name") = rowsFound(0)("description").ToString
                        ddlObjectPropertyName.SelectedValue = rowsFound(0)("code").ToString
                    End If
                End If
            End If
            blCanEdit = True
            If edit_mode Then
                ' A note opens for editing only when its name matches the selected name or the
                ' filter. For example, a row named "Baby" with no code matches the default "Baby",
                ' while a row renamed from obj_property_description does not, so it opens
                ' read-only.
                blCanEdit = (item("property_name").ToString = Session(Me.ID & "Selected_Property_Name")) Or (item("property_name").ToString = m_Property_Name_Filter)
            End If
            ' Clearing this flag makes SaveChanges modify the selected row instead of inserting a
            ' new one.
            Session(Me.ID & "bSaveAsNewAdd") = False
            If blCanEdit Then
                Me.prepareEditPanel("edit", edit_mode)
            Else
                Me.prepareEditPanel("view", edit_mode)

            End If
        End If


    End Sub

    ''' <summary>
    ''' Selects the first dropdown item ([Baby Note], or the filtered category) and reuses the
    ''' dropdown handler to set up the panel; SelectedIndex -1 means no existing row is targeted.
    ''' </summary>
    Private Sub btnAddNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNew.Click
        sc = CType(Session("sessionContext"), SessionContext)
        If Not (Common.ValidateSessionForPopUp(False, sc, Response)) Then
            Exit Sub
        End If
        Me.ddlObjectPropertyName.SelectedIndex = 0
        dgProperty.SelectedIndex = -1 'It was 0. Changed to -1 as it will create new add.
        Me.ddlObjectPropertyName_SelectedIndexChanged(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Reads the row at dgProperty.SelectedIndex, so callers must set the selection first. The
    ''' category cannot be changed while editing, so the dropdown is swapped for a label, and
    ''' editing needs both "edit" mode and the user's edit right.
    ''' </summary>
    Private Sub prepareEditPanel(ByVal modeStr As String, ByVal IsNote As Boolean)

        Dim item As DataRow
        Dim blCanEdit As Boolean

        item = CType(Session(Me.ID & "PropertyDataSource").Tables("procPropertySelect").Rows(dgProperty.SelectedIndex), DataRow)
        blCanEdit = (modeStr.Trim.ToLower = "edit")

        lblPropertyName.Text = item("property_name")

        ddlObjectPropertyName.Visible = False
        lblPropertyName.Visible = True
        btnAddNew.Visible = False
        PnlEdit.Visible = True
        lblAction.Text = If(blCanEdit AndAlso sc.User.AllowUserToEditRecords(), "Edit Entry", "View Entry")

        Me.SetEditability(blCanEdit AndAlso sc.User.AllowUserToEditRecords())

        If IsNote Then
            Me.PrepareUIForNoteEntry(True)
            txtValue.Text = item("value").ToString()
        Else
            ' IsNote is False only for rows that have a category code, so the Guid constructor
            ' receives a value here.
            Me.PrepareUIForCustomFieldEntry(New Guid(item("obj_property_name_code").ToString()))

            lckCustomFieldEntry.LockedText = item("value").ToString()
            lckCustomFieldEntry.SelectedValue() = item("value")
        End If

    End Sub

    ''' <summary>
    ''' A single switch for every control that can change or delete the loaded entry.
    ''' </summary>
    Private Sub SetEditability(ByVal IsEditable As Boolean)
        txtValue.ReadOnly = Not IsEditable
        lckCustomFieldEntry.Enabled = IsEditable

        Me.btnDelete.Visible = IsEditable
        Me.btnDelete.Enabled = IsEditable
        Me.btnChange.Enabled = IsEditable
    End Sub

    ''' <summary>
    ''' Sets bSaveAsNewAdd so SaveChanges inserts. The panel is still shown to users without add
    ''' rights, but SetEditability locks it for them.
    ''' </summary>
    Public Sub PrepareForAdd(ByVal clear_existing_value As Boolean)
        PnlEdit.Visible = True
        btnDelete.Visible = False
        lblAction.Text = "New Entry"

        If clear_existing_value = True Then
            txtValue.Text = ""
        End If

        txtValue.ReadOnly = False
        lckCustomFieldEntry.Enabled = True


        Session(Me.ID & "bSaveAsNewAdd") = True
        btnChange.Enabled = True


        btnAddNew.Visible = False

        If Not sc.User.AllowUserToAddRecords() Then
            Me.SetEditability(False)
        End If
    End Sub

    ''' <summary>
    ''' Sets the note flag that checkRequiredFields and SaveChanges read to decide between the text
    ''' box and the pick list.
    ''' </summary>
    Private Sub PrepareUIForNoteEntry(ByVal clear_existing_value As Boolean)
        Session(Me.ID & "bSaveAsNote") = True

        txtValue.Visible = True
        lckCustomFieldEntry.Visible = False

        If (clear_existing_value) Then
            txtValue.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Fills the pick list by splitting the category's possible_values on commas and trimming each
    ''' part, e.g. "Yes, No ,Maybe" gives Yes, No and Maybe. The (0) index requires the code to
    ''' exist in the cached category list.
    ''' </summary>
    Private Sub PrepareUIForCustomFieldEntry(ByVal ObjectCategoryNameID As Guid)
        Dim sStringValues() As String
        Dim dt As New DataTable
        Dim sStringValue As String
        Dim dr As DataRow

        dt.Columns.Add("value")

        sStringValues = Session(Me.ID & "dtFullCategoryList").Select("code='" & ObjectCategoryNameID.ToString & "'")(0)("possible_values").ToString.Split(","c)

        For Each sStringValue In sStringValues
            dr = dt.NewRow
            dr("value") = sStringValue.Trim
            dt.Rows.Add(dr)
        Next

        If dt.Rows.Count <= 0 Then
            Common.PopupMessage(Me.Response, "An error occured when building a list of values for a Custom Fields category:" & ControlChars.Lf & ControlChars.Lf & "The specified category '" & ObjectCategoryNameID.ToString & "' does not exist in the database.")
        Else
            lckCustomFieldEntry.ValueMember = "value"
            lckCustomFieldEntry.DisplayMember = "value"
            lckCustomFieldEntry.DataSource = dt
            lckCustomFieldEntry.DataBind()
            lckCustomFieldEntry.LockingAvailable = False

            ' The note flag is cleared only once the pick list has been bound, so the save path
            ' and the visible input stay in step.
            Session(Me.ID & "bSaveAsNote") = False

            txtValue.Visible = False
            lckCustomFieldEntry.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Returns to the list state without saving; the row selection is cleared so a later save
    ''' cannot target a stale row.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        sc = CType(Session("sessionContext"), SessionContext)
        If Not (Common.ValidateSessionForPopUp(False, sc, Response)) Then
            Exit Sub
        End If
        ddlObjectPropertyName.Visible = True ' change select property name
        lblPropertyName.Visible = False ' show select property name
        txtValue.Text = String.Empty  ' reset value text
        btnAddNew.Visible = True ' change to add new button
        PnlEdit.Visible = False ' hide change/relevant buttons
        dgProperty.SelectedIndex = -1
    End Sub

    Private Sub btnChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange.Click
        sc = CType(Session("sessionContext"), SessionContext)
        If Not (Common.ValidateSessionForPopUp(False, sc, Response)) Then
            Exit Sub
        End If
        If Me.Save() Then
            PnlEdit.Visible = False
            btnAddNew.Visible = True
            txtValue.Text = String.Empty
            LoadData()
        End If
    End Sub

    ''' <summary>
    ''' Checks required fields, then delegates to SaveChanges; only a passing save clears the error
    ''' label.
    ''' </summary>
    Public Function Save() As Boolean
        If Not checkRequiredFields() Then
            lblError.Text = "Required Fields must be entered."
            lblError.Visible = True
            Return False
        Else
            lblError.Text = ""
            lblError.Visible = False
            Return SaveChanges()
        End If
    End Function

    ''' <summary>
    ''' Collects column values in a Hashtable for the dataset's AddRow or ModifyRow, then writes
    ''' them with Update. On an insert the row gets a new id and the fixed object type, and a
    ''' category code only when one is selected, so [Baby Note] entries are stored without a code,
    ''' which is how dgProperty_ItemCommand later recognises them. On a modify only the value
    ''' changes.
    ''' </summary>
    Private Function SaveChanges() As Boolean
        Dim dbValues As New Hashtable
        Dim newId As Guid
        Dim Row As DataRow

        dbValues.Add("obj_id", Me.sc.Baby.Id)
        dbValues.Add("for_party_id", Me.sc.Baby.Id)

        Try
            If Session(Me.ID & "bSaveAsNewAdd") = True Then
                ' assign an id for add
                'check if its a add or modify
                newId = System.Guid.NewGuid
                dbValues.Add("id", newId)

                ' only baby obj have attribute
                dbValues.Add("obj_type", New Guid("12121212-FA1C-4398-9230-045D3CE59602"))

                Dim selectedCode As New Guid(ddlObjectPropertyName.SelectedValue.ToString())
                If Not selectedCode.Equals(Guid.Empty) Then
                    dbValues.Add("obj_property_name_code", New Guid(ddlObjectPropertyName.SelectedValue.ToString))
                End If

                ' Notes take their name from the selected name, or from the filter when one is
                ' set; pick-list entries take the dropdown text, which is the category
                ' description.
                If Session(Me.ID & "bSaveAsNote") = True Then
                    If m_Property_Name_Filter = "" Then
                        dbValues.Add("property_name", Session(Me.ID & "Selected_Property_Name"))
                    Else
                        dbValues.Add("property_name", m_Property_Name_Filter)
                    End If
                    dbValues.Add("value", txtValue.Text)
                Else
                    dbValues.Add("value", lckCustomFieldEntry.SelectedValue())
                    dbValues.Add("property_name", ddlObjectPropertyName.Items(ddlObjectPropertyName.SelectedIndex).Text)
                End If

                Session(Me.ID & "PropertyDataSource").AddRow("procPropertySelect", dbValues)
            Else
                ' modify the original one

                Row = CType(Session(Me.ID & "PropertyDataSource").Tables("procPropertySelect").Rows(dgProperty.SelectedIndex), DataRow)

                If CType(Session(Me.ID & "bSaveAsNote"), Boolean) = True Then
                    dbValues.Add("value", txtValue.Text)
                Else
                    dbValues.Add("value", lckCustomFieldEntry.SelectedValue())
                End If

                Session(Me.ID & "PropertyDataSource").ModifyRow(Row("id"), "procPropertySelect", dbValues)

            End If
            ' Sends the pending insert or modify to the database before the grid is reloaded.
            Session(Me.ID & "PropertyDataSource").Update("procPropertySelect")

            Me.LoadData()

            ddlObjectPropertyName.Visible = True ' change select property name
            lblPropertyName.Visible = False ' show select property name
            txtValue.Text = String.Empty  ' reset value text
            btnAddNew.Visible = True ' change to add new button
            PnlEdit.Visible = False ' hide change/relevant buttons

            Return True
        Catch concurEx As BusinessLayer.Exceptions.DBConcurrencyException
            Common.PopupMessage(Me.Response, concurEx.ErrorsAsMessage)
            Me.LoadData()
            Return False
        Catch ex As Exception
            Common.PopupMessage(Me.Response, "Cannot save changes:" & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Hides the error, the list and the edit panel for a host page that wants the control out of
    ''' view.
    ''' </summary>
    Public Sub hideControl()
        lblError.Visible = False
        notesdiv.Visible = False
        PnlEdit.Visible = False
    End Sub

    ''' <summary>
    ''' Deletes the selected row by id. The reload and UI reset run even when the delete fails, so
    ''' the panel always closes.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        sc = CType(Session("sessionContext"), SessionContext)
        If Not (Common.ValidateSessionForPopUp(False, sc, Response)) Then
            Exit Sub
        End If
        Dim Row As DataRow

        Try

            Row = CType(Session(Me.ID & "PropertyDataSource").Tables("procPropertySelect").Rows(dgProperty.SelectedIndex), DataRow)

            Me.PropertyDataSource.DeleteRow(Row("id"), "procPropertySelect")
            Me.PropertyDataSource.Update("procPropertySelect")
        Catch ex As Exception
            Common.PopupMessage(Me.Response, "An error occured when deleting the entry from the database.\n\nDetails:" & ex.Message)
        End Try

        Me.LoadData()
        ddlObjectPropertyName.Visible = True ' change select property name
        lblPropertyName.Visible = False ' show select property name
        txtValue.Text = String.Empty  ' reset value text
        btnAddNew.Visible = True ' change to add new button
        PnlEdit.Visible = False ' hide change/relevant buttons
    End Sub

#End Region

    ''' <summary>
    ''' Three outcomes: an empty code gives a free-form note named "Baby"; a category with blank
    ''' possible_values gives a note named after the category; otherwise a pick list is built.
    ''' PrepareForAdd(False) keeps any text already typed. With a filter set, the added fallback row
    ''' has an empty code, but SaveChanges then names the note after the filter.
    ''' </summary>
    Private Sub ddlObjectPropertyName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlObjectPropertyName.SelectedIndexChanged
        sc = CType(Session("sessionContext"), SessionContext)
        If Not (Common.ValidateSessionForPopUp(False, sc, Response)) Then
            Exit Sub
        End If

        If New Guid(ddlObjectPropertyName.SelectedValue.ToString()).Equals(Guid.Empty) Then
            ' Try to switch to a free form note.
            Session(Me.ID & "bSaveAsNote") = True
            Session(Me.ID & "Selected_Property_Name") = "Baby"
            Me.PrepareUIForNoteEntry(False)
            Me.PrepareForAdd(False)
        Else
            Session(Me.ID & "Selected_Property_Name") = ddlObjectPropertyName.Items(ddlObjectPropertyName.SelectedIndex).Text
            If Session(Me.ID & "dtFullCategoryList").Select("code='" & ddlObjectPropertyName.SelectedValue & "'")(0)("possible_values").ToString.Trim = String.Empty Then
                'Treat as note.
                Session(Me.ID & "bSaveAsNote") = True
                Me.PrepareUIForNoteEntry(False)
                Me.PrepareForAdd(False)
            Else
                Session(Me.ID & "bSaveAsNote") = False
                Me.PrepareUIForCustomFieldEntry(New Guid(ddlObjectPropertyName.SelectedValue.ToString()))
                Me.PrepareForAdd(False)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Select returns a separate array, so removing rows inside the loop does not disturb the
    ''' enumeration.
    ''' </summary>
    Private Sub RemoveRows(ByRef dt As DataTable, ByVal criteria As String)
        With dt
            For Each dr As DataRow In .Select(criteria, "", DataViewRowState.CurrentRows)
                dt.Rows.Remove(dr)
            Next
        End With
    End Sub


End Class
'ObjProperty
End Namespace
