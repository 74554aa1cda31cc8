''' <summary>
''' Holds one record's values as a plain data object with public auto-properties and no methods,
''' validation or links between fields, so any consistency between values depends on the code that
''' fills them. Each property has a neutral starting value: zero for numbers, an empty string for
''' text and False for flags. The exceptions are the three nullable dates, which start as Nothing. A
''' new instance can therefore be read field by field without null checks, except for those dates.
''' </summary>
Public Class VENDA
    ''' <summary>
    ''' Integer properties start at 0, so a value of 0 cannot show whether a field was set to zero
    ''' or never set.
    ''' </summary>
    Public Property ID As Int32 = 0
    Public Property Doc As String = ""
    ''' <summary>
    ''' DEmis has no initializer, so it is Nothing until assigned; check HasValue before reading
    ''' Value, or an InvalidOperationException is thrown.
    ''' </summary>
    Public Property DEmis As Date?
    Public Property CCliFor As Int32 = 0
    Public Property NCliFor As String = ""
    Public Property CLocal As Int32 = 0
    Public Property CVend As Int32 = 0
    Public Property CCoi As Int32 = 0
    Public Property CCusto As Int32 = 0
    Public Property CTrans As Int32 = 0
    Public Property CDiv As Int32 = 0
    Public Property CCult As Int32 = 0
    Public Property CIndic As Int32 = 0
    ''' <summary>
    ''' Fractional values are Double, so arithmetic on them is binary floating point; for example,
    ''' 0.1 + 0.2 gives 0.30000000000000004, so totals built from these fields should be rounded or
    ''' compared with a tolerance.
    ''' </summary>
    Public Property Bruto As Double = 0.0
    Public Property SubTot As Double = 0.0
    Public Property Acresc As Double = 0.0
    Public Property iDesc As Double = 0.0
    Public Property Desc As Double = 0.0
    Public Property Entrada As Double = 0.0
    Public Property VDoc As Double = 0.0
    Public Property CDoc As Double = 0.0
    Public Property Obs As String = ""
    Public Property TRcbto As String = ""
    ''' <summary>
    ''' Flags start False, so a fresh instance has every one of these switches off.
    ''' </summary>
    Public Property Cheque As Boolean = False
    Public Property Cartao As Boolean = False
    Public Property NParc As Int32 = 0
    Public Property BICMS As Double = 0.0
    Public Property VICMS As Double = 0.0
    Public Property BSTrib As Double = 0.0
    Public Property VSTrib As Double = 0.0
    Public Property VFrete As Double = 0.0
    Public Property VSeguro As Double = 0.0
    Public Property VIPI As Double = 0.0
    Public Property VOutro As Double = 0.0
    Public Property VISS As Double = 0.0
    Public Property VProd As Double = 0.0
    Public Property VServ As Double = 0.0
    Public Property Placa As String = ""
    Public Property Printer As Boolean = False
    Public Property Editado As Boolean = False
    Public Property CX As Boolean = False
    Public Property Conv As String = ""
    ''' <summary>
    ''' Like DEmis, DConv starts as Nothing and needs a HasValue check.
    ''' </summary>
    Public Property DConv As Date?
    Public Property Origem As String = ""
    Public Property Close As Boolean = False
    Public Property CUsuario As Int32 = 0
    ''' <summary>
    ''' HEmis is also Nothing until assigned.
    ''' </summary>
    Public Property HEmis As Date?
    Public Property Status As String = ""
    Public Property VdocAp As Double = 0.0
    Public Property VDocAV As Double = 0.0
    Public Property Desab As Boolean = False
    Public Property NRemNFe As String = ""
    Public Property StatusRemNFe As String = ""
    Public Property DocNFe As String = ""
    Public Property Contingencia As Boolean = False
    Public Property StatusNFe As String = ""
    Public Property NProt As String = ""
    Public Property CaminProt As String = ""
    Public Property NFe As Boolean = False
    Public Property NTrans As String = ""
    Public Property CGCTrans As String = ""
    Public Property UFPlaca As String = ""
    Public Property EndTrans As String = ""
    Public Property CidTrans As String = ""
    Public Property UFTrans As String = ""
    Public Property IETrans As String = ""
    Public Property TFrete As String = ""
    Public Property Quant As Double = 0.0
    Public Property Especie As String = ""
    Public Property Marca As String = ""
    Public Property Numero As String = ""
    Public Property PBruto As Double = 0.0
    Public Property PLiq As Double = 0.0
    Public Property VimpIMp As Double = 0.0
    Public Property VCofins As Double = 0.0
    Public Property VirPJ As Double = 0.0
    Public Property VCsLL As Double = 0.0
    Public Property VPis As Double = 0.0
    Public Property VBPisCOfins As Double = 0.0
    Public Property FORMA As Int32 = 0
    ''' <summary>
    ''' Alias is a reserved word in Visual Basic, so the brackets are needed to declare it; callers
    ''' still write .Alias without brackets.
    ''' </summary>
    Public Property [Alias] As String = ""
    Public Property ValorAlias As String = ""
    Public Property NLote As Int32 = 0
    Public Property Lote As Boolean = False
    Public Property Devol As Boolean = False
    Public Property DevolParc As Boolean = False
    Public Property CCFOPP As Int32 = 0
    Public Property CCSTP As Int32 = 0
    Public Property Banco As Boolean = False
    Public Property ObsTrib As String = ""
    Public Property Duplic As Boolean = False
    Public Property Contrato As Boolean = False
    Public Property Carteira As Boolean = False
    Public Property Boleto As Boolean = False
    Public Property CTEC As Int32 = 0
    Public Property XMLString As String = ""
End Class
