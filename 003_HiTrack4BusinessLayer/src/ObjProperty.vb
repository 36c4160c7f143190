Imports System.Data
Imports System.Data.SqlClient

''' <summary>
''' Keeps cached property rows for one object in a PropertyDataSet, filters them by caller criteria
''' and access rights, and stages inserts, updates and deletes that are written back through
''' saveProperty or PropertyDelete.
''' </summary>
Public Class ObjProperty

#Region "Members & EventHandlers"

    Private m_conn As String
    ''' <summary>
    ''' Cache of procPropertySelect rows; getPropertyFromDB says whether the next getPropertyList
    ''' call must reload it from the database.
    ''' </summary>
    Private m_propertyDataSet1 As PropertyDataSet
    Private getPropertyFromDB As Boolean

    ''' <summary>
    ''' Separate cache for property names, loaded at most once unless getPropertyNameFromDB is set
    ''' back to True.
    ''' </summary>
    Private m_propertyNameDataSet1 As PropertyDataSet
    Private getPropertyNameFromDB As Boolean

    ''' <summary>
    ''' Access right names used to hide property rows; when Nothing or empty, no rows are hidden.
    ''' </summary>
    Private m_useraccessrights() As String

#End Region 'end Members & Eventhandlers

#Region "Constructor & Destructor"

    ''' <summary>
    ''' Both data sets get the same connection and session variables, and both flags start True so
    ''' the first read of each goes to the database.
    ''' </summary>
    Sub New(ByVal conn As String, ByVal user_name As String, ByVal timeout As Short, ByVal access_rights() As String)
        m_conn = conn
        m_propertyDataSet1 = New PropertyDataSet(conn)
        m_propertyDataSet1.SetSessionVariables(user_name, timeout)
        getPropertyFromDB = True

        m_propertyNameDataSet1 = New PropertyDataSet(conn)
        m_propertyNameDataSet1.SetSessionVariables(user_name, timeout)
        getPropertyNameFromDB = True

        m_useraccessrights = access_rights
    End Sub

#End Region 'end Constructor & Destructor

