''' <summary>
''' Holds one record as settable properties with no behaviour of its own. Nullable numbers, dates
''' and flags start as Nothing, so callers can tell an unset value from zero or False. Text
''' properties start as empty strings, so reading them never yields Nothing.
''' </summary>
Public Class Entrada

    ''' <summary>
    ''' Nullable Integer properties start as Nothing, so readers must check HasValue before using
    ''' Value, or an InvalidOperationException is thrown.
    ''' </summary>
    Public Property ID As Integer? = Nothing
    Public Property CCliFor As Integer? = Nothing
    ''' <summary>
    ''' Dates are nullable too, so an unset date stays Nothing rather than Date.MinValue.
    ''' </summary>
    Public Property DMov As Date? = Nothing
    Public Property DEmis As Date? = Nothing
    Public Property Doc As String = ""
    Public Property CFOP As String = ""
    Public Property Serie As String = ""
    Public Property CCusto As Integer? = Nothing
    Public Property CCOI As Integer? = Nothing
    Public Property CTrans As Integer? = Nothing
    Public Property NResp As String = ""
    ''' <summary>
    ''' Amounts are nullable Double and stay Nothing when unset, so summing them needs
    ''' GetValueOrDefault or an explicit null check.
    ''' </summary>
    Public Property VDoc As Double? = Nothing
    Public Property VProd As Double? = Nothing
    Public Property BICMS As Double? = Nothing
    Public Property AICMS As Double? = Nothing
    Public Property VICMS As Double? = Nothing
    Public Property AIPI As Double? = Nothing
    Public Property VIPI As Double? = Nothing
    Public Property AFrete As Double? = Nothing
    Public Property VFrete As Double? = Nothing
    Public Property AOutro As Double? = Nothing
    Public Property VOutro As Double? = Nothing
    Public Property BStrib As Double? = Nothing
    Public Property VStrib As Double? = Nothing
    Public Property ADesc As Double? = Nothing
    Public Property VDesc As Double? = Nothing
    Public Property OBS As String = ""
    Public Property FDoc As String = ""
    Public Property FDEmis As Date? = Nothing
    Public Property FDVenc As Date? = Nothing
    Public Property FVDoc As Double? = Nothing
    Public Property FTipo As String = ""
    Public Property FForma As String = ""
    Public Property Placa As String = ""
    ''' <summary>
    ''' Unlike the other flags, Fim and Contas start True on a new instance.
    ''' </summary>
    Public Property Fim As Boolean? = True
    Public Property Origem As String = ""
    Public Property Contas As Boolean? = True
    Public Property TPgto As String = ""
    Public Property Status As String = ""
    Public Property ORIGEM1 As String = ""
    Public Property Plano As String = ""
    ''' <summary>
    ''' These flags start False rather than Nothing, so a new instance reads as not set instead of
    ''' unknown.
    ''' </summary>
    Public Property Desab As Boolean? = False
    Public Property Conferido As Boolean? = False
    Public Property DAR As String = ""
    Public Property BCDar As Double? = Nothing
    Public Property VDar As Double? = Nothing
    ''' <summary>
    ''' TDarOrig is the only amount that starts at 0, so it has a value even when never assigned.
    ''' </summary>
    Public Property TDarOrig As Double? = 0
    Public Property Quitou As Boolean? = False
    ''' <summary>
    ''' Pend is the only flag without a True or False default, so it has three states.
    ''' </summary>
    Public Property Pend As Boolean? = Nothing
    Public Property TipoNF As String = ""
    Public Property CHVNFE As String = ""
    Public Property CCFOPP As String = ""
    Public Property CSTTP As String = ""
    Public Property COD_DA As String = ""
    Public Property UF_DA As String = ""
    Public Property NUM_DA As String = ""
    Public Property COD_AUT As String = ""
    Public Property DT_VCTO As Date? = Nothing
    Public Property DT_PGTO As Date? = Nothing

End Class
