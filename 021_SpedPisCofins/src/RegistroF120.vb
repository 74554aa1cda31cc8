''' <summary>
''' Holds the fields of an F120 record and turns them into one pipe-delimited text line through
''' RetornaRegistro, which writes the fields in a fixed order, each closed by a "|". Optional
''' numeric fields print as an empty slot when they have no value, so the column count stays the
''' same. Child F129 records are kept in REG_F129 but are not written by this method; a caller has
''' to emit them with their own RetornaRegistro.
''' </summary>
Public Class REGISTRO_F120
    Public Property NAT_BC_CRED As T_NAT_BC_CRED2
    Public Property IDENT_BEM_IMOB As T_IDENT_BEM_IMOB
    Public Property IND_ORIG_CRED As T_IND_ORIG_CRED
    Public Property IND_UTIL_BEM_IMOB As T_IDENT_BEM_IMOB2
    Public Property VL_OPER_DEP As Double?
    Public Property PARC_OPER_NAO_BC_CRED As Double?
    Public Property CST_PIS As T_COD_SIT_PIS
    Public Property VL_BC_PIS As Double
    Public Property ALIQ_PIS As Double?
    Public Property VL_PIS As Double
    Public Property CST_COFINS As T_COD_SIT_COFINS
    Public Property VL_BC_COFINS As Double
    Public Property ALIQ_COFINS As Double?
    Public Property VL_COFINS As Double
    Public Property COD_CTA As String
    Public Property COD_CCUS As String
    Public Property ESC_BEM_IMOB As String
    ''' <summary>
    ''' Created empty with each instance, so callers can add child records without first assigning a
    ''' list.
    ''' </summary>
    Public Property REG_F129 As New List(Of REGISTRO_F129)

    Public Function RetornaRegistro() As String
        Dim s As String
        s = ""
        s += "|F120|"
        ' PadLeft only adds leading zeros when the text is shorter than two characters, e.g. "1"
        ' becomes "01", while a longer text is left as it is.
        s += NAT_BC_CRED.ToString().PadLeft(2, "0") + "|"
        s += IDENT_BEM_IMOB.ToString().PadLeft(2, "0") + "|"
        s += IND_ORIG_CRED.ToString().PadLeft(2, "0") + "|"
        ' Written with CStr and no padding, unlike the other coded fields.
        s += CStr(IND_UTIL_BEM_IMOB) + "|"
        ' When there is no value, the "|" is still written so that later fields keep their
        ' positions.
        If VL_OPER_DEP.HasValue Then
            ' Format with "0.00" gives two decimals, e.g. 1234.5 becomes "1234.50"; the decimal
            ' separator follows the current culture.
            s += Format(VL_OPER_DEP, "0.00") + "|"
        Else
            s += "|"
        End If
        If PARC_OPER_NAO_BC_CRED.HasValue Then
            s += Format(PARC_OPER_NAO_BC_CRED, "0.00") + "|"
        Else
            s += "|"
        End If
        s += CST_PIS.ToString().PadLeft(2, "0") + "|"
        s += Format(VL_BC_PIS, "0.00") + "|"
        If ALIQ_PIS.HasValue Then
            s += Format(ALIQ_PIS, "0.00") + "|"
        Else
            s += "|"
        End If
        s += Format(VL_PIS, "0.00") + "|"
        s += CST_COFINS.ToString().PadLeft(2, "0") + "|"
        s += Format(VL_BC_COFINS, "0.00") + "|"
        If ALIQ_COFINS.HasValue Then
            s += Format(ALIQ_COFINS, "0.00") + "|"
        Else
            s += "|"
        End If
        s += Format(VL_COFINS, "0.00") + "|"
        s += COD_CTA + "|"
        s += COD_CCUS + "|"
        s += ESC_BEM_IMOB + "|"

        Return s
    End Function

End Class

''' <summary>
''' Holds a process reference tied to an F120 record and writes it as its own "|F129|" line, with
''' IND_PROC zero-padded to two characters.
''' </summary>
Public Class REGISTRO_F129
    Public Property NUM_PROC As String
    Public Property IND_PROC As T_IND_PROC

    Public Function RetornaRegistro() As String
        Dim s As String
        s = ""
        s += "|F129|"
        s += NUM_PROC + "|"
        s += IND_PROC.ToString().PadLeft(2, "0") + "|"
        Return s
    End Function
End Class
