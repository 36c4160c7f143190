' Lists the medical people and organizations linked to the current facility for one chosen kind,
' and opens popups to add, edit or print them, or removes them from the facility. Page_Load reads
' the session context, restores the selection and fills the kind list on the first request only.
' BindGrid loads rows through the business layer, filters them through a DataView when needed,
' then sets the row checkboxes. The selected id is kept in ViewState across postbacks. Session
' keys carry the entry type and id to the AddEditMedicalPerson popup and bring back a refresh
' request. Handlers use sc, so they depend on Page_Load having set it first.
#Region " Imports "
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Web
Imports System.Web.Configuration
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports HiTrack_4.BusinessLayer
#End Region

Namespace Controls
Partial Public Class MedicalPerson
  Inherits System.Web.UI.UserControl

#Region " Web Form Designer Generated Code "

  Protected WithEvents lblSubTitle As System.Web.UI.WebControls.Label
  Protected WithEvents ddlSysUseType As System.Web.UI.WebControls.DropDownList
  Protected WithEvents lblSearch As System.Web.UI.WebControls.Label
  Protected WithEvents txtSearch As System.Web.UI.WebControls.TextBox
  Protected WithEvents btnRefresh As System.Web.UI.WebControls.Button
  Protected WithEvents chkExcludeHidden As System.Web.UI.WebControls.CheckBox
  Protected WithEvents btnAdd As System.Web.UI.WebControls.Button
  Protected WithEvents btnAddOrganization As System.Web.UI.WebControls.Button
  Protected WithEvents btnEdit As System.Web.UI.WebControls.Button
  Protected WithEvents btnDelete As System.Web.UI.WebControls.Button
  Protected WithEvents btnPrintLists As System.Web.UI.WebControls.Button
  Protected WithEvents grdMedPerson As System.Web.UI.WebControls.DataGrid

  'This call is required by the Web Form Designer.
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

  End Sub

  'NOTE: The following placeholder declaration is required by the Web Form Designer.
  'Do not delete or move it.
  Private designerPlaceholderDeclaration As System.Object

  Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
    'CODEGEN: This method call is required by the Web Form Designer
    'Do not modify it using the code editor.
    InitializeComponent()

  End Sub

#End Region

