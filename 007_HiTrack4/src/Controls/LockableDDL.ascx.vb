Imports System.Web.UI.WebControls
Imports System.Math

Namespace Controls

''' <summary>
''' Every piece of state is kept in Session under a name plus ClientID. Two instances on one page
''' get separate state, but the same ClientID on another page in the same session shares it. Locking
''' shows one read-only row with a stored value that is not among the options.
''' </summary>
Public Class LockableDDL
    Inherits System.Web.UI.UserControl

    Protected WithEvents ddlList As System.Web.UI.WebControls.DropDownList
    Protected WithEvents imgLocked As System.Web.UI.WebControls.ImageButton

    'width property 
    Protected iWidth As Integer = 144

    '*******************************************************************************
    'Life Cycle Management
    '*******************************************************************************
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
        ' The defaults are written only on the first load and only where no value exists, so state
        ' from earlier requests survives. The empty strings let the comparisons in LockList and
        ' imgLocked_Click work before anything is set.
        If IsPostBack = False Then
            'Declare the session variables (viewworkload template etc.)
            If Session("strUnlockMessage" & Me.ClientID) Is Nothing Then Session("strUnlockMessage" & Me.ClientID) = String.Empty
            If Session("strLockMessage" & Me.ClientID) Is Nothing Then Session("strLockMessage" & Me.ClientID) = String.Empty
            If Session("strLockedText" & Me.ClientID) Is Nothing Then Session("strLockedText" & Me.ClientID) = String.Empty
            If Session("strDisplayMember" & Me.ClientID) Is Nothing Then Session("strDisplayMember" & Me.ClientID) = String.Empty
            If Session("strValueMember" & Me.ClientID) Is Nothing Then Session("strValueMember" & Me.ClientID) = String.Empty
            If Session("dtListDataSource" & Me.ClientID) Is Nothing Then Session("dtListDataSource" & Me.ClientID) = New DataTable
            If Session("bLocked" & Me.ClientID) Is Nothing Then Session("bLocked" & Me.ClientID) = False
            If Session("bLockingAvailable" & Me.ClientID) Is Nothing Then Session("bLockingAvailable" & Me.ClientID) = False
            If Session("objRequestedValue" & Me.ClientID) Is Nothing Then Session("objRequestedValue" & Me.ClientID) = New Object

            'Load the lock image
            imgLocked.ImageUrl = "/HiTrack_4/HiTrack_4_Web_PL/Graphics/lockicon.gif"
        End If
    End Sub

    'Events that bubble from the lockable ddl control
    '*******************************************************************************
    'selected index changed
    Public Event SelectedIndexChanged()

#Region " Properties"

    'Public properties
    '*******************************************************************************
    'dt source
    Public Property DataSource() As DataTable
        Get
            Return Session("dtListDataSource" & Me.ClientID)
        End Get
        Set(ByVal Value As DataTable)
            Session("dtListDataSource" & Me.ClientID) = Value
            Session("dvListDataSource" & Me.ClientID) = Nothing
            ' When the control is locked, the list keeps its single locked row, and the new source
            ' is only stored. Nothing here calls DataBind; that happens in LockList or UnLockList.
            If Not (Locked) Or Not (LockingAvailable) Then
                ddlList.DataSource = Session("dtListDataSource" & Me.ClientID)
            End If
        End Set
    End Property

    'dv source
    Public Property DataSourceAsView() As DataView
        Get
            ' If no view was stored, a fresh view over the stored table is returned, so the result
            ' reflects that table unfiltered.
            If Not IsNothing(Session("dvListDataSource" & Me.ClientID)) Then
                Return (Session("dvListDataSource" & Me.ClientID))
            Else
                Return New DataView(Session("dtListDataSource" & Me.ClientID))
            End If
        End Get
        Set(ByVal Value As DataView)
            Dim i As Integer
            Dim dr As DataRow
            Dim dvSessionVariable As DataView = Value
            ' The rows are copied in view order into a clone of the table, so the stored table
            ' holds only what the view shows. For example, a view filtered to 3 of 10 rows gives a
            ' 3-row table.
            Dim dtSessionVariable As DataTable = Value.Table.Clone

            For i = 0 To Value.Count - 1
                dr = dtSessionVariable.NewRow
                dr.ItemArray = Value(i).Row.ItemArray
                dtSessionVariable.Rows.Add(dr)
            Next i

            Session("dvListDataSource" & Me.ClientID) = dvSessionVariable
            Session("dtListDataSource" & Me.ClientID) = dtSessionVariable

            If Not (Locked) Or Not (LockingAvailable) Then
                ddlList.DataSource = Session("dtListDataSource" & Me.ClientID)
            End If
        End Set
    End Property

    'selected value
    Public Property SelectedValue() As Object
        Get
            If Locked Then
                Return Session("objRequestedValue" & Me.ClientID)
            Else
                Return ddlList.SelectedValue
            End If
        End Get
        Set(ByVal Value As Object)

            'Redefine this property so that it is settable even when the control is locked
            Dim bOptionFound As Boolean = False
            Dim iRow As Integer = 0

            ' The match is by string and ignores case, so 5 and "5" match, as do "ab" and "AB".
            ' Value must not be Nothing, and ValueMember must name a column once the table has
            ' rows. An empty table never matches, so the control locks.
            For iRow = 0 To Session("dtListDataSource" & Me.ClientID).Rows.Count - 1
                If Session("dtListDataSource" & Me.ClientID).Rows(iRow)(Session("strValueMember" & Me.ClientID)).ToString.ToUpper = Value.ToString.ToUpper Then
                    bOptionFound = True
                    Exit For
                End If
            Next iRow

            ' Order matters. Turning LockingAvailable off rebinds the full list, so iRow is still
            ' the list index when it is applied. In the other branch the requested value is stored
            ' first because LockList reads it, and LockingAvailable goes on before Locked because
            ' the Locked setter unlocks otherwise.
            If bOptionFound = True Then
                LockingAvailable = False
                imgLocked.Visible = False
                Locked = False
                ddlList.SelectedIndex = iRow
            Else
                Session("objRequestedValue" & Me.ClientID) = Value
                LockingAvailable = True
                imgLocked.Visible = True
                Locked = True
            End If
        End Set
    End Property

    'selected text
    Public Property SelectedText() As String
        Get
            If Locked Then
                Return Session("strLockedText" & Me.ClientID)
            Else
                Return Text
            End If
        End Get
        Set(ByVal Value As String)
            Dim bOptionFound As Boolean = False
            Dim iRow As Integer = 0

            ' This matches on the display column, ignoring case. When nothing matches, it locks
            ' without storing a requested value or locked text, so the locked row shows whatever
            ' is already in session.
            For iRow = 0 To Session("dtListDataSource" & Me.ClientID).Rows.Count - 1
                If Session("dtListDataSource" & Me.ClientID).Rows(iRow)(Session("strDisplayMember" & Me.ClientID)).ToString.ToUpper = Value.ToUpper Then
                    bOptionFound = True
                    Exit For
                End If
            Next iRow

            If bOptionFound = True Then
                LockingAvailable = False
                imgLocked.Visible = False
                Locked = False
                ddlList.SelectedIndex = iRow
            Else
                LockingAvailable = True
                imgLocked.Visible = True
                Locked = True
            End If
        End Set
    End Property

    'selected index
    Public Property SelectedIndex() As Integer
        Get
            Return ddlList.SelectedIndex
        End Get
        Set(ByVal Value As Integer)
            ' With an empty list, any requested index becomes -1.
            If ddlList.Items.Count > 0 Then
                ddlList.SelectedIndex = Value
            Else
                ddlList.SelectedIndex = -1 'no items in list so set -1 (nothing) instead.
            End If

        End Set
    End Property

    'selected text again
    Public ReadOnly Property Text() As String
        Get
            ' A selected index of -1, or one outside the items, lands here and gives an empty
            ' string.
            Try
                Return ddlList.Items(ddlList.SelectedIndex).Text
            Catch ex As Exception
                Return String.Empty 'incase of error there is nothing selected
            End Try

        End Get
    End Property

    'lock status
    Public Property Locked() As Boolean
        Get
            ' A stored lock flag counts only while locking is available. Otherwise Locked always
            ' reads False.
            If LockingAvailable = True Then
                Return Session("bLocked" & Me.ClientID)
            Else
                Return False
            End If
        End Get
        Set(ByVal Value As Boolean)
            ' When locking is unavailable, the stored flag is forced to False and the full list is
            ' rebound, whatever was asked.
            If LockingAvailable Then
                imgLocked.Visible = True
                Session("bLocked" & Me.ClientID) = Value
                If Session("bLocked" & Me.ClientID) = True Then
                    LockList()
                Else
                    UnLockList()
                End If
            Else
                imgLocked.Visible = False
                Session("bLocked" & Me.ClientID) = False
                UnLockList()
            End If
        End Set
    End Property

    'value member
    Public Property ValueMember() As String
        Get
            Return Session("strValueMember" & Me.ClientID)
        End Get
        Set(ByVal Value As String)
            Session("strValueMember" & Me.ClientID) = Value
            ' A locked list is bound to its own "Text"/"Value" columns, so the field names are
            ' applied only while unlocked. UnLockList applies them later.
            If Locked = False Then
                ddlList.DataValueField = Session("strValueMember" & Me.ClientID)
            End If
        End Set
    End Property

    'display member
    Public Property DisplayMember() As String
        Get
            Return Session("strDisplayMember" & Me.ClientID)
        End Get
        Set(ByVal Value As String)
            Session("strDisplayMember" & Me.ClientID) = Value
            If Locked = False Then
                ddlList.DataTextField = Session("strDisplayMember" & Me.ClientID)
            End If
        End Set
    End Property

    'requested values
    Public Property LockedValue() As Object
        Get
            Return Session("objRequestedValue" & Me.ClientID)
        End Get
        Set(ByVal Value As Object)
            Session("objRequestedValue" & Me.ClientID) = Value
        End Set
    End Property
    Public Property LockedText() As String
        Get
            Return Session("strLockedText" & Me.ClientID)
        End Get
        Set(ByVal Value As String)
            Session("strLockedText" & Me.ClientID) = Value
            ' Rebuilding the locked row makes a new text show at once.
            If Locked = True Then
                LockList()
            End If
        End Set
    End Property

    'Lock tooltip
    Public Property LockMessage() As String
        Get
            Return Session("strLockMessage" & Me.ClientID)
        End Get
        Set(ByVal Value As String)
            Session("strLockMessage" & Me.ClientID) = Value
        End Set
    End Property
    Public Property UnlockMessage() As String
        Get
            Return Session("strUnlockMessage" & Me.ClientID)
        End Get
        Set(ByVal Value As String)
            Session("strUnlockMessage" & Me.ClientID) = Value
        End Set
    End Property

    'Confirms that the control is set up to allow locking
    Public Property LockingAvailable() As Boolean
        Get
            Return Session("bLockingAvailable" & Me.ClientID)
        End Get
        Set(ByVal Value As Boolean)
            Session("bLockingAvailable" & Me.ClientID) = Value

            ' The list width leaves room for the icon. For example, a width of 144 with a 16-pixel
            ' icon gives 128. An icon with no set width counts as 0.
            If Session("bLockingAvailable" & Me.ClientID) Then
                'lockable so resize the list to account for the size of the lock icon
                ddlList.Width = New Unit(iWidth - imgLocked.Width.Value)
                imgLocked.Visible = True
            Else
                'not lockable so extend the size of the list
                UnLockList()
                ddlList.Width = New Unit(iWidth)
                imgLocked.Visible = False
            End If

        End Set
    End Property

    'property handler for the forecolor property
    Public Property ForeColor() As Drawing.Color
        Get
            Return ddlList.ForeColor
        End Get
        Set(ByVal Value As Drawing.Color)
            ddlList.ForeColor = Value
        End Set
    End Property

    'property handler for the backcolor property
    Public Property BackColor() As Drawing.Color
        Get
            Return ddlList.BackColor
        End Get
        Set(ByVal Value As Drawing.Color)
            ddlList.BackColor = Value
        End Set
    End Property

    'Width property handler.
    '*******************************************************************************
    Public Property Width() As Integer
        Get
            Return iWidth
        End Get
        Set(ByVal Value As Integer)
            ' iWidth is an instance field, so it goes back to 144 on each request unless it is set
            ' again.
            iWidth = Value
            If Session("bLockingAvailable" & Me.ClientID) Then
                'lockable so resize the list to account for the size of the lock icon
                ddlList.Width = New Unit(iWidth - imgLocked.Width.Value)
            Else
                'not lockable so extend the size of the list
                ddlList.Width = New Unit(iWidth)
            End If
        End Set
    End Property

#End Region

    Public Sub SetParameters(ByVal DDLDataSource As DataTable, ByVal DDLDisplayMember As String, ByVal DDLValueMember As String, ByVal DDLLockedText As String, ByVal DDLLockedValue As Object, ByVal DDLBlankItemText As String, ByVal DDLBlankItemValue As Object)
        'Blank item text is always added in case there is not a blank in the database could see it being required for lots of diff tables so it is always added (if there is a blank db item the user sees both)
        Dim drBlank As DataRow
        ' The caller's table is copied so that adding the blank row leaves it unchanged. Both
        ' column names must exist in the table.
        Dim dtDataSource As DataTable = DDLDataSource.Copy
        'add the blank item first
        drBlank = dtDataSource.NewRow
        drBlank.Item(DDLDisplayMember) = DDLBlankItemText
        drBlank.Item(DDLValueMember) = DDLBlankItemValue
        ' The blank row always goes first, at index 0, so the stored table and the list are offset
        ' by one from the caller's rows.
        dtDataSource.Rows.InsertAt(drBlank, 0)

        'Set Properties
        DataSource = dtDataSource
        DisplayMember = DDLDisplayMember
        ValueMember = DDLValueMember
        ' LockedText rebuilds the locked row if the control is already locked. That happens before
        ' the requested value below is stored.
        LockedText = DDLLockedText
        Session("objRequestedValue" & Me.ClientID) = DDLLockedValue
    End Sub

    Public Sub SetParameters(ByVal DDLDataSource As DataTable, ByVal DDLDisplayMember As String, ByVal DDLValueMember As String, ByVal DDLLockedText As String, ByVal DDLLockedValue As String, ByVal DDLBlankItemText As String, ByVal DDLBlankItemValue As Object)
        'Blank item text is always added in case there is not a blank in the database could see it being required for lots of diff tables so it is always added (if there is a blank db item the user sees both)
        Dim drBlank As DataRow
        Dim dtDataSource As DataTable = DDLDataSource.Copy
        'add the blank item first
        drBlank = dtDataSource.NewRow
        drBlank.Item(DDLDisplayMember) = DDLBlankItemText
        drBlank.Item(DDLValueMember) = DDLBlankItemValue
        dtDataSource.Rows.InsertAt(drBlank, 0)

        'Set Properties
        DataSource = dtDataSource
        DisplayMember = DDLDisplayMember
        ValueMember = DDLValueMember
        LockedText = DDLLockedText
        Session("objRequestedValue" & Me.ClientID) = DDLLockedValue
    End Sub

    Public Sub SetParameters(ByVal DDLDataSource As DataTable, ByVal DDLBlankItemText As String, ByVal DDLBlankItemValue As Object, ByVal DDLDisplayMember As String, ByVal DDLValueMember As String)
        'Blank item text is always added in case there is not a blank in the database could see it being required for lots of diff tables so it is always added (if there is a blank db item the user sees both)
        Dim drBlank As DataRow
        Dim dtDataSource As DataTable = DDLDataSource.Copy
        'add the blank item first
        drBlank = dtDataSource.NewRow
        drBlank.Item(DDLDisplayMember) = DDLBlankItemText
        drBlank.Item(DDLValueMember) = DDLBlankItemValue
        dtDataSource.Rows.InsertAt(drBlank, 0)

        'Set Properties
        DataSource = dtDataSource
        DisplayMember = DDLDisplayMember
        ValueMember = DDLValueMember
    End Sub

    Public Sub SetParameters(ByVal DDLDataSource As DataTable, ByVal DDLBlankItemText As String, ByVal DDLBlankItemValue As String, ByVal DDLDisplayMember As String, ByVal DDLValueMember As String)
        'Blank item text is always added in case there is not a blank in the database could see it being required for lots of diff tables so it is always added (if there is a blank db item the user sees both)
        Dim drBlank As DataRow
        Dim dtDataSource As DataTable = DDLDataSource.Copy
        'add the blank item first
        drBlank = dtDataSource.NewRow
        drBlank.Item(DDLDisplayMember) = DDLBlankItemText
        drBlank.Item(DDLValueMember) = DDLBlankItemValue
        dtDataSource.Rows.InsertAt(drBlank, 0)

        'Set Properties
        DataSource = dtDataSource
        DisplayMember = DDLDisplayMember
        ValueMember = DDLValueMember
    End Sub

    Public Sub SetParameters(ByVal DDLDataSource As DataTable, ByVal DDLDisplayMember As String, ByVal DDLValueMember As String, ByVal DDLLockedText As String, ByVal DDLLockedValue As Object)
        'Set Properties
        DataSource = DDLDataSource
        DisplayMember = DDLDisplayMember
        ValueMember = DDLValueMember
        LockedText = DDLLockedText
        Session("objRequestedValue" & Me.ClientID) = DDLLockedValue
    End Sub

    Public Sub SetParameters(ByVal DDLDataSource As DataTable, ByVal DDLDisplayMember As String, ByVal DDLValueMember As String, ByVal DDLLockedText As String)
        'Set Properties
        DataSource = DDLDataSource
        DisplayMember = DDLDisplayMember
        ValueMember = DDLValueMember
        LockedText = DDLLockedText
    End Sub

    Public Sub SetParameters(ByVal DDLDataSource As DataTable, ByVal DDLDisplayMember As String, ByVal DDLValueMember As String)
        'Set Properties
        DataSource = DDLDataSource
        DisplayMember = DDLDisplayMember
        ValueMember = DDLValueMember
    End Sub

    Public Function IsEqual(ByVal CompareItem As LockableDDL) As Boolean
        ' SelectedValue is typed Object, so = compares the two values at run time. Text is the row
        ' shown in each list, so two locked controls compare their locked rows.
        If Me.SelectedValue = CompareItem.SelectedValue Then
            If Me.Text = CompareItem.Text Then
                Return True
            End If
        End If
        Return False
    End Function

    Private Sub LockList()
        'to lock the list databind it to the locked value
        If Session("strLockedText" & Me.ClientID) = String.Empty Then Session("strLockedText" & Me.ClientID) = "Value Unavailable"
        imgLocked.ImageUrl = "/HiTrack_4/HiTrack_4_Web_PL/Graphics/lockicon.gif"
        ddlList.DataSource = Nothing

        Dim dt As DataTable = New DataTable
        dt.Columns.Add("Text")
        dt.Columns.Add("Value")
        Dim dr As DataRow = dt.NewRow

        dr("Text") = Session("strLockedText" & Me.ClientID)
        dr("Value") = Session("objRequestedValue" & Me.ClientID)

        dt.Rows.Add(dr)

        ddlList.DataSource = dt
        ddlList.DataTextField = "Text"
        ddlList.DataValueField = "Value"
        ddlList.DataBind()
        ddlList.SelectedIndex = 0
        ' A locked list cannot be changed by the user. The lock icon is the only way back to the
        ' full list.
        ddlList.Enabled = False
    End Sub

    Private Sub UnLockList()
        'to unlock the list databind it to the listsource
        imgLocked.ImageUrl = "/HiTrack_4/HiTrack_4_Web_PL/Graphics/lockicon2.gif"

        ddlList.DataSource = Session("dtListDataSource" & Me.ClientID)
        ddlList.DataTextField = Session("strDisplayMember" & Me.ClientID)
        ddlList.DataValueField = Session("strValueMember" & Me.ClientID)
        ddlList.DataBind()
        ' This turns the list on again unless Enabled was set to False, which the icon still
        ' records.
        ddlList.Enabled = imgLocked.Enabled
        ' An empty source leaves nothing selected, so Text returns an empty string.
        If ddlList.Items.Count = 0 Then ddlList.SelectedIndex = -1
    End Sub

    '*******************************************************************************
    'Modification Override for the enabled property.
    '*******************************************************************************
    Public Property Enabled() As Boolean
        Get
            Return ddlList.Enabled
        End Get
        Set(ByVal Value As Boolean)
            ddlList.Enabled = Value
            ' The icon is disabled along with the list, so the user cannot unlock a disabled
            ' control.
            imgLocked.Enabled = Value
        End Set
    End Property

    '*******************************************************************************
    'Event Handlers
    '*******************************************************************************
    Private Sub imgLocked_Click(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs) Handles imgLocked.Click
        'toggle
        Locked = Not (Locked)
        ' Messages are chosen by the new state and shown only when not empty.
        If Locked Then
            'if there is a lock message then display it
            If Session("strLockMessage" & Me.ClientID) <> String.Empty Then
                Common.PopupMessage(Response, Session("strLockMessage" & Me.ClientID))
            End If
        Else
            'if there is an unlock message then display it
            If Session("strUnlockMessage" & Me.ClientID) <> String.Empty Then
                Common.PopupMessage(Response, Session("strUnlockMessage" & Me.ClientID))
            End If
        End If
    End Sub

    Private Sub ddlList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddlList.SelectedIndexChanged
        ' The event passes no arguments. Handlers read SelectedValue or Text instead.
        RaiseEvent SelectedIndexChanged()
    End Sub

    '  Required to give consumers of this object access to the AutoPostback property
    Public Property ddlAutoPostBack() As Boolean
        Get
            Return (ddlList.AutoPostBack)
        End Get
        Set(ByVal Value As Boolean)
            ' Without AutoPostBack, a selection change is raised only on the next postback.
            ddlList.AutoPostBack = Value
        End Set
    End Property
End Class

End Namespace
