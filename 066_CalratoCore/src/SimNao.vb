''' <summary>A yes/no option of the program's controls.</summary>
Public Enum SimNao
    Nao = 0
    Sim = 1
End Enum
