''' <summary>
''' Revenue indicators that count implicitly from 0 to 8, then ti_OutrRec set explicitly to 9.
''' </summary>
Public Enum T_IND_REC
    ti_RecProServPrest = 0
    ti_RecPropCobrDeb
    ti_RecPropVendServPrePagFatAnt
    ti_RecPropVendServPrePagFatPer
    ti_OutrRecPropServComTelecom
    ti_RecProCo_Fat
    ti_RecPropfatPerFut
    ti_OutrRecPropNatNCom
    ti_OutrRecTerc
    ti_OutrRec = 9
End Enum
