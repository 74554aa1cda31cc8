''' <summary>
''' Freight indicators 0, 1 and 2 in sequence, then 9 for tiSemCobFret.
''' </summary>
Public Enum T_IND_FRT
    tiTerceiros = 0
    tiEmitente
    tiDestinatario
    tiSemCobFret = 9
End Enum
