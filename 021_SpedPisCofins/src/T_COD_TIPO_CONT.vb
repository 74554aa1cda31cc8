''' <summary>
''' Two contribution type codes with the explicit values one and two.
''' </summary>
Public Enum T_COD_TIPO_CONT
    ctcApurAliqBasica = 1
    ctcApurAliqEspecifica = 2
End Enum
