''' <summary>
''' Groups block D as a list of REGISTRO_D010 entries, empty at creation.
''' </summary>
Public Class BLOCO_D

    Public Property REG_D010 As New List(Of REGISTRO_D010)


End Class