#Region " Variables and Stuff "

  ''' <summary>
  ''' Business object created on first use by BindGrid or a handler. Fields are not kept between
  ''' requests, so each postback creates it again.
  ''' </summary>
  Dim _MedPersons As BusinessLayer.MedicalPersons
  ''' <summary>
  ''' Id of the row that Edit and Delete act on. Guid.Empty means no selection.
  ''' </summary>
  Private selectedId As Guid
  Dim sc As SessionContext

#End Region 'Variables and Stuff

#Region " SubRoutines and Functions "

  Private Sub setTitle()
    ' Copies the chosen kind's text to the subtitle. Page_Load calls it on every request, after
    ' the dropdown has items.
    lblSubTitle.Text = ddlSysUseType.SelectedItem.Text
  End Sub
  ''' <summary>
  ''' Must run after DataBind, because binding rebuilds the grid items and their template
  ''' checkboxes.
  ''' </summary>
  Private Sub setCheckBox()
    Dim i As Integer
    Dim c As CheckBox
    For i = 0 To grdMedPerson.Items.Count - 1
      c = CType(grdMedPerson.Items(i).FindControl("chkShowed"), System.Web.UI.WebControls.CheckBox)
      ' The sixth cell holds numeric text. Any nonzero value checks the box, so "1" checks it and
      ' "0" clears it. Text that is not a number makes the conversion throw.
      c.Checked = CBool(Convert.ToInt16(grdMedPerson.Items(i).Cells(5).Text))

    Next i
  End Sub

  Private Function GetBLObject(ByVal name As String, ByVal ParamArray params() As Object) As Object
    ' Forwards the current Session to the shared factory along with the name and any arguments.
    Return Common.GetBLObject(name, Session, params)
  End Function

  Private Sub ddlSysUseType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddlSysUseType.SelectedIndexChanged
    BindGrid()
  End Sub

  Private Sub BindGrid()

    ' The rows may change, so the old highlight and the Edit button are reset before rebinding.
    grdMedPerson.SelectedIndex = -1
    btnEdit.Enabled = False

    If IsNothing(_MedPersons) Then _MedPersons = CType(GetBLObject("MedicalPersons"), BusinessLayer.MedicalPersons)
    ' Dropdown values are GUID strings. New Guid throws if the value is not one.
    Dim lguidSysUseType As Guid = New Guid(ddlSysUseType.SelectedValue)

    '//////////////////
    ' get data from DB
    '//////////////////
    Dim ds1 As DataSet = _MedPersons.getMedicalPersons(lguidSysUseType, sc.Facility.Id)

    '/////////////////
    ' do filtering if needed
    '/////////////////
    If txtSearch.Text.Trim() = String.Empty AndAlso chkExcludeHidden.Checked = False Then
      ' if there is no need for filtering - bind from dataset datasource

      Dim dg As System.Web.UI.WebControls.DataGrid = grdMedPerson

      dg.DataSource = ds1
      ' Names the dataset table to bind, because a DataSet can hold several tables.
      dg.DataMember = "MedicalPersons"

    Else
      ' if there is a need for filtering - bind from dataview datasource
      Dim dv As New System.Data.DataView(ds1.Tables(0))
      Dim filter As String = ""

      Dim searchText As String = txtSearch.Text.Trim()

      ' Doubling quotes keeps the search text inside the RowFilter string literal. For example,
      ' O'Neil becomes O''Neil. LIKE wildcard and bracket characters are bracketed, so they are
      ' matched as typed.
      searchText = System.Text.RegularExpressions.Regex.Replace(searchText, "[*%\[\]]", "[$0]").Replace("'", "''")

      If searchText <> String.Empty Then
        ' With only the search set, the filter is " (fullName LIKE '%abc%' OR organization LIKE
        ' '%abc%')". With the checkbox also checked, " and (visibility = 1)" is appended. With
        ' only the checkbox checked, the filter is just "(visibility = 1)".
        filter = " (fullName LIKE '%" & searchText & "%' OR organization LIKE '%" & searchText & "%')"
      End If
      If chkExcludeHidden.Checked Then
        If filter <> "" Then
          filter += " and "
        End If
        filter += "(visibility = 1)"
      End If

      dv.RowFilter = filter

      grdMedPerson.DataSource = dv
    End If

    grdMedPerson.DataBind()

    ' Checkbox states come from the cell text, so this step has to follow DataBind.
    setCheckBox()

    ' Every rebind drops any EventTestFreq data left in the session.
    ClearOutEventTestFreqs()

    '--2-6-7 changes
    If lguidSysUseType.Equals(New Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59641")) OrElse lguidSysUseType.Equals(New Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59651")) Then
      btnAddOrganization.Enabled = True
    Else
      btnAddOrganization.Enabled = False
    End If

  End Sub


  Private Sub ClearOutEventTestFreqs()
    If Session("EventTestFreq") IsNot Nothing Then
      Session.Remove("EventTestFreq")
    End If
  End Sub

#End Region 'SubRoutines and Functions

  Public ReadOnly Property PersonId() As String
    Get
      ' When nothing is selected, this returns the string form of Guid.Empty rather than Nothing.
      Return (selectedId.ToString)
    End Get
  End Property

#Region " Event Routines "

  ''' <summary>
  ''' The first request lists the kinds of medical people (as the desktop program does) and the
  ''' people of the first kind; a save in the edit popup asks for a fresh list through
  ''' Session("MedicalPerson_Refresh").
  ''' </summary>
  Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    ' sc must be set before any click handler runs, because they all read the facility or user
    ' from it.
    sc = CType(Session("sessionContext"), SessionContext)
    If sc Is Nothing OrElse Not sc.IsLoggedIn() Then Exit Sub
    ' Brings back the row selected on an earlier postback.
    If ViewState("selectedId") IsNot Nothing Then selectedId = CType(ViewState("selectedId"), Guid)

    ' The dropdown items are added only on the first request, and ViewState keeps them after that.
    ' DataKeyField is set before the first bind so DataKeys holds row ids for ItemCommand.
    If Not IsPostBack Then
      ddlSysUseType.Items.Add(New ListItem("Screener", StaticData.SystemUseType.Screener))
      ddlSysUseType.Items.Add(New ListItem("Audiologist", StaticData.SystemUseType.Audiologist))
      ddlSysUseType.Items.Add(New ListItem("Physician", StaticData.SystemUseType.Physician))
      ddlSysUseType.Items.Add(New ListItem("Early Intervention", StaticData.SystemUseType.EIServiceCoordinator))
      grdMedPerson.DataKeyField = "id"
      BindGrid()
    ElseIf Session("MedicalPerson_Refresh") IsNot Nothing Then
      ' The flag is removed before rebinding, so one save in the popup triggers only one refresh.
      Session.Remove("MedicalPerson_Refresh")
      BindGrid()
    End If
    setTitle()
  End Sub

  ''' <summary>
  ''' Selecting a row makes it the one Edit and Delete act on; Session("selectedIsPerson") tells
  ''' the edit popup whether it is a person or an organization.
  ''' </summary>
  Private Sub grdMedPerson_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.DataGridCommandEventArgs) Handles grdMedPerson.ItemCommand
    ' Header and footer items have a negative ItemIndex and are skipped, along with any command
    ' other than Select.
    If e.CommandName <> "Select" OrElse e.Item.ItemIndex < 0 Then Exit Sub
    selectedId = CType(grdMedPerson.DataKeys(e.Item.ItemIndex), Guid)
    ViewState("selectedId") = selectedId

    If IsNothing(_MedPersons) Then _MedPersons = CType(GetBLObject("MedicalPersons"), BusinessLayer.MedicalPersons)
    ' Reloads the list and finds the selected row by id. If the row is missing, or its
    ' database_table is null or anything other than "Person", the selection is treated as an
    ' organization.
    Dim rows() As DataRow = _MedPersons.getMedicalPersons(New Guid(ddlSysUseType.SelectedValue), sc.Facility.Id).Tables(0).Select("id = '" & selectedId.ToString() & "'")
    If rows.Length > 0 AndAlso Not rows(0).IsNull("database_table") AndAlso rows(0)("database_table").ToString() = "Person" Then
      Session("selectedIsPerson") = "Person"
    Else
      Session("selectedIsPerson") = "Organization"
    End If
    btnEdit.Enabled = True
    btnDelete.Enabled = True
  End Sub

  ''' <summary>Takes the selected person off this facility's list.</summary>
  Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
    ' With nothing selected, Delete does nothing.
    If selectedId.Equals(Guid.Empty) Then Exit Sub
    If IsNothing(_MedPersons) Then _MedPersons = CType(GetBLObject("MedicalPersons"), BusinessLayer.MedicalPersons)
    ' Shows the business layer's result text to the user as a popup message.
    Common.PopupMessage(Response, _MedPersons.RemoveFromFacility(selectedId, sc.Facility.Id))
    selectedId = Guid.Empty
    ' The id is cleared in ViewState as well, or the next Page_Load would restore the removed row
    ' as the selection.
    ViewState.Remove("selectedId")
    BindGrid()
  End Sub

  Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
    Dim lguidSysUseType As Guid
    lguidSysUseType = New Guid(ddlSysUseType.SelectedValue)
    If lguidSysUseType = Guid.Empty Then
      Return
    End If
    ' Removing the id keeps an earlier edit's id out of this add popup.
    Session.Remove("m_PersonOrPartyId")
    Session("m_entry_type") = "Person"
    ClearOutBabySession()
    ' The query string is "PersonType=htp&mt=" followed by the kind's GUID. The organization popup
    ' leaves out PersonType.
    Common.PopupNamedWindow(Response, "Popups/AddEditMedicalPerson.aspx", "height=600,width=680,top=250,left=250,menubar=no,resizable=yes,scrollbars=no,titlebar=yes,toolbar=no", "PersonType=htp" & "&mt=" & ddlSysUseType.SelectedValue, "")
  End Sub

  Private Sub ClearOutBabySession()
    ' Clears the baby flag on the server and registers a startup script under a fixed key, so the
    ' client clears the babyName cookie as well. The script is emitted once per response.
    sc.Baby.isSet = False
    Page.ClientScript.RegisterStartupScript(Type.GetType("System.String"), "ClearOutBabySession", "adjustFolderAndCabinetVisibility(false, false);setCookie('babyName', '');", True)
  End Sub

  Private Sub btnAddOrganization_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddOrganization.Click
    Dim lguidSysUseType As Guid
    lguidSysUseType = New Guid(ddlSysUseType.SelectedValue)

    If lguidSysUseType = Guid.Empty Then
      Return
    End If

    Session.Remove("m_PersonOrPartyId")
    Session("m_entry_type") = "Organization"
    ClearOutBabySession()

    Common.PopupNamedWindow(Response, "Popups/AddEditMedicalPerson.aspx", "height=600,width=680,top=250,left=250,menubar=no,resizable=yes,scrollbars=no,titlebar=yes,toolbar=no", "mt=" & ddlSysUseType.SelectedValue, "")

  End Sub

  Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
    Dim strPerson As String = String.Empty

    ' If ItemCommand never set the key, the comparison is false and the entry opens as an
    ' organization.
    If Session("selectedIsPerson") = "Person" Then
      strPerson = "PersonType=htp" & "&"
      Session("m_entry_type") = "Person"
    Else
      Session("m_entry_type") = "Organization"
    End If
    ClearOutBabySession()
    ' The popup receives the selected row's id, which marks the entry as an edit.
    Session("m_PersonOrPartyId") = selectedId
    Common.PopupWindow(Response, "Popups/AddEditMedicalPerson.aspx", "height=600,width=680,top=250,left=250,menubar=no,resizable=yes,scrollbars=no,titlebar=yes,toolbar=no", strPerson & "mt=" & ddlSysUseType.SelectedValue, True)
  End Sub

  Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
    BindGrid()
  End Sub

  Protected Sub btnPrintLists_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrintLists.Click

    Dim printDS As DataSet
    ' The exporter is built from the ConnectionString app setting and the facility, user and
    ' timeout values in the session context.
    Dim exporter As New BusinessLayer.HTProgramInfoExporter(WebConfigurationManager.AppSettings("ConnectionString"), _
                                                            sc.Facility.Id, sc.Facility.Name, sc.User.Id, sc.DatabaseTimeout)
    printDS = exporter.GetPrintListDataSet()
    ' Only the first table is passed to DataSetPrinter.aspx, through Session.
    Session("DataSetPrinterSource") = printDS.Tables(0)

    Common.PopupWindow(Response, "Popups/DataSetPrinter.aspx", "", "", True)


  End Sub
#End Region ' Event Routines
End Class
End Namespace
