Public Class REGISTRO_C198
    ' Campo 01 - REG - Texto - fixo - obrigatório
    'Conteúdo: “C198”.
    'Campo 02 - NUM_PROC - Texto - tamanho variável - obrigatório.
    'Conteúdo: Número do processo, se houver.
    'Validação: Valor existente no campo 02 no registro 1070.
    Public Property NUM_PROC As String
    '    Campo 03 - IND_PROC - Numérico - tamanho 01 - obrigatório
    'Conteúdo: Identificador da origem do processo (ver Tabela abaixo):
    'Validação: Valor da Tabela.
    Public Property IND_PROC As T_IND_PROC

    ''' <summary>
    ''' Produces "|C198|NUM_PROC|IND_PROC|". IND_PROC goes out as its text conversion, with no
    ''' padding.
    ''' </summary>
    Public Function RetornaRegistro() As String
        Dim str As String = ""
        str += "|C198|"
        str += Me.NUM_PROC & "|"
        str += Me.IND_PROC & "|"

        Return str
    End Function
End Class
