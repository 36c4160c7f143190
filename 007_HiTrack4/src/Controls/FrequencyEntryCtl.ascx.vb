' A web user control for one frequency entry: a response picked from a drop-down, a numeric entry
' box and a masked checkbox. The host fills the list with BindDDL, loads saved values with Bind or
' clears them with Reset, and checks input with IsEmpty and IsReadyToSave before reading values
' back through the read-only properties. The edit-type and percent-type flags live in Session
' under keys ending in this control's ClientID, so each instance on a page keeps its own pair.
' Both flags are set to False on the first request.
Namespace Controls
Partial Public Class FrequencyEntryCtl

    Inherits System.Web.UI.UserControl
    ''' <summary>
    ''' Read from Session on every load; when it is missing, the Session flags are left as they
    ''' were.
    ''' </summary>
    Protected sc As SessionContext
    ''' <summary>
    ''' A plain field that is not kept in Session, so it holds only the value set during the current
    ''' request.
    ''' </summary>
    Protected bIsEnabled As Boolean

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Get the Session Context
        sc = CType(Session("SessionContext"), SessionContext)
        If sc Is Nothing Then
        Else
            ' Only the first request clears the flags; on postbacks they keep whatever Bind or the
            ' host set.
            If Not IsPostBack Then
                Session("bIsEditType" + ClientID) = False
                Session("bIsPercentType" + ClientID) = False
            End If
        End If
    End Sub

    Private Sub Page_PreRender(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.PreRender

    End Sub

    ''' <summary>
    ''' The table must have "code" and "description" columns. Setting Enabled afterwards turns on
    ''' all three inputs.
    ''' </summary>
    Public Sub BindDDL(ByVal Response_Types As DataTable)
        ddlResponse.DataValueField = "code"
        ddlResponse.DataTextField = "description"
        ddlResponse.DataSource = Response_Types
        ddlResponse.DataBind()

        ' Initial value.
        Enabled = True

    End Sub

    Public Sub Bind(ByVal DBEntry As String, ByVal txtResponse As String, ByVal Masked As Boolean)
        Dim Found As Boolean = False
        Dim ResponseID As Guid = Guid.Empty

        txtDBEntry.Text = DBEntry
        cbMasked.Checked = Masked

        ' An empty answer skips the lookup and falls through to selecting the first item.
        If txtResponse <> String.Empty Then
            ' An Answer exists...
            Try
                ' If the text is not a Guid, a popup is shown and ResponseID stays Guid.Empty, so
                ' the search below finds no match.
                ResponseID = New Guid(txtResponse)
            Catch ex As Exception
                Common.PopupMessage(Response, txtResponse & " could not be converted into a Guid.")
            End Try
            Dim i As Integer = 0
            ' The search moves SelectedIndex item by item. A match leaves that item selected; with
            ' no match the last item stays selected. Every item value must parse as a Guid.
            For i = 0 To ddlResponse.Items.Count - 1
                ddlResponse.SelectedIndex = i
                ' Note: ResponseID is not going to be Guid.Empty in this block of code.
                Dim ID As New Guid(ddlResponse.SelectedValue.ToString)
                Select Case ID
                    Case ResponseID
                        Found = True
                        Exit For
                End Select
            Next
            If Not Found Then
                Common.PopupMessage(Response, "The Response DDL did not bind correctly - probably because a Guid was passed in that was not in the list of values.\n\nExecution will continue.")
            End If
        Else
            ddlResponse.SelectedIndex = 0  ' N/R
        End If

        ' This bool is used to determine if the Branch Code (Negative vs. Positive) has already been determined...
        EditType = True
    End Sub

    Public Sub Reset()
        ddlResponse.SelectedIndex = 0
        txtDBEntry.Text = String.Empty
        cbMasked.Checked = False
    End Sub

    Public Function IsEmpty() As Boolean
        ' A masked entry with no value still counts as non-empty.
        If txtDBEntry.Text.Length = 0 And Not cbMasked.Checked Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Appends each problem to Message with two leading spaces and returns True for an empty entry.
    ''' For example, 37 fails the dBnHL check because 37 Mod 5 = 2, 125 fails the range check, and
    ''' in percent mode 101 fails.
    ''' </summary>
    Public Function IsReadyToSave(ByRef Message As String) As Boolean
        Dim TestVal As Integer
        Dim Success As Boolean = True

        If Not IsEmpty() Then
            Try
                TestVal = CInt(txtDBEntry.Text)
                If IsPercentType Then
                    If TestVal < 0 Or TestVal > 100 Then
                        Message = Message & "  Percent value must be between 0 and 100."
                        Success = False
                    End If
                Else
                    If Not TestVal Mod 5 = 0 Then
                        Message = Message & "  dBnHL value must be evenly divisible by 5."
                        Success = False
                    ElseIf TestVal < -10 Or TestVal > 120 Then
                        Message = Message & "  dBnHL value is not in the correct range (-10 to 120)."
                        Success = False
                    End If
                End If
            Catch ex As Exception
                ' Any text that CInt rejects lands here, including an empty box on a masked entry,
                ' and the dBnHL wording is used in percent mode too.
                Message = Message & "  dBnHL value is not an integer number."
                Success = False
            End Try
        End If
        Return Success
    End Function

    Public ReadOnly Property CurrentResponseText() As String
        Get
            ' Throws when nothing is selected, since SelectedIndex is then -1.
            Return ddlResponse.Items(ddlResponse.SelectedIndex).Text
        End Get
    End Property

    Public Property IsPercentType() As Boolean
        Get
            Return CBool(Session("bIsPercentType" + ClientID))
        End Get
        Set(ByVal Value As Boolean)
            Session("bIsPercentType" + ClientID) = Value
        End Set
    End Property

    Public Property Enabled() As Boolean
        Get
            Return bIsEnabled
        End Get
        Set(ByVal Value As Boolean)
            bIsEnabled = Value
            If bIsEnabled Then
                ddlResponse.Enabled = True
                txtDBEntry.Enabled = True
                cbMasked.Enabled = True
            Else
                ' Disabling first clears the selection, text and checkbox through Reset.
                Reset()
                ddlResponse.Enabled = False
                txtDBEntry.Enabled = False
                cbMasked.Enabled = False
            End If
        End Set
    End Property

    Public ReadOnly Property txtDBEntry_Text() As String
        Get
            Return txtDBEntry.Text
        End Get
    End Property

    Public ReadOnly Property ddlResponse_SelectedValue() As String
        Get
            Return ddlResponse.SelectedValue
        End Get
    End Property

    Public ReadOnly Property ddlResponse_Text() As String
        Get
            Return ddlResponse.Items(ddlResponse.SelectedIndex).Text
        End Get
    End Property

    Public ReadOnly Property Masked() As Boolean
        Get
            Return cbMasked.Checked
        End Get
    End Property

    ''' <summary>
    ''' Bind sets this to True once saved values have been loaded into the control.
    ''' </summary>
    Public Property EditType() As Boolean
        Get
            Return CBool(Session("bIsEditType" + ClientID))
        End Get
        Set(ByVal Value As Boolean)
            Session("bIsEditType" + ClientID) = Value
        End Set
    End Property

End Class
End Namespace
