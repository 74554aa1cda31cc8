''' <summary>
''' Pure data holder for one record, with no methods, validation or computed values. Each numeric,
''' integer and Boolean property is nullable and starts as Nothing, so an unassigned value can be
''' told apart from a real zero or False. Each String property starts as an empty string, so an
''' unassigned one reads as empty rather than Nothing. DEmis starts as Nothing like the other
''' nullable properties. Nothing links related properties: VTot is never computed from Quant and a
''' unit value, and the plain and P-suffixed pairs such as EFisico and EFisicoP are never kept in
''' step. Whoever fills the object must keep these values consistent.
''' </summary>
Public Class ES_PRODUTO

    Public Property ID As Integer?
    Public Property Doc As String = ""
    Public Property Tipo As String = ""
    Public Property CCOI As Integer?
    Public Property DEmis As Date? = Nothing
    Public Property CCliFor As Integer?
    Public Property CProd As Integer?
    Public Property NProd As String = ""
    Public Property Ref As String = ""
    Public Property Un As String = ""
    Public Property QEmb As Double?
    Public Property Quant As Double?
    Public Property EFisico As Double?
    Public Property EFiscal As Double?
    Public Property SFisico As Double?
    Public Property SFiscal As Double?
    Public Property EFisicoP As Double?
    Public Property EFiscalP As Double?
    Public Property SFisicoP As Double?
    Public Property SFiscalP As Double?
    Public Property CUn As Double?
    Public Property VUn1 As Double?
    Public Property VUn2 As Double?
    Public Property VTot As Double?
    Public Property VICMSST2 As Double?
    Public Property VFRETE2 As Double?
    Public Property ADesc As Double?
    Public Property CST As String = ""
    Public Property CCFOP As String = ""
    Public Property AIPI As Double?
    Public Property AICMS As Double?
    Public Property VICMS As Double?
    Public Property CLote As Integer?
    Public Property CGra As Integer?
    Public Property CFunc As Integer?
    Public Property Espe As Double?
    Public Property Larg As Double?
    Public Property Comp As Double?
    Public Property Retirado As Double?
    Public Property Saldo As Double?
    Public Property Obs As String = ""
    Public Property CSerie As Integer?
    Public Property chkEdit As Boolean?
    Public Property Origem1 As String = ""
    Public Property Status As String = ""
    Public Property Origem As String = ""
    Public Property VunAv As Double?
    Public Property VunAp As Double?
    Public Property Desab As Boolean?
    Public Property BCICMS As Double?
    Public Property PBCICMS As Double?
    Public Property VIPI As Double?
    Public Property BCIPI As Double?
    Public Property BCICMSST As Double?
    Public Property AICMSST As Double?
    Public Property VICMSST As Double?
    Public Property VOUTRO As Double?
    Public Property VFRETE As Double?
    Public Property VSEGURO As Double?
    Public Property MI As Double?
    Public Property QTRIB As Double?
    Public Property VUNTRIB As Double?
    Public Property CSTPIS As String = ""
    Public Property CSTCOFINS As String = ""
    Public Property PRBCICMS As Double?

End Class
