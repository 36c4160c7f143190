''' <summary>
''' Merge views whose rows hang off a person through their second key column (the person a
''' medical id or a household contact belongs to), so cascades use that key instead of the first.
''' </summary>
Public Enum HTViews As Integer
    IdentifiersViewCode = Merger.MergeViews.Person_Medical_ID
    HouseHoldViewCode = Merger.MergeViews.Contact_Role
End Enum
