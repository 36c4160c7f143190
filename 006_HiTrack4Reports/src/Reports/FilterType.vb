Namespace Reports
     <CLSCompliant(True)> Public Enum FilterType
        DateFilter = 0
        NumericFilter = 1
        StringFilter = 2
        ChoiceFilter = 3
        ExistsInSubqueryFilter = 4
    End Enum
End Namespace
