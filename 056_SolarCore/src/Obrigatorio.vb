''' <summary>For SolarTextBox2. Whether the screen requires a value in the box: 1 required, 0 optional.</summary>
Public Enum Obrigatorio
    Nao = 0
    Sim_Bloqueia = 1
End Enum
