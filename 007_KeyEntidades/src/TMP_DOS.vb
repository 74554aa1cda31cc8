''' <summary>
''' Auto-property holder where every string starts empty and every other field is Nullable, so a
''' missing number, date or flag stays Nothing instead of zero or False. Amounts are Nullable Double
''' and can carry binary rounding error. Arithmetic on a Nothing operand yields Nothing, so callers
''' should check HasValue or call GetValueOrDefault before summing fields.
''' </summary>
Public Class TMP_DOS
    Public Property Doc As String = ""
    Public Property CCliFor As System.Nullable(Of Integer)
    Public Property NCliFor As String = ""
    Public Property CCOI As System.Nullable(Of Integer)
    Public Property CLocal As System.Nullable(Of Integer)
    Public Property CVend As System.Nullable(Of Integer)
    Public Property DEmis As System.Nullable(Of Date)
    Public Property CVeic As System.Nullable(Of Integer)
    Public Property Placa As String = ""
    Public Property VProd As System.Nullable(Of Double)
    Public Property VServ As System.Nullable(Of Double)
    Public Property Bruto As System.Nullable(Of Double)
    Public Property SubTot As System.Nullable(Of Double)
    Public Property Acresc As System.Nullable(Of Double)
    Public Property iDesc As System.Nullable(Of Double)
    Public Property Desc As System.Nullable(Of Double)
    Public Property VDoc As System.Nullable(Of Double)
    Public Property Obs As String = ""
    Public Property ObsOS As String = ""
    Public Property Cid As String = ""
    Public Property Desab As System.Nullable(Of Boolean)
    Public Property STATUS As String = ""
    Public Property CTEC As System.Nullable(Of Integer)
End Class
