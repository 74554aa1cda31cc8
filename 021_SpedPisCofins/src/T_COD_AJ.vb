''' <summary>
''' Values run 1 to 6; a zero-initialised T_COD_AJ is 0 and matches no member.
''' </summary>
Public Enum T_COD_AJ
    ''' <summary>
    ''' Tabela VI
    ''' </summary>
    ticodAJUI = 1
    ''' <summary>
    ''' Tabela VI
    ''' </summary>
    ticodAJUII = 2
    ''' <summary>
    ''' Tabela VI
    ''' </summary>
    ticodAJUIII = 3
    ''' <summary>
    ''' Tabela VI
    ''' </summary>
    ticodAJUIV = 4
    ''' <summary>
    ''' Tabela VI
    ''' </summary>
    ticodAJUV = 5
    ''' <summary>
    ''' Tabela VI
    ''' </summary>
    ticodAJUVI = 6

End Enum
