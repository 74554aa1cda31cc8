''' <summary>For SolarTextBox2. The size of text that the designer chose; the control's Font is what is drawn.</summary>
Public Enum MetroTextBoxSize
    Small = 0
    Big = 1
    Medium = 2
End Enum
