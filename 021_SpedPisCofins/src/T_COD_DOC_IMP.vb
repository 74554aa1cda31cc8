''' <summary>
''' Two import document kinds, numbered from zero rather than one.
''' </summary>
Public Enum T_COD_DOC_IMP
    tiDeclImp = 0
    tiDeclSimpImp = 1
End Enum
