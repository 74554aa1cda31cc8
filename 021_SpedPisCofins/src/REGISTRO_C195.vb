''' <summary>
''' One C195 line, built the same way as C191 but with the Cofins fields. Field order in
''' RetornaRegistro must follow the field numbers.
''' </summary>
Public Class REGISTRO_C195
    '    Campo 01 - REG - Texto - fixo - obrigatório
    '    Conteúdo: “C195”.
    'Campo 02 - CNPJ_CPF_PART - Texto - tamanho variável - obrigatório
    'Conteúdo: Preencher com o código de participante constante do registro 0150.
    'Validação: Valor existente no Campo 02 do Registro 0150.
    Public Property CNPJ_CPF_PART As String
    '    Campo 03 - CST_COFINS - Numérico - tamanho 02 - obrigatório
    'Conteúdo: Preencher com o Código de Situação Tributária (CST) da Cofins, conforme a Tabela indicada no item 4.3.4.
    'Validação: Valor da Tabela 4.3.4.
    '    Campo 04 - CFOP - Numérico - tamanho 04 - obrigatório
    'Conteúdo: Código Fiscal de Operações e Prestações do agregado.
    'Validação: Valor da Tabela publicada no Ajuste SINIEF 07/01.
    Public Property CST_COFINS As String
    Public Property CFOP As String
    '    Campo 05 - VL_ITEM - Numérico - tamanho 02 - obrigatório
    'Conteúdo: Valor total do item (mercadorias ou serviços).
    'Validação: Valor igual ou maior que zero.
    Public Property VL_ITEM As Double
    '    Campo 06 - VL_DESC - Numérico - tamanho 02 - não obrigatório
    'Conteúdo: Valor do desconto comercial.
    'Validação: Valor maior ou igual a zero. Ao final do preenchimento do registro vera verificado se o valor é maior ou igual ao desconto constante no Registro C170. Na falta de desconto por item a apuração será feita pela divisão proporcional dos descontos pelos itens da nota.
    Public Property VL_DESC As Double?
    '    Campo 07 - VL_BC_COFINS - Numérico - tamanho 02 - obrigatório, se campo 03 [CST_COFINS] for diferente de “49]
    'Conteúdo: Valor da base de cálculo da Cofins.
    'Validação: Valor igual ou maior que zero.
    '    Campo 08 - ALIQ_COFINS - Numérico - tamanho 08 - decimais 4 - obrigatório, se campo 03 [CST_COFINS] for diferente de “49]
    'Conteúdo: Alíquota da Cofins.
    'Validação: Valor igual ou maior que zero. Se campo 03 [CST_COFINS] for igual a “01” ou “02”, então o conteúdo deve ser igual a 3,00. Se campo 03 [CST_COFINS] for igual a “03”, então o conteúdo deve ser igual a 7,60.
    Public Property VL_BC_COFINS As Double?
    Public Property ALIQ_COFINS As Double?
    '    Campo 09 - QUANT_BC_COFINS - Numérico - tamanho 14 - decimais 3 - obrigatório, se campo 03 [CST_COFINS] for diferente de “49”
    'Conteúdo: Quantidade vendida.
    'Validação: Valor maior que zero.
    '    Campo 10 - ALIQ_COFINS_QUANT - Numérico – tamanho 08 - decimais 4 - obrigatório, se campo 03 [CST_COFINS] for diferente de “49”.
    'Conteúdo: Alíquota da Cofins (em reais).
    'Validação: Valor maior que zero.
    Public Property QUANT_BC_COFINS As Double?
    Public Property ALIQ_COFINS_QUANT As Double?
    '    Campo 11 - VL_COFINS - Numérico - tamanho 02 - obrigatório, se campo 03 [CST_COFINS] for diferente de “49]
    'Conteúdo: Valor da Cofins.
    'Validação: Se os campos 03, 04 e 07 a 11 forem impresso, deve ocorrer o seguinte:
    '• campo 11 [VL_COFINS] = campo 07 [VL_BC COFINS] x campo 08 [ALIQ_COFINS].
    '• campo 11 [VL_COFINS] = campo 10 [QUANT_BC_COFINS] x campo 11 [ALIQ_COFINS_QUANT].
    'Se campo 03 [CST_COFINS] for igual a “49”, o conteúdo do campo deve ser igual a zero.
    '    Campo 12 – COD_CTA – Texta – tamanho variável – não obrigatório.
    'Conteúdo: Código da conta analítica que registra a operação relativa ao item.
    'Validação: Valor existente no campo COD_CTA do registro I050.
    Public Property VL_COFINS As Double?
    Public Property COD_CTA As String
    ''' <summary>
    ''' Output runs from "|C195|" to a trailing pipe, with eleven values between them. Amounts are
    ''' written as "0.00" in the current culture, e.g. 76 becomes "76.00".
    ''' </summary>
    Public Function RetornaRegistro() As String

        Dim str As String = ""
        str += "|C195|"
        str += Me.CNPJ_CPF_PART & "|"
        str += Me.CST_COFINS & "|"
        str += Me.CFOP & "|"
        str += Format(Me.VL_ITEM, "0.00") & "|"
        ' An empty nullable value writes only the separator, so the field count never changes
        ' whether optional values are set or not.
        If Me.VL_DESC.HasValue Then
            str += Format(Me.VL_DESC, "0.00") & "|"
        Else
            str += "|"
        End If

        If Me.VL_BC_COFINS.HasValue Then
            str += Format(Me.VL_BC_COFINS, "0.00") & "|"
        Else
            str += "|"
        End If

        If Me.ALIQ_COFINS.HasValue Then
            str += Format(Me.ALIQ_COFINS, "0.00") & "|"
        Else
            str += "|"
        End If


        If Me.QUANT_BC_COFINS.HasValue Then
            str += Format(Me.QUANT_BC_COFINS, "0.00") & "|"
        Else
            str += "|"
        End If

        If Me.ALIQ_COFINS_QUANT.HasValue Then
            str += Format(Me.ALIQ_COFINS_QUANT, "0.00") & "|"
        Else
            str += "|"
        End If


        ' Nothing here derives VL_COFINS. The caller must supply base times rate, e.g. 1000.00 at
        ' 7.60 gives 76.00, or zero when CST_COFINS is "49".
        If Me.VL_COFINS.HasValue Then
            str += Format(Me.VL_COFINS, "0.00") & "|"
        Else
            str += "|"
        End If

        ' COD_CTA is optional. Nothing concatenates as an empty field.
        str += Me.COD_CTA & "|"

        Return str

    End Function

End Class
