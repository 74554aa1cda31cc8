''' <summary>
''' Three incidence codes with the explicit values one, two and three.
''' </summary>
Public Enum T_COD_INC_TRIB
    citCumulativo = 1
    citNaoCumulativo = 2

    citAmbos = 3
End Enum
