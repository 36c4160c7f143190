Imports System.Web.UI.WebControls
Imports HiTrack_4.BusinessLayer

Namespace Controls
''' <summary>
''' The current baby's letters: the pending ones (print the ticked ones, or mark them never to be
''' printed), the letters that can be requested in the baby's state, and the letters printed before.
''' </summary>
Public Class BabyLetters
    Inherits System.Web.UI.UserControl

    Private sc As SessionContext

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sc = CType(Session("sessionContext"), SessionContext)
        If sc Is Nothing OrElse Not sc.IsLoggedIn Then Exit Sub
        If Not IsPostBack Then BindLetters()
        ' As in the print queue: only users who may add records print, mark or request letters.
        btnPrint.Visible = sc.User.AllowUserToAddRecords()
        btnNeverPrint.Visible = btnPrint.Visible
        btnRequest.Visible = btnPrint.Visible
    End Sub

    Private Sub BindLetters()
        Dim gen As LetterGenerator = sc.Facility.LetterGen
        Dim ei_letters As Boolean = False
        Dim other_facility_letters As Integer = 0
        Dim started As Date
        ' Bound through a DataView: a typed table binds by its row properties, which throw on an empty date.
        dgPending.DataSource = gen.PendingLetters("B"c, sc.Baby.Id, sc.Facility.Id, ei_letters, other_facility_letters, started, BusinessLayer.Common.DATE_NULL).Tables("procPendingLetters").DefaultView
        dgPending.DataBind()
        dgRequests.DataSource = gen.LettersForBabyState(sc.Facility.Id, sc.Baby.ProtocolState.StateId).Tables("Letter_Is_For_State_And_Baby_Role")
        dgRequests.DataBind()
        Dim no_date As New Date(1000, 1, 1)
        dgHistory.DataSource = gen.LetterHistory("B", sc.Baby.Id, no_date, no_date).Tables(0)
        dgHistory.DataBind()
    End Sub

    ''' <summary>The keys of the grid rows whose check box (the first cell's control) is ticked.</summary>
    Private Shared Function Ticked(ByVal grid As DataGrid) As ArrayList
        Dim keys As New ArrayList
        For Each item As DataGridItem In grid.Items
            If CType(item.Cells(0).Controls(1), CheckBox).Checked Then keys.Add(grid.DataKeys(item.ItemIndex))
        Next
        Return keys
    End Function

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim ids As ArrayList = Ticked(dgPending)
        If ids.Count = 0 Then
            Common.PopupMessage(Response, "Please select the letters to print.")
            Exit Sub
        End If
        Dim gen As LetterGenerator = sc.Facility.LetterGen
        Common.GenerateAndLaunchSelectedLetters(Response, sc.Facility.Id, False, ids, New ArrayList, gen.RTFMode, New Hashtable, gen, sc.Baby.Id)
        ' As in the print queue: the letters count as printed only once the user says they printed.
        ViewState("printed") = ids
        panelVerifyPrint.Visible = True
    End Sub

    Private Sub btnYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYes.Click
        For Each id As Object In CType(ViewState("printed"), ArrayList)
            sc.Facility.LetterGen.PendingLetterStateChange(CType(id, Guid), "Y")
        Next
        btnNo_Click(sender, e)
    End Sub

    Private Sub btnNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNo.Click
        panelVerifyPrint.Visible = False
        BindLetters()
    End Sub

    Private Sub btnNeverPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNeverPrint.Click
        For Each id As Object In Ticked(dgPending)
            sc.Facility.LetterGen.PendingLetterStateChange(CType(id, Guid), "N")
        Next
        BindLetters()
    End Sub

    Private Sub btnRequest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRequest.Click
        Dim ids As ArrayList = Ticked(dgRequests)
        If ids.Count = 0 Then
            Common.PopupMessage(Response, "No letters to process!")
            Exit Sub
        End If
        Dim csv As New System.Text.StringBuilder
        For Each id As Object In ids
            If csv.Length > 0 Then csv.Append(",")
            csv.Append(id.ToString)
        Next
        Dim gen As LetterGenerator = sc.Facility.LetterGen
        Try
            gen.LoadLetterTemplateMetaData()
            Dim made As Integer = gen.RequestLetters(sc.Baby.Id, sc.Facility.Id, csv.ToString, LetterGenerator.TransitionType.Manual)
            If made <> ids.Count Then Common.PopupMessage(Response, made & " of " & ids.Count & " requested letters were generated.")
        Catch ex As Exception
            Common.PopupMessage(Response, "The letters could not be requested.\n\n" & ex.Message)
        End Try
        sc.BabyList.ReloadBabyList = True
        BindLetters()
    End Sub
End Class
End Namespace
