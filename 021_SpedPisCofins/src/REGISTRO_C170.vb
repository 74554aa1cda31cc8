''' <summary>
''' Holds the values of one C170 item and turns them into a single pipe-delimited text line through
''' RetornaRegistro. Fields follow the order of the property declarations, and each is followed by a
''' pipe, so the line starts with "|C170|" and ends with the pipe after COD_CTA. Unset nullable
''' numbers become empty fields, which keeps every later field at the same position. Enum-typed
''' codes are written as their numeric values.
''' </summary>
Public Class REGISTRO_C170
    Public Property NUM_ITEM As String
    Public Property COD_ITEM As String
    Public Property DESCR_COMPL As String
    Public Property QTD As String
    Public Property UNID As String
    Public Property VL_ITEM As Double
    Public Property VL_DESC As Nullable(Of Double)
    Public Property IND_MOV As T_IND_MOV1
    Public Property CST_ICMS As String
    Public Property CFOP As String
    Public Property COD_NAT As String
    Public Property VL_BC_ICMS As Nullable(Of Double)
    Public Property ALIQ_ICMS As Nullable(Of Double)
    Public Property VL_ICMS As Nullable(Of Double)
    Public Property VL_BC_ICMS_ST As Nullable(Of Double)
    Public Property ALIQ_ST As Nullable(Of Double)
    Public Property VL_ICMS_ST As Nullable(Of Double)
    Public Property IND_APUR As T_IND_APUR
    Public Property CST_IPI As String
    Public Property COD_ENQ As String
    Public Property VL_BC_IPI As Nullable(Of Double)
    Public Property ALIQ_IPI As Nullable(Of Double)
    Public Property VL_IPI As Nullable(Of Double)
    Public Property CST_PIS As T_COD_SIT_PIS
    Public Property VL_BC_PIS As Nullable(Of Double)
    Public Property ALIQ_PIS As Nullable(Of Double)
    Public Property QUANT_BC_PIS As Nullable(Of Double)
    Public Property ALIQ_PIS_QUANT As Nullable(Of Double)
    Public Property VL_PIS As Nullable(Of Double)
    Public Property CST_COFINS As T_COD_SIT_COFINS
    Public Property VL_BC_COFINS As Nullable(Of Double)
    Public Property ALIQ_COFINS As Nullable(Of Double)
    Public Property QUANT_BC_COFINS As Nullable(Of Double)
    Public Property ALIQ_COFINS_QUANT As Nullable(Of Double)
    Public Property VL_COFINS As Nullable(Of Double)
    Public Property COD_CTA As String

    ''' <summary>
    ''' Appends 37 fields, counting the tag, one at a time. Adding, removing or reordering an append
    ''' moves every field that comes after it.
    ''' </summary>
    Public Function RetornaRegistro() As String
        Dim reg As String = ""

        reg &= "|C170|"
        reg &= NUM_ITEM & "|"
        reg &= COD_ITEM & "|"
        reg &= DESCR_COMPL & "|"
        reg &= QTD & "|"
        reg &= UNID & "|"
        ' VL_ITEM is not nullable, so it is always written. For example, 1234.5 gives "1234.50",
        ' with no thousands grouping and the decimal separator of the current culture.
        reg &= Format(VL_ITEM, "0.00") & "|"
        If VL_DESC.HasValue Then reg &= Format(VL_DESC, "0.00") & "|" Else reg &= "|"
        reg &= CInt(IND_MOV) & "|"
        reg &= CST_ICMS & "|"
        reg &= CFOP & "|"
        ' Trim returns an empty string for Nothing, so a missing or blank code gives an empty
        ' field, while a non-blank code is written untrimmed.
        If Trim(COD_NAT) <> "" Then reg &= COD_NAT & "|" Else reg &= "|"
        If VL_BC_ICMS.HasValue Then reg &= Format(VL_BC_ICMS, "0.00") & "|" Else reg &= "|"
        If ALIQ_ICMS.HasValue Then reg &= Format(ALIQ_ICMS, "0.00") & "|" Else reg &= "|"
        If VL_ICMS.HasValue Then reg &= Format(VL_ICMS, "0.00") & "|" Else reg &= "|"
        If VL_BC_ICMS_ST.HasValue Then reg &= Format(VL_BC_ICMS_ST, "0.00") & "|" Else reg &= "|"
        If ALIQ_ST.HasValue Then reg &= Format(ALIQ_ST, "0.00") & "|" Else reg &= "|"
        If VL_ICMS_ST.HasValue Then reg &= Format(VL_ICMS_ST, "0.00") & "|" Else reg &= "|"
        reg &= CInt(IND_APUR) & "|"
        reg &= CST_IPI & "|"
        ' Uses the same blank test as COD_NAT, with the branches in reverse order.
        If Trim(COD_ENQ) = "" Then reg &= "|" Else reg &= COD_ENQ & "|"
        If VL_BC_IPI.HasValue Then reg &= Format(VL_BC_IPI, "0.00") & "|" Else reg &= "|"
        If ALIQ_IPI.HasValue Then reg &= Format(ALIQ_IPI, "0.00") & "|" Else reg &= "|"
        If VL_IPI.HasValue Then reg &= Format(VL_IPI, "0.00") & "|" Else reg &= "|"

        ' CByte followed by "00" pads the code to two digits, so a value of 1 becomes "01". A
        ' value above 255 makes CByte throw.
        reg &= Format(CByte(CST_PIS), "00") & "|"
        If VL_BC_PIS.HasValue Then reg &= Format(VL_BC_PIS, "0.00") & "|" Else reg &= "|"
        If ALIQ_PIS.HasValue Then reg &= Format(ALIQ_PIS, "0.00") & "|" Else reg &= "|"
        ' A quantity base is written only when it is greater than zero, so unset, 0 or negative
        ' all give an empty field. The other amounts write a set 0 as "0.00".
        If QUANT_BC_PIS.HasValue Then
            If QUANT_BC_PIS > 0 Then reg &= Format(QUANT_BC_PIS, "0.00") & "|" Else reg &= "|"
        Else
            reg &= "|"
        End If

        If ALIQ_PIS_QUANT.HasValue Then
            If ALIQ_PIS_QUANT > 0 Then reg &= Format(ALIQ_PIS_QUANT, "0.00") & "|" Else reg &= "|"
        Else
            reg &= "|"
        End If
        If VL_PIS.HasValue Then reg &= Format(VL_PIS, "0.00") & "|" Else reg &= "|"

        ' The COFINS block mirrors the PIS block field for field, including the two-digit code and
        ' the positive-only quantities.
        reg &= Format(CByte(CST_COFINS), "00") & "|"
        If VL_BC_COFINS.HasValue Then reg &= Format(VL_BC_COFINS, "0.00") & "|" Else reg &= "|"
        If ALIQ_COFINS.HasValue Then reg &= Format(ALIQ_COFINS, "0.00") & "|" Else reg &= "|"
        If QUANT_BC_COFINS.HasValue Then
            If QUANT_BC_COFINS > 0 Then reg &= Format(QUANT_BC_COFINS, "0.00") & "|" Else reg &= "|"
        Else
            reg &= "|"
        End If
        If ALIQ_COFINS_QUANT.HasValue Then
            If ALIQ_COFINS_QUANT > 0 Then reg &= Format(ALIQ_COFINS_QUANT, "0.00") & "|" Else reg &= "|"
        Else
            reg &= "|"
        End If
        If VL_COFINS.HasValue Then reg &= Format(VL_COFINS, "0.00") & "|" Else reg &= "|"
        ' Nothing concatenates as an empty string, which leaves a blank last field before the
        ' closing pipe.
        reg &= COD_CTA & "|"

        Return reg

    End Function
End Class
