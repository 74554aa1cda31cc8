''' <summary>
''' Holds a C190 record with child C191, C195, C198 and C199 lists; RetornaRegistro writes only its
''' own fields, in the same layout as C180, and leaves the children to the caller.
''' </summary>
Public Class REGISTRO_C190
    Property COD_MOD As String
    Property DT_REF_INI As Date
    Property DT_REF_FIN As Date
    Property COD_ITEM As String
    Property COD_NCM As String
    Property EX_IPI As String
    Property VL_TOT_ITEM As Double
    Property REG_C191 As New List(Of REGISTRO_C191)
    Property REG_C195 As New List(Of REGISTRO_C195)
    Property REG_198 As New List(Of REGISTRO_C198)
    Property REG_199 As New List(Of REGISTRO_C199)

    ''' <summary>
    ''' Because this constructor is private, code outside the class cannot create instances with
    ''' New.
    ''' </summary>
    Private Sub New()

    End Sub
    Function RetornaRegistro() As String
        Dim Sb As New System.Text.StringBuilder

        Sb.Append("|C190|")
        Sb.Append(COD_MOD & "|")
        Sb.Append(Format(DT_REF_INI, "ddMMyyy") & "|")
        Sb.Append(Format(DT_REF_FIN, "ddMMyyy") & "|")
        Sb.Append(COD_ITEM & "|")
        Sb.Append(COD_NCM & "|")
        Sb.Append(EX_IPI & "|")
        Sb.Append(Format(VL_TOT_ITEM, "0.00") & "|")

        Return Sb.ToString
    End Function
End Class
