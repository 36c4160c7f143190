''' <summary>
''' Merge statuses a parent row may hold while the merger works on its dependants. The cascade
''' procedure receives them as the list of previous merge statuses it may change: a parent still
''' imported, matched, added, or held by unknown codes is marked as waiting on its dependants,
''' and a parent waiting on its dependants is released again after the clean-up.
''' </summary>
Public Enum HTOperations As Integer
    HTDetailsOperationCode = Merger.MergeRowStatus.Imported
    HTChangeLogOperationCode = Merger.MergeRowStatus.Matched
    HTHistoryOperationCode = Merger.MergeRowStatus.NoMatchFoundAdded
    ImportErrorsOperationCode = Merger.MergeRowStatus.UnknownCodes
    MergeViewErrorsOperationCode = Merger.MergeRowStatus.WaitingForDependants
End Enum
