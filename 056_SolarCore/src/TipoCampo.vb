''' <summary>
''' The field kinds of SolarTextBox2, with the values of SolarTextBox_.TipoCampo.
''' The kind of value that the box holds; names of one kind share its value: 1 letters only,
''' 2 letters and digits, 3 a date, 4 digits only (codes, documents, phones), 5 a decimal number
''' (value, money, percentage) shown with MEUDecimais places, 6 any text, 7 an e-mail address,
''' 8 text in capitals, 9 text without accents.
''' </summary>
Public Enum TipoCampo
    Alfanumerico_com_Ponto_Alem_Acento = 2
    Valor = 5
    Dinheiro = 5
    Normal = 6
    PERMITE_TUDO = 6
End Enum
