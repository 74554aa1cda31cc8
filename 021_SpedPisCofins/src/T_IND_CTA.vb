''' <summary>
''' Account kind indicator: tiSintetica is 0 and tiAnalitica is implicitly 1.
''' </summary>
Public Enum T_IND_CTA
    tiSintetica = 0
    tiAnalitica
End Enum
