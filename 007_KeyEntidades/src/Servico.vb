''' <summary>
''' Each amount is a Decimal, exact in base ten. Until set, strings are Nothing and numbers are
''' zero, since none of these properties is initialised.
''' </summary>
Public Class Servico
    Public Property ADesc As Decimal
    Public Property CProd As Integer
    Public Property Doc As String
    Public Property NProd As String
    Public Property Quant As Decimal
    Public Property Ref As String
    Public Property TipoProduto As String
    Public Property UN As String
    Public Property VTot As Decimal
    Public Property VUn1 As Decimal
    Public Property VUn2 As Decimal
End Class
