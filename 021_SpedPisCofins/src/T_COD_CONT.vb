''' <summary>
''' Members B, C and D take the implicit values 2, 3 and 4. The rest jump to explicit codes, the
''' last of which is 99.
''' </summary>
Public Enum T_COD_CONT
    tiCODCONTA = 1
    tiCODCONTB
    tiCODCONTC
    tiCODCONTD
    tiCODCONTE = 31
    tiCODCONTF = 32
    tiCODCONTG = 51
    tiCODCONTH = 52

    tiCODCONTI = 53

    tiCODCONTJ = 54

    tiCODCONTL = 71

    tiCODCONTM = 72

    tiCODCONTN = 99

End Enum
