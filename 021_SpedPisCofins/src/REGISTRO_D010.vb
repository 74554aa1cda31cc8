''' <summary>
''' Holds only CNPJ and has no RetornaRegistro of its own.
''' </summary>
Public Class REGISTRO_D010
    Public Property CNPJ As String

End Class
