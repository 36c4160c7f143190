' Wraps the typed settings DataSet around a DacSettings object that does the database work. Fill,
' Update and SetSessionVariables pass this instance or their values straight to it, and
' GetSystemUseTypeEntities runs one of its commands into a separate DataSet. Only the
' connection-string constructor creates that object, so every other member needs an instance built
' that way.
Option Strict On
Option Explicit On 
Imports System.Data.SqlClient

Namespace DataAccess
    Public Class SettingsDataSet
        Inherits DsSettings

        Private m_DacSettings As DacSettings

        Public Sub New(ByVal ConnectionString As String)
            MyBase.New()
            ' Constraint checks are off so that tables filled one at a time do not throw when
            ' their rows point at rows not yet loaded.
            EnforceConstraints = False
            m_DacSettings = New DacSettings(ConnectionString)
        End Sub

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
            ' When the key is missing, "ddOnly"="Y" is added to the caller's own Hashtable, and a
            ' value the caller set is kept. A Nothing Params fails here.
            If Not (Params.Contains("ddOnly")) Then Params.Add("ddOnly", "Y")
            Me.m_DacSettings.Fill(Me, Params, TableNames)
        End Sub

        Public Sub Update(ByVal ParamArray TableNames() As String)

            Me.m_DacSettings.Update(Me, TableNames)
        End Sub

        Public Sub SetSessionVariables(ByVal current_user_name As String, _
                                       ByVal database_timeout As Short)
            m_DacSettings.SetSessionVariables(current_user_name, database_timeout)
        End Sub

        Public Function GetSystemUseTypeEntities(ByVal gidSystemUseType As Guid, ByVal gidFacilityId As Guid) As DataSet
            Dim sqladapterSystemUseTypeEntities As SqlDataAdapter
            Dim datasetSystemUseTypeEntities As DataSet

            datasetSystemUseTypeEntities = New DataSet

            ' The command belongs to the shared DacSettings, so each parameter value stays set
            ' until the next call overwrites it.
            Me.m_DacSettings.cmdSystemUseTypeEntities.Parameters("@system_use_type").Value = gidSystemUseType

            ' An empty Guid is sent as a database NULL.
            If Not gidFacilityId.Equals(Guid.Empty) Then
                Me.m_DacSettings.cmdSystemUseTypeEntities.Parameters("@facility_id").Value = gidFacilityId
            Else
                Me.m_DacSettings.cmdSystemUseTypeEntities.Parameters("@facility_id").Value = DBNull.Value
            End If

            sqladapterSystemUseTypeEntities = New SqlDataAdapter(Me.m_DacSettings.cmdSystemUseTypeEntities)
            datasetSystemUseTypeEntities = New DataSet
            ' Rows land in a table named "SystemUseTypeEntity" inside the returned DataSet, not in
            ' this one.
            sqladapterSystemUseTypeEntities.Fill(datasetSystemUseTypeEntities, "SystemUseTypeEntity")

            Return datasetSystemUseTypeEntities
        End Function

        Public ReadOnly Property ConnetionString() As String
            Get
                Return m_DacSettings.SqlConnection1.ConnectionString
            End Get
        End Property
    End Class
End Namespace
