Option Explicit On

Public Class AddressDataSet
    Inherits DataAccess.DsAddress

    Private m_DacAddress As DataAccess.DacAddress
    Public Sub New(ByVal ConnectionString As String)
        m_DacAddress = New DataAccess.DacAddress(ConnectionString)
        Dim fk(1) As DataColumn
        fk(0) = Address.Columns("id")
        fk(1) = Address.Columns("party_id")
        ' The third argument True makes this two-column unique constraint the table's primary key,
        ' so the Address table rejects a second row with the same id and party_id pair; it is
        ' added once here, before any Fill.
        Address.Constraints.Add("addrFind_key", fk, True)


    End Sub

    Public Overloads Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        m_DacAddress.Fill(DirectCast(Me, DataSet), Params, TableNames)
    End Sub
    Public Overloads Sub Update(ByVal ParamArray TableNames() As String)
        m_DacAddress.Update(DirectCast(Me, DataSet), TableNames)
    End Sub
    Public Sub SetSessionVariables(ByVal current_user_name As String, ByVal database_timeout As Short)
        m_DacAddress.SetSessionVariables(current_user_name, database_timeout)
    End Sub

    Public Overloads Sub AddRow(ByVal TableName As String, Optional ByVal Params As Hashtable = Nothing)
        ' These checks run only in debug builds; a release build goes straight to the duplicate
        ' search below with whatever Params holds.
        Debug.Assert(Params.Contains("party_id"), "AddressDataSet.AddRow: party_id must be specified")
        Debug.Assert(Params("party_id").GetType() Is System.Type.GetType("System.Guid"), "AddressDataSet.AddRow: party_id must be a System.Guid!")
        Debug.Assert(Params("id").GetType() Is System.Type.GetType("System.Guid"), "AddressDataSet.AddRow: id must be a System.Guid!")
        Debug.Assert(Not Params("party_id").Equals(System.Guid.Empty), "AddressDataSet.AddRow: party_id cannot be the empty guid!")
        Debug.Assert(Not Params("id").Equals(System.Guid.Empty), "AddressDataSet.AddRow: id cannot be the empty guid!")

        'If we already have an address for this id and party_id
        'throw an exception

        Dim findstring As String = "party_id='" & Params("party_id").ToString() & "' AND id='" & Params("id").ToString() & "'"
        Dim aDRs() As DataRow
        ' Select searches only rows already in this dataset, not the database. Example: with a row
        ' for party_id A and id B loaded, a call with the same A and B finds one row and throws,
        ' while the same B under another party_id passes on.
        aDRs = Me.Address.Select(findstring)
        If Not aDRs Is Nothing And aDRs.Length > 0 Then
            Dim msg As String
            msg = "Row: id('" & CType(Params("id"), Guid).ToString() & "'), party_id('" & CType(Params("party_id"), Guid).ToString() & "') already exists."
            ' Throwing here gives the caller an IllegalParameterException naming both key values
            ' before the base dataset ever sees the row.
            Throw New Exceptions.IllegalParameterException(msg)
        Else
            MyBase.AddRow(TableName, Params)
        End If
    End Sub

    ''' <summary>
    ''' Column names of the Address table as constants; id and party_id are the same strings the
    ''' constructor and AddRow use for the key.
    ''' </summary>
    Public Class Fields
        Public Const id As String = "id"
        Public Const party_id As String = "party_id"
        Public Const status_code As String = "status_code"
        Public Const purpose As String = "purpose"
        Public Const source As String = "source"
        Public Const confidence_level As String = "confidence_level"
        Public Const start_date_dy As String = "start_date_dy"
        Public Const start_date_mo As String = "start_date_mo"
        Public Const start_date_yr As String = "start_date_yr"
        Public Const end_date_dy As String = "end_date_dy"
        Public Const end_date_mo As String = "end_date_mo"
        Public Const end_date_yr As String = "end_date_yr"
        Public Const address_type As String = "address_type"
        Public Const address_use As String = "address_use"
        Public Const line_1 As String = "line_1"
        Public Const line_2 As String = "line_2"
        Public Const line_3 As String = "line_3"
        Public Const city_state_zip_equiv As String = "city_state_zip_equiv"
        Public Const city As String = "city"
        Public Const county As String = "county"
        Public Const state As String = "state"
        Public Const zip As String = "zip"
        Public Const country As String = "country"
        Public Const PO_Box As String = "PO_Box"
        Public Const zip4 As String = "zip4"
        Public Const carrier_route_code As String = "carrier_route_code"
        Public Const postal_country_code As String = "postal_country_code"
        Public Const postal_state_code As String = "postal_state_code"
        Public Const delivery_point As String = "delivery_point"
        Public Const longitude As String = "longitude"
        Public Const latitude As String = "latitude"
        Public Const CASS_certified As String = "CASS_certified"
        Public Const CASS_certified_on As String = "CASS_certified_on"
        Public Const change_datetime As String = "change_datetime"
        Public Const change_user_id As String = "change_user_id"
    End Class

End Class
