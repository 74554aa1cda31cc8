Public Class REGISTRO_C880
    ''' <summary>
    ''' Código do item (campo 02 do Registro 0200)
    ''' </summary>
    Public Property COD_ITEM As String
    ''' <summary>
    ''' Código Fiscal de Operação e Prestação do item
    ''' </summary>
    Public Property CFOP As String
    ''' <summary>
    ''' Valor total do item (mercadorias ou serviços)
    ''' </summary>
    Public Property VL_ITEM As Double

    ''' <summary>
    ''' Código da Situação Tributária referente ao PIS
    ''' </summary>
    Public Property CST_PIS As String

    ''' <summary>
    ''' Quantidade - Base de cálculo PIS
    ''' </summary>
    Public Property QUANT_BC_PIS As Double?
    ''' <summary>
    ''' Alíquota do PIS (em reais)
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

    ''' <summary>
    ''' Returns one pipe-delimited C880 line. Here COD_ITEM comes before CFOP, unlike C870, so the
    ''' field order must follow this method.
    ''' </summary>
    Public Function RetornaRegistro() As String
        Dim Registro As String = ""

        Registro += "|C880|"
        Registro += COD_ITEM & "|"
        Registro += CFOP & "|"
        ' Always written with two decimals: 1234.5 becomes "1234.50", using the current culture's
        ' decimal separator.
        Registro += Format(VL_ITEM, "0.00") & "|"
        Registro += CST_PIS & "|"

        ' Quantities and per-unit rates are also rounded to two decimals, so a quantity of 3.456
        ' is written as "3.46".
        If QUANT_BC_PIS.HasValue Then
            Registro += Format(QUANT_BC_PIS, "0.00") & "|"
        Else
            ' A missing value still emits "|", keeping every later field in its column.
            Registro += "|"
        End If

        If ALIQ_PIS_QUANT.HasValue Then
            Registro += Format(ALIQ_PIS_QUANT, "0.00") & "|"
        Else
            Registro += "|"
        End If

        If VL_PIS.HasValue Then
            Registro += Format(VL_PIS, "0.00") & "|"
        Else
            Registro += "|"
        End If

        Registro += CST_COFINS & "|"

        If QUANT_BC_COFINS.HasValue Then
            Registro += Format(QUANT_BC_COFINS, "0.00") & "|"
        Else
            Registro += "|"
        End If

        If ALIQ_COFINS_QUANT.HasValue Then
            Registro += Format(ALIQ_COFINS_QUANT, "0.00") & "|"
        Else
            Registro += "|"
        End If

        If VL_COFINS.HasValue Then
            Registro += Format(VL_COFINS, "0.00") & "|"
        Else
            Registro += "|"
        End If

        ' A Nothing COD_CTA yields an empty final field followed by "|".
        Registro += COD_CTA & "|"

        Return Registro
    End Function

End Class
