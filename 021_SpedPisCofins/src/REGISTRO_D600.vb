''' <summary>
''' Holds a document's summary values and writes them through RetornaRegistro as one pipe-delimited
''' line prefixed |D600|. Child D601, D605 and D609 records are kept in the three lists, but
''' RetornaRegistro does not include them in its line, so whoever writes the file must emit them
''' separately. Non-nullable amounts always print as numbers, while nullable ones print as an empty
''' field when Nothing.
''' </summary>
Public Class REGISTRO_D600

    Public Property COD_MOD As String

    Public Property COD_MUN As String

    Public Property SER As String

    Public Property SUBS As String

    Public Property IND_REC As T_IND_REC

    Public Property QTD_CONS As String

    Public Property DT_DOC_INI As Date

    Public Property DT_DOC_FIN As Date

    Public Property VL_DOC As Double

    Public Property VL_DESC As Double?

    Public Property VL_SERV As Double

    Public Property VL_SERV_NT As Double?

    Public Property VL_TERC As Double?

    Public Property VL_DA As Double?

    Public Property VL_BC_ICMS As Double?

    Public Property VL_ICMS As Double?

    Public Property VL_PIS As Double?

    Public Property VL_COFINS As Double?

    ''' <summary>
    ''' Each list is created empty with the instance, so callers can Add children without first
    ''' checking for Nothing.
    ''' </summary>
    Public Property REG_D601 As New List(Of REGISTRO_D601)

    Public Property REG_D605 As New List(Of REGISTRO_D605)

    Public Property REG_D609 As New List(Of REGISTRO_D609)

    Public Function RetornaRegistro() As String
        Dim _registro As String = ""
        _registro = _registro & "|D600|"
        _registro = _registro & Me.COD_MOD & "|"
        _registro = _registro & Me.COD_MUN & "|"
        _registro = _registro & Me.SER & "|"
        _registro = _registro & Me.SUBS & "|"
        _registro = _registro & Me.IND_REC & "|"
        _registro = _registro & Me.QTD_CONS & "|"
        ' The "yyy" year pattern pads to at least three digits, so a four-digit year prints whole.
        ' The field reads day, month and year with no separators.
        _registro = _registro & Format(Me.DT_DOC_INI, "ddMMyyy") & "|"
        _registro = _registro & Format(Me.DT_DOC_FIN, "ddMMyyy") & "|"
        _registro = _registro & Format(Me.VL_DOC, "0.00") & "|"

        ' When VL_DESC is Nothing, only a pipe is added. For example, VL_DOC of 100 with no
        ' discount yields "...|100.00||" before VL_SERV.
        If Me.VL_DESC IsNot Nothing Then
            _registro = _registro & Format(Me.VL_DESC, "0.00") & "|"
        Else
            _registro = _registro & "|"
        End If

        ' VL_SERV is a plain Double, so it always prints, as 0.00 when it was never set.
        _registro = _registro & Format(Me.VL_SERV, "0.00") & "|"

        If Me.VL_SERV_NT IsNot Nothing Then
            _registro = _registro & Format(Me.VL_SERV_NT, "0.00") & "|"
        Else
            _registro = _registro & "|"
        End If

        If Me.VL_TERC IsNot Nothing Then
            _registro = _registro & Format(Me.VL_TERC, "0.00") & "|"
        Else
            _registro = _registro & "|"
        End If

        If Me.VL_DA IsNot Nothing Then
            _registro = _registro & Format(Me.VL_DA, "0.00") & "|"
        Else
            _registro = _registro & "|"
        End If

        If Me.VL_BC_ICMS IsNot Nothing Then
            _registro = _registro & Format(Me.VL_BC_ICMS, "0.00") & "|"
        Else
            _registro = _registro & "|"
        End If

        If Me.VL_ICMS IsNot Nothing Then
            _registro = _registro & Format(Me.VL_ICMS, "0.00") & "|"
        Else
            _registro = _registro & "|"
        End If

        If Me.VL_PIS IsNot Nothing Then
            _registro = _registro & Format(Me.VL_PIS, "0.00") & "|"
        Else
            _registro = _registro & "|"
        End If

        If Me.VL_COFINS IsNot Nothing Then
            _registro = _registro & Format(Me.VL_COFINS, "0.00") & "|"
        Else
            _registro = _registro & "|"
        End If

        Return _registro
    End Function

End Class
