''' <summary>
''' One C191 line. RetornaRegistro writes the fields in field-number order. A property added here
''' must be appended at its own field position, or every later field moves.
''' </summary>
Public Class REGISTRO_C191

    '    Campo 01 - REG - Texto - fixo - obrigatório
    '    Conteúdo: “C191”.
    'Campo 02 - CNPJ_CPF_PART - Texto - tamanho variável - obrigatório
    'Conteúdo: Preencher com o código de participante constante do registro 0150.
    'Validação: Valor existente no Campo 02 do Registro 0150.
    Public Property CNPJ_CPF_PART As String
    '    Campo 03 - CST_PIS - Numérico - tamanho 2 - obrigatório
    'Conteúdo: Preencher com o Código de Situação Tributária (CST) da Contribuição para o PIS/Pasep, conforme a Tabela indicada no item 4.3.3.
    'Validação: Valor da Tabela 4.3.3.
    '    Campo 04 - CFOP - Numérico - tamanho 4 - obrigatório
    'Conteúdo: Código Fiscal de Operações e Prestações.
    'Validação: Valor da Tabela publicada no Ajuste SINIEF 07/01.
    Public Property CST_PIS As String
    Public Property CFOP As String
    '    Campo 05 - VL_ITEM - Numérico - tamanho 02 - obrigatório
    'Conteúdo: Valor total do item (mercadorias ou serviços).
    'Validação: Valor igual ou maior que zero.
    Public Property VL_ITEM As Double
    '    Campo 06 - VL_DESC - Numérico - tamanho 02 - não obrigatório
    'Conteúdo: Valor do desconto comercial.
    'Validação: Valor maior ou igual a zero. Ao final do preenchimento do registro vera verificado se o valor é maior ou igual ao desconto constante no Registro C170. Na falta de desconto por item a apuração será feita pela divisão proporcional dos descontos pelos itens da nota.
    Public Property VL_DESC As Double?
    '    Campo 07 - VL_BC_PIS - Numérico - tamanho 02 - obrigatório, se campo 03 [CST_PIS] for diferente de “49".
    'Conteúdo: Valor da base de cálculo da Contribuição para o PIS/PASEP.
    'Validação: Valor igual ou maior que zero.
    '    Campo 08 - ALIQ_PIS - Numérico - tamanho 08 - decimais 4 - obrigatório, se campo 03 [CST_PIS] for diferente de “49”.
    'Conteúdo: Alíquota da Contribuição para o PIS/Pasep.
    'Validação: Valor igual ou maior que zero. Se campo 03 for igual a “01” ou “02”, então o conteúdo deve ser igual a 0,65. Se campo 03 for igual a “03”, então o conteúdo deve ser igual a 1,65.
    Public Property VL_BC_PIS As Double?
    Public Property ALIQ_PIS As Double?
    '    Campo 09 - QUANT_BC_PIS - Numérico - tamanho 14 - decimais 3 - obrigatório, se campo 03 [CST_PIS] for diferente de “49”.
    'Conteúdo: Quantidade vendida.
    'Validação: Valor maior que zero.
    '    Campo 10 - ALIQ_PIS_QUANT - Numérico - tamanho 08 - decimais 4 - obrigatório, se campo 03 [CST_PIS] for diferente de “49”.
    'Conteúdo: Alíquota da Contribuição para o PIS/Pasep (em reais).
    'Validação: Valor maior que zero.
    Public Property QUANT_BC_PIS As Double?
    Public Property ALIQ_PIS_QUANT As Double?
    '    Campo 11 - VL_PIS - Numérico - tamanho 02 - obrigatório, se campo 03 [CST_PIS] for diferente de “49”.
    'Conteúdo: Valor da Contribuição para o PIS/Pasep.
    'Validação: Se os campos 03, 04 e 07 a 11 forem impresos, deve ocorrer o seguinte:
    '•campo 11 [VL_PIS] = campo 07 [VL_BC_PIS] x campo 08 [ALIQ_PIS];
    '•campo 11 [VL_PIS] = campo 10 [QUANT_BC_PIS] x campo 11 [ALIQ_PIS_QUANT].
    'Se campo 03 [CST_PIS] for “49” o conteúdo do campo deve ser igual a zero.
    '    Campo 12 – COD_CTA – Texta – tamanho variável – não obrigatório.
    'Conteúdo: Código da conta analítica que registra a operação relativa ao item.
    'Validação: Valor existente no campo COD_CTA do registro I050.
    Public Property VL_PIS As Double?
    Public Property COD_CTA As String
    ''' <summary>
    ''' The line starts and ends with a pipe, e.g. "|C191|part|01|5102|100.00||...|". Amounts use
    ''' "0.00" with the current culture's decimal separator and no grouping, so 1234.567 becomes
    ''' "1234.57".
    ''' </summary>
    Public Function RetornaRegistro() As String

        Dim str As String = ""
        str += "|C191|"
        str += Me.CNPJ_CPF_PART & "|"
        str += Me.CST_PIS & "|"
        str += Me.CFOP & "|"
        str += Format(Me.VL_ITEM, "0.00") & "|"
        ' A Nothing value still writes a lone pipe. The field stays empty and the later fields
        ' keep their positions.
        If Me.VL_DESC.HasValue Then
            str += Format(Me.VL_DESC, "0.00") & "|"
        Else
            str += "|"
        End If

        If Me.VL_BC_PIS.HasValue Then
            str += Format(Me.VL_BC_PIS, "0.00") & "|"
        Else
            str += "|"
        End If

        If Me.ALIQ_PIS.HasValue Then
            str += Format(Me.ALIQ_PIS, "0.00") & "|"
        Else
            str += "|"
        End If

        If Me.QUANT_BC_PIS.HasValue Then
            str += Format(Me.QUANT_BC_PIS, "0.00") & "|"
        Else
            str += "|"
        End If

        If Me.ALIQ_PIS_QUANT.HasValue Then
            str += Format(Me.ALIQ_PIS_QUANT, "0.00") & "|"
        Else
            str += "|"
        End If

        ' VL_PIS is not computed or checked here. The caller must keep it equal to base times
        ' rate, e.g. 1000.00 at 1.65 gives 16.50, and zero when CST_PIS is "49".
        If Me.VL_PIS.HasValue Then
            str += Format(Me.VL_PIS, "0.00") & "|"
        Else
            str += "|"
        End If

        ' A Nothing COD_CTA concatenates as empty text, which leaves the last field blank.
        str += COD_CTA & "|"

        Return str

    End Function

End Class
