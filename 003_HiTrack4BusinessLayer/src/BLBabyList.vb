Option Strict On

''' <summary>
''' baby list page
''' access dataset babyListDataSet
''' </summary>
Public Class babyList
    Private Const tblNameBabyList As String = "procBabyListSelect"
    Dim m_conn As String
    Dim m_babyListDataSet As babyListDataSet
    Dim m_facility As babyListDataSet
    Private m_facilityListDataSet As New DataSet()

    Public Sub New(ByVal conn As String, ByVal current_user_name As String, ByVal db_timeout As Short)

        m_conn = conn
        m_babyListDataSet = New babyListDataSet(conn)
        m_babyListDataSet.SetSessionVariables(current_user_name, db_timeout)
        m_facility = New babyListDataSet(conn)
        m_facility.SetSessionVariables(current_user_name, db_timeout)

    End Sub


    Public ReadOnly Property BabyListDataSet() As babyListDataSet
        Get
            Return m_babyListDataSet
        End Get
    End Property

    Public ReadOnly Property FacilityListDataSet() As System.Data.DataSet
        Get
            Return m_facilityListDataSet
        End Get

    End Property

    ''' Description:get/paging baby detail table for get baby list
    ''' 
    ''' Parameters:
    ''' facilityID (IN)
    ''' start_date time (IN)
    ''' end_date time (IN)
    ''' whereClause (IN)
    ''' isTransferList (IN)
    ''' stateCode (IN)
    '''      the state select from front end to query
    ''' mode (IN)
    '''       can be "new" or "change"--both come from intial loading
    '''       in this sp both will return the same dataset
    ''' isSearchID  (IN)
    ''' searchID     return
    '''   the babyID select at previous facility to be searched in current facility
    ''' 
    ''' isSessionExpired (IN)
    ''' isSearchName    (IN)
    ''' searchName (IN)
    ''' pageSize
    ''' curPage        the page to show in initial load or 
    '''                  user want to show by click a page
    ''' 
    ''' The output data set contains 3 tables:
    ''' 'table 1: Baby list detail table for current page (contains all the visible columns)'
    ''' 'table 2: Page information  (contains total baby count; totalPages; current page) 
    ''' 'this table will be very helpfull in business layer, presentation layer and xml output
    ''' 'tabel 3: optional, only appear when isSearchID = 'Y'
    ''' 'search Info: contains the ID foundID to be searched 
    '''     in current page (bindings), error message when not found
    ''' 
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function getPagedBabyListDataSet(ByVal facilityID As Guid, ByVal start_date As DateTime, _
           ByVal end_date As DateTime, ByVal date_range_option As Short, ByVal whereClause As String, _
           ByVal isTransferList As String, ByVal stateCode As Guid, ByVal mode As String, _
           ByVal isSearchID As String, ByVal searchID As Guid, _
           ByVal isSessionExpired As String, ByVal isSearchName As String, _
           ByVal searchName As String, ByVal pageSize As Short, ByVal curPage As Short) As System.Data.DataSet

        'the dataset filled with current page info when done
        'The output data set contains 3 tables:
        Dim DsBabyListForCurPage As New DataSet()
        Dim foundID As Guid
        Dim strSearchError As String = String.Empty

        If mode = "new" Then
            getFacilityTable(DsBabyListForCurPage, m_conn, "procBabyAddSelectFacility")
            m_babyListDataSet.Clear()
            fillBabyListDataSet(facilityID, start_date, end_date, (date_range_option <> 0), whereClause, stateCode, isTransferList)
            If (isSearchID = "N") Then
                'fill DsBabyListForCurPage from dsBabyList(0)
                fillDsBabyListForCurPage(DsBabyListForCurPage, pageSize, curPage)
            Else
                'find the page user want to view and update curpage firstly
                Me.findCurPageOnBabyID(searchID, foundID, curPage, strSearchError, pageSize)
                'fill DsBabyListForCurPage from dsBabyList(0)
                fillDsBabyListForCurPage(DsBabyListForCurPage, pageSize, curPage)
            End If

        End If
        If mode = "change" Then
            If isSessionExpired = "Y" Then
                fillBabyListDataSet(facilityID, start_date, end_date, (date_range_option <> 0), whereClause, stateCode, isTransferList)
            End If
            If (isSearchName = "N") Then
                fillDsBabyListForCurPage(DsBabyListForCurPage, pageSize, curPage)
            Else
                'find the page user want to view and update curpage firstly
                Me.findCurPageOnBabyName(searchName, foundID, curPage, strSearchError, pageSize)
                'fill DsBabyListForCurPage from dsBabyList(0)
                fillDsBabyListForCurPage(DsBabyListForCurPage, pageSize, curPage)
            End If

        End If
        'add page information table ("pageInfo") to the dataset 
        'pass dataset by ref
        Me.addPageInfo(DsBabyListForCurPage, pageSize, curPage)
        'add search information table ("searchInfo") to the dataset 
        'pass dataset by ref
        'only if ('Y' = isSearchName) or ('Y' = isSearchID) 
        If (isSearchID = "Y") Or (isSearchName = "Y") Then
            Me.addSearchInfo(DsBabyListForCurPage, foundID, strSearchError)
        End If

        Return DsBabyListForCurPage
    End Function
    ''' <summary>
    ''' fills the baby group list returning everything
    ''' </summary>
    ''' <param name="facilityID"></param>
    ''' <param name="start_date"></param>
    ''' <param name="end_date"></param>
    ''' <param name="whereClause"></param>
    ''' <param name="stateCode"></param>
    ''' <remarks></remarks>
    Public Sub fillBabyListDataSet(ByVal facilityID As Guid, ByVal start_date As DateTime, _
            ByVal end_date As DateTime, ByVal facility_group As Boolean, ByVal whereClause As String, ByVal stateCode As Guid, _
            ByVal isTransferedOutList As String, ByVal appt_age_behind As Integer, ByVal appt_age_ahead As Integer, _
            ByVal record_filter_type As Integer, ByVal date_filter_type As Integer)


        Dim babyStateWhereClause As String = getBabyListWhereClause(stateCode)

        Dim Params As Hashtable = Common.Hash( _
        "facility_id", facilityID, _
        "facility_group", IIf(facility_group, "Y", "N"), _
        "whereClause", whereClause, _
        "babyStateWhereClause", babyStateWhereClause, _
        "transfer_list", isTransferedOutList _
            )

        ' Add dates if necessary 
        Dim emptyDate As New DateTime(1000, 1, 1)       ' procBabyListSelect requires a date in MSSQL-acceptable range

        If Not start_date.Equals(emptyDate) Then
            Params.Add("start_date", start_date)
        Else
            Params.Add("start_date", Nothing)
        End If

        If Not end_date.Equals(emptyDate) Then
            Params.Add("end_date", end_date)
        Else
            Params.Add("end_date", Nothing)
        End If

        If appt_age_ahead > -1 Then
            Params.Add("appt_days_ahead", appt_age_ahead)
        End If
        If appt_age_behind > -1 Then
            Params.Add("appt_days_behind", appt_age_behind)
        End If

        If record_filter_type > -1 Then
            Params.Add("record_filter_type", record_filter_type)
        End If

        If date_filter_type > -1 Then
            Params.Add("date_filter_type", date_filter_type)
        End If

        If Common.IsHiTrack5DB(m_conn) Then
            Params.Add("ht4", 4)
        End If

        m_babyListDataSet.Fill(Params)
    End Sub
    Private Sub fillBabyListDataSet(ByVal facilityID As Guid, ByVal start_date As DateTime, _
        ByVal end_date As DateTime, ByVal facility_group As Boolean, ByVal whereClause As String, ByVal stateCode As Guid, _
        ByVal isTransferedOutList As String)
        fillBabyListDataSet(facilityID, start_date, end_date, facility_group, whereClause, stateCode, isTransferedOutList, -1, -1, -1, -1)

    End Sub
    Public Sub fillFacilityListDataSet()

        'fill m_facilityListDataSet with baby facilities

        getFacilityTable(Me.m_facilityListDataSet, m_conn, "procBabyAddSelectFacility")

    End Sub


    'find the page information that baby on

    Private Function findCurPageOnBabyID(ByVal babyID As Guid, ByRef foundID As Guid, ByRef curPage As Short, ByRef strSearchError As String, ByVal pageSize As Short) As Short
        Dim curPageIndex As Short

        'find index of the baby in the table 
        Dim j As Integer
        Dim id As Guid
        For j = 0 To m_babyListDataSet.Tables(tblNameBabyList).Rows.Count - 1
            id = CType(m_babyListDataSet.Tables(tblNameBabyList).Rows(j).Item("id"), Guid)
            If id.Equals(babyID) Then
                Exit For
            End If
        Next
        ' j is the index in table tblNameBabyList
        'babyListTable.Rows(j).Item("ID") equals worklistBaby
        'baby Exists
        If j <> m_babyListDataSet.Tables(tblNameBabyList).Rows.Count Then
            curPageIndex = CType((j) Mod pageSize, Short)
            curPage = CType(System.Math.Round(((j) - curPageIndex) / pageSize + 1), Short)
            foundID = babyID
            strSearchError = ""
        Else
            curPage = 1
            foundID = System.Guid.Empty
            strSearchError = "The baby you are working on has been moved out of this folder! "
        End If

    End Function

    Private Sub findCurPageOnBabyName(ByVal searchName As String, ByRef foundID As Guid, ByRef curPage As Short, ByRef strSearchError As String, ByVal pageSize As Short)
        'to be searched name of baby
        Dim searchNameLowerCase As String = searchName.ToLower()

        Dim searchBabyTableIndex As Integer = 0
        Dim curPageIndex As Short


        strSearchError = ""
        'find index of the baby in the  table 
        searchBabyTableIndex = Me.findTblIndexOnBabyName(searchNameLowerCase, 0, (m_babyListDataSet.Tables(tblNameBabyList).Rows.Count - 1), strSearchError)

        curPageIndex = CType((searchBabyTableIndex) Mod pageSize, Short)
        curPage = CType(System.Math.Round(((searchBabyTableIndex) - curPageIndex) / pageSize + 1), Short)
        If strSearchError = "" Then
            foundID = CType(m_babyListDataSet.Tables(tblNameBabyList).Rows(searchBabyTableIndex).Item("id"), Guid)
        Else
            foundID = System.Guid.Empty
            strSearchError = "Can not find a baby whose last name start with " + searchName + "! The page that best matches the search name is loaded!"
        End If

    End Sub
    Private Function findTblIndexOnBabyName(ByVal searchNameLowerCase As String, ByVal startIndex As Integer, ByVal endIndex As Integer, ByRef strSearchError As String) As Integer

        Dim searchBabyIndex As Integer, curFullName As String

        If startIndex > endIndex Then
            strSearchError = "error"
            If startIndex < m_babyListDataSet.Tables(tblNameBabyList).Rows.Count Then
                searchBabyIndex = startIndex
            Else
                searchBabyIndex = m_babyListDataSet.Tables(tblNameBabyList).Rows.Count - 1
            End If
            Return searchBabyIndex
        Else
            Dim midIndex As Integer
            midIndex = CType((startIndex + endIndex) / 2, Integer)
            curFullName = CType(m_babyListDataSet.Tables(tblNameBabyList).Rows(midIndex).Item("FullName"), String)
            curFullName = curFullName.ToLower()

            'recursionly search the table
            'if found 
            If (curFullName.IndexOf(searchNameLowerCase) = 0) Then
                searchBabyIndex = midIndex
                Return searchBabyIndex
            End If
            'if not 
            If String.Compare(searchNameLowerCase, curFullName) < 0 Then
                searchBabyIndex = findTblIndexOnBabyName(searchNameLowerCase, startIndex, (midIndex - 1), strSearchError)
                Return searchBabyIndex
            ElseIf String.Compare(searchNameLowerCase, curFullName) > 0 Then
                searchBabyIndex = findTblIndexOnBabyName(searchNameLowerCase, (midIndex + 1), endIndex, strSearchError)
                Return searchBabyIndex
            End If

        End If
    End Function

    Private Sub fillDsBabyListForCurPage(ByRef DsBabyListForCurPage As DataSet, ByVal pageSize As Short, ByVal curPage As Short)
        Dim DsBabyTable As DataTable
        Dim j, endIndexCurPage As Integer


        DsBabyTable = m_babyListDataSet.Tables(tblNameBabyList).Clone()

        endIndexCurPage = m_babyListDataSet.Tables(tblNameBabyList).Rows.Count - 1
        If endIndexCurPage > (curPage * pageSize - 1) Then endIndexCurPage = CType(curPage * pageSize - 1, Short)
        For j = (curPage - 1) * pageSize To endIndexCurPage

            DsBabyTable.Rows.Add(m_babyListDataSet.Tables(tblNameBabyList).Rows(j).ItemArray)

        Next

        DsBabyListForCurPage.Tables.Add(DsBabyTable)
        DsBabyTable.TableName = tblNameBabyList

    End Sub
    Private Sub addPageInfo(ByRef DsBabyListForCurPage As DataSet, ByVal pageSize As Short, ByVal curPage As Short)

        Dim totalPages, curPageIndex As Short
        Dim totalBabyCount As Long
        Dim pageRow As DataRow
        'for the first page info table of output dataset
        DsBabyListForCurPage.Tables.Add("pageInfo")
        DsBabyListForCurPage.Tables("pageInfo").Columns.Add("totalBabyCount", GetType(Long))
        DsBabyListForCurPage.Tables("pageInfo").Columns.Add("totalPages", GetType(Short))
        DsBabyListForCurPage.Tables("pageInfo").Columns.Add("curPage", GetType(Short))


        totalBabyCount = 0 'initialla zero
        If Not m_babyListDataSet Is Nothing AndAlso Not m_babyListDataSet.Tables(tblNameBabyList) Is Nothing Then
            totalBabyCount = m_babyListDataSet.Tables(tblNameBabyList).Rows.Count

        ElseIf Not DsBabyListForCurPage.Tables(tblNameBabyList) Is Nothing Then
            totalBabyCount = DsBabyListForCurPage.Tables(tblNameBabyList).Rows.Count
        End If
        pageRow = DsBabyListForCurPage.Tables("pageInfo").NewRow()

        curPageIndex = CType(totalBabyCount Mod pageSize, Short)
        If curPageIndex = 0 Then
            totalPages = CType(System.Math.Round(CType(totalBabyCount, Double) / CType(pageSize, Double)), Short)
        Else
            totalPages = CType(System.Math.Round(((totalBabyCount) - curPageIndex) / pageSize + 1), Short)
        End If

        pageRow("totalBabyCount") = totalBabyCount
        pageRow("totalPages") = totalPages
        pageRow("curPage") = curPage

        DsBabyListForCurPage.Tables("pageInfo").Rows.Add(pageRow)

    End Sub

    Private Sub addSearchInfo(ByRef DsBabyListForCurPage As DataSet, ByVal foundID As Guid, ByVal strSearchError As String)
        Dim searchRow As DataRow

        'for the third search table of output dataset
        DsBabyListForCurPage.Tables.Add("searchInfo")
        DsBabyListForCurPage.Tables("searchInfo").Columns.Add("foundID", GetType(Guid))
        DsBabyListForCurPage.Tables("searchInfo").Columns.Add("strSearchError", GetType(String))
        searchRow = DsBabyListForCurPage.Tables("searchInfo").NewRow()
        searchRow("foundID") = foundID
        searchRow("strSearchError") = strSearchError

        DsBabyListForCurPage.Tables("searchInfo").Rows.Add(searchRow)


    End Sub

    Private Function getBabyListWhereClause(ByVal stateCode As Guid) As String

        If stateCode.Equals(System.Guid.Empty) Then
            Return ""
        End If

        Dim cmd As SqlClient.SqlCommand
        cmd = m_babyListDataSet.ExecuteNonQuery("cmdBabyStateWhereClause", Hash( _
        "stateCode", stateCode))

        Return CType(cmd.Parameters("@babyStateWhereClause").Value, String)
    End Function

    Public Sub babyDelete(ByVal baby_id As System.Guid)
        m_babyListDataSet.ExecuteNonQuery("cmdBabyDelete", Hash( _
        "baby_id", baby_id))
    End Sub

    ''' <summary>gets the list of babies due for a milestone</summary>
    ''' <param name="facilityID">facility id</param>
    ''' <param name="milestone1age">milestone 2 in months</param>
    ''' <param name="milestone2age">milestone 3 in months</param>
    ''' <param name="milestone3age">milestone 4 in months</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetMileStoneBabyList(ByVal facilityID As System.Guid, ByVal whereClause As String, ByVal stateCode As Guid, ByVal milestone1age As Short, ByVal milestone2age As Short, ByVal milestone3age As Short) As System.Data.DataSet
        Return GetMileStoneBabyList(facilityID, whereClause, stateCode, milestone1age, milestone2age, milestone3age, -1)
    End Function

    ''' <summary>gets the list of babies due for a milestone</summary>
    ''' <param name="facilityID">facility id</param>
    ''' <param name="milestone1age">milestone 2 in months</param>
    ''' <param name="milestone2age">milestone 3 in months</param>
    ''' <param name="milestone3age">milestone 4 in months</param>
    ''' <param name="OnlyMileStoneNumber">enter 1 for 2nd milestone, 2 for 3rd, 3 for 4th milestone baby list only 0 retuns all milestones</param>
    ''' <returns>a dataset containing all</returns>
    ''' <remarks></remarks>
    Public Function GetMileStoneBabyList(ByVal facilityID As System.Guid, ByVal whereClause As String, ByVal stateCode As Guid, ByVal milestone1age As Short, ByVal milestone2age As Short, ByVal milestone3age As Short, ByVal OnlyMileStoneNumber As Short) As System.Data.DataSet

        Dim ds As DataSet
        Dim Params As Hashtable = New Hashtable()

        Dim babyStateWhereClause As String = getBabyListWhereClause(stateCode)
        whereClause = whereClause & babyStateWhereClause 'apend the state filter with the where clause

        'here's the magic run the procedure
        ds = m_babyListDataSet.GetMileStoneBabyList(facilityID, whereClause, milestone1age, milestone2age, milestone3age, OnlyMileStoneNumber)
        Me.addPageInfo(ds, 32000, 0)
        Return ds
    End Function

    ''' <summary>
    '''returns the number of babies at a facility
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function BabyFacilityCount(ByVal facility_id As Guid, ByVal is_transfer_list As Boolean, Optional ByVal is_facility_group_list As Boolean = False) As Long
        Return m_babyListDataSet.BabyFacilityCount(facility_id, is_transfer_list, is_facility_group_list)
    End Function
    ''' <summary>will return the first record for an medical record's id stripping off the baby id</summary>
    ''' <param name="facility_id">facility which we are looking at</param>
    ''' <param name="medId">an int value could be a med id just an int</param>
    ''' <returns>an int value could be a med id just an int</returns>
    ''' <remarks></remarks>
    Public Function MedicalIDLookup(ByVal facility_id As System.Guid, ByVal medId As String) As String
        Dim ds As New DataSet("MedIDLookup")
        Dim myCommand As New SqlClient.SqlCommand(m_conn)
        With myCommand
            .CommandType = CommandType.StoredProcedure
            .CommandText = "procMedicalIDBabyLookup"
            With .Parameters
                .Add(New SqlClient.SqlParameter("@facility_id", SqlDbType.UniqueIdentifier)).Value = facility_id
                .Add(New SqlClient.SqlParameter("@IDNumber", SqlDbType.VarChar, 50)).Value = medId
            End With
            .Connection = New SqlClient.SqlConnection(m_conn)
            Try
                .Connection.Open()
                Dim Da As New SqlClient.SqlDataAdapter(myCommand)
                Da.Fill(ds)
            Finally
                .Connection.Close()
                .Connection.Dispose()
            End Try
        End With

        If ds.Tables(0).Rows.Count > 0 Then
            If ds.Tables(0).Columns.Contains("id") Then ds.Tables(0).Columns.Remove("id")
            Dim retVal As String = Common.GetPastableDataRow(ds.Tables(0).Rows(0), False)
            If ds.Tables(0).Rows.Count > 1 Then
                retVal = retVal & "(" & (ds.Tables(0).Rows.Count - 1).ToString & " others)"
            End If
            Return retVal

        Else
            Return String.Empty
        End If

    End Function


End Class


Public Class BabyPicture
    Dim m_conn As String
    Dim m_babyPictureDataSet As BabyPictureDataSet

    Public Sub New(ByVal conn As String)
        m_conn = conn
        m_babyPictureDataSet = New BabyPictureDataSet(conn)
    End Sub

    Public Function getBabyPicture(ByVal baby_id As System.Guid, ByVal facility_id As System.Guid) As System.Data.DataSet
        Dim Params As Hashtable
        m_babyPictureDataSet.Clear()
        'Notice that there are optional parameters for the rest of the tables,
        'thus for the dataset as a whole.
        Params = Common.Hash( _
        "baby_id", baby_id, _
        "facility_id", facility_id, _
        "babyID", baby_id, _
        "for_party_id", baby_id _
        )

        m_babyPictureDataSet.Fill(Params)

        If m_babyPictureDataSet.Tables("BabyDetail").Rows.Count = 0 Then
            Throw New HiTrack_4.BusinessLayer.Exceptions.DBNonExistantRowException("BabyDetail table is empty.")
        End If

        Return m_babyPictureDataSet
    End Function

    Public Function getCondensedPicture(ByVal baby_id As Guid, ByVal facility_id As Guid) As DataSet
        Dim cmd As New System.Data.SqlClient.SqlCommand
        With cmd
            .Connection = New SqlClient.SqlConnection(m_conn)
            .CommandType = CommandType.StoredProcedure
            .CommandText = "procBabyPictureBabyDetail"
            .Parameters.Add(New SqlClient.SqlParameter("@baby_id", SqlDbType.UniqueIdentifier, 16)).Value = baby_id
            .Parameters.Add(New SqlClient.SqlParameter("@facility_id", SqlDbType.UniqueIdentifier, 16)).Value = facility_id
        End With
        Dim da As New System.Data.SqlClient.SqlDataAdapter(cmd)
        Dim ds As New DataSet

        da.Fill(ds, "CondensedPicture")

        Return ds
    End Function

End Class
