Public Class REGISTRO_C830
    ''' <summary>
    ''' Número do processo ao qual o contribuinte está vinculado, ou do ato concessório
    ''' </summary>
    Public Property NUM_PROC As String
    ''' <summary>
    ''' Indicador da origem do processo
    ''' </summary>
    Public Property IND_PROC As T_IND_PROC

    ''' <summary>
    ''' Builds "|C830|NUM_PROC|IND_PROC|". A Nothing NUM_PROC leaves its field blank, because &amp;
    ''' treats Nothing as empty.
    ''' </summary>
    Public Function RetornaRegistro() As String
        Dim Registro As String = ""

        Registro += "|C830|"
        Registro += NUM_PROC & "|"
        Registro += IND_PROC & "|"

        Return Registro
    End Function
End Class
