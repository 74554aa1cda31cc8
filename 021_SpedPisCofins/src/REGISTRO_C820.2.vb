Partial Public Class REGISTRO_C820
    ''' <summary>
    ''' Código Fiscal de Operação e Prestação do item
    ''' </summary>
    Public Property CFOP As String
    ''' <summary>
    ''' Valor total do item (mercadorias ou serviços)
    ''' </summary>
    Public Property VL_ITEM As Double

    ''' <summary>
    ''' Código do item (campo 02 do Registro 0200)
    ''' </summary>
    Public Property COD_ITEM As String

    ''' <summary>
    ''' Código da Situação Tributária referente ao PIS
    ''' </summary>
    Public Property CST_PIS As String

    ''' <summary>
    ''' Quantidade - Base de cálculo PIS
    ''' </summary>
    Public Property QUANT_BC_PIS As Double?
    ''' <summary>
    ''' Alíquota do PIS (em Reais)
    ''' </summary>
    Public Property ALIQ_PIS_QUANT As Double?

    ''' <summary>
    ''' Valor do PIS
    ''' </summary>
    Public Property VL_PIS As Double?

    ''' <summary>
    ''' Código da Situação Tributária referente ao COFINS
    ''' </summary>
    Public Property CST_COFINS As String

    ''' <summary>
    ''' Quantidade - Base de cálculo COFINS
    ''' </summary>
    Public Property QUANT_BC_COFINS As Double?
    ''' <summary>
    ''' Alíquota do COFINS (em Reais)
    ''' </summary>
    Public Property ALIQ_COFINS_QUANT As Double?
    ''' <summary>
    ''' Valor da COFINS
    ''' </summary>
    Public Property VL_COFINS As Double?
    ''' <summary>
    ''' Código da conta analítica contábil debitada/creditada
    ''' </summary>
    Public Property COD_CTA As String

End Class
