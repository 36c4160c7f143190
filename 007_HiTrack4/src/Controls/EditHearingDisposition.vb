Imports HiTrack_4.BusinessLayer
Imports System.Collections.Generic

Namespace Controls
Partial Public Class EditHearingDisposition
    Inherits System.Web.UI.UserControl

    Private sc As SessionContext

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub
    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sc = CType(Session("sessionContext"), SessionContext)

        If Not Common.ValidateSessionForPopUp(False, sc, Response) Then Exit Sub
    End Sub

#Region "Properties"
    Public Property Ear() As String
        Get
            Return CStr(Session(Me.ID & "Ear"))
        End Get
        Set(ByVal Value As String)
            Session.Add(Me.ID & "Ear", Value)
        End Set
    End Property
#End Region

#Region "Enable/Disable/Make Visible/Invisible"
    Public Sub ConfirmedDateVisible()

        Label5.Visible = cbConfirmed.Checked
        DateConfirmed.Visible = cbConfirmed.Checked

    End Sub

    Private Sub cbConfirmed_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbConfirmed.CheckedChanged
        ConfirmedDateVisible()
        'set the default confirmed date to today
        DateConfirmed.CalendarDate = Now
    End Sub
#End Region

#Region "Validation"
    Public Sub SetDateParameters()
        DateConfirmed.SetLimitStartRangeFromDate(Session("sessionContext").baby.dob)
        DateConfirmed.SetLimitEndRangeFromDate(DateTime.Now)

        DateEvaluated.SetLimitStartRangeFromDate(Session("sessionContext").baby.dob)
        DateEvaluated.SetLimitEndRangeFromDate(DateTime.Now)

    End Sub

    Public Sub SetTypeAndConfigurationOfLossEnabled()
        ' modify screen to disable Type of Loss when Degree of Loss = Normal 
        If New Guid(ddHDDegree.SelectedItem.Value).Equals(New Guid("00DABBBB-FA1C-4398-9230-045D3CE59605")) OrElse _
        (ddHDDegree.SelectedValue = Guid.Empty.ToString) Then
            'reset the type and configuration of loss ddls
            lckTypeOfLoss.SelectedValue = New Guid("0DD0BBBB-FA1C-4398-9230-045D3CE59603")
            lckConfigurationOfLoss.SelectedValue = System.Guid.Empty
            lckTypeOfLoss.Enabled = False
            lckConfigurationOfLoss.Enabled = False
        ElseIf (Ear = "S" Or Ear = "Sound Field") Then
            lckTypeOfLoss.SelectedValue = New Guid("0DD0BBBB-FA1C-4398-9230-045D3CE59607")
            lckTypeOfLoss.Enabled = False
            lckConfigurationOfLoss.Enabled = False
        Else
            'need to enable Type and Configuration if they are disabled
            lckTypeOfLoss.Enabled = True
            lckConfigurationOfLoss.Enabled = True
        End If

    End Sub

    Private Sub ddHDDegree_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddHDDegree.SelectedIndexChanged

        Dim selectedTypeOfLossId As Guid

        If (New Guid(ddHDDegree.SelectedValue.ToString) = New Guid("00DABBBB-FA1C-4398-9230-045D3CE59603".ToString)) And _
            (New Guid(lckTypeOfLoss.SelectedValue.ToString) = New Guid("0DD0BBBB-FA1C-4398-9230-045D3CE59604") OrElse _
            New Guid(lckTypeOfLoss.SelectedValue.ToString) = New Guid("0DD0BBBB-FA1C-4398-9230-045D3CE59601")) Then
            'reset the selected value to post N/A (Confirmed Loss)
            selectedTypeOfLossId = New Guid("0DD0BBBB-FA1C-4398-9230-045D3CE59607".ToString)
        Else
            'this value will be overridden in many cases
            selectedTypeOfLossId = New Guid(lckTypeOfLoss.SelectedValue.ToString)
        End If

        SetRowFilterForTypeOfLoss()

        'the row filter call will allow only certain types of loss to
        'be shown in the list, but it also resets the selectedvalue to be the first one alphabetically
        'I need to make sure it resets back to the type of loss the user has selected

        If (selectedTypeOfLossId = New Guid("0DD0BBBB-FA1C-4398-9230-045D3CE59603".ToString)) And (New Guid(ddHDDegree.SelectedValue.ToString) <> New Guid("00DABBBB-FA1C-4398-9230-045D3CE59605".ToString)) Then
            'the new selected value should be n/a/(confirmed loss)
            lckTypeOfLoss.SelectedValue = New Guid("0DD0BBBB-FA1C-4398-9230-045D3CE59607".ToString)
        Else
            lckTypeOfLoss.SelectedValue = selectedTypeOfLossId
        End If

        SetTypeAndConfigurationOfLossEnabled()

    End Sub

    Public Sub SetRowFilterForTypeOfLoss()
        Const NA_NO_LOSS_DATA_ENTRY As String = "0DD0BBBB-FA1C-4398-9230-045D3CE59601"
        Const NORMAL_DATA_ENTRY As String = "0DD0BBBB-FA1C-4398-9230-045D3CE59604"
        Const NO_LOSS_DEGREE_DATA_ENTRY As String = "00DABBBB-FA1C-4398-9230-045D3CE59603"

        Dim dv As DataView = lckTypeOfLoss.DataSourceAsView

        If (New Guid(ddHDDegree.SelectedValue.ToString) = New Guid(NO_LOSS_DEGREE_DATA_ENTRY.ToString)) Then
            dv.RowFilter = "code <> '" & NA_NO_LOSS_DATA_ENTRY.ToString & "' AND code <> '" & NORMAL_DATA_ENTRY.ToString & "'"
            lckTypeOfLoss.DataSourceAsView = dv
        Else
            dv.RowFilter = String.Empty
            lckTypeOfLoss.DataSourceAsView = dv
        End If

        lckTypeOfLoss.DataBind()

        SetTypeAndConfigurationOfLossEnabled()

    End Sub

    Public Function CheckForValidDispositionType() As Boolean
        If (New Guid(lckTypeOfLoss.SelectedValue.ToString) = New Guid("0DD0BBBB-FA1C-4398-9230-045D3CE59603".ToString)) And (New Guid(ddHDDegree.SelectedValue.ToString) <> New Guid("00DABBBB-FA1C-4398-9230-045D3CE59605".ToString)) Then
            Common.PopupMessage(Response, GetEarText() & "'N/A (No Loss)' is not a valid Type of Loss when a Degree of Loss has been selected.  Please select a valid Type of Loss.")
            Return False
        End If

        Return True
    End Function

    Public Function CheckAudiologist() As Boolean
        If (lckAudiologist.SelectedValue.ToString = String.Empty OrElse lckAudiologist.SelectedValue.Equals(DBNull.Value) OrElse New Guid(lckAudiologist.SelectedValue.ToString).Equals(Guid.Empty)) Then
            Common.PopupMessage(Response, GetEarText() & "Please select an audiologist.")
            Return False
        End If

        Return True
    End Function

    Public Function CheckForDataEntered() As Boolean
        'to save, the user must at least select a degree of loss
        Return DegreeOfLossSelected()
    End Function

    Private Function DegreeOfLossSelected() As Boolean
        Return (Not ddHDDegree.SelectedValue = Guid.Empty.ToString)
    End Function

    Public Function CheckDates() As Boolean
        Dim dateNormal As DateTime
        Dim babyDOB As DateTime
        'make sure there's a date entered in the date evaluated field
        'and check to make sure the date is not in the future and not before the baby's birth
        If cbConfirmed.Checked Then '14854
            If Not DateConfirmed.IsFullDate Then
                Common.PopupMessage(Response, GetEarText() & "The Confirmed Date is either invalid or not in the correct format: MM/DD/YYYY")
                Return False
            End If
            If (Common.IsNullDate(DateConfirmed.CalendarDate)) Then
                Common.PopupMessage(Response, GetEarText() & "The Confirmed Date cannot be empty when Confirmed Loss is checked.")
                Return False
            End If

            'confirmed date cannot be in the future
            If DateConfirmed.CalendarDate > Now Then
                Common.PopupMessage(Response, GetEarText() & "The Confirmed Date cannot be later than today's date.")
                Return False
            End If
            'confirmed date cannot be before evaluation date
            If DateConfirmed.CalendarDate < DateEvaluated.CalendarDate Then
                Common.PopupMessage(Response, GetEarText() & "The Confirmed Date cannot be earlier than the Evaluation Date.")
                Return False
            End If

            babyDOB = Session("sessionContext").Baby.DOB
            If DateConfirmed.ComparePassedDateToInternalDate(CShort(babyDOB.Month), CShort(babyDOB.Day), CShort(babyDOB.Year)) = 1 Then
                Common.PopupMessage(Response, GetEarText() & "The Confirmed Date cannot be before the child's birth date.")
                Return False
            End If
        End If

        dateNormal = New DateTime(1900, 1, 1)
        If Not DateEvaluated.IsEmpty Then '14854
            If Not DateEvaluated.IsFullDate Then
                Common.PopupMessage(Response, GetEarText() & "The Evaluation Date is either invalid or not in the correct format: MM/DD/YYYY")
                Return False
            End If
            'evaluated date cannot be in the future
            If DateEvaluated.CalendarDate > Now Then
                Common.PopupMessage(Response, GetEarText() & "The Evaluation Date cannot be later than today's date.")
                Return False
            End If
            'evaluated date cannot be before baby's birth date
            babyDOB = Session("sessionContext").Baby.DOB
            If DateEvaluated.ComparePassedDateToInternalDate(CShort(babyDOB.Month), CShort(babyDOB.Day), CShort(babyDOB.Year)) = 1 Then
                Common.PopupMessage(Response, GetEarText() & "The Evaluation Date cannot be before the child's birth date.")
                Return False
            End If
            dateNormal = DateEvaluated.CalendarDate
        Else
            'evaluation date is required for all exams
            Common.PopupMessage(Response, GetEarText() & "The Evaluation Date must be entered.")
            Return False
        End If

        Return True

    End Function

    Private Function GetEarText() As String
        Select Case Ear
            Case "L", "Left"
                Return "Left Ear: "
            Case "R", "Right"
                Return "Right Ear: "
            Case "S", "Sound Field"
                Return "Sound Field: "
        End Select
        Return String.Empty
    End Function

#End Region

End Class
End Namespace
