''' <summary>
''' Groups invoice values as plain auto-implemented properties with no logic or validation. It has
''' eight Decimal amounts (the ISSQN rate and the deducted and withheld values), three Integer
''' fields, and eleven String codes and flags. A new instance starts with zeros and Nothing.
''' </summary>
Public Class KEY_NFSe
    Public Property AliquotaISSQN As Decimal
    Public Property ValorDeducoes As Decimal
    Public Property ValorPis As Decimal
    Public Property ValorCofins As Decimal
    Public Property ValorInss As Decimal
    Public Property ValorIr As Decimal
    Public Property ValorCsll As Decimal
    Public Property ValorIss As Decimal
    Public Property BeneficioProcesso As String
    Public Property CCnae As String
    Public Property CFil As Integer
    Public Property ChaveNfs As String
    Public Property ExigibilidadeISSQN As String
    Public Property ID As Integer
    Public Property ItemLei116 As String
    Public Property NCnae As String
    Public Property NItemLei116 As String
    Public Property Optante As String
    Public Property RegimeEspecialTributacao As String
    Public Property ResponsavelISSQN As String
    Public Property Serie As Integer
    Public Property UnidadeGestora As String

End Class
