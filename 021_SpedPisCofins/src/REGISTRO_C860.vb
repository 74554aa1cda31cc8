''' <summary>
''' Writes one C860 line as pipe-delimited text: the record tag, then COD_MOD, NR_SAT, DT_DOC,
''' DOC_INI and DOC_FIM, each closed by a pipe. When DT_DOC has no value, an empty field keeps the
''' later fields in their positions. The C870, C880 and C890 child lists start empty, and
''' RetornaRegistro does not write them.
''' </summary>
Public Class REGISTRO_C860
    Public Property COD_MOD As String
    Public Property NR_SAT As String
    Public Property DT_DOC As Date?
    Public Property DOC_INI As String
    Public Property DOC_FIM As String
    Public Property REG_C870 As New List(Of REGISTRO_C870)
    Public Property REG_C880 As New List(Of REGISTRO_C880)
    Public Property REG_C890 As New List(Of REGISTRO_C890)
    Public Function RetornaRegistro() As String
        Dim Registro As String = ""

        Registro += "|C860|"
        Registro += COD_MOD & "|"
        Registro += NR_SAT & "|"
        If DT_DOC.HasValue Then
            Registro += Format(DT_DOC, "ddMMyyy") & "|"
        Else
            Registro += "|"
        End If
        Registro += DOC_INI & "|"
        Registro += DOC_FIM & "|"

        Return Registro
    End Function

End Class
