Imports HiTrack_4.BusinessLayer.DataAccess
Imports System.Data
Imports System.Data.SqlTypes
Imports System.Collections
''' <summary>
''' Fill, Update and SetSessionVariables forward to one DacPhoneNumber, and the constructor adds a
''' key to the Phone_Number table.
''' </summary>
Public Class PhoneNumberDataSet
    Inherits DsPhoneNumber

    Private m_DacPhoneNumber As DacPhoneNumber
    ''' <summary>
    ''' Column-name constants, some of which differ from their member names: ph_number maps to
    ''' "phone_number" and best_time_start to "best_start". Use the constants rather than guessing
    ''' names.
    ''' </summary>
    Public Class Fields
        Public Const id As String = "id"
        Public Const party_id As String = "party_id"

        Public Const status_code As String = "status_code" 'String: fk to code table
        Public Const purpose As String = "purpose"
        Public Const best_time_start As String = "best_start"               'String: code table fk column name
        Public Const best_time_end As String = "best_end"                   'String
        Public Const source As String = "source" 'expects int
        Public Const confidence_level As String = "confidence_level" 'expects int

        Public Const start_date_dy As String = "start_date_dy"
        Public Const start_date_mo As String = "start_date_mo"
        Public Const start_date_yr As String = "start_date_yr"
        Public Const end_date_dy As String = "end_date_dy"
        Public Const end_date_mo As String = "end_date_mo"
        Public Const end_date_yr As String = "end_date_yr"

        Public Const ph_number As String = "phone_number"

        Public Const change_datetime As String = "change_datetime"
        Public Const change_user_id As String = "change_user_id"
    End Class

    ''' <summary>
    ''' A primary key on id plus party_id is added once here, before any Fill. Rows can then be
    ''' found with Rows.Find on both values, and a duplicate pair raises a ConstraintException.
    ''' </summary>
    Public Sub New(ByVal ConnectionString As String)
        m_DacPhoneNumber = New DacPhoneNumber(ConnectionString)

        ' ar(1) declares two elements, indexes 0 and 1, one for each key column.
        Dim ar(1) As DataColumn
        ar(0) = Phone_Number.Columns("id")
        ar(1) = Phone_Number.Columns("party_id")

        Phone_Number.Constraints.Add("phnumFind_key", ar, True)
    End Sub

    Public Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        m_DacPhoneNumber.Fill(Me, Params, TableNames)
    End Sub 'Fill
    Public Sub SetSessionVariables(ByVal current_user_name As String, ByVal database_timeout As Int16)
        m_DacPhoneNumber.SetSessionVariables(current_user_name, database_timeout)
    End Sub

    Public Sub Update(ByVal ParamArray TableNames() As String)
        m_DacPhoneNumber.Update(Me, TableNames)
    End Sub 'Update

End Class
