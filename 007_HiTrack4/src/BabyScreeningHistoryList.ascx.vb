Imports HiTrack_4_BL


Partial Public Class BabyScreeningHistoryList
    Inherits System.Web.UI.UserControl

    'Fields to hold the current Event and Test IDs
    Protected guidEventID As System.Guid
    Protected guidTestID As System.Guid

    Public Sub New()
    End Sub


#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.cnnHT4Tests = New System.Data.SqlClient.SqlConnection()
    End Sub

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'If this is the first time through then fill from the Database
        'otherwise, update from the Sessionlevel DataSet
        If Not Me.Page.IsPostBack Then
            Me.ReFreshGridFromDB()
        Else
            Me.RefreshGridFromCurrent()
        End If
    End Sub


    'Callout event to notify the parent of a changed EventID and/or TestID
    Public Event EventTestSelected(ByRef drwSelected As DataRow, ByVal lngTestsForEvents As Long)

#Region "Public Access"

    ' The EventID property
    Public Property EventID() As System.Guid
        Get
            Return Me.guidEventID
        End Get
        Set(ByVal Value As System.Guid)
            Me.guidEventID = Value
        End Set
    End Property

    'The TestID property
    Public Property TestID() As System.Guid
        Get
            Return Me.guidTestID
        End Get
        Set(ByVal Value As System.Guid)
            Me.guidTestID = Value
        End Set
    End Property

    'Make the grid enabled/disabled (Exposes the underlying grid property)
    Public Property Enabled() As Boolean
        Get
            Return Me.dgdResults.Enabled
        End Get
        Set(ByVal Value As Boolean)
            Me.dgdResults.Enabled = Value
            Me.lblEditDeleteMessage.Visible = Value
        End Set
    End Property

    'Make the grid locked (no edit buttons)/unlocked
    Public Property Locked() As Boolean
        Get
            Dim btn As Web.UI.WebControls.ButtonColumn
            ' Column 0 must be a ButtonColumn, or this cast throws.
            btn = CType(Me.dgdResults.Columns(0), Web.UI.WebControls.ButtonColumn)
            ' Locked is read back from the first column's command name: an empty name means the
            ' row buttons cannot select.
            If btn.CommandName = "" Then Return True Else Return False
        End Get
        Set(ByVal Value As Boolean)
            Dim btn As Web.UI.WebControls.ButtonColumn
            btn = CType(Me.dgdResults.Columns(0), Web.UI.WebControls.ButtonColumn)
            If Value = False Then
                ' "Select" makes a button click change the grid's SelectedIndex and raise
                ' SelectedIndexChanged; an empty name leaves the click without effect on
                ' selection.
                btn.CommandName = "Select"
            Else
                btn.CommandName = ""
            End If
            ' Enabled also sets this label, so whichever property is set last decides its
            ' visibility.
            Me.lblEditDeleteMessage.Visible = Not Value
        End Set
    End Property

    'Get the data from the database and fill the grid
    Public Sub ReFreshGridFromDB()
        Dim dst As DataSet
        ' Session must already hold "EventTestFreq" and a "sessionContext" with a baby; a missing
        ' entry throws here.
        dst = CType(Session("EventTestFreq").getFreshEventTestFreqDataSet(Session("sessionContext").baby.id, "S"), DataSet)
        Me.dgdResults.DataSource = dst
        ' The data set must contain a table with this name, or DataBind fails.
        Me.dgdResults.DataMember = "procTestListForBaby"
        'Bind with the correct key field
        Me.dgdResults.DataKeyField = "test_id"
        'Bind the data
        Me.dgdResults.DataBind()
    End Sub

    'Fill the grid from the Sessionlevel Dataset for this user
    Public Sub RefreshGridFromCurrent()
        Dim dst As DataSet
        dst = CType(Session("EventTestFreq").getCurrentEventTestFreqDataSet(), DataSet)

        Me.dgdResults.DataSource = dst
        Me.dgdResults.DataMember = "procTestListForBaby"

        'Bind with the correct key field
        Me.dgdResults.DataKeyField = "test_id"

        'Bind the data
        Me.dgdResults.DataBind()
        ' We don;t have any rows selected yet so make sure the selectedindex = -1
        Me.dgdResults.SelectedIndex = -1
    End Sub

#End Region


    ''' <summary>
    ''' The selected row's test becomes the current one; the host gets the row and the number of
    ''' tests listed for the same event.
    ''' </summary>
    Private Sub dgdResults_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgdResults.SelectedIndexChanged
        If dgdResults.SelectedIndex < 0 Then Exit Sub
        Dim dst As DataSet = CType(Session("EventTestFreq").getCurrentEventTestFreqDataSet(), DataSet)
        Dim rows() As DataRow = dst.Tables("procTestListForBaby").Select("test_id = '" & dgdResults.DataKeys(dgdResults.SelectedIndex).ToString() & "'")
        If rows.Length = 0 Then Exit Sub
        Me.guidTestID = CType(rows(0)("test_id"), Guid)
        Me.guidEventID = CType(rows(0)("event_id"), Guid)
        Dim tests_for_event As Long = dst.Tables("procTestListForBaby").Select("event_id = '" & Me.guidEventID.ToString() & "'").Length
        ' A local row: the event takes it ByRef, and an element of Select's typed row array can't be passed so.
        Dim drwSelected As DataRow = rows(0)
        RaiseEvent EventTestSelected(drwSelected, tests_for_event)
    End Sub

End Class
