''' <summary>
''' Builds the list of eight export descriptions that DBFFileConverter reads once, each one pairing
''' a dataset table with a dBASE file name. Each Create method fills three parallel arrays, source
''' columns, destination columns and widths, which must agree index by index, and then stores the
''' element in the shared array. The slot is chosen by the DBFFileInfo value, so the array order is
''' set by that enumeration, not by the order of the calls. Two dataset tables are each exported to
''' two files: Physician goes to both Pednames and peds, and Screener goes to both screener and
''' scrner.
''' </summary>
Friend Class DBFFileInfoElementFactory
    ''' <summary>
    ''' Upper bound 7 gives the eight slots filled below; every call refills this same array
    ''' instance and returns it.
    ''' </summary>
    Private Shared elements() As DBFFileInfoElement = New DBFFileInfoElement(7) {}

    ''' <summary>
    ''' The order of these calls does not matter, because each method writes to its own DBFFileInfo
    ''' slot.
    ''' </summary>
    Public Shared Function GetElementsToExportToDBFFile() As DBFFileInfoElement()
        CreatePhysicianElement()
        CreateAudiologistElement()
        CreateScreenerElement()
        CreateEIPartyElement()
        CreateFacilityElement()
        CreateNurseryLevelElement()
        CreateHSPhysicianElement()
        CreateHSScreenerElement()
        Return elements
    End Function

    Private Shared Sub CreatePhysicianElement()
        ' A source name must match a column of the dataset table; index i of this array is written
        ' to index i of the destination array.
        Dim source_columns() As String = New String(13) {}
        source_columns(0) = "alt_id"
        source_columns(1) = "last_name"
        source_columns(2) = "first_name"
        source_columns(3) = "organization"
        source_columns(4) = "Address_Line1"
        source_columns(5) = "Address_Line2"
        source_columns(6) = "city"
        source_columns(7) = "state"
        source_columns(8) = "zip"
        source_columns(9) = "phone_number1"
        source_columns(10) = "phone_number2"
        source_columns(11) = "visibility"
        source_columns(12) = "marked"
        source_columns(13) = "email_address"

        Dim destination_columns() As String = New String(13) {}
        destination_columns(0) = "PE_ID"
        destination_columns(1) = "PE_last"
        destination_columns(2) = "PE_first"
        destination_columns(3) = "PE_org"
        destination_columns(4) = "PE_Add1"
        destination_columns(5) = "PE_Add2"
        destination_columns(6) = "PE_city"
        destination_columns(7) = "PE_state"
        destination_columns(8) = "PE_zip"
        destination_columns(9) = "PE_phone1"
        destination_columns(10) = "PE_phone2"
        destination_columns(11) = "show"
        destination_columns(12) = "marked"
        destination_columns(13) = "emailadd"

        ' These widths only cut values at insert time; a created file still gets 100 characters
        ' for every text column.
        Dim width_this_many_columns(13) As Short
        width_this_many_columns(0) = 4
        width_this_many_columns(1) = 20
        width_this_many_columns(2) = 15
        width_this_many_columns(3) = 30
        width_this_many_columns(4) = 30
        width_this_many_columns(5) = 30
        width_this_many_columns(6) = 16
        width_this_many_columns(7) = 2
        width_this_many_columns(8) = 10
        width_this_many_columns(9) = 19
        width_this_many_columns(10) = 19
        width_this_many_columns(11) = 1
        ' "marked" is not "[order]", so it goes through ExtractStringValue, and a width of 0
        ' writes it as an empty string.
        width_this_many_columns(12) = 0
        width_this_many_columns(13) = 20

        ' The arguments are, in order, the three arrays, the dataset table name, the file name
        ' without ".dbf", and the key column that IsPrimaryKeyValid checks.
        elements(DBFFileInfo.Physician) = New DBFFileInfoElement(source_columns, destination_columns, width_this_many_columns, _
                                  "Physician", "Pednames", "alt_id")
    End Sub

    Private Shared Sub CreateAudiologistElement()
        Dim source_columns() As String = New String(4) {}
        source_columns(0) = "alt_id"
        source_columns(1) = "party_name"
        source_columns(2) = "list_order"
        source_columns(3) = "visibility"
        source_columns(4) = "audsig"

        Dim destination_columns() As String = New String(4) {}
        destination_columns(0) = "code"
        destination_columns(1) = "definition"
        ' Only a destination written exactly as "[order]" becomes a double column, so list_order
        ' is written as a number here.
        destination_columns(2) = "[order]"
        destination_columns(3) = "show"
        destination_columns(4) = "aud_sig"

        Dim width_this_many_columns(4) As Short
        width_this_many_columns(0) = 3
        width_this_many_columns(1) = 25
        ' This width is never read, because "[order]" values go through ExtractDoubleValue.
        width_this_many_columns(2) = 0
        width_this_many_columns(3) = 1
        width_this_many_columns(4) = 3

        elements(DBFFileInfo.Audiologist) = New DBFFileInfoElement(source_columns, destination_columns, width_this_many_columns, _
                                  "Audiologist", "audnetid", "alt_id")
    End Sub

    Private Shared Sub CreateScreenerElement()
        Dim source_columns() As String = New String(3) {}
        source_columns(0) = "alt_id"
        source_columns(1) = "party_name"
        source_columns(2) = "list_order"
        source_columns(3) = "visibility"

        Dim destination_columns() As String = New String(3) {}
        destination_columns(0) = "code"
        destination_columns(1) = "definition"
        destination_columns(2) = "[order]"
        destination_columns(3) = "show"

        Dim width_this_many_columns(3) As Short
        width_this_many_columns(0) = 3
        width_this_many_columns(1) = 25
        width_this_many_columns(2) = 0
        width_this_many_columns(3) = 1

        ' The Screener table is also the source for the HSScreener element, which produces a
        ' second file from the same rows.
        elements(DBFFileInfo.Screener) = New DBFFileInfoElement(source_columns, destination_columns, width_this_many_columns, _
                                  "Screener", "screener", "alt_id")

    End Sub

    Private Shared Sub CreateEIPartyElement()
        Dim source_columns() As String = New String(14) {}
        source_columns(0) = "alt_id"
        source_columns(1) = "last_name"
        source_columns(2) = "first_name"
        source_columns(3) = "organization"
        source_columns(4) = "Address_Line1"
        source_columns(5) = "Address_Line2"
        source_columns(6) = "city"
        source_columns(7) = "zip"
        source_columns(8) = "phone_number1"
        source_columns(9) = "phone_number2"
        source_columns(10) = "visibility"
        source_columns(11) = "marked"
        source_columns(12) = "list_order"
        source_columns(13) = "state"
        source_columns(14) = "email_address"

        Dim destination_columns() As String = New String(14) {}
        destination_columns(0) = "code"
        destination_columns(1) = "LastName"
        destination_columns(2) = "FirstName"
        destination_columns(3) = "organizati"
        destination_columns(4) = "Address1"
        destination_columns(5) = "Address2"
        destination_columns(6) = "city"
        destination_columns(7) = "zip"
        destination_columns(8) = "Phone1"
        destination_columns(9) = "Phone2"
        destination_columns(10) = "show"
        destination_columns(11) = "marked"
        ' list_order sits at index 12 in this element, and the "[order]" check is made by
        ' destination name, so its position does not matter.
        destination_columns(12) = "[order]"
        destination_columns(13) = "state"
        destination_columns(14) = "emailadd"

        Dim width_this_many_columns(14) As Short
        width_this_many_columns(0) = 5
        width_this_many_columns(1) = 30
        width_this_many_columns(2) = 30
        width_this_many_columns(3) = 30
        width_this_many_columns(4) = 30
        width_this_many_columns(5) = 30
        width_this_many_columns(6) = 16
        width_this_many_columns(7) = 10
        width_this_many_columns(8) = 19
        width_this_many_columns(9) = 19
        width_this_many_columns(10) = 2
        width_this_many_columns(11) = 1
        ' Unused, because this index is the "[order]" column.
        width_this_many_columns(12) = 20
        width_this_many_columns(13) = 2
        width_this_many_columns(14) = 20

        elements(DBFFileInfo.EIParty) = New DBFFileInfoElement(source_columns, destination_columns, width_this_many_columns, _
                                  "EI_Party", "Early_In", "alt_id")
    End Sub

    Private Shared Sub CreateFacilityElement()
        Dim source_columns() As String = New String(4) {}
        source_columns(0) = "alt_id"
        source_columns(1) = "party_name"
        source_columns(2) = "visibility"
        source_columns(3) = "list_order"
        source_columns(4) = "state_code"

        Dim destination_columns() As String = New String(4) {}
        destination_columns(0) = "code"
        destination_columns(1) = "definition"
        ' Here "show" comes before "[order]", unlike the other code tables, and its width of 1
        ' lines up with it at index 2.
        destination_columns(2) = "show"
        destination_columns(3) = "[order]"
        destination_columns(4) = "statecode"

        Dim width_this_many_columns(4) As Short
        width_this_many_columns(0) = 3
        width_this_many_columns(1) = 25
        width_this_many_columns(2) = 1
        width_this_many_columns(3) = 0
        width_this_many_columns(4) = 3

        elements(DBFFileInfo.Facility) = New DBFFileInfoElement(source_columns, destination_columns, width_this_many_columns, _
                                  "Facility", "Hospital", "alt_id")
    End Sub

    Private Shared Sub CreateNurseryLevelElement()
        Dim source_columns() As String = New String(3) {}
        ' Nursery levels are keyed and exported by alt_code rather than alt_id, and the same name
        ' is passed as the key below.
        source_columns(0) = "alt_code"
        source_columns(1) = "description"
        source_columns(2) = "list_order"
        source_columns(3) = "visibility"

        Dim destination_columns() As String = New String(3) {}
        destination_columns(0) = "code"
        destination_columns(1) = "definition"
        destination_columns(2) = "[order]"
        destination_columns(3) = "show"

        Dim width_this_many_columns(3) As Short
        width_this_many_columns(0) = 1
        width_this_many_columns(1) = 25
        width_this_many_columns(2) = 0
        width_this_many_columns(3) = 1

        ' "alt_code" is the key, so rows without an alt_code are not exported.
        elements(DBFFileInfo.NurseryLevel) = New DBFFileInfoElement(source_columns, destination_columns, width_this_many_columns, _
                                  "Nursery_Level", "Nur_Type", "alt_code")
    End Sub

    ''' <summary>
    ''' Exports the Physician table a second time to peds, using only a name column and the id.
    ''' </summary>
    Private Shared Sub CreateHSPhysicianElement()
        Dim source_columns() As String = New String(1) {}
        source_columns(0) = "hs_PE_NAME"
        source_columns(1) = "alt_id"

        Dim destination_columns() As String = New String(1) {}
        destination_columns(0) = "PE_NAME"
        destination_columns(1) = "PE_ID"

        Dim width_this_many_columns(1) As Short
        width_this_many_columns(0) = 50
        width_this_many_columns(1) = 4

        ' Shares the Physician table and its alt_id key with the Pednames element, so the same
        ' rows are skipped in both files.
        elements(DBFFileInfo.HSPhysician) = New DBFFileInfoElement(source_columns, destination_columns, width_this_many_columns, _
                                  "Physician", "peds", "alt_id")
    End Sub

    Private Shared Sub CreateHSScreenerElement()
        ' A single-column file; the "values(" list is closed on its first and only column.
        Dim source_columns() As String = New String(0) {}
        source_columns(0) = "hs_SCRNER_ID"

        Dim destination_columns() As String = New String(0) {}
        destination_columns(0) = "SCRNER_ID"

        Dim width_this_many_columns(0) As Short
        width_this_many_columns(0) = 31

        ' The key is alt_id even though only hs_SCRNER_ID is written, so the Screener table must
        ' still have an alt_id column.
        elements(DBFFileInfo.HSScreener) = New DBFFileInfoElement(source_columns, destination_columns, width_this_many_columns, _
                                  "Screener", "scrner", "alt_id")
    End Sub
End Class
