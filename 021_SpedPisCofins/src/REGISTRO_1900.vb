''' <summary>
''' Turns one 1900 record into a pipe-delimited line; every field except COD_SIT and VL_TOT_REC is
''' copied as text unchanged.
''' </summary>
Public Class REGISTRO_1900

    Public Property CNPJ As String
    Public Property COD_MOD As String
    Public Property SER As String
    Public Property SUB_SER As String
    Public Property COD_SIT As T_COD_SIT
    Public Property VL_TOT_REC As Double
    Public Property QUANT_DOC As String
    Public Property CST_PIS As String
    Public Property CST_COFINS As String
    Public Property CFOP As String
    Public Property INF_COMPL As String
    Public Property COD_CTA As String

    Public Function RetornaRegistro() As String
        Dim Registro As String = ""

        Registro += "|1900|"
        Registro += Me.CNPJ & "|"
        Registro += Me.COD_MOD & "|"
        Registro += Me.SER & "|"
        Registro += Me.SUB_SER & "|"
        ' COD_SIT is converted to a number and padded to two digits, so a value of 3 is written as
        ' 03.
        Registro += Format(Int(Me.COD_SIT), "00") & "|"
        Registro += Format(Me.VL_TOT_REC, "0.00") & "|"
        ' QUANT_DOC is text, so it is written exactly as stored with no numeric formatting.
        Registro += Me.QUANT_DOC & "|"
        Registro += Me.CST_PIS & "|"
        Registro += Me.CST_COFINS & "|"
        Registro += Me.CFOP & "|"
        Registro += Me.INF_COMPL & "|"
        Registro += Me.COD_CTA & "|"
        Return Registro
    End Function
End Class
