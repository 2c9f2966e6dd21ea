' Stand-in for the enums of the FarPoint Spread ActiveX grid (FPSpreadADO) that LandeLia's spr*
' helpers pass to AxfpSpread.Action and AxfpSpread.SearchCol.
Namespace FPSpreadADO
    Public Enum ActionConstants
        ActionDeleteCol
        ActionDeleteRow
    End Enum

    Public Enum SearchFlagsConstants
        SearchFlagsNone
    End Enum
End Namespace
