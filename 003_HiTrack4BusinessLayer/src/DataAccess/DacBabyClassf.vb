' Reads and writes a baby's classification rows and loads classification lookup data, all through
' stored procedures on one SQL connection. The constructor builds a four-command adapter whose
' filled table is named Baby_Classification, plus a separate select-only adapter around the
' metadata procedure. It registers the first adapter under Baby_Classification in m_Adapters and
' the metadata command under MetaData in m_Commands. GetClassificationMetaDataSet then uses the
' metadata adapter to fill a new DataSet and gives its three result tables fixed names. Both
' adapters share SqlConnection1, so both depend on the connection string passed to the
' constructor.
Option Strict On
Option Explicit On


Imports HiTrack_4.BusinessLayer.Exceptions


Namespace DataAccess

    ''' <summary>
    ''' The adapters and commands are private, so outside code reaches them through the inherited
    ''' collections or through GetClassificationMetaDataSet.
    ''' </summary>
    Public Class DacBabyClassf
        Inherits DataAccessor

#Region " Windows Form Designer generated code "

        Private SqlConnection1 As New SqlClient.SqlConnection()
        Private SqlDataAdapter1 As New SqlClient.SqlDataAdapter()
        ''' <summary>
        ''' This second adapter serves only the metadata procedure; it has a select command and no
        ''' table mappings, so Fill names its tables Table, Table1 and Table2.
        ''' </summary>
        Private daMetaData As New SqlClient.SqlDataAdapter()
        Private SqlSelectCommand1 As New SqlClient.SqlCommand()
        Private SqlInsertCommand1 As New SqlClient.SqlCommand()
        Private SqlUpdateCommand1 As New SqlClient.SqlCommand()
        Private SqlDeleteCommand1 As New SqlClient.SqlCommand()
        Private cmdMetaData As New SqlClient.SqlCommand()
#End Region

        Public Sub New(ByVal connectionString As String)

            ' The connection string is set first so every command below can share this one
            ' connection; nothing is opened here.
            SqlConnection1.ConnectionString = connectionString

            SqlDataAdapter1.DeleteCommand = SqlDeleteCommand1
            SqlDataAdapter1.InsertCommand = SqlInsertCommand1
            SqlDataAdapter1.SelectCommand = SqlSelectCommand1
            ' The default result table is renamed Baby_Classification, which matches the key the
            ' adapter is registered under, and the five columns keep their database names.
            SqlDataAdapter1.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Baby_Classification", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("baby_id", "baby_id"), New System.Data.Common.DataColumnMapping("classf_code", "classf_code"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("outcome_date", "outcome_date")})})
            SqlDataAdapter1.UpdateCommand = SqlUpdateCommand1
            '
            'SqlSelectCommand1
            '
            SqlSelectCommand1.CommandText = "[procBClassfSelect]"
            SqlSelectCommand1.CommandType = System.Data.CommandType.StoredProcedure
            SqlSelectCommand1.Connection = SqlConnection1
            SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' This parameter names baby_id as its source column, but Fill does not read row values
            ' for a select, so the caller sets @id to the baby's GUID before filling.
            SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
            '
            'SqlInsertCommand1
            '
            SqlInsertCommand1.CommandText = "[procBClassfInsert]"
            SqlInsertCommand1.CommandType = System.Data.CommandType.StoredProcedure
            SqlInsertCommand1.Connection = SqlConnection1
            SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
            SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@classf_code", System.Data.SqlDbType.UniqueIdentifier, 16, "classf_code"))
            SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
            SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
            ' Insert and update parameters read the Current version of each row, so the new values
            ' of all five columns go to the procedure.
            SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@outcome_date", System.Data.SqlDbType.DateTime, 8, "outcome_date"))
            '
            'SqlUpdateCommand1
            '
            SqlUpdateCommand1.CommandText = "[procBClassfUpdate]"
            SqlUpdateCommand1.CommandType = System.Data.CommandType.StoredProcedure
            SqlUpdateCommand1.Connection = SqlConnection1
            SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
            SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@classf_code", System.Data.SqlDbType.UniqueIdentifier, 16, "classf_code"))
            SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
            SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
            ' The Original_ pair carries the key as it was loaded, beside the new baby_id and
            ' classf_code, so an update can change the classification code and still find the old
            ' row. For example, a row loaded with code A and edited to code B sends
            ' @Original_classf_code = A and @classf_code = B.
            SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "baby_id", System.Data.DataRowVersion.Original, Nothing))
            SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_classf_code", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "classf_code", System.Data.DataRowVersion.Original, Nothing))
            SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@outcome_date", System.Data.SqlDbType.DateTime, 8, "outcome_date"))
            '
            'SqlDeleteCommand1
            '
            SqlDeleteCommand1.CommandText = "[procBClassfRemove]"
            SqlDeleteCommand1.CommandType = System.Data.CommandType.StoredProcedure
            SqlDeleteCommand1.Connection = SqlConnection1
            SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' Delete sends only the original key pair, so edits made before a row is deleted do
            ' not change which row is removed.
            SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "baby_id", System.Data.DataRowVersion.Original, Nothing))
            SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_classf_code", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "classf_code", System.Data.DataRowVersion.Original, Nothing))

            ' No parameters are added, so the metadata procedure is called without arguments.
            daMetaData.SelectCommand = cmdMetaData

            cmdMetaData.CommandText = "[procClassfMetaData]"
            cmdMetaData.CommandType = CommandType.StoredProcedure
            cmdMetaData.Connection = SqlConnection1

            ' Only the main adapter goes into m_Adapters; the metadata command is registered as a
            ' command, and daMetaData itself is used only by GetClassificationMetaDataSet.
            m_Adapters.Add("Baby_Classification", SqlDataAdapter1)
            m_Commands.Add("MetaData", cmdMetaData)
        End Sub

        ''' <summary>
        ''' Each call builds a new DataSet named ClassfMetaData and runs the metadata procedure
        ''' once; nothing is cached between calls.
        ''' </summary>
        Public Function GetClassificationMetaDataSet() As DataSet
            Dim myDs As New DataSet("ClassfMetaData")
            daMetaData.Fill(myDs)

            ' Result sets are identified only by their order, so exactly three are required; two
            ' or four result sets throw before any renaming, and the filled DataSet is dropped.
            If (myDs.Tables.Count <> 3) Then
                Throw New TableDoesNotExistException("Expecting 3 tables from meta data proc")
            End If

            ' Tables are renamed by position: the first result set becomes
            ' ClassificationsByProtocol, the second Conditions and the third EHDI_Stage, so
            ' reordering the procedure's result sets would mislabel them without any error.
            myDs.Tables(0).TableName = "ClassificationsByProtocol"
            myDs.Tables(1).TableName = "Conditions"
            myDs.Tables(2).TableName = "EHDI_Stage"

            Return myDs
        End Function

    End Class

End Namespace
