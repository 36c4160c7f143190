' Builds a data accessor for a bulk baby export. The constructor wires a SqlDataAdapter to the
' procHTExportBabyInfo stored procedure and gives it a named mapping for each result set. It then
' registers the adapter in the inherited m_Adapters collection under the key HT_Baby_Export.
' TableMappings has to run on the adapter before the adapter is stored. Parameter values are not
' set here, so code that takes the adapter from m_Adapters must fill them in before the query
' runs.
Imports System.Data.SqlClient

Namespace DataAccess

Public Class DACBabyExport
    Inherits DataAccessor
    ''' <summary>
    '''  Initializes a new instance of DACBabyExport
    ''' </summary>
    Public Sub New(ByVal connectionStr As String)
        MyBase.New()
        Dim cmdReportExport As New SqlCommand()
        Dim sqlConn As New SqlConnection(connectionStr)
        Dim sdaReportExport As New SqlDataAdapter()

        'setup table mapping for the dataset object returned by SP(default names are:table,table1,...) 
        TableMappings(sdaReportExport)


        '
        'cmdReportExport
        '
        cmdReportExport.Connection = sqlConn
        ' A timeout of zero means ADO.NET waits indefinitely, so a large export is never cut off
        ' by a time limit.
        cmdReportExport.CommandType = CommandType.StoredProcedure
        cmdReportExport.CommandText = "[procHTExportBabyInfo]"
        cmdReportExport.CommandTimeout = 0
        ' The five parameters are declared with names only, and these names must match the
        ' procedure's own parameter names.
        cmdReportExport.Parameters.Add(New SqlClient.SqlParameter("@retrieval_criteria", SqlDbType.Int))
        cmdReportExport.Parameters.Add(New SqlClient.SqlParameter("@start_date", SqlDbType.DateTime))
        cmdReportExport.Parameters.Add(New SqlClient.SqlParameter("@end_date", SqlDbType.DateTime))
        cmdReportExport.Parameters.Add(New SqlClient.SqlParameter("@facility_id", SqlDbType.UniqueIdentifier))
        cmdReportExport.Parameters.Add(New SqlClient.SqlParameter("@where_clause", SqlDbType.VarChar))

        ' The adapter opens and closes the connection itself during a fill, so the connection is
        ' never opened in this constructor.
        sdaReportExport.SelectCommand = cmdReportExport


        ' The key is also the base source table name that the mappings below expect.
        m_Adapters.Add("HT_Baby_Export", sdaReportExport)
    End Sub

    ''' <summary>
    ''' Result sets are mapped by position. When a fill uses HT_Baby_Export as its source table
    ''' name, ADO.NET names the result sets HT_Baby_Export, HT_Baby_Export1, HT_Baby_Export2 and so
    ''' on. The fifth set returned by the procedure (HT_Baby_Export4) therefore becomes the Baby
    ''' table. Reordering the procedure's result sets or these lines shifts every later table.
    ''' </summary>
    Private Sub TableMappings(ByRef sdaHTExport As SqlDataAdapter)
        sdaHTExport.TableMappings.Add("HT_Baby_Export", "Address")
        sdaHTExport.TableMappings.Add("HT_Baby_Export1", "Alias")
        sdaHTExport.TableMappings.Add("HT_Baby_Export2", "Amplification")
        sdaHTExport.TableMappings.Add("HT_Baby_Export3", "Audiogram")
        sdaHTExport.TableMappings.Add("HT_Baby_Export4", "Baby")
        sdaHTExport.TableMappings.Add("HT_Baby_Export5", "Contact_Role")
        sdaHTExport.TableMappings.Add("HT_Baby_Export6", "E_mail")
        sdaHTExport.TableMappings.Add("HT_Baby_Export7", "Event")
        sdaHTExport.TableMappings.Add("HT_Baby_Export8", "Frequency_Measurement")
        sdaHTExport.TableMappings.Add("HT_Baby_Export9", "Hearing_Disposition")
        sdaHTExport.TableMappings.Add("HT_Baby_Export10", "Insurance_Policy")
        sdaHTExport.TableMappings.Add("HT_Baby_Export11", "Letter_Copy")
        sdaHTExport.TableMappings.Add("HT_Baby_Export12", "Party")
        sdaHTExport.TableMappings.Add("HT_Baby_Export13", "Person")
        sdaHTExport.TableMappings.Add("HT_Baby_Export14", "Person_Assigned_Medical_ID")
        sdaHTExport.TableMappings.Add("HT_Baby_Export15", "Person_Has_Ethnicity")
        sdaHTExport.TableMappings.Add("HT_Baby_Export16", "Person_Has_Race")
        sdaHTExport.TableMappings.Add("HT_Baby_Export17", "Person_Reads_Language")
        sdaHTExport.TableMappings.Add("HT_Baby_Export18", "Phone_Number")
        sdaHTExport.TableMappings.Add("HT_Baby_Export19", "Property")
        sdaHTExport.TableMappings.Add("HT_Baby_Export20", "Recommended_Action")
        sdaHTExport.TableMappings.Add("HT_Baby_Export21", "Risk_Indicator_Result")
        sdaHTExport.TableMappings.Add("HT_Baby_Export22", "Risk_Indicators")
        sdaHTExport.TableMappings.Add("HT_Baby_Export23", "State_History_Record")
        sdaHTExport.TableMappings.Add("HT_Baby_Export24", "System_Person")
        sdaHTExport.TableMappings.Add("HT_Baby_Export25", "Test")
        sdaHTExport.TableMappings.Add("HT_Baby_Export26", "Transfer")
        sdaHTExport.TableMappings.Add("HT_Baby_Export27", "Tracking_Status_History_Record")
        sdaHTExport.TableMappings.Add("HT_Baby_Export28", "Most_Conclusive_Result")
        sdaHTExport.TableMappings.Add("HT_Baby_Export29", "Change_Log")
        sdaHTExport.TableMappings.Add("HT_Baby_Export30", "Enrollment")

        'Code list
        sdaHTExport.TableMappings.Add("HT_Baby_Export31", "Contact_Role_Type")
        sdaHTExport.TableMappings.Add("HT_Baby_Export32", "Ethnicity")
        sdaHTExport.TableMappings.Add("HT_Baby_Export33", "Facility")
        sdaHTExport.TableMappings.Add("HT_Baby_Export34", "Insurance_Type")
        sdaHTExport.TableMappings.Add("HT_Baby_Export35", "Nursery_Level")
        sdaHTExport.TableMappings.Add("HT_Baby_Export36", "Object_Property_Name")
        sdaHTExport.TableMappings.Add("HT_Baby_Export37", "Race")
        sdaHTExport.TableMappings.Add("HT_Baby_Export38", "World_Language")

        'new tables added in ht5.4
        sdaHTExport.TableMappings.Add("HT_Baby_Export39", "Baby_Classification")
        ' A result set past the last mapping keeps its generated name, such as HT_Baby_Export41,
        ' because the default missing-mapping action passes names through.
        sdaHTExport.TableMappings.Add("HT_Baby_Export40", "Exporting_Facility")
    End Sub
End Class
End Namespace
