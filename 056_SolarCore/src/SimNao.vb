''' <summary>Yes or no: 1 yes (Sim), 0 no (Nao and the other spellings).</summary>
Public Enum SimNao
    Nao = 0
    Não = 0
    NaoDefinido = 0
    NÂO = 0
    N = 0
    Sim = 1
    _SIM = 1
End Enum
