''' <summary>
''' Holds one M211 line's cooperative base values and formats them as a pipe-delimited line with the
''' tag, an indicator and four two-decimal amounts.
''' </summary>
Public Class REGISTRO_M211

    Public Property IND_TIP_COOP As SpedPisCofins.T_IND_TIP_COOP
    Public Property VL_BC_CONT_ANT_EXC_COOP As Double
    Public Property VL_EXC_COOP_GER As Double
    Public Property VL_EXC_ESP_COOP As Double
    Public Property VL_BC_CONT As Double


    Public Function RetornaRegistro() As String
        Dim _vlStringLinha As String

        _vlStringLinha = ""
        _vlStringLinha = _vlStringLinha & "|M211|"
        ' The indicator's ToString text is left-padded with zeros to at least two characters;
        ' longer text is kept whole, not cut.
        _vlStringLinha = _vlStringLinha & Me.IND_TIP_COOP.ToString().PadLeft(2, "0"c) & "|"
        _vlStringLinha = _vlStringLinha & Format$(Me.VL_BC_CONT_ANT_EXC_COOP, "0.00") & "|"
        _vlStringLinha = _vlStringLinha & Format$(Me.VL_EXC_COOP_GER, "0.00") & "|"
        _vlStringLinha = _vlStringLinha & Format$(Me.VL_EXC_ESP_COOP, "0.00") & "|"
        _vlStringLinha = _vlStringLinha & Format$(Me.VL_BC_CONT, "0.00") & "|"
        Return _vlStringLinha
    End Function

End Class
