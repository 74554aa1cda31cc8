''' <summary>
''' Only 0 and 2 are defined, so casting 1 gives an unnamed value.
''' </summary>
Public Enum T_COD_SIT
    'Documento regular - Extemporâneo, se a escrituração se fizer após o prazo de vencimento, visando a fins de parcelamento, poderá indicar o código "00" - "Documento regular";

    tiDocReg = 0
    tiDocCanc = 2

End Enum
