''' <summary>
''' Byte-backed bookkeeping type: 0 for original and 1 for rectifying.
''' </summary>
Public Enum T_TIPO_ESCRIT As Byte

    tpOriginal = 0
    tpRetificadora = 1
End Enum
