''' <summary>
''' Holds a document-level record with three child lists and renders only its own fields as one
''' pipe-delimited line that starts "|C800|". Each field is followed by a pipe, and a nullable
''' amount without a value becomes an empty field, so every later column keeps its position.
''' RetornaRegistro does not read the child lists.
''' </summary>
Public Class REGISTRO_C800
    Public Property COD_MOD As String
    Public Property COD_SIT As String
    Public Property NUM_CFE As String
    Public Property DT_DOC As Date
    Public Property VL_CFE As Double
    Public Property VL_PIS As Double?
    Public Property VL_COFINS As Double?
    Public Property CNPJ_CPF As String
    Public Property NR_SAT As String
    Public Property CHV_CFE As String
    Public Property VL_DESC As Double?
    Public Property VL_MERC As Double?
    Public Property VL_OUT_DA As Double?
    Public Property VL_ICMS As Double?
    Public Property VL_PIS_ST As Double?
    Public Property VL_COFINS_ST As Double?

    ''' <summary>
    ''' Created empty with each instance, so callers can Add items without a null check.
    ''' </summary>
    Public Property REG_C810() As New List(Of REGISTRO_C810)
    Public Property REG_C820() As New List(Of REGISTRO_C820)
    Public Property REG_C830() As New List(Of REGISTRO_C830)

    Public Function RetornaRegistro() As String
        Dim Reg As String = ""
        Reg += "|C800" + "|"
        Reg += Me.COD_MOD + "|"
        Reg += Me.COD_SIT + "|"
        Reg += Me.NUM_CFE + "|"
        ' The custom pattern "yyy" prints the year with at least three digits, so a four-digit
        ' year prints in full and the date takes eight characters.
        Reg += Format(Me.DT_DOC, "ddMMyyy") + "|"
        ' Format follows the current culture, so 12.5 becomes "12.50" under an English culture but
        ' "12,50" under one that uses a comma.
        Reg += Format(Me.VL_CFE, "0.00") + "|"
        If Me.VL_PIS.HasValue = True Then
            Reg += Format(Me.VL_PIS, "0.00") + "|"
        Else
            Reg += "|"
        End If
        If Me.VL_COFINS.HasValue = True Then
            Reg += Format(Me.VL_COFINS, "0.00") + "|"
        Else
            Reg += "|"
        End If
        Reg += Me.CNPJ_CPF + "|"
        Reg += Me.NR_SAT + "|"
        Reg += Me.CHV_CFE + "|"
        If Me.VL_DESC.HasValue = True Then
            Reg += Format(Me.VL_DESC, "0.00") + "|"
        Else
            Reg += "|"
        End If
        If Me.VL_MERC.HasValue = True Then
            Reg += Format(Me.VL_MERC, "0.00") + "|"
        Else
            Reg += "|"
        End If
        If Me.VL_OUT_DA.HasValue = True Then
            Reg += Format(Me.VL_OUT_DA, "0.00") + "|"
        Else
            Reg += "|"
        End If
        If Me.VL_ICMS.HasValue = True Then
            Reg += Format(Me.VL_ICMS, "0.00") + "|"
        Else
            Reg += "|"
        End If
        If Me.VL_PIS_ST.HasValue = True Then
            Reg += Format(Me.VL_PIS_ST, "0.00") + "|"
        Else
            Reg += "|"
        End If

        If Me.VL_COFINS_ST.HasValue = True Then
            Reg += Format(Me.VL_COFINS_ST, "0.00") + "|"
        Else
            Reg += "|"
        End If
        Return Reg
    End Function
End Class
