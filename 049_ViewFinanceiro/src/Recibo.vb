''' <summary>
''' Holds the data for one receipt as plain auto-implemented properties covering issuer, recipient,
''' amounts and three numbered sets of fields, with no logic, validation or computed members, so
''' whatever fills it must keep the values consistent.
''' </summary>
Public Class Recibo

    Public Property oDocumento As String
    Public Property Cliente As String
    ''' <summary>
    ''' Stored as supplied and never derived from Valor or Total here, so the text and the numbers
    ''' can disagree unless the caller fills both from the same amount.
    ''' </summary>
    Public Property valorExtenco As String
    Public Property EmitLogo As String
    Public Property EmitBairro As String
    Public Property EmitEnde As String
    Public Property DestEnd As String
    Public Property EmitFone As String
    Public Property EmitCNPJ As String
    Public Property DestCNPJ As String
    Public Property EmitIE As String
    Public Property EmitUF As String
    Public Property EmitCID As String
    Public Property EmitFant As String
    Public Property Valor As Double
    Public Property Juros As Double
    Public Property Despesas As Double
    Public Property Descontos As Double
    ''' <summary>
    ''' Total is a stored value, not computed from Valor, Juros, Despesas and Descontos, so it must
    ''' be set separately from them.
    ''' </summary>
    Public Property Total As Double
    Public Property ag1 As String
    Public Property ag2 As String
    Public Property ag3 As String
    Public Property cc1 As String
    Public Property cc3 As String
    Public Property cc2 As String
    Public Property ch1 As String
    Public Property ch2 As String
    Public Property ch3 As String
    Public Property b1 As String
    Public Property b2 As String
    Public Property b3 As String
    Public Property DestPagamosOURecebemos As String
    Public Property DestEnde As String
    Public Property DestCid As String
    Public Property DestFone As String
    Public Property DestUF As String
    Public Property Referente As String
    ''' <summary>
    ''' If left unset, these Date properties keep the default Date value, and the numbered Double
    ''' values below stay zero.
    ''' </summary>
    Public Property VencimentoCH1 As Date
    Public Property VencimentoCH2 As Date
    Public Property VencimentoCH3 As Date
    Public Property valorCH1 As Double
    Public Property valorCH2 As Double
    Public Property valorCH3 As Double
    Public Property Emissao As Date

End Class
