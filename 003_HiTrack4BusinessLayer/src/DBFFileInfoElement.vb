''' <summary>
''' Holds the settings for copying one table into a DBF file: the source and destination column
''' names, the destination column widths, the table name, the file name and the primary key. All
''' values are set once in the constructor and only read afterwards.
''' </summary>
Friend Class DBFFileInfoElement
    Private m_source_columns() As String
    Private m_destination_columns() As String
    Private m_destination_col_widths() As Short
    Private m_table_name As String
    Private m_FileName As String
    Private m_PrimaryKey As String

    Public Sub New( _
            ByVal source_names() As String, _
            ByVal destination_names() As String, _
            ByVal destination_col_widths() As Short, _
            ByVal table_name As String, _
            ByVal dbfFileName As String, _
            ByVal primaryKey As String)
        ' The three arrays are kept as passed, with no copy and no length check, so callers that
        ' pair them by index must supply arrays of matching length.
        m_source_columns = source_names
        m_destination_columns = destination_names
        m_table_name = table_name
        m_FileName = dbfFileName
        m_PrimaryKey = primaryKey
        m_destination_col_widths = destination_col_widths
    End Sub
    Public ReadOnly Property SourceColumns() As String()
        Get
            Return m_source_columns
        End Get
    End Property
    Public ReadOnly Property DestinationColumns() As String()
        Get
            Return m_destination_columns
        End Get
    End Property
    Public ReadOnly Property DestinationColumnWidths() As Short()
        Get
            Return m_destination_col_widths
        End Get
    End Property
    Public ReadOnly Property TableName() As String
        Get
            Return m_table_name
        End Get
    End Property
    Public ReadOnly Property File() As String
        Get
            Return m_FileName
        End Get
    End Property
    Public ReadOnly Property PrimaryKey() As String
        Get
            Return m_PrimaryKey
        End Get
    End Property
End Class
