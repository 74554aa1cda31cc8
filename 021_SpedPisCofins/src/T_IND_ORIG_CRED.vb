''' <summary>
''' tiOperImport takes 1 implicitly, and the default is tiOperMercInt.
''' </summary>
Public Enum T_IND_ORIG_CRED
    tiOperMercInt = 0
    tiOperImport
    ' No credit origin: A170 writes an empty field for it.
    NaoEspecificado = 9
End Enum
