Imports HiTrack_4.BusinessLayer.Exceptions
Imports System.Text

Public Class SQLBuilder
	'Class for taking existing strings of dynamic SQL and
	' creating the full input SQL given a datarow of data
	' and a datatable it came from.

	'Example:
	' Sample input string for sql with a local-row field and a "parent-link" field reference,
	'  which here is defined as the individual SessionID Primary Key field in the parent table.
	' P.FirstName, E.Body Like '%@EventNote%' AND I.SessionID = '|SessionID'

	'SQL Builder can be used to turn this string into a fully logic-built Area of SQL searchable.
	' The logic found in this string when it is parsed by SQL Builder will typically be able to be 
	' stored in an XML string for later retrieval and re-parsing, as any custom logic can be placed
	' into SQL strings using the two text tokens found here, "@" for local fields and "|" for "parent"
	' linked fields.

	Private parts As Collection = New Collection

	Private Const ParamDelim As String = "@"
	Private Const ParentParamDelim As String = "|"
	Private Const EndingDelim As String = " "

	Private Enum ComponentType
		StaticText = 0
		FieldRef = 1
	End Enum

	''' <summary>
	''' The template is split once into static text and field references. Field references store the
	''' column ordinal, so rows passed to GetFilledSQL must have the same column layout as these
	''' tables. A token name runs from its delimiter to the next space, so every name must be
	''' followed by a space.
	''' </summary>
	Public Sub New(ByVal ForSQLString As String, ByRef UsingDataTable As DataTable, Optional ByRef ParentDataTable As DataTable = Nothing)

		Dim FieldOrdinal As Integer
		Dim BegLoc, EndLoc As Short
		Dim ContinueProcessing As Boolean = True
		Dim ParamDelimFound As String = String.Empty
		Dim ReferencedFieldName As String = String.Empty
		Dim SQLComponent As SQLComponent

		Dim PreviousEndLoc As Short = 0
		Dim LoopIterations As Integer = 0
		Dim FirstTextCharLoc As Short = 0

		While ContinueProcessing

			SQLComponent = Nothing
			LoopIterations += 1
			' Construction stops after 150 passes and keeps the parts built so far.
			If LoopIterations > 150 Then
				'Loop prevention method.
				'Prevent WHILE from running away in case of error. PreviousEndLoc should
				' help isolate the point of error.
				ContinueProcessing = False
				Exit Sub
			End If

			FindNextComponent(ForSQLString, PreviousEndLoc, BegLoc, EndLoc, ParamDelimFound)

			If (BegLoc < ForSQLString.Length) AndAlso (EndLoc <= ForSQLString.Length) AndAlso (ParamDelimFound <> "") Then

				If BegLoc > PreviousEndLoc Then
					'If the info isn't immediately before or at the same spot as the first
					' @ section found, then the interim data should be added as static text.
					SQLComponent = New SQLComponent(ForSQLString.Substring(PreviousEndLoc, BegLoc - PreviousEndLoc - 1))
					parts.Add(SQLComponent)
				End If

				' BegLoc is the 1-based position of the delimiter, which equals the 0-based index
				' of the first name character. EndLoc is the 1-based position of the ending space.
				' For "A = @X AND", BegLoc is 5 and EndLoc is 7, giving the name "X" and the
				' static text "A = " before it.
				If EndLoc = 0 Then
					' No ending space: the name runs to the end of the template.
					EndLoc = CShort(ForSQLString.Length + 1)
				End If
				ReferencedFieldName = ForSQLString.Substring(BegLoc, EndLoc - BegLoc - 1)

				Try

					FieldOrdinal = -1

					If ParamDelimFound = ParamDelim Then

						' An unknown column name makes Columns return Nothing, and reading Ordinal
						' then throws the NullReferenceException caught below. That token is
						' dropped, but the static text before it stays.
						FieldOrdinal = UsingDataTable.Columns(ReferencedFieldName).Ordinal

					ElseIf ParamDelimFound = ParentParamDelim Then

						If ParentDataTable Is Nothing Then
							Throw New IllegalParameterException("SQL Builder error: A parent parameter (" & _
								ReferencedFieldName & ") was specified without a parent table. " & _
								Left(ForSQLString, 20) & "...")
						Else
							FieldOrdinal = ParentDataTable.Columns(ReferencedFieldName).Ordinal
						End If

					End If

					If FieldOrdinal > -1 Then
						'Add the new part
						SQLComponent = New SQLComponent(ReferencedFieldName, _
							CShort(FieldOrdinal), _
							ParamDelimFound = ParentParamDelim)
						parts.Add(SQLComponent)
					End If

				Catch ex As NullReferenceException
					' just ignore that there is dynamic value and leave it out of the SQL string.

				End Try

				' As a 1-based position, EndLoc is the 0-based index just past the space, so the
				' space ending the name is consumed. GetText(dr) appends one after the value in
				' its place.
				PreviousEndLoc = EndLoc

			Else
				ContinueProcessing = False

				If PreviousEndLoc < ForSQLString.Length Then
					'Any text after the last field reference is added as static text.
					SQLComponent = New SQLComponent(ForSQLString.Substring(PreviousEndLoc))
					parts.Add(SQLComponent)
				End If

			End If

		End While

	End Sub

	Private Sub FindNextComponent(ByRef sql As String, ByVal startingloc As Short, ByRef begloc As Short, ByRef endloc As Short, ByRef ParamDelFound As String)
		'Searches the input SQL string for the next dynamic piece of text. To delimit the beginning point
		' and take as long as it needs until it hits a space. If not found, the length of the string will be returned as the found location.

		'This is important as it shows that the SQL text does not have a @ parameter in it.
		Dim localfound As Short
		Dim parentfound As Short
		Dim BothFound As Boolean = False

		' InStr is 1-based, so a start of 0 is moved to 1.
		If startingloc = 0 Then
			startingloc = 1
		End If

		ParamDelFound = ""

		localfound = CShort(InStr(startingloc, sql, ParamDelim, CompareMethod.Text))
		parentfound = CShort(InStr(startingloc, sql, ParentParamDelim, CompareMethod.Text))

		If localfound = 0 AndAlso parentfound = 0 Then
			' Returning the string length makes the caller's BegLoc < Length test fail, which ends
			' parsing.
			begloc = CShort(sql.Length)
			endloc = CShort(sql.Length)

		Else

			If localfound > 0 AndAlso parentfound > 0 Then
				' When both delimiters appear, the earlier one wins; True here selects the parent
				' delimiter.
				BothFound = parentfound < localfound

			ElseIf localfound > 0 Then
				BothFound = False

			Else
				BothFound = True

			End If

			If BothFound Then
				ParamDelFound = ParentParamDelim
				begloc = parentfound

			Else
				ParamDelFound = ParamDelim
				begloc = localfound

			End If

			' A delimiter in the last position is treated the same as no delimiter.
			If begloc < sql.Length Then
				endloc = CShort(InStr(begloc + 1, sql, EndingDelim, CompareMethod.Text))
			Else
				begloc = CShort(sql.Length)
				endloc = CShort(sql.Length)
			End If

		End If

	End Sub

	Public Function GetFilledSQL( _
			ByRef FromDataRow As DataRow, Optional ByRef ParentDataRow As DataRow = Nothing) _
		As String

		'Outputs a SQL string with the current info in the input datarow.

		Dim ReturnSQL As StringBuilder = New StringBuilder
		Dim SQLComponent As SQLBuilder.SQLComponent

		For Each SQLComponent In parts

			If SQLComponent.Type = SQLBuilder.ComponentType.StaticText Then
				ReturnSQL.Append(SQLComponent.GetText)
			Else
				ReturnSQL.Append(SQLComponent.GetText(FromDataRow, ParentDataRow))
			End If

		Next

		Return ReturnSQL.ToString

	End Function

	Private Class SQLComponent

		Public Type As SQLBuilder.ComponentType
		Private intSequence As Integer
		Private strText As String
		Private intFieldIndex As Short
		Private blnForParentRow As Boolean

		Public Sub New(ByVal SQLText As String)
			Me.Type = ComponentType.StaticText
			strText = SQLText
			intFieldIndex = -1
			blnForParentRow = False
		End Sub

		Public Sub New(ByVal FieldName As String, ByVal FieldIndex As Short, ByVal ForParentRow As Boolean)
			Me.Type = ComponentType.FieldRef
			strText = FieldName
			intFieldIndex = FieldIndex
			blnForParentRow = ForParentRow
		End Sub

		Public Function GetText() As String
			If Type = ComponentType.StaticText Then
				Return strText
			Else
				Throw New IllegalParameterException( _
					"GetText() does not apply for field ref objects.")
			End If
		End Function

		Public Function GetText(ByRef FromDataRow As DataRow, Optional ByRef ParentDataRow As DataRow = Nothing) As String

			If Type = ComponentType.FieldRef Then

				Dim ParameterVal As Object

				If Not blnForParentRow Then
					ParameterVal = FromDataRow(intFieldIndex)

				ElseIf ParentDataRow IsNot Nothing Then
					ParameterVal = ParentDataRow(intFieldIndex)

				Else
					'If the ForParentRow flag is specified and no ParentDataRow was passed in, then
					' we'll just put a null in the SQL string in the appropriate location.
					Return " NULL "

				End If

				Return Common.GetDelimitedStringData(ParameterVal) & " "

			Else
				Throw New IllegalParameterException( _
					"GetText(dr) does not apply for static text objects.")
			End If
		End Function

	End Class

End Class
