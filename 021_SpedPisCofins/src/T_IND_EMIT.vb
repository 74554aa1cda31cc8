''' <summary>
''' Issuer indicator: own issue is 0 and third-party issue is implicitly 1.
''' </summary>
Public Enum T_IND_EMIT
    tiEmissProp = 0
    tiEmissTerc
End Enum
