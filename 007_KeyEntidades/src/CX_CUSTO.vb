''' <summary>
''' Holds five auto-implemented properties; with no constructor, both strings start as Nothing.
''' </summary>
Public Class CX_CUSTO

    Public Property CCusto As Integer
    Public Property NCusto As String
    Public Property Status As String
    Public Property Desab As Boolean
    Public Property CC As Boolean

End Class
