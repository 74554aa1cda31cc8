Public Class REGISTRO_C820
    ''' <summary>
    ''' Código Fiscal de Operação e Prestação do item
    ''' </summary>
    Public Property CFOP As String
    ''' <summary>
    ''' Valor total do item (mercadorias ou serviços)
    ''' </summary>
    Public Property VL_ITEM As String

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
    Public Property QUANT_BC_PIS As String
    ''' <summary>
    ''' Alíquota do PIS (em Reais)
    ''' </summary>
    Public Property ALIQ_PIS_QUANT As Double?

    ''' <summary>
    ''' Valor do PIS
    ''' </summary>
    Public Property VL_PIS As String

    ''' <summary>
    ''' Código da Situação Tributária referente ao COFINS
    ''' </summary>
    Public Property CST_COFINS As String

    ''' <summary>
    ''' Quantidade - Base de cálculo COFINS
    ''' </summary>
    Public Property QUANT_BC_COFINS As String
    ''' <summary>
    ''' Alíquota do COFINS (em Reais)
    ''' </summary>
    Public Property ALIQ_COFINS_QUANT As Double?
    ''' <summary>
    ''' Valor da COFINS
    ''' </summary>
    Public Property VL_COFINS As String
    ''' <summary>
    ''' Código da conta analítica contábil debitada/creditada
    ''' </summary>
    Public Property COD_CTA As String

    ''' <summary>
    ''' Writes the C820 line. String fields such as VL_ITEM and VL_PIS go out exactly as given, with
    ''' no number formatting.
    ''' </summary>
    Public Function RetornaRegistro() As String
        Dim Registro As String = ""

        Registro += "|C820|"
        Registro += CFOP & "|"
        ' Callers must pass amounts already formatted. A Nothing value leaves the field blank.
        Registro += VL_ITEM & "|"
        Registro += COD_ITEM & "|"
        Registro += CST_PIS & "|"
        Registro += QUANT_BC_PIS & "|"
        ' Only the two per-unit rates are nullable numbers, and they are formatted to two
        ' decimals: 0.8 becomes "0.80".
        If ALIQ_PIS_QUANT.HasValue Then
            Registro += Format(ALIQ_PIS_QUANT, "0.00") & "|"
        Else
            ' The separator alone keeps VL_PIS and the later fields in position.
            Registro += "|"
        End If
        Registro += VL_PIS & "|"
        Registro += CST_COFINS & "|"
        Registro += QUANT_BC_COFINS & "|"

        If ALIQ_COFINS_QUANT.HasValue Then
            Registro += Format(ALIQ_COFINS_QUANT, "0.00") & "|"
        Else
            Registro += "|"
        End If

        Registro += VL_COFINS & "|"
        Registro += COD_CTA & "|"

        Return Registro
    End Function

End Class
