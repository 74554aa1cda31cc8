''' <summary>
''' Plain mutable record of product values, with no logic or validation of its own.
''' </summary>
Friend Class ProdEs
    Public Property CProd As Integer
    ''' <summary>
    ''' Nothing here links Saldo, Retirado and completo, so callers must keep them consistent.
    ''' </summary>
    Public Property Saldo As Double
    Property Retirado As Double
    Public Property id As Integer
    Public Property completo As Boolean
    Property Doc As String
    Property NProd As String
    Property Ref As String
    Property UN As String
    Property vunCon As Double
    Property CUn As Double
    Property VDesc As Double
    Property vOutro As Double
    Property VTot As Double
End Class
