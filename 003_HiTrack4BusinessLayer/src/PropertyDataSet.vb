Imports HiTrack_4.BusinessLayer.DataAccess
Imports System.Data.SqlClient

''' <summary>
''' Forwards every call to one DacProperty, except that Update first strips certain rows from
''' procPropertySelect.
''' </summary>
Public Class PropertyDataSet
    Inherits DsProperty

    Private m_DacProperty As DacProperty

    Public Sub New(ByVal ConnectionString As String)
        m_DacProperty = New DacProperty(ConnectionString)

    End Sub

    Public Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)

        m_DacProperty.Fill(Me, Params, TableNames)

    End Sub 'Fill

    ''' <summary>
    ''' Rows with four obj_type values are removed from procPropertySelect before saving.
    ''' Rows.Remove detaches them entirely, so the DacProperty update sends nothing for them, and
    ''' they are also gone from the in-memory table afterwards.
    ''' </summary>
    Public Sub Update(ByVal ParamArray TableNames() As String)

        RemoveTrackingHistoryNotes()
        RemoveTransferNotes()
        RemoveRecommededActionNotes()
        RemoveEnrollmentNotes()


        m_DacProperty.Update(Me, TableNames)

    End Sub 'Update

    Public Sub SetSessionVariables(ByVal current_user_name As String, ByVal database_timeout As Int16)
        m_DacProperty.SetSessionVariables(current_user_name, database_timeout)
    End Sub

    Public Function ExecuteNonQuery(ByVal CommandName As String, ByVal Params As Hashtable) As SqlCommand
        Return m_DacProperty.ExecuteNonQuery(CommandName, Params)
    End Function
    Public Property ConnectionString() As String
        Get
            Return m_DacProperty.ConnectionString
        End Get
        Set(ByVal Value As String)
            m_DacProperty.ConnectionString = Value
        End Set
    End Property
    '-- filters out note rows
    Private Function RemoveTrackingHistoryNotes() As DataRow()

        Return RemoveRowsByObjectType("12121212-FA1C-4398-9230-045D3CE5961A")
    End Function
    '-- filters out note rows
    Private Function RemoveTransferNotes() As DataRow()

        Return RemoveRowsByObjectType("12121212-FA1C-4398-9230-045D3CE59610")
    End Function
    Private Function RemoveRecommededActionNotes() As DataRow()

        Return RemoveRowsByObjectType("12121212-FA1C-4398-9230-045D3CE59608")
    End Function

    Private Function RemoveEnrollmentNotes() As DataRow()

        Return RemoveRowsByObjectType("12121212-FA1C-4398-9230-045D3CE59615")
    End Function

    ''' <summary>
    ''' Selects rows whose obj_type equals the given text, copies them into a new array, removes
    ''' each one from the table, and returns the copy. With no match, rows has length 0, remove is
    ''' declared with upper bound -1 (an empty array), and the loop does not run.
    ''' </summary>
    Private Function RemoveRowsByObjectType(ByVal str_object_type_guid As String) As DataRow()
        Dim rows() As DataRow = Tables("procPropertySelect").Select("obj_type='" & str_object_type_guid & "'")
        Dim remove(rows.Length - 1) As DataRow
        System.Array.Copy(rows, remove, rows.Length)

        Dim i As Int16
        For i = 0 To rows.Length - 1
            Tables("procPropertySelect").Rows.Remove(rows(i))
        Next

        Return remove
    End Function

    '-- hiPropertyInsertForBabiesInBasket
    Public Function PropertyInsertForBabiesInBasket(ByVal ht_user_id As Guid, ByVal property_name As String, ByVal value As String, ByVal change_user_id As String, ByVal Optional_obj_property_name_code As Guid) As Int32
        ' Returns the data access object's Int32 result unchanged.
        Return m_DacProperty.PropertyInsertForBabiesInBasket(ht_user_id, property_name, value, change_user_id, Optional_obj_property_name_code)
    End Function
End Class
