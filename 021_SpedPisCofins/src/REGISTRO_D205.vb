''' <summary>
'''Registro D205: Detalhamento Consolidado da Prestação por CST de COFINS
''' </summary>
Public Class REGISTRO_D205
    '1 - CST_COFINS Código da Situação Tributária referente à COFINS, conforme a Tabela 4.3.4 C - - N 02 O 02
    Public Property CST_COFINS As String
    '2 - VL_ITEM Valor total do item (mercadorias ou serviços) N - - Num. 02 O Num.(18,2)
    Public Property VL_ITEM As Double
    '3 - VL_BC_COFINS Valor da base de cálculo da COFINS N - Numérico 02 OC Num.(18,2)
    Public Property VL_BC_COFINS As Nullable(Of Double)
    '4 - ALIQ_COFINS Alíquota da COFINS (em percentual) N - (4.4.6) Numérico 02 OC Num.(8,4)
    Public Property ALIQ_COFINS As Nullable(Of Double)
    ' 5 - VL_COFINS Valor da COFINS N - Numérico 02 OC Num.(18,2)
    Public Property VL_COFINS As Nullable(Of Double)
    ' 6 - COD_CTA Código da conta analítica contábil debitada/creditada C - Caracter 02 O
    Public Property COD_CTA As String

    ''' <summary>
    ''' Same layout as D201 but with COFINS values. Returns one line with no line break.
    ''' </summary>
    Public Function RetornaRegistro() As String
        Dim linha As String = ""

        '|D205|03|154,20|4,34|6,69||
        'Registro D205 - Detalhamento Consolidado da Prestação por CST de COFINS
        linha = linha & "|D205|"
        linha = linha & Me.CST_COFINS & "|"
        ' Rounded to two decimals using the current culture's decimal separator.
        linha = linha & Format(Me.VL_ITEM, "0.00") & "|"
        ' Empty optional values still write their pipe, so later fields keep their positions.
        If Me.VL_BC_COFINS.HasValue Then linha = linha & Format(Me.VL_BC_COFINS, "0.00") & "|" Else linha = linha & "|"
        If Me.ALIQ_COFINS.HasValue Then linha = linha & Format(Me.ALIQ_COFINS, "0.00") & "|" Else linha = linha & "|"
        If Me.VL_COFINS.HasValue Then linha = linha & Format(Me.VL_COFINS, "0.00") & "|" Else linha = linha & "|"
        ' An unset COD_CTA yields an empty final field, since concatenating Nothing adds no text.
        linha = linha & Me.COD_CTA & "|"

        Return linha

    End Function
End Class
