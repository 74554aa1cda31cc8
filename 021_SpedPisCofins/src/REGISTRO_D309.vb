''' <summary>
''' Registro D309: Processo Referenciado pelo D300
''' </summary>
Public Class REGISTRO_D309
    'Filho
    'Identificação dos processos/atos normativos que determinaram a não incidência da contribuição social sobre a
    'prestação do serviço, relacionados à nota fiscal consolidada de prestações de serviço de transporte na modalidade
    'rodoviário de cargas.
    '1 - NUM_PROC Número do processo, ato concessório ou número da decisão judicial C - - Caracter 50 O
    Public Property NUM_PROC As String
    ' 2 - IND_PROC Indicador da origem do processo: N - - Num. 01 O
    Public Property IND_PROC As T_IND_PROC

    ''' <summary>
    ''' Builds only the process line. REGISTRO_D300.RetornaRegistro does not include it, so it is
    ''' written separately.
    ''' </summary>
    Public Function RetornaRegistro() As String
        Dim linha As String = ""

        'Registro D309 - Processo Referenciado pelo D300
        linha = linha & "|D309|"
        ' An unset NUM_PROC yields an empty field.
        linha = linha & Me.NUM_PROC & "|"
        linha = linha & Me.IND_PROC & "|"


        Return linha
    End Function

End Class
