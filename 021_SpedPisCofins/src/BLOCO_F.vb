''' <summary>
''' Holds block F's F010 records in a list created empty, ready for direct Add calls.
''' </summary>
Public Class BLOCO_F
   Public Property REG_F010 As List(Of REGISTRO_F010) = New List(Of REGISTRO_F010)
End Class
