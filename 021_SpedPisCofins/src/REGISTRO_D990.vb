''' <summary>
''' Renders a line count, written as text unchanged, as the pipe-delimited D990 line, e.g.
''' "|D990|15|".
''' </summary>
Public Class REGISTRO_D990
   Public Property QTD_LIN_D As String

   Public Function RetornaRegistro() As String

      Dim RET As String = ""

      RET = RET & "|" & "D990" & "|"

      RET = RET & QTD_LIN_D & "|"

      Return RET
   End Function
End Class
