''' <summary>
''' Writes one 1610 record's fields, in declaration order, into a pipe-delimited line that starts
''' with 1610.
''' </summary>
Public Class REGISTRO_1610
    Public Property CNPJ As String
    Public Property CST_COFINS As String
    Public Property COD_PART As String
    Public Property DT_OPER As Date
    Public Property VL_OPER As Double
    Public Property VL_BC_COFINS As Double
    Public Property ALIQ_COFINS As Double
    Public Property VL_COFINS As Double
    Public Property COD_CTA As String
    Public Property DESC_COMPL As String

    Public Function RetornaRegistro() As String
        Dim Registro As String = ""

        Registro += "|1610|"
        ' A string left as Nothing concatenates as empty text, so its field stays empty and the
        ' call does not fail.
        Registro += Me.CNPJ & "|"
        Registro += Me.CST_COFINS & "|"
        Registro += Me.COD_PART & "|"
        ' The ddMMyyy pattern gives a two-digit day and month followed by the year in at least
        ' three digits, so four-digit years print in full.
        Registro += Format(Me.DT_OPER, "ddMMyyy") & "|"
        Registro += Format(Me.VL_OPER, "0.00") & "|"
        Registro += Format(Me.VL_BC_COFINS, "0.00") & "|"
        Registro += Format(Me.ALIQ_COFINS, "0.00") & "|"
        Registro += Format(Me.VL_COFINS, "0.00") & "|"
        Registro += Me.COD_CTA & "|"
        Registro += Me.DESC_COMPL & "|"

        Return Registro
    End Function

End Class
