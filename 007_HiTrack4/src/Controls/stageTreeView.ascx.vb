Option Explicit On 

Imports System.Guid
Imports System.Data.DataRow
Imports HiTrack_4.BusinessLayer
Namespace Controls
    Public Class stageTreeView
        Inherits System.Web.UI.UserControl

        ''' <summary>
        ''' Holds the procBabyStageSelect table that the row methods read. loadData fills it from
        ''' refresh on the first request and from Session("babyStageList") on postbacks, so it is
        ''' Nothing until loadData has run.
        ''' </summary>
        Protected WithEvents TreeViewDataSet1 As DataSet
        ''' <summary>
        ''' Scratch rows shared by getDisPlayNo and hasSibling. Each call overwrites them, so their
        ''' values mean nothing between calls.
        ''' </summary>
        Private rowi, rowj As DataRow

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
            'Put user code to initialize the page here
        End Sub
        ''' <summary>
        ''' Call this before getDisPlayNo or hasSibling; postbacks reuse the cached set instead of
        ''' querying again.
        ''' </summary>
        Public Sub loadData()
            If Not IsPostBack Then

                refresh()

            Else
                TreeViewDataSet1 = CType(Session("babyStageList"), DataSet)


            End If

        End Sub
        ''' <summary>
        ''' Queries the tree for the session's facility and baby-list dates, passing the end date
        ''' through EndOfDayForDate. It caches the result in session so later postbacks can reuse
        ''' it.
        ''' </summary>
        Public Sub refresh()
            Dim sessionContext As SessionContext
            sessionContext = CType(Session("sessionContext"), SessionContext)
            Dim stateList As BusinessLayer.StateTreeView = CType(Common.GetBLObject("WSStageTreeView", Session), BusinessLayer.StateTreeView)
            Dim json_id As System.Guid = CType(Session("sessionContext"), SessionContext).Protocol.Id
            TreeViewDataSet1 = stateList.getTreeViewDataSet(sessionContext.Facility.Id, sessionContext.BabyList.StartDate, BusinessLayer.Common.EndOfDayForDate(sessionContext.BabyList.EndDate), sessionContext.Facility.LoadFolderCounts)
            Session("babyStageList") = TreeViewDataSet1
        End Sub
        ''' <summary>
        ''' Returns a row code: 0 for row 0; otherwise 1 with neither child nor later sibling, 2 for
        ''' sibling only, 3 for child only, 4 for both. Example with rows A (no parent), then B and
        ''' C (both with parent A): row 1 has no child because C's parent is A, but C shares B's
        ''' parent, giving 2. Row 2 has no next row and no later sibling, giving 1.
        ''' </summary>
        Public Function getDisPlayNo(ByVal rowNo As Integer) As Integer
            Dim hasChild As Boolean = False
            Dim hasSibling As Boolean = False
            Dim i, j As Integer
            Dim parentId As New Guid
            rowi = TreeViewDataSet1.Tables("procBabyStageSelect").Rows(rowNo)
            ' A child is found only when it is the very next row, so rows must come ordered with
            ' each child straight after its parent.
            If (rowNo < TreeViewDataSet1.Tables("procBabyStageSelect").Rows.Count - 1) Then
                rowj = TreeViewDataSet1.Tables("procBabyStageSelect").Rows(rowNo + 1)
                If Not rowj.IsNull(TreeViewDataSet1.Tables("procBabyStageSelect").Columns("parent_stage_code")) Then
                    ' str_code is parsed into a Guid so it can be compared with the
                    ' parent_stage_code value.
                    If rowj.Item("parent_stage_code").Equals(New Guid(CStr(rowi.Item("str_code")))) Then
                        hasChild = True
                    End If
                End If
            End If

            ' Rows with no parent never count as having a sibling; for other rows every later row
            ' is scanned.
            If Not rowi.IsNull(TreeViewDataSet1.Tables("procBabyStageSelect").Columns("parent_stage_code")) Then
                For j = rowNo + 1 To TreeViewDataSet1.Tables("procBabyStageSelect").Rows.Count - 1
                    rowj = TreeViewDataSet1.Tables("procBabyStageSelect").Rows(j)

                    If rowj.Item("parent_stage_code").Equals(rowi.Item("parent_stage_code")) Then
                        hasSibling = True
                        Exit For
                    End If

                Next
            End If

            If rowNo = 0 Then
                Return 0
            ElseIf hasChild = False And hasSibling = False Then
                Return 1
            ElseIf hasChild = False And hasSibling = True Then
                Return 2
            ElseIf hasChild = True And hasSibling = False Then
                Return 3
            Else
                Return 4
            End If


        End Function
        ''' <summary>
        ''' Walks back to the nearest earlier row at the given UITreeDepth, then reports whether any
        ''' row after rowNo shares that row's parent. If no earlier row has that depth, the walk
        ''' ends on row 0 and that row is used.
        ''' </summary>
        Public Function hasSibling(ByVal rowNo As Integer, ByVal depth As Integer) As Boolean

            Dim i, j As Integer
            Dim has As Boolean = False

            For j = rowNo - 1 To 0 Step -1

                rowi = TreeViewDataSet1.Tables("procBabyStageSelect").Rows(j)
                If rowi.Item("UITreeDepth") = depth Then Exit For

            Next

            If Not rowi.IsNull(TreeViewDataSet1.Tables("procBabyStageSelect").Columns("parent_stage_code")) Then
                For i = rowNo + 1 To TreeViewDataSet1.Tables("procBabyStageSelect").Rows.Count - 1
                    rowj = TreeViewDataSet1.Tables("procBabyStageSelect").Rows(i)
                    If rowj.Item("parent_stage_code").Equals(rowi.Item("parent_stage_code")) Then
                        has = True
                        Exit For
                    End If


                Next
            End If

            Return has
        End Function

    End Class

End Namespace
