' Shows the letters available to the current facility in a grid, with one checkbox per letter, and
' writes any changes back. A box starts ticked when the letter already has a row in the usage
' table. Page_Load takes the letter generator from the session context on every request. On the
' first request only, it points the generator at the facility and binds the grid through
' MarkLetterUsage. SaveLetterUsage, called from outside, compares each checkbox with that same
' usage table, passes the letters to add and to remove to the generator as Guid arrays, and
' returns the generator's save result and message.
Imports System.Net.Mail
Imports System.Web.Mail
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Data.SqlDbType
Imports HiTrack_4.BusinessLayer
Imports HiTrack_4.BusinessLayer.Facility
Imports HiTrack_4.Common
Imports HiTrack_4.SessionContext


Namespace Controls
Public Class FacilityLetterUsage
    Inherits System.Web.UI.UserControl

    Protected WithEvents dgdFacilityLetterUsage As System.Web.UI.WebControls.DataGrid

#Region " Web Form Designer Generated Code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    ''' <summary>
    ''' Letter generator held by the facility in the session context. Both the grid binding and the
    ''' save read their data set from it, so Page_Load must set it before either one runs.
    ''' </summary>
    Private LetterUsage As LetterGenerator
    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Put user code to initialize the page here
        Dim objSessionContext As SessionContext = CType(Session("sessionContext"), SessionContext)
        LetterUsage = objSessionContext.Facility.LetterGen
        ' Postbacks skip the rebinding, so the grid keeps the checkbox states the user posted.
        If Not (IsPostBack) Then
            LetterUsage.SetUsageFacility(Session("sessionContext").facility.id)
            MarkLetterUsage()
        End If
    End Sub

    Private Sub dgdFacilityLetterUsage_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dgdFacilityLetterUsage.SelectedIndexChanged
        Dim strLetterId As String

        strLetterId = dgdFacilityLetterUsage.DataKeys(dgdFacilityLetterUsage.SelectedIndex).ToString

    End Sub
    ''' <summary>
    ''' Works over the items currently in the grid. Each item's checkbox must sit at Controls(1) of
    ''' the second cell, and each data key must be a Guid.
    ''' </summary>
    Public Function SaveLetterUsage(ByRef strMessage As String) As Boolean
        Dim ds As DataSet = LetterUsage.GetFacilityUsageDataSet
        Dim dt As DataTable = ds.Tables("Letter_Usage")
        Dim chk As CheckBox
        Dim liLoop As Integer
        Dim gidLetterId As Guid
        Dim gidNewLetters() As Guid = Nothing
        Dim gidUnLetters() As Guid = Nothing
        Dim colNewLetters As Collection
        Dim colUnLetters As Collection
        Dim fLetterBeingUsed As Boolean

        colNewLetters = New Collection
        colUnLetters = New Collection

        For liLoop = 0 To dgdFacilityLetterUsage.Items.Count - 1
            chk = CType(dgdFacilityLetterUsage.Items(liLoop).Cells(1).Controls(1), CheckBox)
            gidLetterId = New Guid
            gidLetterId = CType(dgdFacilityLetterUsage.DataKeys(liLoop), System.Guid)
            fLetterBeingUsed = LetterBeingUsed(gidLetterId, dt)

            ' Only a mismatch between the checkbox and the table produces work. Ticked and absent
            ' from the table is queued for adding, unticked and present is queued for removal, and
            ' the two matching cases are left alone. For example, rows that are ticked/used,
            ' ticked/unused and unticked/used give one add and one removal.
            If chk.Checked = True And fLetterBeingUsed = True Then
                'Skip value already in table

            ElseIf chk.Checked = True And fLetterBeingUsed = False Then
                'New usage to be added 
                colNewLetters.Add(New Guid(gidLetterId.ToString), , , )
            ElseIf chk.Checked = False And fLetterBeingUsed = True Then
                'Usage to delete
                colUnLetters.Add(New Guid(gidLetterId.ToString), , , )
            End If
        Next

        If colNewLetters.Count > 0 Then
            ConvGuidCollectionToArray(colNewLetters, gidNewLetters)
            LetterUsage.AddLetterUsageForFacility(gidNewLetters)
        End If

        If colUnLetters.Count > 0 Then
            ConvGuidCollectionToArray(colUnLetters, gidUnLetters)
            LetterUsage.RemoveLetterUsageForFacility(gidUnLetters)
        End If

        ' The save is called even when nothing was queued, and strMessage is filled by the
        ' generator.
        Return LetterUsage.SaveLetterUsage(strMessage)


    End Function
    ''' <summary>
    ''' True when at least one usage row has a letter_id equal to the Guid's string form, so
    ''' duplicate rows still count as used.
    ''' </summary>
    Private Function LetterBeingUsed(ByRef gidLetter As Guid, ByRef dtUsage As DataTable) As Boolean
        Dim arrRows() As DataRow

        arrRows = dtUsage.Select("letter_id = '" & gidLetter.ToString & "'")
        If arrRows.Length > 0 Then
            LetterBeingUsed = True
        Else
            LetterBeingUsed = False
        End If
    End Function
    Private Sub MarkLetterUsage()
        Dim ds As DataSet = LetterUsage.GetFacilityUsageDataSet
        Dim chk As CheckBox
        Dim liLoop As Integer
        Dim gidLetterId As Guid
        Dim arrRows() As DataRow

        ' Grid rows come from the Letter table, while the tick state is looked up in Letter_Usage
        ' of the same data set.
        dgdFacilityLetterUsage.DataMember = "Letter"
        dgdFacilityLetterUsage.DataSource = ds
        dgdFacilityLetterUsage.DataBind()

        For liLoop = 0 To dgdFacilityLetterUsage.Items.Count - 1
            chk = CType(dgdFacilityLetterUsage.Items(liLoop).Cells(1).Controls(1), CheckBox)
            gidLetterId = New Guid
            Try
                gidLetterId = CType(dgdFacilityLetterUsage.DataKeys(liLoop), System.Guid)
                arrRows = ds.Tables("Letter_Usage").Select("letter_id = '" & gidLetterId.ToString & "'")
                If arrRows.Length > 0 Then
                    chk.Checked = True
                Else
                    chk.Checked = False
                End If
            Catch ex As Exception
                chk.Checked = False
            End Try
        Next

    End Sub
    ''' <summary>
    ''' VB Collection items are numbered from 1, so array slot n takes item n+1. Three queued
    ''' letters fill slots 0 to 2 from items 1 to 3.
    ''' </summary>
    Private Sub ConvGuidCollectionToArray(ByRef col As Collection, ByRef targetarray() As Guid)
        Dim siLoop As Short

        ReDim targetarray(col.Count - 1)
        For siLoop = 0 To col.Count - 1
            targetarray(siLoop) = CType(col.Item(siLoop + 1), System.Guid)
        Next
    End Sub
End Class
End Namespace
