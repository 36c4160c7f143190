' Shows a comma-separated summary of the items chosen in a two-list selection and opens the
' PopupMultiSelect window to change it. The host calls BindData, which stores a GroupBuilderData
' object in Session under "MultiSelect_gbdPopupData_" plus the ClientID. The popup URL carries
' that key, so the popup works on the same object. When the popup writes to the hidden field, the
' field posts back through btnHidRefresh and the summary is rebuilt. Page_Load reloads the object
' from Session on every request, so the getters work only after BindData has run for this
' control's ClientID.
Option Explicit On

#Region " Imports "
Imports System.Web.UI.WebControls
Imports HiTrack_4.BusinessLayer
#End Region

Namespace Controls
Public Class MultiSelect
  Inherits System.Web.UI.UserControl

  ''' <summary>
  ''' Nothing until BindData has run for this ClientID in the current session.
  ''' </summary>
  Dim gbdPopupData As GroupBuilder.GroupBuilderData
#Region " Web Form Designer Generated Code "

  Protected WithEvents txtSelection As System.Web.UI.WebControls.TextBox
  Protected WithEvents btnLaunchPopup As System.Web.UI.WebControls.Button
  Protected WithEvents hiddenRefresh As System.Web.UI.HtmlControls.HtmlInputHidden
  Protected WithEvents btnHidRefresh As System.Web.UI.WebControls.Button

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

  Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Dim lsc As SessionContext = CType(Session("sessionContext"), SessionContext)
    ' An invalid session stops here, so neither the popup link nor the data is set up.
    If Not Common.ValidateSessionForPopUp(False, lsc, Response) Then
      Exit Sub
    End If
    hiddenRefresh.Attributes.Add("onpropertychange", Page.ClientScript.GetPostBackEventReference(btnHidRefresh, String.Empty))
    ' A change to the hidden field by script fires one of these handlers, which posts back as a
    ' click on btnHidRefresh.
    hiddenRefresh.Attributes.Add("onchange", Page.ClientScript.GetPostBackEventReference(btnHidRefresh, String.Empty))
    ' The popup receives the session key and the hidden field's client id in the Refresh
    ' parameter, so it can write to that field when it is done.
    btnLaunchPopup.Attributes.Add("onclick", "window.open(rootApplicationPath(window.location) + '/Popups/PopupMultiSelect.aspx?SessionData=" & _
    GetSessionDataQueryString() & "&Refresh=" & _
    hiddenRefresh.ClientID & _
    "', '', 'width=635, height=450,directories=no,location=no,menubar=no,scrollbars=no,status=no,toolbar=no,resizable=yes');")
    ' The key includes ClientID, so several instances on one page keep separate data. The ClientID
    ' must match the one used in BindData.
    gbdPopupData = CType(Session("MultiSelect_gbdPopupData_" & Me.ClientID), GroupBuilder.GroupBuilderData)
  End Sub

#Region " Public Routines "

  Public Sub BindData(ByVal InGroup As DataTable, ByVal NotInGroup As DataTable, ByVal DisplayMember As String, ByVal ValueMember As String, ByVal InGroupCaption As String, ByVal NotInGroupCaption As String, ByVal WindowTitle As String, ByVal AlphabeticalSortInGroup As Boolean, ByVal AlphabeticalSortNotInGroup As Boolean)
    ' Each call replaces the stored object rather than merging with it.
    gbdPopupData = New GroupBuilder.GroupBuilderData
    gbdPopupData.BindData(InGroup, NotInGroup, DisplayMember, ValueMember, InGroupCaption, NotInGroupCaption, WindowTitle, AlphabeticalSortInGroup, AlphabeticalSortNotInGroup)
    Session("MultiSelect_gbdPopupData_" & Me.ClientID) = gbdPopupData
    RefreshTextBox()
  End Sub

  ''' <summary>
  ''' Items in NotVisible are also listed in the summary text, after the in-group items.
  ''' </summary>
  Public Sub BindData(ByVal InGroup As DataTable, ByVal NotInGroup As DataTable, ByVal NotVisible As DataTable, ByVal DisplayMember As String, ByVal ValueMember As String, ByVal InGroupCaption As String, ByVal NotInGroupCaption As String, ByVal WindowTitle As String, ByVal AlphabeticalSortInGroup As Boolean, ByVal AlphabeticalSortNotInGroup As Boolean)
    gbdPopupData = New GroupBuilder.GroupBuilderData
    gbdPopupData.BindData(InGroup, NotInGroup, NotVisible, DisplayMember, ValueMember, InGroupCaption, NotInGroupCaption, WindowTitle, AlphabeticalSortInGroup, AlphabeticalSortNotInGroup)
    Session("MultiSelect_gbdPopupData_" & Me.ClientID) = gbdPopupData
    RefreshTextBox()
  End Sub

  Public Function GetSessionDataQueryString() As String
    Return "MultiSelect_gbdPopupData_" + Me.ClientID
  End Function

  ''' <summary>
  ''' Throws if BindData has never run for this ClientID, because gbdPopupData is Nothing.
  ''' </summary>
  Public Sub RetrieveFinalData(ByRef InGroup As DataTable, ByRef NotInGroup As DataTable)
    gbdPopupData.RetrieveFinalData(InGroup, NotInGroup)
  End Sub

  Private Sub RefreshTextBox()
    ' Shows "[blank]" when no data is bound, or when the in-group and not-visible tables are both
    ' empty. For example, in-group rows "A" and "B" plus a not-visible row "C" give "A, B, C".
    If IsNothing(gbdPopupData) Then

      txtSelection.Text = "[blank]"

    Else

      Dim dtInGroup As DataTable = Nothing
      Dim dtNotInGroup As DataTable = Nothing
      Dim dtNotVisible As DataTable

      gbdPopupData.RetrieveFinalData(dtInGroup, dtNotInGroup)
      dtNotVisible = gbdPopupData.RetrieveNotVisible

      If (dtInGroup.Rows.Count + dtNotVisible.Rows.Count) = 0 Then

        txtSelection.Text = "[blank]"

      Else

        txtSelection.Text = String.Empty

        For Each dr As DataRow In gbdPopupData.RetrieveInGroupForControl.Rows
          txtSelection.Text += dr.Item(gbdPopupData.RetrieveDisplayMember) + ", "
        Next
        For Each dr As DataRow In dtNotVisible.Rows
          txtSelection.Text += dr.Item(gbdPopupData.RetrieveDisplayMember) + ", "
        Next

        ' Removes the ", " left after the last item.
        txtSelection.Text = txtSelection.Text.Remove(txtSelection.Text.Length - 2, 2)

      End If

    End If
  End Sub

  ''' <summary>
  ''' Like all the getters below, this needs BindData to have run first.
  ''' </summary>
  Public ReadOnly Property GetInGroup() As DataTable
    Get
      Return gbdPopupData.RetrieveInGroupForControl()
    End Get
  End Property

  Public ReadOnly Property GetNotInGroup() As DataTable
    Get
      Return gbdPopupData.RetrieveNotInGroupForControl()
    End Get
  End Property

  Public ReadOnly Property GetNotVisible() As DataTable
    Get
      Return gbdPopupData.RetrieveNotVisible()
    End Get
  End Property

  Public ReadOnly Property GetNumberOfInGroupItems() As Integer
    Get
      Return gbdPopupData.RetrieveInGroupForControl.Rows.Count
    End Get
  End Property

  Public ReadOnly Property GetNumberOfNotInGroupItems() As Integer
    Get
      Return gbdPopupData.RetrieveNotInGroupForControl.Rows.Count
    End Get
  End Property

  Public ReadOnly Property GetNumberOfInvisibleGroupItems() As Integer
    Get
      Return gbdPopupData.RetrieveNotVisible.Rows.Count
    End Get
  End Property

  Public Property BackColorForControl() As System.Drawing.Color
    Get
      Return txtSelection.BackColor
    End Get
    Set(ByVal Value As System.Drawing.Color)
      txtSelection.BackColor = Value
    End Set
  End Property

  Public Property Enabled() As Boolean
    Get
      ' The getter reads only the button, while the setter changes both the button and the text
      ' box.
      Return btnLaunchPopup.Enabled
    End Get
    Set(ByVal value As Boolean)
      btnLaunchPopup.Enabled = value
      txtSelection.Enabled = value
    End Set
  End Property

#End Region ' Public Routines

#Region " Event Handlers "

  ''' <summary>
  ''' Reached through the hidden field's postback after the popup changes the selection. The session
  ''' is checked again before the summary is rebuilt.
  ''' </summary>
  Private Sub btnHidRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHidRefresh.Click
    Dim lsc As SessionContext = CType(Session("sessionContext"), SessionContext)
    If Not Common.ValidateSessionForPopUp(False, lsc, Response) Then
      Exit Sub
    End If
    RefreshTextBox()
  End Sub

#End Region
End Class
End Namespace
