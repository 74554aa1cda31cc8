''' <summary>
''' Service execution location: 0 for in-country and 1 for abroad.
''' </summary>
Public Enum T_LOC_EXE_SERV
    tiExecutPais = 0
    tiExexutExt = 1
End Enum
