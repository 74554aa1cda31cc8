''' <summary>
''' Credit codes in three hundred-series groups. The hundreds digit matches the group number in the
''' member names, and the last two digits give the item. Every group skips x07 and ends at x99.
''' </summary>
Public Enum T_COD_CRED2
    'Tabela COD_CRED
    tiTabelaCODCREDI = 101
    tiTabelaCODCREDII = 102
    tiTabelaCODCREDIII = 103
    tiTabelaCODCREDIV = 104
    tiTabelaCODCREDV = 105
    tiTabelaCODCREDVI = 106
    tiTabelaCODCREDVII = 108
    tiTabelaCODCREDVIII = 109
    tiTabelaCODCREDIX = 199

    ''' <summary>
    ''' The second group follows the first but has no counterpart to 109.
    ''' </summary>
    tiTabelaCODCRED2I = 201
    tiTabelaCODCRED2II = 202
    tiTabelaCODCRED2III = 203
    tiTabelaCODCRED2IV = 204
    tiTabelaCODCRED2V = 205
    tiTabelaCODCRED2VI = 206
    tiTabelaCODCRED2VII = 208
    tiTabelaCODCRED2IX = 299

    ''' <summary>
    ''' The third group matches the second, with 308 and no 309.
    ''' </summary>
    tiTabelaCODCRED3I = 301
    tiTabelaCODCRED3II = 302
    tiTabelaCODCRED3III = 303
    tiTabelaCODCRED3IV = 304
    tiTabelaCODCRED3V = 305
    tiTabelaCODCRED3VI = 306
    tiTabelaCODCRED3VII = 308
    tiTabelaCODCRED3IX = 399

End Enum
