Public Class REGISTRO_C380
    '   Resumo diário de documentos fiscais emitidos por ECF e de Notas Fiscais de venda a consumidor emitidas por estabelecimento,
    'nas diversas operações:
    Public Sub New()
        REG_C381 = New List(Of REGISTRO_C381)
        REG_C385 = New List(Of REGISTRO_C385)
    End Sub

    '    Campo 01 - REG - Texto - fixo - obrigatório
    'Conteúdo: “C380“
    'Campo 02 - COD_MOD - Texto - tamanho 02 - obrigatório
    'Conteúdo: código do modelo do documento fiscal nas operações, conforme a Tabela 4.1.1.
    'Validação: Valor constante da Tabela 4.1.1 para o grupo Pis/Cofins e que fique compreendido no Bloco “C”.
    Public Property COD_MOD As String
    '    Campo 03 - DT_DOC_INI - Numérico - tamanho 08 - formato DDMMAAAA - obrigatório
    'Conteúdo: Data da emissão do primeiro documento fiscal constante no Resumo Diário.
    'Validação: Data contida no período da escrituração.
    Public Property DT_DOC_INI As Date
    '    Campo 04 - DT_DOC_FIN - Numérico - tamanho 08 - formato DDMMAAAA - obrigatório
    'Conteúdo: Data da emissão do último documento fiscal constante no Resumo Diário.
    'Validação: Data contida no período da escrituração.
    Public Property DT_DOC_FIN As Date
    '    Campo 05 - NUM_DOC_INI - Texto – tamanho variável 20 – obrigatório
    'Conteúdo: Número do primeiro documento fiscal emitido no dia.
    Public Property NUM_DOC_INI As String
    '    Campo 06 - NUM_DOC_FIN - Texto – tamanho variável 20 – obrigatório
    'Conteúdo: Número do último documento fiscal emitido no dia.
    Public Property NUM_DOC_FIN As String
    '    Campo 07 - VL_DOC - Numérico - tamanho 02 - obrigatório
    'Conteúdo: Soma dos valores totais dos documentos fiscais exceto cancelados.
    'Validação: Valor maior que zero.
    Public Property VL_DOC As Double
    '    Campo 08 - VL_DOC_CANC - Numérico - tamanho 02 - obrigatório
    'Conteúdo: Soma dos valores totais dos documentos fiscais emitidos no dia e que foram cancelados.
    'Validação: Valor maior ou igual a zero.
    Public Property VL_DOC_CANC As Double

    Public Property REG_C381 As List(Of REGISTRO_C381)
    Public Property REG_C385 As List(Of REGISTRO_C385)
    ''' <summary>
    ''' Returns only the C380 line. Entries in REG_C381 and REG_C385 are not included here and must
    ''' be written through their own RetornaRegistro.
    ''' </summary>
    Public Function RetornaRegistro() As String
        Dim str As String = ""
        str += "|C380|"
        str += Me.COD_MOD & "|"
        ' The date is written as eight digits, day then month then four-digit year, with leading
        ' zeros.
        str += Format(Me.DT_DOC_INI, "ddMMyyyy") & "|"
        str += Format(Me.DT_DOC_FIN, "ddMMyyy") & "|"
        str += Me.NUM_DOC_INI & "|"
        str += Me.NUM_DOC_FIN & "|"
        ' VL_DOC and VL_DOC_CANC are not nullable. A zero amount writes "0.00" rather than an
        ' empty field.
        str += Format(Me.VL_DOC, "0.00") & "|"
        str += Format(Me.VL_DOC_CANC, "0.00") & "|"
        Return str
    End Function

End Class
