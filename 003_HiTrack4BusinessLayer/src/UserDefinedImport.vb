' Prepares a folder for a text import driven by a Schema.ini file, restores the folder afterwards,
' and publishes the fixed list of target columns that an import maps onto.
' PrepareFolderForUserDefinedImport moves the installed Schema.ini aside as Schema_orig.ini. It
' then writes a new one from an equipment type row and its column mappings, both read from the
' dataset filled in the constructor. ClearFolderAfterUserDefinedImport puts the installed file
' back; it should run on the same instance after Prepare, because it compares against the write
' time Prepare records. ALLDATA_FIELDS and ALLDATA_DESCRIPTIONS are parallel arrays matched by
' index.
Imports HiTrack_4.BusinessLayer.DataAccess
Imports System.Data.SqlClient
Imports System.IO
Imports Ionic.Zip

Public Class UserDefinedImport
    ''' <summary>
    ''' Filled once in the constructor; every lookup below selects from these in-memory tables
    ''' rather than querying again.
    ''' </summary>
    Private mDS As UserDefinedImportDataSet
    ''' <summary>
    ''' Write time of Schema.ini as found by Prepare, before any restore; Clear uses it to tell the
    ''' installed file from the generated one.
    ''' </summary>
    Private mOriginalFileDate As Date
    Private mOriginalFileSize As Long
    Private mImportingFolderPath As String
    ''' <summary>
    ''' Name the installed Schema.ini is moved to while a generated schema takes its place.
    ''' </summary>
    Private Const RENAMED_INSTALLED_SCHEMA_FILE_NAME As String = "Schema_orig.ini"
    ''' <summary>
    ''' Section header of the generated schema, naming the data file the schema describes.
    ''' </summary>
    Private Const SCHEMA_FILE_ENTRY As String = "[alldata.txt]"
    Private Const SCHEMA_DECIMAL_SYMBOL As String = "."
    Private Const SCHEMA_CHARSET As String = "OEM" 'Could be ANSI or OEM??? OEM was previously used
    ''' <summary>
    ''' Public marker strings for mapping values.
    ''' </summary>
    Public Const TARGET_FIELD_NOT_MAPPED_TO_INCOMING_FIELD_INDICATOR As String = "NONE"
    Public Const INCOMING_FIELD_NOT_MAPPED_TO_TARGET_FIELD_INDICATOR As String = "SKIP"

    Public Sub New(ByVal conn As String, ByVal user_name As String, ByVal timeout As Short, ByVal importing_folder_path As String)
        ' Fill gets an empty parameter table and an empty name list, so whatever it loads is fixed
        ' at construction.
        mDS = New UserDefinedImportDataSet(conn)
        mDS.SetSessionVariables(user_name, timeout)
        mDS.Fill(New Hashtable(), New String() {})
        mImportingFolderPath = importing_folder_path
        ' Every path below is built by plain concatenation, so the folder must end with a
        ' separator.
        If Not mImportingFolderPath.EndsWith(IO.Path.DirectorySeparatorChar) Then
            mImportingFolderPath += IO.Path.DirectorySeparatorChar
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when exactly one equipment type row has this id and its header flag is
    ''' exactly "Y"; no match, duplicate ids or any other flag value all give False.
    ''' </summary>
    Public Function HeaderRowIncludedForImport(ByVal equipment_type_custom_id As Integer) As Boolean
        Dim rowsET() As DsUserDefinedImport.Equipment_Type_CustomRow
        rowsET = mDS.Equipment_Type_Custom.Select("id=" & equipment_type_custom_id.ToString)

        If rowsET.Length <> 1 Then
            Return False
        End If

        If rowsET(0).import_file_includes_headers = "Y" Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Swaps the folder's Schema.ini for one built from the equipment type's delimiter and column
    ''' mappings. Throws if the id does not match exactly one row or if Schema.ini is absent. The
    ''' original is kept as Schema_orig.ini for ClearFolderAfterUserDefinedImport to restore.
    ''' </summary>
    Public Sub PrepareFolderForUserDefinedImport(ByVal equipment_type_custom_id As Integer)
        Dim fs As FileStream
        Dim schemaint_file_writer As StreamWriter
        Dim i As Integer
        Dim rowsET() As DsUserDefinedImport.Equipment_Type_CustomRow
        Dim rowsProp() As DsUserDefinedImport.Data_Source_Column_MappingRow
        Dim sequence As Integer

        rowsET = mDS.Equipment_Type_Custom.Select("id=" & equipment_type_custom_id.ToString)

        If rowsET.Length <> 1 Then
            Throw New Exception("User Import not found for id=" & equipment_type_custom_id.ToString)
        End If

        If Not File.Exists(mImportingFolderPath & "Schema.ini") Then
            Throw New Exception("Invalid importing folder (Schema.ini is missing)")
        End If

        ' Captured before the leftover check below, so if that check restores an older backup,
        ' this date belongs to the file it replaced.
        mOriginalFileDate = New FileInfo(mImportingFolderPath & "Schema.ini").LastWriteTime
        mOriginalFileSize = New FileInfo(mImportingFolderPath & "Schema.ini").Length

        ' A leftover backup is resolved first so the rename below has a free target name.
        If File.Exists(mImportingFolderPath & RENAMED_INSTALLED_SCHEMA_FILE_NAME) Then
            'Then something failed in the middle of a previous process
            'If Schema_orig.ini is newer than the Schema.ini, set it as the schema.ini, otherwise, just delete it since it is old
            Dim orig_file_date As DateTime
            orig_file_date = New FileInfo(mImportingFolderPath & RENAMED_INSTALLED_SCHEMA_FILE_NAME).LastWriteTime
            ' The backup is restored only when its write time is earlier than Schema.ini's; an
            ' equal or later time deletes the backup and keeps the current file.
            If orig_file_date < New FileInfo(mImportingFolderPath & "Schema.ini").LastWriteTime Then
                File.Delete(mImportingFolderPath & "Schema.ini")
                Rename(mImportingFolderPath & RENAMED_INSTALLED_SCHEMA_FILE_NAME, mImportingFolderPath & "Schema.ini")
            Else
                File.Delete(mImportingFolderPath & RENAMED_INSTALLED_SCHEMA_FILE_NAME)
            End If

        End If

        ' Uses the Visual Basic runtime Rename, which moves the file on disk; from here until
        ' Clear runs, the installed schema exists only under the backup name.
        Rename(mImportingFolderPath & "Schema.ini", mImportingFolderPath & RENAMED_INSTALLED_SCHEMA_FILE_NAME)

        fs = New FileStream(mImportingFolderPath & "Schema.ini", FileMode.Create, FileAccess.Write)
        schemaint_file_writer = New StreamWriter(fs)

        schemaint_file_writer.WriteLine(SCHEMA_FILE_ENTRY)
        ' Column names always come from the ColN lines below, whatever the equipment type's header
        ' flag says.
        schemaint_file_writer.WriteLine("ColNameHeader=False")
        schemaint_file_writer.WriteLine("CharacterSet=" & SCHEMA_CHARSET)
        ' The delimiter text is copied unchanged from the equipment type row.
        schemaint_file_writer.WriteLine("Format=" & rowsET(0).import_file_delimiter)
        schemaint_file_writer.WriteLine("DecimalSymbol=" & SCHEMA_DECIMAL_SYMBOL)


        ' Mappings are taken in their stored sequence order, and that order becomes the Col
        ' numbering.
        rowsProp = mDS.Data_Source_Column_Mapping.Select("custom_etype_Id=" & equipment_type_custom_id.ToString, "sequence")
        sequence = 1
        ' The counter advances only on rows that have a schema line, so column numbers stay
        ' contiguous; mapped sequences 1, 2, 3 with 2 empty produce Col1 from 1 and Col2 from 3.
        For i = 0 To rowsProp.Length - 1
            If Not rowsProp(i).IsNull("target_schema_line") Then
                schemaint_file_writer.WriteLine("Col" & sequence.ToString & "=" & rowsProp(i).target_schema_line)
                sequence += 1
            End If
        Next

        schemaint_file_writer.Close()
        schemaint_file_writer.Dispose()
        fs.Close()
        fs.Dispose()
    End Sub

    ''' <summary>
    ''' Restores the installed Schema.ini. If both files exist, the write time decides which is
    ''' which; if only the backup exists, it is renamed back; if there is no backup, nothing
    ''' changes. Without a prior Prepare on this instance, the recorded date is the default Date, so
    ''' the restore branch runs.
    ''' </summary>
    Public Sub ClearFolderAfterUserDefinedImport()
        'see if current schema file is the same as the original file
        If File.Exists(mImportingFolderPath & "Schema.ini") AndAlso File.Exists(mImportingFolderPath & RENAMED_INSTALLED_SCHEMA_FILE_NAME) Then
            Dim schema_file_date As DateTime
            schema_file_date = New FileInfo(mImportingFolderPath & "Schema.ini").LastWriteTime
            ' The write time must match exactly; a generated file written at a different time is
            ' deleted and the backup renamed over it.
            If schema_file_date.Equals(mOriginalFileDate) Then
                'Then the schema file is the original file and we just delete extra file
                File.Delete(mImportingFolderPath & RENAMED_INSTALLED_SCHEMA_FILE_NAME)
            Else
                'Then we need to delete the schema file and rename
                File.Delete(mImportingFolderPath & "Schema.ini")
                Rename(mImportingFolderPath & RENAMED_INSTALLED_SCHEMA_FILE_NAME, mImportingFolderPath & "Schema.ini")
            End If
        ElseIf (Not File.Exists(mImportingFolderPath & "Schema.ini")) AndAlso File.Exists(mImportingFolderPath & RENAMED_INSTALLED_SCHEMA_FILE_NAME) Then
            'rename to default
            Rename(mImportingFolderPath & RENAMED_INSTALLED_SCHEMA_FILE_NAME, mImportingFolderPath & "Schema.ini")
        Else
            'Must have been cancelled at some time. Clean up everything???
        End If

    End Sub

    ''' <summary>
    ''' Human-readable labels, one per ALLDATA_FIELDS entry at the same index. Entries 0 to 4 label
    ''' the schema header lines, and entry i from 5 up labels Col(i-4), so entry 5 labels Col1. A
    ''' new array is built on every read.
    ''' </summary>
    Public ReadOnly Property ALLDATA_DESCRIPTIONS() As String()
        Get
            Dim desc(79) As String
            desc(0) = "Schema Title"
            desc(1) = "Column Header Indicator"
            desc(2) = "Character Set"
            desc(3) = "Format"
            desc(4) = "Decimal Symbol"
            ' The three entries marked with an asterisk, indexes 5 to 7, are the ones listed in
            ' REQUIRED_MAPPING_INDEXES.
            desc(5) = "*Baby Medical ID"
            desc(6) = "*Baby Birth Date"
            desc(7) = "*Baby Last Name"
            desc(8) = "Baby First Name"
            desc(9) = "Baby Middle Initial"
            desc(10) = "Birth Hospital CODE"
            desc(11) = "Screening Site CODE"
            desc(12) = "Baby Sex"
            desc(13) = "Nursery Level CODE"
            desc(14) = "Baby Birth Time"
            desc(15) = "Multi-birth CODE"
            desc(16) = "Birth Weight in Grams"
            desc(17) = "Days in NICU"
            desc(18) = "Delivery Type CODE"
            desc(19) = "Discharge Date"
            desc(20) = "Doctor CODE"
            desc(21) = "Insurance Type CODE"
            desc(22) = "Baby Notes"
            desc(23) = "Baby Race CODE"
            desc(24) = "Gestational Period"
            desc(25) = "Custom Tracking Var 1 CODE"
            desc(26) = "Custom Tracking Var 2 CODE"
            desc(27) = "Custom Tracking Var 3 CODE"
            desc(28) = "Baby Alternate ID"
            desc(29) = "Mother Medical ID"
            desc(30) = "Mother Last"
            desc(31) = "Mother First"
            desc(32) = "Mother Middle Initial"
            desc(33) = "Mother Address Line 1"
            desc(34) = "Mother Address Line 2"
            desc(35) = "Mother City"
            desc(36) = "Mother State"
            desc(37) = "Mother Zip"
            desc(38) = "Mother Phone"
            desc(39) = "Mother Race CODE"
            desc(40) = "Mother Language CODE"
            desc(41) = "Mother Birth Date"
            desc(42) = "Mother Admission Date"
            desc(43) = "Mother Discharge Date"
            desc(44) = "Mother Maiden Name"
            desc(45) = "Contact Type CODE"
            desc(46) = "Mother Phone 2"
            desc(47) = "Mother Phone 3"
            desc(48) = "Mother Preference  Y/N"
            desc(49) = "Left Ear Screening Result CODE"
            desc(50) = "Left Ear Screening Date"
            desc(51) = "Left Ear Screener CODE"
            desc(52) = "Right Ear Screening Result CODE"
            desc(53) = "Right Ear Screening Date"
            desc(54) = "Right Ear Screener CODE"
            desc(55) = "+Screening Type CODE"
            desc(56) = "+Screening Stage CODE"
            desc(57) = "Left Ear Screening ID"
            desc(58) = "Right Ear Screening Result"
            desc(59) = "(Not Used)"
            desc(60) = "Risk Family History Y/N"
            desc(61) = "Risk Birth weight Y/N"
            desc(62) = "Risk ME Y/N"
            desc(63) = "Risk OD Y/N"
            desc(64) = "Risk HL Y/N"
            desc(65) = "Risk HY Y/N"
            desc(66) = "Risk CI Y/N"
            desc(67) = "Risk CF Y/N"
            desc(68) = "Risk Mechanical Ventilation Y/N"
            desc(69) = "Risk Low Apgar Y/N"
            desc(70) = "Risk (Other)"
            desc(71) = "Risk RILLNICU Y/N"
            desc(72) = "Risk Caregiver Concern Y/N"
            desc(73) = "Risk Head Trauma Y/N"
            desc(74) = "Risk ROMEFF Y/N"
            desc(75) = "Risk RSYNPHL Y/N"
            desc(76) = "Risk RNEONATI Y/N"
            desc(77) = "Mother County"
            desc(78) = "Mother Ethnicity GUID"
            desc(79) = "Mother Education GUID"
            Return desc
        End Get
    End Property


    ''' <summary>
    ''' Schema.ini lines for the standard target file, Col1 to Col75 at indexes 5 to 79. The header
    ''' lines here are not the ones PrepareFolderForUserDefinedImport writes, and
    ''' AllDataMappingColumnList filters them out. A new array is built on every read.
    ''' </summary>
    Public ReadOnly Property ALLDATA_FIELDS() As String()
        Get
            Dim fields(79) As String
            'NOTE THAT THE ERROR LOG FOR TARGET DATA FILE USES THE DESCRIPTION ABOVE (SO IS IN MYSCR TERMS)
            'NOTE THAT THE ERROR LOG FOR THE SOURCE DATA IS IN TERMS OF THE INCOMING DATA (NOT DESCRIPTION ABOVE)
            fields(0) = "[ALLDATA.txt]"  'this will be replaced by the user defined file name
            fields(1) = "ColNameHeader=False"
            fields(2) = "CharacterSet=ANSI"
            fields(3) = "Format=CSVDelimited"
            fields(4) = "DecimalSymbol=."
            fields(5) = "Col1=CMID Char Width 40"
            fields(6) = "Col2=CDOB Char width 12"
            fields(7) = "Col3=CLAST Char Width 50"
            fields(8) = "Col4=CFIRST Char width 50"
            fields(9) = "Col5=CINITIAL Char Width 1"
            fields(10) = "Col6=HOSP_CODE Char Width 5"
            fields(11) = "Col7=SCRN_SITE Char Width 5"
            fields(12) = "Col8=SEX Char Width 1"
            fields(13) = "Col9=TYPE Char Width 1"
            fields(14) = "Col10=CTOB Char Width 8"
            fields(15) = "Col11=MULTI_CODE Char Width 1"
            fields(16) = "Col12=BW_GRAMS Integer"
            fields(17) = "Col13=CICUDAYS Integer"
            fields(18) = "Col14=CDELTYPE Char Width 1"
            fields(19) = "Col15=CDISDTE Char width 12"
            fields(20) = "Col16=PE_ID Char Width 4"
            fields(21) = "Col17=INS_CODE Char Width 2"
            fields(22) = "Col18=NOTES Char Width 255"
            fields(23) = "Col19=RACE Char Width 2"
            fields(24) = "Col20=CGESTTIME Char Width 2"
            fields(25) = "Col21=TRKVAR1 Char Width 30"
            fields(26) = "Col22=TRKVAR2 Char Width 30"
            fields(27) = "Col23=TRKVAR3 Char Width 30"
            fields(28) = "Col24=BIRTH_ID Char Width 40"
            fields(29) = "Col25=MIDNUM Char Width 50"
            fields(30) = "Col26=MLAST Char Width 50"
            fields(31) = "Col27=MFIRST Char Width 50"
            fields(32) = "Col28=MINITIAL Char Width 50"
            fields(33) = "Col29=MADD Char Width 30"
            fields(34) = "Col30=MADD2 Char Width 30"
            fields(35) = "Col31=MCTY_TOWN Char Width 16"
            fields(36) = "Col32=MSTATE Char Width 20"
            fields(37) = "Col33=MZIP Char Width 10"
            fields(38) = "Col34=M_PHONE Char Width 19"
            fields(39) = "Col35=MRACE Char Width 2"
            fields(40) = "Col36=M_LANG Char Width 2"
            fields(41) = "Col37=M_BIRTH Char width 12"
            fields(42) = "Col38=MAdmDate Char width 12"
            fields(43) = "Col39=MDisDate Char width 12"
            fields(44) = "Col40=MMAIDEN Char Width 20"
            fields(45) = "Col41=MCONTTYPE Char Width 2"
            fields(46) = "Col42=MPhone1 Char Width 19"
            fields(47) = "Col43=MPhone2 Char Width 19"
            fields(48) = "Col44=MPREFER Integer"
            fields(49) = "Col45=SCRNLTEAR Char Width 1"
            fields(50) = "Col46=SCRNLTDTE Char width 12"
            fields(51) = "Col47=SCRNLTSCR Char Width 3"
            fields(52) = "Col48=SCRNRTEAR Char Width 1"
            fields(53) = "Col49=SCRNRTDTE Char width 12"
            fields(54) = "Col50=SCRNRTSCR Char Width 3"
            fields(55) = "Col51=SCRN_TYPE Char Width 1"
            fields(56) = "Col52=STAGE Char Width 1"
            fields(57) = "Col53=SCRNLTID Char Width 12"
            fields(58) = "Col54=SCRNRTID Char Width 12"
            fields(59) = "Col55=SCRN_SITEX Char Width 5"
            fields(60) = "Col56=FX Char Width 1"
            fields(61) = "Col57=BW Char Width 1"
            fields(62) = "Col58=ME Char Width 1"
            fields(63) = "Col59=OD Char Width 1"
            fields(64) = "Col60=HL Char Width 1"
            fields(65) = "Col61=HY Char Width 1"
            fields(66) = "Col62=CI Char Width 1"
            fields(67) = "Col63=CF Char Width 1"
            fields(68) = "Col64=MV Char Width 1"
            fields(69) = "Col65=AP Char Width 1"
            fields(70) = "Col66=OTHER Char Width 30"
            fields(71) = "Col67=RILLNICU Char Width 1"
            fields(72) = "Col68=RCAREGC Char Width 1"
            fields(73) = "Col69=RHEADT Char Width 1"
            fields(74) = "Col70=ROMEFF Char Width 1"
            fields(75) = "Col71=RSYNPHL Char Width 1"
            fields(76) = "Col72=RNEONATI Char Width 1"
            fields(77) = "Col73=MCOUNTY Char Width 50"
            fields(78) = "Col74=ETHNICITY Char Width 36"
            fields(79) = "Col75=EDUCATION Char Width 36"
            Return fields
        End Get
    End Property

    ''' <summary>
    ''' Zero-based indexes into ALLDATA_DESCRIPTIONS and ALLDATA_FIELDS; 5, 6 and 7 select Col1 to
    ''' Col3, the baby medical ID, birth date and last name.
    ''' </summary>
    Public ReadOnly Property REQUIRED_MAPPING_INDEXES() As Integer()
        Get
            'NOTE THAT THE REQUIRED ENTRIES CORRESPOND TO THE INDEXES OF THE ALLDATA_DESCRIPTIONS
            'THESE ARE ZERO BASED SO THE REQUIRED VALUES HERE ARE MEANT TO BE 1 LESS
            Dim indexes(2) As Integer 'basically a field index is required only if a field label appears, allowing the user to define an equipment type with as much or as little data as he/she wants
            indexes(0) = 5
            indexes(1) = 6
            indexes(2) = 7
            Return indexes
        End Get
    End Property

    ''' <summary>
    ''' Lists the target columns as rows, each holding the schema text after ColN= together with its
    ''' description. Index 0 and the CharacterSet, Format and DecimalSymbol lines fail the COL test,
    ''' and ColNameHeader is excluded separately, so the result holds 75 rows, Col1 through Col75.
    ''' </summary>
    Public Function AllDataMappingColumnList() As DataTable
        'column_schema_line, column_info
        Dim tbl As New DataTable("TargetFile")
        Dim new_row As DataRow
        Dim i As Integer

        tbl.Columns.Add("column_schema_line", System.Type.GetType("System.String"))
        tbl.Columns.Add("column_info", System.Type.GetType("System.String"))

        For i = 0 To ALLDATA_FIELDS.Length - 1
            If ALLDATA_FIELDS(i).ToUpper.StartsWith("COL") AndAlso Not ALLDATA_FIELDS(i).ToUpper.StartsWith("COLNAME") Then 'fields and descriptions should line up
                new_row = tbl.NewRow
                ' Everything after the first equals sign is kept: "Col1=CMID Char Width 40"
                ' becomes "CMID Char Width 40".
                new_row("column_schema_line") = ALLDATA_FIELDS(i).Substring(ALLDATA_FIELDS(i).IndexOf("="c) + 1)
                new_row("column_info") = ALLDATA_DESCRIPTIONS(i)
                tbl.Rows.Add(new_row)
            End If
        Next
        Return tbl
    End Function

    ''' <summary>
    ''' Expects the full schema line, prefix included, and compares it with each field line in upper
    ''' case, so "COL2=CDOB CHAR WIDTH 12" returns "*Baby Birth Date". A bare schema text without
    ''' the prefix finds no match.
    ''' </summary>
    Public Function GetAllDataDescriptionForSchemaLine(ByVal schema_line As String) As String
        'returns the description for the passed "ColX" schema line

        Dim description As String = ""
        Dim found As Boolean = False
        Dim i As Integer = 0
        ' The search stops at the first match, so the earliest matching index supplies the
        ' description.
        While i < ALLDATA_FIELDS.Length AndAlso Not found
            If ALLDATA_FIELDS(i).ToUpper = schema_line Then
                description = ALLDATA_DESCRIPTIONS(i)
                found = True
            End If

            i += 1
        End While

        ' With no match, the input line is returned as its own description instead of an empty
        ' string.
        If Not found Then description = schema_line
        Return description 'failure to find description means an error should be passed to the ws_import table
    End Function

End Class
