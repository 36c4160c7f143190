''' <summary>
''' The eight DBF export descriptions, in the order DBFFileInfoElementFactory builds them. Each
''' value is the slot of its element in the factory's array.
''' </summary>
Friend Enum DBFFileInfo As Integer
    Physician = 0
    Audiologist = 1
    Screener = 2
    EIParty = 3
    Facility = 4
    NurseryLevel = 5
    HSPhysician = 6
    HSScreener = 7
End Enum
