''' <summary>
''' Holds one M210 line's values plus lists of M211, M220 and M230 child records, which the
''' constructor creates empty. RetornaRegistro writes only this record's own fields as a
''' pipe-delimited line. It writes an empty field for each unset rate or quantity, so the column
''' count stays the same.
''' </summary>
Public Class REGISTRO_M210


    Public Property COD_CONT As SpedPisCofins.T_COD_CONT
    Public Property VL_REC_BRT As Double
    Public Property VL_BC_CONT As Double
    Public Property ALIQ_PIS As Double?
    Public Property QUANT_BC_PIS As Double?
    Public Property ALIQ_PIS_QUANT As Double?
    Public Property VL_CONT_APUR As Double
    Public Property VL_AJUS_ACRES As Double
    Public Property VL_AJUS_REDUC As Double
    Public Property VL_CONT_DIFER As Double
    Public Property VL_CONT_DIFER_ANT As Double
    Public Property VL_CONT_PER As Double

    Public Property REG_M211 As List(Of REGISTRO_M211)
    Public Property REG_M220 As List(Of REGISTRO_M220)
    Public Property REG_M230 As List(Of REGISTRO_M230)

    Public Sub New()
        REG_M211 = New List(Of REGISTRO_M211)
        REG_M220 = New List(Of REGISTRO_M220)
        REG_M230 = New List(Of REGISTRO_M230)
    End Sub

    Public Function RetornaRegistro() As String
        Dim _vlStringLinha As String

        _vlStringLinha = ""
        _vlStringLinha = _vlStringLinha & "|M210|"
        ' The enum is converted to its numeric value and padded to two digits, so a value of 1
        ' gives 01 and 12 stays 12.
        _vlStringLinha = _vlStringLinha & Format$(CDbl(COD_CONT), "00") & "|"
        _vlStringLinha = _vlStringLinha & Format$(VL_REC_BRT, "0.00") & "|"
        _vlStringLinha = _vlStringLinha & Format$(VL_BC_CONT, "0.00") & "|"
        ' For each nullable rate or quantity, a value is written with two decimals, so 0.65 is
        ' written as 0.65. Nothing appends only the pipe, which leaves an empty field between two
        ' pipes.
        If ALIQ_PIS.HasValue Then
            _vlStringLinha = _vlStringLinha & Format$(ALIQ_PIS, "0.00") & "|"

        Else
            _vlStringLinha = _vlStringLinha & ("|")
        End If
        If QUANT_BC_PIS.HasValue Then
            _vlStringLinha = _vlStringLinha & Format$(QUANT_BC_PIS, "0.00") & "|"

        Else
            _vlStringLinha = _vlStringLinha & ("|")
        End If
        If ALIQ_PIS_QUANT.HasValue Then
            _vlStringLinha = _vlStringLinha & Format$(ALIQ_PIS_QUANT, "0.00") & "|"

        Else
            _vlStringLinha = _vlStringLinha & ("|")
        End If
        ' The remaining six amounts are never left empty; a zero is written as 0.00.
        _vlStringLinha = _vlStringLinha & Format$(VL_CONT_APUR, "0.00") & "|"
        _vlStringLinha = _vlStringLinha & Format$(VL_AJUS_ACRES, "0.00") & "|"
        _vlStringLinha = _vlStringLinha & Format$(VL_AJUS_REDUC, "0.00") & "|"
        _vlStringLinha = _vlStringLinha & Format$(VL_CONT_DIFER, "0.00") & "|"
        _vlStringLinha = _vlStringLinha & Format$(VL_CONT_DIFER_ANT, "0.00") & "|"
        _vlStringLinha = _vlStringLinha & Format$(VL_CONT_PER, "0.00") & "|"
        Return _vlStringLinha
    End Function

End Class
