' Handles saving and importing of audiogram frequency measurements. When not importing, each value
' is written through m_EventTestFreq; when importing, it is added as a row under the new test.
' SaveData commits the data, then refreshes the parent window and closes this one. importAudiogram
' reloads the baby's tests, replays the selected test's values, and records that test in numbered
' session slots, so a test imported twice is flagged instead of stored again.
Imports System.Windows.Forms
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports HiTrack_4.BusinessLayer
Imports HiTrack_4.ReportsLayer

Namespace Controls
Partial Class CreateOrEditAudiogram
    Inherits System.Web.UI.UserControl

    Private Sub insertNewFrequency(ByVal i As Integer, ByVal j As Integer, ByVal import As Boolean, ByVal test_id As Guid, ByVal newTestId As Guid, ByVal fre As Integer, ByVal frequency_type As String, ByVal Response_Type_desc As String)
        Dim dbvalue As Integer
        Dim response_type_id As Guid
        ' An empty description selects the first response type GUID and reads ffs. Any other
        ' description selects the second GUID and reads ffsnr. Both grids take j as the first
        ' index and i as the second.
        If Response_Type_desc.Equals("") Then
            response_type_id = New Guid("{00CABBBB-FA1C-4398-9230-045D3CE59601}")
            dbvalue = Convert.ToInt32(ffs(j, i))
        Else
            response_type_id = New Guid("{00CABBBB-FA1C-4398-9230-045D3CE59602}")
            dbvalue = Convert.ToInt32(ffsnr(j, i))
        End If
        ' Masking for column i comes from getMaskedBool when saving directly, and from getMasked
        ' when adding an import row.
        If Not import Then
            If Not (Me.m_EventTestFreq.insertFrequencyMeasurement(test_id, fre, frequency_type, dbvalue, response_type_id, getMaskedBool(CShort(i)))) Then
                Common.PopupMessage(Response, "Me.m_EventTestFreq.insertFrequencyMeasurement returned false when saving the Audiogram!")
            End If
        Else
            AddFrequencyRow(newTestId, fre, getMasked(CShort(i)), frequency_type, dbvalue, response_type_id, Response_Type_desc)
        End If
    End Sub

    Private Sub SaveData()

        If Not Me.m_EventTestFreq.SaveData Then
            Common.PopupMessage(Response, "HiTrack was unable to save this audiogram.\n\n" & _
            "This usually occurs because another user modified the audiogram after HiTrack had already loaded" & _
            " it for editing.\n\n" & _
            "The audiogram view will be updated when you click OK.")
        End If
        ' These calls run whether or not the save succeeded, so the parent view always reloads.
        Common.RefreshParent(Response, "")
        Common.CloseWindow(Response)
    End Sub

    Private Sub setAllCurrentValuesForAudiogram(ByRef dsEventTestFreq As DataSet)

        Dim nosOfRows, i As Integer
        nosOfRows = dsEventTestFreq.Tables("procTestListForBaby").Rows.Count
        For i = 0 To nosOfRows - 1
            ' Only rows whose test_id equals the GUID parsed from TestDesc are replayed. New Guid
            ' throws if TestDesc is not a GUID string.
            If dsEventTestFreq.Tables("procTestListForBaby").Rows(i)("test_id").Equals(New Guid(TestDesc)) Then
                TestAndFrequency(dsEventTestFreq, i, True, True)
            End If
        Next
    End Sub

    'Determine whether audiogram has been imported by comparing session("testID") values 
    'with the test_id value
    Private Function isImported(ByVal test As String) As Boolean

        If (Session(test)).Equals(New Guid(TestDesc)) Then
            Return True
        End If
        Return False
    End Function

    Private Sub setSessionForImport()

        ' With the counter at 3, slots test_id1 and test_id2 are checked. On a match the flag
        ' becomes "Y" and the counter drops back to 2. Otherwise test_id3 receives the current
        ' test. At 1, test_id1 is set without any check.
        If Session("test_count_for_import") <> 1 Then
            For i As Integer = 1 To Session("test_count_for_import") - 1
                Dim test As String = "test_id" + i.ToString
                If isImported(test) Then
                    TestSelected.Value = "Y"
                    Session("test_count_for_import") -= 1
                    Exit Sub
                End If
            Next
        End If

        Session("test_id" & Session("test_count_for_import")) = New Guid(TestDesc)

    End Sub

    Private Sub importAudiogram()

        TestSelected.Value = "N"
        Dim baby_id As Guid = Session("baby_id")
        Dim ds As DataSet = Me.m_EventTestFreq.getFreshEventTestFreqDataSet(baby_id, "")

        ' With no selection, only the flag reset and the dataset fetch take effect.
        If Me.ddlTestDesc.SelectedItem IsNot Nothing Then
            ' Incremented once a test is selected; setSessionForImport relies on this new value.
            Session("test_count_for_import") += 1
            'Import existing setup of frequencies
            EditAudiogram(True)

            Me.setAllCurrentValuesForAudiogram(ds)
            Me.CreateDate.CalendarDate = Now
            Me.GetDatasets(True, False)

            setSessionForImport()

        End If

    End Sub

    Function GetbabyDOB() As String
        sc = CType(Session("sessionContext"), SessionContext)
        If Not sc Is Nothing Then
            ' The month, day and year are joined with slashes and no zero padding. "1/1/1900" is
            ' returned when there is no session context.
            Return sc.Baby.DOB.Month.ToString() & "/" & sc.Baby.DOB.Day.ToString() & "/" & sc.Baby.DOB.Year.ToString()
        Else
            Return "1/1/1900"

        End If
    End Function
End Class
End Namespace
