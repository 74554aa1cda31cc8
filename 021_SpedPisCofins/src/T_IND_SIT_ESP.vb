''' <summary>
''' Five special situation indicators counting implicitly from zero through four.
''' </summary>
Public Enum T_IND_SIT_ESP
    iseAbertura = 0
    iseCisao
    iseFusao
    iseCorporacao
    iseEncerramento
End Enum
