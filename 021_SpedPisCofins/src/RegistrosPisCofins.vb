' Models five pipe-delimited text records of block F, each as a class of settable properties plus
' a RetornaRegistro method that turns the current values into one line. No class validates or
' computes anything: callers fill the properties, then call RetornaRegistro. REGISTRO_F510 and
' REGISTRO_F550 each hold a list of child records, whose lines come only from calling
' RetornaRegistro on each child. Option Strict Off is needed because PadLeft receives the String
' "0" where a Char is expected.
Option Strict Off

#Region "Bloco F"

Public Class REGISTRO_F510

    Public Property VL_REC_CAIXA As Double
    Public Property CST_PIS As T_COD_SIT_PIS
    Public Property VL_DESC_PIS As Double
    Public Property QUANT_BC_PIS As Double
    Public Property ALIQ_PIS_QUANT As Double
    Public Property VL_PIS As Double
    Public Property CST_COFINS As T_COD_SIT_COFINS
    Public Property VL_DESC_COFINS As Double
    Public Property QUANT_BC_COFINS As Double
    Public Property ALIQ_COFINS_QUANT As Double
    Public Property VL_COFINS As Double
    Public Property COD_MOD As T_COD_MOD
    Public Property CFOP As String
    Public Property COD_CTA As String
    Public Property INFO_COMPL As String

    ''' <summary>
    ''' RetornaRegistro ignores this list, so the caller must write each child's line itself.
    ''' </summary>
    Public Property REG_F519 As New List(Of REGISTRO_F519)

    ''' <summary>
    ''' Appends each field followed by "|", so the line starts with "|F510|" and ends with a "|".
    ''' Amounts use "0.00", which rounds to two decimals with no thousands separator and uses the
    ''' current culture's decimal separator, e.g. 1234.567 becomes "1234.57".
    ''' </summary>
    Public Function RetornaRegistro() As String

        Dim strRegistro As String = ""

        strRegistro &= "|F510|"
        strRegistro &= Format(VL_REC_CAIXA, "0.00") & "|"
        ' The enum's text is left-padded with "0" to at least two characters, so "1" becomes "01";
        ' longer text is kept whole.
        strRegistro &= CST_PIS.ToString.PadLeft(2, "0") & "|"
        strRegistro &= Format(VL_DESC_PIS, "0.00") & "|"
        strRegistro &= Format(QUANT_BC_PIS, "0.00") & "|"
        strRegistro &= Format(ALIQ_PIS_QUANT, "0.00") & "|"
        strRegistro &= Format(VL_PIS, "0.00") & "|"
        strRegistro &= CST_COFINS.ToString.PadLeft(2, "0") & "|"
        strRegistro &= Format(VL_DESC_COFINS, "0.00") & "|"
        strRegistro &= Format(QUANT_BC_COFINS, "0.00") & "|"
        strRegistro &= Format(ALIQ_COFINS_QUANT, "0.00") & "|"
        strRegistro &= Format(VL_COFINS, "0.00") & "|"

        ' Four model members map to fixed two-character codes instead of their enum text; every
        ' other member goes to Case Else.
        Select Case COD_MOD
            Case T_COD_MOD.tiTabelaMODII
                strRegistro &= "1B|"
            Case T_COD_MOD.tiTabelaMODIII
                strRegistro &= "2D|"
            Case T_COD_MOD.tiTabelaMODIV
                strRegistro &= "2E|"
            Case T_COD_MOD.tiTabelaMODIX
                strRegistro &= "8B|"
            Case Else
                strRegistro &= COD_MOD.ToString.PadLeft(2, "0") & "|"
        End Select

        ' Strings are written unchanged, so Nothing gives an empty field and a "|" inside a value
        ' would split it into extra fields.
        strRegistro &= CFOP & "|"
        strRegistro &= COD_CTA & "|"
        strRegistro &= INFO_COMPL & "|"

        Return strRegistro

    End Function

End Class
Public Class REGISTRO_F519

    Public Property NUM_PROC As String
    Public Property IND_PROC As T_IND_PROC

    Public Function RetornaRegistro() As String

        Dim strRegistro As String = ""

        strRegistro &= "|F519|"
        strRegistro &= NUM_PROC & "|"
        strRegistro &= IND_PROC.ToString.PadLeft(2, "0") & "|"

        Return strRegistro

    End Function

