''' <summary>
''' Emits the pipe-delimited 1990 line carrying QTD_LIN_1, a count stored and written as given text.
''' </summary>
Public Class REGISTRO_1990

    Public Function RetornaRegistro() As String
        Dim vRetorno As String
        vRetorno = ""

        vRetorno = vRetorno & "|" & "1990" & "|"
        vRetorno = vRetorno & QTD_LIN_1 & "|"

        Return vRetorno
    End Function

    Public Property QTD_LIN_1 As String


End Class
