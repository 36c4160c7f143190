Imports HiTrack_4.BusinessLayer.DataAccess
Imports System.Data.SqlClient
''' <summary>
''' Typed dataset whose fills, saves and named commands all go through the single DacMostCResults
''' made in the constructor. GenerateNiceMCRs and SelectedFirstDispositions instead open their own
''' SqlConnection from its ConnectString to run text queries.
''' </summary>
Public Class MostCResutDataSet
    Inherits DsMCRs

    Private m_DacMCRs As DacMostCResults
    Public Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        m_DacMCRs.Fill(Me, Params, TableNames)
    End Sub 'Fill

    Public Sub Update(ByVal ParamArray TableNames() As String)

        m_DacMCRs.Update(Me, TableNames)

    End Sub 'Update

    Public Sub New(ByVal ConnectionString As String)
        m_DacMCRs = New DacMostCResults(ConnectionString)
        ' Constraint checking is off for the whole dataset, so rows that break the keys or
        ' relations of the typed schema are accepted rather than throwing.
        Me.EnforceConstraints = False

    End Sub
    Public Sub SetSessionVariables(ByVal current_user_name As String, ByVal database_timeout As Int16)
        m_DacMCRs.SetSessionVariables(current_user_name, database_timeout)
    End Sub


    Friend Function GetNewID() As System.Guid
        Dim cmd As SqlCommand
        cmd = m_DacMCRs.ExecuteNonQuery("cmdGetNextGuid", Nothing)
        If Not cmd.Parameters("@NextID").Value.Equals(DBNull.Value) Then
            Return CType(cmd.Parameters("@NextID").Value, System.Guid)
        Else
            Return System.Guid.Empty
        End If
    End Function
    ''' <summary>
    ''' Returns False instead of throwing. The message is appended only when the caller passes a
    ''' non-Nothing string, so pass String.Empty, not the default, to collect it.
    ''' </summary>
    Friend Function RemoveMCR(ByVal gidMcr As Guid, Optional ByRef strErrorMsg As String = Nothing) As Boolean
        Try
            m_DacMCRs.ExecuteNonQuery("procMCRRemoveForBaby", Common.Hash("id", gidMcr))
        Catch Ex As Exception
            If Not strErrorMsg Is Nothing Then strErrorMsg += Ex.Message
            Return False
        End Try
        Return True
    End Function

    Friend Function GetProtocolUsedForBaby(ByVal gidBabyID As System.Guid) As System.Guid
        Dim cmd As SqlCommand, hshParams As New Hashtable
        hshParams.Add("baby_id", gidBabyID)
        cmd = m_DacMCRs.ExecuteNonQuery("cmdSelectProtocolForBaby", hshParams)
        If Not cmd.Parameters("@protocol_id").Value.Equals(DBNull.Value) Then
            Return CType(cmd.Parameters("@protocol_id").Value, System.Guid)
        Else
            Return System.Guid.Empty
        End If
    End Function

    ''' <summary>
    ''' Reloads NiceMCRs from vwBabyMCRs with an optional extra filter, and returns False on any
    ''' exception.
    ''' </summary>
    Friend Function GenerateNiceMCRs(ByVal strSQLBabyCriteria As String) As Boolean
        Try
            Dim cmd As SqlCommand = New SqlCommand
            Dim da As SqlDataAdapter = New SqlDataAdapter
            Dim scon As SqlConnection
            strSQLBabyCriteria = Trim(strSQLBabyCriteria)
            ' "where 1 = 1" lets the filter always start with AND. For example, "x = 1" gives "...
            ' where 1 = 1  AND x = 1", and a blank filter adds nothing.
            If strSQLBabyCriteria <> "" Then
                strSQLBabyCriteria = " AND " & strSQLBabyCriteria
            End If

            scon = New SqlConnection
            scon.ConnectionString = m_DacMCRs.ConnectString
            scon.Open()

            cmd.Connection = scon
            cmd.CommandType = CommandType.Text

            cmd.CommandText = "select * from vwBabyMCRs where 1 = 1 " & strSQLBabyCriteria
            da.SelectCommand = cmd
            da.SelectCommand.Connection = scon
            ' The adapter's Fill opens a closed connection itself and closes it again afterwards,
            ' so the query still runs after this close.
            scon.Close()
            scon = Nothing

            ' Clearing first makes the fill replace rows instead of appending to them. If the
            ' table does not exist yet, Fill creates it.
            If Not Tables("NiceMCRs") Is Nothing Then Tables("NiceMCRs").Rows.Clear()

            da.Fill(Me, "NiceMCRs")
        Catch Ex As Exception
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Nothing is caught here, so command failures surface as exceptions, and the result is always
    ''' True.
    ''' </summary>
    Friend Function UpdateBabyComputedMCRs(ByVal htBabyIDAndParamValues As Hashtable) As Boolean
        m_DacMCRs.ExecuteNonQuery("UpdateBabyComputedMCRs", htBabyIDAndParamValues)

        Return True
    End Function

    Friend Function UpdateBabyComputedContacts(ByVal htBabyIDAndParamValues As Hashtable) As Boolean
        m_DacMCRs.ExecuteNonQuery("UpdateBabyComputedContacts", htBabyIDAndParamValues)

        Return True
    End Function

    ''' <summary>
    ''' The three IDs are ByRef and passed straight through, so the values the data access object
    ''' writes reach the caller.
    ''' </summary>
    Friend Function MostRecentHearingDisposition(ByVal baby_id As Guid, ByRef hd_left_id As Guid, ByRef hd_right_id As Guid, ByRef hd_sf_id As Guid) As Boolean
        Return m_DacMCRs.MostRecentHearingDisposition(baby_id, hd_left_id, hd_right_id, hd_sf_id)
    End Function
    ''' <summary>
    ''' Calls funcInitialDispositionEarID once per ear, 'L' then 'R'. The flag argument is "1" when
    ''' default_to_only_confirmed_entries is False and "0" when it is True. A NULL result becomes
    ''' Guid.Empty.
    ''' </summary>
    Friend Function SelectedFirstDispositions(ByVal baby_id As Guid, ByVal default_to_only_confirmed_entries As Boolean, ByRef FirstRight As System.Guid, ByRef FirstLeft As System.Guid) As Boolean
        Dim only_confirmed_ear_results As String
        Dim stmt As Object
        Dim cmd As SqlCommand
        cmd = New SqlCommand
        only_confirmed_ear_results = "1"

        Dim objLeft As Object
        Dim objRight As Object

        Dim success As Boolean

        If default_to_only_confirmed_entries Then only_confirmed_ear_results = "0"

        stmt = "select dbo.funcInitialDispositionEarID('" & baby_id.ToString & "','" & only_confirmed_ear_results & "',"

        success = False

        Dim conn As SqlConnection = New SqlConnection
        conn.ConnectionString = m_DacMCRs.ConnectString
        conn.Open()
        Try
        cmd.Connection = conn
        cmd.CommandType = CommandType.Text
        cmd.CommandText = stmt & "'L')"

        objLeft = cmd.ExecuteScalar

        objRight = Nothing

        If objLeft.Equals(DBNull.Value) Then
            FirstLeft = Guid.Empty
            success = False
        Else
            FirstLeft = CType(objLeft, Guid)
            success = True
        End If
        cmd.CommandText = stmt & "'R')"

        objRight = cmd.ExecuteScalar

        Finally
            ' Closes the connection even if a query throws; the exception still propagates.
            conn.Close()
        End Try

        conn = Nothing

        ' success is overwritten here, so the result reflects only the right ear. For example, a
        ' left ID found with a right NULL gives FirstLeft set, FirstRight Empty and a result of
        ' False.
        If objRight.Equals(DBNull.Value) Then
            FirstRight = Guid.Empty
            success = False
        Else
            FirstRight = CType(objRight, Guid)
            success = True
        End If

        Return success


    End Function

    ''' <summary>
    ''' Guid.Empty means "no value". Only baby_id is always sent; each other ID is added only when
    ''' non-empty, so with just hd_right_id set the hashtable holds baby_id and hd_right_id.
    ''' </summary>
    Friend Function UpdateComputedHearingDisposition(ByVal baby_id As Guid, ByVal hd_left_id As Guid, ByVal hd_right_id As Guid, ByVal hd_sf_id As Guid, ByVal hd_left_first As Guid, ByVal hd_right_first As Guid) As Boolean
        Dim params As Hashtable = New Hashtable
        With params
            .Add("baby_id", baby_id)
            If Not hd_left_id.Equals(Guid.Empty) Then .Add("hd_left_id", hd_left_id)
            If Not hd_right_id.Equals(Guid.Empty) Then .Add("hd_right_id", hd_right_id)
            If Not hd_sf_id.Equals(Guid.Empty) Then .Add("hd_sf_id", hd_sf_id)
            If Not hd_left_first.Equals(Guid.Empty) Then .Add("hd_left_first", hd_left_first)
            If Not hd_right_first.Equals(Guid.Empty) Then .Add("hd_right_first", hd_right_first)
        End With

        m_DacMCRs.ExecuteNonQuery("UpdateBabyComputedHearingDisposition", params)

        Return True


    End Function
End Class
