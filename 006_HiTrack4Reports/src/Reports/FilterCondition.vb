Imports System.Data.SqlClient
Imports System.IO
Imports System.Text
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Soap
Imports HiTrack_4.BusinessLayer


Namespace Reports

    ''' <summary>
    ''' Represents one condition applied to a narrative report (e.g. "Group is Nursery 1").
    ''' </summary>
    <Serializable()> _
    <CLSCompliant(True)> _
    Public Class FilterElement

        ''' <summary>
        ''' Copy builds its result through this constructor and then assigns every field itself, so
        ''' all fields start as Nothing here.
        ''' </summary>
        Public Sub New()

        End Sub

        ''' <summary>
        ''' The choice arguments are optional and default to Nothing or empty strings, so a text,
        ''' date or number element needs only a display name, a SQL expression and a type. Value1,
        ''' Value2, OperatorText and OperatorValue stay Nothing until the caller sets them, and SQL
        ''' and PrettySQL read all four.
        ''' </summary>
        Public Sub New(ByVal feName As String, ByVal feValueName As String, ByVal feType As FilterType, Optional ByVal feChoices As DataSet = Nothing, Optional ByVal feChoicesTableName As String = "", Optional ByVal feChoicesNameColumn As String = "", Optional ByVal feChoicesValueColumn As String = "")
            Name = feName
            ValueName = feValueName
            Type = feType
            Choices = feChoices
            ChoicesTableName = feChoicesTableName
            ChoicesNameColumn = feChoicesNameColumn
            ChoicesValueColumn = feChoicesValueColumn
        End Sub

        ''' <summary>
        ''' Display label used by PrettySQL. SQL also compares it against fixed names ("Risk
        ''' Indicator", "Baby Notes", "Other Risk Indicator", "In Baby Basket", "CDC Initial Dx is
        ''' Different") and the "- custom field" suffix to pick a dedicated clause.
        ''' </summary>
        Public Name As String
        ''' <summary>
        ''' Column or expression placed left of the operator in generic clauses. For "In Baby
        ''' Basket" it instead holds a condition on baby_basket containing the ##userid placeholder.
        ''' </summary>
        Public ValueName As String
        Public Type As FilterType
        Public Choices As DataSet
        ''' <summary>
        ''' First operand. For Choice elements SQL compares against Value2 (except Like and
        ''' Between), while PrettySQL shows Value1. "Risk Indicator" with "=" or "!=" also reads
        ''' Value2.
        ''' </summary>
        Public Value1 As Object
        Public Value2 As Object
        ''' <summary>
        ''' OperatorText is only shown to the user by PrettySQL. OperatorValue drives SQL: it
        ''' selects special cases ("Is Null", "Is Not Null", "Like", "Between") and otherwise is
        ''' pasted into the clause as the SQL operator.
        ''' </summary>
        Public OperatorText As String
        Public OperatorValue As String
        ''' <summary>
        ''' These name the table and columns inside Choices that hold the choice list. This class
        ''' only stores and copies them.
        ''' </summary>
        Public ChoicesTableName As String
        Public ChoicesNameColumn As String
        Public ChoicesValueColumn As String


        ''' <summary>
        ''' Copies filter element objects
        ''' </summary>
        Public Function Copy() As FilterElement
            ' The copy is shallow for reference fields: Choices points at the same DataSet, and
            ' Value1 and Value2 share any reference-type object they hold.
            Dim oNewFilterElement As New FilterElement

            oNewFilterElement.Name = Me.Name
            oNewFilterElement.ValueName = Me.ValueName
            oNewFilterElement.Type = Me.Type
            oNewFilterElement.Choices = Me.Choices
            oNewFilterElement.Value1 = Me.Value1
            oNewFilterElement.Value2 = Me.Value2
            oNewFilterElement.OperatorText = Me.OperatorText
            oNewFilterElement.OperatorValue = Me.OperatorValue
            oNewFilterElement.ChoicesTableName = Me.ChoicesTableName
            oNewFilterElement.ChoicesNameColumn = Me.ChoicesNameColumn
            oNewFilterElement.ChoicesValueColumn = Me.ChoicesValueColumn

            Return oNewFilterElement
        End Function

        ''' <summary>
        ''' Complete means SQL yields non-empty text. For example, a Date element with "Between" and
        ''' only Value1 set gives "" and so is incomplete. Because SQL may rewrite ValueName for the
        ''' basket filter, this check can do the same.
        ''' </summary>
        Public ReadOnly Property IsComplete(ByVal sessionvars As Hashtable) As Boolean
            Get
                If SQL(sessionvars) = "" Then
                    Return False
                Else
                    Return True
                End If
            End Get
        End Property

        ''' <summary>
        ''' Unpadded year-month-day for display only; 7 January 2004 becomes "2004-1-7". SQL uses
        ''' Common.SQLDateString instead.
        ''' </summary>
        Private Function FormatDate(ByVal d As Date) As String
            Return d.Year & "-" & d.Month & "-" & d.Day
        End Function

        ''' <summary>
        ''' Special names are tested first and return their own clause. After that, "Is Null" and
        ''' "Is Not Null" give a null test on ValueName, and any other operator is handled by Type.
        ''' Quoted operands have single quotes doubled. The result is "" when no clause can be
        ''' built, such as null or missing dates or Boolean types. sessionvars may be Nothing; only
        ''' the basket filter reads it.
        ''' </summary>
        Public ReadOnly Property SQL(ByVal sessionvars As Hashtable) As String
            Get
                Dim sSQL As String = String.Empty

                'Risk handling.
                If Name = "Risk Indicator" Then
                    If OperatorValue = "Is Not Null" Then
                        Return "dbo.funcCheckBabyRisk(vwBabyFullForFacility.id) = 'Y'"
                    ElseIf OperatorValue = "Is Null" Then
                        Return "dbo.funcCheckBabyRisk(vwBabyFullForFacility.id) = 'N'"
                    ElseIf OperatorValue = "=" Then
                        Return "dbo.funcCheckBabySpecRisk(vwBabyFullForFacility.id, '" & Value2.ToString.Replace("'", "''") & "') = 'Y'"
                    ElseIf OperatorValue = "!=" Then
                        Return "dbo.funcCheckBabySpecRisk(vwBabyFullForFacility.id, '" & Value2.ToString.Replace("'", "''") & "') = 'N'"
                    End If
                End If

                'handle Baby notes
                If Name = "Baby Notes" Then
                    Dim val As String = ""
                    If Not Value1 Is Nothing Then val = Value1.ToString.Replace("'", "''")
                    Select Case OperatorValue
                        Case "Like"
                            Return "vwBabyFullForFacility.id in(select obj_id from vwBabyNotes where value like '%" & val & "%')"
                        Case "Is Null"
                            Return "vwBabyFullForFacility.id not in(select obj_id from vwBabyNotes where obj_id = vwBabyFullForFacility.id)"
                        Case "Is Not Null"
                            Return "vwBabyFullForFacility.id in(select obj_id from vwBabyNotes where obj_id = vwBabyFullForFacility.id)"
                        Case Else
                            Return "vwBabyFullForFacility.id in(select obj_id from vwBabyNotes where value " & OperatorValue & "'" & val & "')"
                    End Select
                End If

                'handle other risks
                If Name = "Other Risk Indicator" Then
                    Dim val As String = ""
                    If Not Value1 Is Nothing Then val = Value1.ToString.Replace("'", "''")
                    Select Case OperatorValue
                        Case "Like"
                            Return "vwBabyFullForFacility.id in(select obj_id from vwOtherRisks where value like '%" & val & "%')"
                        Case "Is Null"
                            Return "vwBabyFullForFacility.id not in(select obj_id from vwOtherRisks where obj_id = vwBabyFullForFacility.id)"
                        Case "Is Not Null"
                            Return "vwBabyFullForFacility.id in(select obj_id from vwOtherRisks where obj_id = vwBabyFullForFacility.id)"
                        Case Else
                            Return "vwBabyFullForFacility.id in(select obj_id from vwOtherRisks where value " & OperatorValue & "'" & val & "')"
                    End Select
                End If

                ' The property name is Name cut at the suffix position, found in the trimmed
                ' lower-case text. "Eye Colour - custom field" has the suffix at index 11, giving
                ' property_name 'Eye Colour ' with the space before the hyphen kept. The operator
                ' cases then mirror Baby Notes, restricted to that property.
                If Name.Trim.ToLower.EndsWith("- custom field") Then
                    Dim val As String = ""
                    If Not Value1 Is Nothing Then val = Value1.ToString.Replace("'", "''")
                    Dim propname As String = Name.Remove(Name.Trim.ToLower.IndexOf("- custom field")).Replace("'", "''")
                    Select Case OperatorValue
                        Case "Like"
                            Return "vwBabyFullForFacility.id in(select obj_id from Property where property_name = '" & propname & "' and value like '%" & val & "%')"
                        Case "Is Null"
                            Return "vwBabyFullForFacility.id not in(select obj_id from Property where property_name = '" & propname & "' and obj_id = vwBabyFullForFacility.id)"
                        Case "Is Not Null"
                            Return "vwBabyFullForFacility.id in(select obj_id from Property where property_name = '" & propname & "' and obj_id = vwBabyFullForFacility.id)"
                        Case Else
                            Return "vwBabyFullForFacility.id in(select obj_id from Property where property_name = '" & propname & "' and value " & OperatorValue & "'" & val & "')"
                    End Select
                End If

                ' Without a "userid" session entry, the placeholder is left in the SQL as the
                ' literal text ##userid.
                If Name = "In Baby Basket" Then
                    'check the operator and create the template
                    Dim sbaskethasbaby As String = "##userid"

                    If Not sessionvars Is Nothing AndAlso sessionvars.Contains("userid") Then
                        sbaskethasbaby = sessionvars("userid").ToString

                    End If

                    'a blokcey bit. I'm sure it could be done better but for 1 filter I can't be bothered right now
                    If ValueName.Length > 35 Then
                        'when adding a new filter element, this goes from '4 to '##userid to ' in ##userid'
                        'this just resets that
                        Dim strframe As String = ValueName.Substring(0, ValueName.IndexOf("'"c) - 1)

                        ValueName = strframe & "'##userid'"
                    End If


                    ' Only the listed operators mean "in the basket". Every other operator,
                    ' including "Is Null" and "!=", produces the "not in" form.
                    Select Case OperatorValue

                        Case "Like", "Equals", "Is Not Null", "Between", "=", ">"
                            Return "vwBabyFullForFacility.id in (select baby_id from baby_basket where " & (ValueName.Replace("##userid", sbaskethasbaby) & ")")

                        Case Else
                            Return "vwBabyFullForFacility.id not in (select baby_id from baby_basket where " & (ValueName.Replace("##userid", sbaskethasbaby) & ")")


                    End Select

                End If

                ' Compares the baby's current disposition head ID with its initial one. "Yes" and
                ' the positive operators select babies where they differ; anything else selects
                ' babies where they match.
                If Name = "CDC Initial Dx is Different" Then
                    Select Case OperatorValue
                        Case "Like", "Equals", "Is Not Null", "Between", "=", ">", "Yes"
                            Return " exists (select 1 where dbo.funcGetDispositionHeadID(vwBabyFullForFacility.id)!=dbo.funcInitialDispositionHeadID(vwBabyFullForFacility.id))"
                        Case Else
                            Return " exists (select 1 where dbo.funcGetDispositionHeadID(vwBabyFullForFacility.id)=dbo.funcInitialDispositionHeadID(vwBabyFullForFacility.id))"
                    End Select
                End If

                ' Null tests ignore Type and both values, so they work for every type, Boolean
                ' included.
                If OperatorValue = "Is Not Null" Then
                    Return ValueName & " is not null"
                ElseIf OperatorValue = "Is Null" Then
                    Return ValueName & " is null"
                Else
                    Select Case Type
                        Case FilterType.String
                            ' Value1 must be set here; calling ToString on Nothing throws.
                            sSQL = ValueName & " " & OperatorValue & " '" & Value1.ToString.Replace("'", "''") & "'"
                        Case FilterType.Date
                            ' If either bound is missing, sSQL stays "". The times 00:00:00 and
                            ' 23:59:59 are appended so the whole of the end day is included: 1 Jan
                            ' to 7 Jan keeps rows up to 23:59:59 on 7 Jan.
                            If OperatorValue = "Between" Then
                                If Not Value1 Is Nothing And Not Value2 Is Nothing Then
                                    ' If ReportCommon.IsNullDate flags either bound, no clause is
                                    ' produced rather than a half range.
                                    If ReportCommon.IsNullDate(CType(Value1, Date)) Or ReportCommon.IsNullDate(CType(Value2, Date)) Then
                                        sSQL = ""
                                    Else
                                        sSQL = ValueName & " >= '" & Common.SQLDateString(CType(Value1, Date)) & " 00:00:00' AND "
                                        sSQL &= ValueName & " <= '" & Common.SQLDateString(CType(Value2, Date)) & " 23:59:59'"
                                    End If
                                End If
                            Else
                                If Not Value1 Is Nothing Then
                                    If ReportCommon.IsNullDate(CType(Value1, Date)) Then
                                        sSQL = ""
                                    Else
                                        sSQL = sSQL & ValueName & " " & OperatorValue & " '" & Common.SQLDateString(CType(Value1, Date)) & "'"
                                    End If
                                End If
                            End If
                        ' Numbers are converted to Double and written unquoted. Between becomes an
                        ' inclusive >= and <= pair.
                        Case FilterType.Number
                            If OperatorValue = "Between" Then
                                sSQL = ValueName & " >= " & CType(Value1, Double) & " AND "
                                sSQL &= ValueName & " <= " & CType(Value2, Double)
                            Else
                                sSQL = ValueName & " " & OperatorValue & " " & CType(Value1, Double)
                            End If
                        ' Like here is a prefix match (% only at the end), unlike the contains
                        ' matches above. Between compares Value1 and Value2 as quoted text. Other
                        ' operators use Value2, and Convert.ToString turns a missing Value2 into
                        ' ''.
                        Case FilterType.Choice
                            If OperatorValue = "Like" Then
                                sSQL = ValueName & " LIKE '" & CStr(Value1).Replace("'", "''") & "%'"
                            ElseIf OperatorValue = "Between" Then
                                sSQL = ValueName & " >= '" & CStr(Value1).Replace("'", "''") & "' AND "
                                sSQL &= ValueName & " <= '" & CStr(Value2).Replace("'", "''") & "'"
                            Else
                                sSQL = ValueName & " " & OperatorValue & " '" & Convert.ToString(Value2).Replace("'", "''") & "'"
                            End If

                        ' Boolean and any other type produce "" here, so only the null tests give
                        ' them a clause.
                        Case Else
                            'do nothing

                    End Select
                End If

                Return sSQL
            End Get

        End Property

        ''' <summary>
        ''' Readable form for display. It uses Name and OperatorText instead of ValueName and
        ''' OperatorValue, skips the special-name handling SQL applies, and needs no session values.
        ''' Date ranges are shown with FormatDate.
        ''' </summary>
        Public ReadOnly Property PrettySQL() As String
            Get
                Dim sSQL As String = String.Empty

                If OperatorValue = "Is Not Null" Then
                    Return Name & " " & OperatorText
                ElseIf OperatorValue = "Is Null" Then
                    Return Name & " " & OperatorText
                Else
                    Select Case Type
                        Case FilterType.String
                            ' Concatenating Value1 as Object turns Nothing into empty text, so a
                            ' missing value shows as "Name operator ".
                            sSQL = Name & " " & OperatorText & " " & Value1
                        Case FilterType.Date
                            If OperatorValue = "Between" Then
                                If Not Value1 Is Nothing And Not Value2 Is Nothing Then
                                    If ReportCommon.IsNullDate(CType(Value1, Date)) Or ReportCommon.IsNullDate(CType(Value2, Date)) Then
                                        sSQL = ""
                                    Else
                                        sSQL = Name & " Between " & FormatDate(CType(Value1, Date)) & " AND " & FormatDate(CType(Value2, Date))
                                    End If
                                End If
                            Else
                                If Not Value1 Is Nothing Then
                                    If ReportCommon.IsNullDate(CType(Value1, Date)) Then
                                        sSQL = ""
                                    Else
                                        sSQL = sSQL & Name & " " & OperatorText & " " & FormatDate(CType(Value1, Date))
                                    End If
                                End If
                            End If
                        Case FilterType.Number
                            If OperatorValue = "Between" Then
                                sSQL = Name & " Between " & CType(Value1, Double) & " AND " & CType(Value2, Double)
                            Else
                                sSQL = Name & " " & OperatorText & " " & CType(Value1, Double)
                            End If
                        Case FilterType.Choice
                            If OperatorValue = "Between" Then
                                sSQL = Name & " Between " & Value1 & " AND " & Value2
                            Else
                                sSQL = Name & " " & OperatorText & " " & Value1
                            End If
                        ' Boolean elements show only Yes or No, without Name or the operator.
                        Case FilterType.Boolean
                            If OperatorValue = "Is Not null" Then
                                sSQL = "Yes"
                            Else
                                sSQL = "No"
                            End If
                        Case Else

                    End Select

                    Return sSQL
                End If
            End Get

        End Property
    End Class

    ''' <summary>
    ''' Represents a collection of filter conditions (e.g. Group is Nursery 1 AND Admitted between 1/1/2004 and 1/7/2007)
    ''' </summary>
    <Serializable()> _
    Public Class FilterCondition

        Public Sub New()

        End Sub

        ''' <summary>
        ''' Holds FilterElement objects and may contain Nothing slots, which every member skips.
        ''' Compact replaces this list with a new one, so a reference held from before Compact no
        ''' longer reflects the condition.
        ''' </summary>
        Public arrFilterElements As New ArrayList(5)

        Const TEMP_FILE_NAME As String = "FilterCondition.bin"

        Private m_Name As String

        ''' <summary>
        ''' Copies filter condition objects
        ''' </summary>
        Public Function Copy() As FilterCondition
            ' Each element is copied through FilterElement.Copy, so its fields are independent but
            ' its Choices DataSet is still shared. Nothing slots are dropped, so the copy comes
            ' out compacted.
            Dim x As Int16
            Dim oFilterElement As FilterElement
            Dim oNewFilterCondition As New FilterCondition

            oNewFilterCondition.m_Name = Me.m_Name

            For x = 0 To Me.arrFilterElements.Count - 1 Step 1
                If Not Me.arrFilterElements.Item(x) Is Nothing Then
                    oFilterElement = CType(Me.arrFilterElements.Item(x), FilterElement).Copy
                    oNewFilterCondition.arrFilterElements.Add(oFilterElement)
                End If
            Next

            Return oNewFilterCondition

        End Function

        ''' <summary>
        ''' Builds a new list of the non-Nothing elements in their original order and swaps it in.
        ''' An empty list is left as it is.
        ''' </summary>
        Public Sub Compact()
            If Me.arrFilterElements.Count > 0 Then
                Dim arrNewFilterElements As New ArrayList(5)
                For i As Int16 = 0 To arrFilterElements.Count - 1 Step 1
                    If Not arrFilterElements(i) Is Nothing Then arrNewFilterElements.Add(arrFilterElements(i))
                Next

                arrFilterElements = arrNewFilterElements
            End If
        End Sub

        ''' <summary>
        ''' True for an empty list or a list of only Nothing slots. Elements whose SQL is "" still
        ''' count, so a non-empty condition can still yield empty SQL.
        ''' </summary>
        Public Function isEmpty() As Boolean
            For i As Int16 = 0 To arrFilterElements.Count - 1 Step 1
                If Not arrFilterElements(i) Is Nothing Then
                    Return False
                End If
            Next

            Return True

        End Function

        Public Property Name() As String
            Get
                Return m_Name
            End Get
            Set(ByVal Value As String)
                m_Name = Value
            End Set
        End Property


        ''' <summary>
        ''' Joins the non-empty element clauses with AND and wraps the whole in parentheses. Clauses
        ''' "a is null" and "b = 'x'" give "(a is null AND b = 'x')". If no element yields text, the
        ''' result is "" rather than "()".
        ''' </summary>
        Public ReadOnly Property SQL(ByVal sessionvars As Hashtable) As String
            Get
                Dim sSQL As String = String.Empty
                Dim sThisSQL As String


                For i As Int16 = 0 To arrFilterElements.Count - 1 Step 1
                    If Not arrFilterElements(i) Is Nothing Then
                        sThisSQL = CType(Me.arrFilterElements(i), FilterElement).SQL(sessionvars)
                        If sThisSQL <> String.Empty Then
                            If sSQL <> String.Empty Then
                                sSQL = sSQL & " AND "
                            End If
                            sSQL = sSQL & sThisSQL
                        End If
                    End If
                Next

                If sSQL <> String.Empty Then
                    sSQL = "(" & sSQL & ")"
                End If

                Return sSQL
            End Get

        End Property

        ''' <summary>
        ''' Same AND joining as SQL, over PrettySQL text, without parentheses.
        ''' </summary>
        Public ReadOnly Property PrettySQL() As String
            Get
                Dim sSQL As String = String.Empty
                Dim sThisSQL As String


                For i As Int16 = 0 To arrFilterElements.Count - 1 Step 1
                    If Not arrFilterElements(i) Is Nothing Then
                        sThisSQL = CType(Me.arrFilterElements(i), FilterElement).PrettySQL
                        If sThisSQL <> String.Empty Then
                            If sSQL <> String.Empty Then
                                sSQL = sSQL & " AND "
                            End If
                            sSQL = sSQL & sThisSQL
                        End If
                    End If
                Next

                Return sSQL
            End Get

        End Property

        ''' <summary>
        ''' Writes the whole object graph as SOAP XML, including each element's Choices DataSet, and
        ''' returns it as UTF-8 text that Deserialize reads back. The stream is closed even if
        ''' serialization throws.
        ''' </summary>
        Public Function Serialize() As String
            Dim stm As MemoryStream = New MemoryStream()
            Dim formatter As SoapFormatter = New SoapFormatter
            Try
                formatter.Serialize(stm, Me)
                ' VB array bounds are upper indexes, so Length - 1 gives exactly stm.Length bytes.
                Dim buf(stm.Length - 1) As Byte
                stm.Position = 0
                stm.Read(buf, 0, stm.Length)

                Serialize = System.Text.Encoding.UTF8.GetString(buf)
            Finally
                If stm Is Nothing = False Then stm.Close()
            End Try


        End Function

        ''' <summary>
        ''' Any failure returns Nothing instead of throwing, including malformed text or a graph
        ''' that is not a FilterCondition, so callers must check for Nothing. The first buffer
        ''' allocation is replaced at once by the GetBytes result.
        ''' </summary>
        Public Shared Function Deserialize(ByVal contents As String) As FilterCondition
            Dim stm As MemoryStream
            Dim formatter As SoapFormatter
            Dim fc As FilterCondition
            Try
                Dim buf(contents.Length) As Byte
                buf = System.Text.Encoding.UTF8.GetBytes(contents)

                stm = New MemoryStream(buf)
                formatter = New SoapFormatter
                ' Mono's SoapFormatter completes a date value it has read through DateTime's serialization
                ' constructor, with no SerializationInfo (it throws): the surrogate keeps the date as read.
                Dim dates As New SurrogateSelector
                ' The surrogate is registered under the formatter's own StreamingContext because
                ' the selector matches on both type and context.
                dates.AddSurrogate(GetType(Date), formatter.Context, New DateAsRead)
                formatter.SurrogateSelector = dates
                fc = formatter.Deserialize(stm)
                Deserialize = fc
            Catch
                Deserialize = Nothing
            End Try

        End Function

        ''' <summary>
        ''' Used only by Deserialize's selector. GetObjectData is therefore never reached by
        ''' Serialize, and SetObjectData hands back the Date object exactly as the formatter built
        ''' it.
        ''' </summary>
        Private Class DateAsRead
            Implements ISerializationSurrogate

            Public Sub GetObjectData(ByVal obj As Object, ByVal info As SerializationInfo, ByVal context As StreamingContext) Implements ISerializationSurrogate.GetObjectData
            End Sub

            Public Function SetObjectData(ByVal obj As Object, ByVal info As SerializationInfo, ByVal context As StreamingContext, ByVal selector As ISurrogateSelector) As Object Implements ISerializationSurrogate.SetObjectData
                Return obj
            End Function
        End Class

    End Class

End Namespace
