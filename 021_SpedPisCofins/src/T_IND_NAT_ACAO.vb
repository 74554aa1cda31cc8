''' <summary>
''' Eight action nature codes counting from 1 to 8, then 99 for tiOutros.
''' </summary>
Public Enum T_IND_NAT_ACAO
    tiDecJudTranJulFavPesJur = 1
    tiDecJudNTranJulFavPesJur
    tiDecJudLimManSeg
    tiDecJurLimMedCau
    tiDecJudAntTut
    tiDecJudVinDepAdmJudMontInt
    tiMedJudPesJurNAutor
    tiSumVincAproSTF
    tiOutros = 99
End Enum
