''' <summary>
''' A receipt as the screens hand it to the printing: who issues it, who it is for, the amounts
''' and the cheque. The receipt screen fills it, and the printing copies it into DsRecibo's
''' dtRecibo. Total is given by the caller, not worked out from the other amounts.
''' </summary>
Public Class Recibo

    Public Property oDocumento As String
    Public Property Emissao As Date
    Public Property Referente As String

    Public Property EmitFant As String
    Public Property EmitCNPJ As String
    Public Property EmitIE As String
    Public Property EmitEnde As String
    Public Property EmitBairro As String
    Public Property EmitCID As String
    Public Property EmitUF As String
    Public Property EmitFone As String
    ''' <summary>
    ''' The company's logo as the bytes of its image file; Nothing when there is none.
    ''' </summary>
    Public Property EmitLogo As Byte()

    ''' <summary>
    ''' "R" for a receipt (received from), any other value for a payment (paid to).
    ''' </summary>
    Public Property DestPagamosOURecebemos As String
    Public Property Cliente As String
    Public Property DestCNPJ As String
    Public Property DestEnde As String
    Public Property DestEnd As String
    Public Property DestCid As String
    Public Property DestUF As String
    Public Property DestFone As String

    Public Property Valor As Double
    Public Property Juros As Double
    Public Property Despesas As Double
    Public Property Descontos As Double
    Public Property Total As Double

    Public Property b1 As String
    Public Property ag1 As String
    Public Property ch1 As String

End Class
