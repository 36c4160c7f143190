''' <summary>
''' Builds the list of database tables to export as text files, each described by the columns to
''' write, the source table name, the output file's base name and a key column. One public entry
''' point calls ten private Create methods. Each method constructs a TextFileInfoElement and stores
''' it at its own hard-coded index of a shared array, and the entry point then returns that array.
''' The methods share only that array, so the order of elements comes from their indexes, not from
''' the order of the calls. Two layouts occur: party tables keyed on alt_id with id as the last
''' column, and code tables keyed on alt_code with code as the last column.
''' </summary>
Friend Class TextFileInfoElementFactory

    ''' <summary>
    ''' Ten fixed slots, 0 to 9, each filled by one Create method. A new export needs a larger array
    ''' and its own index, otherwise it overwrites a slot or throws IndexOutOfRangeException.
    ''' </summary>
    Private Shared elements(9) As TextFileInfoElement

    ''' <summary>
    ''' Refills the same shared array on every call and returns that array itself. The order here is
    ''' the order in which files are checked and written.
    ''' </summary>
    Public Shared Function GetElementsToExportToTextFile() As TextFileInfoElement()

        ' Each call replaces all ten slots with new objects, so a caller's edits to an earlier
        ' returned array are overwritten. The slot indexes used inside the Create methods happen
        ' to match this call order.
        CreatePhysicianElement()
        CreateAudiologistElement()
        CreateScreenerElement()
        CreateEIPartyElement()
        CreateFacilityElement()
        CreateNurseryLevelElement()
        CreateRaceElement()
        CreateInsuranceTypeElement()
        CreateContactRoleTypeElement()
        CreateObjectPropertyNameElement()

        ' Callers get the shared array itself, not a copy, so writing into it changes what the
        ' factory holds until the next call refills it.
        Return elements

    End Function

    ''' <summary>
    ''' Slot 0 maps the Physician table to the Pednames file, with fifteen fields keyed on alt_id.
    ''' </summary>
    Private Shared Sub CreatePhysicianElement()

        ' Array order is field order in the file; the last column is written with no trailing
        ' delimiter. Every name must exist in the table, or DataRow.Item throws an
        ' ArgumentException.
        Dim columns_to_write() As String = New String() {"alt_id", _
                                                    "last_name", _
                                                    "first_name", _
                                                    "organization", _
                                                    "Address_Line1", _
                                                    "Address_Line2", _
                                                    "city", _
                                                    "state", _
                                                    "zip", _
                                                    "phone_number1", _
                                                    "phone_number2", _
                                                    "visibility", _
                                                    "marked", _
                                                    "email_address", _
                                                    "id"}
        Dim table_name As String = "Physician"
        ' The converter appends ".txt", giving "Pednames.txt" in the export directory.
        Dim textFileName As String = "Pednames"

        ' The key column passed last is also the first entry of columns_to_write, as it is in
        ' every element built here.
        elements(0) = New TextFileInfoElement(columns_to_write, table_name, _
                                              textFileName, "alt_id")

    End Sub

    ''' <summary>
    ''' Slot 1 has six fields, the same as Screener plus audsig just before id.
    ''' </summary>
    Private Shared Sub CreateAudiologistElement()

        Dim columns_to_write() As String = New String() {"alt_id", _
                                                   "party_name", _
                                                   "list_order", _
                                                   "visibility", _
                                                   "audsig", _
                                                   "id"}
        Dim table_name As String = "Audiologist"
        ' File base names do not follow table names, so the table-to-file mapping is recorded only
        ' in these pairs.
        Dim textFileName As String = "audnetid"
        elements(1) = New TextFileInfoElement(columns_to_write, table_name, _
                                              textFileName, "alt_id")

    End Sub

    ''' <summary>
    ''' Slot 2 has five fields, the smallest party layout in this class.
    ''' </summary>
    Private Shared Sub CreateScreenerElement()

        Dim columns_to_write() As String = New String() {"alt_id", _
                                                    "party_name", _
                                                    "list_order", _
                                                    "visibility", _
                                                    "id"}
        Dim table_name As String = "Screener"
        Dim textFileName As String = "screener"
        elements(2) = New TextFileInfoElement(columns_to_write, table_name, _
                                              textFileName, "alt_id")

    End Sub

    ''' <summary>
    ''' Slot 3 has sixteen fields, the widest layout here.
    ''' </summary>
    Private Shared Sub CreateEIPartyElement()

        ' Same columns as Physician with list_order inserted after marked, so the two files match
        ' up to field thirteen and differ from field fourteen on.
        Dim columns_to_write() As String = New String() {"alt_id", _
                                                   "last_name", _
                                                   "first_name", _
                                                   "organization", _
                                                   "Address_Line1", _
                                                   "Address_Line2", _
                                                   "city", _
                                                   "state", _
                                                   "zip", _
                                                   "phone_number1", _
                                                   "phone_number2", _
                                                   "visibility", _
                                                   "marked", _
                                                   "list_order", _
                                                   "email_address", _
                                                   "id"}
        Dim table_name As String = "EI_Party"
        Dim textFileName As String = "Early_In"

        elements(3) = New TextFileInfoElement(columns_to_write, table_name, _
                                              textFileName, "alt_id")

    End Sub

    ''' <summary>
    ''' Slot 4 maps the Facility table to the Hospital file.
    ''' </summary>
    Private Shared Sub CreateFacilityElement()

        ' Here visibility comes before list_order, the reverse of Audiologist and Screener, and
        ' state_code is added just before id.
        Dim columns_to_write() As String = New String() {"alt_id", _
                                                    "party_name", _
                                                    "visibility", _
                                                    "list_order", _
                                                    "state_code", _
                                                    "id"}
        Dim table_name As String = "Facility"
        Dim textFileName As String = "Hospital"

        elements(4) = New TextFileInfoElement(columns_to_write, table_name, _
                                              textFileName, "alt_id")

    End Sub

    ''' <summary>
    ''' Slot 5 is the first of the five code tables.
    ''' </summary>
    Private Shared Sub CreateNurseryLevelElement()

        ' Code tables below are keyed on alt_code instead of alt_id; a row is skipped when its key
        ' is null or blank.
        Dim columns_to_write() As String = New String() {"alt_code", _
                                                    "description", _
                                                    "list_order", _
                                                    "visibility", _
                                                    "code"}
        Dim table_name As String = "Nursery_Level"
        Dim textFileName As String = "Nur_Type"

        elements(5) = New TextFileInfoElement(columns_to_write, table_name, _
                                              textFileName, "alt_code")

    End Sub

    ''' <summary>
    ''' Slot 6 has the same five-column layout as Nursery_Level and Contact_Role_Type.
    ''' </summary>
    Private Shared Sub CreateRaceElement()

        Dim columns_to_write() As String = New String() {"alt_code", _
                                                         "description", _
                                                         "list_order", _
                                                         "visibility", _
                                                         "code"}
        Dim table_name As String = "Race"
        Dim textFileName As String = "race"

        elements(6) = New TextFileInfoElement(columns_to_write, table_name, _
                                              textFileName, "alt_code")

    End Sub

    ''' <summary>
    ''' Slot 7.
    ''' </summary>
    Private Shared Sub CreateInsuranceTypeElement()

        ' Unlike the other code tables, description comes after visibility here, so this file's
        ' field order differs.
        Dim columns_to_write() As String = New String() {"alt_code", _
                                                         "list_order", _
                                                         "visibility", _
                                                         "description", _
                                                         "code"}
        ' Because of the column order above, description is the fourth field in ins_prog, while
        ' race and the other five-field code files carry it second.
        Dim table_name As String = "Insurance_Type"
        Dim textFileName As String = "ins_prog"

        elements(7) = New TextFileInfoElement(columns_to_write, table_name, _
                                              textFileName, "alt_code")

    End Sub

    ''' <summary>
    ''' Slot 8 has a layout identical to Race.
    ''' </summary>
    Private Shared Sub CreateContactRoleTypeElement()

        Dim columns_to_write() As String = New String() {"alt_code", _
                                                         "description", _
                                                         "list_order", _
                                                         "visibility", _
                                                         "code"}
        Dim table_name As String = "Contact_Role_Type"
        Dim textFileName As String = "adm_rela"

        elements(8) = New TextFileInfoElement(columns_to_write, table_name, _
                                              textFileName, "alt_code")

    End Sub

    ''' <summary>
    ''' Slot 9 is the last index the ten-slot array allows.
    ''' </summary>
    Private Shared Sub CreateObjectPropertyNameElement()

        ' Only this table also exports possible_values, giving six fields per line instead of
        ' five.
        Dim columns_to_write() As String = New String() {"alt_code", _
                                                         "description", _
                                                         "list_order", _
                                                         "visibility", _
                                                         "possible_values", _
                                                         "code"}
        Dim table_name As String = "Object_Property_Name"
        ' trk_vars lines still end with code after possible_values, which keeps code last as in
        ' every code-table file.
        Dim textFileName As String = "trk_vars"

        elements(9) = New TextFileInfoElement(columns_to_write, table_name, _
                                              textFileName, "alt_code")

    End Sub

End Class
