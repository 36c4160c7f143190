Namespace Reports
     ''' <summary>
     ''' Lists five report filter kinds, numbered 0 to 4; the short names below are aliases with the
     ''' same values.
     ''' </summary>
     <CLSCompliant(True)> Public Enum FilterType
        DateFilter = 0
        NumericFilter = 1
        StringFilter = 2
        ChoiceFilter = 3
        ExistsInSubqueryFilter = 4
        [Date] = DateFilter
        Number = NumericFilter
        [String] = StringFilter
        Choice = ChoiceFilter
        ''' <summary>
        ''' Boolean has value 4, so it equals ExistsInSubqueryFilter.
        ''' </summary>
        [Boolean] = ExistsInSubqueryFilter
    End Enum
End Namespace
