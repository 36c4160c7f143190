''' <summary>
''' Enrollment data set. Besides Fill and Update, it runs named commands for new ids, deletion and
''' eligibility.
''' </summary>
Public Class EnrollmentDataSet
    Inherits DataAccess.DsEnrollment

    Private m_DacE As DataAccess.DacEnrollment

    Public Overloads Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        m_DacE.Fill(DirectCast(Me, DataSet), Params, TableNames)
    End Sub
    Public Overloads Sub Update(ByVal ParamArray TableNames() As String)
        m_DacE.Update(DirectCast(Me, DataSet), TableNames)
    End Sub
    Public Sub New(ByVal ConnectionString As String)
        m_DacE = New DataAccess.DacEnrollment(ConnectionString)
    End Sub

    Public Overloads Function GetNewID() As Guid
        'This is to add a blank row for updating
        Dim OneOfThem As SqlClient.SqlCommand = m_DacE.ExecuteNonQuery("cmdGetNextGuid", Nothing)
        If OneOfThem.Parameters("@NextID").Value.Equals(DBNull.Value) Then
            Return System.Guid.Empty
        Else
            Return CType(OneOfThem.Parameters("@NextID").Value, Guid)
        End If
    End Function
    ''' <summary>
    ''' Deletes the row in the database through cmdDeleteE. Rows already loaded in this data set are
    ''' not removed.
    ''' </summary>
    Public Overloads Sub DeleteRowEx(ByVal RowID As Guid)
        Dim OneOfThem As SqlClient.SqlCommand
        Dim parms As New Hashtable
        parms.Add("id", RowID)
        OneOfThem = m_DacE.ExecuteNonQuery("cmdDeleteE", parms)
    End Sub
    Public Sub MarkBabyEligibility(ByVal baby_id As Guid, ByVal eligible As Boolean, ByVal set_as_unknown As Boolean)
        'called when a baby is created.  Enrollment objects are created to determine 
        'the baby's eligibility for follow up.
        m_DacE.MarkBabyEligibility(baby_id, eligible, set_as_unknown)
    End Sub
    ''' <summary>
    ''' True only when the scalar is DBNull. A Nothing result returns False, so no value at all is
    ''' not reported as unknown.
    ''' </summary>
    Public Function EligibilityUnknown(ByVal baby_id As Guid) As Boolean
        Dim parms As Hashtable
        parms = New Hashtable
        parms.Add("baby_id", baby_id)
        Dim o As Object = m_DacE.ExecuteScalar("cmdCheckEligibilty", parms)
        If Not o Is Nothing AndAlso o.Equals(DBNull.Value) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' True only when the value's text is exactly "E". Nothing, DBNull or any other value gives
    ''' False.
    ''' </summary>
    Public Function MarkedAsEligible(ByVal baby_id As Guid) As Boolean
        Dim parms As Hashtable
        parms = New Hashtable
        parms.Add("baby_id", baby_id)
        Dim o As Object = m_DacE.ExecuteScalar("cmdCheckEligibilty", parms)
        If o Is Nothing OrElse o.Equals(DBNull.Value) Then
            Return False
        Else
            If o.ToString() = "E" Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    Public Sub SetSessionVariables(ByVal current_user_name As String, ByVal database_timeout As Short)
        m_DacE.SetSessionVariables(current_user_name, database_timeout)
    End Sub

End Class
