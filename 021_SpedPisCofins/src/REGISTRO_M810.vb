''' <summary>Detalhamento da Exigibilidade Diferida da Contribui鈬 para o Financiamento da Seguridade Social - COFINS</summary>
Public Class REGISTRO_M810

    ''' <summary>Sim</summary>
    Public Property NAT_REC As String

    ''' <summary>Sim</summary>
    Public Property VL_REC As Double

    ''' <summary>Sim</summary>
    Public Property COD_CTA As String

    ''' <summary>N伋</summary>
    Public Property DESC_COMPL As String

    ''' <summary>
    ''' Builds one M810 line of four fields. NAT_REC is written as given, without padding, so it
    ''' must already hold the full code. Nothing in a text field gives an empty field, and VL_REC
    ''' prints two decimals, so 10 gives 10.00.
    ''' </summary>
    Public Function RetornaRegistro() As String

        Dim _text As String = ""

        _text += "|M810|"

        '01 - NAT_REC C - 02 - Hierarquia 4 - 
        'Informar o c佖igo da natureza da receita, conforme a Tabela 4.3.1 4.3.13 4.3.13 4.3.13 - 
        'Natureza da Base de C迖culo dos Cr廨itos
        _text = _text + NAT_REC + "|"

        '02 - VL_REC N 02 - 14 - V    Informar o valor acumulado da receita para a natureza da receita.
        _text = _text + Format(VL_REC, "0.00") + "|"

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
