Imports System.Web.UI.WebControls
Imports HiTrack_4_Reports
Imports HiTrack_4_Reports.Reports

Namespace Controls
''' <summary>
''' One line of an advanced report condition: a field of the report kept in Session("Report"), an
''' operator fitting its type, and the value or values. Any change raises ElementChanged with the
''' line as a filter element (Nothing while the line is empty or incomplete).
''' </summary>
Public Class ReportElement
    Inherits System.Web.UI.UserControl

    ''' <summary>
    ''' Raised with Element, which is Nothing while no field is chosen or the values do not yet read
    ''' as the field's type.
    ''' </summary>
    Public Event ElementChanged(ByVal Element As FilterElement)

    ''' <summary>
    ''' Set by the Element setter and shown by Update. It is a plain field, so it lasts only for the
    ''' current request.
    ''' </summary>
    Private m_CurElement As FilterElement

    ''' <summary>The fields the current report can filter on.</summary>
    Private Function Elements() As List(Of FilterElement)
        ' Rebuilt from the session report on every call, so the list and the dropdown stay in the
        ' same order only while the report in Session is unchanged. With no report the list is
        ' empty.
        Dim list As New List(Of FilterElement)
        Dim rpt As IReport = TryCast(Session("Report"), IReport)
        If rpt Is Nothing Then Return list
        ' Each element is read from the report's default indexer, in index order.
        For i As Long = 0 To rpt.FilterElementCount - 1
            list.Add(rpt(i))
        Next
        Return list
    End Function

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Later postbacks keep the field names in ViewState. Update here shows the line a host
        ' handed to Element earlier in this first request.
        If IsPostBack Then Exit Sub
        ddlElements.Items.Clear()
        ddlElements.Items.Add(String.Empty)
        For Each fe As FilterElement In Elements()
            ddlElements.Items.Add(fe.Name)
        Next
        ' An edited condition's line is given to Element before this first load.
        Update()
    End Sub

    ''' <summary>The operators (text, value) a field of the given type offers.</summary>
    Public Shared Function Operators(ByVal type As FilterType) As String(,)
        ' Each row pairs the text shown with the operator value stored in the filter; ReadElement
        ' and ShowValues test the values "Is Null", "Is Not Null" and "Between".
        Select Case type
            Case FilterType.ChoiceFilter
                Return New String(,) {{"Equals", "="}, {"Not Equals", "!="}, {"Is Blank", "Is Null"}, {"Is not Blank", "Is Not Null"}}
            Case FilterType.DateFilter
                Return New String(,) {{"Between", "Between"}, {"Is Blank", "Is Null"}, {"Is not Blank", "Is Not Null"}}
            Case FilterType.NumericFilter
                Return New String(,) {{"Equals", "="}, {"Not Equals", "!="}, {"Greater than", ">"}, {"Less than", "<"}, {"Greater than or Equals", ">="}, {"Less than or Equals", "<="}, {"Between", "Between"}, {"Is Blank", "Is Null"}, {"Is not Blank", "Is Not Null"}}
            Case FilterType.StringFilter
                Return New String(,) {{"Equals", "="}, {"Not Equals", "!="}, {"Greater than", ">"}, {"Less than", "<"}, {"Greater than or Equals", ">="}, {"Less than or Equals", "<="}, {"Like", "Like"}, {"Is Blank", "Is Null"}, {"Is not Blank", "Is Not Null"}}
            ' Any other type, such as ExistsInSubqueryFilter, offers only Yes and No, which map to
            ' Is Not Null and Is Null.
            Case Else
                Return New String(,) {{"Yes", "Is Not Null"}, {"No", "Is Null"}}
        End Select
    End Function

    Private Function ChosenField() As FilterElement
        ' Index 0 is the blank entry, so dropdown index n is list item n - 1; for example, the
        ' third field is index 3 and list(2).
        If ddlElements.SelectedIndex <= 0 Then Return Nothing
        Dim list As List(Of FilterElement) = Elements()
        ' Guards against the session report now having fewer fields than the dropdown.
        If ddlElements.SelectedIndex > list.Count Then Return Nothing
        Return list(ddlElements.SelectedIndex - 1)
    End Function

    ''' <summary>Offers the operators and value boxes of the chosen field.</summary>
    Private Sub ShowField()
        ' Both lists are rebuilt, so a field change drops the earlier operator and choice. The
        ' dropdown then selects the first operator by default.
        ddlOperators.Items.Clear()
        ddlChoices.Items.Clear()
        Dim field As FilterElement = ChosenField()
        If field Is Nothing Then
            ShowValues()
            Exit Sub
        End If
        Dim ops(,) As String = Operators(field.Type)
        For i As Integer = 0 To ops.GetUpperBound(0)
            ddlOperators.Items.Add(New ListItem(ops(i, 0), ops(i, 1)))
        Next
        ' Choices are listed only when the field names a table that exists in its Choices set;
        ' otherwise the choice list stays empty.
        If field.Type = FilterType.ChoiceFilter AndAlso field.Choices IsNot Nothing AndAlso field.Choices.Tables.Contains(field.ChoicesTableName) Then
            For Each r As DataRow In field.Choices.Tables(field.ChoicesTableName).Rows
                ddlChoices.Items.Add(New ListItem(r(field.ChoicesNameColumn).ToString, r(field.ChoicesValueColumn).ToString))
            Next
        End If
        ShowValues()
    End Sub

    Private Sub ShowValues()
        Dim field As FilterElement = ChosenField()
        Dim op As String = ddlOperators.SelectedValue
        ' No value box is needed for a blank line, the two null operators or a subquery field.
        Dim needs_value As Boolean = field IsNot Nothing AndAlso op <> "Is Null" AndAlso op <> "Is Not Null" AndAlso field.Type <> FilterType.ExistsInSubqueryFilter
        pnlChoice.Visible = needs_value AndAlso field.Type = FilterType.ChoiceFilter
        pnlValues.Visible = needs_value AndAlso field.Type <> FilterType.ChoiceFilter
        ' Only Between shows the second box and the Start and End labels; with one value the
        ' labels are blank.
        Dim range As Boolean = op = "Between"
        lblStart.Text = IIf(range, "Start:", String.Empty)
        lblEnd.Text = IIf(range, "End:", String.Empty)
        lblEnd.Visible = range
        txtValue2.Visible = range
    End Sub

    ''' <summary>The line as a filter element; Nothing while empty, or while a value is missing or not of the field's type.</summary>
    Public Property Element() As FilterElement
        Get
            ' Built fresh from the controls on each read; it does not return what the setter
            ' stored.
            Dim field As FilterElement = ChosenField()
            If field Is Nothing OrElse ddlOperators.SelectedItem Is Nothing Then Return Nothing
            Return ReadElement(field, ddlOperators.SelectedItem.Text, ddlOperators.SelectedValue, _
                If(ddlChoices.SelectedItem Is Nothing, String.Empty, ddlChoices.SelectedItem.Text), ddlChoices.SelectedValue, txtValue1.Text, txtValue2.Text)
        End Get
        Set(ByVal Value As FilterElement)
            ' Stores the line only; nothing is shown until Update runs, which Page_Load does on
            ' the first request.
            m_CurElement = Value
        End Set
    End Property

    ''' <summary>A copy of field with the operator and the entered values read as its type needs.</summary>
    Public Shared Function ReadElement(ByVal field As FilterElement, ByVal operator_text As String, ByVal operator_value As String, _
            ByVal choice_text As String, ByVal choice_value As String, ByVal value1 As String, ByVal value2 As String) As FilterElement
        ' The report's own element is not given the operator and values; they go on the result of
        ' Copy.
        Dim fe As FilterElement = field.Copy()
        fe.OperatorText = operator_text
        fe.OperatorValue = operator_value
        ' Null tests carry no values, so any old text in the boxes is ignored.
        If operator_value = "Is Null" OrElse operator_value = "Is Not Null" Then
            fe.Value1 = Nothing
            fe.Value2 = Nothing
            Return fe
        End If
        Dim range As Boolean = operator_value = "Between"
        Select Case fe.Type
            Case FilterType.ChoiceFilter
                ' Value1 holds the choice's text and Value2 its value; Update later finds the
                ' choice again by that text.
                If choice_value = String.Empty AndAlso choice_text = String.Empty Then Return Nothing
                fe.Value1 = choice_text
                fe.Value2 = choice_value
            Case FilterType.DateFilter
                Dim d1, d2 As Date
                ' Dates are offered only with Between, so both must parse; one valid date alone,
                ' such as "1/1/2020" with the end box empty, gives Nothing.
                If Not Date.TryParse(value1, d1) OrElse Not Date.TryParse(value2, d2) Then Return Nothing
                fe.Value1 = d1
                fe.Value2 = d2
            Case FilterType.NumericFilter
                Dim n1, n2 As Integer
                ' Only whole numbers are accepted: "12.5" or "1,000.0" gives Nothing. The second
                ' value is read only for Between.
                If Not Integer.TryParse(value1, n1) Then Return Nothing
                fe.Value1 = n1
                If range Then
                    If Not Integer.TryParse(value2, n2) Then Return Nothing
                    fe.Value2 = n2
                End If
            Case FilterType.StringFilter
                ' Both values are trimmed, and blank-only input counts as missing.
                If value1.Trim = String.Empty OrElse (range AndAlso value2.Trim = String.Empty) Then Return Nothing
                fe.Value1 = value1.Trim
                If range Then fe.Value2 = value2.Trim
            ' Yes/No fields keep fixed values; the operator alone carries the choice.
            Case Else
                fe.Value1 = "Yes"
                fe.Value2 = "No"
        End Select
        Return fe
    End Function

    ''' <summary>Shows the element last given to Element.</summary>
    Public Sub Update()
        ' Nothing to show when no element was given; the line stays as it is.
        If m_CurElement Is Nothing Then Exit Sub
        Dim fe As FilterElement = m_CurElement
        ' The field is matched by name, so an element from another report or a renamed field is
        ' not shown at all.
        Dim item As ListItem = ddlElements.Items.FindByText(fe.Name)
        If item Is Nothing Then Exit Sub
        ddlElements.ClearSelection()
        item.Selected = True
        ' ShowField must run before the operator is chosen, because it rebuilds the operator and
        ' choice lists for the field's type.
        ShowField()
        Dim op As ListItem = ddlOperators.Items.FindByText(fe.OperatorText)
        If op IsNot Nothing Then
            ddlOperators.ClearSelection()
            op.Selected = True
        End If
        ' Called again because the chosen operator may need a second value box or none at all.
        ShowValues()
        txtValue1.Text = String.Empty
        txtValue2.Text = String.Empty
        ' Null operators leave both boxes empty.
        If fe.Value1 Is Nothing Then Exit Sub
        Select Case fe.Type
            Case FilterType.ChoiceFilter
                ' Matched by the text stored in Value1 by ReadElement.
                Dim choice As ListItem = ddlChoices.Items.FindByText(fe.Value1.ToString)
                If choice IsNot Nothing Then
                    ddlChoices.ClearSelection()
                    choice.Selected = True
                End If
            Case FilterType.DateFilter
                txtValue1.Text = CDate(fe.Value1).ToShortDateString
                If fe.Value2 IsNot Nothing Then txtValue2.Text = CDate(fe.Value2).ToShortDateString
            ' Subquery fields have no value to show.
            Case FilterType.ExistsInSubqueryFilter
            Case Else
                txtValue1.Text = fe.Value1.ToString
                If fe.Value2 IsNot Nothing Then txtValue2.Text = fe.Value2.ToString
        End Select
    End Sub

    Public Sub Clear()
        m_CurElement = Nothing
        ddlElements.ClearSelection()
        ' Selecting the blank entry makes ShowField hide both value panels.
        If ddlElements.Items.Count > 0 Then ddlElements.SelectedIndex = 0
        ShowField()
    End Sub

    Private Sub ddlElements_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddlElements.SelectedIndexChanged
        ' ShowField runs first so Element reads the new field's first operator, not the old
        ' field's.
        ShowField()
        RaiseEvent ElementChanged(Element)
    End Sub

    ''' <summary>
    ''' One handler serves the operator, choice and both value boxes; the text boxes raise the event
    ''' only on a postback after their text changed.
    ''' </summary>
    Private Sub ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddlOperators.SelectedIndexChanged, ddlChoices.SelectedIndexChanged, txtValue1.TextChanged, txtValue2.TextChanged
        ShowValues()
        RaiseEvent ElementChanged(Element)
    End Sub
End Class
End Namespace
