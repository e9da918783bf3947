''' <summary>
''' Lists four flat rate kinds, each pinned to an explicit integer from 0 to 3.
''' </summary>
Public Enum FlatRateType
    Supplamental = 0
    Bonus = 1
    HighestRate = 2
    Other = 3
End Enum