#Region "Methods"

    ''' <summary>
    ''' get Property List with a property Criteria and return them in a dataset
    ''' </summary>
    ''' <param name="obj_id"></param>
    ''' <param name="obj_type"></param>
    ''' <param name="property_criteria">
    ''' e.g.
    ''' property_criteria=" property_name='Current Location' and (convert(varchar(36),value)='4e9cd06b-e64a-43f9-80d4-9608d00dfa3a' or convert(varchar(36),value)='4e9cd06b-e64a-43f9-80d4-9608d00dfa3a')"
    ''' property_criteria=" property_name like 'Current*Location' and (convert(varchar(36),value)='4e9cd06b-e64a-43f9-80d4-9608d00dfa3a' or convert(varchar(36),value)='4e9cd06b-e64a-43f9-80d4-9608d00dfa3a')"
    ''' to filter all babies which are current at nurseries with id='4e9cd06b-e64a-43f9-80d4-9608d00dfa3a' and '4e9cd06b-e64a-43f9-80d4-9608d00dfa3a'
    ''' 
    ''' property_criteria=" property_name='Baby Room Age' and (convert(int,value)>=1 and (convert(int,value))<15)"
    ''' to filter all babies whose age is from 1 to 15
    ''' </param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function getPropertyList(ByVal obj_id As Guid, ByVal obj_type As Guid, ByVal property_criteria As String) As DataSet
        ' Reloading happens only when the flag is set; otherwise the rows already cached are
        ' filtered and returned, even if obj_id or obj_type differ from the previous call.
        If getPropertyFromDB Then
            With (m_propertyDataSet1)
                Dim hash As Hashtable = Common.Hash( _
                                                        "obj_id", obj_id, _
                                                        "obj_type", obj_type)
                ' user_id is sent only when the public UserID field has been set to a non-empty
                ' Guid.
                If Not UserID.Equals(Guid.Empty) Then
                    hash.Add("user_id", UserID)
                End If
                ' Clearing before Fill stops rows from an earlier load from mixing with the new
                ' ones.
                .Clear()
                .Fill(hash, "procPropertySelect")
                getPropertyFromDB = False
            End With
        End If

        If property_criteria <> "" Then
            ' Rows not matching the criteria are deleted from the cached table itself, so the
            ' cache no longer holds the full list.
            FilterOnlyRowsForCriteria(m_propertyDataSet1.Tables("procPropertySelect"), property_criteria)
            ' Because filtering removed rows from the cache, the flag is set so the next call
            ' reloads the full list from the database.
            getPropertyFromDB = True
        End If

        ' Access filtering applies only when rights were supplied; with no rights array, every row
        ' is kept.
        If Not m_useraccessrights Is Nothing AndAlso m_useraccessrights.Length > 0 Then
            If Not AccessRightsContains("Intervention") Then
                ' Users without the "Intervention" right lose every row named 'Early
                ' Intervention'.
                RemoveRowsForCriteria(m_propertyDataSet1.Tables("procPropertySelect"), " property_name='Early Intervention' ")
            End If


            If Not AccessRightsContains("Screening") Then
                ' Users without the "Screening" right lose every row named 'Test'.
                RemoveRowsForCriteria(m_propertyDataSet1.Tables("procPropertySelect"), " property_name='Test' ")
            End If
        End If

        Return m_propertyDataSet1
    End Function
    Private Function AccessRightsContains(ByVal ARName As String) As Boolean
        If Not m_useraccessrights Is Nothing AndAlso m_useraccessrights.Length > 0 Then
            ' Both sides are upper-cased, so "screening" in the rights array matches "Screening";
            ' Nothing entries are skipped.
            ARName = ARName.ToUpper
            Dim ARValue As String = ""
            For Each ARValue In m_useraccessrights
                If Not ARValue Is Nothing AndAlso ARValue.ToUpper = ARName Then
                    Return True
                End If
            Next
        End If
        Return False
    End Function
    ''' <param name="dt">return from procPropertySelect</param>
    ''' <param name="criteria">"property_name='Baby ID'"</param>
    ''' <remarks></remarks>
    Private Sub FilterOnlyRowsForCriteria(ByRef dt As DataTable, ByVal criteria As String)
        ' The criteria are wrapped in not(...), so the rows selected are the ones to drop and the
        ' matching rows stay; for example "property_name='Baby ID'" keeps only Baby ID rows.
        Dim rows As DataRow() = dt.Select("not (" + criteria + ")", "", DataViewRowState.CurrentRows)
        For idx As Integer = 0 To rows.Length - 1
            ' Rows are removed from the array captured by Select rather than while enumerating
            ' dt.Rows, so the collection is not changed mid-loop.
            dt.Rows.Remove(rows(idx))
        Next
    End Sub

    Private Sub RemoveRowsForCriteria(ByRef dt As DataTable, ByVal criteria As String)
        ' The opposite of FilterOnlyRowsForCriteria: rows matching the criteria are the ones
        ' removed.
        Dim rows As DataRow() = dt.Select("(" + criteria + ")", "", DataViewRowState.CurrentRows)
        For idx As Integer = 0 To rows.Length - 1
            dt.Rows.Remove(rows(idx))
        Next
    End Sub

    Public Function getPropertyList(ByVal obj_id As Guid, ByVal obj_type As Guid) As DataSet
        ' An empty criteria string skips the criteria filter, so only the access right filtering
        ' applies.
        Return getPropertyList(obj_id, obj_type, "")
    End Function

    Public Function getPropertyName(ByVal obj_type_code As Guid) As DataSet
        ' Unlike getPropertyList there is no Clear, and Reset does not touch this flag, so after
        ' the first load the same names are returned whatever obj_type_code is passed.
        If getPropertyNameFromDB Then
            With (m_propertyNameDataSet1)
                Dim hash As New Hashtable
                hash.Add("obj_type_code", obj_type_code)
                .Fill(hash, "procObjectPropertyNameSelect")
                getPropertyNameFromDB = False
            End With
        End If
        Return m_propertyNameDataSet1
    End Function

    Friend Function PropertyInsert(ByVal id As Guid, _
                                    ByVal obj_id As Guid, _
                                    ByVal for_party_id As Guid, _
                                    ByVal obj_type As Guid, _
                                    ByVal property_name As String, _
                                    ByVal value As String, _
                                    ByVal change_nbr As Short, _
                                    ByVal change_user_id As String) As DataSet

        Dim ht As New Hashtable
        ht.Add("id", id)
        ht.Add("obj_id", obj_id)
        ht.Add("obj_type", obj_type)
        ht.Add("property_name", property_name)
        ht.Add("value", value)
        ht.Add("change_nbr", change_nbr)
        ht.Add("change_user_id", change_user_id)
        ' for_party_id is left out of the row when it is Guid.Empty.
        If Not for_party_id.Equals(Guid.Empty) Then ht.Add("for_party_id", for_party_id)

        ' The row is only added to the cached table; nothing reaches the database until
        ' saveProperty is called.
        m_propertyDataSet1.AddRow("procPropertySelect", ht)
        Return m_propertyDataSet1
    End Function

    Private Function PropertyUpdate(ByVal id As Guid, _
                                    ByVal property_name As String, _
                                    ByVal value As String, _
                                    ByVal change_nbr As Short, _
                                    ByVal change_user_id As String, _
                                    ByVal obj_id As Guid) As DataSet

        ' Only the fields listed here are changed on the cached row with this id; the change is
        ' written by a later saveProperty.
        m_propertyDataSet1.ModifyRow( _
                                        id, _
                                        "procPropertySelect", _
                                        Common.Hash( _
                                                        "property_name", property_name, _
                                                        "value", value, _
                                                        "change_nbr", change_nbr, _
                                                        "change_user_id", change_user_id, _
                                                        "obj_id", obj_id))
        Return m_propertyDataSet1
    End Function

    Private Function PropertyDelete(ByVal id As Guid) As DataSet
        ' Unlike insert and update, delete is written to the database immediately, so any other
        ' pending changes in the table are sent as well.
        m_propertyDataSet1.DeleteRow(id, "procPropertySelect")
        m_propertyDataSet1.Update(New String() {"procPropertySelect"})
        Return m_propertyDataSet1
    End Function

    Public Sub Reset()
        ' Empties the cache and forces the next getPropertyList call to reload.
        m_propertyDataSet1.Clear()
        getPropertyFromDB = True
    End Sub

    Public Sub saveProperty()
        Try
            ' Sends every pending insert, update and delete in the cached table in one call.
            m_propertyDataSet1.Update(New String() {"procPropertySelect"})

        Catch ex As HiTrack_4.BusinessLayer.Exceptions.DBConcurrencyException
            ' Catch clauses are tried in order, and each known exception type is rethrown with a
            ' message about properties; any other exception type passes out unchanged.
            Throw New HiTrack_4.BusinessLayer.Exceptions.DBConcurrencyException(ex.ErrorsAsMessage)

        Catch ex As System.Data.DBConcurrencyException
            Throw New System.Data.DBConcurrencyException("Database concurrency error occured when you worked with property!" & vbCr & ex.ToString())

        Catch ex As HiTrack_4.BusinessLayer.Exceptions.DBNonExistantRowException
            Throw New HiTrack_4.BusinessLayer.Exceptions.DBNonExistantRowException("The property you want to delete is not existing! Somebody just deleted it!")

        Catch ex As HiTrack_4.BusinessLayer.Exceptions.SQLException
            Throw New HiTrack_4.BusinessLayer.Exceptions.SQLException("SQL exception occured when you worked with property!" & vbCr & ex.Message)

        Catch exp As HiTrack_4.BusinessLayer.Exceptions.HiTrackException
            Throw New HiTrack_4.BusinessLayer.Exceptions.HiTrackException("HiTrack exception occured when you worked with property!" & vbCr & exp.Message)

        End Try

    End Sub

#End Region 'end Methods

#Region "Methods that provide the same function as before the BLL"
    ''' <summary>
    ''' Get next guid id for the property table
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetNextGuid() As Guid
        ' Generates the key from the connection string stored in the constructor.
        Return BaseDataSet.GetNextGuid(m_conn)
    End Function

#End Region

#Region "Variables"

    ''' <summary>
    ''' When left as Guid.Empty, procPropertySelect is called without a user_id parameter.
    ''' </summary>
    Public UserID As Guid


#End Region
End Class
