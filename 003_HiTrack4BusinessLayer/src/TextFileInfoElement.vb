''' <summary>
''' Describes one exported text file: the DataSet table it comes from, the file name written without
''' the .txt extension, the columns to write in order, and the key column whose blank value drops a
''' row. Values are set once in the constructor and only read afterwards by TextFileConverter.
''' </summary>
Friend Class TextFileInfoElement

    Private m_column_names() As String
    Private m_table_name As String
    Private m_textFileName As String
    Private m_PrimaryKey As String

    Public Sub New(ByVal column_names() As String, ByVal table_name As String, _
                   ByVal textFileName As String, ByVal primaryKey As String)

        m_column_names = column_names
        m_table_name = table_name
        m_textFileName = textFileName
        m_PrimaryKey = primaryKey

    End Sub

    Public ReadOnly Property ColumnsToWrite() As String()

        Get

            Return m_column_names

        End Get

    End Property

    Public ReadOnly Property TableName() As String

        Get

            Return m_table_name

        End Get

    End Property

    Public ReadOnly Property TextFile() As String

        Get

            Return m_textFileName

        End Get

    End Property

    Public ReadOnly Property PrimaryKey() As String

        Get

            Return m_PrimaryKey

        End Get

    End Property
    
End Class
