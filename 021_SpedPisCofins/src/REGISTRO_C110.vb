''' <summary>
''' Builds the "|C110|" line from COD_INF and TXT_COMPL, each closed by a pipe; a Nothing field
''' gives an empty column.
''' </summary>
Public Class REGISTRO_C110

    Public Property COD_INF As String
    Public Property TXT_COMPL As String

    Function RetornaRegistro() As String
        Dim Registro As String = ""

        Registro &= "|C110|"
        Registro &= Me.COD_INF & "|"
        Registro &= Me.TXT_COMPL & "|"

        Return Registro
    End Function

End Class
