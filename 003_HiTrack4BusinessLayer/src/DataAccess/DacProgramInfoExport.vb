' Builds a data adapter for the program-information export: one stored procedure returns several
' result sets, and table mappings give each one a table name. The adapter is stored in the
' inherited adapter collection under the key "Program_Info_Export".
Imports System.Data.SqlClient

Namespace DataAccess
Public Class DacProgramInfoExport
    Inherits DataAccessor

    Public Sub New(ByVal connectionStr As String)
        Dim sdaHTExport As New SqlDataAdapter
        Dim cnn As New SqlConnection(connectionStr)
        Dim cmdSelect As New SqlCommand

        TableMappings(sdaHTExport)

        ' Select
        With cmdSelect
            .Connection = cnn
            .CommandType = CommandType.StoredProcedure
            .CommandText = "[procHTExportProgramInfo]"
            ' A timeout of zero lets the procedure run with no time limit.
            .CommandTimeout = 0
            ' The three parameters are declared here without values, so they need values before
            ' the command runs.
            .Parameters.Add(New SqlParameter("@g_or_f_id", SqlDbType.UniqueIdentifier))
            .Parameters.Add(New SqlParameter("@ht_user_id", SqlDbType.UniqueIdentifier))
            .Parameters.Add(New SqlParameter("@visible_only", SqlDbType.Char, 1))

            sdaHTExport.SelectCommand = cmdSelect
        End With

        ' This key matches the first mapping's source name, so a fill that uses it lands in
        ' Contact_Role_Type.
        m_Adapters.Add("Program_Info_Export", sdaHTExport)
    End Sub

    ''' <summary>
    ''' A fill names its result sets Program_Info_Export, Program_Info_Export1, and so on, so the
    ''' procedure must return its sixteen sets in this order.
    ''' </summary>
    Private Sub TableMappings(ByRef sdaHTExport As SqlDataAdapter)
        sdaHTExport.TableMappings.Add("Program_Info_Export", "Contact_Role_Type")
        sdaHTExport.TableMappings.Add("Program_Info_Export1", "EHDI_Stage")
        sdaHTExport.TableMappings.Add("Program_Info_Export2", "Insurance_Type")
        sdaHTExport.TableMappings.Add("Program_Info_Export3", "Nursery_Level")
        sdaHTExport.TableMappings.Add("Program_Info_Export4", "Object_Property_Name")
        sdaHTExport.TableMappings.Add("Program_Info_Export5", "Race")
        sdaHTExport.TableMappings.Add("Program_Info_Export6", "Tracking_Status")
        sdaHTExport.TableMappings.Add("Program_Info_Export7", "Test_Result")
        sdaHTExport.TableMappings.Add("Program_Info_Export8", "Test_Type")
        sdaHTExport.TableMappings.Add("Program_Info_Export9", "World_Language")
        sdaHTExport.TableMappings.Add("Program_Info_Export10", "Facility")
        sdaHTExport.TableMappings.Add("Program_Info_Export11", "Risk_Indicator")
        sdaHTExport.TableMappings.Add("Program_Info_Export12", "EI_Party")
        sdaHTExport.TableMappings.Add("Program_Info_Export13", "Audiologist")
        sdaHTExport.TableMappings.Add("Program_Info_Export14", "Screener")
        sdaHTExport.TableMappings.Add("Program_Info_Export15", "Physician")
    End Sub
End Class
End Namespace
