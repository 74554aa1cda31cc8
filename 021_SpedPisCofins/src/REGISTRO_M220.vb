''' <summary>
''' Holds one M220 adjustment line and formats it as pipe-delimited text, with the amount at two
''' decimals and the text fields copied as given.
''' </summary>
Public Class REGISTRO_M220
    Public Property IND_AJ As SpedPisCofins.T_IND_AJ
    Public Property VL_AJ As Double
    Public Property COD_AJ As SpedPisCofins.T_COD_AJ
    Public Property NUM_DOC As String
    Public Property DESCR_AJ As String
    Public Property DT_REF As String

    Public Function RetornaRegistro() As String
        Dim _vlStringLinha As String

        _vlStringLinha = ""
        _vlStringLinha = _vlStringLinha & "|M220|"
        _vlStringLinha = _vlStringLinha & CStr(Me.IND_AJ) & "|"
        _vlStringLinha = _vlStringLinha & Format$(Me.VL_AJ, "0.00") & "|"
        ' CStr gives the enum's numeric value and a literal 0 is prefixed, so 1 becomes 01 but 10
        ' becomes 010.
        _vlStringLinha = _vlStringLinha & "0" & CStr(Me.COD_AJ) & "|"
        _vlStringLinha = _vlStringLinha & Me.NUM_DOC & "|"
        _vlStringLinha = _vlStringLinha & Me.DESCR_AJ & "|"
        _vlStringLinha = _vlStringLinha & Me.DT_REF & "|"
        Return _vlStringLinha
    End Function

End Class
