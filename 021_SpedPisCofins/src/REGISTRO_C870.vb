Public Class REGISTRO_C870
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
    ''' Valor da base de cálculo do PIS
    ''' </summary>
    Public Property VL_BC_PIS As Double?

    ''' <summary>
    ''' Alíquota do PIS (em percentual)
    ''' </summary>
    Public Property ALIQ_PIS As Double?

    ''' <summary>
    ''' Valor do PIS
    ''' </summary>
    Public Property VL_PIS As Double?

    ''' <summary>
    ''' Código da Situação Tributária referente ao COFINS
    ''' </summary>
    Public Property CST_COFINS As String

    ''' <summary>
    ''' Valor da base de cálculo da COFINS
    ''' </summary>
    Public Property VL_BC_COFINS As Double?

    ''' <summary>
    ''' Alíquota do COFINS (em percentual)
    ''' </summary>
    Public Property ALIQ_COFINS As Double?

    ''' <summary>
    ''' Valor do COFINS
    ''' </summary>
    Public Property VL_COFINS As Double?

    ''' <summary>
    ''' Código da conta analítica contábil debitada/creditada
    ''' </summary>
    Public Property COD_CTA As String

    ''' <summary>
    ''' Returns one pipe-delimited C870 line with its fields in the order below. Every field, even a
    ''' blank one, ends with "|", so column positions never shift.
    ''' </summary>
    Public Function RetornaRegistro() As String
        Dim Registro As String = ""

        Registro += "|C870|"
        ' Nothing strings such as CFOP or COD_ITEM become blank fields.
        Registro += CFOP & "|"
        ' VL_ITEM is not nullable, so it is always written. 0 gives "0.00" and 1234.5 gives
        ' "1234.50", using the current culture's decimal separator.
        Registro += Format(VL_ITEM, "0.00") & "|"
        Registro += COD_ITEM & "|"
        Registro += CST_PIS & "|"
        ' Empty branches still emit the separator, so a missing base, rate or value keeps later
        ' fields such as CST_COFINS in their columns.
        If VL_BC_PIS.HasValue Then
            Registro += Format(VL_BC_PIS, "0.00") & "|"
        Else
            Registro += "|"
        End If

        If ALIQ_PIS.HasValue Then
            Registro += Format(ALIQ_PIS, "0.00") & "|"
        Else
            Registro += "|"
        End If

        If VL_PIS.HasValue Then
            Registro += Format(VL_PIS, "0.00") & "|"
        Else
            Registro += "|"
        End If

        Registro += CST_COFINS & "|"

        If VL_BC_COFINS.HasValue Then
            Registro += Format(VL_BC_COFINS, "0.00") & "|"
        Else
            Registro += "|"
        End If

        If ALIQ_COFINS.HasValue Then
            Registro += Format(ALIQ_COFINS, "0.00") & "|"
        Else
            Registro += "|"
        End If

        If VL_COFINS.HasValue Then
            Registro += Format(VL_COFINS, "0.00") & "|"
        Else
            Registro += "|"
        End If

        Registro += COD_CTA & "|"

        Return Registro
    End Function
End Class
