''' <summary>
''' Renders a process number and the indicator's numeric value as a D609 line, e.g. "|D609|123|1|".
''' </summary>
Public Class REGISTRO_D609
   Public Property NUM_PROC As String
   Public Property IND_PROC As T_IND_PROC

   Public Function RetornaRegistro() As String

      Dim RET As String = ""

      RET = RET & "|" & "D609" & "|"

      RET = RET & NUM_PROC & "|"
      RET = RET & CInt(IND_PROC) & "|"

      Return RET
   End Function
End Class
