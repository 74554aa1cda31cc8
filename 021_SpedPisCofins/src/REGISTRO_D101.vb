''' <summary>
''' Carries one D101 PIS line of a transport document and renders it as a pipe-delimited row. Unset
''' nullable base, rate and value fields become empty fields so the column count stays fixed.
''' </summary>
Public Class REGISTRO_D101

    Public Property IND_NAT_FRT As T_IND_NAT_FRT
    Public Property VL_ITEM As Double
    Public Property CST_PIS As String
    Public Property NAT_BC_CRED As String
    Public Property VL_BC_PIS As Double?
    Public Property ALIQ_PIS As Double?
    Public Property VL_PIS As Double?
    Public Property COD_CTA As String
      
    Public Function RetornaRegistro() As String

        Dim Reg As String = ""

        '*************************************************************************************************
        'D101 - NOTA FISCAL DE SERVIÇO DE Transporte, CÓDIGO 57 (SERVIÇOS DE PIS)
        '*************************************************************************************************
        Reg = "|D101|"
        Reg += IND_NAT_FRT & "|"
        Reg += Format(VL_ITEM, "0.00") & "|"
        Reg += CST_PIS & "|"
        Reg += NAT_BC_CRED & "|"

        If VL_BC_PIS.HasValue Then
            Reg += Format(VL_BC_PIS, "0.00") & "|"
        Else
            Reg += "|"
        End If

        If ALIQ_PIS.HasValue Then
            ' The rate also goes through "0.00", so 1.65 stays "1.65", while a rate given with
            ' more decimals, such as 1.6525, is rounded to two places.
            Reg += Format(ALIQ_PIS, "0.00") & "|"
        Else
            Reg += "|"
        End If

        If VL_PIS.HasValue Then
            Reg += Format(VL_PIS, "0.00") & "|"
        Else
            Reg += "|"
        End If

        Reg += COD_CTA & "|"

        Return Reg
    End Function


End Class
