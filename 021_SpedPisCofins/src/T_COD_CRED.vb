''' <summary>
''' Explicit credit codes: 4, then 31, 32, 51, 52, 54, 71, 72 and finally 99.
''' </summary>
Public Enum T_COD_CRED
    tiTabelaCODCREDI = 4

    tiTabelaCODCREDII = 31
    tiTabelaCODCREDIII = 32
    tiTabelaCODCREDIV = 51
    tiTabelaCODCREDV = 52
    tiTabelaCODCREDVI = 54
    tiTabelaCODCREDVII = 71
    tiTabelaCODCREDVIII = 72
    tiTabelaCODCREDIX = 99

End Enum
