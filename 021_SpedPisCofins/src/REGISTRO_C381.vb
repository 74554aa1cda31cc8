''' <summary>
''' One C381 line, reached from C380 through REG_C381. Fields must follow the field-number order
''' from CST_PIS to COD_CTA.
''' </summary>
Public Class REGISTRO_C381
    '    Campo 01 - REG - Texto - fixo - obrigatório
    'Conteúdo: “C381".
    'Campo 02 - CST_PIS - Texto - tamanho 02 - obrigatório
    'Conteúdo: Código da Situação Tributária referente ao PIS, conforme a tabela indicada no item 4.3.3.
    'Validação: Valor da Tabela 4.3.3.
    Public Property CST_PIS As String
    '    Campo 03 - COD ITEM - Texto - tamanho 60 - obrigatório
    'Conteúdo: Código do item.
    'Validação: O valor informado neste campo deve estar compreendido no Registro 0200 SPED Contábil.
    Public Property COD_ITEM As String
    '    Campo 04 - VL_ITEM - Numérico - tamanho 02 - obrigatório
    'Conteúdo: Valor do item.
    'Validação: Valor maior ou igual a zero.
    Public Property VL_ITEM As Double
    '    Campo 05 - VL_BC_PIS - Numérico - obrigatório, se campo 02 [CST-PIS] for diferente de 08 e 09
    'Conteúdo: Base de cálculo PIS.
    'Validação: Valor igual ou maior que zero.
    '    Campo 06 - ALIQ_PIS -Numérico - tamanho 08 - decimais 4 - obrigatório, se campo 02 [CST-PIS] for diferente de 08 e 09
    'Conteúdo: Alíquota PIS.
    'Validação: Valor maior que zero.
    Public Property VL_BC_PIS As Double?
    Public Property ALIQ_PIS As Double?
    '    Campo 07 - QUANT_BC_PIS - Numérico - tamanho 14 - decimais 3 - obrigatório, se campo 02 [CST-PIS] for diferente de 08 e 09
    'Conteúdo: Quantidade vendida.
    'Validação: Valor maior que zero.
    '    Campo 08 - ALIQ_PIS - Numérico - tamanho 08 - decimais 4 - obrigatório, se campo 02 [CST-PIS] for diferente de 08 e 09
    'Conteúdo: Alíquota da Contribuição para o PIS/Pasep (em reais).
    'Validação: Valor maior que zero.
    Public Property QUANT_BC_PIS As Double?
    Public Property ALIQ_PIS_QUANT As Double?
    '    Campo 09 - VL PIS - Numérico - tamanho 02 - obrigatório, se campo 02 [CST-PIS] for diferente de 08 e 09
    'Conteúdo: Valor do PIS.
    'Validação: Se os campos 02, 03, e 05 a 09 forem impresso, deve ocorrer o seguinte:
    '•campo 09 [VL_PIS] = campo [VL_BC_PIS] x [ALIQ_PIS]; e
    '•campo 09 [VL_PIS] = [QUANT_BC_PIS] x [ALIQ_PIS_QUANT].
    'Se o campo 02 for “08” e “09”, então o campo 09 deve ser impresso com o conteúdo igual a zero.
    '    Campo 10 - COD_CTA – Texto – tamanho variável – não obrigatório.
    'Conteúdo: Código da conta analítica que registra a operação relativa ao item.
    'Validação:  Valor existente no campo COD_CTA do registro I050.
    Public Property VL_PIS As Double?
    Public Property COD_CTA As String

    Public Function RetornaRegistro() As String

        Dim str As String = ""

        str += "|C381|"
        str += Me.CST_PIS & "|"
        str += Me.COD_ITEM & "|"
        ' VL_ITEM is not nullable, so it is always written, e.g. 0 becomes "0.00".
        str += Format(Me.VL_ITEM, "0.00") & "|"

        ' Each nullable amount writes only its pipe when Nothing. When CST_PIS is "08" or "09",
        ' base, rates and quantity may stay Nothing without shifting COD_CTA.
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

        ' VL_PIS is taken as given and not derived. The caller must keep it equal to base times
        ' rate, e.g. 200.00 at 0.65 gives 1.30, and set it to zero, not Nothing, for CST "08" and
        ' "09".
        If Me.VL_PIS.HasValue Then
            str += Format(Me.VL_PIS, "0.00") & "|"
        Else
            str += "|"
        End If


        ' A Nothing COD_CTA is written as an empty last field.
        str += Me.COD_CTA & "|"

        Return str

    End Function

End Class
