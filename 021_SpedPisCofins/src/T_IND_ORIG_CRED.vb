''' <summary>
''' tiOperImport takes 1 implicitly, and the default is tiOperMercInt.
''' </summary>
Public Enum T_IND_ORIG_CRED
    tiOperMercInt = 0
    tiOperImport
End Enum
