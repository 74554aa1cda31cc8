''' <summary>
'''Registro D200: Documento Fiscal Consolidado de Prestador de Serviço de Transporte Rodoviário de Carga - Nota Fiscal de Serviço de Transporte 
''' </summary>
Public Class REGISTRO_D200

    '1 – COD_MOD Código do modelo do documento fiscal, conforme a Tabela 4.1.1 C - Caracter 2 O 02
    Public Property COD_MOD As String
    '2 – COD_SIT Código da situação do documento fiscal, conforme a Tabela 4.1.2 C - Caracter 1 O 01
    Public Property COD_SIT As String
    '3 – SER Série do documento fiscal C - Caracter 4 O 00
    Public Property SER As String
    '4 – SUB Subsérie do documento fiscal C - Caracter 3 O 00
    Public Property SUBS As String
    '5 – NUM_DOC_INI Número do documento fiscal inicial, vinculado no intervalo
    'COD_SIT, SERIE, SUB_SERIE, CFOP e DT_DOC.
    'C - - N 01-09 O 08
    Public Property NUM_DOC_INI As String
    '6 – NUM_DOC_FIN Número do documento fiscal final, vinculado no intervalo
    'COD_SIT, SERIE, SUB_SERIE, CFOP e DT_DOC.
    'C - - N 01-09 O 08
    Public Property NUM_DOC_FIN As String
    '7 – CFOP Código Fiscal de Operações e Prestações C - Caracter 4 O 04
    'Preencher conforme Atos Cotepe com as informações
    'pertinentes referentes ao Documento Fiscal informado.
    Public Property CFOP As String
    '8 – DT_REF Data de referência do intervalo vinculado ao COD_NAT C - - DtHr 08 O 08
    Public Property DT_REF As Date
    '9 – VL_DOC Valor total dos documentos fiscais no intervalo, incluídos
    'DIFAL E FCP.
    'N - Numérico 02 O Num.(18,2)
    'Validação: o valor deve ser igual ao somatório de VL_SERV.
    Public Property VL_DOC As Double
    '10 – VL_DESC Valor total acumulado dos descontos incidentes sobre serviço para
    'esse COD_NAT.
    'N - Numérico 02 OC Num.(18,2)
    Public Property VL_DESC As Nullable(Of Double)
    'Filhos 
    Public Property REG_D201 As New List(Of REGISTRO_D201)
    Public Property REG_D205 As New List(Of REGISTRO_D205)
    Public Property REG_D209 As New List(Of REGISTRO_D209)

    ''' <summary>
    ''' Builds only this record's own line, which starts and ends with a pipe and has no line break.
    ''' The REG_D201, REG_D205 and REG_D209 children are not included, so each must be written
    ''' separately.
    ''' </summary>
    Public Function RetornaRegistro() As String
        Dim linha As String = ""

        'Registro D200 - Documento Fiscal Consolidado de Prestador de Serviço de Transporte Rodoviário de Carga - Nota Fiscal de Serviço de Transporte
        linha = linha & "|D200|"
        ' Fields must stay in layout order. An unset string becomes an empty field, because
        ' concatenating Nothing adds no text.
        linha = linha & Me.COD_MOD & "|"
        linha = linha & Me.COD_SIT & "|"
        linha = linha & Me.SER & "|"
        linha = linha & Me.SUBS & "|"
        linha = linha & Me.NUM_DOC_INI & "|"
        linha = linha & Me.NUM_DOC_FIN & "|"
        linha = linha & Me.CFOP & "|"
        ' Writes day, month and year with no separators; for example, 5 March 2024 gives 05032024.
        linha = linha & Format(Me.DT_REF, "ddMMyyy") & "|"
        ' Format rounds to two decimals and uses the current culture's decimal separator.
        linha = linha & Format(Me.VL_DOC, "0.00") & "|"
        ' A missing discount still writes its pipe, so the field count stays at ten.
        If Me.VL_DESC.HasValue Then linha = linha & Format(Me.VL_DESC, "0.00") & "|" Else linha = linha & "|"


        Return linha
    End Function

End Class
