''' <summary>
''' Holds one F560 record and builds its pipe-delimited text line, with REG_F569 holding its child
''' records. RetornaRegistro appends the fields in a fixed order, each followed by a pipe, so the
''' line begins and ends with '|'.
''' </summary>
Public Class REGISTRO_F560

    Public Property VL_REC_COMP As Double
    Public Property CST_PIS As T_COD_SIT_PIS
    Public Property VL_DESC_PIS As Double
    Public Property QUANT_BC_PIS As Double
    Public Property ALIQ_PIS_QUANT As Double?
    Public Property VL_PIS As Double
    Public Property CST_COFINS As T_COD_SIT_COFINS
    Public Property VL_DESC_COFNIS As Double
    Public Property QUANT_BC_COFINS As Double
    Public Property ALIQ_COFINS_QUANT As System.Nullable(Of Double)
    Public Property VL_COFINS As Double
    Public Property COD_MOD As T_COD_MOD
    Public Property CFOP As String
    Public Property COD_CTA As String
    Public Property INFO_COMPL As String
    ''' <summary>
    ''' RetornaRegistro does not write these children, so each F569 here must be rendered separately
    ''' through its own RetornaRegistro.
    ''' </summary>
    Public Property REG_F569 As List(Of REGISTRO_F569)

    Sub New()
        REG_F569 = New List(Of REGISTRO_F569)
    End Sub


    Function RetornaRegistro() As String
        Dim reg As String = ""

        reg &= "|F560|"
        ' Amounts use the "0.00" pattern, which rounds to two decimals in the current culture's
        ' format; for example, 1234.5 becomes 1234.50 and 0 becomes 0.00.
        reg &= Format(VL_REC_COMP, "0.00") & "|"
        reg &= CST_PIS.ToString.PadLeft(2, "0") & "|"
        reg &= Format(VL_DESC_PIS, "0.00") & "|"
        reg &= Format(QUANT_BC_PIS, "0.00") & "|"
        ' When there is no rate, the separator is still written as an empty field, which keeps the
        ' later fields in their positions; a rate of 2.5 is written as 2.50.
        If ALIQ_PIS_QUANT IsNot Nothing Then reg &= Format(ALIQ_PIS_QUANT, "0.00") & "|" Else reg &= "|"
        reg &= Format(VL_PIS, "0.00") & "|"
        reg &= CST_COFINS.ToString.PadLeft(2, "0") & "|"
        reg &= Format(VL_DESC_COFNIS, "0.00") & "|"
        reg &= Format(QUANT_BC_COFINS, "0.00") & "|"
        If ALIQ_COFINS_QUANT IsNot Nothing Then reg &= Format(ALIQ_COFINS_QUANT, "0.00") & "|" Else reg &= "|"
        reg &= Format(VL_COFINS, "0.00") & "|"

        'SELECIONA PARA QUAL TABELA APONTAR

        Select Case COD_MOD
            ' Four COD_MOD members map to fixed alphanumeric codes; any other member goes to Case
            ' Else and is written through ToString, padded on the left with zeros to two
            ' characters.
            Case T_COD_MOD.tiTabelaMODII
                reg &= "1B|"
            Case T_COD_MOD.tiTabelaMODIII
                reg &= "2D|"
            Case T_COD_MOD.tiTabelaMODIV
                reg &= "2E|"
            Case T_COD_MOD.tiTabelaMODIX
                reg &= "8B|"
            Case Else
                reg &= COD_MOD.ToString.PadLeft(2, "0") & "|"
        End Select

        ' These text fields are written as given, and a Nothing value gives an empty field.
        reg &= CFOP & "|"
        reg &= COD_CTA & "|"
        reg &= INFO_COMPL & "|"


        Return reg
    End Function

End Class
