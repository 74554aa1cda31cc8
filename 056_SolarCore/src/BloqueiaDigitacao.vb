''' <summary>
''' For SolarTextBox2, with the values of SolarTextBox_.BloqueiaDigitacao.
''' Whether typing is held to the kind of value of the box (MEUTipodeCampo): 1 (Sim and the other
''' names that block) lets through only the characters of that kind, 0 (Nao, Livre, ...) lets
''' everything through.
''' </summary>
Public Enum BloqueiaDigitacao
    Nao = 0
    Sim = 1
    Bloqueia_Sim = 1
End Enum
