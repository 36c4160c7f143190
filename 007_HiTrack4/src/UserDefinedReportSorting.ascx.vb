''' <summary>
''' Provides three sort-order drop-downs and three ascending checkboxes, all bound to the same table
''' of selectable items. BindDDLs fills each list from that table with a blank first entry, then
''' reselects what was chosen before the rebind. The Sort1Value to Sort3Value properties read and
''' set the choices by item id through SelectedValue and SelectValue, and the Friend properties give
''' direct access to indexes and checkboxes. BindDDLs must run before a Sort value is set, because
''' SelectValue only matches items already in the list.
''' </summary>
Public Class UserDefinedReportSorting
    Inherits System.Web.UI.UserControl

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

    End Sub

    Public Sub BindDDLs(ByVal dtSelectedItems As DataTable)
        ' The current selections are saved before DataBind replaces the items, so a choice
        ' survives a rebind as long as its id is still in dtSelectedItems.
        Dim selectedValue1 As Object = ddlSort1.SelectedValue
        Dim selectedValue2 As Object = ddlSort2.SelectedValue
        Dim selectedValue3 As Object = ddlSort3.SelectedValue

        ' The bound table must have a "description" column for the shown text and an "id" column
        ' for the item value.
        ddlSort1.DataTextField = "description"
        ddlSort2.DataTextField = "description"
        ddlSort3.DataTextField = "description"

        ddlSort1.DataValueField = "id"
        ddlSort2.DataValueField = "id"
        ddlSort3.DataValueField = "id"

        ddlSort1.DataSource = dtSelectedItems
        ddlSort2.DataSource = dtSelectedItems
        ddlSort3.DataSource = dtSelectedItems

        ddlSort1.DataBind()
        ddlSort2.DataBind()
        ddlSort3.DataBind()

        ' Each list starts with a blank entry for no sort, so the second and third sort can be
        ' left out.
        ddlSort1.Items.Insert(0, New System.Web.UI.WebControls.ListItem(String.Empty, String.Empty))
        ddlSort2.Items.Insert(0, New System.Web.UI.WebControls.ListItem(String.Empty, String.Empty))
        ddlSort3.Items.Insert(0, New System.Web.UI.WebControls.ListItem(String.Empty, String.Empty))

        ' Reselection goes by value, not index, because the rebind and the blank entry at index 0
        ' shift the positions; a saved empty value matches the blank entry again.
        Me.SelectValue(Me.ddlSort1, selectedValue1)
        Me.SelectValue(Me.ddlSort2, selectedValue2)
        Me.SelectValue(Me.ddlSort3, selectedValue3)

    End Sub

    Public ReadOnly Property ddlSort1_SelectedText() As String
        Get
            ' And evaluates both sides; SelectedIndex is -1 when the list has no selection, so
            ' this returns an empty string then and the shown description otherwise.
            If ddlSort1.SelectedValue IsNot Nothing And ddlSort1.SelectedIndex > -1 Then
                Return ddlSort1.Items(ddlSort1.SelectedIndex).Text
            Else
                Return String.Empty
            End If
        End Get
    End Property

    Public ReadOnly Property ddlSort2_SelectedText() As String
        Get
            If ddlSort2.SelectedValue IsNot Nothing And ddlSort2.SelectedIndex > -1 Then
                Return ddlSort2.Items(ddlSort2.SelectedIndex).Text
            Else
                Return String.Empty
            End If
        End Get
    End Property

    Public ReadOnly Property ddlSort3_SelectedText() As String
        Get
            If ddlSort3.SelectedValue IsNot Nothing And ddlSort3.SelectedIndex > -1 Then
                Return ddlSort3.Items(ddlSort3.SelectedIndex).Text
            Else
                Return String.Empty
            End If
        End Get
    End Property

    Public Property Sort1Value() As String
        Get
            Return Me.SelectedValue(Me.ddlSort1)
        End Get
        Set(ByVal Value As String)
            Me.SelectValue(Me.ddlSort1, Value)
        End Set
    End Property

    Public Property Sort2Value() As String
        Get
            Return Me.SelectedValue(Me.ddlSort2)
        End Get
        Set(ByVal Value As String)
            Me.SelectValue(Me.ddlSort2, Value)
        End Set
    End Property

    Public Property Sort3Value() As String
        Get
            Return Me.SelectedValue(Me.ddlSort3)
        End Get
        Set(ByVal Value As String)
            Me.SelectValue(Me.ddlSort3, Value)
        End Set
    End Property

    ''' <summary>
    ''' Scans from the top and selects the first item whose Value equals v by string comparison;
    ''' when nothing matches, the current selection is left as it was.
    ''' </summary>
    Private Sub SelectValue(ByRef ddl As System.Web.UI.WebControls.DropDownList, ByVal v As String)

        Dim i As Integer

        For i = 0 To ddl.Items.Count - 1
            If ddl.Items(i).Value = v Then
                ddl.SelectedIndex = i
                Exit Sub
            End If
        Next

    End Sub

    ''' <summary>
    ''' Gives the selected item's id, or an empty string when the SelectedValue is Nothing, so the
    ''' blank entry reads as no sort.
    ''' </summary>
    Private Function SelectedValue(ByRef ddl As System.Web.UI.WebControls.DropDownList) As String

        If ddl.SelectedValue IsNot Nothing Then
            Return ddl.SelectedValue
        Else
            Return String.Empty
        End If

    End Function


#Region " Friend Properties "

    Friend Property ddlSort1_SelectedIndex() As Short
        Get
            ' The index is narrowed to Short, and it is -1 when nothing is selected.
            Return CType(Me.ddlSort1.SelectedIndex, Short)
        End Get
        Set(ByVal Value As Short)
            Me.ddlSort1.SelectedIndex = Value
        End Set
    End Property

    Friend Property ddlSort2_SelectedIndex() As Short
        Get
            Return CType(Me.ddlSort2.SelectedIndex, Short)
        End Get
        Set(ByVal Value As Short)
            Me.ddlSort2.SelectedIndex = Value
        End Set
    End Property

    Friend Property ddlSort3_SelectedIndex() As Short
        Get
            Return CType(Me.ddlSort3.SelectedIndex, Short)
        End Get
        Set(ByVal Value As Short)
            Me.ddlSort3.SelectedIndex = Value
        End Set
    End Property

    ''' <summary>
    ''' Each checkbox pairs with the drop-down of the same number and holds only its checked state;
    ''' this control keeps no other sort-direction logic.
    ''' </summary>
    Friend Property cbxAscending1_Checked() As Boolean
        Get
            Return Me.cbxAscending1.Checked
        End Get
        Set(ByVal Value As Boolean)
            Me.cbxAscending1.Checked = Value
        End Set
    End Property

    Friend Property cbxAscending2_Checked() As Boolean
        Get
            Return Me.cbxAscending2.Checked
        End Get
        Set(ByVal Value As Boolean)
            Me.cbxAscending2.Checked = Value
        End Set
    End Property

    Friend Property cbxAscending3_Checked() As Boolean
        Get
            Return Me.cbxAscending3.Checked
        End Get
        Set(ByVal Value As Boolean)
            Me.cbxAscending3.Checked = Value
        End Set
    End Property

#End Region

End Class
