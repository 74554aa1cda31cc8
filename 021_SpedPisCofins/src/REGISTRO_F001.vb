''' <summary>
''' Renders the movement indicator's numeric enum value as the pipe-delimited F001 line, e.g.
''' "|F001|0|" for value 0.
''' </summary>
Public Class REGISTRO_F001
   Public Property IND_MOV As T_IND_MOV

   Public Function RetornaRegistro() As String

      Dim RET As String = ""

      RET = RET & "|" & "F001" & "|"

      RET = RET & CInt(IND_MOV) & "|"

      Return RET
   End Function
End Class