End Class
Public Class REGISTRO_F525

    Public Property VL_REC As Double
    Public Property IND_REC As T_IND_REC
    Public Property CNPJ_CPF As String
    Public Property NUM_DOC As String
	Public Property COD_ITEM As String
	Public Property VL_REC_DET As Double
    Public Property CST_PIS As T_COD_SIT_PIS
    Public Property CST_COFINS As T_COD_SIT_COFINS
    Public Property INFO_COMPL As String
	Public Property COD_CTA As String

    ''' <summary>
    ''' Always emits ten fields after the "|F525|" tag, with empty text for Nothing strings, so the
    ''' field count stays fixed.
    ''' </summary>
    Public Function RetornaRegistro() As String

        Dim strRegistro As String = ""

        strRegistro &= "|F525|"
        strRegistro &= Format(VL_REC, "0.00") & "|"
        strRegistro &= IND_REC.ToString.PadLeft(2, "0") & "|"
        strRegistro &= CNPJ_CPF & "|"
        strRegistro &= NUM_DOC & "|"
        strRegistro &= COD_ITEM & "|"
        strRegistro &= Format(VL_REC_DET, "0.00") & "|"
        strRegistro &= CST_PIS.ToString.PadLeft(2, "0") & "|"
        strRegistro &= CST_COFINS.ToString.PadLeft(2, "0") & "|"
        strRegistro &= INFO_COMPL & "|"
        strRegistro &= COD_CTA & "|"

        Return strRegistro

    End Function

End Class
Public Class REGISTRO_F550

    Public Property VL_REC_COMP As Double
    Public Property CST_PIS As T_COD_SIT_PIS
    Public Property VL_DESC_PIS As Double
    Public Property VL_BC_PIS As Double
    ''' <summary>
    ''' Nullable so that the rate and value can be left out; with no value, RetornaRegistro writes
    ''' an empty field.
    ''' </summary>
    Public Property ALIQ_PIS As Nullable(Of Double)
    Public Property VL_PIS As Nullable(Of Double)
    Public Property CST_COFINS As T_COD_SIT_COFINS
    Public Property VL_DESC_COFINS As Double
    Public Property VL_BC_COFINS As Double
    Public Property ALIQ_COFINS As Nullable(Of Double)
    Public Property VL_COFINS As Nullable(Of Double)
    Public Property COD_MOD As T_COD_MOD
    Public Property CFOP As String
    Public Property COD_CTA As String
    Public Property INFO_COMPL As String
	'F559
    Public Property REG_F559 As New List(Of REGISTRO_F559)

    Public Function RetornaRegistro() As String

        Dim strRegistro As String = ""

        strRegistro &= "|F550|"
        strRegistro &= Format(VL_REC_COMP, "0.00") & "|"
        ' Unlike F510, the code is converted to its number and formatted with "00", so an
        ' underlying value of 6 becomes "06" whatever the member is named.
        strRegistro &= Format(Int(CST_PIS), "00") & "|"
        strRegistro &= Format(VL_DESC_PIS, "0.00") & "|"
        strRegistro &= Format(VL_BC_PIS, "0.00") & "|"
        ' Each nullable writes either its formatted value or nothing before the separator, e.g.
        ' ALIQ_PIS empty and VL_PIS 12.5 gives "||12.50|" right after the VL_BC_PIS value.
        If ALIQ_PIS.HasValue Then
            strRegistro &= Format(ALIQ_PIS, "0.00") & "|"
        Else
            strRegistro &= "|"
        End If
        If VL_PIS.HasValue Then
            strRegistro &= Format(VL_PIS, "0.00") & "|"
        Else
            strRegistro &= "|"
        End If
        strRegistro &= Format(Int(CST_COFINS), "00") & "|"
        strRegistro &= Format(VL_DESC_COFINS, "0.00") & "|"
        strRegistro &= Format(VL_BC_COFINS, "0.00") & "|"
        If ALIQ_COFINS.HasValue Then
            strRegistro &= Format(ALIQ_COFINS, "0.00") & "|"
        Else
            strRegistro &= "|"
        End If
        If VL_COFINS.HasValue Then
            strRegistro &= Format(VL_COFINS, "0.00") & "|"
        Else
            strRegistro &= "|"
        End If
        Select Case COD_MOD
            Case T_COD_MOD.tiTabelaMODII
                strRegistro &= "1B|"
            Case T_COD_MOD.tiTabelaMODIII
                strRegistro &= "2D|"
            Case T_COD_MOD.tiTabelaMODIV
                strRegistro &= "2E|"
            Case T_COD_MOD.tiTabelaMODIX
                strRegistro &= "8B|"
            Case Else
                ' The remaining models are written by number with "00", not by enum text as in
                ' F510.
                strRegistro &= Format(Int(COD_MOD), "00") & "|"
        End Select

        strRegistro &= CFOP & "|"
        strRegistro &= COD_CTA & "|"
        strRegistro &= INFO_COMPL & "|"

        Return strRegistro

    End Function

End Class
Public Class REGISTRO_F559

    Public Property NUM_PROC As String
    Public Property IND_PROC As T_IND_PROC

    Public Function RetornaRegistro() As String

        Dim strRegistro As String = ""

        ' Same layout as F519 under the F559 tag: the process number, then the indicator padded to
        ' two characters.
        strRegistro &= "|F559|"
        strRegistro &= NUM_PROC & "|"
        strRegistro &= IND_PROC.ToString.PadLeft(2, "0") & "|"

        Return strRegistro

    End Function

End Class
#End Region
