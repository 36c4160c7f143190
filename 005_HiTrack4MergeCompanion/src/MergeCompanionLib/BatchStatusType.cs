namespace MergeCompanionLib
{
    /// <summary>
    /// Batch results the Merge Companion service returns; the numbers are those of the business
    /// layer's Merger.BatchStatus (90, 97, 98 and 99 are written as literals in MainForm).
    /// </summary>
    public enum BatchStatusType
    {
        bs_success = 0,             // MergeSuccessfulNoProblems
        bs_partial_success = 1,     // WaitingForManualResolution
        bs_unknown_codes = 2,       // UnknownCodesExist
        bs_interface_error = 3,     // BadConnections
        bs_critical_error = 4,      // UserAbortedBecauseOfError
        bs_nothing_to_merge = 5     // NoRowsToMerge
    }
}
