''' <summary>
''' Carries one D105 COFINS line of a transport document and builds its pipe-delimited row in the
''' same column order as D101. Each unset nullable amount or rate is written as an empty field.
''' </summary>
Public Class REGISTRO_D105

    Public Property IND_NAT_FRT As T_IND_NAT_FRT
    Public Property VL_ITEM As Double
    Public Property CST_COFINS As String
    Public Property NAT_BC_CRED As String
    Public Property VL_BC_COFINS As Double?
    Public Property ALIQ_COFINS As Double?
    Public Property VL_COFINS As Double?
    Public Property COD_CTA As String

    Public Function RetornaRegistro() As String

        Dim Reg As String = ""

        '*************************************************************************************************
        'D105 - NOTA FISCAL DE SERVIÇO DE Transporte, CÓDIGO 57 (SERVIÇOS DE COFINS)
        '*************************************************************************************************
        Reg = "|D105|"
        Reg += IND_NAT_FRT & "|"
        Reg += Format(VL_ITEM, "0.00") & "|"
        Reg += CST_COFINS & "|"
        Reg += NAT_BC_CRED & "|"

        If VL_BC_COFINS.HasValue Then
            Reg += Format(VL_BC_COFINS, "0.00") & "|"
        Else
            Reg += "|"
        End If

        If ALIQ_COFINS.HasValue Then
            ' The rate uses two decimals, so 7.6 is written as "7.60" and any further decimals are
            ' rounded away.
            Reg += Format(ALIQ_COFINS, "0.00") & "|"
        Else
            Reg += "|"
        End If

        If VL_COFINS.HasValue Then
            Reg += Format(VL_COFINS, "0.00") & "|"
        Else
            Reg += "|"
        End If

        Reg += COD_CTA & "|"

        Return Reg
    End Function


End Class
