''' <summary>
''' Movement indicator: data is present at 0 and absent at 1.
''' </summary>
Public Enum T_IND_MOV
    tiBloComDadadosInformados = 0
    tiBloSemDadosInformados
End Enum
