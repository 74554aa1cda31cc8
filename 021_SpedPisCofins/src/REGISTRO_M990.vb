''' <summary>Quantidade de Linhas do Bloco M</summary>
''' <remarks>C3.1 INFORMAÇÕES INTRODUZIDAS DE 2012 EM DIANTE</remarks>
Public Class REGISTRO_M990

    ''' <summary>1 OBRIGATÓRIO</summary>
    ''' <remarks> Quantidade total de linhas no Bloco M</remarks>
    Public Property QTD_LIN_M As String

    ''' <summary>
    ''' QTD_LIN_M is written unchanged because the count is not computed here. Nothing gives an
    ''' empty field.
    ''' </summary>
    Public Function RetornaRegistro() As String

        Dim _text As String = ""

        _text += "|M990|"

        '01 - QTD_LIN_M N - - *   Quantidade total de linhas no Bloco M.
        _text = _text + QTD_LIN_M + "|"

        Return _text

    End Function
End Class
