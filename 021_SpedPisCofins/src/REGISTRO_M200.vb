''' <summary>
''' Holds one M200 line's twelve monetary totals together with lists of M205, M210, M211, M220 and
''' M230 child records. The constructor creates the five lists, and RetornaRegistro builds the
''' pipe-delimited M200 line from the totals alone, leaving the children for the caller to emit.
''' </summary>
Public Class REGISTRO_M200

    Public Property VL_TOT_CONT_NC_PER As Double
    Public Property VL_TOT_CRED_DESC As Double
    Public Property VL_TOT_CRED_DESC_ANT As Double
    Public Property VL_TOT_CONT_NC_DEV As Double
    Public Property VL_RET_NC As Double
    Public Property VL_OUT_DED_NC As Double
    Public Property VL_CONT_NC_REC As Double
    Public Property VL_TOT_CONT_CUM_PER As Double
    Public Property VL_RET_CUM As Double
    Public Property VL_OUT_DED_CUM As Double
    Public Property VL_CONT_CUM_REC As Double
    Public Property VL_TOT_CONT_REC As Double

    ''' <summary>
    ''' These child collections are only stored here; nothing in this class reads or serializes
    ''' them.
    ''' </summary>
    Public Property REG_M205 As List(Of REGISTRO_M205)
    Public Property REG_M210 As List(Of REGISTRO_M210)
    Public Property REG_M211 As List(Of REGISTRO_M211)
    Public Property REG_M220 As List(Of REGISTRO_M220)
    Public Property REG_M230 As List(Of REGISTRO_M230)

    ''' <summary>
    ''' Creating every list up front lets callers Add children without a null check.
    ''' </summary>
    Public Sub New()
        REG_M205 = New List(Of REGISTRO_M205)
        REG_M210 = New List(Of REGISTRO_M210)
        REG_M211 = New List(Of REGISTRO_M211)
        REG_M220 = New List(Of REGISTRO_M220)
        REG_M230 = New List(Of REGISTRO_M230)
    End Sub

    ''' <summary>
    ''' The result starts and ends with a pipe and has thirteen fields: the tag plus twelve amounts,
    ''' none of them ever empty.
    ''' </summary>
    Public Function RetornaRegistro() As String
        Dim _vlStringLinha As String

        _vlStringLinha = ""
        _vlStringLinha = _vlStringLinha & "|M200|"
        ' Format$ rounds each amount to two decimals, so 1234.5 becomes 1234.50 and -3.456 becomes
        ' -3.46. The decimal separator follows the current culture.
        _vlStringLinha = _vlStringLinha & Format$(VL_TOT_CONT_NC_PER, "0.00") & "|"
        _vlStringLinha = _vlStringLinha & Format$(VL_TOT_CRED_DESC, "0.00") & "|"
        _vlStringLinha = _vlStringLinha & Format$(VL_TOT_CRED_DESC_ANT, "0.00") & "|"
        _vlStringLinha = _vlStringLinha & Format$(VL_TOT_CONT_NC_DEV, "0.00") & "|"
        _vlStringLinha = _vlStringLinha & Format$(VL_RET_NC, "0.00") & "|"
        _vlStringLinha = _vlStringLinha & Format$(VL_OUT_DED_NC, "0.00") & "|"
        _vlStringLinha = _vlStringLinha & Format$(VL_CONT_NC_REC, "0.00") & "|"

        _vlStringLinha = _vlStringLinha & Format$(VL_TOT_CONT_CUM_PER, "0.00") & "|"
        _vlStringLinha = _vlStringLinha & Format$(VL_RET_CUM, "0.00") & "|"
        _vlStringLinha = _vlStringLinha & Format$(VL_OUT_DED_CUM, "0.00") & "|"
        _vlStringLinha = _vlStringLinha & Format$(VL_CONT_CUM_REC, "0.00") & "|"

        _vlStringLinha = _vlStringLinha & Format$(VL_TOT_CONT_REC, "0.00") & "|"

        Return _vlStringLinha
    End Function

End Class
