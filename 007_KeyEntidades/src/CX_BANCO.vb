''' <summary>
''' A plain data holder with no logic. Its four dates and its Debito, Credito and Valor amounts
''' start as Nothing, so readers must handle a missing value. Desab is a nullable Boolean that
''' starts as False but can also hold Nothing.
''' </summary>
Public Class CX_BANCO
    Public Property ID As Integer = 0
    Public Property Origem As String = ""
    Public Property CBco As Integer = 0
    Public Property Doc As String = ""
    Public Property DMov As Date?
    Public Property DEmis As Date?
    Public Property DVenc As Date?
    Public Property CConta As Integer = 0
    Public Property Natu As String = ""
    Public Property Debito As Double? = Nothing
    Public Property Credito As Double? = Nothing
    Public Property Valor As Double? = Nothing
    Public Property DComp As Date?
    Public Property COrigem As Integer = 0
    Public Property NOrigem As String = ""
    Public Property CDestino As Integer = 0
    Public Property NDestino As String = ""
    Public Property OBS As String = ""
    Public Property Desab As Boolean? = False
    Public Property Venda As String = ""
End Class
