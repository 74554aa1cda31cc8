''' <summary>
''' A plain data holder with no logic. Debito, Credito and the three Saldo amounts start as Nothing,
''' but Valor is a non-nullable Double that starts at 0. The four dates are nullable, while the hour
''' field HMOv is held as a String. Unlike its CX_BANCO counterpart, Desab here is a plain Boolean
''' that cannot be Nothing.
''' </summary>
Public Class CX_CAIXA
    Public Property Origem1 As String = ""
    Public Property CCliFor As Integer = 0
    Public Property Id As Integer = 0
    Public Property Doc As String = ""
    Public Property DEmis As Date?
    Public Property Natu As String = ""
    Public Property Debito As Double? = Nothing
    Public Property Valor As Double = 0
    Public Property Credito As Double? = Nothing
    Public Property OBS As String = ""
    Public Property Desab As Boolean = False
    Public Property SaldoDisponivelEncerramento As Double? = Nothing
    Public Property SaldoTotalEncerramento As Double? = Nothing
    Public Property SaldoAbertura As Double? = Nothing
    Public Property Status As String = ""
    Public Property CUsuario As Integer = 0
    Public Property Forma As String = ""
    Public Property Tipo As String = ""
    Public Property CDestino As Integer = 0
    Public Property CCx As Integer = 0
    Public Property HMOv As String = ""
    Public Property DMOv As Date?
    Public Property DComp As Date?
    Public Property DVenc As Date?
    Public Property CCOnta As Integer = 0
End Class
