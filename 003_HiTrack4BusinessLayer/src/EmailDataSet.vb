' Wraps the typed e-mail dataset so loads, saves and session settings go through one
' DataAccess.DacEmail made from the constructor's connection string. The constructor makes id plus
' party_id the primary key of the E_mail table, and AddRow checks the key values in debug builds
' before passing the row to the base dataset. Fields lists the table's column names as constants.
Option Explicit On

Public Class EmailDataSet
    Inherits DataAccess.DsEmail

    Private m_DacEmail As DataAccess.DacEmail
    Public Sub New(ByVal ConnectionString As String)
        m_DacEmail = New DataAccess.DacEmail(ConnectionString)
        Dim fk(1) As DataColumn
        fk(0) = E_mail.Columns("id")
        fk(1) = E_mail.Columns("party_id")
        ' True turns this unique constraint into the table's primary key, so two E_mail rows may
        ' share an id only under different party_id values.
        E_mail.Constraints.Add("emailFind_key", fk, True)
    End Sub

    Public Overloads Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        m_DacEmail.Fill(DirectCast(Me, DataSet), Params, TableNames)
    End Sub

    Public Overloads Sub AddRow(ByVal TableName As String, Optional ByVal Params As Hashtable = Nothing)
        ' Debug-only checks: a release build passes Params to the base unchecked, and unlike the
        ' address dataset no search of loaded rows is made for an existing id and party_id pair.
        Debug.Assert(Params.Contains("party_id"), "EmailDataSet.AddRow: party_id must be specified")
        Debug.Assert(Params("party_id").GetType() Is System.Type.GetType("System.Guid"), "EmailDataSet.AddRow: party_id must be a System.Guid!")
        Debug.Assert(Params("id").GetType() Is System.Type.GetType("System.Guid"), "EmailDataSet.AddRow: id must be a System.Guid!")
        Debug.Assert(Not Params("party_id").Equals(System.Guid.Empty), "EmailDataSet.AddRow: party_id cannot be the empty guid!")
        Debug.Assert(Not Params("id").Equals(System.Guid.Empty), "EmailDataSet.AddRow: id cannot be the empty guid!")
        MyBase.AddRow(TableName, Params)
    End Sub
    Public Overloads Sub Update(ByVal ParamArray TableNames() As String)
        m_DacEmail.Update(DirectCast(Me, DataSet), TableNames)
    End Sub
    Public Sub SetSessionVariables(ByVal current_user_name As String, ByVal database_timeout As Short)
        m_DacEmail.SetSessionVariables(current_user_name, database_timeout)
    End Sub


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
        Public Const email_address As String = "email_address"
        Public Const change_datetime As String = "change_datetime"
        Public Const change_user_id As String = "change_user_id"
    End Class

End Class
