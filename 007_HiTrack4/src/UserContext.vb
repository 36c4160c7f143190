' Keeps the logged-in user's name, Id and four collections: groups, facilities, sites and access
' rights. The Set and load methods clear a collection and refill it from the first table of a
' DataSet, reading fixed column names. The permission checks then look for fixed descriptions in
' AccessRights. LoadAccessRights must run after Id is set, and SessionContext.RemoveFacility calls
' RemoveFacility here to drop a facility.
Imports HiTrack_4.BusinessLayer.Context
Public Class UserContext

    Private m_strName As String
    Private m_gidUserId As Guid
    Private m_Groups As GroupCollection
    Private m_AccessRights As AccessRightCollection
    Private m_Facilities As FacilityCollection
    Private m_Sites As SiteCollection

    ''' <summary>
    ''' Creates all four collections empty, so the Set methods can call Clear on them straight away.
    ''' </summary>
    Public Sub New()
        m_AccessRights = New AccessRightCollection
        m_Groups = New GroupCollection
        m_Facilities = New FacilityCollection
        m_Sites = New SiteCollection
    End Sub

    ''' <summary>
    ''' An empty access-right collection is created here. AccessRights starts empty on instances built this
    ''' way.
    ''' </summary>
    Public Sub New(ByVal user_name As String, ByVal user_id As Guid, ByVal groups As GroupCollection, ByVal facilities As FacilityCollection, ByVal sites As SiteCollection)
        m_AccessRights = New AccessRightCollection
        m_strName = user_name
        m_gidUserId = user_id
        ' Stored as passed; SetFacilities and SetGroups call Clear on these, so they must not be
        ' Nothing.
        m_Groups = groups
        m_Facilities = facilities
        m_Sites = sites
    End Sub

    Public Property Name() As String
        Get
            Return m_strName
        End Get

        Set(ByVal Value As String)
            m_strName = Value
        End Set

    End Property

    Public Property Id() As Guid
        Get
            Return m_gidUserId
        End Get

        Set(ByVal Value As Guid)
            m_gidUserId = Value
        End Set

    End Property

    Public ReadOnly Property Groups() As GroupCollection

        Get
            Return m_Groups
        End Get

    End Property

    Public ReadOnly Property Facilities() As FacilityCollection

        Get
            Return m_Facilities
        End Get

    End Property
    Public ReadOnly Property Sites() As SiteCollection

        Get
            Return m_Sites
        End Get

    End Property
    Public ReadOnly Property AccessRights() As AccessRightCollection

        Get
            Return m_AccessRights
        End Get

    End Property
    ''' <summary>
    ''' Replaces the list with one FacilityContext per row of the first table, taking Id from
    ''' related_party_id and Name from related_party_name; an empty table leaves no facilities.
    ''' </summary>
    Public Sub SetFacilities(ByRef facilities As DataSet)

        m_Facilities.Clear()
        Dim facility As FacilityContext
        For Each facility_rw As DataRow In facilities.Tables(0).Rows
            facility = New FacilityContext
            facility.Id = facility_rw.Item("related_party_id")
            facility.Name = facility_rw.Item("related_party_name")
            m_Facilities.Add(facility)
            facility = Nothing
        Next
    End Sub

    ''' <summary>
    ''' Same pattern as SetFacilities, but each row becomes a Group built from the facility_id and
    ''' facility_name columns.
    ''' </summary>
    Public Sub SetGroups(ByRef groups As DataSet)
        ' NOTE 'GROUPS ARE FACILITIES. So, for now, mimic "facilities" data.

        m_Groups.Clear()
        Dim group As Group
        For Each group_rw As DataRow In groups.Tables(0).Rows
            group = New Group
            group.Id = group_rw.Item("facility_id")
            group.Name = group_rw.Item("facility_name")
            m_Groups.Add(group)
            group = Nothing
        Next
    End Sub
    ''' <summary>
    ''' Queries with the current m_gidUserId, so Id must be set first.
    ''' </summary>
    Public Sub LoadAccessRights(ByRef Login As BusinessLayer.Login)
        Dim accessrightsDS As DataSet = Login.GetUserAccessRights(m_gidUserId)
        setAccessRights(accessrightsDS)
    End Sub
    Public Sub setAccessRights(ByRef rights As DataSet)
        setAccessRights(rights.Tables(0))
    End Sub
    ''' <summary>
    ''' Clears the rights before refilling, so each call replaces them; the DataSet overload reads
    ''' only its first table.
    ''' </summary>
    Public Sub setAccessRights(ByVal rights As DataTable)
        m_AccessRights.Clear()
        Dim accessRight As AccessRight
        For Each rights_rw As DataRow In rights.Rows
            accessRight = New AccessRight
            accessRight.Id = rights_rw.Item("id")
            accessRight.Name = rights_rw.Item("description")
            m_AccessRights.Add(accessRight)
            accessRight = Nothing
        Next
    End Sub
    ''' <summary>
    ''' Returns whatever AccessRights.Contains reports for the fixed text. The other two checks
    ''' differ only in their text, and all three reflect the rights last loaded.
    ''' </summary>
    Public Function AllowUserToAddRecords() As Boolean
        Dim OpDescr As String = "Add New Records"
        If AccessRights.Contains(OpDescr) Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function AllowUserToEditRecords() As Boolean
        Dim OpDescr As String = "Edit Existing Records"
        If AccessRights.Contains(OpDescr) Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function AllowUserToViewReports() As Boolean
        Dim OpDescr As String = "Reports"
        If AccessRights.Contains(OpDescr) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Stops after the first matching Id, because Remove shifts later items while the loop bound
    ''' was fixed at the start. No match leaves the list unchanged. The Short counter assumes fewer
    ''' than 32768 facilities.
    ''' </summary>
    Friend Sub RemoveFacility(ByVal facility_id As Guid)
        Dim i As Short = 0

        For i = 0 To m_Facilities.Count - 1
            If m_Facilities(i).Id.Equals(facility_id) Then
                m_Facilities.Remove(i)
                Exit For
            End If
        Next

    End Sub
End Class
