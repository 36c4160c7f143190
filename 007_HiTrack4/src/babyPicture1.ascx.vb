' Renders a read-only overview of one baby as HTML fragments for the control's markup. Page_Load
' reads the session context, loads a dataset of baby details and contacts into
' babyPictureDataSet1, logs two user views when logging is enabled, and then calls DataBind so the
' bound functions produce their HTML. getBabyDetail and getHtmlTable read that dataset, so they
' only see data once Page_Load has run. getAdvancedDetails instead builds its HTML from its own
' business object. Load and logging errors are shown with PopupMessage rather than raised.
Imports HiTrack_4.BusinessLayer

Public Class babyPicture1
	Inherits System.Web.UI.UserControl


	''' <summary>
	''' Set in Page_Load. It stays Nothing if getBabyPicture throws, and both HTML builders handle
	''' that case.
	''' </summary>
	Protected babyPictureDataSet1 As System.Data.DataSet
	Protected BabyPicture1 As HiTrack_4.BusinessLayer.BabyPicture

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
		Dim context As SessionContext = CType(Session("sessionContext"), SessionContext)
		BabyPicture1 = GetBLObject("BabyPicture", Session)

		'populate the designated dataset with details about that baby. once populated, it will look
		'like this:

		'		Table 0 - BabyDetail
		' 			Each Column Contains Baby Item
		' 		Table 1 - Contacts
		'     		Each Column Contains Contact Item

		Try
			' If this throws, the dataset stays Nothing and only the popup is shown. DataBind
			' still runs afterwards, so the bound functions must cope with a missing dataset.
			babyPictureDataSet1 = BabyPicture1.getBabyPicture(context.Baby.Id, context.Facility.Id)
			If context.Log_User_Views Then
				' The inner Try keeps a logging failure from discarding a dataset that already
				' loaded, and it reports the failure with its own message.
				Try
					' One view is logged for each section the control shows: the record overview
					' and the advanced details.
					context.Facility.ProtocolEngine.LogUserView(context.Baby.Id, "Record Overview", context.User.Name)
					context.Facility.ProtocolEngine.LogUserView(context.Baby.Id, "Advanced Details", context.User.Name)
				Catch ex As Exception
					PopupMessage(Response, "Could not log user view:" & ex.Message)
				End Try
			End If
		Catch ex As Exception
			PopupMessage(Response, "Cannot load Baby Overview: " & ex.Message)
		End Try
		' The markup binds getBabyDetail and getAdvancedDetails.
		DataBind()

	End Sub

	''' <summary>
	''' Builds bordered table rows that hold the first BabyDetail row's fields, followed by up to
	''' three contacts.
	''' </summary>
	Protected Function getBabyDetail() As String
		Dim contactsRows As DataRowCollection
		Dim i As Int16
		Dim rowsContactStop As Int16
		Dim babyRow As DataRow
		Dim temp As String

		Try
			' A Nothing dataset, a missing table or zero rows all throw here, and each of them
			' makes the method return the literal "Error" instead of the table.
			babyRow = babyPictureDataSet1.Tables("BabyDetail").Rows(0)
		Catch
			Return ("Error")
		End Try

		temp = "<tr>"
		temp &= "<td bgcolor='#444444' height='2'></td>"
		temp &= "<td bgcolor='#444444'></td>"
		temp &= "<td bgcolor='#444444'></td>"
		temp &= "<td bgcolor='#444444'></td>"
		temp &= "</tr>"

		temp &= "<tr>"
		temp &= "<td bgcolor='#444444' height='3'></td>"
		temp &= "<td></td>"
		temp &= "<td></td>"
		temp &= "<td bgcolor='#444444'></td>"
		temp &= "</tr>"

		temp &= "<tr>"
		temp &= "<td bgcolor='#444444'></td>"
		temp &= "<td colspan='4' valign='top'>"
		temp &= "<table class='display_only_data' cellspacing='5'>"
		temp &= "<tr><td align='right' class='prompt_text'>Name:  </td><td>" & htmlText(babyRow("full_name")) & "</td></tr>"
		temp &= "<tr><td align='right' class='prompt_text'>Medical ID:  </td><td>" & htmlText(babyRow("IDNumber")) & "</td></tr>"
		temp &= "<tr><td align='right' class='prompt_text'>Birth date:  </td><td>" & getDateStr(babyRow("birth_datetime")) & "</td></tr>"
		temp &= "<tr><td align='right' class='prompt_text'>Gender:  </td><td>" & htmlText(babyRow("gender")) & "</td></tr>"
		temp &= "<tr><td align='right' class='prompt_text'>Action:  </td><td>" & htmlText(babyRow("state")) & "</td></tr>"
		temp &= "<tr><td align='right' class='prompt_text'>Nursery:  </td><td>" & htmlText(babyRow("nursery")) & "</td></tr>"
		temp &= "<tr><td align='right' class='prompt_text'>Resp Facility:  </td><td>" & htmlText(babyRow("responsible_facility_name")) & "</td></tr>"
		temp &= "<tr><td align='right' class='prompt_text'>Birth Facility:  </td><td>" & htmlText(babyRow("birthing_facility_name")) & "</td></tr>"
		temp &= "<tr><td align='right' class='prompt_text'>Src Facility:  </td><td>" & htmlText(babyRow("source_facility")) & "</td></tr>"


		contactsRows = babyPictureDataSet1.Tables("Contacts").Rows
		' Caps the contact rows at three. For example, 5 contacts give 3 rows, 2 give 2, and 0
		' skips the loop. Column 0 is used as the label and column 1 as the value.
		i = 0 : rowsContactStop = contactsRows.Count : If rowsContactStop > 3 Then rowsContactStop = 3


		For i = 0 To rowsContactStop - 1
			temp &= "<tr><td align='right' class='prompt_text'>" & htmlText(contactsRows(i)(0).ToString) & ":  </td><td>" & htmlText(contactsRows(i)(1).ToString) & "</td></tr>"
		Next

		temp &= "</table>"
		temp &= "</td>"
		temp &= "<td bgcolor='#444444'></td>"
		temp &= "</tr>"

		temp &= "<tr>"
		temp &= "<td colspan='6' bgcolor='#444444' height='2'></td>"
		temp &= "</tr>"


		Return (temp)

	End Function


	''' <summary>
	''' Does not use the dataset. It gets a babyDetail object from the session and passes it to
	''' GetAdvancedDetailHTMLForParty with the baby's id and name, True, and the database timeout.
	''' </summary>
	Protected Function getAdvancedDetails() As String
		Dim context As SessionContext = CType(Session("sessionContext"), SessionContext)

		Dim babyDetail As HiTrack_4.BusinessLayer.babyDetail = GetBLObject("BabyDetail", Session)

		Return (GetAdvancedDetailHTMLForParty(babyDetail, context.Baby.Id, True, context.Baby.Name, context.DatabaseTimeout))

	End Function

	''' <summary>
	''' strArr(0) names a table in the dataset, and the remaining items alternate between header
	''' text and column name. For example, ("Tests", "Date", "test_date", "Result", "result") puts
	''' headers at indexes 1 and 3 and column names at 2 and 4.
	''' </summary>
	Protected Function getHtmlTable(ByVal ParamArray strArr() As String) As String
		Dim row As Int32
		Dim column As Int32
		Dim tempString As String
		Dim thisRow As System.Data.DataRow

		tempString = "<tr>"
		tempString &= "<td bgcolor='#444444' height='2'></td>"
		tempString &= "<td bgcolor='#444444'></td>"
		tempString &= "<td bgcolor='#444444'></td>"
		tempString &= "<td bgcolor='#444444'></td>"
		tempString &= "</tr>"

		tempString &= "<tr>"
		tempString &= "<td bgcolor='#444444' height='12'></td>"
		tempString &= "<td></td>"
		tempString &= "<td></td>"
		tempString &= "<td bgcolor='#444444'></td>"
		tempString &= "</tr>"

		tempString &= "<tr>"
		tempString &= "<td bgcolor='#444444'></td>"
		tempString &= "<td colspan='4' valign='top' class='prompt_text'>"

		' OrElse stops at the first true test, so the table is never looked up on a Nothing
		' dataset. A missing table or an empty table renders "None".
		If (babyPictureDataSet1 Is Nothing) OrElse (babyPictureDataSet1.Tables(strArr(0)) Is Nothing) OrElse (babyPictureDataSet1.Tables(strArr(0)).Rows.Count = 0) Then
			tempString &= "&nbsp;&nbsp;<font color=gray>None</font>"
		Else
			tempString &= "<table class='display_only_data' cellspaceing='4' >"
			tempString &= "<tr class='baby_summary_header'>"
			' Header text is inserted as given, without htmlText.
			For column = 1 To strArr.Length - 1 Step 2
				tempString &= "<td>" & strArr(column) & "</td>"
			Next
			tempString &= "</tr>"

			For row = 0 To babyPictureDataSet1.Tables(strArr(0)).Rows.Count - 1
				' Row 0 is plain, row 1 gets grid_alt_item, and the pattern alternates from there.
				If row Mod 2 = 0 Then
					tempString &= "<tr>"
				Else
					tempString &= "<tr class='grid_alt_item'>"
				End If
				thisRow = babyPictureDataSet1.Tables(strArr(0)).Rows(row)
				For column = 2 To strArr.Length - 1 Step 2
					' Null cells render as empty cells so the columns stay aligned with the
					' headers.
					If thisRow.IsNull(strArr(column)) Then
						tempString &= "<td></td>"
					Else
						' Compares the runtime type name, so only DateTime values go through
						' getDateStr. Every other value is converted to text and encoded.
						If thisRow(strArr(column)).GetType().ToString() = "System.DateTime" Then
							tempString &= "<td>" & getDateStr(thisRow(strArr(column))) & "</td>"
						Else
							tempString &= "<td>" & htmlText(thisRow(strArr(column)).ToString()) & "</td>"
						End If
					End If
				Next
				tempString &= "</tr>"
			Next
			tempString &= "</table>"
		End If
		tempString &= "</td>"
		tempString &= "<td bgcolor='#444444'></td>"
		tempString &= "</tr>"

		tempString &= "<tr>"
		tempString &= "<td colspan='6' bgcolor='#444444' height='2'></td>"
		tempString &= "</tr>"

		Return (tempString)

	End Function

	''' <summary>
	''' Convert.ToString turns Nothing and DBNull into an empty string, and HtmlEncode escapes
	''' markup characters in the stored values.
	''' </summary>
	Private Function htmlText(ByVal value As Object) As String
		Return Server.HtmlEncode(Convert.ToString(value))
	End Function

	''' <summary>
	''' Uses a fixed month table instead of culture formatting, with no zero padding. For example,
	''' day 5 of month 3 gives "5 Mar" followed by the year.
	''' </summary>
	Private Function getDateStr(ByVal thisDate As DateTime) As String
		Dim tempStr As String

		Dim months() As String = New String() {"Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec"}

		tempStr = thisDate.Day.ToString()
		' Month runs from 1 to 12, so subtracting 1 maps it onto indexes 0 to 11 of the array.
		tempStr &= " " & months(thisDate.Month - 1)
		tempStr &= " " & thisDate.Year.ToString()

		Return tempStr

	End Function
End Class
