''' <summary>
''' Holds one C175 entry and turns it into a single pipe-delimited text line through
''' RetornaRegistro. The properties are declared with the COFINS group before the PIS group, but the
''' method writes them in field-number order 02 to 18, so the output follows the Campo numbers
''' rather than declaration order. Each field is followed by a pipe, so the line starts with |C175|
''' and ends with a pipe. A missing or non-applicable value becomes an empty field instead of being
''' dropped, which keeps the field count fixed.
''' </summary>
Public Class REGISTRO_C175


    ''' <summary>
    ''' Campo 02 - CFOP
    ''' </summary>
    Public Property CFOP As String

    ''' <summary>
    ''' Campo 03 - VL_OPR
    ''' </summary>
    Public Property VL_OPR As Double?

    ''' <summary>
    ''' Campo 04 - VL_DESC
    ''' </summary>
    Public Property VL_DESC As Double?

    ''' <summary>
    ''' Campo 11 - CST_COFINS
    ''' </summary>
    Public Property CST_COFINS As T_COD_SIT_COFINS

    ''' <summary>
    ''' Campo 12 - VL_BC_COFINS
    ''' </summary>
    Public Property VL_BC_COFINS As Double?

    ''' <summary>
    ''' Campo 13 - ALIQ_COFINS
    ''' </summary>
    Public Property ALIQ_COFINS As Double?

    ''' <summary>
    ''' Campo 14 - QUANT_BC_COFINS
    ''' </summary>
    Public Property QUANT_BC_COFINS As Double?

    ''' <summary>
    ''' Campo 15 - ALIQ_COFINS_QUANT
    ''' </summary>
    Public Property ALIQ_COFINS_QUANT As Double?

    ''' <summary>
    ''' Campo 16 - VL_COFINS
    ''' </summary>
    Public Property VL_COFINS As Double?

    ''' <summary>
    ''' Campo 05 - CST_PIS
    ''' </summary>
    Public Property CST_PIS As T_COD_SIT_PIS

    ''' <summary>
    ''' Campo 06 - VL_BC_PIS
    ''' </summary>
    Public Property VL_BC_PIS As Double?

    ''' <summary>
    ''' Campo 07 - ALIQ_PIS
    ''' </summary>
    Public Property ALIQ_PIS As Double?

    ''' <summary>
    ''' Campo 08 - QUANT_BC_PIS
    ''' </summary>
    Public Property QUANT_BC_PIS As Double?

    ''' <summary>
    ''' Campo 09 - ALIQ_PIS_QUANT
    ''' </summary>
    Public Property ALIQ_PIS_QUANT As Double?

    ''' <summary>
    ''' Campo 10 - VL_PIS
    ''' </summary>
    Public Property VL_PIS As Double?

    ''' <summary>
    ''' Campo 17 - COD_CTA
    ''' </summary>
    Public Property COD_CTA As String

    ''' <summary>
    ''' Campo 18 - INFO_COMPL
    ''' </summary>
    Public Property INFO_COMPL As String

    Public Function RetornaRegistro() As String
        Dim LINHA As String = ""
        LINHA &= "|C175|"
        LINHA &= Me.CFOP & "|"
        ' Amounts use the "0.00" pattern, so 1500 becomes "1500.00" and 3.456 becomes "3.46", with
        ' the decimal separator taken from the current culture.
        LINHA &= Format(Me.VL_OPR, "0.00") & "|"

        If Me.VL_DESC IsNot Nothing Then
            LINHA &= Format(Me.VL_DESC, "0.00") & "|"
        Else
            LINHA &= "|"
        End If

        ' A CST of zero, the value an unassigned enum property holds, is written as an empty
        ' field. Any other code is zero-padded to two digits, so 1 becomes "01".
        If Me.CST_PIS > 0 Then
            LINHA &= Format(CByte(Me.CST_PIS), "00") & "|"
        Else
            LINHA &= "|"
        End If

        If Me.VL_BC_PIS IsNot Nothing Then
            LINHA &= Format(Me.VL_BC_PIS, "0.00") & "|"
        Else
            LINHA &= "|"
        End If

        If Me.ALIQ_PIS IsNot Nothing Then
            LINHA &= Format(Me.ALIQ_PIS, "0.00") & "|"
        Else
            LINHA &= "|"
        End If

        ' The quantity base is written only when present and greater than zero, so Nothing, 0 or a
        ' negative value all give an empty field, while 12.5 gives "12.50".
        If Me.QUANT_BC_PIS IsNot Nothing Then
            If Me.QUANT_BC_PIS > 0 Then
                LINHA &= Format(Me.QUANT_BC_PIS, "0.00") & "|"
            Else
                LINHA &= "|"
            End If
        Else
            LINHA &= "|"
        End If

        ' Same rule as the quantity base: only a positive rate per unit is printed.
        If Me.ALIQ_PIS_QUANT IsNot Nothing Then
            If Me.ALIQ_PIS_QUANT > 0 Then
                LINHA &= Format(Me.ALIQ_PIS_QUANT, "0.00") & "|"
            Else
                LINHA &= "|"
            End If
        Else
            LINHA &= "|"
        End If

        If Me.VL_PIS IsNot Nothing Then
            LINHA &= Format(Me.VL_PIS, "0.00") & "|"
        Else
            LINHA &= "|"
        End If

        ' Same zero-means-empty rule as CST_PIS, applied to the COFINS code.
        If Me.CST_COFINS > 0 Then
            LINHA &= Format(CByte(Me.CST_COFINS), "00") & "|"
        Else
            LINHA &= "|"
        End If

        If Me.VL_BC_COFINS IsNot Nothing Then
            LINHA &= Format(Me.VL_BC_COFINS, "0.00") & "|"
        Else
            LINHA &= "|"
        End If

        If Me.ALIQ_COFINS IsNot Nothing Then
            LINHA &= Format(Me.ALIQ_COFINS, "0.00") & "|"
        Else
            LINHA &= "|"
        End If

        ' The COFINS quantity fields follow the PIS rule, so only positive values are printed.
        If Me.QUANT_BC_COFINS IsNot Nothing Then
            If Me.QUANT_BC_COFINS > 0 Then
                LINHA &= Format(Me.QUANT_BC_COFINS, "0.00") & "|"
            Else
                LINHA &= "|"
            End If
        Else
            LINHA &= "|"
        End If

        If Me.ALIQ_COFINS_QUANT IsNot Nothing Then
            If Me.ALIQ_COFINS_QUANT > 0 Then
                LINHA &= Format(Me.ALIQ_COFINS_QUANT, "0.00") & "|"
            Else
                LINHA &= "|"
            End If
        Else
            LINHA &= "|"
        End If

        If Me.VL_COFINS IsNot Nothing Then
            LINHA &= Format(Me.VL_COFINS, "0.00") & "|"
        Else
            LINHA &= "|"
        End If

        ' In VB a Nothing string compares equal to "", so both an unset and an empty account code
        ' yield an empty field.
        If Me.COD_CTA <> "" Then
            LINHA &= Me.COD_CTA & "|"
        Else
            LINHA &= "|"
        End If

        If Me.INFO_COMPL <> "" Then
            LINHA &= Me.INFO_COMPL & "|"
        Else
            LINHA &= "|"
        End If

        ' The returned line carries no line break.
        Return LINHA
    End Function

End Class
