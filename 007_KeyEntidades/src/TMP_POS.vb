''' <summary>
''' ID is Nullable but starts at 0 rather than Nothing, and CProd is a plain Integer starting at
''' zero. Every string starts empty. All quantities, amounts, flags and CTEC stay Nothing until set,
''' and amounts use Double, unlike the Decimal amounts in Servico.
''' </summary>
Public Class TMP_POS
    Public Property ID As System.Nullable(Of Integer) = 0
    Public Property Doc As String = ""
    Public Property CProd As Integer = 0
    Public Property NProd As String = ""
    Public Property Ref As String = ""
    Public Property Un As String = ""
    Public Property Quant As System.Nullable(Of Double)
    Public Property CUn As System.Nullable(Of Double)
    Public Property VUn1 As System.Nullable(Of Double)
    Public Property VUn2 As System.Nullable(Of Double)
    Public Property VTot As System.Nullable(Of Double)
    Public Property ADesc As System.Nullable(Of Double)
    Public Property chkEdit As System.Nullable(Of Boolean)
    Public Property Cid As String = ""
    Public Property Desab As System.Nullable(Of Boolean)
    Public Property Atend As System.Nullable(Of Double)
    Public Property CTEC As System.Nullable(Of Integer)
End Class
