''' <summary>
'''Registro D300: Documento Fiscal Consolidado de Prestador Exclusivo de Serviço de Transporte Municipal de Passageiro - Nota Fiscal de Serviço 
''' </summary>
Public Class REGISTRO_D300

    '1 – COD_MOD Código do modelo do documento fiscal, conforme a Tabela 4.1.1 C - Caracter 2 O 02
    Public Property COD_MOD As String
    '2 – SER Série do documento fiscal C - Caracter 4 O 00
    Public Property SER As String
    '3 – SUB Subsérie do documento fiscal C - Caracter 3 O 00
    Public Property SUBS As String
    '4 – NUM_DOC_INI Número do documento fiscal inicial, vinculado no intervalo
    'SERIE, SUB_SERIE, CFOP e DT_DOC.
    'C - - N 01-06 O 08
    Public Property NUM_DOC_INI As String
    '5 – NUM_DOC_FIN Número do documento fiscal final, obrigatório se vinculado no intervalo
    'SERIE, SUB_SERIE, CFOP e DT_DOC.
    'C - - N 01-06 O 08
    Public Property NUM_DOC_FIN As String
    '6 – CFOP Código Fiscal de Operações e Prestações C - Caracter 4 O 04
    'Preencher conforme Atos Cotepe com as informações
    'pertinentes referentes ao Documento Fiscal informado.
    Public Property CFOP As String
    '7 – DT_REF Data de referência do intervalo vinculado ao COD_NAT C - - DtHr 08 O 08
    Public Property DT_REF As Date
    '8 – VL_DOC Valor total dos documentos fiscais no intervalo, incluídos
    'DIFAL E FCP.
    'N - Numérico 02 O Num.(18,2)
    'Validação: o valor deve ser igual ao somatório de VL_SERV.
    Public Property VL_DOC As Double
    '9 – VL_DESC Valor total acumulado dos descontos incidentes sobre serviço para
    'esse COD_NAT.
    'Neste caso, um bilhete de passagem para cada 400 bilhetes ou fração pode ser
    'informado com o valor do desconto de 50% a título pessoal .
    'N - Numérico 02 OC Num.(18,2)
    Public Property VL_DESC As Nullable(Of Double)
    ' 10 - CST_PIS Código da Situação Tributária referente ao PIS/PASEP, conforme a
    'Tabela 4.3.3.
    'C - - N 02 O 02
    Public Property CST_PIS As String
    '11 - VL_BC_PIS Valor da base de cálculo das contribuições N - Numérico 02 OC Num.(18,2)
    Public Property VL_BC_PIS As Nullable(Of Double)
    '12 - ALIQ_PIS Alíquota do PIS/PASEP (em percentual) N - Numérico 02 OC Num.(8,4)
    Public Property ALIQ_PIS As Nullable(Of Double)
    '13 - VL_PIS Valor do PIS/PASEP N - Numérico 02 OC Num.(18,2)
    Public Property VL_PIS As Nullable(Of Double)
    '14 - CST_COFINS Código da Situação Tributária referente à COFINS, conforme a Tabela
    '4.3.4
    'C - - N 02 O 02
    Public Property CST_COFINS As String
    '15 - VL_BC_COFINS Valor da base de cálculo da COFINS N - Numérico 02 OC Num.(18,2)
    Public Property VL_BC_COFINS As Nullable(Of Double)
    '16 - ALIQ_COFINS Alíquota da COFINS (em percentual) N - (4.4.6) Numérico 02 OC Num.(8,4)
    Public Property ALIQ_COFINS As Nullable(Of Double)
    '17 - VL_COFINS Valor da COFINS N - Numérico 02 OC Num.(18,2)
    Public Property VL_COFINS As Nullable(Of Double)
    '18 - COD_CTA Código da conta analítica contábil debitada ou creditada C - Caracter 02 O
    Public Property COD_CTA As String
    'Filhos
    Public Property REG_D309 As New List(Of REGISTRO_D309)

    ''' <summary>
    ''' Builds only this record's line; the REG_D309 children are not included. Unlike D200, the PIS
    ''' and COFINS breakdown sits in this line itself, so the order of all eighteen fields must
    ''' match the layout exactly.
    ''' </summary>
    Public Function RetornaRegistro() As String
        Dim linha As String = ""

        'Registro D300 - Documento Fiscal Consolidado de Prestador Exclusivo de Serviço de Transporte Municipal de Passageiro - Nota Fiscal de Serviço 
        linha = linha & "|D300|"
        ' There is no COD_SIT here, unlike D200, so SER follows COD_MOD directly.
        linha = linha & Me.COD_MOD & "|"
        linha = linha & Me.SER & "|"
        linha = linha & Me.SUBS & "|"
        linha = linha & Me.NUM_DOC_INI & "|"
        linha = linha & Me.NUM_DOC_FIN & "|"
        linha = linha & Me.CFOP & "|"
        ' Writes day, month and year with no separators; for example, 5 March 2024 gives 05032024.
        linha = linha & Format(Me.DT_REF, "ddMMyyy") & "|"
        ' Rounded to two decimals using the current culture's decimal separator.
        linha = linha & Format(Me.VL_DOC, "0.00") & "|"
        ' Each empty optional value still writes its pipe, so CST_PIS and the fields after it keep
        ' their positions.
        If Me.VL_DESC.HasValue Then linha = linha & Format(Me.VL_DESC, "0.00") & "|" Else linha = linha & "|"
        ' PIS fields come before COFINS. Each group runs CST, base, rate, then value.
        linha = linha & Me.CST_PIS & "|"
        If Me.VL_BC_PIS.HasValue Then linha = linha & Format(Me.VL_BC_PIS, "0.00") & "|" Else linha = linha & "|"
        If Me.ALIQ_PIS.HasValue Then linha = linha & Format(Me.ALIQ_PIS, "0.00") & "|" Else linha = linha & "|"
        If Me.VL_PIS.HasValue Then linha = linha & Format(Me.VL_PIS, "0.00") & "|" Else linha = linha & "|"
        linha = linha & Me.CST_COFINS & "|"
        If Me.VL_BC_COFINS.HasValue Then linha = linha & Format(Me.VL_BC_COFINS, "0.00") & "|" Else linha = linha & "|"
        If Me.ALIQ_COFINS.HasValue Then linha = linha & Format(Me.ALIQ_COFINS, "0.00") & "|" Else linha = linha & "|"
        If Me.VL_COFINS.HasValue Then linha = linha & Format(Me.VL_COFINS, "0.00") & "|" Else linha = linha & "|"
        ' COD_CTA is the last field, and the line ends with its pipe.
        linha = linha & Me.COD_CTA & "|"


        Return linha
    End Function

End Class
