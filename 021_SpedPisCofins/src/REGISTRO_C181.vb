''' <summary>
''' Holds a C181 PIS detail line and writes it as one pipe-delimited record, leaving each optional
''' amount blank when it has no value.
''' </summary>
Public Class REGISTRO_C181
    Property CST_PIS As String
    Property CFOP As String
    Property VL_ITEM As Double
    Property VL_DESC As Double?
    Property VL_BC_PIS As Double?
    Property ALIQ_PIS As Double?
    Property QUANT_BC_PIS As Double?
    Property ALIQ_PIS_QUANT As Double?
    Property VL_PIS As Double?
    Property COD_CTA As String

    ''' <summary>
    ''' Writes the fields in a fixed order, from the leading pipe and tag to a trailing pipe;
    ''' amounts get two decimals, so 12.5 becomes 12.50.
    ''' </summary>
    Function RetornaRegistro() As String
        Dim Sb As New System.Text.StringBuilder

        Sb.Append("|C181|")
        Sb.Append(CST_PIS & "|")
        Sb.Append(CFOP & "|")
        Sb.Append(Format(VL_ITEM, "0.00") & "|")
        ' Each nullable amount still takes one field: without a value only the separator is
        ' written, so a missing VL_DESC after VL_ITEM 10 gives 10.00|| and keeps later fields
        ' aligned.
        If VL_DESC.HasValue Then
            Sb.Append(Format(VL_DESC, "0.00") & "|")
        Else
            Sb.Append("|")
        End If
        If VL_BC_PIS.HasValue Then
            Sb.Append(Format(VL_BC_PIS, "0.00") & "|")
        Else
            Sb.Append("|")
        End If
        If ALIQ_PIS.HasValue Then
            Sb.Append(Format(ALIQ_PIS, "0.00") & "|")
        Else
            Sb.Append("|")
        End If
        If QUANT_BC_PIS.HasValue Then
            Sb.Append(Format(QUANT_BC_PIS, "0.00") & "|")
        Else
            Sb.Append("|")
        End If
        If ALIQ_PIS_QUANT.HasValue Then
            Sb.Append(Format(ALIQ_PIS_QUANT, "0.00") & "|")
        Else
            Sb.Append("|")
        End If
        If VL_PIS.HasValue Then
            Sb.Append(Format(VL_PIS, "0.00") & "|")
        Else
            Sb.Append("|")
        End If
        Sb.Append(COD_CTA & "|")

        Return Sb.ToString
    End Function

End Class
