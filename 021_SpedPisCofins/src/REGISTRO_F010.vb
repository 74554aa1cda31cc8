''' <summary>
''' Groups records under one CNPJ: it keeps the CNPJ text and one child list per record type from
''' F100 through F800, each created empty so callers can Add without a null check. RetornaRegistro
''' emits only this record's own line, "|F010|" plus the CNPJ and a closing pipe. Nothing here reads
''' the child lists, so any child lines have to be written separately.
''' </summary>
Public Class REGISTRO_F010
   Public Property CNPJ As String

   Public Property REG_F100 As List(Of REGISTRO_F100) = New List(Of REGISTRO_F100)
   Public Property REG_F120 As List(Of REGISTRO_F120) = New List(Of REGISTRO_F120)
   Public Property REG_F130 As List(Of REGISTRO_F130) = New List(Of REGISTRO_F130)
   Public Property REG_F150 As List(Of REGISTRO_F150) = New List(Of REGISTRO_F150)
   Public Property REG_F200 As List(Of REGISTRO_F200) = New List(Of REGISTRO_F200)
   Public Property REG_F500 As List(Of REGISTRO_F500) = New List(Of REGISTRO_F500)
   Public Property REG_F510 As List(Of REGISTRO_F510) = New List(Of REGISTRO_F510)
   Public Property REG_F525 As List(Of REGISTRO_F525) = New List(Of REGISTRO_F525)
   Public Property REG_F550 As List(Of REGISTRO_F550) = New List(Of REGISTRO_F550)
   Public Property REG_F560 As List(Of REGISTRO_F560) = New List(Of REGISTRO_F560)
   Public Property REG_F600 As List(Of REGISTRO_F600) = New List(Of REGISTRO_F600)
   Public Property REG_F700 As List(Of REGISTRO_F700) = New List(Of REGISTRO_F700)
   Public Property REG_F800 As List(Of REGISTRO_F800) = New List(Of REGISTRO_F800)

   Public Function RetornaRegistro() As String

      Dim RET As String = ""

      RET = RET & "|" & "F010" & "|"

      RET = RET & CNPJ & "|"

      Return RET
   End Function
End Class
