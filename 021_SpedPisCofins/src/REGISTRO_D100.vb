''' <summary>
''' Carries the fields of one D100 transport document and builds its pipe-delimited line in a fixed
''' field order. The order of the appends is the file layout, so moving one shifts every later
''' column. Nullable fields are written as an empty field when unset. Dates become ddMMyyyy and
''' amounts get two decimals. The D101, D105 and D111 child lists are not emitted by
''' RetornaRegistro.
''' </summary>
Public Class REGISTRO_D100

    Public Property IND_OPER As T_IND_OPER
    Public Property IND_EMIT As T_IND_EMIT
    Public Property COD_PART As String
    Public Property COD_MOD As String
    Public Property COD_SIT As String
    Public Property SER As String
    Public Property SUBS As String
    Public Property NUM_DOC As String
    Public Property CHV_CTE As String
    Public Property DT_DOC As Date
    Public Property DT_A_P As Date?
    Public Property TP_CT_e As String
    Public Property CHV_CTE_REF As String
    Public Property VL_DOC As Double
    Public Property VL_DESC As Double?
    Public Property IND_FRT As T_IND_FRT
    Public Property VL_SERV As Double
    Public Property VL_BC_ICMS As Double?
    Public Property VL_ICMS As Double?
    Public Property VL_NT As Double?
    Public Property COD_INF As String
    Public Property COD_CTA As String

    Public Property REG_D101 As New List(Of REGISTRO_D101)
    Public Property REG_D105 As New List(Of REGISTRO_D105)
    Public Property REG_D111 As New List(Of REGISTRO_D111)

    Public Function RetornaRegistro() As String

        Dim Reg As String = ""

        '*************************************************************************************************
        'D100 NOTA FISCAL DE SERVIÇO DE TRANSPORTE, CÓDIGO 07 E 08
        '*************************************************************************************************
        Reg = "|D100|"
        ' Enum fields joined with & go out as their numeric value, not their name.
        Reg += IND_OPER & "|"
        Reg += IND_EMIT & "|"
        Reg += COD_PART & "|"
        Reg += COD_MOD & "|"
        Reg += COD_SIT & "|"
        Reg += SER & "|"
        Reg += SUBS & "|"
        Reg += NUM_DOC & "|"
        Reg += CHV_CTE & "|"
        ' For example, 5 March 2024 becomes "05032024", with no separators.
        Reg += Format(DT_DOC, "ddMMyyyy") & "|"

        ' An unset optional date still adds one pipe, so the row keeps its column count ("||" for
        ' an empty field).
        If DT_A_P.HasValue Then
            Reg += Format(DT_A_P, "ddMMyyyy") & "|"
        Else
            Reg += "|"
        End If

        Reg += TP_CT_e & "|"
        Reg += CHV_CTE_REF & "|"
        ' "0.00" always gives two decimals, so 1234.5 becomes "1234.50" and 10.005 rounds to two
        ' places. The decimal separator comes from the current culture.
        Reg += Format(VL_DOC, "0.00") & "|"

        If VL_DESC.HasValue Then
            Reg += Format(VL_DESC, "0.00") & "|"
        Else
            Reg += "|"
        End If

        Reg += IND_FRT & "|"
        Reg += Format(VL_SERV, "0.00") & "|"

        If VL_BC_ICMS.HasValue Then
            Reg += Format(VL_BC_ICMS, "0.00") & "|"
        Else
            Reg += "|"
        End If

        If VL_ICMS.HasValue Then
            Reg += Format(VL_ICMS, "0.00") & "|"
        Else
            Reg += "|"
        End If

        If VL_NT.HasValue Then
            Reg += Format(VL_NT, "0.00") & "|"
        Else
            Reg += "|"
        End If

        Reg += COD_INF & "|"
        Reg += COD_CTA & "|"

        Return Reg
    End Function


End Class
