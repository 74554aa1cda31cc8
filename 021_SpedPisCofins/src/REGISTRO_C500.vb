''' <summary>
''' Builds one pipe-delimited C500 line: a leading "|C500|", then each field followed by "|", so the
''' line also ends with a pipe. Strings are written as they stand, and Nothing gives an empty field.
''' Dates use the "ddMMyyy" pattern, and amounts use "0.00", so 1234.5 becomes 1234.50. Each
''' nullable field without a value still writes its "|", which keeps later fields in their
''' positions. RetornaRegistro writes only this record's own line; the C501, C505 and C509 child
''' lists, created empty with each instance, are not read here.
''' </summary>
Public Class REGISTRO_C500
#Region "Declaração das Variáveis"
    Public Property COD_PART As String
    Public Property COD_MOD As String
    Public Property COD_SIT As String
    Public Property SER As String
    Public Property SUBS As String
    Public Property NUM_DOC As String
    Public Property DT_DOC As Date
    Public Property DT_ENT As Nullable(Of Date)
    Public Property VL_DOC As Double
    Public Property VL_ICMS As Nullable(Of Double)
    Public Property COD_INF As String
    Public Property VL_PIS As Nullable(Of Double)
    Public Property VL_COFINS As Nullable(Of Double)

    Public Property REG_C501 As New List(Of REGISTRO_C501)
    Public Property REG_C505 As New List(Of REGISTRO_C505)
    Public Property REG_C509 As New List(Of REGISTRO_C509)

#End Region
#Region "Funções Públicas"
    Public Function RetornaRegistro() As String
        Dim Aux As String = ""

        Aux &= "|C500|"
        Aux &= Me.COD_PART & "|"
        Aux &= Me.COD_MOD & "|"
        Aux &= Me.COD_SIT & "|"
        Aux &= Me.SER & "|"
        Aux &= Me.SUBS & "|"
        Aux &= Me.NUM_DOC & "|"
        Aux &= Format(Me.DT_DOC, "ddMMyyy") & "|"
        If Me.DT_ENT.HasValue Then
            Aux &= Format(Me.DT_ENT, "ddMMyyy") & "|"
        Else
            Aux &= "|"
        End If
        Aux &= Format(Me.VL_DOC, "0.00") & "|"
        If Me.VL_ICMS.HasValue Then
            Aux &= Format(Me.VL_ICMS, "0.00") & "|"
        Else
            Aux &= "|"
        End If
        Aux &= Me.COD_INF & "|"
        If Me.VL_PIS.HasValue Then
            Aux &= Format(Me.VL_PIS, "0.00") & "|"
        Else
            Aux &= "|"
        End If
        If Me.VL_COFINS.HasValue Then
            Aux &= Format(Me.VL_COFINS, "0.00") & "|"
        Else
            Aux &= "|"
        End If

        Return Aux
    End Function

#End Region
End Class
