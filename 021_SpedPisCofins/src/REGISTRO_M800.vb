''' <summary>    Exigibilidade Diferida da Contribui鈬 para o Financiamento da Seguridade Social  -  COFINS.</summary>
Public Class REGISTRO_M800
    ''' <summary>Sim</summary>
    Public Property CST_COFINS As T_COD_SIT_COFINS

    ''' <summary>Sim</summary>
    Public Property VL_TOT_REC As Double

    ''' <summary>Sim</summary>
    Public Property COD_CTA As String

    ''' <summary>Sim</summary>
    Public Property DESC_COMPL As String
    ''' <summary>
    ''' RetornaRegistro never reads this list, so the M810 details are not part of the M800 text.
    ''' </summary>
    Public Property REG_M810 As New List(Of REGISTRO_M810)

    ''' <summary>
    ''' The CST is converted to a number and formatted "00", so 1 gives 01. A Nothing COD_CTA or
    ''' DESC_COMPL gives an empty field, since + treats Nothing as empty text.
    ''' </summary>
    Public Function RetornaRegistro() As String

        Dim _text As String = ""

        _text += "|M800|"

        '01 - CST_COFINS C 02 - 02 - N    Informar o c佖igo de acordo com a Tabela 4.3.6 - Situa玢o Tribut痙ia relativa 脿 
        'Contribui玢o para o Financiamento da Seguridade Social - COFINS.
        _text = _text + Format(CType(CST_COFINS, Double), "00") + "|"

        '02 - VL_TOT_REC N 02 - 14 - V    Campo preenchido com o total da Receita Bruta acumulada relativa 脿 incid麩cia competente ao 
        'per韔do e discriminada no campo CST_COFIS. Ref廥ncia Valores demonstrados em Sistema 
        'Internacional (SI) com duas decimais.
        _text = _text + Format(VL_TOT_REC, "0.00") + "|"

        '03 - COD_CTA C - - V    Campo preenchido com o c佖igo da conta anal痙ica cont炚il debitada ou a ser debitada. O con-
        'te鷇o do campo deve ser id麩tico ao utilizado no registro 0500 (Plano de Contas Cont痙ils). 
        'Ser validado contra o plano de contas do arquivo de 0500, gerando ERRO (N28).
        _text = _text + COD_CTA + "|"

        '04 - DESC_COMPL C - - 
        '    Descri玢o complementar do lan網mento cont炚il.
        _text = _text + DESC_COMPL + "|"

        Return _text

    End Function
End Class
