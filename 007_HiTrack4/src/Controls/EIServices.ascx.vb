Imports System.Web.UI.WebControls
Imports HiTrack_4.BusinessLayer

Namespace Controls
''' <summary>
''' The current baby's early-intervention enrollments. Add and Edit open the entry pop-up, which
''' saves through the EnrollmentDataSet kept in Session("HTBLEnrollment"); Delete removes an entry.
''' </summary>
Public Class EIServices
    Inherits System.Web.UI.UserControl

    Private Const ENTRY_POPUP As String = "Popups/AddEditEIServices.aspx"
    Private sc As SessionContext

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sc = CType(Session("sessionContext"), SessionContext)
        ' Without a logged-in context, nothing is loaded and the Add button keeps its markup
        ' state.
        If sc Is Nothing OrElse Not sc.IsLoggedIn Then Exit Sub
        ' The grid and the session data set are filled only on the first request; later postbacks
        ' rely on the grid's kept state, and a delete reloads both itself.
        If Not IsPostBack Then LoadEnrollments()
        ' Add is disabled rather than hidden, and this is re-evaluated on every request, postbacks
        ' included.
        btnAdd.Enabled = sc.User.AllowUserToAddRecords()
    End Sub

    ''' <summary>Reads the baby's enrollments into the data set the pop-up saves through.</summary>
    Private Sub LoadEnrollments()
        Dim ds As New EnrollmentDataSet(Common.ConnectionString)
        ds.SetSessionVariables(sc.User.Name, sc.DatabaseTimeout)
        ' The parameters go in as name/value pairs: the baby's id and date of birth. The rows land
        ' in the "Enrollment" table, which the grid and the lookups below use.
        ds.Fill(BusinessLayer.Common.Hash("baby_id", sc.Baby.Id, "babyDOB", sc.Baby.DOB), "Enrollment")
        ' The data set is replaced on each load, so the pop-up and the grid commands always work
        ' on the rows that were last shown.
        Session("HTBLEnrollment") = ds
        dgEnrollment.DataSource = ds.Tables("Enrollment")
        dgEnrollment.DataBind()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' EditMode=N makes the pop-up start a new entry; EditMode=Y below makes it edit the row
        ' handed over in Session("EIServicesEditRow").
        Common.PopupWindow(Response, ENTRY_POPUP, "width=500,height=400", "EditMode=N", False)
    End Sub

    Private Sub dgEnrollment_ItemCommand(ByVal source As Object, ByVal e As DataGridCommandEventArgs) Handles dgEnrollment.ItemCommand
        ' DataKeys is indexed by the clicked item's position, which gives the enrollment id of
        ' that grid row.
        Dim id As Guid = New Guid(dgEnrollment.DataKeys(e.Item.ItemIndex).ToString)
        Dim ds As EnrollmentDataSet = CType(Session("HTBLEnrollment"), EnrollmentDataSet)
        Select Case e.CommandName
            Case "EditEntry"
                ' Both Edit and Delete are gated by the edit right; there is no separate delete
                ' right.
                If Not sc.User.AllowUserToEditRecords() Then
                    Common.PopupMessage(Response, "You do not have the right to edit records.")
                    Exit Sub
                End If
                ' If the id is not in the session copy, nothing opens.
                Dim rows() As DataRow = ds.Tables("Enrollment").Select("id = '" & id.ToString & "'")
                If rows.Length = 0 Then Exit Sub
                Session("EIServicesEditRow") = rows(0)
                Common.PopupWindow(Response, ENTRY_POPUP, "width=500,height=400", "EditMode=Y", False)
            Case "DeleteEntry"
                If Not sc.User.AllowUserToEditRecords() Then
                    Common.PopupMessage(Response, "You do not have the right to delete records.")
                    Exit Sub
                End If
                Try
                    ' A failed delete is only reported. The baby list flag and the reload below
                    ' still run, so the grid shows whatever rows remain.
                    ds.DeleteRowEx(id)
                Catch ex As Exception
                    Common.PopupMessage(Response, "An error occured when deleting the record.\n\nDetails: " & ex.Message)
                End Try
                sc.BabyList.ReloadBabyList = True
                LoadEnrollments()
        End Select
    End Sub
End Class
End Namespace
