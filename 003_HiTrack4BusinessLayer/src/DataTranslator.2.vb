' Runs one translation action and its children, picking the handler from the action's type in the
' rules dataset and returning the Guid that later sibling actions should use as their parent.
' Sequence and iterative actions fetch their children ordered by precedence and call ProcessAction
' on each of them. In each child loop, the first non-empty Guid returned becomes the parent for
' the remaining siblings. The handlers share member state: the current source table and row, the
' key names, the destination table and the abort flag. Any action can stop every enclosing loop by
' setting the abort flag.
#Region "Imports"
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports HiTrack_4.BusinessLayer.DataAccess
Imports HiTrack_4.BusinessLayer.Exceptions
Imports Ionic.Zip
Imports HiTrack_4.BusinessLayer.DataAccess.DsTranslation
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D

#End Region

Partial Public Class DataTranslator

#Region "Member variables"

#End Region


#Region "Routines to do the 5 action types"

    ''' <summary>
    ''' If intActionID matches no row, the first use of dr throws and the general handler below logs
    ''' it. Every path except the explicit Returns falls through to Guid.Empty.
    ''' </summary>
    Private Function ProcessAction(ByVal intActionID As Short, ByVal gidParentID As Guid) As Guid

        ' Once a translation is aborted, each further call returns at once, which unwinds every
        ' sequence and iterative loop.
        If mblnAbortTranslation = True Then
            Return Guid.Empty
        End If

        Try

            Dim dr As DsTranslation.Translation_ActionRow
            Dim strActionName As String
            dr = Me.dsRules.Translation_Action.FindByID(intActionID)
            With dr
                strActionName = dr.Action_Name
                Select Case .Action_Type
                    Case SequenceActionType
                        Return ProcessSequenceAction(dr, gidParentID)
                    Case IterativeActionType
                        Return ProcessIterativeAction(dr, gidParentID)
                    Case TraversalActionType
                        'for the moment we are expecting the only thing you can do in a T action is increment a counter
                        'perform the row increment and set to go on to the next row
                        'used when the source data and the ranges of cells to import are spread across two tables -
                        'the source table and an 'actuals' table
                        If Not dr.IsIterative_INIT_EXPRNull AndAlso dr.Iterative_INIT_EXPR.Length >= 12 AndAlso dr.Iterative_INIT_EXPR.Substring(0, 12) = "gotoprevvars" Then
                            ' The part after the first comma, if any, names the action whose saved
                            ' variables are restored. The Guid from that restore goes back to the
                            ' caller as the new parent.
                            Dim prevVariable() As String = dr.Iterative_INIT_EXPR.Split(",")
                            Dim strPrevTransAction As String = ""
                            If prevVariable.Length > 1 Then
                                strPrevTransAction = prevVariable(1)
                            End If
                            gidParentID = GoBackToPreviousTranslationVariables(strPrevTransAction)
                            Return gidParentID
                        Else
                            ' The result is ignored, so a traversal that runs past the last row
                            ' does not stop the enclosing loop here. The caller's own condition or
                            ' increment has to end it.
                            If PerformIterativeIncr(dr.Boolean_Expr) Then
                            End If
                        End If
                    Case ConditionalActionType
                        Return ProcessConditionalAction(dr, gidParentID)
                    Case CreateNewRowActionType
                        Return ProcessRowAction(dr, gidParentID, True)
                    Case UpdateLastRowActionType
                        Return ProcessRowAction(dr, gidParentID, False)
                    Case ErrorLoggingActionType
                        'Generate a log event
                        Dim strLogEvent As String = ""
                        If Not Me.mdtSourceTable Is Nothing Then
                            Try
                                ' The location text is optional, so any failure while building it
                                ' is swallowed and the error is logged without it. If
                                ' GetSourceRowNumber gives 4 for a table of 10 rows, the text
                                ' reads " [Name] Row #5/10".
                                strLogEvent = " [" & Me.mdtSourceTable.TableName & "] Row #" & (Me.GetSourceRowNumber(Me.mdtSourceTable.TableName) + 1).ToString & "/" & Me.mdtSourceTable.Rows.Count.ToString
                            Catch ex As Exception
                            End Try
                        End If
                        Me.LogTranslationError("Error:Action#" & intActionID.ToString & vbCr & strActionName & strLogEvent)
                    Case CommitDataActionType
                        Dim strError As String = String.Empty
                        ' After a commit attempt, whether it succeeded or failed, the destination
                        ' table is dropped and all translation variables are cleared, so the next
                        ' row action starts from a fresh table.
                        If Not CommitImportedData(strError, True) Then
                            Me.LogTranslationError("Commit error on " & strActionName & " Action#" & dr.ID.ToString & vbCr & strError)
                        End If
                        Me.mdtDestTable = Nothing
                        ClearTranslationVariables("")
                End Select
            End With

        Catch tdex As TableDoesNotExistException
            ' A missing table is passed up to the caller, while any other exception is logged and
            ' only ends this action.
            Throw tdex
        Catch ex As Exception
            ' The destination table is dropped so later row actions do not keep writing into a
            ' table left in an unknown state.
            Me.mdtDestTable = Nothing
            Me.LogTranslationError("Failed on Action#" & intActionID.ToString & vbCr & ex.Message)
        End Try

        Return Guid.Empty
    End Function

    Private Function ProcessSequenceAction(ByVal action As DsTranslation.Translation_ActionRow, _
                                ByVal gidParentID As Guid) As Guid

        Dim bRunThrough As Boolean = True
        Dim actions() As DsTranslation.Translation_ActionRow
        Dim l As Short
        Dim gidParent As Guid = gidParentID
        Dim gidReturn As Guid
        ' Children are linked by Parent_Action_id and run in precedence order.
        actions = Me.dsRules.Translation_Action.Select("Parent_Action_id = " & action.ID, "precedence")
        For l = 0 To actions.Length - 1


            gidReturn = Guid.Empty
            gidReturn = ProcessAction(actions(l).ID, gidParent)

            ' Only the first non-empty result is kept. If children A, B and C return Empty, G1 and
            ' G2, then A and B run under gidParentID, C runs under G1, and G2 is not used as a
            ' parent.
            If bRunThrough AndAlso gidReturn.Equals(Guid.Empty) = False Then
                gidParent = gidReturn
                bRunThrough = False
            End If

            If mblnAbortTranslation Then
                Return Guid.Empty
            End If
        Next

    End Function

    ''' <summary>
    ''' Sets up a source table for this loop, runs the child actions once per row while Boolean_Expr
    ''' holds, and afterwards restores the outer source table.
    ''' </summary>
    Private Function ProcessIterativeAction(ByVal action As DsTranslation.Translation_ActionRow, _
                                ByVal gidParentID As Guid) As Guid

        'restart iterations through the source data

        Dim strInitClause As String = String.Empty
        ' Holds the name of the outer source table, which is set only when importing from a
        ' connection. A non-empty value triggers the restore at the end.
        Dim strRestriction As String = String.Empty
        Dim strSrcNxtRow As String = String.Empty
        Dim strContinueLoopExpr As String = String.Empty
        Dim bRunThrough As Boolean = False
        Dim strSourceTableName As String = String.Empty
        Dim bContinue As Boolean = True

        With action
            Dim i As Short
            Dim actions() As DsTranslation.Translation_ActionRow
            Dim gidParent As Guid
            Dim gidReturn As Guid
            actions = Me.dsRules.Translation_Action.Select("Parent_Action_id = " & .ID.ToString, "precedence")
            If Not .IsIterative_INIT_EXPRNull Then
                'get the information on the source table name and key column - if it

                Me.GetTableAndKeyNameFromInitExpr(.Iterative_INIT_EXPR, strSourceTableName, Me.mstrSourceKeyName, Me.mstrParentKeyName, strSrcNxtRow)
                ' FIELDSPLIT is not a real source table. It stands for splitting one field of the
                ' current row into a row per value.
                If Not strSourceTableName.Equals("FIELDSPLIT") Then
                    If Me.mblnImportFromConnection Then
                        If Not Me.mdtSourceTable Is Nothing Then
                            ' The outer table name is remembered before mdtSourceTable is
                            ' replaced, so the outer iteration can be resumed later.
                            strRestriction = Me.mdtSourceTable.TableName
                        End If
                        ' For a child table, the query is limited to the rows whose parent key
                        ' matches the current outer source row.
                        If Me.mstrParentKeyName <> "" AndAlso Not Me.mdrwSourceRow Is Nothing Then
                            Dim oset As New Common.HTKeySet
                            oset.AddKeySet(Me.mstrParentKeyName, Me.mdrwSourceRow.Item(Me.mstrParentKeyName))
                            strInitClause = " where " & oset.GetQueryString(False, "")
                        End If
                        If LoadDataFromConnectionTable(strSourceTableName, strInitClause, strSrcNxtRow) Then
                            Me.mdtSourceTable = dsSource.Tables(strSourceTableName)
                        Else
                            Me.LogTranslationError("Action # " & .ID.ToString & " Cannot load data from " & .Iterative_INIT_EXPR)
                            Return Guid.Empty
                        End If
                    Else
                        ' Without a connection, the named table must already be present in
                        ' dsSource.
                        Me.mdtSourceTable = dsSource.Tables(strSourceTableName)

                    End If
                Else
                    'convert the parent key column into multiple rows
                    Me.mdtSourceTable = dsSource.Tables("FIELDSPLIT")
                    ' The FIELDSPLIT table is created once with a single field_value column and
                    ' then reused, with its rows cleared on each entry.
                    If Me.mdtSourceTable Is Nothing Then
                        Me.mdtSourceTable = New DataTable("FIELDSPLIT")
                        Me.mdtSourceTable.Columns.Add("field_value")
                        dsSource.Tables.Add(Me.mdtSourceTable)
                    Else
                        Me.mdtSourceTable.Rows.Clear()
                    End If
                    Dim strMultipleParentValues As String = Me.mdrwSourceRow.Item(Me.mstrSourceKeyName).ToString
                    ' "NL" means split on newlines. The member key name itself is overwritten, and
                    ' carriage returns and line feeds are normalised before the split.
                    If Me.mstrParentKeyName = "NL" Then
                        Me.mstrParentKeyName = System.Environment.NewLine
                        strMultipleParentValues = strMultipleParentValues.Replace(vbCr, System.Environment.NewLine)
                        strMultipleParentValues = strMultipleParentValues.Replace(vbLf, " ")

                    End If
                    Dim parentvals() As String = strMultipleParentValues.Split(Me.mstrParentKeyName)
                    Dim cParentvar As String = String.Empty
                    For Each cParentvar In parentvals
                        ' Pieces that are empty or only whitespace are skipped, so separators next
                        ' to each other add no rows.
                        If Not cParentvar.Trim.Equals(String.Empty) Then
                            Dim rNew As DataRow = Me.mdtSourceTable.NewRow
                            rNew.Item("field_value") = cParentvar
                            Me.mdtSourceTable.Rows.Add(rNew)
                        End If
                    Next
                End If

            End If

            'now process the action itself with the row iterator reset to number 1
            If Me.PerformIterativeIncr("FIRSTROW") Then
                bRunThrough = True
                ' Concatenating with "" turns a Nothing expression into an empty string before it
                ' is evaluated.
                strContinueLoopExpr = .Boolean_Expr & ""
                Do While bRunThrough
                    'test that the expression for the "true" action is met:
                    If Me.EvaluateExpression(strContinueLoopExpr, gidParentID) Then
                        gidParent = gidParentID
                        bContinue = True
                        If Me.mblnImportFromConnection Then
                            ' When reading from a connection, only the variables tied to this
                            ' source table are cleared. Otherwise all of them are cleared.
                            Me.ClearTranslationVariables(strSourceTableName)
                        Else
                            Me.ClearTranslationVariables("")
                        End If
                        'carry out action sequence
                        For i = 0 To actions.Length - 1

                            gidReturn = Guid.Empty
                            gidReturn = ProcessAction(actions(i).ID, gidParent)

                            If bContinue AndAlso gidReturn.Equals(Guid.Empty) = False Then
                                gidParent = gidReturn
                                bContinue = False
                            End If

                            If mblnAbortTranslation Then
                                Return Guid.Empty
                            End If
                        Next
                        'now retain the current init action data
                        Me.GetTableAndKeyNameFromInitExpr(.Iterative_INIT_EXPR, strSourceTableName, Me.mstrSourceKeyName, Me.mstrParentKeyName, strSrcNxtRow)

                        'do the stuff to move on to the next row
                        bRunThrough = Me.PerformIterativeIncr(.Iterative_INCR_EXPR)
                    Else
                        ' The loop ends as soon as the continue expression fails. It also ends
                        ' when the increment reports that there are no more rows.
                        bRunThrough = False
                    End If
                Loop
            End If
        End With

        'restore the status before this action was processed
        If Not strRestriction = "" AndAlso Not strSourceTableName = strRestriction Then
            ' The table this loop loaded is emptied, and the outer table and its current row are
            ' restored, so the enclosing iteration carries on where it left off.
            If Not dsSource.Tables(strSourceTableName) Is Nothing Then
                dsSource.Tables(strSourceTableName).Clear()
            End If
            Me.mdtSourceTable = dsSource.Tables(strRestriction)
            If Not Me.mdtSourceTable Is Nothing Then
                Me.mdrwSourceRow = dsSource.Tables(strRestriction).Rows(Me.GetSourceRowNumber(strRestriction))
            Else
                Me.mdrwSourceRow = Nothing
            End If
        End If

    End Function

    ''' <summary>
    ''' Chooses the TRUE or FALSE child action and returns that child's Guid. If the chosen branch
    ''' has no action ID, it returns Guid.Empty.
    ''' </summary>
    Private Function ProcessConditionalAction(ByVal action As DsTranslation.Translation_ActionRow, _
                                ByVal gidParentID As Guid) As Guid


        Dim selParams() As DsTranslation.Translation_Action_ParameterRow
        Dim strBoolean_Expr As String

        Dim bFilled As Boolean = False
        Dim i As Short

        With action
            strBoolean_Expr = .Boolean_Expr & ""

            ' "allfilled" is checked without regard to case. It is true only if every parameter's
            ' source field is non-null and non-empty. Values are not trimmed here, so " " counts
            ' as filled, and with no parameters the result stays True.
            If strBoolean_Expr.ToLower = "allfilled" Then
                selParams = Me.dsRules.Translation_Action_Parameter.Select("Action_ID = " & .ID.ToString, "precedence asc")

                bFilled = True
                For i = 0 To selParams.Length - 1
                    'iterate through the parameters to get the data source name
                    If Me.mdrwSourceRow.IsNull(selParams(i).Source_Field) = False Then
                        If Me.mdrwSourceRow.Item(selParams(i).Source_Field).ToString = "" Then
                            bFilled = False
                        End If
                    Else
                        bFilled = False
                    End If
                Next
                If bFilled AndAlso Not .IsTRUE_Action_IDNull Then
                    Return ProcessAction(.TRUE_Action_ID, gidParentID)
                ElseIf Not bFilled AndAlso Not .IsFALSE_Action_IDNull Then
                    Return ProcessAction(.FALSE_Action_ID, gidParentID)
                End If
            ElseIf strBoolean_Expr.ToLower = "onefilled" Then

                ' "onefilled" is true if any parameter's field holds text after trimming. With
                ' fields "" and " " it is False; with "x" and " " it is True. With no parameters
                ' it is False.
                selParams = Me.dsRules.Translation_Action_Parameter.Select("Action_ID = " & .ID.ToString, "precedence asc")
                bFilled = False
                For i = 0 To selParams.Length - 1
                    'iterate through the parameters to get the data source name
                    If Not bFilled Then
                        If Me.mdrwSourceRow.IsNull(selParams(i).Source_Field) = False Then
                            If Me.mdrwSourceRow.Item(selParams(i).Source_Field).ToString.Trim <> "" Then
                                bFilled = True
                            End If
                        End If
                    End If
                Next
                If bFilled AndAlso Not .IsTRUE_Action_IDNull Then
                    Return ProcessAction(.TRUE_Action_ID, gidParentID)
                ElseIf Not bFilled AndAlso Not .IsFALSE_Action_IDNull Then
                    Return ProcessAction(.FALSE_Action_ID, gidParentID)
                End If
            Else
                ' The expression is evaluated only if at least one branch has an action, so any
                ' side effects of the evaluation are skipped for a condition with no branches.
                If Not (.IsTRUE_Action_IDNull And .IsFALSE_Action_IDNull) Then
                    If EvaluateExpression(strBoolean_Expr, gidParentID) Then
                        If Not .IsTRUE_Action_IDNull Then
                            Return ProcessAction(.TRUE_Action_ID, gidParentID)
                        End If
                    Else
                        If Not .IsFALSE_Action_IDNull Then
                            Return ProcessAction(.FALSE_Action_ID, gidParentID)
                        End If
                    End If
                End If
            End If
        End With
        Return Guid.Empty
    End Function

#End Region


End Class
