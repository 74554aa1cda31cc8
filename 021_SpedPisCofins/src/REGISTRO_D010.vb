''' <summary>
''' Holds the CNPJ; the child lists and RetornaRegistro are in REGISTRO_D010.2.vb.
''' </summary>
Partial Public Class REGISTRO_D010
    Public Property CNPJ As String

End Class
