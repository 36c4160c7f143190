#Region "Option"
Option Strict Off
Option Explicit On
#End Region

''' <summary>
''' One baby's amplification (hearing aid) records, read and saved through AmplificationDataSet
''' and its procedures. Blank dates arrive as 1/1/1900 and blank codes as Guid.Empty; both are
''' stored as null.
''' </summary>
Public Class Amplification

    Private m_ConnectionString As String
    Private mds As AmplificationDataSet

    Public Sub New(ByVal conn As String, ByVal user_name As String, ByVal timeout As Short)
        m_ConnectionString = conn
        mds = New AmplificationDataSet(conn)
        mds.SetSessionVariables(user_name, timeout)
    End Sub

    ''' <summary>
    ''' Loads the baby's records into the shared set, in a table named "Amplification".
    ''' </summary>
    Public Function get_AmplificationRecords(ByVal baby_id As Guid) As DataSet
        mds.Clear()
        mds.Fill(Hash("babyID", baby_id), "Amplification")
        Return mds
    End Function

    ''' <summary>
    ''' Position of the record in the baby's rows, as get_AmplificationRecords loads them; -1 when
    ''' the baby has no record with that id.
    ''' </summary>
    Public Function get_Amplification(ByVal baby_id As Guid, ByVal id As Guid) As Int32
        Dim rows As DataRowCollection = get_AmplificationRecords(baby_id).Tables("Amplification").Rows
        For i As Int32 = 0 To rows.Count - 1
            If rows(i)("id").Equals(id) Then Return i
        Next
        Return -1
    End Function

    Public Sub CreateAmplification(ByVal baby_id As Guid, ByVal ear As String, ByVal style As Guid, ByVal type As Guid, _
            ByVal date_fitted As DateTime, ByVal discontinued_date As DateTime, ByVal manufacturer As String, _
            ByVal model_number As String, ByVal serial_number As String, ByVal warranty_date As DateTime, _
            ByVal date_of_purchase As DateTime, ByVal fitter_id As Guid, ByVal processing_type As Guid)
        mds.Clear()
        Dim row As DataRow = mds.Tables("Amplification").NewRow
        row("id") = BaseDataSet.GetNextGuid(m_ConnectionString)
        row("baby_id") = baby_id
        SetValues(row, ear, style, type, date_fitted, discontinued_date, manufacturer, model_number, serial_number, warranty_date, date_of_purchase, fitter_id, processing_type)
        mds.Tables("Amplification").Rows.Add(row)
        mds.Update("Amplification")
    End Sub

    ''' <summary>
    ''' Throws EditAmplificationException when the baby has no record with that id.
    ''' </summary>
    Public Sub EditAmplification(ByVal id As Guid, ByVal baby_id As Guid, ByVal ear As String, ByVal style As Guid, ByVal type As Guid, _
            ByVal date_fitted As DateTime, ByVal discontinued_date As DateTime, ByVal manufacturer As String, _
            ByVal model_number As String, ByVal serial_number As String, ByVal warranty_date As DateTime, _
            ByVal date_of_purchase As DateTime, ByVal fitter_id As Guid, ByVal processing_type As Guid)
        Dim i As Int32 = get_Amplification(baby_id, id)
        If i < 0 Then Throw New Exceptions.EditAmplificationException()
        Dim row As DataRow = mds.Tables("Amplification").Rows(i)
        SetValues(row, ear, style, type, date_fitted, discontinued_date, manufacturer, model_number, serial_number, warranty_date, date_of_purchase, fitter_id, processing_type)
        mds.Update("Amplification")
    End Sub

    Private Sub SetValues(ByVal row As DataRow, ByVal ear As String, ByVal style As Guid, ByVal type As Guid, _
            ByVal date_fitted As DateTime, ByVal discontinued_date As DateTime, ByVal manufacturer As String, _
            ByVal model_number As String, ByVal serial_number As String, ByVal warranty_date As DateTime, _
            ByVal date_of_purchase As DateTime, ByVal fitter_id As Guid, ByVal processing_type As Guid)
        row("ear") = ear
        row("style") = CodeOrNull(style)
        row("type") = CodeOrNull(type)
        row("processing_type") = CodeOrNull(processing_type)
        row("fitter_id") = CodeOrNull(fitter_id)
        row("date_fitted") = DateOrNull(date_fitted)
        row("discontinued_date") = DateOrNull(discontinued_date)
        row("warranty_date") = DateOrNull(warranty_date)
        row("date_of_purchase") = DateOrNull(date_of_purchase)
        row("manufacturer") = manufacturer
        row("model_number") = model_number
        row("serial_number") = serial_number
    End Sub

    Private Function CodeOrNull(ByVal code As Guid) As Object
        If code.Equals(Guid.Empty) Then Return DBNull.Value
        Return code
    End Function

    Private Function DateOrNull(ByVal d As DateTime) As Object
        If d.Date = DATE_NULL Then Return DBNull.Value
        Return d
    End Function

End Class
