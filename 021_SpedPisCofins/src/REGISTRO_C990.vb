''' <summary>
''' Emits the C990 line with QTD_LIN_C exactly as the caller supplies it.
''' </summary>
Public Class REGISTRO_C990
    Public Property QTD_LIN_C As String

    Public Function RetornaRegistro() As String
        Dim Registro As String = ""

        Registro += "|C990|"
        Registro += QTD_LIN_C & "|"

        Return Registro
    End Function


End Class
