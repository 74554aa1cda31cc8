''' <summary>
''' Renders a process number and the indicator's numeric enum value as the pipe-delimited F111 line.
''' </summary>
Public Class REGISTRO_F111
   Public Property NUM_PROC As String
   Public Property IND_PROC As T_IND_PROC

   Public Function RetornaRegistro() As String

      Dim RET As String = ""

      RET = RET & "|" & "F111" & "|"

      RET = RET & NUM_PROC & "|"
      RET = RET & CInt(IND_PROC) & "|"

      Return RET
   End Function
End Class
