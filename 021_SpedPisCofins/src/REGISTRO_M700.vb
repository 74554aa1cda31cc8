''' <summary>Exigibilidade Diferida da Contribui玢o para o PIS/PASEP podendo haver mais de um por per韔do</summary>
Public Class REGISTRO_M700
    ''' <summary>Sim</summary>
    Public Property COD_CONT As T_COD_CONT
    ''' <summary>Sim</summary>
    Public Property VL_CONT_APUR_DIFER As Double
    ''' <summary>Sim</summary>
    Public Property NAT_CRED_DESC As T_NAT_CRED_DESC
    ''' <summary>Sim</summary>
    Public Property VL_CRED_DESC_DIFER As Double
    ''' <summary>Sim</summary>
    Public Property VL_CONT_DIFER_ANT As Double
    ''' <summary>Sim</summary>
    Public Property PER_APUR As String
    ''' <summary>Sim</summary>
    Public Property DT_RECEB As String

    ''' <summary>
    ''' Builds one M700 line of seven fields after the register code, each closed by a pipe, so the
    ''' result starts and ends with "|".
    ''' </summary>
    Public Function RetornaRegistro() As String

        Dim _text As String = ""

        ' The leading pipe and code form the first field. Every later append adds one value and
        ' its closing pipe, so the append order is the field order of the line.
        _text += "|M700|"

        '01 - COD_CONT COD
        '    Informar o c佖igo de ajuste a ser adotado.
        '        01  Ajuste de acr夋cimo da Contribui玢o para o PIS/PASEP.
        '        02  Ajuste de redu玢o da Contribui玢o para o PIS/PASEP.

        _text = _text + COD_CONT.ToString.PadLeft(2, "0"c) + "|"

        '02 - VL_CONT_APUR_DIFER N 02 - 14 - V
        _text = _text + Format(VL_CONT_APUR_DIFER, "0.00") + "|"

        '03 - NAT_CRED_DESC COD
        '    Campo preenchido com o c佖igo retirado da Tabela 4.3.10 - Natureza do Cr廨ito / Tipo 
        '    de Recolhimento, quando o c佖igo de ajuste for "01"; os quatro primeiros d韌itos da 
        '    Tabela 4.3.7 - C佖igos de Ajustes da Contribui玢o para o PIS/PASEP, tratando-se 
        '    de ajuste de "02".
        _text = _text + NAT_CRED_DESC.ToString.PadLeft(2, "0"c) + "|"

        '04 - VL_CRED_DESC_DIFER N 02 - 14 - V    Caso o c佖igo de ajuste seja "01", informar o valor do ajuste de acr夋cimo da Contribui玢o para 
        'o PIS/PASEP; 
        'caso o c佖igo seja "02", este campo ser preenchido com o valor do ajuste de redu玢o da Contribui玢o 
        'para o PIS/PASEP. Ref廥ncia e valores demonstrados em Sistema Internacional

        _text = _text + Format(VL_CRED_DESC_DIFER, "0.00") + "|"

        '05 - VL_CONT_DIFER_ANT N 02 - 14 - V    Valor da contribui玢o diferida no per韔do anterior que tenha sido desconsiderado no c迖culo 
        'da contribui玢o a pagar apurada no regime de apura玢o n伋-cumulativa. 
        'Ref廥ncia e valores demonstrados em Sistema Internacional

        _text = _text + Format(VL_CONT_DIFER_ANT, "0.00") + "|"

        '06 - PER_APUR N 02 - 02 Dig. N mAAAA    Informar o per韔do de apura玢o MMAAAA, ao qual se referem o valor principal e ajustes da 
        'Contribui玢o para o PIS/PASEP.
        _text = _text + Format(PER_APUR, "MMyyyy") + "|"

        '07 - DT_RECEB N 02 - 08 Dig. N ddmmaaaa    Informar a data em que ocorreu o recebimento (fatos geradores com recebimento a prazo ou 
        'parcelado), no formato ddmmaaaa.
        _text = _text + Format(DT_RECEB, "ddMMyyyy") + "|"

        ' Amounts go through Format "0.00", so 1234.5 becomes 1234.50, using the current culture's
        ' decimal separator. A one-character code such as 1 is left-padded to 01.
        Return _text

    End Function
End Class
