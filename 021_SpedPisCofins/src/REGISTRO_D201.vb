''' <summary>
'''Registro D201: Detalhamento Consolidado da Prestação por CST de PIS/PASEP
''' </summary>
Public Class REGISTRO_D201
    '1 - CST_PIS Código da Situação Tributária referente ao PIS/PASEP, conforme a Tabela 4.3.3. C - - N 02 O 02
    Public Property CST_PIS As String
    '2 - VL_ITEM Valor total do item (mercadorias ou serviços) N - - Num. 02 O Num.(18,2)
    Public Property VL_ITEM As Double
    '3 - VL_BC_PIS Valor da base de cálculo das contribuições N - Numérico 02 OC Num.(18,2)
    Public Property VL_BC_PIS As Nullable(Of Double)
    '4 - ALIQ_PIS Alíquota do PIS/PASEP (em percentual) N - Numérico 02 OC Num.(8,4)
    Public Property ALIQ_PIS As Nullable(Of Double)
    '5 - VL_PIS Valor do PIS/PASEP N - Numérico 02 OC Num.(18,2)
    Public Property VL_PIS As Nullable(Of Double)
    ' 6 - COD_CTA Código da conta analítica contábil debitada/creditada C - Caracter 02 O
    Public Property COD_CTA As String

    ''' <summary>
    ''' Returns one line beginning with "|D201|" and ending with a pipe, with no line break.
    ''' </summary>
    Public Function RetornaRegistro() As String
        Dim linha As String = ""

        'Registro D201 - Detalhamento Consolidado da Prestação por CST de PIS/PASEP
        linha = linha & "|D201|"
        linha = linha & Me.CST_PIS & "|"
        ' Rounded to two decimals with the current culture's separator; for example, 154.2 gives
        ' 154,20 under a comma culture.
        linha = linha & Format(Me.VL_ITEM, "0.00") & "|"
        ' An empty optional value keeps its pipe, so COD_CTA stays the sixth field.
        If Me.VL_BC_PIS.HasValue Then linha = linha & Format(Me.VL_BC_PIS, "0.00") & "|" Else linha = linha & "|"
        If Me.ALIQ_PIS.HasValue Then linha = linha & Format(Me.ALIQ_PIS, "0.00") & "|" Else linha = linha & "|"
        If Me.VL_PIS.HasValue Then linha = linha & Format(Me.VL_PIS, "0.00") & "|" Else linha = linha & "|"
        linha = linha & Me.COD_CTA & "|"


        Return linha
    End Function
End Class
