''' <summary>
''' Closes block F with a line that carries QTD_LIN_F exactly as the caller set it.
''' </summary>
Public Class REGISTRO_F990
    Public Property QTD_LIN_F As String

    Function RetornaRegistro() As String
        Dim reg As String = ""

        reg &= "|F990|"
        reg &= QTD_LIN_F & "|"

        Return reg
    End Function

End Class
