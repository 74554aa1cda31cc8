''' <summary>
''' Builds the pipe-delimited A990 line from QTD_LIN_A as given, so an unset count yields an empty
''' field.
''' </summary>
Public Class REGISTRO_A990
    ''' <summary>
    ''' Campo 02 - QTD_LIN_A
    ''' </summary>
    Public Property QTD_LIN_A As String

    Public Function RetornaRegistro() As String
        Dim LINHA As String = ""
        LINHA &= "|A990|"
        LINHA &= QTD_LIN_A & "|"
        Return LINHA
    End Function

End Class
