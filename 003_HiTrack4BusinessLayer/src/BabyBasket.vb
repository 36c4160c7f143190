Imports System.Data.SqlClient

''' <summary>
''' The babies a user has put in his baby basket (table Baby_Basket, one row per user and baby).
''' CurrentBabyBasket lists them with the columns the basket grid shows: FullName, MedID,
''' BirthDateTime, ResponsibleFacilityName, ID, and deceased.
''' </summary>
Public Class BabyBasket
    Private m_ConnectionString As String
    Private m_UserID As Guid
    Private m_Basket As DataTable

    Public Sub New(ByVal ConnectionString As String, ByVal ht_user_id As Guid)
        m_ConnectionString = ConnectionString
        m_UserID = ht_user_id
    End Sub

    ''' <summary>
    ''' The basket as last read by RefreshBabyBasketList; it is read on first use.
    ''' </summary>
    Public ReadOnly Property CurrentBabyBasket() As DataTable
        Get
            If m_Basket Is Nothing Then RefreshBabyBasketList()
            Return m_Basket
        End Get
    End Property

    Public Sub RefreshBabyBasketList()
        m_Basket = GetTable("select baby.id as ID, ltrim(isnull(baby.last_name,'') + ', ' + isnull(baby.first_name,'')) as FullName, " & _
            "medid.IDNumber as MedID, baby.birth_datetime as BirthDateTime, fac.party_name as ResponsibleFacilityName, baby.deceased " & _
            "from baby_basket inner join baby on baby.id = baby_basket.baby_id " & _
            "left join person_assigned_medical_id_for_birth_at_facility medid on medid.person_id = baby.id and medid.facility_id = baby.birthing_facility_id " & _
            "left join facility fac on fac.id = baby.responsible_facility " & _
            "where baby_basket.ht_user_id = @ht_user_id order by baby.last_name, baby.first_name", "BabyBasket")
    End Sub

    ''' <summary>
    ''' Returns False when the baby is already in the basket.
    ''' </summary>
    Public Function AddBabyToBabyBasket(ByVal baby_id As Guid) As Boolean
        If Execute("select count(*) from baby_basket where ht_user_id = @ht_user_id and baby_id = @baby_id", baby_id, True) > 0 Then
            Return False
        End If
        Execute("insert into baby_basket (ht_user_id, baby_id, change_datetime, change_user_id) values (@ht_user_id, @baby_id, getdate(), @change_user_id)", baby_id, False)
        Return True
    End Function

    Public Sub RemoveBabyFromBabyBasket(ByVal baby_id As Guid)
        Execute("delete from baby_basket where ht_user_id = @ht_user_id and baby_id = @baby_id", baby_id, False)
    End Sub

    Public Sub ClearBabyBasket()
        Execute("delete from baby_basket where ht_user_id = @ht_user_id", Guid.Empty, False)
    End Sub

    ''' <summary>
    ''' State, protocol and tracking status of each baby in the basket (columns id, baby_state,
    ''' protocol_used, tracking_status).
    ''' </summary>
    Public Function GetBabyBasketBabiesStateInfo() As DataTable
        Return GetTable("select baby.id, baby.baby_state, baby.protocol_used, baby.tracking_status " & _
            "from baby_basket inner join baby on baby.id = baby_basket.baby_id where baby_basket.ht_user_id = @ht_user_id", "BabyBasketStateInfo")
    End Function

    Private Function GetTable(ByVal sql As String, ByVal table_name As String) As DataTable
        Dim adp As New SqlDataAdapter(sql, m_ConnectionString)
        adp.SelectCommand.Parameters.Add("@ht_user_id", SqlDbType.UniqueIdentifier).Value = m_UserID
        Dim dt As New DataTable(table_name)
        adp.Fill(dt)
        Return dt
    End Function

    Private Function Execute(ByVal sql As String, ByVal baby_id As Guid, ByVal scalar As Boolean) As Integer
        Using cnn As New SqlConnection(m_ConnectionString), cmd As New SqlCommand(sql, cnn)
            cmd.Parameters.Add("@ht_user_id", SqlDbType.UniqueIdentifier).Value = m_UserID
            cmd.Parameters.Add("@baby_id", SqlDbType.UniqueIdentifier).Value = baby_id
            cmd.Parameters.Add("@change_user_id", SqlDbType.VarChar, 50).Value = m_UserID.ToString
            cnn.Open()
            If scalar Then Return CInt(cmd.ExecuteScalar())
            Return cmd.ExecuteNonQuery()
        End Using
    End Function
End Class
