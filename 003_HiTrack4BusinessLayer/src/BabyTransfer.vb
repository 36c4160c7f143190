' Wraps a typed data set of baby transfer records and adds the business steps around it: loading
' one baby's transfers, adding, editing and deleting transfer rows, and moving a baby to a new
' responsible facility. Every public operation first clears the stored error text, catches any
' exception, saves its message for ErrorMessages and returns False rather than throwing. The edit
' and delete methods work on whatever rows the last getBabyTransferDataSet call loaded, so that
' call must come first. A facility change runs a stored procedure, then raw SQL that realigns the
' baby's protocol and state, then data set calls that move the baby into or out of the system.
Imports System.Data.SqlClient
Imports HiTrack_4.BusinessLayer.DataAccess
Imports HiTrack_4.BusinessLayer.Exceptions


Public Class BabyTransfer
    Private m_conn As String
    ''' <summary>
    ''' One data set instance is created in the constructor and reused by every call; loading
    ''' another baby clears it, so earlier rows and pending changes are lost.
    ''' </summary>
    Private m_BabyTransferDataSet As BabyTransferDataSet
    Private m_baby_id As Guid
    ''' <summary>
    ''' Holds only the message from the most recent failed operation; callers read it through
    ''' ErrorMessages after getting False.
    ''' </summary>
    Private m_ErrorMessages As String

    Public Sub New(ByVal conn As String, ByVal current_user_name As String, ByVal db_timeout As Short)
        m_conn = conn
        m_BabyTransferDataSet = New BabyTransferDataSet(conn)
        ' Session variables are set once here and apply to every later fill and update made
        ' through this data set.
        m_BabyTransferDataSet.SetSessionVariables(current_user_name, db_timeout)
        m_ErrorMessages = String.Empty
    End Sub

    ''' <summary>
    ''' Returns the same shared instance as getBabyTransferDataSet, typed as a plain DataSet, so
    ''' earlier references to it see the reload too.
    ''' </summary>
    Public Function getFreshBabyTransferDataSet(ByVal baby_id As Guid) As DataSet
        Return getBabyTransferDataSet(baby_id)
    End Function

    Public Function getBabyTransferDataSet(ByVal baby_id As Guid) As BabyTransferDataSet
        m_baby_id = baby_id
        ' Clearing before the fill stops rows from a previously loaded baby from mixing with this
        ' baby's rows.
        m_BabyTransferDataSet.Clear()
        m_BabyTransferDataSet.Fill(Common.Hash("baby_id", baby_id))
        Return m_BabyTransferDataSet
    End Function

    Public Function ModifyTransferRecord(ByVal ID As System.Guid, ByVal ParamArray Values() As Object) As Boolean
        m_ErrorMessages = String.Empty

        Try
            ' Common.Hash builds the parameter table from Values; elsewhere in this class it is
            ' given alternating names and values, such as "baby_id", id.
            Dim parameters As Hashtable = Common.Hash(Values)

            m_BabyTransferDataSet.ModifyRow(ID, "procBabyTransferSelect", parameters)
            m_BabyTransferDataSet.Update("procBabyTransferSelect")

            Return True
        Catch ex As System.Exception
            m_ErrorMessages = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' FindByid searches only rows already loaded, so an id that the last fill did not return gives
    ''' False with no error message.
    ''' </summary>
    Public Function ModifyHistoryReasonNote(ByVal id As Guid, ByVal reason As String) As Boolean
        m_ErrorMessages = String.Empty
        Dim tableRow As DataRow

        Try
            tableRow = m_BabyTransferDataSet.procBabyTransferSelect.FindByid(id)
            If tableRow Is Nothing Then
                Return False
            End If

            ' A reason that is empty or only spaces is stored as a database null rather than an
            ' empty string; a Nothing reason fails on Trim and ends in the catch block.
            If reason.Trim.Equals(String.Empty) Then
                tableRow.Item("reason") = DBNull.Value
            Else
                tableRow.Item("reason") = reason  'update the value of reason here
            End If

            m_BabyTransferDataSet.Update("procBabyTransferSelect")
            Return True
        Catch ex As System.Exception
            m_ErrorMessages = ex.Message
            Return False
        End Try

    End Function

    Public Function AddOrUpdateBabyTransferRecord(ByVal htTransfer As System.Collections.Hashtable) As Boolean
        m_ErrorMessages = String.Empty
        Dim htParams As New Hashtable(8)
        Dim transferRowModified As Boolean = False
        Dim tid As Guid
        Dim transfer As DsBabyTransfer.procBabyTransferSelectRow
        Dim isModify As Boolean

        Try
            'Find out if this is a new row, or modified; if modified, there an ID in the hash table
            If htTransfer.ContainsKey("id") Then
                tid = htTransfer.Item("id")
                isModify = True
            Else
                tid = GetNextGuid()
                isModify = False
            End If

            ' NewRow gives a detached row; on the modify path it only supplies the id, and the
            ' column values come from htTransfer through ModifyRow.
            transfer = m_BabyTransferDataSet.procBabyTransferSelect.NewRow()
            ' A missing baby_id, from_facility or centralized_db_transfer key returns False before
            ' anything changes, and ErrorMessages stays empty.
            If Not htTransfer.Contains("baby_id") OrElse Not htTransfer.Contains("from_facility") Then
                Return False
            ElseIf Not htTransfer.Contains("centralized_db_transfer") Then
                Return False
            End If

            'Set values on the new/modified row

            transfer.id = tid
            transfer.baby_id = htTransfer.Item("baby_id")
            transfer.centralized_db_transfer = htTransfer.Item("centralized_db_transfer")
            If htTransfer.Item("from_facility") IsNot DBNull.Value Then
                transfer.from_facility = htTransfer.Item("from_facility")
            End If
            If htTransfer.Item("to_facility") IsNot DBNull.Value Then
                ' to_facility goes through its string form so that a Guid or a GUID string both
                ' produce a Guid.
                transfer.to_facility = New Guid(htTransfer.Item("to_facility").ToString())
            End If
            transfer.transfered_date = htTransfer.Item("transfered_date")
            transfer.reason = htTransfer.Item("reason")
            transfer.change_user_id = htTransfer.Item("change_user_id")

            'Add the row if new, modify if it exists
            If isModify Then
                m_BabyTransferDataSet.ModifyRow(transfer.id, "procBabyTransferSelect", htTransfer)
            Else
                m_BabyTransferDataSet.procBabyTransferSelect.Rows.Add(transfer)
            End If

            ' user_id is passed to the update as a separate parameter, not as a row column, and
            ' may be a different value from change_user_id.
            htParams.Add("user_id", htTransfer.Item("user_id"))
            m_BabyTransferDataSet.UpdateWithParams(htParams, "procBabyTransferSelect")
            transferRowModified = True

            Return transferRowModified

        Catch ex As System.Exception
            m_ErrorMessages = ex.Message
            Return False
        End Try


    End Function

    Public Function RemoveBabyTransferRecord(ByVal RecordID As Guid) As Boolean
        m_ErrorMessages = String.Empty

        Try
            m_BabyTransferDataSet.DeleteRow(RecordID, "procBabyTransferSelect")
            ' Update is called with no table name here, unlike the other edit methods, so pending
            ' changes in any table of the data set are also saved.
            m_BabyTransferDataSet.Update()

        Catch ex As Exception
            m_ErrorMessages = ex.Message
            Return False
        End Try

        RemoveBabyTransferRecord = True
    End Function

    Public Function ChangeBabyResponsibleFacility(ByVal BabyID As Guid, _
                                                  ByVal TrackingStatusCode As Guid, ByVal BabyProtocolStateID As Guid, _
                                                  ByVal CurrentResponsibleFacilityID As Guid, _
                                                  ByVal NewResponsibleFacilityID As Guid, _
                                                  ByVal CentralizedDB As Boolean, _
                                                  ByVal Change_User_ID As Guid, _
                                                  ByVal Change_User_Name As String) As Boolean
        m_ErrorMessages = String.Empty
        Dim bProtocolAligned As Boolean = True

        Try
            ' An empty new facility skips the stored procedure and the protocol fix, so
            ' bProtocolAligned keeps its True default; that baby is then only moved out of the
            ' system at the next If.
            If NewResponsibleFacilityID <> Guid.Empty Then

                Dim sCentralized As String = IIf(CentralizedDB, "Y", "N")

                Dim dsc As New DatabaseConnection(m_conn)
                With dsc.ParameterCollection
                    .Clear()
                    .Add(New SqlParameter("@baby_id", BabyID)).Value = BabyID
                    .Add(New SqlParameter("@resp_facility", NewResponsibleFacilityID)).Value = NewResponsibleFacilityID
                    .Add(New SqlParameter("@centralized_db", sCentralized)).Value = sCentralized
                    ' @change_user_id receives the user name while @user_id receives the user's
                    ' Guid.
                    .Add(New SqlParameter("@change_user_id", Change_User_Name)).Value = Change_User_Name
                    .Add(New SqlParameter("@user_id", Change_User_ID)).Value = Change_User_ID
                    dsc.ExecuteNonQuery_StoredProcedure("procChangeBabyResponsibleFacility")
                End With

                ' Only babies with this one fixed tracking status code are brought back into the
                ' system at the new facility before the protocol check.
                If TrackingStatusCode = New Guid("AD105D1A-B10F-ACE0-0000-000000000003") Then
                    transferBackIntoSystem(BabyID, NewResponsibleFacilityID)
                End If
                bProtocolAligned = FixBabyProtocolStateForNewFacility(BabyID, NewResponsibleFacilityID, BabyProtocolStateID)
            End If

            ' Or evaluates both sides; for example, a non-empty new facility with CentralizedDB
            ' False runs the stored procedure, the protocol fix and also transferOutOfSystem for
            ' the current facility.
            If (NewResponsibleFacilityID = Guid.Empty) Or (Not CentralizedDB) Then
                transferOutOfSystem(BabyID, CurrentResponsibleFacilityID)
            End If

        Catch ex As Exception
            m_ErrorMessages = ex.Message
            Return False
        End Try

        ' False here can also come from FixBabyProtocolStateForNewFacility failing, in which case
        ' its exception message stays in ErrorMessages.
        ChangeBabyResponsibleFacility = bProtocolAligned

    End Function

    ''' <summary>
    ''' Returns True when the protocol_used update changes at least one baby row; the state reset
    ''' result is overwritten and does not affect the return value.
    ''' </summary>
    Private Function FixBabyProtocolStateForNewFacility(ByVal BabyID As Guid, ByVal NewFacilityID As Guid, ByVal StateID As Guid) As Boolean
        m_ErrorMessages = String.Empty

        Dim cmd As SqlCommand
        Dim da As SqlDataAdapter
        Dim ds As DataSet
        Dim conn As SqlConnection = Nothing

        Try

            ds = New DataSet()
            conn = New SqlConnection(m_conn)
            da = New SqlDataAdapter()
            cmd = New SqlCommand()
            cmd.CommandType = Data.CommandType.Text
            cmd.CommandText = "select protocol_id from Protocol_used_by_Facility where facility_id = @facility_id"
            cmd.Parameters.AddWithValue("@facility_id", NewFacilityID)
            ' The connection is opened here and stays open through both fills and the updates,
            ' because the adapter leaves an already open connection open.
            conn.Open()
            cmd.Connection = conn
            da.SelectCommand = cmd
            da.Fill(ds)

            If (ds.Tables.Count < 1) Or (ds.Tables(0).Rows.Count < 1) Then
                Throw New DBNonExistantRowException("Facility ID not found in Protocol_used_by_Facility table!")
            End If
            ' Only the first protocol row is used if the facility has more than one.
            Dim ProtocolID As Guid = New Guid(ds.Tables(0).Rows(0)(0).ToString())
            Dim bStateHasProtocolID As Boolean = False
            ds.Clear()
            cmd.CommandText = "select * from State_is_for_Protocol where protocol_id = @protocol_id and state_code = @state_code"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@protocol_id", ProtocolID)
            cmd.Parameters.AddWithValue("@state_code", StateID)
            da.Fill(ds)
            ' No State_is_for_Protocol row means the baby's current state is not part of the new
            ' facility's protocol, so the state is reset to that protocol's starting state.
            If (ds.Tables.Count > 0) And (ds.Tables(0).Rows.Count = 0) Then
                'Get the default starting state for the new protocol and modify the baby
                cmd = New SqlCommand("update baby set baby_state = " & _
                                   "(select top 1 starting_state from htprotocol where htprotocol.id = @protocol_id ) " & _
                                         "where baby.id=@baby_id", conn)
                cmd.Parameters.AddWithValue("@protocol_id", ProtocolID)
                cmd.Parameters.AddWithValue("@baby_id", BabyID)
                bStateHasProtocolID = (cmd.ExecuteNonQuery() <> 0)
                cmd = Nothing
            End If

            ' protocol_used is updated whether or not the state was reset.
            cmd = New SqlCommand("update baby set protocol_used= @protocol_id where baby.id=@baby_id", conn)
            cmd.Parameters.AddWithValue("@protocol_id", ProtocolID)
            cmd.Parameters.AddWithValue("@baby_id", BabyID)
            bStateHasProtocolID = (cmd.ExecuteNonQuery() <> 0)
            conn.Close()
            cmd = Nothing

            Return bStateHasProtocolID

        Catch ex As Exception
            m_ErrorMessages = ex.Message
            ' The connection is closed here because an exception skips the Close call in the
            ' normal path.
            If conn IsNot Nothing Then conn.Close()
            Return False
        End Try

    End Function
    Private Sub transferOutOfSystem(ByVal gidBaby As Guid, ByVal gidFacilityID As Guid)

        m_BabyTransferDataSet.transferOutOfSystem(Common.Hash("baby_id", gidBaby, "facility_id", gidFacilityID))

    End Sub

    Private Sub transferBackIntoSystem(ByVal gidBaby As Guid, ByVal gidFacilityID As Guid)
        m_BabyTransferDataSet.transferBackIntoSystem(Common.Hash("baby_id", gidBaby, "facility_id", gidFacilityID))
    End Sub

    ''' <summary>
    ''' Keys come from the database through BaseDataSet rather than Guid.NewGuid.
    ''' </summary>
    Public Function GetNextGuid() As System.Guid
        Return BaseDataSet.GetNextGuid(m_conn)
    End Function

    Public ReadOnly Property ErrorMessages() As String
        Get
            Return m_ErrorMessages
        End Get
    End Property
End Class
