''' <summary>
''' Holds block C's C010 registers in a list, created empty on construction.
''' </summary>
Public Class BLOCO_C
    Public Property REG_C010 As List(Of REGISTRO_C010)

    Public Sub New()
        REG_C010 = New List(Of REGISTRO_C010)
    End Sub


End Class
