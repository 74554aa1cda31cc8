''' <summary>
''' Holds a C180 record with child C181, C185 and C188 lists; RetornaRegistro writes only this
''' record's own fields as one pipe-delimited line, so the caller must write the children.
''' </summary>
Public Class REGISTRO_C180

    Property COD_MOD As String
    Property DT_DOC_INI As Date
    Property DT_DOC_FIN As Date
    Property COD_ITEM As String
    Property COD_NCM As String
    Property EX_IPI As String
    Property VL_TOT_ITEM As Double
    Property REG_C181 As New List(Of REGISTRO_C181)
    Property REG_C185 As New List(Of REGISTRO_C185)
    Property REG_C188 As New List(Of REGISTRO_C188)

    Function RetornaRegistro() As String
        Dim Sb As New System.Text.StringBuilder

        Sb.Append("|C180|")
        Sb.Append(COD_MOD & "|")
        ' The "yyy" specifier pads the year to at least three digits, so four-digit years print in
        ' full.
        Sb.Append(Format(DT_DOC_INI, "ddMMyyy") & "|")
        Sb.Append(Format(DT_DOC_FIN, "ddMMyyy") & "|")
        Sb.Append(COD_ITEM & "|")
        Sb.Append(COD_NCM & "|")
        Sb.Append(EX_IPI & "|")
        Sb.Append(Format(VL_TOT_ITEM, "0.00") & "|")

        Return Sb.ToString
    End Function
End Class
