Imports HiTrack_4.BusinessLayer.DataAccess
Imports System.Data.SqlClient
Public Class PersonDataSet
    Inherits DsPerson

    Private m_DacPerson As DacPerson
    Private cnn As String

    Public Class Fields
        Public Const id As String = "id" 'Guid
        Public Const is_person As String = "is_person" 'Boolean
        Public Const system_use_type As String = "system_use_type" 'String: System-created field
        Public Const preferred_locator As String = "preferred_locator" 'Guid: , Points to a phone, address, or email
        Public Const deleted As String = "deleted" 'Integer: 0=False, 1=True
        Public Const alt_id As String = "alt_id" 'String: Any other interesting ID

        Public Const visibility As String = "visibility" 'Integer: If visible in searches. 0=False, 1=True
        Public Const change_user_id As String = "change_user_id" 'String
        Public Const person_type As String = "person_type" 'String: Used to group persons

        Public Const deceased_date_dy As String = "deceased_date_dy" 'Integer
        Public Const deceased_date_mo As String = "deceased_date_mo" 'Integer
        Public Const deceased_date_yr As String = "deceased_date_yr" 'Integer
        Public Const deceased As String = "deceased" 'Boolean
        Public Const last_name As String = "last_name" 'String
        Public Const first_name As String = "first_name" 'String
        Public Const middle_names As String = "middle_names" 'String
        Public Const national_id As String = "national_id" 'String: Social Security #, or Patient ID #

        Public Const birthdate_dy As String = "birthdate_dy" 'Integer
        Public Const birthdate_mo As String = "birthdate_mo" 'Integer
        Public Const birthdate_yr As String = "birthdate_yr" 'Integer

        Public Const suffix As String = "suffix"
        Public Const honorific As String = "honorific" 'Prefix: (Dr., Reverend, Ms., Mr., etc.)
        Public Const preferred_name As String = "preferred_name"
        Public Const gender As String = "gender"
        Public Const job_title As String = "job_title"
        Public Const preferred_language_code As String = "preferred_language_code"
        Public Const race_code As String = "race_code"
        Public Const organization As String = "organization" 'Guid: Child is member of this organization
        Public Const education_level As String = "education_level"
    End Class

    Public Sub New(ByVal ConnectionString As String)
        m_DacPerson = New DacPerson(ConnectionString)
        cnn = ConnectionString

        Person.Constraints.Add("personFind_pkey", Person.Columns("id"), True)
    End Sub

    Public Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)

        m_DacPerson.Fill(Me, Params, TableNames)

    End Sub 'Fill

    Public Sub Update(ByVal ParamArray TableNames() As String)

        m_DacPerson.Update(Me, TableNames)

    End Sub 'Update

    Public Sub UpdateWithParams(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        m_DacPerson.Update(Me, Params, TableNames)
    End Sub 'UpdateWithParams

    Public Sub SetSessionVariables(ByVal current_user_name As String, ByVal database_timeout As Int16)
        m_DacPerson.SetSessionVariables(current_user_name, database_timeout)
    End Sub


End Class
