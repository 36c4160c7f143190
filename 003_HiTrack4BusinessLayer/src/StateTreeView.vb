''' <summary>
''' A basic business object for holding all the state definitions. This is the supplier for any UI technology.
''' </summary>
Public Class StateTreeView

	Private m_conn As String
	Private m_StateTreeViewDataSet As StateTreeViewDataSet

	Public Sub New(ByVal conn As String)
		Me.m_conn = conn
		Me.m_StateTreeViewDataSet = New StateTreeViewDataSet(conn)
	End Sub

	Public Function getTreeViewDataSet(ByVal g_or_f_id As System.Guid, ByVal count_start_date As Date, ByVal count_end_date As Date, ByVal include_counts As Boolean) As DataSet

		'Note that the dataset may have previously been filled with count values other than what
		' may be being requested here.
		m_StateTreeViewDataSet.Clear()


		Dim htParms As Hashtable = Common.Hash("g_or_f_id", g_or_f_id, "count_start_date", count_start_date, "count_end_date", count_end_date)

		If include_counts Then
			htParms.Add("include_counts", 1)
		Else
			htParms.Add("include_counts", 0)
		End If

		m_StateTreeViewDataSet.Fill(htParms, "procStateSelect")

		' Every call refills and returns this same member dataset, so a reference kept from an
		' earlier call is cleared by the next one.
		Return m_StateTreeViewDataSet

	End Function

	Public Sub ClearCountsOfCachedStateTreeDataSet(ByRef ds As DataSet)

		Dim dt As DataTable = ds.Tables("procStateSelect")

		If Not dt Is Nothing Then

			If dt.Rows.Count > 0 Then

				Dim row As DataRow

				For Each row In dt.Rows
					If Not row.IsNull("BabyCount") Then
						' Only rows that already hold a count are reset. A null BabyCount stays
						' null, so -1 tells a cleared count apart from a row that never had one.
						row("BabyCount") = -1
					End If
				Next

			End If
		End If

	End Sub

End Class
