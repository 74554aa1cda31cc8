''' <summary>
''' Holds an F130 record and writes it as one pipe-delimited line through RetornaRegistro, with the
''' fields in a fixed order and each ended by "|". Nullable rates and VL_COFINS become empty slots
''' when unset, which keeps the column count fixed. The other numeric values always print with two
''' decimals, so zero shows as "0.00". Child F139 records sit in REG_F139 and are not included in
''' this line; callers write them separately.
''' </summary>
Public Class REGISTRO_F130

    Public Property NUM_PROC As String
    Public Property NAT_BC_CRED As T_NAT_BC_CRED
    Public Property IDENT_BEM_IMOB As T_IDENT_BEM_IMOB
    Public Property IND_ORIG_CRED As T_IND_ORIG_CRED
    Public Property IND_UTIL_BEM_IMOB As T_IDENT_BEM_IMOB2
    Public Property MES_OPER_AQUIS As String
    Public Property VL_OPER_AQUIS As Double
    Public Property PARC_OPER_NAO_BC_CRED As Double
    Public Property VL_BC_CRED As Double
    Public Property IND_NR_PARC As T_IND_NR_PARC
    Public Property CST_PIS As T_COD_SIT_PIS
    Public Property VL_BC_PIS As Double
    Public Property ALIQ_PIS As Double?
    Public Property VL_PIS As Double
    Public Property CST_COFINS As T_COD_SIT_COFINS
    Public Property VL_BC_COFINS As Double
    Public Property ALIQ_COFINS As Double?
    Public Property VL_COFINS As Double?
    ''' <summary>
    ''' No list is created here, so this stays Nothing until a caller assigns one, unlike REG_F129
    ''' on F120.
    ''' </summary>
    Public Property REG_F139 As List(Of REGISTRO_F139)
    Public Property COD_CTA As String
    Public Property COD_CCUS As String
    Public Property DESC_BEM_IMOB As String

    Public Function RetornaRegistro() As String
        Dim s As String
        s = ""
        s += "|F130|"
        ' NUM_PROC comes right after the record tag, before the coded fields.
        s += NUM_PROC + "|"
        s += NAT_BC_CRED.ToString().PadLeft(2, "0") + "|"
        s += IDENT_BEM_IMOB.ToString().PadLeft(2, "0") + "|"
        s += IND_ORIG_CRED.ToString().PadLeft(2, "0") + "|"
        s += IND_UTIL_BEM_IMOB.ToString().PadLeft(2, "0") + "|"
        s += Format(MES_OPER_AQUIS, "MMyyyy") + "|"
        s += Format(VL_OPER_AQUIS, "0.00") + "|"
        s += Format(PARC_OPER_NAO_BC_CRED, "0.00") + "|"
        s += Format(VL_BC_CRED, "0.00") + "|"
        ' Converted with CStr and not zero-padded, unlike the coded fields around it.
        s += CStr(IND_NR_PARC) + "|"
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

        ' Only COFINS has a nullable value field here; VL_PIS is not nullable and is always
        ' written.
        If VL_COFINS.HasValue Then
            s += Format(VL_COFINS, "0.00") + "|"
        Else
            s += "|"
        End If

        s += COD_CTA + "|"
        s += COD_CCUS + "|"
        s += DESC_BEM_IMOB + "|"

        Return s
    End Function
End Class

''' <summary>
''' Same layout as F129: a "|F139|" line with the process number and IND_PROC padded to two
''' characters.
''' </summary>
Public Class REGISTRO_F139
    Public Property NUM_PROC As String
    Public Property IND_PROC As T_IND_PROC

    Public Function RetornaRegistro() As String
        Dim s As String
        s = ""
        s += "|F139|"
        s += NUM_PROC + "|"
        s += IND_PROC.ToString().PadLeft(2, "0") + "|"
        Return s
    End Function
End Class
